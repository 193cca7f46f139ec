' Shows one contact's fields in a two-column dialog built in code. On Save it copies every field
' back, marks the contact active and writes it. The caller sets Contact and IsNewEntity before
' showing the form. Load fills the type list and then the fields. Save demotes the entity's other
' Primary contacts before the contact itself is inserted or updated.
Imports libLockdown

''' <summary>
''' Edits one contact of an entity in full: name, type, home and business address, phones and
''' e-mail. Saving works as in frmBondContactEdit: a new Primary demotes the entity's other Primary
''' contacts, and for a new entity nothing is written to the database yet.
''' </summary>
Public Class frmContactEdit
    Inherits System.Windows.Forms.Form

    Private _Contact As Contact
    ''' <summary>
    ''' When True, Save changes the contact objects in memory and skips the DBNew and the demotions'
    ''' DBUpdate.
    ''' </summary>
    Private _IsNewEntity As Boolean

    Private WithEvents cmdSave As New Button
    Private WithEvents cmdClose As New Button
    Private cmbType As New ComboBox
    Private txtTitle As New TextBox, txtFirstName As New TextBox, txtMiddleName As New TextBox, txtLastName As New TextBox, txtSurname As New TextBox
    Private txtHomeStreet As New TextBox, txtHomeCity As New TextBox, txtHomeState As New TextBox, txtHomeZIP As New TextBox
    Private txtBusinessStreet As New TextBox, txtBusinessCity As New TextBox, txtBusinessState As New TextBox, txtBusinessZIP As New TextBox
    Private txtHomePhone As New TextBox, txtBusinessPhone As New TextBox, txtMobilePhone As New TextBox, txtEmail As New TextBox

    Public Property IsNewEntity() As Boolean
        Get
            Return _IsNewEntity
        End Get
        Set(ByVal Value As Boolean)
            _IsNewEntity = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before Save is pressed, since Save reads and writes it directly.
    ''' </summary>
    Public Property Contact() As Contact
        Get
            Return _Contact
        End Get
        Set(ByVal Value As Contact)
            _Contact = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Text = "Contact"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(560, 330)
        Dim y As Integer = 10
        AddRow("Type", cmbType, 10, y) : AddRow("Title", txtTitle, 290, y) : y += 28
        AddRow("First Name", txtFirstName, 10, y) : AddRow("Middle Name", txtMiddleName, 290, y) : y += 28
        AddRow("Last Name", txtLastName, 10, y) : AddRow("Suffix", txtSurname, 290, y) : y += 28
        AddRow("Home Street", txtHomeStreet, 10, y) : AddRow("Business Street", txtBusinessStreet, 290, y) : y += 28
        AddRow("Home City", txtHomeCity, 10, y) : AddRow("Business City", txtBusinessCity, 290, y) : y += 28
        AddRow("Home State", txtHomeState, 10, y) : AddRow("Business State", txtBusinessState, 290, y) : y += 28
        AddRow("Home ZIP", txtHomeZIP, 10, y) : AddRow("Business ZIP", txtBusinessZIP, 290, y) : y += 28
        AddRow("Home Phone", txtHomePhone, 10, y) : AddRow("Business Phone", txtBusinessPhone, 290, y) : y += 28
        AddRow("Mobile Phone", txtMobilePhone, 10, y) : AddRow("E-mail", txtEmail, 290, y) : y += 36
        cmbType.DropDownStyle = ComboBoxStyle.DropDownList
        cmdSave.Text = "Save" : cmdSave.SetBounds(370, y, 80, 26)
        cmdClose.Text = "Close" : cmdClose.SetBounds(460, y, 80, 26)
        Me.Controls.Add(cmdSave)
        Me.Controls.Add(cmdClose)
        Me.AcceptButton = cmdSave
        Me.CancelButton = cmdClose
    End Sub

    ''' <summary>
    ''' Places a 95-wide label at x and its 160-wide editor at x+100. With columns at 10 and 290,
    ''' the editors span 110–270 and 390–550, inside the 560-wide client area.
    ''' </summary>
    Private Sub AddRow(ByVal Caption As String, ByVal Editor As Control, ByVal x As Integer, ByVal y As Integer)
        Dim lbl As New Label
        lbl.Text = Caption
        lbl.SetBounds(x, y + 3, 95, 20)
        Editor.SetBounds(x + 100, y, 160, 22)
        Me.Controls.Add(lbl)
        Me.Controls.Add(Editor)
    End Sub

    ''' <summary>The contact types as ContactType names them; DataSource items keep their value.</summary>
    Private Sub LoadTypeCombo()
        cmbType.Items.Clear()
        ' The items are the enum values themselves, so UpdateDisplay can select _Contact.Type
        ' directly and Save can cast SelectedItem back.
        For Each t As Contact.ContactType In [Enum].GetValues(GetType(Contact.ContactType))
            cmbType.Items.Add(t)
        Next
    End Sub

    Private Sub frmContactEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo is filled before UpdateDisplay so that selecting the contact's type finds a
        ' matching item.
        LoadTypeCombo()
        UpdateDisplay()
    End Sub

    Private Sub UpdateDisplay()
        ' With no contact set, the fields stay empty.
        If _Contact Is Nothing Then Exit Sub
        cmbType.SelectedItem = _Contact.Type
        txtTitle.Text = _Contact.Title
        txtFirstName.Text = _Contact.FirstName
        txtMiddleName.Text = _Contact.MiddleName
        txtLastName.Text = _Contact.LastName
        txtSurname.Text = _Contact.SurName
        txtHomeStreet.Text = _Contact.HomeStreet
        txtHomeCity.Text = _Contact.HomeCity
        txtHomeState.Text = _Contact.HomeState
        txtHomeZIP.Text = _Contact.HomeZIP
        txtBusinessStreet.Text = _Contact.BusinessStreet
        txtBusinessCity.Text = _Contact.BusinessCity
        txtBusinessState.Text = _Contact.BusinessState
        txtBusinessZIP.Text = _Contact.BusinessZIP
        txtHomePhone.Text = _Contact.HomePhone
        txtBusinessPhone.Text = _Contact.BusinessPhone
        txtMobilePhone.Text = _Contact.MobilePhone
        txtEmail.Text = _Contact.Email
        If _Contact.DisplayName.Trim.Length > 0 Then
            Me.Text = _Contact.DisplayName & "-Contact"
        Else
            Me.Text = "Contact"
        End If
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' The type is overwritten only when something is selected, so an empty selection keeps the
        ' contact's existing type.
        If cmbType.SelectedIndex >= 0 Then _Contact.Type = CType(cmbType.SelectedItem, Contact.ContactType)
        _Contact.Title = txtTitle.Text
        _Contact.FirstName = txtFirstName.Text
        _Contact.MiddleName = txtMiddleName.Text
        _Contact.LastName = txtLastName.Text
        _Contact.SurName = txtSurname.Text
        _Contact.HomeStreet = txtHomeStreet.Text
        _Contact.HomeCity = txtHomeCity.Text
        _Contact.HomeState = txtHomeState.Text
        _Contact.HomeZIP = txtHomeZIP.Text
        _Contact.BusinessStreet = txtBusinessStreet.Text
        _Contact.BusinessCity = txtBusinessCity.Text
        _Contact.BusinessState = txtBusinessState.Text
        _Contact.BusinessZIP = txtBusinessZIP.Text
        _Contact.HomePhone = txtHomePhone.Text
        _Contact.BusinessPhone = txtBusinessPhone.Text
        _Contact.MobilePhone = txtMobilePhone.Text
        _Contact.Email = txtEmail.Text
        ' Saving always reactivates the contact.
        _Contact.IsActive = True

        If _Contact.Type = Contact.ContactType.Primary Then
            Dim cs As New ContactList
            ' Finds the entity's contacts of type Primary. The saved contact is skipped by
            ' ContactID, so only the others become Unspecified.
            cs.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _Contact.EntityID, Contact.ContactType.Primary)
            For Each c As Contact In cs
                If c.ContactID <> _Contact.ContactID Then
                    ' The demotion is made in memory even for a new entity. It reaches the
                    ' database only when the entity already exists.
                    c.Type = Contact.ContactType.Unspecified
                    If Not IsNewEntity Then c.DBUpdate()
                End If
            Next
        End If

        If _Contact.IsNew Then
            ' An existing contact is still updated even when IsNewEntity is True. Only the insert
            ' of a new contact waits for the entity.
            If Not _IsNewEntity Then _Contact.DBNew()
        Else
            _Contact.DBUpdate()
        End If

        Me.Close()
    End Sub
End Class
