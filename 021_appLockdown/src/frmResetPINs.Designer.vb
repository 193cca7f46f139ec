<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResetPINs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim APC2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance199 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance198 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.chkResetBelowMinimum = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOnlyReset0PINs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSetInactiveTo0 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkForceRandom = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmPasscodeLength = New appLockdown.ucIntegerEdit()
        Me.UltraLabel40 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmMinimumPasscode = New appLockdown.ucIntegerEdit()
        Me.UltraLabel431 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdReset = New Infragistics.Win.Misc.UltraButton()
        Me.chkLastPINUsedLength = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRandomIfNoLast = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbPINResetMode = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel275 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkExportChangedPINs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.chkResetBelowMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnlyReset0PINs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSetInactiveTo0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkForceRandom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPasscodeLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMinimumPasscode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLastPINUsedLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRandomIfNoLast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPINResetMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExportChangedPINs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkResetBelowMinimum
        '
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 10.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkResetBelowMinimum.Appearance = Appearance11
        Me.chkResetBelowMinimum.BackColor = System.Drawing.Color.Transparent
        Me.chkResetBelowMinimum.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkResetBelowMinimum.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResetBelowMinimum.Location = New System.Drawing.Point(12, 56)
        Me.chkResetBelowMinimum.Name = "chkResetBelowMinimum"
        Me.chkResetBelowMinimum.Size = New System.Drawing.Size(250, 20)
        Me.chkResetBelowMinimum.TabIndex = 281
        Me.chkResetBelowMinimum.Text = "Only Reset PINs Below Minimum:"
        '
        'chkOnlyReset0PINs
        '
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 10.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkOnlyReset0PINs.Appearance = Appearance18
        Me.chkOnlyReset0PINs.BackColor = System.Drawing.Color.Transparent
        Me.chkOnlyReset0PINs.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOnlyReset0PINs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOnlyReset0PINs.Location = New System.Drawing.Point(12, 82)
        Me.chkOnlyReset0PINs.Name = "chkOnlyReset0PINs"
        Me.chkOnlyReset0PINs.Size = New System.Drawing.Size(250, 20)
        Me.chkOnlyReset0PINs.TabIndex = 282
        Me.chkOnlyReset0PINs.Text = "Only Reset 0 PINs:"
        '
        'chkSetInactiveTo0
        '
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 10.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSetInactiveTo0.Appearance = Appearance12
        Me.chkSetInactiveTo0.BackColor = System.Drawing.Color.Transparent
        Me.chkSetInactiveTo0.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSetInactiveTo0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSetInactiveTo0.Location = New System.Drawing.Point(12, 108)
        Me.chkSetInactiveTo0.Name = "chkSetInactiveTo0"
        Me.chkSetInactiveTo0.Size = New System.Drawing.Size(250, 20)
        Me.chkSetInactiveTo0.TabIndex = 283
        Me.chkSetInactiveTo0.Text = "Set Inactive Resident PINs to 0:"
        '
        'chkForceRandom
        '
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 10.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkForceRandom.Appearance = Appearance19
        Me.chkForceRandom.BackColor = System.Drawing.Color.Transparent
        Me.chkForceRandom.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkForceRandom.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkForceRandom.Location = New System.Drawing.Point(12, 134)
        Me.chkForceRandom.Name = "chkForceRandom"
        Me.chkForceRandom.Size = New System.Drawing.Size(250, 20)
        Me.chkForceRandom.TabIndex = 284
        Me.chkForceRandom.Text = "Force Random PINs:"
        '
        'nmPasscodeLength
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance16.ForeColor = System.Drawing.Color.Black
        Appearance16.TextHAlignAsString = "Right"
        Me.nmPasscodeLength.Appearance = Appearance16
        Me.nmPasscodeLength.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPasscodeLength.CurrencyDisplay = False
        Me.nmPasscodeLength.DisplayZero = True
        Me.nmPasscodeLength.Enabled = False
        Me.nmPasscodeLength.ForeColor = System.Drawing.Color.Black
        Me.nmPasscodeLength.Location = New System.Drawing.Point(479, 83)
        Me.nmPasscodeLength.MaxValue = 9.0R
        Me.nmPasscodeLength.MinValue = 4.0R
        Me.nmPasscodeLength.Name = "nmPasscodeLength"
        Me.nmPasscodeLength.Size = New System.Drawing.Size(72, 19)
        Me.nmPasscodeLength.TabIndex = 601
        Me.nmPasscodeLength.Text = "4"
        Me.nmPasscodeLength.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPasscodeLength.Value = 4L
        '
        'UltraLabel40
        '
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel40.Appearance = Appearance17
        Me.UltraLabel40.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel40.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel40.Location = New System.Drawing.Point(327, 84)
        Me.UltraLabel40.Name = "UltraLabel40"
        Me.UltraLabel40.Size = New System.Drawing.Size(146, 21)
        Me.UltraLabel40.TabIndex = 600
        Me.UltraLabel40.Text = "Passcode Length:"
        '
        'nmMinimumPasscode
        '
        Appearance84.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance84.ForeColor = System.Drawing.Color.Black
        Appearance84.TextHAlignAsString = "Right"
        Me.nmMinimumPasscode.Appearance = Appearance84
        Me.nmMinimumPasscode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMinimumPasscode.CurrencyDisplay = False
        Me.nmMinimumPasscode.DisplayZero = True
        Me.nmMinimumPasscode.Enabled = False
        Me.nmMinimumPasscode.ForeColor = System.Drawing.Color.Black
        Me.nmMinimumPasscode.Location = New System.Drawing.Point(479, 56)
        Me.nmMinimumPasscode.MaxValue = 999999999.0R
        Me.nmMinimumPasscode.MinValue = 0.0R
        Me.nmMinimumPasscode.Name = "nmMinimumPasscode"
        Me.nmMinimumPasscode.Size = New System.Drawing.Size(72, 19)
        Me.nmMinimumPasscode.TabIndex = 599
        Me.nmMinimumPasscode.Text = "0"
        Me.nmMinimumPasscode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMinimumPasscode.Value = 0L
        '
        'UltraLabel431
        '
        Appearance81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel431.Appearance = Appearance81
        Me.UltraLabel431.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel431.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel431.Location = New System.Drawing.Point(327, 57)
        Me.UltraLabel431.Name = "UltraLabel431"
        Me.UltraLabel431.Size = New System.Drawing.Size(149, 21)
        Me.UltraLabel431.TabIndex = 598
        Me.UltraLabel431.Text = "Minimum Passcode:"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance10.Image = My.Resources.Resources.delete24
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdClose.Appearance = Appearance10
        Me.cmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Web20
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdClose.Location = New System.Drawing.Point(410, 257)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(96, 40)
        Me.cmdClose.TabIndex = 603
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdReset
        '
        Me.cmdReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance13.Image = My.Resources.Resources.check24
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdReset.Appearance = Appearance13
        Me.cmdReset.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdReset.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Web20
        Me.cmdReset.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdReset.Location = New System.Drawing.Point(74, 257)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(96, 40)
        Me.cmdReset.TabIndex = 602
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkLastPINUsedLength
        '
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 10.0!
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLastPINUsedLength.Appearance = Appearance3
        Me.chkLastPINUsedLength.BackColor = System.Drawing.Color.Transparent
        Me.chkLastPINUsedLength.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLastPINUsedLength.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLastPINUsedLength.Checked = True
        Me.chkLastPINUsedLength.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLastPINUsedLength.Location = New System.Drawing.Point(305, 160)
        Me.chkLastPINUsedLength.Name = "chkLastPINUsedLength"
        Me.chkLastPINUsedLength.Size = New System.Drawing.Size(250, 20)
        Me.chkLastPINUsedLength.TabIndex = 606
        Me.chkLastPINUsedLength.Text = "Last PIN Used Respects Length:"
        '
        'chkRandomIfNoLast
        '
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 10.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRandomIfNoLast.Appearance = Appearance20
        Me.chkRandomIfNoLast.BackColor = System.Drawing.Color.Transparent
        Me.chkRandomIfNoLast.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRandomIfNoLast.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRandomIfNoLast.Checked = True
        Me.chkRandomIfNoLast.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRandomIfNoLast.Location = New System.Drawing.Point(305, 134)
        Me.chkRandomIfNoLast.Name = "chkRandomIfNoLast"
        Me.chkRandomIfNoLast.Size = New System.Drawing.Size(250, 20)
        Me.chkRandomIfNoLast.TabIndex = 607
        Me.chkRandomIfNoLast.Text = "Random PIN If No Last PIN:"
        '
        'cmbPINResetMode
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPINResetMode.Appearance = Appearance1
        Me.cmbPINResetMode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        APC2.BackColor = System.Drawing.Color.White
        APC2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        APC2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        APC2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPINResetMode.ButtonAppearance = APC2
        Me.cmbPINResetMode.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPINResetMode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem1.DataValue = "ValueListItem1"
        ValueListItem1.DisplayText = "Last PIN"
        ValueListItem2.DataValue = "ValueListItem0"
        ValueListItem2.DisplayText = "Standard"
        Me.cmbPINResetMode.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.cmbPINResetMode.Location = New System.Drawing.Point(134, 29)
        Me.cmbPINResetMode.Name = "cmbPINResetMode"
        Me.cmbPINResetMode.Size = New System.Drawing.Size(176, 22)
        Me.cmbPINResetMode.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cmbPINResetMode.TabIndex = 608
        Me.cmbPINResetMode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel275
        '
        Appearance199.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance199.TextHAlignAsString = "Left"
        Me.UltraLabel275.Appearance = Appearance199
        Me.UltraLabel275.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel275.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel275.Location = New System.Drawing.Point(12, 32)
        Me.UltraLabel275.Name = "UltraLabel275"
        Me.UltraLabel275.Size = New System.Drawing.Size(116, 24)
        Me.UltraLabel275.TabIndex = 609
        Me.UltraLabel275.Text = "PIN Reset Mode:"
        '
        'chkExportChangedPINs
        '
        Appearance198.FontData.BoldAsString = "True"
        Appearance198.FontData.Name = "Arial"
        Appearance198.FontData.SizeInPoints = 10.0!
        Appearance198.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkExportChangedPINs.Appearance = Appearance198
        Me.chkExportChangedPINs.BackColor = System.Drawing.Color.Transparent
        Me.chkExportChangedPINs.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkExportChangedPINs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExportChangedPINs.Location = New System.Drawing.Point(12, 160)
        Me.chkExportChangedPINs.Name = "chkExportChangedPINs"
        Me.chkExportChangedPINs.Size = New System.Drawing.Size(250, 20)
        Me.chkExportChangedPINs.TabIndex = 610
        Me.chkExportChangedPINs.Text = "Export Changed PINs:"
        '
        'frmResetPINs
        '
        Me.ClientSize = New System.Drawing.Size(580, 320)
        Me.Controls.Add(Me.chkExportChangedPINs)
        Me.Controls.Add(Me.UltraLabel275)
        Me.Controls.Add(Me.cmbPINResetMode)
        Me.Controls.Add(Me.chkRandomIfNoLast)
        Me.Controls.Add(Me.chkLastPINUsedLength)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.nmPasscodeLength)
        Me.Controls.Add(Me.UltraLabel40)
        Me.Controls.Add(Me.nmMinimumPasscode)
        Me.Controls.Add(Me.UltraLabel431)
        Me.Controls.Add(Me.chkForceRandom)
        Me.Controls.Add(Me.chkSetInactiveTo0)
        Me.Controls.Add(Me.chkOnlyReset0PINs)
        Me.Controls.Add(Me.chkResetBelowMinimum)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmResetPINs"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reset PINs"
        Me.TopMost = True
        CType(Me.chkResetBelowMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnlyReset0PINs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSetInactiveTo0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkForceRandom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPasscodeLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMinimumPasscode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLastPINUsedLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRandomIfNoLast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPINResetMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExportChangedPINs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkResetBelowMinimum As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOnlyReset0PINs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSetInactiveTo0 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkForceRandom As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmPasscodeLength As ucIntegerEdit
    Friend WithEvents UltraLabel40 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmMinimumPasscode As ucIntegerEdit
    Friend WithEvents UltraLabel431 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdReset As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkLastPINUsedLength As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRandomIfNoLast As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbPINResetMode As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel275 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkExportChangedPINs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
