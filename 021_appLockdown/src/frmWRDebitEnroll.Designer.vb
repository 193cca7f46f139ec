<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWRDebitEnroll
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
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblJobAssignments As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbResidentContacts As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkResidentInfoEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkResidentInfoNew As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWRDebitEnroll))
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.lblJobAssignments = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbResidentContacts = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkResidentInfoEdit = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkResidentInfoNew = New Infragistics.Win.Misc.UltraLabel()
        Me.nmDailyAllowance = New appLockdown.ucIntegerEdit()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbResidentContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDailyAllowance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance1
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(514, 169)
        Me.lblBackground.TabIndex = 394
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(289, 110)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 14
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance15.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance15.Image = My.Resources.Resources.check24
        Appearance15.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance15
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(129, 110)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 13
        Me.cmdSave.Text = "Enroll"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblJobAssignments
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Appearance16.TextHAlignAsString = "Left"
        Me.lblJobAssignments.Appearance = Appearance16
        Me.lblJobAssignments.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblJobAssignments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobAssignments.Location = New System.Drawing.Point(32, 68)
        Me.lblJobAssignments.Name = "lblJobAssignments"
        Me.lblJobAssignments.Size = New System.Drawing.Size(104, 22)
        Me.lblJobAssignments.TabIndex = 448
        Me.lblJobAssignments.Tag = ""
        Me.lblJobAssignments.Text = "Resident Info:"
        '
        'cmbResidentContacts
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbResidentContacts.Appearance = Appearance3
        Me.cmbResidentContacts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.PerAxis
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.cmbResidentContacts.ButtonAppearance = Appearance4
        Me.cmbResidentContacts.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbResidentContacts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbResidentContacts.Location = New System.Drawing.Point(158, 68)
        Me.cmbResidentContacts.Name = "cmbResidentContacts"
        Me.cmbResidentContacts.Size = New System.Drawing.Size(256, 22)
        Me.cmbResidentContacts.TabIndex = 4
        Me.cmbResidentContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance5.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance5
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(256, 24)
        Me.UltraLabel5.TabIndex = 449
        Me.UltraLabel5.Text = "WR Debit Card Enrollment"
        '
        'lnkResidentInfoEdit
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.lnkResidentInfoEdit.Appearance = Appearance6
        Me.lnkResidentInfoEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkResidentInfoEdit.HotTrackAppearance = Appearance7
        Me.lnkResidentInfoEdit.Location = New System.Drawing.Point(414, 70)
        Me.lnkResidentInfoEdit.Name = "lnkResidentInfoEdit"
        Me.lnkResidentInfoEdit.Size = New System.Drawing.Size(32, 9)
        Me.lnkResidentInfoEdit.TabIndex = 5
        Me.lnkResidentInfoEdit.Text = "Edit"
        Me.lnkResidentInfoEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lnkResidentInfoNew
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextVAlignAsString = "Middle"
        Me.lnkResidentInfoNew.Appearance = Appearance8
        Me.lnkResidentInfoNew.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkResidentInfoNew.HotTrackAppearance = Appearance9
        Me.lnkResidentInfoNew.Location = New System.Drawing.Point(454, 70)
        Me.lnkResidentInfoNew.Name = "lnkResidentInfoNew"
        Me.lnkResidentInfoNew.Size = New System.Drawing.Size(32, 9)
        Me.lnkResidentInfoNew.TabIndex = 6
        Me.lnkResidentInfoNew.Text = "New"
        Me.lnkResidentInfoNew.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'nmDailyAllowance
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.Black
        Appearance10.TextHAlignAsString = "Right"
        Me.nmDailyAllowance.Appearance = Appearance10
        Me.nmDailyAllowance.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmDailyAllowance.CurrencyDisplay = True
        Me.nmDailyAllowance.DisplayZero = False
        Me.nmDailyAllowance.Enabled = False
        Me.nmDailyAllowance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmDailyAllowance.ForeColor = System.Drawing.Color.Black
        Me.nmDailyAllowance.Location = New System.Drawing.Point(158, 40)
        Me.nmDailyAllowance.MaxValue = 1000000.0R
        Me.nmDailyAllowance.MinValue = 0R
        Me.nmDailyAllowance.Name = "nmDailyAllowance"
        Me.nmDailyAllowance.Size = New System.Drawing.Size(100, 22)
        Me.nmDailyAllowance.TabIndex = 0
        Me.nmDailyAllowance.Text = "$0.00"
        Me.nmDailyAllowance.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmDailyAllowance.Value = CType(0, Long)
        '
        'UltraLabel8
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Appearance11.TextHAlignAsString = "Left"
        Me.UltraLabel8.Appearance = Appearance11
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(32, 40)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(120, 22)
        Me.UltraLabel8.TabIndex = 466
        Me.UltraLabel8.Tag = ""
        Me.UltraLabel8.Text = "Daily Allowance:"
        '
        'frmWRDebitEnroll
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(514, 169)
        Me.Controls.Add(Me.lnkResidentInfoNew)
        Me.Controls.Add(Me.lnkResidentInfoEdit)
        Me.Controls.Add(Me.nmDailyAllowance)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblJobAssignments)
        Me.Controls.Add(Me.cmbResidentContacts)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWRDebitEnroll"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WR Debit Card Enrollment"
        CType(Me.cmbResidentContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDailyAllowance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nmDailyAllowance As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
End Class
