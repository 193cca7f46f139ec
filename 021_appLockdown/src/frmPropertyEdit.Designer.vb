<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertyEdit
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
        Me.lblDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblGroup = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblValue = New Infragistics.Win.Misc.UltraLabel()
        Me.nmValue = New ucIntegerEdit()
        Me.lblQty = New Infragistics.Win.Misc.UltraLabel()
        Me.nmQty = New ucIntegerEdit()
        Me.lblItemNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.txtItemNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblLocation = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbLocation1 = New System.Windows.Forms.ComboBox()
        Me.cmbLocation2 = New System.Windows.Forms.ComboBox()
        Me.cmbLocation3 = New System.Windows.Forms.ComboBox()
        Me.lblReceived = New Infragistics.Win.Misc.UltraLabel()
        Me.dtReceived = New System.Windows.Forms.DateTimePicker()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSaveNew = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(12, 14)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(96, 22)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(112, 12)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(360, 22)
        Me.txtDescription.TabIndex = 1
        '
        'lblGroup
        '
        Me.lblGroup.Location = New System.Drawing.Point(12, 44)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(96, 22)
        Me.lblGroup.TabIndex = 2
        Me.lblGroup.Text = "Group:"
        '
        'cmbGroup
        '
        Me.cmbGroup.Location = New System.Drawing.Point(112, 42)
        Me.cmbGroup.Name = "cmbGroup"
        Me.cmbGroup.Size = New System.Drawing.Size(240, 22)
        Me.cmbGroup.TabIndex = 3
        Me.cmbGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        '
        'lblValue
        '
        Me.lblValue.Location = New System.Drawing.Point(12, 74)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(96, 22)
        Me.lblValue.TabIndex = 4
        Me.lblValue.Text = "Value:"
        '
        'nmValue
        '
        Me.nmValue.Location = New System.Drawing.Point(112, 72)
        Me.nmValue.Name = "nmValue"
        Me.nmValue.Size = New System.Drawing.Size(120, 22)
        Me.nmValue.TabIndex = 5
        Me.nmValue.CurrencyDisplay = True
        Me.nmValue.DisplayZero = True
        Me.nmValue.MinValue = 0.0R
        Me.nmValue.MaxValue = 1000000.0R
        '
        'lblQty
        '
        Me.lblQty.Location = New System.Drawing.Point(12, 104)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(96, 22)
        Me.lblQty.TabIndex = 6
        Me.lblQty.Text = "Quantity:"
        '
        'nmQty
        '
        Me.nmQty.Location = New System.Drawing.Point(112, 102)
        Me.nmQty.Name = "nmQty"
        Me.nmQty.Size = New System.Drawing.Size(80, 22)
        Me.nmQty.TabIndex = 7
        Me.nmQty.CurrencyDisplay = False
        Me.nmQty.DisplayZero = True
        Me.nmQty.MinValue = 0.0R
        Me.nmQty.MaxValue = 999.0R
        '
        'lblItemNumber
        '
        Me.lblItemNumber.Location = New System.Drawing.Point(12, 134)
        Me.lblItemNumber.Name = "lblItemNumber"
        Me.lblItemNumber.Size = New System.Drawing.Size(96, 22)
        Me.lblItemNumber.TabIndex = 8
        Me.lblItemNumber.Text = "Item #:"
        '
        'txtItemNumber
        '
        Me.txtItemNumber.Location = New System.Drawing.Point(112, 132)
        Me.txtItemNumber.Name = "txtItemNumber"
        Me.txtItemNumber.Size = New System.Drawing.Size(160, 22)
        Me.txtItemNumber.TabIndex = 9
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(12, 164)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(96, 22)
        Me.lblLocation.TabIndex = 10
        Me.lblLocation.Text = "Location:"
        '
        'cmbLocation1
        '
        Me.cmbLocation1.Location = New System.Drawing.Point(112, 162)
        Me.cmbLocation1.Name = "cmbLocation1"
        Me.cmbLocation1.Size = New System.Drawing.Size(110, 22)
        Me.cmbLocation1.TabIndex = 11
        '
        'cmbLocation2
        '
        Me.cmbLocation2.Location = New System.Drawing.Point(226, 162)
        Me.cmbLocation2.Name = "cmbLocation2"
        Me.cmbLocation2.Size = New System.Drawing.Size(110, 22)
        Me.cmbLocation2.TabIndex = 12
        '
        'cmbLocation3
        '
        Me.cmbLocation3.Location = New System.Drawing.Point(340, 162)
        Me.cmbLocation3.Name = "cmbLocation3"
        Me.cmbLocation3.Size = New System.Drawing.Size(110, 22)
        Me.cmbLocation3.TabIndex = 13
        '
        'lblReceived
        '
        Me.lblReceived.Location = New System.Drawing.Point(12, 194)
        Me.lblReceived.Name = "lblReceived"
        Me.lblReceived.Size = New System.Drawing.Size(96, 22)
        Me.lblReceived.TabIndex = 14
        Me.lblReceived.Text = "Received:"
        '
        'dtReceived
        '
        Me.dtReceived.Location = New System.Drawing.Point(112, 192)
        Me.dtReceived.Name = "dtReceived"
        Me.dtReceived.Size = New System.Drawing.Size(160, 22)
        Me.dtReceived.TabIndex = 15
        Me.dtReceived.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtReceived.Enabled = False
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(12, 224)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(96, 22)
        Me.lblComment.TabIndex = 16
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(112, 222)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(360, 22)
        Me.txtComment.TabIndex = 17
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(112, 260)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(100, 40)
        Me.cmdSave.TabIndex = 18
        Me.cmdSave.Appearance.Image = My.Resources.check24
        Me.cmdSave.Text = "Save"
        '
        'cmdSaveNew
        '
        Me.cmdSaveNew.Location = New System.Drawing.Point(218, 260)
        Me.cmdSaveNew.Name = "cmdSaveNew"
        Me.cmdSaveNew.Size = New System.Drawing.Size(100, 40)
        Me.cmdSaveNew.TabIndex = 19
        Me.cmdSaveNew.Appearance.Image = My.Resources.add24
        Me.cmdSaveNew.Text = "Save && New"
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(324, 260)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(100, 40)
        Me.CmdClose.TabIndex = 20
        Me.CmdClose.Appearance.Image = My.Resources.delete24
        Me.CmdClose.Text = "Cancel"
        '
        'frmPropertyEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(490, 316)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSaveNew)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.dtReceived)
        Me.Controls.Add(Me.lblReceived)
        Me.Controls.Add(Me.cmbLocation3)
        Me.Controls.Add(Me.cmbLocation2)
        Me.Controls.Add(Me.cmbLocation1)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.txtItemNumber)
        Me.Controls.Add(Me.lblItemNumber)
        Me.Controls.Add(Me.nmQty)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.nmValue)
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.cmbGroup)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPropertyEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Resident Property"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblGroup As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbGroup As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblValue As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmValue As ucIntegerEdit
    Friend WithEvents lblQty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmQty As ucIntegerEdit
    Friend WithEvents lblItemNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtItemNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblLocation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbLocation1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLocation2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLocation3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblReceived As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtReceived As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSaveNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
