<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOffsiteBackupUploadTester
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
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.btnCompress = New System.Windows.Forms.Button()
        Me.btnStartBackup = New System.Windows.Forms.Button()
        Me.rbFull = New System.Windows.Forms.RadioButton()
        Me.rbDifferential = New System.Windows.Forms.RadioButton()
        Me.rbLog = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblOldModel = New System.Windows.Forms.Label()
        Me.lblNewModel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnChangeRecoveryModel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbRecoverySimple = New System.Windows.Forms.RadioButton()
        Me.rbRecoveryBulk = New System.Windows.Forms.RadioButton()
        Me.rbRecoveryFull = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtInputPath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(269, 56)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(70, 38)
        Me.btnUpload.TabIndex = 1
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'btnCompress
        '
        Me.btnCompress.Location = New System.Drawing.Point(193, 56)
        Me.btnCompress.Name = "btnCompress"
        Me.btnCompress.Size = New System.Drawing.Size(70, 38)
        Me.btnCompress.TabIndex = 6
        Me.btnCompress.Text = "Compress"
        Me.btnCompress.UseVisualStyleBackColor = True
        '
        'btnStartBackup
        '
        Me.btnStartBackup.Location = New System.Drawing.Point(117, 56)
        Me.btnStartBackup.Name = "btnStartBackup"
        Me.btnStartBackup.Size = New System.Drawing.Size(70, 38)
        Me.btnStartBackup.TabIndex = 5
        Me.btnStartBackup.Text = "Backup"
        Me.btnStartBackup.UseVisualStyleBackColor = True
        '
        'rbFull
        '
        Me.rbFull.AutoSize = True
        Me.rbFull.Location = New System.Drawing.Point(6, 33)
        Me.rbFull.Name = "rbFull"
        Me.rbFull.Size = New System.Drawing.Size(41, 17)
        Me.rbFull.TabIndex = 6
        Me.rbFull.TabStop = True
        Me.rbFull.Text = "Full"
        Me.rbFull.UseVisualStyleBackColor = True
        '
        'rbDifferential
        '
        Me.rbDifferential.AutoSize = True
        Me.rbDifferential.Location = New System.Drawing.Point(6, 56)
        Me.rbDifferential.Name = "rbDifferential"
        Me.rbDifferential.Size = New System.Drawing.Size(75, 17)
        Me.rbDifferential.TabIndex = 9
        Me.rbDifferential.TabStop = True
        Me.rbDifferential.Text = "Differential"
        Me.rbDifferential.UseVisualStyleBackColor = True
        '
        'rbLog
        '
        Me.rbLog.AutoSize = True
        Me.rbLog.Location = New System.Drawing.Point(6, 77)
        Me.rbLog.Name = "rbLog"
        Me.rbLog.Size = New System.Drawing.Size(43, 17)
        Me.rbLog.TabIndex = 9
        Me.rbLog.TabStop = True
        Me.rbLog.Text = "Log"
        Me.rbLog.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Backup Type"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.rbLog)
        Me.Panel2.Controls.Add(Me.btnUpload)
        Me.Panel2.Controls.Add(Me.rbDifferential)
        Me.Panel2.Controls.Add(Me.btnCompress)
        Me.Panel2.Controls.Add(Me.rbFull)
        Me.Panel2.Controls.Add(Me.btnStartBackup)
        Me.Panel2.Location = New System.Drawing.Point(12, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(378, 102)
        Me.Panel2.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblOldModel)
        Me.Panel1.Controls.Add(Me.lblNewModel)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnChangeRecoveryModel)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.rbRecoverySimple)
        Me.Panel1.Controls.Add(Me.rbRecoveryBulk)
        Me.Panel1.Controls.Add(Me.rbRecoveryFull)
        Me.Panel1.Location = New System.Drawing.Point(12, 140)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(378, 102)
        Me.Panel1.TabIndex = 9
        '
        'lblOldModel
        '
        Me.lblOldModel.AutoSize = True
        Me.lblOldModel.Location = New System.Drawing.Point(184, 11)
        Me.lblOldModel.Name = "lblOldModel"
        Me.lblOldModel.Size = New System.Drawing.Size(27, 13)
        Me.lblOldModel.TabIndex = 14
        Me.lblOldModel.Text = "N/A"
        '
        'lblNewModel
        '
        Me.lblNewModel.AutoSize = True
        Me.lblNewModel.Location = New System.Drawing.Point(184, 37)
        Me.lblNewModel.Name = "lblNewModel"
        Me.lblNewModel.Size = New System.Drawing.Size(27, 13)
        Me.lblNewModel.TabIndex = 13
        Me.lblNewModel.Text = "N/A"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(114, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "New Model:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(114, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Old Model:"
        '
        'btnChangeRecoveryModel
        '
        Me.btnChangeRecoveryModel.Location = New System.Drawing.Point(117, 61)
        Me.btnChangeRecoveryModel.Name = "btnChangeRecoveryModel"
        Me.btnChangeRecoveryModel.Size = New System.Drawing.Size(70, 38)
        Me.btnChangeRecoveryModel.TabIndex = 10
        Me.btnChangeRecoveryModel.Text = "Change"
        Me.btnChangeRecoveryModel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Recovering Model"
        '
        'rbRecoverySimple
        '
        Me.rbRecoverySimple.AutoSize = True
        Me.rbRecoverySimple.Location = New System.Drawing.Point(6, 77)
        Me.rbRecoverySimple.Name = "rbRecoverySimple"
        Me.rbRecoverySimple.Size = New System.Drawing.Size(56, 17)
        Me.rbRecoverySimple.TabIndex = 9
        Me.rbRecoverySimple.TabStop = True
        Me.rbRecoverySimple.Text = "Simple"
        Me.rbRecoverySimple.UseVisualStyleBackColor = True
        '
        'rbRecoveryBulk
        '
        Me.rbRecoveryBulk.AutoSize = True
        Me.rbRecoveryBulk.Location = New System.Drawing.Point(6, 56)
        Me.rbRecoveryBulk.Name = "rbRecoveryBulk"
        Me.rbRecoveryBulk.Size = New System.Drawing.Size(46, 17)
        Me.rbRecoveryBulk.TabIndex = 9
        Me.rbRecoveryBulk.TabStop = True
        Me.rbRecoveryBulk.Text = "Bulk"
        Me.rbRecoveryBulk.UseVisualStyleBackColor = True
        '
        'rbRecoveryFull
        '
        Me.rbRecoveryFull.AutoSize = True
        Me.rbRecoveryFull.Location = New System.Drawing.Point(6, 33)
        Me.rbRecoveryFull.Name = "rbRecoveryFull"
        Me.rbRecoveryFull.Size = New System.Drawing.Size(41, 17)
        Me.rbRecoveryFull.TabIndex = 6
        Me.rbRecoveryFull.TabStop = True
        Me.rbRecoveryFull.Text = "Full"
        Me.rbRecoveryFull.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(-3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Uncompress File"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(117, 67)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 38)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Uncompress"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtOutputPath)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.txtInputPath)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Location = New System.Drawing.Point(12, 266)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(378, 119)
        Me.Panel3.TabIndex = 10
        '
        'txtInputPath
        '
        Me.txtInputPath.Location = New System.Drawing.Point(77, 19)
        Me.txtInputPath.Name = "txtInputPath"
        Me.txtInputPath.Size = New System.Drawing.Size(207, 20)
        Me.txtInputPath.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Input Path:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Output Path:"
        '
        'txtOutputPath
        '
        Me.txtOutputPath.Location = New System.Drawing.Point(77, 42)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.Size = New System.Drawing.Size(207, 20)
        Me.txtOutputPath.TabIndex = 15
        '
        'frmOffsiteBackupUploadTester
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 397)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "frmOffsiteBackupUploadTester"
        Me.Text = "OffsiteBackupUploadTester"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents btnCompress As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnStartBackup As System.Windows.Forms.Button
    Friend WithEvents rbFull As System.Windows.Forms.RadioButton
    Friend WithEvents rbDifferential As System.Windows.Forms.RadioButton
    Friend WithEvents rbLog As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbRecoverySimple As System.Windows.Forms.RadioButton
    Friend WithEvents rbRecoveryBulk As System.Windows.Forms.RadioButton
    Friend WithEvents rbRecoveryFull As System.Windows.Forms.RadioButton
    Friend WithEvents btnChangeRecoveryModel As System.Windows.Forms.Button
    Friend WithEvents lblOldModel As System.Windows.Forms.Label
    Friend WithEvents lblNewModel As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtInputPath As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
