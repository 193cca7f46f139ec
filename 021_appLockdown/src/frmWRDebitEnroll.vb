' Enrolls a resident in per-diem and direct-deposit debit cards. On load it fills a combo with the
' resident's primary and disbursement contacts, and two links let the user edit the selected
' contact or add a new primary one, reloading the list afterwards. On save it opens a swipe dialog
' for each card type the resident does not already hold and registers the swiped card against the
' selected contact, or against the site's primary contact when the site-address option is on.
' Resident, WRCards and DDCards must be set before the form loads, because Load reads Resident and
' Save reads both counts.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmWRDebitEnroll
    ''' <summary>
    ''' Holds both the primary and the disbursement contacts, and is refilled from the database
    ''' after every edit or add.
    ''' </summary>
    Dim _ResidentContacts As New ContactList
    ''' <summary>
    ''' The contact a card will be registered against. It is set only by the selection handler and
    ''' the two link handlers, so it stays Nothing until one of them runs.
    ''' </summary>
    Dim _ResidentContact As Contact
    Dim _UseSiteAddressIfNoContact As Boolean = False

    Public Property Resident As FinancialEntity
    Public Property WRCards As ResidentPropertyList
    Public Property DDCards As ResidentPropertyList

    ''' <summary>
    ''' Rebuilds the combo from _ResidentContacts and selects the item whose ContactID matches. With
    ''' no match, or the default 0, the first item is selected. For example, with three contacts and
    ''' a match on the third, index 2 is selected.
    ''' </summary>
    Private Sub LoadResidentContactsCombo(Optional ContactID As Integer = 0)

        cmbResidentContacts.Items.Clear()
        Dim NewListItem As Infragistics.Win.ValueListItem
        Dim i As Integer = 0
        Dim selectedItemIndex As Integer = 0

        For Each objContact In _ResidentContacts
            'add both type contacts to list
            NewListItem = New Infragistics.Win.ValueListItem

            NewListItem.DataValue = objContact

            ' Only primary contacts get the "Primary: " prefix. Other items show just the street.
            If objContact.Type = Contact.ContactType.Primary Then    ' 0 = financial 1 = resident
                NewListItem.DisplayText = "Primary: "
            End If

            NewListItem.DisplayText &= objContact.HomeStreet

            cmbResidentContacts.Items.Add(NewListItem)

            If objContact.ContactID = ContactID Then
                selectedItemIndex = i
            End If

            i += 1
        Next

        ' The edit link is shown only when there is at least one item to edit.
        If i > 0 Then
            cmbResidentContacts.SelectedIndex = selectedItemIndex
            lnkResidentInfoEdit.Visible = True
        Else
            lnkResidentInfoEdit.Visible = False
        End If

    End Sub

    'Loads basic information
    Private Sub frmWRDebitEnroll_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        _ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityID, Resident.EntityID, Contact.ContactType.Primary)
        ' Passing False as the first argument lets the disbursement contacts join the primary ones
        ' already loaded, rather than replacing them.
        _ResidentContacts.DBFind(False, ContactList.DBFindEnum.ByEntityID, Resident.EntityID, Contact.ContactType.DisbursementContact)

        LoadResidentContactsCombo()

        nmDailyAllowance.Value = GlobalSettings.UserOptions.WRPhysicalCardAmount("")

        _UseSiteAddressIfNoContact = GlobalSettings.UserOptions.UseSiteAddressOnDebitReleases("")

    End Sub

#Region "Resident Contact"

    Private Sub lnkResidentInfoEdit_Click(sender As Object, e As EventArgs) Handles lnkResidentInfoEdit.Click
        'edit contact shortcut form
        Dim objForm As New frmShortContactEdit
        Dim msg As DialogResult

        objForm.Contact = _ResidentContact
        objForm.ResidentMode = frmShortContactEdit.ResMode.PrimaryAddress
        objForm.IsNewEntity = False
        ' The ID is captured before the dialog so the edited contact can be found again in the
        ' reloaded list.
        Dim ContactID As Integer = _ResidentContact.ContactID

        'set the mode to contact edit mode
        objForm.Mode = frmShortContactEdit.EntryMode.Resident

        'clear and setup screen
        msg = objForm.ShowDialog(Me)

        If msg = DialogResult.OK Then
            ' Both queries are repeated so the combo shows the saved changes.
            _ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityID, Resident.EntityID, Contact.ContactType.Primary)
            _ResidentContacts.DBFind(False, ContactList.DBFindEnum.ByEntityID, Resident.EntityID, Contact.ContactType.DisbursementContact)

            _ResidentContact = _ResidentContacts.Find(ContactID)
            LoadResidentContactsCombo(_ResidentContact.ContactID)
        End If

    End Sub

    ''' <summary>
    ''' Creates a new primary contact. After a successful save, it makes that contact the only
    ''' primary one for the resident.
    ''' </summary>
    Private Sub lnkResidentInfoNew_Click(sender As Object, e As EventArgs) Handles lnkResidentInfoNew.Click
        Dim objContact As New Contact

        objContact.EntityID = Resident.EntityID
        objContact.Type = Contact.ContactType.Primary

        Dim PrevPrimaryID As Integer = 0

        If _ResidentContact IsNot Nothing Then
            PrevPrimaryID = _ResidentContact.ContactID
        End If

        Dim msg As DialogResult
        Dim objForm As New frmShortContactEdit

        'set the mode to contact edit mode
        objForm.Contact = objContact
        objForm.ResidentMode = frmShortContactEdit.ResMode.PrimaryAddress
        objForm.IsNewEntity = False

        objForm.Mode = frmShortContactEdit.EntryMode.Resident

        'clear and setup screen
        msg = objForm.ShowDialog(Me)

        If msg = DialogResult.OK Then
            _ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityID, Resident.EntityID, Contact.ContactType.Primary)
            _ResidentContacts.DBFind(False, ContactList.DBFindEnum.ByEntityID, Resident.EntityID, Contact.ContactType.DisbursementContact)

            ' Sorting by ContactID descending puts the newest contact first. For example, with IDs
            ' 4, 9 and 12, item 0 is contact 12, the one just saved.
            _ResidentContacts.ActivateFilter("", "ContactID DESC", DataViewRowState.CurrentRows)

            _ResidentContact = _ResidentContacts(0)

            ' The filter is removed so the loop and the combo see the list in its normal order.
            _ResidentContacts.DeactivateFilter()

            If _ResidentContact IsNot Nothing Then

                For Each dbContacte In _ResidentContacts
                    ' Every other primary contact is downgraded to Unspecified and saved, so only
                    ' the new one remains primary.
                    If dbContacte.ContactID <> _ResidentContact.ContactID AndAlso dbContacte.Type = Contact.ContactType.Primary Then
                        dbContacte.Type = Contact.ContactType.Unspecified
                        dbContacte.DBUpdate(Nothing)
                    End If
                Next

            End If

            LoadResidentContactsCombo(_ResidentContact.ContactID)
        End If
    End Sub

#End Region


    Private Sub cmbResidentContacts_SelectionChanged(sender As Object, e As EventArgs) Handles cmbResidentContacts.SelectionChanged
        If cmbResidentContacts.SelectedIndex < 0 Then Exit Sub

        ' The contact is looked up by ID in _ResidentContacts, so _ResidentContact refers to the
        ' list's own instance.
        _ResidentContact = _ResidentContacts.Find(CType(cmbResidentContacts.SelectedItem.DataValue, Contact).ContactID)

    End Sub

    ''' <summary>
    ''' Appends a CRLF-terminated message to Errors for each failed check and returns False. When
    ''' the site-address option is on, a missing selection is allowed.
    ''' </summary>
    Private Function ValidateInfo(ByRef Errors As String) As Boolean
        ValidateInfo = True

        If Not _UseSiteAddressIfNoContact AndAlso cmbResidentContacts.SelectedIndex < 0 Then
            ValidateInfo = False
            Errors &= "Missing Resident's Contact Information." & Chr(13) & Chr(10)
        End If

    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim Errors As String
        Dim frmCardEnroll As frmDebitSwipe

        ' With no contact and no site fallback, Save opens the new-contact dialog instead of
        ' enrolling. The user must press Save again afterwards.
        If _ResidentContact Is Nothing AndAlso Not _UseSiteAddressIfNoContact Then
            lnkResidentInfoNew_Click(Me, Nothing)
        Else
            If ValidateInfo(Errors) Then

                frmCardEnroll = New frmDebitSwipe
                ' Starts as OK so the direct-deposit step below still runs when the per-diem card
                ' already exists and its swipe is skipped.
                Dim result As DialogResult = DialogResult.OK

                Dim siteContact As Contact
                ' The site contact is fetched only when this option is on. Otherwise it stays
                ' Nothing and the selected resident contact is used.
                If GlobalSettings.UserOptions.UseSiteAddressOnDebitReleases("") Then
                    siteContact = GlobalSettings.Site.GetPrimaryContact
                End If

                If WRCards.Count < 1 Then
                    frmCardEnroll.UcDebitCardRelease1.SwipeMode = ucDebitCardRelease.SwipeModes.PerDiemSignup
                    frmCardEnroll.SetCardText()

                    result = frmCardEnroll.ShowDialog()

                    If result = DialogResult.OK Then
                        Try
                            Cursor.Current = Cursors.WaitCursor

                            Dim PerDiemDebitCardNum As String = frmCardEnroll.CardProxys.First
                            ' Falls back to the site contact only when no resident contact is
                            ' chosen and the fallback option was loaded as on.
                            Dim tmpContact As Contact = If(_ResidentContact Is Nothing AndAlso _UseSiteAddressIfNoContact, siteContact, _ResidentContact)

                            Errors = ""
                            DebitCardsTokenized.RegisterPerDiemCard(PerDiemDebitCardNum, Resident, tmpContact, Errors)
                        Finally
                            Cursor.Current = Cursors.Default
                        End Try

                        ' A registration error stops the handler before the direct-deposit step.
                        If Errors <> "" Then
                            MsgBox(Errors, vbExclamation, "Per Diem Card Registration")
                            Exit Sub
                        End If

                        MessageBox.Show("Per Diem Card Registered")
                        ' Setting DialogResult does not end this handler. The direct-deposit step
                        ' below still runs before the form closes.
                        Me.DialogResult = DialogResult.OK
                    End If

                End If

                ' Runs only if the per-diem swipe was confirmed or skipped, and only when the
                ' resident has no direct-deposit card yet.
                If result = DialogResult.OK AndAlso DDCards.Count < 1 Then
                    ' A fresh swipe dialog is created for the second card type.
                    frmCardEnroll = New frmDebitSwipe
                    frmCardEnroll.UcDebitCardRelease1.SwipeMode = ucDebitCardRelease.SwipeModes.WorkReleaseDDSignup
                    frmCardEnroll.SetCardText()

                    result = frmCardEnroll.ShowDialog()
                    If result = DialogResult.OK Then
                        ' Direct deposit is registered only when the resident's SSN passes
                        ' ValidateSSN. Otherwise a message explains why it was skipped.
                        If ValidateSSN(Resident.SocialSecurityID) Then

                            Try
                                Cursor.Current = Cursors.WaitCursor

                                Dim DirectDepositDebitCardNum As String = frmCardEnroll.CardProxys.First
                                Dim tmpContact As Contact = If(_ResidentContact Is Nothing AndAlso _UseSiteAddressIfNoContact, siteContact, _ResidentContact)

                                Errors = ""
                                DebitCardsTokenized.RegisterDirectDepositCard(DirectDepositDebitCardNum, Resident, tmpContact, Errors)
                            Finally
                                Cursor.Current = Cursors.Default
                            End Try

                            If Errors <> "" Then
                                MsgBox(Errors, vbExclamation, "Direct Deposit Card Registration")
                                Exit Sub
                            End If

                            MessageBox.Show("Direct Deposit Card Registered")
                            Me.DialogResult = DialogResult.OK

                        Else
                            MsgBox("Could not register Direct Deposit card due to missing Resident's SSN.", vbExclamation, "Missing/Invalid Data")
                        End If
                    End If

                End If

            Else
                Call MsgBox(Errors, vbExclamation, "Missing/Invalid Data")
            End If
        End If
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Closes the form with Cancel and registers nothing.
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
