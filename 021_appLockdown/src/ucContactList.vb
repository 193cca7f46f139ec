' Shows one entity's contacts in an Infragistics grid, lets the user add, edit, delete and mark a
' main (Primary) contact, and writes the contacts to the database through the libLockdown Contact
' objects. LoadContacts must run first, because it stores the entity ID that adding and reloading
' use, and it fills and binds the in-memory Contacts list. Mode picks which edit dialog opens and
' which grid columns are hidden. For an existing entity each change is written at once and the
' list is reloaded from the database. For a new entity changes stay in Contacts until SaveContacts
' writes them under the entity's ID.
Imports libLockdown
Public Class ucContactList

    ''' <summary>
    ''' Picks the edit dialog in ShowContact and the hidden columns in UpdateGridColumns.
    ''' </summary>
    Public Enum ContactMode As Integer
        Standard = 0
        Bonding = 1
        Resident = 2
    End Enum

    ''' <summary>
    ''' Set only by LoadContacts. New contacts get this ID, and the list is reloaded with it after
    ''' each change.
    ''' </summary>
    Private _EntityID As Integer
    ''' <summary>
    ''' When True, LoadContacts reads nothing from the database, deletes only drop the in-memory
    ''' row, and primary changes are not written; SaveContacts is then the only step that stores
    ''' them.
    ''' </summary>
    Private _IsNewEntity As Boolean = False
    Private _Mode As ContactMode
    ''' <summary>
    ''' Only passed on to the resident edit form.
    ''' </summary>
    Private _IsDuringDisbursement As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property Mode() As ContactMode
        Get
            Return _Mode
        End Get
        Set(ByVal value As ContactMode)
            _Mode = value
        End Set
    End Property

    Public Property IsNewEntity() As Boolean
        Get
            Return _IsNewEntity
        End Get
        Set(ByVal value As Boolean)
            _IsNewEntity = value
        End Set
    End Property

    Public Property IsDuringDisbursement() As Boolean
        Get
            Return _IsDuringDisbursement
        End Get
        Set(ByVal value As Boolean)
            _IsDuringDisbursement = value
        End Set
    End Property

    ''' <summary>
    ''' Walks every contact in Contacts. A new contact that is not deleted is inserted with DBNew,
    ''' and every other contact goes through DBUpdate. Any contact whose EntityID is below 1 takes
    ''' the given ID first. For example, a contact added with EntityID 0 and saved with 57 becomes
    ''' EntityID 57 and is then inserted.
    ''' </summary>
    Sub SaveContacts(ByVal EntityID As Integer)

        Dim objCont As Contact
        Dim cEnum As libLockdown.ContactList.ContactEnumerator

        ' Save contacts
        cEnum = Contacts.GetLockedEnumerator
        While cEnum.MoveNext
            objCont = cEnum.Current
            If objCont.IsNew And Not objCont.IsDeleted Then
                If objCont.EntityID < 1 Then objCont.EntityID = EntityID
                objCont.DBNew()
            Else
                If objCont.EntityID < 1 Then objCont.EntityID = EntityID
                objCont.DBUpdate()
            End If
        End While

    End Sub

    ''' <summary>
    ''' Rebuilds Contacts for the given entity, then rebinds the grid and reapplies the column
    ''' hiding; any unsaved in-memory changes are replaced by what the database holds.
    ''' </summary>
    Sub LoadContacts(ByVal EntityID As Integer)

        ' Save the EntityID for future use
        _EntityID = EntityID

        ' A new entity has nothing stored yet, so the list is only emptied.
        If _IsNewEntity Then

            ' Clear any contacts
            Contacts.Clear()

        Else

            Dim objTempCont As Contact
            Dim objCont As Contact
            Dim objNewRow As DataRow

            ' Clear any contacts
            Contacts.Clear()

            ' Load contact list
            Dim cctList As New ContactList
            cctList.DBFind(libLockdown.ContactList.DBFindEnum.ByEntityID, EntityID)
            ' Within each of the two passes below, rows keep this order of Type, then last name,
            ' first name and ContactID.
            cctList.ActivateFilter("", "Type ASC, LastName ASC, FirstName ASC, ContactID ASC")

            ' Fill contact list with unbound contacts
            ' Show Primary contact first (in case multiple contacts are misslisted as primary contacts).
            For Each objTempCont In cctList
                ' This changes the contact object itself. It runs for every contact, because this
                ' first pass visits all of them.
                If objTempCont.DisplayName = "" Then objTempCont.FirstName = "Unspecified"
                ' The first pass adds only Primary contacts and the second adds the rest, so every
                ' Primary row sits at the top; if two contacts are both marked Primary, both come
                ' first.
                If objTempCont.Type = Contact.ContactType.Primary Then
                    objNewRow = objTempCont.DataRow
                    Contacts.AddRow(objNewRow)
                    objCont = objTempCont
                    objCont.DataRow = objNewRow
                End If
            Next

            ' Show remainder of contacts after primary
            For Each objTempCont In cctList
                If objTempCont.Type <> Contact.ContactType.Primary Then
                    objNewRow = objTempCont.DataRow
                    Contacts.AddRow(objNewRow)
                    objCont = objTempCont
                    objCont.DataRow = objNewRow
                End If
            Next

            Contacts.FilterUpdateEnable()

        End If

        ' Runs for both new and existing entities, so the grid always shows the rebuilt list.
        BindContactGrid()
        UpdateGridColumns()

    End Sub

    ''' <summary>
    ''' Only ever sets Hidden to True; no branch makes a column visible again. Resident hides the
    ''' three business fields, Bonding hides business phone, business fax and home address, and
    ''' Standard hides home address only.
    ''' </summary>
    Private Sub UpdateGridColumns()

        If _Mode = ContactMode.Resident Then

            ' Hide non resident fields
            gridContacts.Rows.Band.Columns("BusinessPhone").Hidden = True
            gridContacts.Rows.Band.Columns("BusinessFax").Hidden = True
            gridContacts.Rows.Band.Columns("DisplayOneLineBusAddr").Hidden = True

        ElseIf _Mode = ContactMode.Bonding Then

            gridContacts.Rows.Band.Columns("BusinessPhone").Hidden = True
            gridContacts.Rows.Band.Columns("BusinessFax").Hidden = True
            gridContacts.Rows.Band.Columns("DisplayOneLineHomeAddr").Hidden = True

        ElseIf _Mode = ContactMode.Standard Then

            gridContacts.Rows.Band.Columns("DisplayOneLineHomeAddr").Hidden = True

        End If

    End Sub

    ''' <summary>
    ''' Clears any selected rows and then binds Contacts to the grid, inside BeginUpdate/EndUpdate
    ''' so the grid redraws once; afterwards no row is selected.
    ''' </summary>
    Private Function BindContactGrid()
        gridContacts.BeginUpdate()

        ' Selected is checked for Nothing before its Rows are read.
        If Me.gridContacts.Selected IsNot Nothing Then
            If Me.gridContacts.Selected.Rows.Count > 0 Then
                Me.gridContacts.Selected.Rows.Clear()
            End If
        End If

        gridContacts.DataSource = Contacts
        gridContacts.DataBind()
        gridContacts.EndUpdate()

    End Function

    ''' <summary>
    ''' Creates a contact in Contacts, resets the sort to name order, and gives the contact the
    ''' stored entity ID before opening the edit dialog.
    ''' </summary>
    Private Sub lblAdd_Click(sender As Object, e As EventArgs) Handles lblAdd.Click

        Dim Contact As Contact

        ' Add new contact
        Contact = Contacts.NewContact
        Contacts.ActivateFilter("", "LastName ASC, FirstName ASC")
        Contact.EntityID = _EntityID

        ' If no contacts are present then set the new contact as the default primary contact.
        If Contacts.Count < 2 Then
            ' The test is Count < 2, not < 1, so when Contacts holds at most one contact here the
            ' new one becomes Primary; with two or more it becomes Alternate.
            Contact.Type = libLockdown.Contact.ContactType.Primary
        Else
            ' Otherwise indicate that this is some other contact.
            Contact.Type = libLockdown.Contact.ContactType.Alternate
        End If

        ' Have the id window result added to the contact.
        ShowContact(Contact)

    End Sub

    ''' <summary>
    ''' Opens the edit form that matches _Mode as a modal dialog and disposes of it after it closes.
    ''' Then it refreshes: an existing entity is reloaded from the database, and a new entity's
    ''' in-memory list is only rebound.
    ''' </summary>
    Private Sub ShowContact(ByRef Contact As Contact)
        ' Open the contact edit window
        Select Case _Mode

            Case ContactMode.Standard

                Dim frmContact As New frmContactEdit
                frmContact.Contact = Contact
                frmContact.IsNewEntity = _IsNewEntity
                frmContact.ShowDialog()
                frmContact.Dispose()

            Case ContactMode.Bonding

                Dim frmContact As New frmBondContactEdit
                frmContact.Contact = Contact
                frmContact.IsNewEntity = _IsNewEntity
                frmContact.Mode = frmBondContactEdit.EntryMode.Bonding
                frmContact.ShowDialog()
                frmContact.Dispose()

            Case ContactMode.Resident

                Dim frmContact As New frmShortContactEdit
                frmContact.Contact = Contact
                frmContact.IsDuringDisbursement = _IsDuringDisbursement
                frmContact.IsNewEntity = _IsNewEntity
                ' Only the resident form is forced on top and gets the disbursement flag.
                frmContact.TopMost = True
                frmContact.Mode = frmShortContactEdit.EntryMode.Resident
                frmContact.ShowDialog()
                frmContact.Dispose()

        End Select

        If _IsNewEntity = False Then
            LoadContacts(_EntityID)
        Else
            BindContactGrid()
        End If

    End Sub

    Private Sub lblEdit_Click(sender As Object, e As EventArgs) Handles lblEdit.Click
        ' Ensure a valid occurrence is selected.
        If Me.gridContacts.Selected.Rows.Count > 0 Then
            ' Load the contact from the list
            Dim Contact As libLockdown.Contact
            ' The contact is found by the ContactID text of the first selected row; with several
            ' rows selected, the others are ignored.
            Contact = Contacts.Find(Me.gridContacts.Selected.Rows.Item(0).Cells("ContactID").Text)

            ShowContact(Contact)

        Else
            MsgBox("Select a contact first.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub lblDelete_Click(sender As Object, e As EventArgs) Handles lblDelete.Click
        Dim result As MsgBoxResult

        ' Ensure a valid occurrence is selected.
        If Me.gridContacts.Selected.Rows.Count > 0 Then

            ' Only Yes goes on; No and Cancel leave the contact untouched.
            result = MsgBox("Delete the contact for " & Me.gridContacts.Selected.Rows.Item(0).Cells("DisplayName").Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete")

            If result = MsgBoxResult.Yes Then

                ' Load the contact from the list
                Dim Contact As libLockdown.Contact
                Contact = Contacts.Find(Me.gridContacts.Selected.Rows.Item(0).Cells("ContactID").Text)

                If Contacts.Count < 1 Then
                    MsgBox("The contact cannot be found.", MsgBoxStyle.Exclamation)
                Else
                    If Not _IsNewEntity Then
                        ' For an existing entity the contact is not removed; it is marked inactive
                        ' and written at once.
                        Contact.IsActive = False
                        Contact.DBUpdate()
                    Else
                        ' The grid is first bound to an empty list, so it is detached from
                        ' Contacts when the row is removed; BindContactGrid below binds Contacts
                        ' again.
                        Me.gridContacts.DataSource = New ContactList
                        Contacts.RemoveRow(Contact.DataRow)
                    End If
                End If

                If _IsNewEntity = False Then
                    LoadContacts(_EntityID)
                Else
                    BindContactGrid()
                End If

            End If

        Else
            MsgBox("Select a contact to delete first.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the selected contact as Primary. A Primary contact is set back to Alternate, which
    ''' can leave no Primary. Otherwise it becomes Primary and every other Primary is set to
    ''' Alternate, so at most one Primary stays in Contacts.
    ''' </summary>
    Private Sub lblMain_Click(sender As Object, e As EventArgs) Handles lblMain.Click
        Dim objCont As Contact
        Dim objNewCont As Contact

        ' Ensure a valid occurrence is selected.
        If Me.gridContacts.Selected.Rows.Count > 0 Then

            ' Load the contact from the list
            objNewCont = Contacts.Find(Me.gridContacts.Selected.Rows.Item(0).Cells("ContactID").Text)

            If Contacts.Count < 1 Then
                MsgBox("The contact cannot be found.", MsgBoxStyle.Exclamation)
            Else

                ' Update contacts if this is a resident. Otherwise, use the old functionality
                ' in case the form is used for other types of contact.
                If Mode = ContactMode.Resident Then

                    ' The contact must be of the proper type for a resident
                    If objNewCont.Type = Contact.ContactType.Primary Then
                        ' In Resident mode, employers, authorized contacts and disbursement
                        ' contacts are refused with a message and keep their type.
                        objNewCont.Type = Contact.ContactType.Alternate
                    ElseIf objNewCont.Type = Contact.ContactType.ResidentEmployer Then
                        MessageBox.Show("An employer cannot be the primary contact for a resident.", "Lockdown")
                    ElseIf objNewCont.Type = Contact.ContactType.AuthorizedContact Then
                        MessageBox.Show("An authorized contact cannot be the primary contact for a resident.", "Lockdown")
                    ElseIf objNewCont.Type = Contact.ContactType.DisbursementContact Then
                        MessageBox.Show("A disbursement contact cannot be the primary contact for a resident.", "Lockdown")
                    Else

                        ' Clear out all other contacts as primary.
                        objNewCont.Type = Contact.ContactType.Primary

                        For Each objCont In Contacts
                            If objCont.ContactID <> objNewCont.ContactID AndAlso objCont.Type = Contact.ContactType.Primary Then
                                objCont.Type = Contact.ContactType.Alternate
                                ' Each contact set back to Alternate is written at once for an
                                ' existing entity; for a new entity it waits for SaveContacts.
                                If Not Me.IsNewEntity Then
                                    objCont.DBUpdate()
                                End If
                            End If
                        Next

                    End If
                Else
                    If objNewCont.Type = Contact.ContactType.Primary Then
                        objNewCont.Type = Contact.ContactType.Alternate
                    Else

                        ' Set the contact as the main contact
                        objNewCont.Type = Contact.ContactType.Primary

                        ' Clear out all other main contacts
                        For Each objCont In Contacts
                            If objCont.ContactID <> objNewCont.ContactID AndAlso objCont.Type = Contact.ContactType.Primary Then
                                objCont.Type = Contact.ContactType.Alternate
                                If Not Me.IsNewEntity Then
                                    objCont.DBUpdate()
                                End If
                            End If
                        Next

                    End If

                End If

                ' The selected contact is written last, even when a resident rule above left it
                ' unchanged.
                If Me.IsNewEntity = False Then objNewCont.DBUpdate()

            End If

            If _IsNewEntity = False Then
                LoadContacts(_EntityID)
            Else
                BindContactGrid()
            End If

        Else
            MsgBox("Select a contact to identify as main first.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub gridContacts_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridContacts.InitializeRow
        ' Puts an icon on the DisplayName cell by contact type: the main-contact image for
        ' Primary, the clerk image for ClerkOfCourts, and one shared image for authorized and
        ' disbursement contacts. Other types get no image from this handler.
        If e.Row.Cells("Type").Value = Contact.ContactType.Primary Then
            e.Row.Cells("DisplayName").Appearance.Image = lblMain.Appearance.Image
            e.Row.Cells("DisplayName").Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        ElseIf e.Row.Cells("Type").Value = Contact.ContactType.ClerkOfCourts Then
            e.Row.Cells("DisplayName").Appearance.Image = picClerk.Image
            e.Row.Cells("DisplayName").Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        ElseIf (e.Row.Cells("Type").Value = Contact.ContactType.AuthorizedContact OrElse e.Row.Cells("Type").Value = Contact.ContactType.DisbursementContact) Then
            e.Row.Cells("DisplayName").Appearance.Image = picAuthContact.Image
            e.Row.Cells("DisplayName").Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        End If
    End Sub

    ''' <summary>
    ''' Same lookup and dialog as the Edit label, but with no row selected nothing happens and no
    ''' message is shown.
    ''' </summary>
    Private Sub gridContacts_DoubleClick(sender As Object, e As EventArgs) Handles gridContacts.DoubleClick
        ' Ensure a valid occurrence is selected.
        If Me.gridContacts.Selected.Rows.Count > 0 Then
            ' Load the contact from the list
            Dim Contact As libLockdown.Contact
            Contact = Contacts.Find(Me.gridContacts.Selected.Rows.Item(0).Cells("ContactID").Text)

            ShowContact(Contact)

        End If
    End Sub

End Class
