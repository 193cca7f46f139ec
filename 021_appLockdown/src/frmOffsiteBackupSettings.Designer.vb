<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOffsiteBackupSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOffsiteBackupSettings))
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFullBackupFreq = New System.Windows.Forms.Label()
        Me.lblDiffBackupFreq = New System.Windows.Forms.Label()
        Me.lblLogBackupFreq = New System.Windows.Forms.Label()
        Me.lblBackupTime = New System.Windows.Forms.Label()
        Me.lblBackupDay = New System.Windows.Forms.Label()
        Me.lblRetentionPeriod = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblOffsiteBackupsEnabled = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblLastFullBackup = New System.Windows.Forms.Label()
        Me.lblLastDiffBackup = New System.Windows.Forms.Label()
        Me.lblLastLogBackup = New System.Windows.Forms.Label()
        Me.blehlabel = New System.Windows.Forms.Label()
        Me.lblFailureThreshold = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance1
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(302, 318)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 304
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 305
        Me.Label1.Text = "Full Backup Frequency: "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 13)
        Me.Label2.TabIndex = 306
        Me.Label2.Text = "Differential Backup Frequency: "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 13)
        Me.Label3.TabIndex = 307
        Me.Label3.Text = "Log Backup Frequency: "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 308
        Me.Label4.Text = "Backup Time:  "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 309
        Me.Label5.Text = "Backup Day: "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 194)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 13)
        Me.Label6.TabIndex = 310
        Me.Label6.Text = "Backup File Retention Period:"
        '
        'lblFullBackupFreq
        '
        Me.lblFullBackupFreq.AutoSize = True
        Me.lblFullBackupFreq.Location = New System.Drawing.Point(196, 64)
        Me.lblFullBackupFreq.Name = "lblFullBackupFreq"
        Me.lblFullBackupFreq.Size = New System.Drawing.Size(53, 13)
        Me.lblFullBackupFreq.TabIndex = 311
        Me.lblFullBackupFreq.Text = "1 week(s)"
        '
        'lblDiffBackupFreq
        '
        Me.lblDiffBackupFreq.AutoSize = True
        Me.lblDiffBackupFreq.Location = New System.Drawing.Point(196, 90)
        Me.lblDiffBackupFreq.Name = "lblDiffBackupFreq"
        Me.lblDiffBackupFreq.Size = New System.Drawing.Size(53, 13)
        Me.lblDiffBackupFreq.TabIndex = 312
        Me.lblDiffBackupFreq.Text = "0 week(s)"
        '
        'lblLogBackupFreq
        '
        Me.lblLogBackupFreq.AutoSize = True
        Me.lblLogBackupFreq.Location = New System.Drawing.Point(196, 116)
        Me.lblLogBackupFreq.Name = "lblLogBackupFreq"
        Me.lblLogBackupFreq.Size = New System.Drawing.Size(48, 13)
        Me.lblLogBackupFreq.TabIndex = 313
        Me.lblLogBackupFreq.Text = "1 hour(s)"
        '
        'lblBackupTime
        '
        Me.lblBackupTime.AutoSize = True
        Me.lblBackupTime.Location = New System.Drawing.Point(196, 142)
        Me.lblBackupTime.Name = "lblBackupTime"
        Me.lblBackupTime.Size = New System.Drawing.Size(53, 13)
        Me.lblBackupTime.TabIndex = 314
        Me.lblBackupTime.Text = "12:00 AM"
        '
        'lblBackupDay
        '
        Me.lblBackupDay.AutoSize = True
        Me.lblBackupDay.Location = New System.Drawing.Point(196, 168)
        Me.lblBackupDay.Name = "lblBackupDay"
        Me.lblBackupDay.Size = New System.Drawing.Size(43, 13)
        Me.lblBackupDay.TabIndex = 315
        Me.lblBackupDay.Text = "Sunday"
        '
        'lblRetentionPeriod
        '
        Me.lblRetentionPeriod.AutoSize = True
        Me.lblRetentionPeriod.Location = New System.Drawing.Point(196, 194)
        Me.lblRetentionPeriod.Name = "lblRetentionPeriod"
        Me.lblRetentionPeriod.Size = New System.Drawing.Size(52, 13)
        Me.lblRetentionPeriod.TabIndex = 316
        Me.lblRetentionPeriod.Text = "30 Day(s)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(52, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(310, 20)
        Me.Label7.TabIndex = 317
        Me.Label7.Text = "Settings Configured Through Website"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(127, 13)
        Me.Label8.TabIndex = 318
        Me.Label8.Text = "Offsite Backups Enabled:"
        '
        'lblOffsiteBackupsEnabled
        '
        Me.lblOffsiteBackupsEnabled.AutoSize = True
        Me.lblOffsiteBackupsEnabled.Location = New System.Drawing.Point(196, 38)
        Me.lblOffsiteBackupsEnabled.Name = "lblOffsiteBackupsEnabled"
        Me.lblOffsiteBackupsEnabled.Size = New System.Drawing.Size(32, 13)
        Me.lblOffsiteBackupsEnabled.TabIndex = 319
        Me.lblOffsiteBackupsEnabled.Text = "False"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 220)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 320
        Me.Label9.Text = "Last Full Backup: "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 246)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 13)
        Me.Label10.TabIndex = 321
        Me.Label10.Text = "Last Differential Backup: "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 272)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 322
        Me.Label11.Text = "Last Log Backup: "
        '
        'lblLastFullBackup
        '
        Me.lblLastFullBackup.AutoSize = True
        Me.lblLastFullBackup.Location = New System.Drawing.Point(195, 220)
        Me.lblLastFullBackup.Name = "lblLastFullBackup"
        Me.lblLastFullBackup.Size = New System.Drawing.Size(110, 13)
        Me.lblLastFullBackup.TabIndex = 323
        Me.lblLastFullBackup.Text = "01/01/1900 00:00:00"
        '
        'lblLastDiffBackup
        '
        Me.lblLastDiffBackup.AutoSize = True
        Me.lblLastDiffBackup.Location = New System.Drawing.Point(196, 246)
        Me.lblLastDiffBackup.Name = "lblLastDiffBackup"
        Me.lblLastDiffBackup.Size = New System.Drawing.Size(110, 13)
        Me.lblLastDiffBackup.TabIndex = 324
        Me.lblLastDiffBackup.Text = "01/01/1900 00:00:00"
        '
        'lblLastLogBackup
        '
        Me.lblLastLogBackup.AutoSize = True
        Me.lblLastLogBackup.Location = New System.Drawing.Point(195, 272)
        Me.lblLastLogBackup.Name = "lblLastLogBackup"
        Me.lblLastLogBackup.Size = New System.Drawing.Size(110, 13)
        Me.lblLastLogBackup.TabIndex = 325
        Me.lblLastLogBackup.Text = "01/01/1900 00:00:00"
        '
        'blehlabel
        '
        Me.blehlabel.AutoSize = True
        Me.blehlabel.Location = New System.Drawing.Point(12, 298)
        Me.blehlabel.Name = "blehlabel"
        Me.blehlabel.Size = New System.Drawing.Size(131, 13)
        Me.blehlabel.TabIndex = 326
        Me.blehlabel.Text = "Upload Failure Threshold: "
        '
        'lblFailureThreshold
        '
        Me.lblFailureThreshold.AutoSize = True
        Me.lblFailureThreshold.Location = New System.Drawing.Point(196, 298)
        Me.lblFailureThreshold.Name = "lblFailureThreshold"
        Me.lblFailureThreshold.Size = New System.Drawing.Size(13, 13)
        Me.lblFailureThreshold.TabIndex = 330
        Me.lblFailureThreshold.Text = "0"
        '
        'frmOffsiteBackupSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(410, 370)
        Me.Controls.Add(Me.lblFailureThreshold)
        Me.Controls.Add(Me.blehlabel)
        Me.Controls.Add(Me.lblLastLogBackup)
        Me.Controls.Add(Me.lblLastDiffBackup)
        Me.Controls.Add(Me.lblLastFullBackup)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblOffsiteBackupsEnabled)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblRetentionPeriod)
        Me.Controls.Add(Me.lblBackupDay)
        Me.Controls.Add(Me.lblBackupTime)
        Me.Controls.Add(Me.lblLogBackupFreq)
        Me.Controls.Add(Me.lblDiffBackupFreq)
        Me.Controls.Add(Me.lblFullBackupFreq)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmdClose)
        Me.Name = "frmOffsiteBackupSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Offsite Backup Status"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblFullBackupFreq As Label
    Friend WithEvents lblDiffBackupFreq As Label
    Friend WithEvents lblLogBackupFreq As Label
    Friend WithEvents lblBackupTime As Label
    Friend WithEvents lblBackupDay As Label
    Friend WithEvents lblRetentionPeriod As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblOffsiteBackupsEnabled As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblLastFullBackup As Label
    Friend WithEvents lblLastDiffBackup As Label
    Friend WithEvents lblLastLogBackup As Label
    Friend WithEvents blehlabel As Label
    Friend WithEvents lblFailureThreshold As Label
End Class
