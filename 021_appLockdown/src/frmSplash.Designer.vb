<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblUpgradeMessage As System.Windows.Forms.Label
    Friend WithEvents lblLicenseDays As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblUpgradeMessage = New System.Windows.Forms.Label()
        Me.lblLicenseDays = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Navy
        Me.lblTitle.Location = New System.Drawing.Point(12, 40)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(416, 50)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "LOCKDOWN"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(12, 95)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(416, 20)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "Resident Banking"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUpgradeMessage
        '
        Me.lblUpgradeMessage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpgradeMessage.Location = New System.Drawing.Point(12, 125)
        Me.lblUpgradeMessage.Name = "lblUpgradeMessage"
        Me.lblUpgradeMessage.Size = New System.Drawing.Size(416, 40)
        Me.lblUpgradeMessage.TabIndex = 2
        Me.lblUpgradeMessage.Text = "Starting..."
        Me.lblUpgradeMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLicenseDays
        '
        Me.lblLicenseDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseDays.ForeColor = System.Drawing.Color.Red
        Me.lblLicenseDays.Location = New System.Drawing.Point(12, 170)
        Me.lblLicenseDays.Name = "lblLicenseDays"
        Me.lblLicenseDays.Size = New System.Drawing.Size(416, 20)
        Me.lblLicenseDays.TabIndex = 3
        Me.lblLicenseDays.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLicenseDays.Visible = False
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(440, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblLicenseDays)
        Me.Controls.Add(Me.lblUpgradeMessage)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Lockdown"
        Me.ResumeLayout(False)

    End Sub
End Class
