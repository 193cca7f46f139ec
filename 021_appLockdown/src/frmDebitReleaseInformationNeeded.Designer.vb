<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebitReleaseInformationNeeded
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBirthday = New Infragistics.Win.Misc.UltraLabel()
        Me.dtBirthday = New System.Windows.Forms.DateTimePicker()
        Me.lblState = New Infragistics.Win.Misc.UltraLabel()
        Me.txtState = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblZIP = New Infragistics.Win.Misc.UltraLabel()
        Me.txtZIP = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(360, 36)
        Me.lblMessage.TabIndex = 10
        Me.lblMessage.Text = "The debit card company needs this information before the release."
        '
        'lblBirthday
        '
        Me.lblBirthday.Location = New System.Drawing.Point(12, 58)
        Me.lblBirthday.Name = "lblBirthday"
        Me.lblBirthday.Size = New System.Drawing.Size(90, 22)
        Me.lblBirthday.TabIndex = 11
        Me.lblBirthday.Text = "Birthdate:"
        '
        'dtBirthday
        '
        Me.dtBirthday.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtBirthday.Location = New System.Drawing.Point(106, 56)
        Me.dtBirthday.Name = "dtBirthday"
        Me.dtBirthday.Size = New System.Drawing.Size(130, 22)
        Me.dtBirthday.TabIndex = 0
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(12, 88)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(90, 22)
        Me.lblState.TabIndex = 12
        Me.lblState.Text = "State:"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(106, 86)
        Me.txtState.MaxLength = 2
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(40, 22)
        Me.txtState.TabIndex = 1
        '
        'lblZIP
        '
        Me.lblZIP.Location = New System.Drawing.Point(160, 88)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(40, 22)
        Me.lblZIP.TabIndex = 13
        Me.lblZIP.Text = "ZIP:"
        '
        'txtZIP
        '
        Me.txtZIP.Location = New System.Drawing.Point(204, 86)
        Me.txtZIP.MaxLength = 10
        Me.txtZIP.Name = "txtZIP"
        Me.txtZIP.Size = New System.Drawing.Size(90, 22)
        Me.txtZIP.TabIndex = 2
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Image = My.Resources.check24
        Me.cmdSave.Location = New System.Drawing.Point(106, 124)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "OK"
        '
        'CmdClose
        '
        Me.CmdClose.Appearance.Image = My.Resources.delete24
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Location = New System.Drawing.Point(212, 124)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "Cancel"
        '
        'frmDebitReleaseInformationNeeded
        '
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(384, 176)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtZIP)
        Me.Controls.Add(Me.lblZIP)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.dtBirthday)
        Me.Controls.Add(Me.lblBirthday)
        Me.Controls.Add(Me.lblMessage)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDebitReleaseInformationNeeded"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Information Needed"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMessage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBirthday As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtState As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblZIP As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZIP As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
