<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucVendingLocationReports
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance224 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.lblPageInstructions = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPeriodReports = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbVendingLocation = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkProductLocation = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbVendingLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.Resources.monitor24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = Appearance6
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(65, 575)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 220
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance9.Image = My.Resources.Resources.help2_24
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance9
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(337, 575)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 223
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance8.Image = My.Resources.Resources.delete24
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance8
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(465, 575)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 222
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance30.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance30.Image = My.Resources.Resources.printer24
        Appearance30.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance30
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(201, 575)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 221
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPageInstructions
        '
        Me.lblPageInstructions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance7.TextHAlignAsString = "Left"
        Me.lblPageInstructions.Appearance = Appearance7
        Me.lblPageInstructions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPageInstructions.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPageInstructions.Location = New System.Drawing.Point(33, 12)
        Me.lblPageInstructions.Name = "lblPageInstructions"
        Me.lblPageInstructions.Size = New System.Drawing.Size(592, 24)
        Me.lblPageInstructions.TabIndex = 224
        Me.lblPageInstructions.Text = "Select the Vending Location"
        '
        'lblPeriodReports
        '
        Me.lblPeriodReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance31.TextHAlignAsString = "Left"
        Me.lblPeriodReports.Appearance = Appearance31
        Me.lblPeriodReports.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPeriodReports.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodReports.Location = New System.Drawing.Point(33, 89)
        Me.lblPeriodReports.Name = "lblPeriodReports"
        Me.lblPeriodReports.Size = New System.Drawing.Size(512, 24)
        Me.lblPeriodReports.TabIndex = 231
        Me.lblPeriodReports.Text = "Choose the Reports"
        '
        'cmbVendingLocation
        '
        Appearance24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendingLocation.Appearance = Appearance24
        Me.cmbVendingLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendingLocation.ButtonAppearance = Appearance18
        Me.cmbVendingLocation.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbVendingLocation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendingLocation.Location = New System.Drawing.Point(89, 42)
        Me.cmbVendingLocation.Name = "cmbVendingLocation"
        Me.cmbVendingLocation.Size = New System.Drawing.Size(240, 25)
        Me.cmbVendingLocation.TabIndex = 232
        Me.cmbVendingLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkProductLocation
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductLocation.Appearance = Appearance21
        Me.chkProductLocation.BackColor = System.Drawing.Color.White
        Me.chkProductLocation.BackColorInternal = System.Drawing.Color.White
        Me.chkProductLocation.Location = New System.Drawing.Point(89, 132)
        Me.chkProductLocation.Name = "chkProductLocation"
        Me.chkProductLocation.Size = New System.Drawing.Size(248, 20)
        Me.chkProductLocation.TabIndex = 233
        Me.chkProductLocation.Text = "Product Locations"
        '
        'UltraLabel1
        '
        Appearance224.BackColor = System.Drawing.Color.White
        Appearance224.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance224.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance224.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance224.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance224
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Enabled = False
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(831, 638)
        Me.UltraLabel1.TabIndex = 234
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ucVendingLocationReports
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.chkProductLocation)
        Me.Controls.Add(Me.cmbVendingLocation)
        Me.Controls.Add(Me.lblPeriodReports)
        Me.Controls.Add(Me.lblPageInstructions)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucVendingLocationReports"
        Me.Size = New System.Drawing.Size(831, 638)
        CType(Me.cmbVendingLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPageInstructions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPeriodReports As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbVendingLocation As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkProductLocation As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel

End Class
