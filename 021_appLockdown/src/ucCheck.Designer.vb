<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCheck
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblPayTo = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPayTo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbContacts = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblAddress = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAddress1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtAddress2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCity = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCity = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtState = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtZipCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New ucIntegerEdit()
        Me.lblCheckNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCheckNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblSSN = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSSN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblStateID = New Infragistics.Win.Misc.UltraLabel()
        Me.txtStateID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblVendorID = New Infragistics.Win.Misc.UltraLabel()
        Me.txtVendorID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkPrintCheck = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPrintAddress = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPrintAccountInfo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkIgnoreDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWindowReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblSiteName = New Infragistics.Win.Misc.UltraLabel()
        Me.SuspendLayout()
        '
        'lblPayTo
        '
        Me.lblPayTo.Location = New System.Drawing.Point(8, 10)
        Me.lblPayTo.Name = "lblPayTo"
        Me.lblPayTo.Size = New System.Drawing.Size(84, 20)
        Me.lblPayTo.TabIndex = 100
        Me.lblPayTo.Text = "Pay To:"
        '
        'txtPayTo
        '
        Me.txtPayTo.Location = New System.Drawing.Point(96, 8)
        Me.txtPayTo.Name = "txtPayTo"
        Me.txtPayTo.Size = New System.Drawing.Size(300, 22)
        Me.txtPayTo.TabIndex = 0
        '
        'lblContact
        '
        Me.lblContact.Location = New System.Drawing.Point(400, 10)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(84, 20)
        Me.lblContact.TabIndex = 101
        Me.lblContact.Text = "Contact:"
        '
        'cmbContacts
        '
        Me.cmbContacts.Location = New System.Drawing.Point(488, 8)
        Me.cmbContacts.Name = "cmbContacts"
        Me.cmbContacts.Size = New System.Drawing.Size(280, 22)
        Me.cmbContacts.TabIndex = 1
        Me.cmbContacts.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(8, 40)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(84, 20)
        Me.lblAddress.TabIndex = 102
        Me.lblAddress.Text = "Address:"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(96, 38)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(300, 22)
        Me.txtAddress1.TabIndex = 2
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(96, 64)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(300, 22)
        Me.txtAddress2.TabIndex = 3
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(8, 92)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(84, 20)
        Me.lblCity.TabIndex = 104
        Me.lblCity.Text = "City/St/Zip:"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(96, 90)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(150, 22)
        Me.txtCity.TabIndex = 4
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(250, 90)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(40, 22)
        Me.txtState.TabIndex = 5
        '
        'txtZipCode
        '
        Me.txtZipCode.Location = New System.Drawing.Point(294, 90)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(90, 22)
        Me.txtZipCode.TabIndex = 6
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(400, 40)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(84, 20)
        Me.lblAmount.TabIndex = 107
        Me.lblAmount.Text = "Amount:"
        '
        'nmAmount
        '
        Me.nmAmount.Location = New System.Drawing.Point(488, 38)
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(120, 22)
        Me.nmAmount.TabIndex = 7
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = True
        Me.nmAmount.MinValue = 0.0R
        Me.nmAmount.MaxValue = 1000000.0R
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.Location = New System.Drawing.Point(400, 66)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(84, 20)
        Me.lblCheckNumber.TabIndex = 108
        Me.lblCheckNumber.Text = "Check #:"
        '
        'txtCheckNumber
        '
        Me.txtCheckNumber.Location = New System.Drawing.Point(488, 64)
        Me.txtCheckNumber.Name = "txtCheckNumber"
        Me.txtCheckNumber.Size = New System.Drawing.Size(120, 22)
        Me.txtCheckNumber.TabIndex = 8
        '
        'lblSSN
        '
        Me.lblSSN.Location = New System.Drawing.Point(400, 92)
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Size = New System.Drawing.Size(84, 20)
        Me.lblSSN.TabIndex = 109
        Me.lblSSN.Text = "SSN:"
        '
        'txtSSN
        '
        Me.txtSSN.Location = New System.Drawing.Point(488, 90)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Size = New System.Drawing.Size(120, 22)
        Me.txtSSN.TabIndex = 9
        '
        'lblStateID
        '
        Me.lblStateID.Location = New System.Drawing.Point(400, 118)
        Me.lblStateID.Name = "lblStateID"
        Me.lblStateID.Size = New System.Drawing.Size(84, 20)
        Me.lblStateID.TabIndex = 110
        Me.lblStateID.Text = "State ID:"
        '
        'txtStateID
        '
        Me.txtStateID.Location = New System.Drawing.Point(488, 116)
        Me.txtStateID.Name = "txtStateID"
        Me.txtStateID.Size = New System.Drawing.Size(120, 22)
        Me.txtStateID.TabIndex = 10
        '
        'lblVendorID
        '
        Me.lblVendorID.Location = New System.Drawing.Point(8, 118)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(84, 20)
        Me.lblVendorID.TabIndex = 111
        Me.lblVendorID.Text = "Vendor ID:"
        '
        'txtVendorID
        '
        Me.txtVendorID.Location = New System.Drawing.Point(96, 116)
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.Size = New System.Drawing.Size(150, 22)
        Me.txtVendorID.TabIndex = 11
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(8, 148)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(84, 20)
        Me.lblComment.TabIndex = 112
        Me.lblComment.Text = "Memo:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(96, 146)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(580, 22)
        Me.txtComment.TabIndex = 12
        '
        'chkPrintCheck
        '
        Me.chkPrintCheck.Location = New System.Drawing.Point(8, 180)
        Me.chkPrintCheck.Name = "chkPrintCheck"
        Me.chkPrintCheck.Size = New System.Drawing.Size(120, 22)
        Me.chkPrintCheck.TabIndex = 13
        Me.chkPrintCheck.Text = "Print Check"
        '
        'chkPrintAddress
        '
        Me.chkPrintAddress.Location = New System.Drawing.Point(130, 180)
        Me.chkPrintAddress.Name = "chkPrintAddress"
        Me.chkPrintAddress.Size = New System.Drawing.Size(120, 22)
        Me.chkPrintAddress.TabIndex = 14
        Me.chkPrintAddress.Text = "Print Address"
        '
        'chkPrintAccountInfo
        '
        Me.chkPrintAccountInfo.Location = New System.Drawing.Point(270, 180)
        Me.chkPrintAccountInfo.Name = "chkPrintAccountInfo"
        Me.chkPrintAccountInfo.Size = New System.Drawing.Size(120, 22)
        Me.chkPrintAccountInfo.TabIndex = 15
        Me.chkPrintAccountInfo.Text = "Print Account Info"
        '
        'chkIgnoreDebt
        '
        Me.chkIgnoreDebt.Location = New System.Drawing.Point(430, 180)
        Me.chkIgnoreDebt.Name = "chkIgnoreDebt"
        Me.chkIgnoreDebt.Size = New System.Drawing.Size(120, 22)
        Me.chkIgnoreDebt.TabIndex = 16
        Me.chkIgnoreDebt.Text = "Ignore Debt"
        '
        'chkWindowReceipt
        '
        Me.chkWindowReceipt.Location = New System.Drawing.Point(560, 180)
        Me.chkWindowReceipt.Name = "chkWindowReceipt"
        Me.chkWindowReceipt.Size = New System.Drawing.Size(120, 22)
        Me.chkWindowReceipt.TabIndex = 17
        Me.chkWindowReceipt.Text = "Window Receipt"
        '
        'lblSiteName
        '
        Me.lblSiteName.Location = New System.Drawing.Point(8, 210)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Size = New System.Drawing.Size(400, 20)
        Me.lblSiteName.TabIndex = 99
        '
        'ucCheck
        '
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.chkWindowReceipt)
        Me.Controls.Add(Me.chkIgnoreDebt)
        Me.Controls.Add(Me.chkPrintAccountInfo)
        Me.Controls.Add(Me.chkPrintAddress)
        Me.Controls.Add(Me.chkPrintCheck)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.txtVendorID)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.txtStateID)
        Me.Controls.Add(Me.lblStateID)
        Me.Controls.Add(Me.txtSSN)
        Me.Controls.Add(Me.lblSSN)
        Me.Controls.Add(Me.txtCheckNumber)
        Me.Controls.Add(Me.lblCheckNumber)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.cmbContacts)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.txtPayTo)
        Me.Controls.Add(Me.lblPayTo)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucCheck"
        Me.Size = New System.Drawing.Size(700, 281)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPayTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPayTo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbContacts As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblAddress As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAddress1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtAddress2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCity As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtState As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtZipCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents lblCheckNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCheckNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblSSN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSSN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblStateID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtStateID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblVendorID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtVendorID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkPrintCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPrintAddress As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPrintAccountInfo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIgnoreDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWindowReceipt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblSiteName As Infragistics.Win.Misc.UltraLabel

End Class
