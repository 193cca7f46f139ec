<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankAccountConvert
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
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAccountName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblFundName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtRouting As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblRouting As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbBankAccounts As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblNewFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAccountNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAccountName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblFundName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtRouting = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblRouting = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmbBankAccounts = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblNewFund = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAccountNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRouting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel4
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance1
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.ImageTransparentColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel4.Location = New System.Drawing.Point(56, 160)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel4.TabIndex = 221
        Me.UltraLabel4.Text = "Account Number:"
        '
        'txtAccountName
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtAccountName.Appearance = Appearance2
        Me.txtAccountName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAccountName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountName.Location = New System.Drawing.Point(192, 128)
        Me.txtAccountName.MaxLength = 50
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.Size = New System.Drawing.Size(248, 22)
        Me.txtAccountName.TabIndex = 218
        Me.txtAccountName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblFundName
        '
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.lblFundName.Appearance = Appearance3
        Me.lblFundName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFundName.ImageTransparentColor = System.Drawing.Color.WhiteSmoke
        Me.lblFundName.Location = New System.Drawing.Point(56, 128)
        Me.lblFundName.Name = "lblFundName"
        Me.lblFundName.Size = New System.Drawing.Size(104, 24)
        Me.lblFundName.TabIndex = 220
        Me.lblFundName.Text = "Account Name:"
        '
        'txtRouting
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtRouting.Appearance = Appearance4
        Me.txtRouting.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtRouting.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRouting.Location = New System.Drawing.Point(192, 192)
        Me.txtRouting.Name = "txtRouting"
        Me.txtRouting.Size = New System.Drawing.Size(248, 22)
        Me.txtRouting.TabIndex = 300
        Me.txtRouting.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblRouting
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.lblRouting.Appearance = Appearance5
        Me.lblRouting.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRouting.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRouting.ImageTransparentColor = System.Drawing.Color.WhiteSmoke
        Me.lblRouting.Location = New System.Drawing.Point(56, 192)
        Me.lblRouting.Name = "lblRouting"
        Me.lblRouting.Size = New System.Drawing.Size(128, 24)
        Me.lblRouting.TabIndex = 301
        Me.lblRouting.Text = "Routing Number:"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.Resources.delete24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance6
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(304, 240)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 303
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance7.Image = My.Resources.Resources.check24
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance7
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(104, 240)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 302
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbBankAccounts
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccounts.Appearance = Appearance8
        Me.cmbBankAccounts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBankAccounts.ButtonAppearance = Appearance9
        Me.cmbBankAccounts.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBankAccounts.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccounts.Location = New System.Drawing.Point(192, 32)
        Me.cmbBankAccounts.Name = "cmbBankAccounts"
        Me.cmbBankAccounts.Size = New System.Drawing.Size(248, 25)
        Me.cmbBankAccounts.TabIndex = 304
        Me.cmbBankAccounts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblNewFund
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Appearance10.TextHAlignAsString = "Center"
        Me.lblNewFund.Appearance = Appearance10
        Me.lblNewFund.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNewFund.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewFund.ImageTransparentColor = System.Drawing.Color.WhiteSmoke
        Me.lblNewFund.Location = New System.Drawing.Point(120, 88)
        Me.lblNewFund.Name = "lblNewFund"
        Me.lblNewFund.Size = New System.Drawing.Size(264, 24)
        Me.lblNewFund.TabIndex = 306
        Me.lblNewFund.Text = "New Bank Account"
        '
        'txtAccountNumber
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtAccountNumber.Appearance = Appearance11
        Me.txtAccountNumber.BackColor = System.Drawing.Color.White
        Me.txtAccountNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAccountNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountNumber.Location = New System.Drawing.Point(192, 160)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Size = New System.Drawing.Size(248, 22)
        Me.txtAccountNumber.TabIndex = 219
        Me.txtAccountNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance12
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.ImageTransparentColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel2.Location = New System.Drawing.Point(56, 32)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(136, 24)
        Me.UltraLabel2.TabIndex = 305
        Me.UltraLabel2.Text = "Account to Convert:"
        '
        'UltraLabel1
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance13
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(504, 289)
        Me.UltraLabel1.TabIndex = 307
        '
        'frmBankAccountConvert
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(504, 289)
        Me.Controls.Add(Me.lblNewFund)
        Me.Controls.Add(Me.cmbBankAccounts)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtRouting)
        Me.Controls.Add(Me.lblRouting)
        Me.Controls.Add(Me.txtAccountNumber)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.txtAccountName)
        Me.Controls.Add(Me.lblFundName)
        Me.Controls.Add(Me.UltraLabel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "frmBankAccountConvert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Bank Account"
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRouting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
