<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalrevelWebUploadSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.chkWebUploadEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblUser = New Infragistics.Win.Misc.UltraLabel()
        Me.txtUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblPassword = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEndpoint = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblEndpoint = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkKeefDepositInterfaceEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.chkWebUploadEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndpoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKeefDepositInterfaceEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance7.Image = My.Resources.Resources.check24
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance7
        Me.cmdSave.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(76, 181)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance8.Image = My.Resources.Resources.delete24
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance8
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(311, 181)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 2
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkWebUploadEnabled
        '
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 9.75!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWebUploadEnabled.Appearance = Appearance1
        Me.chkWebUploadEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkWebUploadEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWebUploadEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWebUploadEnabled.Enabled = False
        Me.chkWebUploadEnabled.Location = New System.Drawing.Point(76, 45)
        Me.chkWebUploadEnabled.Name = "chkWebUploadEnabled"
        Me.chkWebUploadEnabled.Size = New System.Drawing.Size(331, 35)
        Me.chkWebUploadEnabled.TabIndex = 3
        Me.chkWebUploadEnabled.Text = "Web Upload Enabled"
        '
        'lblUser
        '
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblUser.Appearance = Appearance2
        Me.lblUser.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(76, 86)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(78, 24)
        Me.lblUser.TabIndex = 268
        Me.lblUser.Text = "User:"
        '
        'txtUser
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtUser.Appearance = Appearance3
        Me.txtUser.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtUser.Enabled = False
        Me.txtUser.Location = New System.Drawing.Point(240, 85)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(167, 19)
        Me.txtUser.TabIndex = 337
        Me.txtUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPassword
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPassword.Appearance = Appearance4
        Me.lblPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(76, 115)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(78, 24)
        Me.lblPassword.TabIndex = 338
        Me.lblPassword.Text = "Password:"
        '
        'txtEndpoint
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEndpoint.Appearance = Appearance5
        Me.txtEndpoint.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEndpoint.Enabled = False
        Me.txtEndpoint.Location = New System.Drawing.Point(177, 144)
        Me.txtEndpoint.Name = "txtEndpoint"
        Me.txtEndpoint.Size = New System.Drawing.Size(230, 19)
        Me.txtEndpoint.TabIndex = 339
        Me.txtEndpoint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblEndpoint
        '
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblEndpoint.Appearance = Appearance6
        Me.lblEndpoint.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEndpoint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndpoint.Location = New System.Drawing.Point(76, 145)
        Me.lblEndpoint.Name = "lblEndpoint"
        Me.lblEndpoint.Size = New System.Drawing.Size(95, 24)
        Me.lblEndpoint.TabIndex = 340
        Me.lblEndpoint.Text = "Endpoint:"
        '
        'txtPassword
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPassword.Appearance = Appearance9
        Me.txtPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPassword.Enabled = False
        Me.txtPassword.Location = New System.Drawing.Point(240, 114)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(167, 19)
        Me.txtPassword.TabIndex = 341
        Me.txtPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkKeefDepositInterfaceEnabled
        '
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 12.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkKeefDepositInterfaceEnabled.Appearance = Appearance10
        Me.chkKeefDepositInterfaceEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkKeefDepositInterfaceEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkKeefDepositInterfaceEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKeefDepositInterfaceEnabled.Location = New System.Drawing.Point(124, 12)
        Me.chkKeefDepositInterfaceEnabled.Name = "chkKeefDepositInterfaceEnabled"
        Me.chkKeefDepositInterfaceEnabled.Size = New System.Drawing.Size(230, 40)
        Me.chkKeefDepositInterfaceEnabled.TabIndex = 342
        Me.chkKeefDepositInterfaceEnabled.Text = "Deposit Interface Enabled"
        '
        'frmCalrevelWebUploadSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 233)
        Me.Controls.Add(Me.chkKeefDepositInterfaceEnabled)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblEndpoint)
        Me.Controls.Add(Me.txtEndpoint)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.chkWebUploadEnabled)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmCalrevelWebUploadSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calrevel Web Upload Setup"
        CType(Me.chkWebUploadEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKeefDepositInterfaceEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkWebUploadEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblUser As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblPassword As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEndpoint As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblEndpoint As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkKeefDepositInterfaceEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
