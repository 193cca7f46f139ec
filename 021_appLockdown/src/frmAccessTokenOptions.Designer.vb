<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccessTokenOptions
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
    Friend WithEvents pnlStatusIndicator As System.Windows.Forms.Panel
    Friend WithEvents txtAccessToken As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrentAccessToken As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlStatusIndicator = New System.Windows.Forms.Panel()
        Me.txtAccessToken = New System.Windows.Forms.TextBox()
        Me.lblCurrentAccessToken = New System.Windows.Forms.Label()
        Me.cmdUpdateToken = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(21, 115)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(72, 14)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Querying. . ."
        '
        'pnlStatusIndicator
        '
        Me.pnlStatusIndicator.BackColor = System.Drawing.Color.Yellow
        Me.pnlStatusIndicator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlStatusIndicator.Location = New System.Drawing.Point(5, 113)
        Me.pnlStatusIndicator.Name = "pnlStatusIndicator"
        Me.pnlStatusIndicator.Size = New System.Drawing.Size(17, 18)
        Me.pnlStatusIndicator.TabIndex = 1
        '
        'txtAccessToken
        '
        Me.txtAccessToken.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccessToken.Location = New System.Drawing.Point(9, 33)
        Me.txtAccessToken.MaxLength = 64
        Me.txtAccessToken.Name = "txtAccessToken"
        Me.txtAccessToken.Size = New System.Drawing.Size(270, 20)
        Me.txtAccessToken.TabIndex = 0
        '
        'lblCurrentAccessToken
        '
        Me.lblCurrentAccessToken.AutoSize = True
        Me.lblCurrentAccessToken.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentAccessToken.Location = New System.Drawing.Point(4, 14)
        Me.lblCurrentAccessToken.Name = "lblCurrentAccessToken"
        Me.lblCurrentAccessToken.Size = New System.Drawing.Size(136, 15)
        Me.lblCurrentAccessToken.TabIndex = 0
        Me.lblCurrentAccessToken.Text = "Current Access Token:"
        '
        'cmdUpdateToken
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance5.Image = My.Resources.document_certificate24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdUpdateToken.Appearance = Appearance5
        Me.cmdUpdateToken.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdUpdateToken.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaBarsCommand
        Me.cmdUpdateToken.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateToken.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdUpdateToken.Location = New System.Drawing.Point(80, 59)
        Me.cmdUpdateToken.Name = "cmdUpdateToken"
        Me.cmdUpdateToken.Size = New System.Drawing.Size(132, 40)
        Me.cmdUpdateToken.TabIndex = 1
        Me.cmdUpdateToken.TabStop = False
        Me.cmdUpdateToken.Text = "Update"
        Me.cmdUpdateToken.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmAccessTokenOptions
        '
        Me.ClientSize = New System.Drawing.Size(284, 141)
        Me.Controls.Add(Me.cmdUpdateToken)
        Me.Controls.Add(Me.lblCurrentAccessToken)
        Me.Controls.Add(Me.txtAccessToken)
        Me.Controls.Add(Me.pnlStatusIndicator)
        Me.Controls.Add(Me.lblStatus)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAccessTokenOptions"
        Me.ShowInTaskbar = False
        Me.Text = "Edit Access Token"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdUpdateToken As Infragistics.Win.Misc.UltraButton
End Class
