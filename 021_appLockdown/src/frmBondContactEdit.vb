' Edits one Contact of a financial entity. On load, the type combo is filled and the contact's
' fields are copied into the text boxes; Save copies them back and writes the contact to the
' database. The Contact property must be set before the form loads. EntryMode holds only Bonding
' (0), so an unset Mode already means Bonding and turns on the business address and phone fields.
' FirstName holds either a clerk's first name or a court name, so display, selection change and
' save all branch on ClerkOfCourts.
Imports libLockdown

Public Class frmBondContactEdit
    Public Property Mode As EntryMode
    Dim _Contact As Contact
    ''' <summary>
    ''' When True, Save changes contacts only in memory: it neither inserts the edited contact nor
    ''' updates demoted primaries in the database.
    ''' </summary>
    Dim _IsNewEntity As Boolean
    Public Entity As FinancialEntity

    Public Property IsNewEntity() As Boolean
        Get
            Return _IsNewEntity
        End Get
        Set (ByVal Value As Boolean)
            _IsNewEntity = Value
        End Set
    End Property

    Public Property Contact() As Contact
        Get
            Return _Contact
        End Get
        Set (ByVal Value As Contact)
            _Contact = Value
        End Set
    End Property

    Public Enum EntryMode
        Bonding = 0
    End Enum

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Contact.EntityID = _Contact.EntityID
        Contact.Type = _Contact.Type
        Contact.Title = txtTitle.Text

        ' A Clerk of Courts type takes the first-name box; any other type, or no selection, stores
        ' the court name in FirstName.
        If cmbType.SelectedIndex >= 0 Then
            If cmbType.SelectedItem.DataValue = Contact.ContactType.ClerkOfCourts Then
                Contact.FirstName = txtFirstName.Text
            Else
                Contact.FirstName = txtCourtName.Text
            End If
        Else
            Contact.FirstName = txtCourtName.Text
        End If

        Contact.MiddleName = txtMiddleName.Text
        Contact.LastName = txtLastName.Text
        Contact.SurName = txtSurname.Text

        If Mode = EntryMode.Bonding Then
            Contact.BusinessStreet = txtHomeStreet.Text
            Contact.BusinessCity = txtHomeCity.Text
            Contact.BusinessState = txtHomeState.Text
            Contact.BusinessZIP = txtHomeZIP.Text
            Contact.BusinessPhone = txtPhone.Text
        End If

        ' The combo selection replaces the type copied above; LoadTypeCombo preselects Standard,
        ' so in Bonding mode an item is normally selected.
        Contact.Type = cmbType.SelectedItem.DataValue

        Contact.IsActive = True

        ' Keeps one primary per entity: every other contact of the same entity marked Primary is
        ' reset to Unspecified, and the ContactID check skips the contact being edited.
        If Contact.Type = Contact.ContactType.Primary Then
            Dim cs As New ContactList

            cs.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Contact.EntityID, Contact.ContactType.Primary)

            For Each c As Contact In cs
                If c.ContactID <> Contact.ContactID Then
                    c.Type = Contact.ContactType.Unspecified

                    If Not IsNewEntity Then c.DBUpdate()
                End If
            Next
        End If

        ' A new contact is inserted only for an existing entity; for a new entity it is left
        ' unsaved here.
        If Contact.IsNew Then
            If Not _IsNewEntity Then Contact.DBNew()
        Else
            Contact.DBUpdate()
        End If

        Me.Close()
    End Sub

    Private Sub UpdateDisplay()
        If Not _Contact Is Nothing Then

            txtTitle.Text = _Contact.Title

            If _Contact.Type = Contact.ContactType.ClerkOfCourts Then
                txtCourtName.Text = ""
                txtCourtName.Enabled = False

                txtFirstName.Text = _Contact.FirstName
                txtFirstName.Enabled = True
            Else
                txtCourtName.Text = _Contact.FirstName
                txtCourtName.Enabled = True

                txtFirstName.Enabled = False
                txtFirstName.Text = ""
            End If

            txtMiddleName.Text = _Contact.MiddleName
            txtLastName.Text = _Contact.LastName
            txtSurname.Text = _Contact.SurName

            If Mode = EntryMode.Bonding Then
                txtHomeStreet.Text = _Contact.BusinessStreet
                txtHomeCity.Text = _Contact.BusinessCity
                txtHomeState.Text = _Contact.BusinessState
                txtHomeZIP.Text = _Contact.BusinessZIP
                txtPhone.Text = _Contact.BusinessPhone
            End If

            ' Every item is checked rather than stopping at the first match, so if two items
            ' shared a value the last one would stay selected.
            For Each vl As Infragistics.Win.ValueListItem In cmbType.Items
                If vl.DataValue = _Contact.Type Then
                    cmbType.SelectedItem = vl
                End If
            Next

            ' A DisplayName of only blanks trims to length 0 and gives the caption Contact.
            If _Contact.DisplayName.Trim.Length > 0 Then
                Me.Text = _Contact.DisplayName & "-Contact"
            Else
                Me.Text = "Contact"
            End If
        End If
    End Sub

    Private Sub LoadTypeCombo()
        ' Items are added only in Bonding mode; _Mode is the backing field of the Mode property.
        If _Mode = EntryMode.Bonding Then
            Dim vl As Infragistics.Win.ValueListItem

            vl = New Infragistics.Win.ValueListItem
            vl.DisplayText = "Standard"
            vl.DataValue = Contact.ContactType.Unspecified
            cmbType.Items.Add(vl)
            cmbType.SelectedItem = vl

            vl = New Infragistics.Win.ValueListItem
            vl.DisplayText = "Clerk of Courts"
            vl.DataValue = Contact.ContactType.ClerkOfCourts
            cmbType.Items.Add(vl)

            vl = New Infragistics.Win.ValueListItem
            vl.DisplayText = "Primary"
            vl.DataValue = Contact.ContactType.Primary
            cmbType.Items.Add(vl)
        End If
    End Sub

    Private Sub frmShortContactEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo is filled before UpdateDisplay so the contact's type can be matched to an
        ' existing item.
        LoadTypeCombo()
        UpdateDisplay()
    End Sub

    Private Sub cmbType_SelectionChanged(sender As Object, e As EventArgs) Handles cmbType.SelectionChanged
        If Mode = EntryMode.Bonding Then
            ' Only this branch changes label visibility; the other branch disables the person-name
            ' boxes, leaving the court name as the one editable name field.
            If cmbType.SelectedItem.DataValue = Contact.ContactType.ClerkOfCourts Then
                lblTitle.Visible = True
                txtTitle.Enabled = True

                lblMiddleName.Visible = True
                txtMiddleName.Enabled = True

                lblLastName.Visible = True
                txtLastName.Enabled = True

                lblSuffix.Visible = True
                txtSurname.Enabled = True

                txtCourtName.Enabled = False

                txtFirstName.Enabled = True
            Else
                txtTitle.Enabled = False

                txtMiddleName.Enabled = False

                txtLastName.Enabled = False

                txtSurname.Enabled = False

                txtCourtName.Enabled = True

                txtFirstName.Enabled = False
            End If
        End If
    End Sub
End Class
