Partial Public Class frmUserSecurity
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()

        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance

        '
        'chkOnsiteCreditPosting
        '
        Me.chkOnsiteCreditPosting.Name = "chkOnsiteCreditPosting"
        Me.chkOnsiteCreditPosting.Size = New System.Drawing.Size(216, 19)
        Me.chkOnsiteCreditPosting.TabIndex = 306
        Me.chkOnsiteCreditPosting.Text = "Onsite Credit Posting"
        '
        'chkResIDEdit
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 11.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResIDEdit.Appearance = Appearance1
        Me.chkResIDEdit.BackColor = System.Drawing.Color.White
        Me.chkResIDEdit.BackColorInternal = System.Drawing.Color.White
        Me.chkResIDEdit.Location = New System.Drawing.Point(288, 237)
        Me.chkResIDEdit.Name = "chkResIDEdit"
        Me.chkResIDEdit.Size = New System.Drawing.Size(152, 20)
        Me.chkResIDEdit.TabIndex = 301
        Me.chkResIDEdit.Text = "ID Editing"
        '
        'chkResidentToResidentBilling
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 10.3!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentToResidentBilling.Appearance = Appearance2
        Me.chkResidentToResidentBilling.BackColor = System.Drawing.Color.White
        Me.chkResidentToResidentBilling.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentToResidentBilling.Location = New System.Drawing.Point(288, 372)
        Me.chkResidentToResidentBilling.Name = "chkResidentToResidentBilling"
        Me.chkResidentToResidentBilling.Size = New System.Drawing.Size(216, 32)
        Me.chkResidentToResidentBilling.TabIndex = 299
        Me.chkResidentToResidentBilling.Text = "Resident-to-Resident Billing"
        '
        'chkDebitCards
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 11.0!
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDebitCards.Appearance = Appearance3
        Me.chkDebitCards.BackColor = System.Drawing.Color.White
        Me.chkDebitCards.BackColorInternal = System.Drawing.Color.White
        Me.chkDebitCards.Location = New System.Drawing.Point(544, 200)
        Me.chkDebitCards.Name = "chkDebitCards"
        Me.chkDebitCards.Size = New System.Drawing.Size(216, 20)
        Me.chkDebitCards.TabIndex = 298
        Me.chkDebitCards.Text = "Debit Cards"
        '
        'chkACHMoneyReceipt
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 11.0!
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkACHMoneyReceipt.Appearance = Appearance4
        Me.chkACHMoneyReceipt.BackColor = System.Drawing.Color.White
        Me.chkACHMoneyReceipt.BackColorInternal = System.Drawing.Color.White
        Me.chkACHMoneyReceipt.Location = New System.Drawing.Point(544, 180)
        Me.chkACHMoneyReceipt.Name = "chkACHMoneyReceipt"
        Me.chkACHMoneyReceipt.Size = New System.Drawing.Size(216, 20)
        Me.chkACHMoneyReceipt.TabIndex = 295
        Me.chkACHMoneyReceipt.Text = "ACH Money Receipt"
        '
        'chkViewCheckbook
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkViewCheckbook.Appearance = Appearance5
        Me.chkViewCheckbook.BackColor = System.Drawing.Color.White
        Me.chkViewCheckbook.BackColorInternal = System.Drawing.Color.White
        Me.chkViewCheckbook.Location = New System.Drawing.Point(544, 160)
        Me.chkViewCheckbook.Name = "chkViewCheckbook"
        Me.chkViewCheckbook.Size = New System.Drawing.Size(216, 20)
        Me.chkViewCheckbook.TabIndex = 294
        Me.chkViewCheckbook.Text = "View Checkbook"
        '
        'chkPayrollJobEdit
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 11.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPayrollJobEdit.Appearance = Appearance6
        Me.chkPayrollJobEdit.BackColor = System.Drawing.Color.White
        Me.chkPayrollJobEdit.BackColorInternal = System.Drawing.Color.White
        Me.chkPayrollJobEdit.Location = New System.Drawing.Point(544, 464)
        Me.chkPayrollJobEdit.Name = "chkPayrollJobEdit"
        Me.chkPayrollJobEdit.Size = New System.Drawing.Size(192, 21)
        Me.chkPayrollJobEdit.TabIndex = 293
        Me.chkPayrollJobEdit.Text = "Payroll Job Edit"
        '
        'chkChangeCheckNumber
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 11.0!
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkChangeCheckNumber.Appearance = Appearance7
        Me.chkChangeCheckNumber.BackColor = System.Drawing.Color.White
        Me.chkChangeCheckNumber.BackColorInternal = System.Drawing.Color.White
        Me.chkChangeCheckNumber.Location = New System.Drawing.Point(544, 140)
        Me.chkChangeCheckNumber.Name = "chkChangeCheckNumber"
        Me.chkChangeCheckNumber.Size = New System.Drawing.Size(216, 20)
        Me.chkChangeCheckNumber.TabIndex = 292
        Me.chkChangeCheckNumber.Text = "Change Check Number"
        '
        'chkPayrollPay
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.FontData.SizeInPoints = 11.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPayrollPay.Appearance = Appearance8
        Me.chkPayrollPay.BackColor = System.Drawing.Color.White
        Me.chkPayrollPay.BackColorInternal = System.Drawing.Color.White
        Me.chkPayrollPay.Location = New System.Drawing.Point(544, 445)
        Me.chkPayrollPay.Name = "chkPayrollPay"
        Me.chkPayrollPay.Size = New System.Drawing.Size(192, 20)
        Me.chkPayrollPay.TabIndex = 290
        Me.chkPayrollPay.Text = "Payroll Payments"
        '
        'chkPayrollEdit
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 11.0!
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPayrollEdit.Appearance = Appearance9
        Me.chkPayrollEdit.BackColor = System.Drawing.Color.White
        Me.chkPayrollEdit.BackColorInternal = System.Drawing.Color.White
        Me.chkPayrollEdit.Location = New System.Drawing.Point(544, 426)
        Me.chkPayrollEdit.Name = "chkPayrollEdit"
        Me.chkPayrollEdit.Size = New System.Drawing.Size(192, 20)
        Me.chkPayrollEdit.TabIndex = 289
        Me.chkPayrollEdit.Text = "Payroll Edit"
        '
        'chkSavingsTransfers
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 11.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSavingsTransfers.Appearance = Appearance10
        Me.chkSavingsTransfers.BackColor = System.Drawing.Color.White
        Me.chkSavingsTransfers.BackColorInternal = System.Drawing.Color.White
        Me.chkSavingsTransfers.Location = New System.Drawing.Point(288, 356)
        Me.chkSavingsTransfers.Name = "chkSavingsTransfers"
        Me.chkSavingsTransfers.Size = New System.Drawing.Size(192, 20)
        Me.chkSavingsTransfers.TabIndex = 23
        Me.chkSavingsTransfers.Text = "Savings Transfers"
        '
        'chkATMMoneyCount
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 11.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkATMMoneyCount.Appearance = Appearance11
        Me.chkATMMoneyCount.BackColor = System.Drawing.Color.White
        Me.chkATMMoneyCount.BackColorInternal = System.Drawing.Color.White
        Me.chkATMMoneyCount.Location = New System.Drawing.Point(544, 120)
        Me.chkATMMoneyCount.Name = "chkATMMoneyCount"
        Me.chkATMMoneyCount.Size = New System.Drawing.Size(216, 20)
        Me.chkATMMoneyCount.TabIndex = 286
        Me.chkATMMoneyCount.Text = "ATM Money Counts"
        '
        'chkScheduledPayments
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 11.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkScheduledPayments.Appearance = Appearance12
        Me.chkScheduledPayments.BackColor = System.Drawing.Color.White
        Me.chkScheduledPayments.BackColorInternal = System.Drawing.Color.White
        Me.chkScheduledPayments.Location = New System.Drawing.Point(288, 336)
        Me.chkScheduledPayments.Name = "chkScheduledPayments"
        Me.chkScheduledPayments.Size = New System.Drawing.Size(192, 20)
        Me.chkScheduledPayments.TabIndex = 22
        Me.chkScheduledPayments.Text = "Scheduled Payments"
        '
        'chkDebtWriteOff
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 11.0!
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDebtWriteOff.Appearance = Appearance13
        Me.chkDebtWriteOff.BackColor = System.Drawing.Color.White
        Me.chkDebtWriteOff.BackColorInternal = System.Drawing.Color.White
        Me.chkDebtWriteOff.Location = New System.Drawing.Point(288, 316)
        Me.chkDebtWriteOff.Name = "chkDebtWriteOff"
        Me.chkDebtWriteOff.Size = New System.Drawing.Size(152, 20)
        Me.chkDebtWriteOff.TabIndex = 21
        Me.chkDebtWriteOff.Text = "Debt Writeoffs"
        '
        'chkReleaseChecks
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 11.0!
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkReleaseChecks.Appearance = Appearance14
        Me.chkReleaseChecks.BackColor = System.Drawing.Color.White
        Me.chkReleaseChecks.BackColorInternal = System.Drawing.Color.White
        Me.chkReleaseChecks.Location = New System.Drawing.Point(288, 180)
        Me.chkReleaseChecks.Name = "chkReleaseChecks"
        Me.chkReleaseChecks.Size = New System.Drawing.Size(144, 20)
        Me.chkReleaseChecks.TabIndex = 16
        Me.chkReleaseChecks.Text = "Release Checks"
        '
        'chkFundReceiveMoney
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFundReceiveMoney.Appearance = Appearance15
        Me.chkFundReceiveMoney.BackColor = System.Drawing.Color.White
        Me.chkFundReceiveMoney.BackColorInternal = System.Drawing.Color.White
        Me.chkFundReceiveMoney.Location = New System.Drawing.Point(472, 143)
        Me.chkFundReceiveMoney.Name = "chkFundReceiveMoney"
        Me.chkFundReceiveMoney.Size = New System.Drawing.Size(16, 20)
        Me.chkFundReceiveMoney.TabIndex = 26
        '
        'cmbAccessLevel
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbAccessLevel.Appearance = Appearance16
        Me.cmbAccessLevel.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Me.cmbAccessLevel.ButtonAppearance = Appearance17
        Me.cmbAccessLevel.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbAccessLevel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem1.DataValue = "ValueListItem0"
        ValueListItem1.DisplayText = "(Select to Assign Permissions)"
        ValueListItem2.DataValue = "ValueListItem5"
        ValueListItem2.DisplayText = "Administrator"
        ValueListItem3.DataValue = "ValueListItem1"
        ValueListItem3.DisplayText = "Full Access"
        ValueListItem4.DataValue = "ValueListItem2"
        ValueListItem4.DisplayText = "Shift Manager"
        ValueListItem5.DataValue = "ValueListItem3"
        ValueListItem5.DisplayText = "Transaction Entry"
        ValueListItem6.DataValue = "ValueListItem4"
        ValueListItem6.DisplayText = "Order Entry Only"
        ValueListItem7.DataValue = "ValueListItem6"
        ValueListItem7.DisplayText = "Resident View Only"
        Me.cmbAccessLevel.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7})
        Me.cmbAccessLevel.Location = New System.Drawing.Point(8, 16)
        Me.cmbAccessLevel.Name = "cmbAccessLevel"
        Me.cmbAccessLevel.Size = New System.Drawing.Size(248, 25)
        Me.cmbAccessLevel.TabIndex = 0
        Me.cmbAccessLevel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel8
        '
        Appearance18.BackColor = System.Drawing.Color.GhostWhite
        Appearance18.BackColor2 = System.Drawing.Color.Lavender
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance18.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel8.Appearance = Appearance18
        Me.UltraLabel8.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(32, 96)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel8.TabIndex = 276
        '
        'chkAdmin
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 11.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAdmin.Appearance = Appearance19
        Me.chkAdmin.BackColor = System.Drawing.Color.White
        Me.chkAdmin.BackColorInternal = System.Drawing.Color.White
        Me.chkAdmin.Location = New System.Drawing.Point(32, 102)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(192, 20)
        Me.chkAdmin.TabIndex = 1
        Me.chkAdmin.Text = "Administrator"
        '
        'UltraLabel2
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance34.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance34
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 48)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(240, 24)
        Me.UltraLabel2.TabIndex = 236
        Me.UltraLabel2.Text = "Access Details"
        '
        'chkUserEdit
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.FontData.Name = "Arial"
        Appearance35.FontData.SizeInPoints = 11.0!
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkUserEdit.Appearance = Appearance35
        Me.chkUserEdit.BackColor = System.Drawing.Color.White
        Me.chkUserEdit.BackColorInternal = System.Drawing.Color.White
        Me.chkUserEdit.Location = New System.Drawing.Point(32, 142)
        Me.chkUserEdit.Name = "chkUserEdit"
        Me.chkUserEdit.Size = New System.Drawing.Size(192, 20)
        Me.chkUserEdit.TabIndex = 3
        Me.chkUserEdit.Text = "User Editing"
        '
        'chkProgramOptions
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance36.FontData.BoldAsString = "True"
        Appearance36.FontData.Name = "Arial"
        Appearance36.FontData.SizeInPoints = 11.0!
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProgramOptions.Appearance = Appearance36
        Me.chkProgramOptions.BackColor = System.Drawing.Color.White
        Me.chkProgramOptions.BackColorInternal = System.Drawing.Color.White
        Me.chkProgramOptions.Location = New System.Drawing.Point(32, 122)
        Me.chkProgramOptions.Name = "chkProgramOptions"
        Me.chkProgramOptions.Size = New System.Drawing.Size(192, 20)
        Me.chkProgramOptions.TabIndex = 2
        Me.chkProgramOptions.Text = "Manager"
        '
        'chkImportExport
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Arial"
        Appearance37.FontData.SizeInPoints = 11.0!
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkImportExport.Appearance = Appearance37
        Me.chkImportExport.BackColor = System.Drawing.Color.White
        Me.chkImportExport.BackColorInternal = System.Drawing.Color.White
        Me.chkImportExport.Location = New System.Drawing.Point(32, 162)
        Me.chkImportExport.Name = "chkImportExport"
        Me.chkImportExport.Size = New System.Drawing.Size(192, 20)
        Me.chkImportExport.TabIndex = 4
        Me.chkImportExport.Text = "Import/Export"
        '
        'chkRestrictions
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.FontData.Name = "Arial"
        Appearance38.FontData.SizeInPoints = 11.0!
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkRestrictions.Appearance = Appearance38
        Me.chkRestrictions.BackColor = System.Drawing.Color.White
        Me.chkRestrictions.BackColorInternal = System.Drawing.Color.White
        Me.chkRestrictions.Location = New System.Drawing.Point(32, 202)
        Me.chkRestrictions.Name = "chkRestrictions"
        Me.chkRestrictions.Size = New System.Drawing.Size(192, 20)
        Me.chkRestrictions.TabIndex = 314
        Me.chkRestrictions.Text = "Restrictions"
        '
        'chkCashDrawer
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.FontData.Name = "Arial"
        Appearance39.FontData.SizeInPoints = 11.0!
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCashDrawer.Appearance = Appearance39
        Me.chkCashDrawer.BackColor = System.Drawing.Color.White
        Me.chkCashDrawer.BackColorInternal = System.Drawing.Color.White
        Me.chkCashDrawer.Location = New System.Drawing.Point(32, 182)
        Me.chkCashDrawer.Name = "chkCashDrawer"
        Me.chkCashDrawer.Size = New System.Drawing.Size(192, 20)
        Me.chkCashDrawer.TabIndex = 5
        Me.chkCashDrawer.Text = "Edit Cash Drawers"
        '
        'chkOnsiteOrderEntry
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.FontData.Name = "Arial"
        Appearance40.FontData.SizeInPoints = 11.0!
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOnsiteOrderEntry.Appearance = Appearance40
        Me.chkOnsiteOrderEntry.BackColor = System.Drawing.Color.White
        Me.chkOnsiteOrderEntry.BackColorInternal = System.Drawing.Color.White
        Me.chkOnsiteOrderEntry.Location = New System.Drawing.Point(32, 272)
        Me.chkOnsiteOrderEntry.Name = "chkOnsiteOrderEntry"
        Me.chkOnsiteOrderEntry.Size = New System.Drawing.Size(200, 20)
        Me.chkOnsiteOrderEntry.TabIndex = 7
        Me.chkOnsiteOrderEntry.Text = "Onsite Order Entry"
        '
        'chkOnsiteOrderPosting
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance41.FontData.BoldAsString = "True"
        Appearance41.FontData.Name = "Arial"
        Appearance41.FontData.SizeInPoints = 11.0!
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOnsiteOrderPosting.Appearance = Appearance41
        Me.chkOnsiteOrderPosting.BackColor = System.Drawing.Color.White
        Me.chkOnsiteOrderPosting.BackColorInternal = System.Drawing.Color.White
        Me.chkOnsiteOrderPosting.Location = New System.Drawing.Point(32, 291)
        Me.chkOnsiteOrderPosting.Name = "chkOnsiteOrderPosting"
        Me.chkOnsiteOrderPosting.Size = New System.Drawing.Size(216, 19)
        Me.chkOnsiteOrderPosting.TabIndex = 8
        Me.chkOnsiteOrderPosting.Text = "Onsite Order Posting"
        '
        'chkOffsiteCreditEntry
        '
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance42.FontData.BoldAsString = "True"
        Appearance42.FontData.Name = "Arial"
        Appearance42.FontData.SizeInPoints = 11.0!
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOffsiteCreditEntry.Appearance = Appearance42
        Me.chkOffsiteCreditEntry.BackColor = System.Drawing.Color.White
        Me.chkOffsiteCreditEntry.BackColorInternal = System.Drawing.Color.White
        Me.chkOffsiteCreditEntry.Location = New System.Drawing.Point(32, 392)
        Me.chkOffsiteCreditEntry.Name = "chkOffsiteCreditEntry"
        Me.chkOffsiteCreditEntry.Size = New System.Drawing.Size(216, 20)
        Me.chkOffsiteCreditEntry.TabIndex = 9
        Me.chkOffsiteCreditEntry.Text = "Offsite Credit Entry"
        '
        'chkOffsiteCreditPosting
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 11.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOffsiteCreditPosting.Appearance = Appearance20
        Me.chkOffsiteCreditPosting.BackColor = System.Drawing.Color.White
        Me.chkOffsiteCreditPosting.BackColorInternal = System.Drawing.Color.White
        Me.chkOffsiteCreditPosting.Location = New System.Drawing.Point(32, 411)
        Me.chkOffsiteCreditPosting.Name = "chkOffsiteCreditPosting"
        Me.chkOffsiteCreditPosting.Size = New System.Drawing.Size(216, 19)
        Me.chkOffsiteCreditPosting.TabIndex = 10
        Me.chkOffsiteCreditPosting.Text = "Offsite Credit Posting"
        '
        'chkFixAnyTransaction
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFixAnyTransaction.Appearance = Appearance21
        Me.chkFixAnyTransaction.BackColor = System.Drawing.Color.White
        Me.chkFixAnyTransaction.BackColorInternal = System.Drawing.Color.White
        Me.chkFixAnyTransaction.Location = New System.Drawing.Point(32, 221)
        Me.chkFixAnyTransaction.Name = "chkFixAnyTransaction"
        Me.chkFixAnyTransaction.Size = New System.Drawing.Size(200, 20)
        Me.chkFixAnyTransaction.TabIndex = 6
        Me.chkFixAnyTransaction.Text = "Fix Any Transaction"
        Me.chkFixAnyTransaction.Visible = False
        '
        'UltraLabel9
        '
        Appearance22.BackColor = System.Drawing.Color.GhostWhite
        Appearance22.BackColor2 = System.Drawing.Color.Lavender
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance22.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance22
        Me.UltraLabel9.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(32, 280)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel9.TabIndex = 277
        '
        'UltraLabel10
        '
        Appearance23.BackColor = System.Drawing.Color.GhostWhite
        Appearance23.BackColor2 = System.Drawing.Color.Lavender
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance23.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel10.Appearance = Appearance23
        Me.UltraLabel10.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(544, 32)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel10.TabIndex = 278
        '
        'chkResidentView
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 11.0!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentView.Appearance = Appearance24
        Me.chkResidentView.BackColor = System.Drawing.Color.White
        Me.chkResidentView.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentView.Location = New System.Drawing.Point(288, 198)
        Me.chkResidentView.Name = "chkResidentView"
        Me.chkResidentView.Size = New System.Drawing.Size(152, 20)
        Me.chkResidentView.TabIndex = 17
        Me.chkResidentView.Text = "Account Viewing"
        '
        'chkATMManagement
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 11.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkATMManagement.Appearance = Appearance25
        Me.chkATMManagement.BackColor = System.Drawing.Color.White
        Me.chkATMManagement.BackColorInternal = System.Drawing.Color.White
        Me.chkATMManagement.Location = New System.Drawing.Point(544, 100)
        Me.chkATMManagement.Name = "chkATMManagement"
        Me.chkATMManagement.Size = New System.Drawing.Size(216, 20)
        Me.chkATMManagement.TabIndex = 40
        Me.chkATMManagement.Text = "ATM Management"
        '
        'UltraLabel11
        '
        Appearance26.BackColor = System.Drawing.Color.GhostWhite
        Appearance26.BackColor2 = System.Drawing.Color.Lavender
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance26.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel11.Appearance = Appearance26
        Me.UltraLabel11.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(288, 32)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel11.TabIndex = 279
        '
        'chkCreditCards
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 11.0!
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCreditCards.Appearance = Appearance27
        Me.chkCreditCards.BackColor = System.Drawing.Color.White
        Me.chkCreditCards.BackColorInternal = System.Drawing.Color.White
        Me.chkCreditCards.Location = New System.Drawing.Point(288, 276)
        Me.chkCreditCards.Name = "chkCreditCards"
        Me.chkCreditCards.Size = New System.Drawing.Size(144, 20)
        Me.chkCreditCards.TabIndex = 19
        Me.chkCreditCards.Text = "Credit Cards"
        '
        'UltraLabel15
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance28.TextHAlignAsString = "Left"
        Me.UltraLabel15.Appearance = Appearance28
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(280, 40)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(80, 16)
        Me.UltraLabel15.TabIndex = 284
        Me.UltraLabel15.Text = "Residents"
        '
        'chkChecks
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 11.0!
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkChecks.Appearance = Appearance29
        Me.chkChecks.BackColor = System.Drawing.Color.White
        Me.chkChecks.BackColorInternal = System.Drawing.Color.White
        Me.chkChecks.Location = New System.Drawing.Point(288, 103)
        Me.chkChecks.Name = "chkChecks"
        Me.chkChecks.Size = New System.Drawing.Size(168, 20)
        Me.chkChecks.TabIndex = 13
        Me.chkChecks.Text = "Checks"
        '
        'UltraLabel16
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance30.TextHAlignAsString = "Right"
        Me.UltraLabel16.Appearance = Appearance30
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(416, 40)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(80, 16)
        Me.UltraLabel16.TabIndex = 285
        Me.UltraLabel16.Text = "Funds"
        '
        'chkFundBilling
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 11.0!
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFundBilling.Appearance = Appearance31
        Me.chkFundBilling.BackColor = System.Drawing.Color.White
        Me.chkFundBilling.BackColorInternal = System.Drawing.Color.White
        Me.chkFundBilling.Location = New System.Drawing.Point(472, 63)
        Me.chkFundBilling.Name = "chkFundBilling"
        Me.chkFundBilling.Size = New System.Drawing.Size(16, 20)
        Me.chkFundBilling.TabIndex = 22
        '
        'chkReceiveMoney
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.FontData.Name = "Arial"
        Appearance32.FontData.SizeInPoints = 11.0!
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkReceiveMoney.Appearance = Appearance32
        Me.chkReceiveMoney.BackColor = System.Drawing.Color.White
        Me.chkReceiveMoney.BackColorInternal = System.Drawing.Color.White
        Me.chkReceiveMoney.Location = New System.Drawing.Point(288, 143)
        Me.chkReceiveMoney.Name = "chkReceiveMoney"
        Me.chkReceiveMoney.Size = New System.Drawing.Size(216, 20)
        Me.chkReceiveMoney.TabIndex = 14
        Me.chkReceiveMoney.Text = "Receive Money"
        '
        'chkCashDisburse
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.FontData.Name = "Arial"
        Appearance33.FontData.SizeInPoints = 11.0!
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCashDisburse.Appearance = Appearance33
        Me.chkCashDisburse.BackColor = System.Drawing.Color.White
        Me.chkCashDisburse.BackColorInternal = System.Drawing.Color.White
        Me.chkCashDisburse.Location = New System.Drawing.Point(288, 83)
        Me.chkCashDisburse.Name = "chkCashDisburse"
        Me.chkCashDisburse.Size = New System.Drawing.Size(176, 20)
        Me.chkCashDisburse.TabIndex = 12
        Me.chkCashDisburse.Text = "Cash Disbursements"
        '
        'chkFundCashDisburse
        '
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance43.FontData.BoldAsString = "True"
        Appearance43.FontData.Name = "Arial"
        Appearance43.FontData.SizeInPoints = 11.0!
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFundCashDisburse.Appearance = Appearance43
        Me.chkFundCashDisburse.BackColor = System.Drawing.Color.White
        Me.chkFundCashDisburse.BackColorInternal = System.Drawing.Color.White
        Me.chkFundCashDisburse.Location = New System.Drawing.Point(472, 83)

    End Sub

#End Region

End Class
