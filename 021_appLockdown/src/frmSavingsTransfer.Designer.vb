<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSavingsTransfer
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSavingsTransfer))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdTransferType = New Infragistics.Win.Misc.UltraButton()
        Me.lblPrompt = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New appLockdown.ucIntegerEdit()
        Me.cmbSavingsType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSingleSavings = New Infragistics.Win.Misc.UltraLabel()
        Me.picLeftArrow = New System.Windows.Forms.PictureBox()
        Me.picRightArrow = New System.Windows.Forms.PictureBox()
        Me.lblSplitSavingsDraw = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSavingsType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLeftArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRightArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(496, 244)
        Me.UltraLabel2.TabIndex = 297
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(288, 180)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "Cancel"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = My.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdOK.Appearance = Appearance3
        Me.cmdOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOK.Location = New System.Drawing.Point(112, 180)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 40)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "Save"
        Me.cmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdTransferType
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = resources.GetObject("Appearance16.Image")
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdTransferType.Appearance = Appearance4
        Me.cmdTransferType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdTransferType.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTransferType.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdTransferType.Location = New System.Drawing.Point(220, 68)
        Me.cmdTransferType.Name = "cmdTransferType"
        Me.cmdTransferType.Size = New System.Drawing.Size(56, 40)
        Me.cmdTransferType.TabIndex = 0
        Me.cmdTransferType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPrompt
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblPrompt.Appearance = Appearance5
        Me.lblPrompt.BackColorInternal = System.Drawing.Color.White
        Me.lblPrompt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.Location = New System.Drawing.Point(62, 64)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(114, 40)
        Me.lblPrompt.TabIndex = 304
        Me.lblPrompt.Text = "Main Balance"
        '
        'nmAmount
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.Black
        Appearance6.TextHAlignAsString = "Right"
        Me.nmAmount.Appearance = Appearance6
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = False
        Me.nmAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount.ForeColor = System.Drawing.Color.Black
        Me.nmAmount.Location = New System.Drawing.Point(212, 128)
        Me.nmAmount.MaxValue = 1000000.0R
        Me.nmAmount.MinValue = 0.0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(72, 22)
        Me.nmAmount.TabIndex = 2
        Me.nmAmount.Text = "$0.00"
        Me.nmAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount.Value = CType(0, Long)
        '
        'cmbSavingsType
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance7.TextHAlignAsString = "Left"
        Me.cmbSavingsType.Appearance = Appearance7
        Me.cmbSavingsType.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cmbSavingsType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.SystemColors.Control
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSavingsType.ButtonAppearance = Appearance8
        Me.cmbSavingsType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSavingsType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem1.DataValue = CType(0, Short)
        ValueListItem1.DisplayText = "Cash"
        ValueListItem1.Tag = "Cash"
        ValueListItem2.DataValue = CType(1, Short)
        ValueListItem2.DisplayText = "Check"
        ValueListItem2.Tag = "Check"
        ValueListItem3.DataValue = "2"
        ValueListItem3.DisplayText = "Money Order"
        ValueListItem3.Tag = CType(0, Short)
        ValueListItem4.DataValue = "4"
        ValueListItem4.DisplayText = "Credit Card"
        Me.cmbSavingsType.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4})
        Me.cmbSavingsType.Location = New System.Drawing.Point(312, 72)
        Me.cmbSavingsType.Name = "cmbSavingsType"
        Me.cmbSavingsType.Nullable = False
        Me.cmbSavingsType.Size = New System.Drawing.Size(172, 22)
        Me.cmbSavingsType.TabIndex = 1
        Me.cmbSavingsType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbSavingsType.Visible = False
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance9.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance9
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(296, 24)
        Me.UltraLabel5.TabIndex = 307
        Me.UltraLabel5.Text = "Savings Transfer"
        '
        'lblSingleSavings
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblSingleSavings.Appearance = Appearance10
        Me.lblSingleSavings.BackColorInternal = System.Drawing.Color.White
        Me.lblSingleSavings.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSingleSavings.Location = New System.Drawing.Point(352, 64)
        Me.lblSingleSavings.Name = "lblSingleSavings"
        Me.lblSingleSavings.Size = New System.Drawing.Size(80, 40)
        Me.lblSingleSavings.TabIndex = 308
        Me.lblSingleSavings.Text = "Savings"
        '
        'picLeftArrow
        '
        Me.picLeftArrow.Image = CType(resources.GetObject("picLeftArrow.Image"), System.Drawing.Image)
        Me.picLeftArrow.Location = New System.Drawing.Point(400, 232)
        Me.picLeftArrow.Name = "picLeftArrow"
        Me.picLeftArrow.Size = New System.Drawing.Size(32, 24)
        Me.picLeftArrow.TabIndex = 309
        Me.picLeftArrow.TabStop = False
        Me.picLeftArrow.Visible = False
        '
        'picRightArrow
        '
        Me.picRightArrow.Image = CType(resources.GetObject("picRightArrow.Image"), System.Drawing.Image)
        Me.picRightArrow.Location = New System.Drawing.Point(448, 232)
        Me.picRightArrow.Name = "picRightArrow"
        Me.picRightArrow.Size = New System.Drawing.Size(32, 24)
        Me.picRightArrow.TabIndex = 310
        Me.picRightArrow.TabStop = False
        Me.picRightArrow.Visible = False
        '
        'lblSplitSavingsDraw
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance11.TextHAlignAsString = "Center"
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblSplitSavingsDraw.Appearance = Appearance11
        Me.lblSplitSavingsDraw.BackColorInternal = System.Drawing.Color.White
        Me.lblSplitSavingsDraw.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSplitSavingsDraw.HotTrackAppearance = Appearance12
        Me.lblSplitSavingsDraw.Location = New System.Drawing.Point(376, 8)
        Me.lblSplitSavingsDraw.Name = "lblSplitSavingsDraw"
        Me.lblSplitSavingsDraw.Size = New System.Drawing.Size(112, 16)
        Me.lblSplitSavingsDraw.TabIndex = 337
        Me.lblSplitSavingsDraw.Text = "Split Savings Draw"
        Me.lblSplitSavingsDraw.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblSplitSavingsDraw.Visible = False
        '
        'frmSavingsTransfer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(496, 244)
        Me.Controls.Add(Me.lblSplitSavingsDraw)
        Me.Controls.Add(Me.picRightArrow)
        Me.Controls.Add(Me.picLeftArrow)
        Me.Controls.Add(Me.lblSingleSavings)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmbSavingsType)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblPrompt)
        Me.Controls.Add(Me.cmdTransferType)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.UltraLabel2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSavingsTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Savings Transfer"
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSavingsType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLeftArrow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRightArrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdTransferType As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPrompt As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbSavingsType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblSingleSavings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As appLockdown.ucIntegerEdit
    Friend WithEvents picLeftArrow As System.Windows.Forms.PictureBox
    Friend WithEvents picRightArrow As System.Windows.Forms.PictureBox
    Friend WithEvents lblSplitSavingsDraw As Infragistics.Win.Misc.UltraLabel
End Class
