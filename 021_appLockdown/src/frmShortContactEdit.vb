' Provides a dialog for editing one contact record. In bonding mode the contact is a business
' contact; in resident mode it is a resident's address, employer or account representative. The
' caller sets Mode, ResidentMode, the disbursement flags and Contact before showing the form. Load
' records the designer layout, fills the type list for the current mode, and copies the contact
' into the controls. Choosing a type moves and hides controls by placing them on the saved
' coordinates of other rows, then refills the fields from the contact. Save checks only the
' visible fields, writes them back into the same Contact object, stores it unless it is temporary,
' and sets the dialog result to OK.
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid
Public Class frmShortContactEdit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The contact being edited. Save writes into this same object, so the caller sees the edits
    ''' through the Contact property after the dialog returns.
    ''' </summary>
    Private _Contact As libLockdown.Contact
    ''' <summary>
    ''' When True, a brand-new contact is not inserted and demoted primary contacts are not updated
    ''' in the database.
    ''' </summary>
    Private _IsNewEntity As Boolean
    Private _Mode As EntryMode
    Public Entityxx As FinancialEntity
    ''' <summary>
    ''' Limits which contact types LoadTypeCombo offers in resident mode. Unspecified offers every
    ''' type.
    ''' </summary>
    Private _ResMode As ResMode = ResMode.Unspecified
    ''' <summary>
    ''' Set only while Load runs UpdateDisplay, so the combo is set to the contact's saved type
    ''' once. Later refreshes from SelectionChanged leave the user's choice in place.
    ''' </summary>
    Private _Start As Boolean = False
    ''' <summary>
    ''' The form height from the designer, captured by SaveDefaults. The compact layouts shrink the
    ''' form relative to this value.
    ''' </summary>
    Private _DefaultHeight As Integer

    ''' <summary>
    ''' Each of these holds the designer position of one label/control pair. The compact layouts
    ''' borrow these positions as row slots for other controls.
    ''' </summary>
    Private _Title As LocationPoints
    Private _FirstName As LocationPoints
    Private _MiddleName As LocationPoints
    Private _LastName As LocationPoints
    Private _Suffix As LocationPoints
    Private _Phone As LocationPoints
    Private _Cell As LocationPoints
    Private _Birthday As LocationPoints
    Private _Address As LocationPoints
    Private _City As LocationPoints
    Private _State As LocationPoints
    Private _Zip As LocationPoints
    Private _Email As LocationPoints

    ''' <summary>
    ''' In resident mode this removes most type choices and preselects Disbursement Contact.
    ''' </summary>
    Private _IsDuringDisbursement As Boolean = False
    ''' <summary>
    ''' When True, Save fills the Contact object but skips every database write, and Load shows the
    ''' disbursement prompt label.
    ''' </summary>
    Private _UseTemporaryContact As Boolean = False

    ''' <summary>
    ''' Holds a label position and an input position. The coordinates are stored as text and
    ''' converted back to integers when a Point is built from them.
    ''' </summary>
    Private Structure LocationPoints
        Dim Xlbl As String
        Dim Ylbl As String
        Dim Xtxt As String
        Dim Ytxt As String
    End Structure
    Public Sub New()
        MyBase.new()


        InitializeComponent()

        Me.Icon = My.Resources.IdCardIcon

    End Sub
    ''' <summary>
    ''' Load reads this to choose between business and home address fields and to build the type
    ''' list, so set it before the form is shown.
    ''' </summary>
    Public Property Mode() As EntryMode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As EntryMode)
            _Mode = Value
        End Set
    End Property
    ''' <summary>
    ''' Read by LoadTypeCombo during Load, so it must be set before the form is shown.
    ''' </summary>
    Public Property ResidentMode() As ResMode
        Get
            Return _ResMode
        End Get
        Set(ByVal Value As ResMode)
            _ResMode = Value
        End Set
    End Property

    Public Property IsNewEntity() As Boolean
        Get
            Return _IsNewEntity
        End Get
        Set(ByVal Value As Boolean)
            _IsNewEntity = Value
        End Set
    End Property
    Public Property Contact() As Contact
        Get
            Return _Contact
        End Get
        Set(ByVal Value As Contact)
            _Contact = Value
        End Set
    End Property
    Public Property IsDuringDisbursement() As Boolean
        Get
            Return _IsDuringDisbursement
        End Get
        Set(ByVal Value As Boolean)
            _IsDuringDisbursement = Value
        End Set
    End Property

    Public Property UseTemporaryContact() As Boolean
        Get
            Return _UseTemporaryContact
        End Get
        Set(ByVal Value As Boolean)
            _UseTemporaryContact = Value
        End Set
    End Property
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()

    End Sub


    ''' <summary>
    ''' Validates the form, copies the visible fields into Contact and persists the result. Contact
    ''' must already be assigned, because every field is written straight into it.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Errors As String = ""
        Dim TmpContact As Contact
        If ValidateInfo(Errors) = True Then
            Contact.EntityID = _Contact.EntityID
            Contact.Type = cmbType.SelectedItem.DataValue
            ' Only one primary contact per entity is kept. Every other primary contact on the same
            ' entity is reset to Unspecified, and that change is saved only when the entity
            ' already exists.
            If Contact.Type = Contact.ContactType.Primary Then
                Dim tmpContacts As ContactList = New ContactList, TmpIterate As Contact
                tmpContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Contact.EntityID, Contact.ContactType.Primary)
                For Each TmpIterate In tmpContacts
                    If TmpIterate.ContactID <> Contact.ContactID Then
                        TmpIterate.Type = Contact.ContactType.Unspecified
                        If IsNewEntity = False Then
                            TmpIterate.DBUpdate()
                        End If
                    End If
                Next
            End If
            ' For an employer, the title box holds the supervisor name, matching the relabelling
            ' done in cmbType_SelectionChanged.
            If Contact.Type = Contact.ContactType.ResidentEmployer Then
                Contact.SupervisorName = txtTitle.Text
            Else
                Contact.Title = txtTitle.Text
            End If

            Contact.FirstName = txtFirstName.Text
            Contact.MiddleName = txtMiddleName.Text
            Contact.LastName = txtLastName.Text
            Contact.SurName = txtSurname.Text
            Contact.Email = txtEmailAddress.Text

            Contact.MobilePhone = txtCellPhone.Text

            ' The birthday is copied only when its picker is shown, so a hidden picker's 1900
            ' placeholder is never stored.
            If dtBirthDay.Visible = True Then
                Contact.Birthday = dtBirthDay.Value
            End If
            ' One set of address and phone boxes serves both modes. Bonding mode maps them to the
            ' business fields, resident mode to the home fields.
            If Mode = EntryMode.Bonding Then
                Contact.BusinessStreet = txtHomeStreet.Text
                Contact.BusinessCity = txtHomeCity.Text
                Contact.BusinessState = txtHomeState.Text
                Contact.BusinessZIP = txtHomeZIP.Text
                Contact.BusinessPhone = txtPhone.Text 'Phone


            ElseIf Mode = EntryMode.Resident Then
                ' Address-type contacts hide the first name box, so the name is forced to a fixed
                ' label.
                If Contact.Type = libLockdown.Contact.ContactType.Primary OrElse Contact.Type = libLockdown.Contact.ContactType.Unspecified Then
                    Contact.FirstName = "Resident Address"
                End If
                Contact.HomeStreet = txtHomeStreet.Text
                Contact.HomeCity = txtHomeCity.Text
                Contact.HomeState = txtHomeState.Text
                Contact.HomeZIP = txtHomeZIP.Text
                Contact.HomePhone = txtPhone.Text 'Phone
            End If

            Contact.IsActive = True
            ' A temporary contact is never written. A new contact is inserted only for an existing
            ' entity; otherwise only the in-memory object is updated.
            If _UseTemporaryContact = False Then
                If Contact.IsNew = True Then
                    If _IsNewEntity = False Then
                        Contact.DBNew()
                        ' Adding an authorized representative prints the account authorization
                        ' report right after the insert.
                        If Contact.Type = libLockdown.Contact.ContactType.AuthorizedContact Then
                            'print
                            RunAccountAuthorizationReport(ViewPrintEnum.Print, Contact.EntityID, Contact)
                        End If
                    End If
                Else
                    Contact.DBUpdate()
                End If
            End If

            ' When the form is shown modally, setting the result closes it and tells the caller
            ' the contact was accepted.
            Me.DialogResult = Windows.Forms.DialogResult.OK


        Else
            ' On failure the form stays open and every collected message is shown at once, one per
            ' line.
            MsgBox(Errors, MsgBoxStyle.Exclamation, "Invalid Data")
        End If

    End Sub
    ''' <summary>
    ''' Copies _Contact into the controls. It does nothing when no contact is assigned, so a new
    ''' resident entry keeps its empty fields.
    ''' </summary>
    Private Sub UpdateDisplay()
        If _Contact Is Nothing = False Then
            txtTitle.Text = _Contact.Title
            txtFirstName.Text = _Contact.FirstName
            txtMiddleName.Text = _Contact.MiddleName
            txtLastName.Text = _Contact.LastName
            txtSurname.Text = _Contact.SurName

            ' Uses the same mode-to-field mapping as cmdSave_Click, so a value round-trips through
            ' the same text box.
            If Mode = EntryMode.Bonding Then
                txtHomeStreet.Text = _Contact.BusinessStreet
                txtHomeCity.Text = _Contact.BusinessCity
                txtHomeState.Text = _Contact.BusinessState
                txtHomeZIP.Text = _Contact.BusinessZIP
                txtPhone.Text = _Contact.BusinessPhone
            ElseIf Mode = EntryMode.Resident Then
                txtHomeStreet.Text = _Contact.HomeStreet
                txtHomeCity.Text = _Contact.HomeCity
                txtHomeState.Text = _Contact.HomeState
                txtHomeZIP.Text = _Contact.HomeZIP
                txtPhone.Text = _Contact.HomePhone 'Phone
                txtCellPhone.Text = _Contact.MobilePhone
                txtEmailAddress.Text = _Contact.Email
                ' Non-primary contacts get the 1900 placeholder, which ValidateInfo rejects if the
                ' picker is visible. A primary contact's birthday is taken from its financial
                ' entity, falling back to the contact's own date when no entity is found.
                If _Contact Is Nothing = True Or _Contact.Type <> libLockdown.Contact.ContactType.Primary Then
                    dtBirthDay.Value = #1/1/1900#
                Else
                    Dim EntityList As FinancialEntityList = New FinancialEntityList
                    EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Contact.EntityID)
                    If EntityList.Count > 0 Then
                        dtBirthDay.Value = EntityList(0).Birthday
                    Else
                        dtBirthDay.Value = _Contact.Birthday.Date
                    End If


                End If
                ' Employers keep the supervisor in the title box, overriding the Title value set
                ' above.
                If _Contact Is Nothing = False Then
                    If _Contact.Type = Contact.ContactType.ResidentEmployer Then
                        txtTitle.Text = _Contact.SupervisorName
                    End If
                End If
            End If
            'type
            If _Start = True Then
                'Type
                Dim AItem As Infragistics.Win.ValueListItem
                ' Selects the combo item whose value matches the contact's type. If no item
                ' matches, the preselection made by LoadTypeCombo stays.
                Dim TmpEenum As Infragistics.Win.ValueListItemEnumerator = cmbType.Items.GetEnumerator
                While TmpEenum.MoveNext
                    AItem = TmpEenum.Current
                    If AItem.DataValue = _Contact.Type Then
                        cmbType.SelectedItem = AItem
                    End If
                End While


            End If
            ' Uses the contact's display name as the window caption, or the plain caption when
            ' that name is blank.
            If _Contact.DisplayName.Trim.Length > 0 Then
                Me.Text = _Contact.DisplayName & "-Contact"
            Else
                Me.Text = "Contact"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the type list from the entry mode, ResMode and the disbursement flag. For example,
    ''' resident mode with ResMode.PreBooking offers only Disbursement Contact. Resident mode with
    ''' Unspecified during disbursement offers Primary Personal and Disbursement Contact, with the
    ''' latter selected. Selecting an item here raises SelectionChanged, which relays the form.
    ''' </summary>
    Private Sub LoadTypeCombo()
        Dim item As Infragistics.Win.ValueListItem
        ' In bonding mode, Standard maps to Unspecified and is selected first.
        If _Mode = EntryMode.Bonding Then
            item = New Infragistics.Win.ValueListItem
            item.DisplayText = "Standard"
            item.DataValue = libLockdown.Contact.ContactType.Unspecified
            cmbType.Items.Add(item)
            cmbType.SelectedItem = item
            item = New Infragistics.Win.ValueListItem
            item.DisplayText = "Clerk of Courts"
            item.DataValue = libLockdown.Contact.ContactType.ClerkOfCourts
            cmbType.Items.Add(item)
            item = New Infragistics.Win.ValueListItem
            item.DisplayText = "Primary"
            item.DataValue = libLockdown.Contact.ContactType.Primary
            cmbType.Items.Add(item)
        Else
            If _ResMode = ResMode.PrimaryAddress OrElse _ResMode = ResMode.Unspecified Then
                item = New Infragistics.Win.ValueListItem
                item.DisplayText = "Primary Personal"
                item.DataValue = libLockdown.Contact.ContactType.Primary
                cmbType.Items.Add(item)
                cmbType.SelectedItem = item
                If _IsDuringDisbursement = False Then
                    item = New Infragistics.Win.ValueListItem
                    item.DisplayText = "Alternate Personal"
                    item.DataValue = libLockdown.Contact.ContactType.Unspecified
                    cmbType.Items.Add(item)

                End If
            End If

            If (_ResMode = ResMode.Employer OrElse _ResMode = ResMode.Unspecified) AndAlso (_IsDuringDisbursement = False) Then
                item = New Infragistics.Win.ValueListItem
                item.DisplayText = "Employer"
                item.DataValue = libLockdown.Contact.ContactType.ResidentEmployer
                cmbType.Items.Add(item)

            End If

            If _ResMode = ResMode.Unspecified AndAlso _IsDuringDisbursement = False Then
                item = New Infragistics.Win.ValueListItem
                item.DisplayText = "Authorized Account Representative"
                item.DataValue = libLockdown.Contact.ContactType.AuthorizedContact
                cmbType.Items.Add(item)
            End If

            ' Disbursement Contact is offered in every resident case.
            item = New Infragistics.Win.ValueListItem
            item.DisplayText = "Disbursement Contact"
            item.DataValue = libLockdown.Contact.ContactType.DisbursementContact
            cmbType.Items.Add(item)
            If _IsDuringDisbursement = True Then
                cmbType.SelectedItem = item
            End If
        End If

    End Sub

    ''' <summary>
    ''' The order of these steps matters. SaveDefaults must record the designer layout before
    ''' LoadTypeCombo's selection triggers a relayout. The combo must be filled before UpdateDisplay
    ''' looks for the contact's type in it.
    ''' </summary>
    Private Sub frmShortContactEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With sender
        End With

        ' Starts the picker on the placeholder date that ValidateInfo treats as missing.
        dtBirthDay.Value = #1/1/1900#
        SaveDefaults()
        LoadTypeCombo()

        _Start = True
        UpdateDisplay()
        _Start = False
        ' A new resident entry has no contact for UpdateDisplay to act on, so the compact address
        ' layout is applied directly.
        If _Mode = EntryMode.Resident AndAlso _Contact Is Nothing Then
            SetResidentLocations()
        End If
        If _UseTemporaryContact = True Then
            lblDisbursePrompt.BringToFront()
            lblDisbursePrompt.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Chooses whether the shared address and phone boxes map to business or home fields.
    ''' </summary>
    Public Enum EntryMode
        Bonding = 0
        Resident = 1
    End Enum
    ''' <summary>
    ''' Filters the contact types offered in resident mode. PreBooking matches none of the filters
    ''' in LoadTypeCombo, so only Disbursement Contact is listed.
    ''' </summary>
    Public Enum ResMode
        Unspecified = 0
        PrimaryAddress = 1
        Employer = 2
        PreBooking = 3
    End Enum
    ''' <summary>
    ''' Reshapes the form for the chosen type. In resident mode it then reloads the text boxes from
    ''' _Contact, so values typed before the switch are replaced by the stored ones.
    ''' </summary>
    Private Sub cmbType_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cmbType.SelectionChanged
        ' In bonding mode only Clerk of Courts shows the full name fields. Every other type
        ' collapses to one Court Name entry held in the first name box.
        If Mode = EntryMode.Bonding Then
            If cmbType.SelectedItem.DataValue = Contact.ContactType.ClerkOfCourts Then
                lblTitle.Visible = True
                txtTitle.Visible = True
                lblFirstName.Text = "First Name:"
                lblMiddleName.Visible = True
                txtMiddleName.Visible = True
                lblLastName.Visible = True
                txtLastName.Visible = True
                lblSuffix.Visible = True
                txtSurname.Visible = True
            Else
                lblTitle.Visible = False
                txtTitle.Visible = False
                lblFirstName.Text = "Court Name:"
                lblMiddleName.Visible = False
                txtMiddleName.Visible = False
                lblLastName.Visible = False
                txtLastName.Visible = False
                lblSuffix.Visible = False
                txtSurname.Visible = False
            End If

        ElseIf Mode = EntryMode.Resident Then
            ' Address-type entries hide the name box but fill it with a fixed text, so first name
            ' validation and the saved name stay consistent. The birthday is hidden for Primary
            ' because UpdateDisplay takes it from the financial entity.
            If cmbType.SelectedItem.DataValue = Contact.ContactType.Primary Or cmbType.SelectedItem.DataValue = Contact.ContactType.Unspecified Then
                SetResidentLocations()
                lblFirstName.Visible = False
                txtFirstName.Visible = False
                txtFirstName.Text = "Resident Address"
                If cmbType.SelectedItem.DataValue = Contact.ContactType.Primary Then
                    lblBirthDay.Visible = False
                    dtBirthDay.Visible = False
                Else
                    lblBirthDay.Visible = True
                    dtBirthDay.Visible = True
                End If
            ElseIf cmbType.SelectedItem.DataValue = Contact.ContactType.ResidentEmployer Then
                SetEmployerLocations()

                lblFirstName.Visible = True
                txtFirstName.Visible = True
                lblFirstName.Text = "Employer:"
                ' Clears the placeholder left by an address type so the employer name starts
                ' empty.
                If txtFirstName.Text = "Resident Address" Then txtFirstName.Text = String.Empty
                lblTitle.Visible = True
                txtTitle.Visible = True
                lblTitle.Text = "Supervisor:"
            ElseIf cmbType.SelectedItem.DataValue = Contact.ContactType.AuthorizedContact Then
                ' Representatives use the full designer layout, with the title box used for the
                ' relationship.
                LoadDefaults()
                lblTitle.Text = "Relationship:"
                lblFirstName.Text = "First Name:"
            ElseIf cmbType.SelectedItem.DataValue = Contact.ContactType.DisbursementContact Then
                LoadDefaults()
                lblTitle.Text = "Relationship:"
                lblFirstName.Text = "First Name:"
                txtCellPhone.Visible = False
                lblCellPhone.Visible = False
            End If
            UpdateDisplay()
        End If
    End Sub

    ''' <summary>
    ''' Records the designer height and the position of each row. It must run once, before any
    ''' relayout; otherwise the moved positions would be captured as the defaults.
    ''' </summary>
    Private Sub SaveDefaults()
        _DefaultHeight = Me.Height
        _Title.Xlbl = lblTitle.Location.X
        _Title.Ylbl = lblTitle.Location.Y
        _Title.Xtxt = txtTitle.Location.X
        _Title.Ytxt = txtTitle.Location.Y
        _FirstName.Xlbl = lblFirstName.Location.X
        _FirstName.Ylbl = lblFirstName.Location.Y
        _FirstName.Xtxt = txtFirstName.Location.X
        _FirstName.Ytxt = txtFirstName.Location.Y
        _MiddleName.Xlbl = lblMiddleName.Location.X
        _MiddleName.Ylbl = lblMiddleName.Location.Y
        _MiddleName.Xtxt = txtMiddleName.Location.X
        _MiddleName.Ytxt = txtMiddleName.Location.Y
        _LastName.Xlbl = lblLastName.Location.X
        _LastName.Ylbl = lblLastName.Location.Y
        _LastName.Xtxt = txtLastName.Location.X
        _LastName.Ytxt = txtLastName.Location.Y
        _Suffix.Xlbl = lblSuffix.Location.X
        _Suffix.Ylbl = lblSuffix.Location.Y
        _Suffix.Xtxt = txtSurname.Location.X
        _Suffix.Ytxt = txtSurname.Location.Y

        _Phone.Xlbl = lblPhone.Location.X
        _Phone.Ylbl = lblPhone.Location.Y
        _Phone.Xtxt = txtPhone.Location.X
        _Phone.Ytxt = txtPhone.Location.Y

        _Cell.Xlbl = lblCellPhone.Location.X
        _Cell.Ylbl = lblCellPhone.Location.Y
        _Cell.Xtxt = txtCellPhone.Location.X
        _Cell.Ytxt = txtCellPhone.Location.Y

        _Birthday.Xlbl = lblBirthDay.Location.X
        _Birthday.Ylbl = lblBirthDay.Location.Y
        _Birthday.Xtxt = dtBirthDay.Location.X
        _Birthday.Ytxt = dtBirthDay.Location.Y

        _Address.Xlbl = lblAddress.Location.X
        _Address.Ylbl = lblAddress.Location.Y
        _Address.Xtxt = txtHomeStreet.Location.X
        _Address.Ytxt = txtHomeStreet.Location.Y
        _City.Xlbl = lblCity.Location.X
        _City.Ylbl = lblCity.Location.Y
        _City.Xtxt = txtHomeCity.Location.X
        _City.Ytxt = txtHomeCity.Location.Y
        _State.Xlbl = lblState.Location.X
        _State.Ylbl = lblState.Location.Y
        _State.Xtxt = txtHomeState.Location.X
        _State.Ytxt = txtHomeState.Location.Y
        _Zip.Xlbl = lblZIP.Location.X
        _Zip.Ylbl = lblZIP.Location.Y
        _Zip.Xtxt = txtHomeZIP.Location.X
        _Zip.Ytxt = txtHomeZIP.Location.Y
        _Email.Xlbl = lblEmailAddress.Location.X
        _Email.Ylbl = lblEmailAddress.Location.Y
        _Email.Xtxt = txtEmailAddress.Location.X
        _Email.Ytxt = txtEmailAddress.Location.Y
    End Sub

    ''' <summary>
    ''' Restores the designer layout, the full tab order and the visibility of every field. The
    ''' reprint link appears only for an authorized contact. _Contact must be assigned, because its
    ''' type is read here.
    ''' </summary>
    Private Sub LoadDefaults()
        Me.Height = _DefaultHeight
        lblTitle.Location = New System.Drawing.Point(_Title.Xlbl, _Title.Ylbl)
        txtTitle.Location = New System.Drawing.Point(_Title.Xtxt, _Title.Ytxt)
        lblFirstName.Location = New System.Drawing.Point(_FirstName.Xlbl, _FirstName.Ylbl)
        txtFirstName.Location = New System.Drawing.Point(_FirstName.Xtxt, _FirstName.Ytxt)
        lblMiddleName.Location = New System.Drawing.Point(_MiddleName.Xlbl, _MiddleName.Ylbl)
        txtMiddleName.Location = New System.Drawing.Point(_MiddleName.Xtxt, _MiddleName.Ytxt)
        lblLastName.Location = New System.Drawing.Point(_LastName.Xlbl, _LastName.Ylbl)
        txtLastName.Location = New System.Drawing.Point(_LastName.Xtxt, _LastName.Ytxt)
        lblSuffix.Location = New System.Drawing.Point(_Suffix.Xlbl, _Suffix.Ylbl)
        txtSurname.Location = New System.Drawing.Point(_Suffix.Xtxt, _Suffix.Ytxt)

        lblPhone.Location = New System.Drawing.Point(_Phone.Xlbl, _Phone.Ylbl)
        txtPhone.Location = New System.Drawing.Point(_Phone.Xtxt, _Phone.Ytxt)

        lblCellPhone.Location = New System.Drawing.Point(_Cell.Xlbl, _Cell.Ylbl)
        txtCellPhone.Location = New System.Drawing.Point(_Cell.Xtxt, _Cell.Ytxt)

        lblBirthDay.Location = New System.Drawing.Point(_Birthday.Xlbl, _Birthday.Ylbl)
        dtBirthDay.Location = New System.Drawing.Point(_Birthday.Xtxt, _Birthday.Ytxt)

        lblAddress.Location = New System.Drawing.Point(_Address.Xlbl, _Address.Ylbl)
        txtHomeStreet.Location = New System.Drawing.Point(_Address.Xtxt, _Address.Ytxt)
        lblCity.Location = New System.Drawing.Point(_City.Xlbl, _City.Ylbl)
        txtHomeCity.Location = New System.Drawing.Point(_City.Xtxt, _City.Ylbl)
        lblState.Location = New System.Drawing.Point(_State.Xlbl, _State.Ylbl)
        txtHomeState.Location = New System.Drawing.Point(_State.Xtxt, _State.Ytxt)
        lblZIP.Location = New System.Drawing.Point(_Zip.Xlbl, _Zip.Ylbl)
        txtHomeZIP.Location = New System.Drawing.Point(_Zip.Xtxt, _Zip.Ytxt)
        lblEmailAddress.Location = New System.Drawing.Point(_Email.Xlbl, _Email.Ylbl)
        txtEmailAddress.Location = New System.Drawing.Point(_Email.Xtxt, _Email.Ytxt)
        txtTitle.TabIndex = 0
        txtFirstName.TabIndex = 1
        txtMiddleName.TabIndex = 2
        txtLastName.TabIndex = 3
        txtSurname.TabIndex = 4
        txtPhone.TabIndex = 5
        txtCellPhone.TabIndex = 6
        dtBirthDay.TabIndex = 7
        txtHomeStreet.TabIndex = 8
        txtHomeCity.TabIndex = 9
        txtHomeState.TabIndex = 10
        txtHomeZIP.TabIndex = 11
        txtEmailAddress.TabIndex = 12
        cmdSave.TabIndex = 13
        CmdClose.TabIndex = 14
        cmbType.TabStop = False

        lblTitle.Visible = True
        txtTitle.Visible = True
        lblMiddleName.Visible = True
        txtMiddleName.Visible = True
        lblLastName.Visible = True
        txtLastName.Visible = True
        lblSuffix.Visible = True
        txtSurname.Visible = True
        lblBirthDay.Visible = True
        dtBirthDay.Visible = True
        lblFirstName.Visible = True
        txtFirstName.Visible = True
        If _Contact.Type = Contact.ContactType.AuthorizedContact Then
            lnkReprintAuthForm.Visible = True
        Else
            lnkReprintAuthForm.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Packs the address fields upward and shrinks the form by the distance between the email and
    ''' phone rows. For example, a default height of 400 with the email label at 300 and the phone
    ''' label at 150 gives a height of 250. The height check also serves as a marker that this
    ''' layout is already applied, so repeated calls change nothing.
    ''' </summary>
    Private Sub SetResidentLocations()
        If Me.Height <> _DefaultHeight - (_Email.Ylbl - _Phone.Ylbl) Then
            Me.Height = _DefaultHeight - (_Email.Ylbl - _Phone.Ylbl)
            lblFirstName.Location = New System.Drawing.Point(_FirstName.Xlbl, _Title.Ylbl)
            txtFirstName.Location = New System.Drawing.Point(_FirstName.Xtxt, _Title.Ytxt)

            ' Phone and cell share one row and differ only by their saved X positions. State and
            ' ZIP share a row below in the same way.
            lblPhone.Location = New System.Drawing.Point(_Phone.Xlbl, _FirstName.Ylbl)
            txtPhone.Location = New System.Drawing.Point(_Phone.Xtxt, _FirstName.Ytxt)

            lblCellPhone.Location = New System.Drawing.Point(_Cell.Xlbl, _FirstName.Ylbl)
            txtCellPhone.Location = New System.Drawing.Point(_Cell.Xtxt, _FirstName.Ytxt)

            lblAddress.Location = New System.Drawing.Point(_Address.Xlbl, _MiddleName.Ylbl)
            txtHomeStreet.Location = New System.Drawing.Point(_Address.Xtxt, _MiddleName.Ytxt)
            lblCity.Location = New System.Drawing.Point(_City.Xlbl, _LastName.Ylbl)
            txtHomeCity.Location = New System.Drawing.Point(_City.Xtxt, _LastName.Ylbl)
            lblState.Location = New System.Drawing.Point(_State.Xlbl, _Suffix.Ylbl)
            txtHomeState.Location = New System.Drawing.Point(_State.Xtxt, _Suffix.Ytxt)
            lblZIP.Location = New System.Drawing.Point(_Zip.Xlbl, _Suffix.Ylbl)
            txtHomeZIP.Location = New System.Drawing.Point(_Zip.Xtxt, _Suffix.Ytxt)

            lblEmailAddress.Location = New System.Drawing.Point(_Email.Xlbl, _Phone.Ylbl)
            txtEmailAddress.Location = New System.Drawing.Point(_Email.Xtxt, _Phone.Ytxt)
            ' Tab order follows the new visual order from top to bottom. The hidden name fields
            ' drop out of it.
            txtFirstName.TabIndex = 0
            txtPhone.TabIndex = 1
            txtCellPhone.TabIndex = 2
            txtHomeStreet.TabIndex = 3
            txtHomeCity.TabIndex = 4
            txtHomeState.TabIndex = 5
            txtHomeZIP.TabIndex = 6
            txtEmailAddress.TabIndex = 7
            cmdSave.TabIndex = 8
            CmdClose.TabIndex = 9
            cmbType.TabStop = False

            lblTitle.Visible = False
            txtTitle.Visible = False
            lblMiddleName.Visible = False
            txtMiddleName.Visible = False
            lblLastName.Visible = False
            txtLastName.Visible = False
            lblSuffix.Visible = False
            txtSurname.Visible = False
            lblBirthDay.Visible = True
            dtBirthDay.Visible = True
            lnkReprintAuthForm.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Puts the employer name first with the supervisor below it, moves the contact fields up, and
    ''' shrinks the form by the distance between the email and birthday rows. As in
    ''' SetResidentLocations, a height already equal to the target skips the whole relayout.
    ''' </summary>
    Private Sub SetEmployerLocations()
        If Me.Height <> _DefaultHeight - (_Email.Ylbl - _Birthday.Ylbl) Then
            Me.Height = _DefaultHeight - (_Email.Ylbl - _Birthday.Ylbl)
            lblFirstName.Location = New System.Drawing.Point(_FirstName.Xlbl, _Title.Ylbl)
            txtFirstName.Location = New System.Drawing.Point(_FirstName.Xtxt, _Title.Ytxt)
            lblTitle.Location = New System.Drawing.Point(_Title.Xlbl, _FirstName.Ylbl)
            txtTitle.Location = New System.Drawing.Point(_Title.Xtxt, _FirstName.Ytxt)

            lblPhone.Location = New System.Drawing.Point(_Phone.Xlbl, _MiddleName.Ylbl)
            txtPhone.Location = New System.Drawing.Point(_Phone.Xtxt, _MiddleName.Ytxt)

            lblCellPhone.Location = New System.Drawing.Point(_Cell.Xlbl, _MiddleName.Ylbl)
            txtCellPhone.Location = New System.Drawing.Point(_Cell.Xtxt, _MiddleName.Ytxt)

            lblAddress.Location = New System.Drawing.Point(_Address.Xlbl, _LastName.Ylbl)
            txtHomeStreet.Location = New System.Drawing.Point(_Address.Xtxt, _LastName.Ytxt)
            lblCity.Location = New System.Drawing.Point(_City.Xlbl, _Suffix.Ylbl)
            txtHomeCity.Location = New System.Drawing.Point(_City.Xtxt, _Suffix.Ytxt)
            lblState.Location = New System.Drawing.Point(_State.Xlbl, _Phone.Ylbl)
            txtHomeState.Location = New System.Drawing.Point(_State.Xtxt, _Phone.Ytxt)
            lblZIP.Location = New System.Drawing.Point(_Zip.Xlbl, _Phone.Ylbl)
            txtHomeZIP.Location = New System.Drawing.Point(_Zip.Xtxt, _Phone.Ytxt)

            lblEmailAddress.Location = New System.Drawing.Point(_Email.Xlbl, _Birthday.Ylbl)
            txtEmailAddress.Location = New System.Drawing.Point(_Email.Xtxt, _Birthday.Ytxt)
            txtFirstName.TabIndex = 0
            txtTitle.TabIndex = 1
            txtPhone.TabIndex = 2
            txtCellPhone.TabIndex = 3
            txtHomeStreet.TabIndex = 4
            txtHomeCity.TabIndex = 5
            txtHomeState.TabIndex = 6
            txtHomeZIP.TabIndex = 7
            txtEmailAddress.TabIndex = 8
            cmdSave.TabIndex = 9
            CmdClose.TabIndex = 10
            cmbType.TabStop = False

            lblMiddleName.Visible = False
            txtMiddleName.Visible = False
            lblLastName.Visible = False
            txtLastName.Visible = False
            lblSuffix.Visible = False
            txtSurname.Visible = False
            lblBirthDay.Visible = False
            dtBirthDay.Visible = False
            lnkReprintAuthForm.Visible = False

            ' Starts typing in the employer name box after the switch.
            txtFirstName.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Appends one message per problem to Errors and returns False if any check fails. It checks
    ''' only visible controls, so the layout chosen for the type decides which fields are required.
    ''' </summary>
    Private Function ValidateInfo(ByRef Errors As String) As Boolean
        Dim Ret As Boolean = True
        Dim Type As Contact.ContactType = Contact.ContactType.Unspecified
        Type = cmbType.SelectedItem.DataValue

        If dtBirthDay.Visible = True Then
            ' A visible picker still showing 1900 counts as a missing birthday, because that year
            ' is the placeholder set by Load and UpdateDisplay.
            If IsDate(dtBirthDay.Value) = False OrElse CDate(dtBirthDay.Value).Year = 1900 Then
                Errors &= "Invalid Birthday" & vbNewLine
                Ret = False
            End If
        End If

        ' The message names the role the title box plays for the selected type.
        If txtTitle.Text.Trim.Length < 1 AndAlso txtTitle.Visible = True Then
            If Type = Contact.ContactType.AuthorizedContact OrElse Type = Contact.ContactType.DisbursementContact Then
                Errors &= "Missing Relationship" & vbNewLine

            ElseIf Type = Contact.ContactType.ResidentEmployer Then
                Errors &= "Missing Supervisor" & vbNewLine
            Else
                Errors &= "Missing Title" & vbNewLine
            End If

            Ret = False
        End If

        If txtFirstName.Text.Trim.Length < 1 AndAlso txtFirstName.Visible = True Then
            If Type = Contact.ContactType.ResidentEmployer Then
                Errors &= "Missing Employer's Name" & vbNewLine
            Else
                Errors &= "Missing First Name" & vbNewLine
            End If


            Ret = False
        End If

        If txtPhone.Text.Trim.Length < 1 AndAlso txtPhone.Visible = True Then
            ' Primary address entries may omit the phone number.
            If Type <> Contact.ContactType.Primary Then
                Errors &= "Missing Phone Number" & vbNewLine
                Ret = False
            End If
        End If

        If txtHomeStreet.Text.Trim.Length < 1 AndAlso txtHomeStreet.Visible = True Then
            Errors &= "Missing Street Address" & vbNewLine
            Ret = False
        End If
        If txtHomeCity.Text.Trim.Length < 1 AndAlso txtHomeCity.Visible = True Then
            Errors &= "Missing City" & vbNewLine
            Ret = False
        End If
        If txtHomeState.Text.Trim.Length < 1 AndAlso txtHomeState.Visible = True Then
            Errors &= "Missing State" & vbNewLine
            Ret = False
        End If
        If txtHomeZIP.Text.Trim.Length < 1 AndAlso txtHomeZIP.Visible = True Then
            Errors &= "Missing Zip Code" & vbNewLine
            Ret = False
        End If

        ' Representatives need at least 10 characters in the phone or cell box, and this check
        ' applies only when both boxes are shown. For example, "555-1234" (8 characters) with an
        ' empty cell fails.
        If txtCellPhone.Text.Trim.Length < 10 AndAlso txtCellPhone.Visible = True AndAlso txtPhone.Text.Trim.Length < 10 AndAlso txtPhone.Visible = True Then
            If Type = Contact.ContactType.AuthorizedContact OrElse Type = Contact.ContactType.DisbursementContact Then
                Errors &= "Missing Phone Number" & vbNewLine
                Ret = False
            End If
        End If
        Return Ret
    End Function

    ''' <summary>
    ''' Prints the authorization report again for a saved authorized representative. The link is
    ''' shown only for that type by LoadDefaults.
    ''' </summary>
    Private Sub lnkReprintAuthForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkReprintAuthForm.Click

        If _Contact Is Nothing = False Then
            If _Contact.Type = Contact.ContactType.AuthorizedContact Then
                RunAccountAuthorizationReport(ViewPrintEnum.Print, _Contact.EntityID, _Contact)
            End If
        End If
    End Sub
End Class
