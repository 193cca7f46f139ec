Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Dialog that creates or edits a resident's payment plan, prints the agreement and asks whether it
''' was signed. Set Resident before showing it, because Load reads it straight away. Leave
''' PaymentPlan as Nothing to create a new plan, or set it to edit that plan. DialogResult is OK
''' only when a plan was saved and printed.
''' </summary>
Public Class frmPlanAgreement
    Private _Resident As FinancialEntity
    Private _ResidentContacts As New ContactList
    Private _ResidentContact As Contact
    Private _EmployerContacts As New ContactList
    Private _EmployerContact As Contact
    Private _PaymentPlan As PaymentPlan
    Private _DebtTotal As Integer
    ''' <summary>
    ''' True once the user has typed a first payment date that differs from the one shown on
    ''' entering the field. While it is True, changing the due day no longer moves the first payment
    ''' date.
    ''' </summary>
    Private _ManualDateChange As Boolean = False
    ''' <summary>
    ''' Holds the first payment date as it was when the field was entered. Leave compares against it
    ''' and reverts to it when the typed date is before today.
    ''' </summary>
    Private _TempDate As Date = modMisc.DateToday.Date
    ''' <summary>
    ''' The last probation officer name and income typed by the user. They are kept so that
    ''' reloading a single employer does not wipe what was typed.
    ''' </summary>
    Private _ProbationOfficer As String = ""
    Private _MonthlyIncome As Integer = 0

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property

    Public Property PaymentPlan() As PaymentPlan
        Get
            Return _PaymentPlan
        End Get
        Set(ByVal Value As PaymentPlan)
            _PaymentPlan = Value
        End Set
    End Property

    '********************************************************************************
    'Procedure:     LoadDueDateCombo
    'Purpose:		Loads the due date combo box with the days 1 through 28
	'				of the month.
    '********************************************************************************
    Private Sub LoadDueDateCombo()
        Dim objItem As Infragistics.Win.ValueListItem
        Dim intCounter As Integer
        Dim intSelectedIndex As Integer = 0
        Dim intDueDate As Integer = 1

        'clear the combo box
        cmbDueDate.Items.Clear()

        ' Only days 1 to 28 are offered so every month has the chosen day. New Date(year, month,
        ' day) elsewhere in this form would throw for a day such as 31 in a 30 day month.
        For intDueDate = 1 To 28
            objItem = New Infragistics.Win.ValueListItem
            objItem.DisplayText = CStr(intDueDate) & GetNumberSuffix(intDueDate)
            objItem.DataValue = intDueDate
            cmbDueDate.Items.Add(objItem)

            If Not _PaymentPlan Is Nothing Then
                ' If the plan's DayDue is not between 1 and 28, the index stays 0 and day 1 is
                ' selected.
                If intDueDate = _PaymentPlan.DayDue Then intSelectedIndex = intCounter
            Else
                If intDueDate = DateToday.Day OrElse (intDueDate = 28 AndAlso DateToday.Day >= 28) Then intSelectedIndex = intCounter
            End If

            intCounter += 1
        Next

        'set the selected index
        If intCounter > 0 Then
            If _PaymentPlan Is Nothing Then
                ' Setting SelectedIndex raises SelectionChanged. That handler recalculates
                ' dtFirstPayDate, so the combo must be filled before anything reads the date.
                cmbDueDate.SelectedIndex = intSelectedIndex
            Else : cmbDueDate.SelectedIndex = intSelectedIndex
            End If
        End If
    End Sub

    '********************************************************************************
    'Procedure:     LoadResidentContactsCombo
    'Purpose:		Loads the Resident contacts combobox
    '
    'Parameters:    [optional]ContactID     - if specified, the selected index
    '                                         will be set to this id (0 = 1st row)
    '********************************************************************************
    Private Sub LoadResidentContactsCombo(Optional ByVal ContactID As Integer = 0)
        Dim objItem As Infragistics.Win.ValueListItem
        Dim objContact As Contact
        Dim intCounter As Integer
        Dim intSelectedIndex As Integer = 0

        'clear the combo box
        cmbResidentContacts.Items.Clear()

        For Each objContact In _ResidentContacts
            objItem = New Infragistics.Win.ValueListItem
            objItem.DataValue = objContact
            ' DisplayText starts empty, so contacts of any other type show only the street.
            If objContact.Type = Contact.ContactType.Primary Then objItem.DisplayText = "Primary: "
            objItem.DisplayText &= objContact.HomeStreet
            cmbResidentContacts.Items.Add(objItem)
            ' ContactID 0, or an ID not in the list, leaves the first row selected. If the same ID
            ' appears twice, the later row wins.
            If objContact.ContactID = ContactID Then intSelectedIndex = intCounter
            intCounter += 1
        Next

        'set the selected index
        If intCounter > 0 Then
            ' The index is -1 after Items.Clear, so this assignment raises SelectionChanged. That
            ' handler is what sets _ResidentContact.
            cmbResidentContacts.SelectedIndex = intSelectedIndex
            lnkResidentInfoEdit.Visible = True
        Else : lnkResidentInfoEdit.Visible = False
        End If
    End Sub

    '********************************************************************************
    'Procedure:     LoadEmployerContactsCombo
    'Purpose:		Loads the Employer Contacts combobox
    '
    'Parameters:    [optional]ContactID     - if specified, the selected index
    '                                         will be set to this id (0 = 1st row)
    '********************************************************************************
    Private Sub LoadEmployerContactsCombo(Optional ByVal ContactID As Integer = 0)
        Dim objItem As Infragistics.Win.ValueListItem
        Dim objContact As Contact
        Dim intCounter As Integer
        Dim intSelectedIndex As Integer = 0

        'clear the combo box
        cmbEmployerContacts.Items.Clear()

        For Each objContact In _EmployerContacts
            objItem = New Infragistics.Win.ValueListItem
            objItem.DataValue = objContact
            objItem.DisplayText = objContact.DisplayName
            cmbEmployerContacts.Items.Add(objItem)
            If objContact.ContactID = ContactID Then intSelectedIndex = intCounter
            intCounter += 1
        Next

        'set the selected index
        If intCounter > 0 Then
            ' Raises SelectionChanged, which sets _EmployerContact and refills the probation
            ' officer and income fields.
            cmbEmployerContacts.SelectedIndex = intSelectedIndex
            lnkEmployerInfoEdit.Visible = True
        Else
            lnkEmployerInfoEdit.Visible = False
        End If

    End Sub

    Private Sub cmbDueDate_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDueDate.SelectionChanged
        'if we are not manually changing the date, recalculate automatically
        If Not _ManualDateChange Then
            ' Example: today Jan 31, due day 5. AddMonths(1) gives Feb 28 (or 29), and only its
            ' year and month are used, giving Feb 5. On Dec 20 the result falls in January of the
            ' next year. The date always lands next month, even when the due day is still ahead
            ' this month.
            Dim intDueDate As Integer = CType(cmbDueDate.SelectedItem.DataValue, Integer)
            Dim dtSelectedDateTemp As Date = DateToday()
            dtSelectedDateTemp = modMisc.DateToday.AddMonths(1)
            dtFirstPayDate.Value = New Date(dtSelectedDateTemp.Year, dtSelectedDateTemp.Month, intDueDate)
        End If
    End Sub

    '********************************************************************************
    'Note: This code handles the manual changing of the date.
    '       We have code to handle date change tracking so that when this
    '       combo's value is automatcially changed, we know not to recalculate its
    '       value from the selected date.  If you manually enter a new date
    '       the new date is used.
    '********************************************************************************

    Private Sub dtFirstPayDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFirstPayDate.Enter
        '********************************************************************************
        'Purpose:		Stores the current date in the selected date varible when
        '               we start using the combo box.
        'Called By:		dtFirstPayDate.Enter
        '********************************************************************************

        _TempDate = CType(dtFirstPayDate.Value, Date).Date
    End Sub

    ''' <summary>
    ''' Leaving without a change resets _ManualDateChange to False, so the due day combo drives the
    ''' date again.
    ''' </summary>
    Private Sub dtFirstPayDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFirstPayDate.Leave
        '********************************************************************************
        'Purpose:		Resets to the original date if entered date is < current date
		'				Also updates the month day combo.
        'Called By:		dtFirstPayDate.Leave
        '********************************************************************************

        'check to see if antything was entered manually
        If IsDate(dtFirstPayDate.Value) Then
            Dim mdtEnteredDate As Date = CType(dtFirstPayDate.Value, Date).Date
            Dim mdtExistingDate As Date = _TempDate.Date

            'save that we have manually changed the date
            If mdtEnteredDate <> mdtExistingDate Then
                _ManualDateChange = True
            Else : _ManualDateChange = False
            End If

            'Date is a valid date formatwise now check to see if it
            'falls on a valid date
            If mdtEnteredDate < modMisc.DateToday.Date Then
                MsgBox("Your first payment date can not be before today.", MsgBoxStyle.Exclamation, "Invalid Date")
                _ManualDateChange = False
                ' Reverts to the date held on entering the field, and clears the manual flag so
                ' the reverted date counts as automatic.
                dtFirstPayDate.Value = mdtExistingDate.Date
                dtFirstPayDate.Focus()
            End If
        Else
            'the date entered is invalid, so set the default values
            MsgBox("Invalid date entered.", MsgBoxStyle.Exclamation, "Invalid Date")
            ' An unreadable date is replaced by next month on the selected due day, the same rule
            ' as cmbDueDate_SelectionChanged.
            Dim intDueDate As Integer = CType(cmbDueDate.SelectedItem.DataValue, Integer)
            Dim dtSelectedDateTemp As Date = DateToday()
            dtSelectedDateTemp = modMisc.DateToday.AddMonths(1)
            dtFirstPayDate.Value = New Date(dtSelectedDateTemp.Year, dtSelectedDateTemp.Month, intDueDate)
            _ManualDateChange = False
            dtFirstPayDate.Focus()
        End If

    End Sub

    Private Sub frmPlanAgreement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'loads everthing up into the combos and stuff
        Dim objContact As Contact

        _Resident.LoadAccounts()
        _DebtTotal = _Resident.GetTotalDebt
        ' nmDebtAmount is disabled and out of the tab order. It only shows this total, caps the
        ' monthly payment and becomes InitialDebtAmount.
        nmDebtAmount.Value = _DebtTotal

        _ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.Primary)
        ' The resident list holds both Inmate and Address contacts of the entity. Each call here
        ' that adds to a list already filled passes False first.
        _ResidentContacts.DBFind(False, ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.Primary)

        'verify that the resident contact id and entity id match
        'and if not add the contact id to the list to display.
        If _ResidentContacts.Count = 0 AndAlso Not _PaymentPlan Is Nothing Then
            _ResidentContacts.DBFind(ContactList.DBFindEnum.ByID, _PaymentPlan.InmateContactID)
        ElseIf Not _PaymentPlan Is Nothing Then
            objContact = _ResidentContacts.Find(_PaymentPlan.InmateContactID)  'look locally before going to the DB
            If objContact Is Nothing Then _ResidentContacts.DBFind(False, ContactList.DBFindEnum.ByID, _PaymentPlan.InmateContactID)
        End If

        _EmployerContacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.ResidentEmployer)

        'verify that the employer contact id and entity id match
        'and if not add the contact id to the list to display.
        If _EmployerContacts.Count = 0 AndAlso Not _PaymentPlan Is Nothing Then
            _EmployerContacts.DBFind(ContactList.DBFindEnum.ByID, _PaymentPlan.EmployerContactID)
        ElseIf Not _PaymentPlan Is Nothing Then
            objContact = _EmployerContacts.Find(_PaymentPlan.EmployerContactID)  'look locally before going to the DB
            If objContact Is Nothing Then _EmployerContacts.DBFind(False, ContactList.DBFindEnum.ByID, _PaymentPlan.EmployerContactID)
        End If


        'Load The Due Date Combobox
        LoadDueDateCombo()

        If Not _PaymentPlan Is Nothing Then
            'set initial monthly pay amount start date and payment amount
            Dim dtStartDate As Date
            Dim intDaysToAdd As Integer

            'Load contacts combo
            LoadResidentContactsCombo(_PaymentPlan.InmateContactID)
            LoadEmployerContactsCombo(_PaymentPlan.EmployerContactID)
            If _PaymentPlan.IsActive Then
                dtStartDate = modMisc.DateToday
                ' Example: today the 10th and DayDue 15 adds 5 days, giving the 15th of this
                ' month. Today the 20th, or the 15th itself, gives the 15th of next month. DayDue
                ' must be 1 to 28 or the DateTime constructor throws.
                intDaysToAdd = _PaymentPlan.DayDue - modMisc.DateToday.Day
                If intDaysToAdd > 0 Then
                    dtStartDate = dtStartDate.AddDays(intDaysToAdd)
                Else
                    dtStartDate = New DateTime(modMisc.DateToday.AddMonths(1).Year, modMisc.DateToday.AddMonths(1).Month, _PaymentPlan.DayDue)
                End If
                dtFirstPayDate.Value = dtStartDate
            End If
            nmMonthlyPayAmount.Value = _PaymentPlan.PaymentAmount
        Else
            'Load contact combos
            LoadResidentContactsCombo(0)
            LoadEmployerContactsCombo(0)

            Dim intDueDate As Integer = CType(cmbDueDate.SelectedItem.DataValue, Integer)
            Dim dtSelectedDateTemp As Date = DateToday()
            dtSelectedDateTemp = modMisc.DateToday.AddMonths(1)
            dtFirstPayDate.Value = New Date(dtSelectedDateTemp.Year, dtSelectedDateTemp.Month, intDueDate)

        End If
        nmMonthlyPayAmount.Focus()
    End Sub

    Private Sub nmMonthlyPayAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmMonthlyPayAmount.Leave
        ' This only warns and refocuses; the typed amount is left as it is.
        If nmMonthlyPayAmount.Value > nmDebtAmount.Value Then
            MsgBox("Your monthly payment amount can not exceed the total debt on the account.", MsgBoxStyle.Exclamation)
            nmMonthlyPayAmount.Focus()
        End If
    End Sub

    Private Sub lnkResidentInfoEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkResidentInfoEdit.Click
        'edit an existing resident contact
        Dim objResult As DialogResult


        Dim frm As New frmShortContactEdit
        frm.Contact = _ResidentContact
        frm.ResidentMode = frmShortContactEdit.ResMode.PrimaryAddress
        frm.IsNewEntity = False
        ' The ID is taken before the dialog because the list is reloaded afterwards. The contact
        ' is then looked up again from the fresh list.
        Dim intTempID As Integer = _ResidentContact.ContactID
        frm.Mode = frmShortContactEdit.EntryMode.Resident

        objResult = frm.ShowDialog(Me)
        frm.Dispose()

        If objResult = Windows.Forms.DialogResult.OK Then
            _ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.Primary)
            _ResidentContacts.DBFind(False, ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.Primary)
            _ResidentContact = _ResidentContacts.Find(intTempID)
            LoadResidentContactsCombo(_ResidentContact.ContactID)
        End If
    End Sub

    Private Sub lnkResidentInfoNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkResidentInfoNew.Click
        'Add Resident Address
        Dim objNewcontact As New Contact
        Dim objResult As DialogResult
        Dim intTempID As Integer = 0

        'create a new contact for the resident
        With objNewcontact
            .EntityID = _Resident.EntityID
            .Type = Contact.ContactType.Primary
        End With

        'save the current contact ID
        If Not _ResidentContact Is Nothing Then intTempID = _ResidentContact.ContactID

        Dim frm As New frmShortContactEdit
        frm.Contact = objNewcontact
        frm.ResidentMode = frmShortContactEdit.ResMode.PrimaryAddress
        frm.IsNewEntity = False
        frm.Mode = frmShortContactEdit.EntryMode.Resident

        objResult = frm.ShowDialog(Me)
        frm.Dispose()

        If objResult = Windows.Forms.DialogResult.OK Then
            _ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.Primary)
            _ResidentContacts.DBFind(False, ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.Primary)
            ' Sorting by ContactID descending makes Item(0) the highest ID. That row is taken as
            ' the contact just saved. The filter is removed before the list is enumerated below.
            _ResidentContacts.ActivateFilter("", "ContactID DESC", DataViewRowState.CurrentRows)
            _ResidentContact = _ResidentContacts.Item(0)
            _ResidentContacts.DeactivateFilter()

            'fix problems with multiple primary addresses
            If Not _ResidentContact Is Nothing Then
                ' Every other Inmate-type contact is demoted to Address and written back one by
                ' one. This leaves the new contact as the only Inmate-type one.
                For Each objContact As Contact In _ResidentContacts
                    If objContact.ContactID <> _ResidentContact.ContactID AndAlso objContact.Type = Contact.ContactType.Primary Then
                        objContact.Type = Contact.ContactType.Primary
                        objContact.DBUpdate(Nothing)
                    End If
                Next
            End If

            LoadResidentContactsCombo(_ResidentContact.ContactID)
        End If
    End Sub

    Private Sub lnkEmployerInfoEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkEmployerInfoEdit.Click
        'edit an existing employer contact
        Dim objResult As DialogResult

        Dim frm As New frmShortContactEdit
        frm.Contact = _EmployerContact
        frm.ResidentMode = frmShortContactEdit.ResMode.Employer
        frm.IsNewEntity = False
        Dim intTempID As Integer = 0
        'save the current contact ID
        If Not _EmployerContact Is Nothing Then intTempID = _EmployerContact.ContactID
        frm.Mode = frmShortContactEdit.EntryMode.Resident

        objResult = frm.ShowDialog(Me)
        frm.Dispose()

        If objResult = Windows.Forms.DialogResult.OK Then
            _EmployerContacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.ResidentEmployer)
            _EmployerContact = _EmployerContacts.Find(intTempID)  'look locally before going to the DB
            LoadEmployerContactsCombo(_EmployerContact.ContactID)
        End If
    End Sub

    Private Sub lnkEmployerInfoNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkEmployerInfoNew.Click
        'Add Employer Address for Resident
        Dim objNewcontact As New Contact
        Dim objResult As DialogResult

        'create a new contact for the resident
        With objNewcontact
            .EntityID = _Resident.EntityID
            .Type = Contact.ContactType.ResidentEmployer
        End With

        Dim frm As New frmShortContactEdit
        frm.Contact = objNewcontact
        frm.ResidentMode = frmShortContactEdit.ResMode.Employer
        frm.IsNewEntity = False
        frm.Mode = frmShortContactEdit.EntryMode.Resident

        objResult = frm.ShowDialog(Me)
        frm.Dispose()

        If objResult = Windows.Forms.DialogResult.OK Then
            _EmployerContacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.ResidentEmployer)
            _EmployerContacts.ActivateFilter("", "ContactID DESC", DataViewRowState.CurrentRows)
            _EmployerContact = _EmployerContacts.Item(0)
            _EmployerContacts.DeactivateFilter()
            LoadEmployerContactsCombo(_EmployerContact.ContactID)
        End If
    End Sub

    Private Sub cmbEmployerContacts_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmployerContacts.SelectionChanged
        If Not cmbEmployerContacts.SelectedIndex < 0 Then
            _EmployerContact = _EmployerContacts.Find(CType(cmbEmployerContacts.SelectedItem.DataValue, Contact).ContactID)
            ' With only one employer, values typed earlier win over the contact's stored Title and
            ' Income. This keeps them when the combo reloads after Edit or New. With several
            ' employers, each selection loads that contact's own values.
            If cmbEmployerContacts.Items.Count = 1 AndAlso _ProbationOfficer.Trim.Length > 0 Then
                txtProbationOfficerName.Text = _ProbationOfficer
            Else
                ' The employer contact's Title holds the probation officer name. cmdSave_Click
                ' writes it back there.
                txtProbationOfficerName.Text = _EmployerContact.Title
            End If
            If cmbEmployerContacts.Items.Count = 1 AndAlso _MonthlyIncome > 0 Then
                nmMonthlyIncome.Value = _MonthlyIncome
            Else
                nmMonthlyIncome.Value = _EmployerContact.Income
            End If
        End If
    End Sub

    Private Sub cmbResidentContacts_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidentContacts.SelectionChanged
        If Not cmbResidentContacts.SelectedIndex < 0 Then
            _ResidentContact = _ResidentContacts.Find(CType(cmbResidentContacts.SelectedItem.DataValue, Contact).ContactID)
        End If
    End Sub

    ''' <summary>
    ''' Appends one line per problem to Errors and returns False if any check failed. Employer,
    ''' probation officer and income are only required when PaymentPlansAdditionalInfoEnabled is on.
    ''' </summary>
    Private Function ValidateInfo(ByRef Errors As String) As Boolean
        'validates all the data to make sure it is ready to be saved
        Dim blnValid As Boolean = True

        'check resident contact information
        If cmbResidentContacts.SelectedIndex < 0 Then
            blnValid = False
            Errors &= "Missing Resident's Contact Information." & vbNewLine
        End If

        'check Additional Payment Plan information
        If GlobalSettings.UserOptions.PaymentPlansAdditionalInfoEnabled Then
            'check employer contact information
            If cmbEmployerContacts.SelectedIndex < 0 Then
                blnValid = False
                Errors &= "Missing Employer's Contact Information." & vbNewLine
            End If

            'check Resident's PO
            If txtProbationOfficerName.Text.Trim.Length < 1 Then
                blnValid = False
                Errors &= "Missing the Resident's Probation Officer's Name." & vbNewLine
            End If

            'check Resident Monthly Income
            If nmMonthlyIncome.Value < 1 Then
                blnValid = False
                Errors &= "Missing the Resident's Monthly Income." & vbNewLine
            End If
        End If

        'check the monthly payment amount
        If nmMonthlyPayAmount.Value < 1 Then
            blnValid = False
            Errors &= "Missing Monthly Payment Amount." & vbNewLine
        End If

        'check the due date
        If cmbDueDate.SelectedIndex < 0 Then
            blnValid = False
            Errors &= "Missing Payment Due Date." & vbNewLine
        End If

        'check the first pay date
        If Not IsDate(dtFirstPayDate.Value) Then
            blnValid = False
            Errors &= "Invalid First Payment Date." & vbNewLine
        Else
            If CType(dtFirstPayDate.Value, Date).Date < modMisc.DateToday.Date Then
                blnValid = False
                Errors &= "Your first payment date can not be before today." & vbNewLine
            End If
        End If

        Return blnValid
    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'save the new or edited value and print the payment plan
        If _ResidentContact Is Nothing Then lnkResidentInfoNew_Click(Me, Nothing)
        If GlobalSettings.UserOptions.PaymentPlansAdditionalInfoEnabled Then
            If _EmployerContact Is Nothing Then lnkEmployerInfoNew_Click(Me, Nothing)
        End If

        'validate the data
        Dim strErrors As String
        If ValidateInfo(strErrors) Then
            Dim objPaymentPlan As PaymentPlan

            'save (create or update) the payment plans
            If _PaymentPlan Is Nothing Then
                ' These set objPaymentPlan to Nothing when the user declines a deactivation or a
                ' new plan. Then nothing is printed and the dialog stays open.
                SaveNewPaymentPlan(objPaymentPlan)
            Else
                ModifyPaymentPlan(objPaymentPlan)
            End If

            'Print Payment Plan
            If Not objPaymentPlan Is Nothing Then
                'update employer and probation officer info if changed
                Try
                    If _EmployerContact.Title <> txtProbationOfficerName.Text.Trim OrElse _EmployerContact.Income <> nmMonthlyIncome.Value Then
                        _EmployerContact.Title = txtProbationOfficerName.Text.Trim
                        _EmployerContact.Income = nmMonthlyIncome.Value
                        _EmployerContact.DBUpdate(Nothing)
                    End If
                Catch ex As System.Exception
                End Try

                'get the account information for the agreement report if needed
                'i.e. payment plan contract setting is enabled
                Dim col As New ContactList
                Dim objAccountInfo As Contact = Nothing

                ' The extra account argument is passed only when PaymentPlanRTFAgreementForm is on
                ' and the resident has at least one Address contact. The first such contact is
                ' used.
                If GlobalSettings.UserOptions.PaymentPlanRTFAgreementForm Then
                    col.DBFind(ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, Contact.ContactType.Primary)

                    If col.Count > 0 Then
                        objAccountInfo = col.Item(0)
                    End If
                End If

                'run the payment plan confirmation report
                If objAccountInfo IsNot Nothing Then
                    Call modReports.RunPaymentAgreementReport(ViewPrintEnum.Print, _Resident, _
                                                                  _ResidentContact, _EmployerContact, objPaymentPlan, objAccountInfo)
                Else
                    Call modReports.RunPaymentAgreementReport(ViewPrintEnum.Print, _Resident, _
                                                                  _ResidentContact, _EmployerContact, objPaymentPlan)
                End If

                'confirm the plan
                Dim objResult As MsgBoxResult = MsgBox("Did the resident sign the payment plan confirming it?", MsgBoxStyle.YesNo)
                ' Answering No leaves the plan saved but unconfirmed, and the dialog still returns
                ' OK.
                If objResult = MsgBoxResult.Yes Then
                    objPaymentPlan.ConfirmPlan(False)
                End If

                'The dialog result is dependent on what is done if the item is approved.
                'Currently it simply allows the parent form to handle the information submitted
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            'indicate there is a problem with the information entered
            MsgBox(strErrors, MsgBoxStyle.Exclamation, "Missing/Invalid Data")
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        'closes the form

        'The dialog result is dependent on what is done if the item is approved.
        'Currently it simply allows the parent form to handle the information submitted
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub SaveNewPaymentPlan(ByRef PaymentPlan As PaymentPlan)
        Dim colPaymentPlans As New PaymentPlanList
        'There is not an existing plan, so this is a new plan.
        'Therefore, make sure there are no current active plans.
        'if there are, look at cancelling them.
        colPaymentPlans.DBFind(True, PaymentPlanList.DBFindEnum.ByEntityID, _Resident.EntityID)

        If colPaymentPlans.Count > 0 Then
            'plans are active so ask if they want to cancel them out
            Dim objResult As MsgBoxResult
            objResult = MsgBox("There is currently an active payment plan on the resident. Would you " & _
                "like to cancel it and apply this one in it's place?", MsgBoxStyle.YesNo, _
                "Deactivate Current Plan")

            If objResult = MsgBoxResult.Yes Then
                'get reason for the cancellation
                Dim strComment As String = ""
                strComment = ShowCommentBox(ActionMode.Cancel)

                ' ShowCommentBox never returns a blank comment, so this branch is reached only if
                ' that changes.
                If strComment.Trim.Length < 1 Then
                    PaymentPlan = Nothing
                    Exit Sub
                Else
                    'cancel current plans and update the history on them
                    For Each plan As PaymentPlan In colPaymentPlans
                        ' Every plan in the list is deactivated with the same comment before the
                        ' new plan is written.
                        plan.DeactivatePlan(strComment)
                    Next
                End If
            Else
                PaymentPlan = Nothing
                Exit Sub
            End If
        End If

        'Create the Plan
        PaymentPlan = New PaymentPlan
        PaymentPlan.PaymentAmount = CInt(nmMonthlyPayAmount.Value)
        PaymentPlan.IsActive = True
        PaymentPlan.IsConfirmed = False

        PaymentPlan.EntityID = _Resident.EntityID
        PaymentPlan.DayDue = CInt(cmbDueDate.SelectedItem.DataValue)
        PaymentPlan.DatePlanStart = CType(dtFirstPayDate.Value, Date).Date
        ' A new plan starts with its next due date equal to the first payment date.
        PaymentPlan.NextDueDate = PaymentPlan.DatePlanStart
        PaymentPlan.InmateContactID = _ResidentContact.ContactID
        ' The employer ID is only set when a contact is selected in the employer combo. Otherwise
        ' it keeps the new object's default.
        If Not cmbEmployerContacts.Value Is Nothing Then PaymentPlan.EmployerContactID = _EmployerContact.ContactID
        PaymentPlan.InitialDebtAmount = CInt(nmDebtAmount.Value)

        PaymentPlan.DBNew(Nothing)
    End Sub

    Private Sub ModifyPaymentPlan(ByRef PaymentPlan As PaymentPlan)
        'Modify An Existing Plan
        Dim mblnShouldCreateNewPlan As Boolean = False

        If Not _PaymentPlan.IsActive Then
            'The current plan is not active, so make sure there are no other active plans.
            'if there are, look at cancelling them.
            Dim colPaymentPlans As New PaymentPlanList, plans As New PaymentPlanList
            colPaymentPlans.DBFind(True, PaymentPlanList.DBFindEnum.ByEntityID, _Resident.EntityID)

            ' Deactivation below runs over plans, which this call fills from the result of the
            ' same query. The outer loop keeps reading colPaymentPlans.
            colPaymentPlans.CopyInto(plans.BaseDataset, "", DataViewRowState.CurrentRows)

            For Each objPlan As PaymentPlan In colPaymentPlans
                If objPlan.IsActive Then
                    Dim objResult As MsgBoxResult
                    objResult = MsgBox("There is currently an active plan listed for this account.  " & _
                        "You must deactivate it to continue saving the edits for the current plan.", _
                        MsgBoxStyle.YesNo)

                    If objResult = MsgBoxResult.Yes Then
                        'get reason for the cancellation
                        Dim strComment As String = ""
                        strComment = ShowCommentBox(ActionMode.Deactivate)

                        If strComment.Trim.Length < 1 Then
                            PaymentPlan = Nothing
                            Exit Sub
                        Else
                            'cancel current plans and update the history on them
                            For Each plan As PaymentPlan In plans
                                plan.DeactivatePlan(strComment)
                            Next
                            Exit For
                        End If
                    Else
                        PaymentPlan = Nothing
                        Exit Sub
                    End If
                End If
            Next
        End If

        'check to see if there is a change in terms that would require a new payment plan
        mblnShouldCreateNewPlan = False
        ' A new plan is required only when a confirmed plan's amount or due day changes.
        ' Unconfirmed plans, and changes to contacts or start date alone, are updated in place.
        If (_PaymentPlan.PaymentAmount <> nmMonthlyPayAmount.Value OrElse _
        _PaymentPlan.DayDue <> cmbDueDate.SelectedItem.DataValue) AndAlso _
        _PaymentPlan.IsConfirmed Then
            mblnShouldCreateNewPlan = True
        End If

        If Not mblnShouldCreateNewPlan Then
            'just update the current plan
            If GlobalSettings.UserOptions.PaymentPlansAdditionalInfoEnabled Then
                _PaymentPlan.EmployerContactID = _EmployerContact.ContactID
            Else
                ' With the additional info option off there may be no employer contact. A failure
                ' then leaves EmployerContactID as it was.
                Try
                    _PaymentPlan.EmployerContactID = _EmployerContact.ContactID
                Catch ex As Exception

                End Try
            End If
            _PaymentPlan.InmateContactID = _ResidentContact.ContactID
            _PaymentPlan.PaymentAmount = nmMonthlyPayAmount.Value
            _PaymentPlan.DatePlanStart = dtFirstPayDate.Value
            _PaymentPlan.DayDue = cmbDueDate.SelectedItem.DataValue
            If Not _PaymentPlan.IsConfirmed Then _PaymentPlan.NextDueDate = _PaymentPlan.DatePlanStart
            ' Any in-place edit clears confirmation, so the reprinted agreement has to be signed
            ' again.
            _PaymentPlan.IsConfirmed = False
            _PaymentPlan.DBUpdate(Nothing)

            'add event indicating the plan has been modified
            Dim objEvent As New ResidentEvent
            objEvent.EntityID = _PaymentPlan.EntityID
            objEvent.PaymentPlanID = _PaymentPlan.PaymentPlanID
            objEvent.UserID = GlobalSettings.CurrentUser.UserID
            ' The same comment is logged whatever was changed.
            objEvent.Comment = "Updated contact information on payment plan."
            objEvent.Action = ResidentEvent.Actions.PlanCreated
            objEvent.DBNew(Nothing)

            'put the updated payment plan in the passed object in case it is needed by the calling procedure
            PaymentPlan = _PaymentPlan
        Else
            'indicate to the user that a new plan needs to be created because of the changes
            Dim objResult As MsgBoxResult, strComment As String
            objResult = MsgBox("The changes you have made will require a new payment plan to be " & _
                "created and signed. Would you like to continue?", MsgBoxStyle.YesNo, _
                "New Plan Needed")

            'if the user wants to create a new plan
            If objResult = MsgBoxResult.Yes Then
                'get reason for the modification
                strComment = ShowCommentBox(ActionMode.Modify)

                'deactivate current plan
                If strComment.Trim.Length < 1 Then
                    PaymentPlan = Nothing
                    Exit Sub
                Else
                    ' The old plan is deactivated before the replacement is written. The
                    ' replacement takes its amount, due day and start date from the form.
                    _PaymentPlan.DeactivatePlan(strComment)

                    'create a new plan
                    PaymentPlan = New PaymentPlan
                    PaymentPlan.PaymentAmount = nmMonthlyPayAmount.Value
                    PaymentPlan.IsActive = True
                    PaymentPlan.IsConfirmed = False
                    PaymentPlan.EntityID = _Resident.EntityID
                    PaymentPlan.DayDue = cmbDueDate.SelectedItem.DataValue
                    PaymentPlan.DatePlanStart = CType(dtFirstPayDate.Value, Date).Date
                    PaymentPlan.NextDueDate = PaymentPlan.DatePlanStart
                    PaymentPlan.InmateContactID = _ResidentContact.ContactID
                    If GlobalSettings.UserOptions.PaymentPlansAdditionalInfoEnabled Then
                        PaymentPlan.EmployerContactID = _EmployerContact.ContactID
                    Else
                        Try
                            PaymentPlan.EmployerContactID = _EmployerContact.ContactID
                        Catch ex As Exception

                        End Try
                    End If
                    PaymentPlan.InitialDebtAmount = nmDebtAmount.Value
                    PaymentPlan.DBNew(Nothing)
                End If
            Else
                'the user chose not to create a new plan
                PaymentPlan = Nothing
            End If
        End If
    End Sub

    Private Enum ActionMode As Integer
        Modify = 0
        Deactivate = 1
        Cancel = 2
    End Enum

    ''' <summary>
    ''' Returns the reason text for the history. It keeps prompting until the text is not blank.
    ''' InputBox returns an empty string on Cancel, so Cancel only brings the prompt back. An
    ''' ActionMode outside the enum throws ArgumentException before any prompt.
    ''' </summary>
    Private Function ShowCommentBox(ByVal Action As ActionMode) As String
        ' displays a comments box. A reason for an action is required
        ' before continuing with the action to be performed
        Dim strComment As String = ""
        Dim blnValid As Boolean = False
        Dim intLoopCount As Integer = 0
        Dim strStatusText As String = ""

        'set the status text
        Select Case Action
            Case ActionMode.Modify
                strStatusText = "modifying"
            Case ActionMode.Deactivate
                strStatusText = "deactivating"
            Case ActionMode.Cancel
                strStatusText = "cancelling"
            Case Else
                Throw New ArgumentException("Unrecognized ActionMode")
        End Select

        'loop until a valid comment has been entered
        While Not blnValid

            'get the resident's note
            If intLoopCount = 0 Then
                strComment = InputBox("Enter the reason you are " & strStatusText & " the " & _
                    "payment plan.", "Comment Required")
            Else
                strComment = InputBox("The reason you entered is invalid, please enter the " & _
                    "reason you are " & strStatusText & " the payment plan.", "Comment Required")
            End If

            'checks the string to make sure that text was entered in
            If strComment.Trim.Length < 1 Then
                blnValid = False
            Else
                blnValid = True
            End If
            intLoopCount += 1
        End While

        'return the comment
        Return strComment
    End Function

    Private Sub nmMonthlyIncome_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmMonthlyIncome.Leave
        ' Stored for cmbEmployerContacts_SelectionChanged, which restores it when there is a
        ' single employer.
        _MonthlyIncome = CInt(nmMonthlyIncome.Value)
    End Sub

    Private Sub txtProbationOfficerName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProbationOfficerName.Leave
        _ProbationOfficer = txtProbationOfficerName.Text.Trim
    End Sub
End Class
