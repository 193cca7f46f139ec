' Creates and edits bond funds, each a financial entity with one primary contact and a primary
' bank account. Picking a fund in afCounty, or clicking New, sets _Entity and then runs
' LoadContact, LoadBankAccounts and UpdateDisplay in that order, because the display reads
' _Contact and the bank dropdown reads _Entity. Saving copies the form into _Entity and persists
' it, links _Contact to its EntityID and persists that, then clears both and reloads the global
' bond fund list. While _Entity is Nothing, lblHide covers the editing controls.
Option Strict Off
Option Explicit On

Imports libLockdown

Public Class frmBondFundEdit

#Region "Private Members"

    ''' <summary>
    ''' Reused by afCounty_AccountSelected to re-read the chosen fund by EntityID; its first item
    ''' becomes _Entity.
    ''' </summary>
    Private _EntityList As New FinancialEntityList
    ''' <summary>
    ''' Nothing means no fund is being edited; cmdSave_Click sets it back to Nothing after each
    ''' successful save.
    ''' </summary>
    Private _Entity As FinancialEntity
    Private _Contact As Contact

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' The setter refreshes the form only when EntityID is nonzero; otherwise the value is stored
    ''' without loading a contact, banks or display.
    ''' </summary>
    Public Property Entity() As FinancialEntity
        Get
            Entity = _Entity
        End Get
        Set(ByVal vNewValue As FinancialEntity)
            _Entity = vNewValue
            If _Entity.EntityID <> 0 Then
                LoadContact()
                LoadBankAccounts()
                UpdateDisplay()
            End If
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Lists bond site funds, including inactive ones, in the selector. The final UpdateDisplay
    ''' runs with _Entity still Nothing, so fields are blanked and lblHide, brought to the front,
    ''' hides the editor.
    ''' </summary>
    Private Sub frmBondFundEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        afCounty.ShowBondSiteFunds = True
        afCounty.ShowResidents = False
        afCounty.ShowSiteFunds = False
        afCounty.DisplayInactive = True
        afCounty.ResetDropdown()

        UcContactList1.Mode = ucContactList.ContactMode.Bonding
        UcContactList1.Refresh()

        lblHide.BringToFront()

        UpdateDisplay()

    End Sub

    ''' <summary>
    ''' Rebuilds the bank dropdown. The label and dropdown are made visible only when at least one
    ''' account exists; otherwise the dropdown is just left empty.
    ''' </summary>
    Private Sub LoadBankAccounts()

        Dim newValueListItem As Infragistics.Win.ValueListItem
        Dim newBankList As New BankAccountList
        newBankList.DBFind(BankAccountList.DBFindEnum.All, "0")

        'Populate bank account dropdown
        cmbBankAccount.Items.Clear()

        If newBankList.Count > 0 Then

            lblBankAccount.Visible = True
            cmbBankAccount.Visible = True

            newValueListItem = New Infragistics.Win.ValueListItem
            newValueListItem.DisplayText = "Default"
            newValueListItem.DataValue = 0
            cmbBankAccount.Items.Add(newValueListItem)
            If _Entity.PrimaryBankAccountID = 0 Then cmbBankAccount.SelectedIndex = 0

            ' Counting starts at 1 because "Default" holds index 0. If the entity's primary
            ' account is the third account by name, SelectedIndex becomes 3.
            Dim i As Long = 0
            newBankList.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)
            For Each b As BankAccount In newBankList
                i += 1
                newValueListItem = New Infragistics.Win.ValueListItem
                newValueListItem.DisplayText = b.AccountName
                newValueListItem.DataValue = b.BankAccountID
                cmbBankAccount.Items.Add(newValueListItem)
                If b.BankAccountID = _Entity.PrimaryBankAccountID Then cmbBankAccount.SelectedIndex = i
            Next

        End If

    End Sub

    ''' <summary>
    ''' Handles three states: no fund (blank and hidden), an existing fund (fields from _Entity) and
    ''' a new fund (blank with lblNewFund shown).
    ''' </summary>
    Private Sub UpdateDisplay()


        If _Entity Is Nothing Then

            UcContactList1.IsNewEntity = True
            UcContactList1.LoadContacts(0)

            lblNewFund.Visible = False
            txtFundName.Text = ""
            txtCheckPayTo.Text = ""
            chkActive.Checked = True

            txtBusinessStreet.Text = ""
            txtBusinessCity.Text = ""
            txtBusinessState.Text = ""
            txtBusinessZIP.Text = ""
            txtZipCode.Text = ""
            txtBusinessPhone.Text = ""
            txtVendorNumber.Text = ""
            lblHide.Visible = True

        Else

            lblHide.Visible = False

            If _Entity.IsNew = False Then

                UcContactList1.IsNewEntity = False
                UcContactList1.LoadContacts(CInt(_Entity.EntityID))
                txtFundName.Text = _Entity.Name
                txtCheckPayTo.Text = _Entity.CheckPayTo
                lblNewFund.Visible = False
                chkActive.Checked = _Entity.IsActive
                chkSweepIndividualChecks.Checked = _Entity.IndividualBondSweepChecks

            Else

                UcContactList1.IsNewEntity = True
                UcContactList1.LoadContacts(0)

                lblNewFund.Visible = True
                txtFundName.Text = ""
                txtCheckPayTo.Text = ""
                chkActive.Checked = True
                chkSweepIndividualChecks.Checked = False

            End If

            ' Both fund branches read _Contact here, so LoadContact must have run first.
            ' Underscores are stripped from the stored ZIP before display.
            txtBusinessStreet.Text = _Contact.BusinessStreet
            txtBusinessCity.Text = _Contact.BusinessCity
            txtBusinessState.Text = _Contact.BusinessState
            txtBusinessZIP.Text = _Contact.BusinessZIP.Replace("_", "")
            txtBusinessPhone.Text = _Contact.BusinessPhone
            txtVendorNumber.Text = _Entity.DriversLicense

        End If

    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        ' Checks run in order: Pay To, bank selection, then whether any fund is loaded at all.
        If txtCheckPayTo.Text.Length < 1 Then
            MsgBox("Bond Agencies must have check 'Pay To' information entered.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Index 0 is the "Default" entry with value 0, which is refused when self bond agency
        ' options are on.
        If GlobalSettings.UserOptions.EnableSelfBondAgencyOptions And cmbBankAccount.SelectedIndex = 0 Then
            MsgBox("You must select a bank account when using self bond agency options.")
            Exit Sub
        End If

        Try

            If _Entity Is Nothing Then
                MsgBox("Select or create an agency first.", MsgBoxStyle.Exclamation, "No Agency to Save")
                Exit Sub
            End If

            'Save Entity Information
            _Entity.Name = txtFundName.Text
            _Entity.CheckPayTo = txtCheckPayTo.Text
            ' Every save zeroes both collect percentages and marks the entity as a bond fund in
            ' the SiteFund group.
            _Entity.CollectPercent = 0
            _Entity.CollectPercentInitial = 0
            _Entity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
            _Entity.IsBondFund = True
            _Entity.IsActive = chkActive.Checked
            _Entity.DriversLicense = txtVendorNumber.Text    'Store the Vendor Number
            _Entity.IndividualBondSweepChecks = chkSweepIndividualChecks.Checked
            ' With no item selected, PrimaryBankAccountID keeps its previous value.
            If cmbBankAccount.SelectedItem IsNot Nothing Then _Entity.PrimaryBankAccountID = CInt(cmbBankAccount.SelectedItem.DataValue)

            ' New entities are created through OpenEntity with fixed arguments; existing ones are
            ' updated in place.
            If _Entity.IsNew Then
                _Entity.OpenEntity(GlobalSettings.Database, 0, Nothing, "", False, DateTime.Now, DateTime.Now, "", 0, 0, False)
            Else
                _Entity.DBUpdate()
            End If

            'Now save the contact info.
            _Contact.EntityID = _Entity.EntityID
            ' The entity is saved before this point, so the contact is linked to the EntityID it
            ' holds after that save. The contact's first name mirrors the fund name.
            _Contact.Type = Contact.ContactType.Primary
            _Contact.FirstName = _Entity.Name
            _Contact.BusinessStreet = txtBusinessStreet.Text
            _Contact.BusinessCity = txtBusinessCity.Text
            _Contact.BusinessState = txtBusinessState.Text
            _Contact.BusinessZIP = txtBusinessZIP.Text

            ' Only dashes and parentheses are removed, so "(555) 123-4567" is stored as "555
            ' 1234567", space included.
            _Contact.BusinessPhone = txtBusinessPhone.Text.Replace("-", "").Replace("(", "").Replace(")", "")

            If _Contact.IsNew Then
                _Contact.DBNew()
            Else
                _Contact.DBUpdate()
            End If

            ' Clearing both returns the form to its blank, hidden state for the next fund.
            _Entity = Nothing
            _Contact = Nothing

            GlobalSettings.LoadBondFunds()

            UpdateDisplay()
            afCounty.ResetDropdown()
            txtFundName.Focus()


        Catch ex As Exception
            ' Any failure during saving lands here; _Entity and _Contact keep their edited values,
            ' so the user can retry.
            MessageBox.Show(ex.Message, "Lockdown")
        End Try

    End Sub

    Private Sub CmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClose.Click

        Me.Close()

    End Sub

    Private Sub afCounty_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles afCounty.AccountSelected

        ' Uncommitted selections are ignored. The chosen fund is re-read through _EntityList and
        ' its first result used.
        If Committed Then
            _EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Entity.EntityID)
            _Entity = _EntityList.Item(0)
            LoadContact()
            LoadBankAccounts()
            UpdateDisplay()
        End If

    End Sub

    ''' <summary>
    ''' Takes the entity's first primary contact only for a saved entity; a new entity, or one
    ''' without a primary contact, gets a fresh contact from the list.
    ''' </summary>
    Private Sub LoadContact()
        Dim ContactList As New ContactList
        ContactList.DBFind(ContactList.DBFindEnum.ByEntityID, _Entity.EntityID, Contact.ContactType.Primary)
        If ContactList.Count > 0 And Not _Entity.IsNew Then
            _Contact = ContactList.Item(0)
        Else
            _Contact = ContactList.NewContact
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        ' Assigns the field directly rather than through Entity, whose setter would skip the loads
        ' for an EntityID of zero.
        _Entity = New FinancialEntity
        LoadContact()
        LoadBankAccounts()
        UpdateDisplay()
        txtFundName.Focus()

    End Sub

    ''' <summary>
    ''' Cleans the text by trimming end underscores and removing dashes and spaces. "12345-67__"
    ''' becomes "1234567", seven characters, and is refused; "12345-6789" becomes nine digits and
    ''' passes. Setting e.Cancel keeps focus in the box.
    ''' </summary>
    Private Sub txtZipCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtZipCode.Validating

        If txtZipCode.Value IsNot Nothing Then
            Dim zipString As String = txtZipCode.Text.Trim.Trim("_"c).Replace("-", "").Replace(" ", "").Trim
            If zipString.Length > 5 And zipString.Length < 9 Then
                MsgBox("Please enter a valid zip code.")
                e.Cancel = True
            ElseIf zipString.Length < 5 AndAlso txtZipCode.Text.Length <> 5 Then
                MsgBox("Please enter a valid zip code.")
                e.Cancel = True
            ElseIf (zipString.Replace(" ", "").Length = 6) OrElse (zipString.IndexOf("_") > 0) Then
                MsgBox("Please enter a valid zip code.")
                e.Cancel = True
            End If
        End If

    End Sub
#End Region

End Class
