<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
    Friend WithEvents txtUsername As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLogin As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbSites As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblSiteLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents timFadeIn As System.Windows.Forms.Timer
    Friend WithEvents cmdTrain As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPassword As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUsername As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInstructions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStandardLogin As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLogin))
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLogin = New Infragistics.Win.Misc.UltraButton()
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtUsername = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblPassword = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUsername = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbSites = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblSiteLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.timFadeIn = New System.Windows.Forms.Timer(Me.components)
        Me.lblInstructions = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdTrain = New Infragistics.Win.Misc.UltraButton()
        Me.lblStandardLogin = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSites, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        appearance1.BackColor2 = System.Drawing.Color.Silver
        appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCancel.Appearance = appearance1
        Me.cmdCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(220, 136)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 32)
        Me.cmdCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdLogin
        '
        appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        appearance2.BackColor2 = System.Drawing.Color.Silver
        appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdLogin.Appearance = appearance2
        Me.cmdLogin.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdLogin.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdLogin.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogin.Location = New System.Drawing.Point(20, 136)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(80, 32)
        Me.cmdLogin.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdLogin.TabIndex = 14
        Me.cmdLogin.Text = "Login"
        '
        'txtPassword
        '
        appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        appearance3.BorderColor = System.Drawing.Color.Silver
        Me.txtPassword.Appearance = appearance3
        Me.txtPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(128, 72)
        Me.txtPassword.MaxLength = 50
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(184, 19)
        Me.txtPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtPassword.TabIndex = 13
        '
        'txtUsername
        '
        appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        appearance4.BorderColor = System.Drawing.Color.Silver
        Me.txtUsername.Appearance = appearance4
        Me.txtUsername.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtUsername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsername.Location = New System.Drawing.Point(128, 48)
        Me.txtUsername.MaxLength = 50
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(184, 19)
        Me.txtUsername.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtUsername.TabIndex = 12
        '
        'lblPassword
        '
        appearance5.BackColor = System.Drawing.Color.Black
        appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        appearance5.ForeColor = System.Drawing.Color.Silver
        appearance5.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblPassword.Appearance = appearance5
        Me.lblPassword.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(8, 70)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(104, 23)
        Me.lblPassword.TabIndex = 11
        Me.lblPassword.Text = "Password:"
        '
        'lblUsername
        '
        appearance6.BackColor = System.Drawing.Color.Black
        appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        appearance6.ForeColor = System.Drawing.Color.Silver
        appearance6.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblUsername.Appearance = appearance6
        Me.lblUsername.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblUsername.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsername.Location = New System.Drawing.Point(8, 46)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(104, 23)
        Me.lblUsername.TabIndex = 10
        Me.lblUsername.Text = "Username:"
        '
        'cmbSites
        '
        appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        appearance7.BorderColor = System.Drawing.Color.Silver
        appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbSites.Appearance = appearance7
        Me.cmbSites.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSites.ButtonAppearance = Appearance14
        Me.cmbSites.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSites.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSites.Location = New System.Drawing.Point(128, 96)
        Me.cmbSites.Name = "cmbSites"
        Me.cmbSites.Size = New System.Drawing.Size(184, 19)
        Me.cmbSites.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbSites.TabIndex = 212
        Me.cmbSites.TabStop = False
        '
        'lblSiteLabel
        '
        appearance8.BackColor = System.Drawing.Color.Black
        appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        appearance8.ForeColor = System.Drawing.Color.Silver
        appearance8.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSiteLabel.Appearance = appearance8
        Me.lblSiteLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSiteLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteLabel.Location = New System.Drawing.Point(8, 94)
        Me.lblSiteLabel.Name = "lblSiteLabel"
        Me.lblSiteLabel.Size = New System.Drawing.Size(104, 23)
        Me.lblSiteLabel.TabIndex = 213
        Me.lblSiteLabel.Text = "Site:"
        '
        'UltraLabel1
        '
        appearance9.BackColor = System.Drawing.Color.Black
        appearance9.BackColor2 = System.Drawing.Color.Black
        appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        appearance9.BorderColor3DBase = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = appearance9
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(320, 200)
        Me.UltraLabel1.TabIndex = 214
        '
        'timFadeIn
        '
        Me.timFadeIn.Interval = 50
        '
        'lblInstructions
        '
        appearance10.BackColor = System.Drawing.Color.Black
        appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        appearance10.ForeColor = System.Drawing.Color.Silver
        appearance10.TextHAlign = Infragistics.Win.HAlign.Center
        appearance10.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblInstructions.Appearance = appearance10
        Me.lblInstructions.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInstructions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.Location = New System.Drawing.Point(16, 8)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(288, 23)
        Me.lblInstructions.TabIndex = 215
        Me.lblInstructions.Text = "Enter your Username and Password."
        '
        'cmdTrain
        '
        appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        appearance11.BackColor2 = System.Drawing.Color.Silver
        appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdTrain.Appearance = appearance11
        Me.cmdTrain.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdTrain.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdTrain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrain.Location = New System.Drawing.Point(120, 136)
        Me.cmdTrain.Name = "cmdTrain"
        Me.cmdTrain.Size = New System.Drawing.Size(80, 32)
        Me.cmdTrain.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdTrain.TabIndex = 15
        Me.cmdTrain.Text = "Train"
        '
        'lblStandardLogin
        '
        Appearance15.BackColor = System.Drawing.Color.Black
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.Silver
        Appearance15.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblStandardLogin.Appearance = Appearance15
        Me.lblStandardLogin.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblStandardLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStandardLogin.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStandardLogin.Location = New System.Drawing.Point(208, 176)
        Me.lblStandardLogin.Name = "lblStandardLogin"
        Me.lblStandardLogin.Size = New System.Drawing.Size(104, 19)
        Me.lblStandardLogin.TabIndex = 216
        Me.lblStandardLogin.Text = "Standard Login..."
        Me.lblStandardLogin.Visible = False
        '
        'frmLogin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(320, 200)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdTrain)
        Me.Controls.Add(Me.lblStandardLogin)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.lblSiteLabel)
        Me.Controls.Add(Me.cmbSites)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdLogin)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblUsername)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Enter your Username and Password to continue."
        Me.TopMost = True
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSites, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
