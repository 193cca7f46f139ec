''' <summary>
''' Wraps one row of the typed Contacts table, exposing its columns as properties and building
''' display strings, validity checks and a field comparison from them. A contact either creates a
''' new row, fills it with defaults and adds it to a dataset's Contacts table, or wraps a row it is
''' given; every assignment here sets _row and _Baserow together so both always name the same row.
''' String setters pass each value through TruncateStringForDB with the matching column name. Saving
''' runs through the Validate and DBSave overrides, which send rows to the global Contacts table
''' adapter. Birthday for a Primary contact is read from the financial entity list rather than from
''' the row.
''' </summary>
Public Class Contact
    Inherits TableBase
    ''' <summary>
    ''' Typed view of the same row held in _Baserow; the column properties read and write through
    ''' this field, so it must be set before any of them is used.
    ''' </summary>
    Protected _row As clDatabase.dsContacts.ContactsRow

    ''' <summary>
    ''' The contact's row; setting it points the contact at another row of the table, as the one a
    ''' list added.
    ''' </summary>
    Public Shadows Property DataRow() As DataRow
        Get
            Return _Baserow
        End Get
        Set(ByVal Value As DataRow)
            ' CType throws InvalidCastException for a row that is not a ContactsRow, and it runs
            ' before _Baserow is touched, so a failed set leaves both fields on the old row.
            _row = CType(Value, clDatabase.dsContacts.ContactsRow)
            _Baserow = _row
        End Set
    End Property
    ''' <summary>
    ''' The New here is replaced by Nothing in every constructor, so after construction this field
    ''' is Nothing and Birthday takes its lookup path for Primary contacts.
    ''' </summary>
    Private _Entity As New FinancialEntity
#Region "Constructors"
    Public Sub New()
        MyBase.New()
        NewPrep()
        ' The row's table lives in this private dataset, so only this contact holds the dataset
        ' that the new row was added to.
        Dim ds As New clDatabase.dsContacts
        _Entity = Nothing 'Set to null to avoid pulling the default entity from database
        'Creates a blank entity for a new entity, clients, etc.  
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' The row is used as given: no defaults are written and it is not added to any table, so its
    ''' current values and row state are what the properties and DBSave see.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsContacts.ContactsRow)
        MyBase.New()
        NewPrep()
        _row = row
        _Entity = Nothing 'Set to null to avoid pulling the default entity from database
        _Baserow = _row
        NewPost()
    End Sub
    ''' <summary>
    ''' The new row goes into the caller's dataset, so the caller can keep, list or save it together
    ''' with the other rows of that table.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsContacts)
        MyBase.New
        _Entity = Nothing 'Set to null to avoid pulling the default entity from database
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Creates the row, writes defaults to each column set below, then adds it to ds.Contacts;
    ''' typed row getters throw on DBNull columns, so these defaults let the properties be read on a
    ''' new contact straight away.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsContacts)
        _row = ds.Contacts.NewContactsRow
        _Baserow = _row

        'ContactID
        _row.EntityID = 0
        _row.Title = ""
        _row.FirstName = ""
        _row.MiddleName = ""
        _row.LastName = ""   
        _row.SurName = ""
        _row.HomePhone = ""
        _row.BusinessPhone = ""
        _row.BusinessFax = ""
        _row.CarPhone = ""
        _row.MobilePhone = ""
        _row.Pager = ""
        _row.Radio = ""
        _row.OtherPhone = ""
        _row.BusinessStreet = ""
        _row.BusinessCity = ""
        _row.BusinessState = ""
        _row.BusinessZIP = ""
        _row.HomeStreet = "" 
        _row.HomeCity = ""
        _row.HomeState = ""
        _row.HomeZIP = ""
        _row.ShipStreet = ""
        _row.ShipCity = ""
        _row.ShipState = ""
        _row.ShipZIP = ""
        _row.Email = ""
        _row.WebSite = ""
        _row.IMAddress = ""
        _row.Type = ContactType.Unspecified
        _row.IsActive = True
        _row.SupervisorName = ""
        _row.Income = 0
        ' The getter of Birthday may still return the linked entity's date instead of this value
        ' when Type is Primary.
        _row.DateOfBirth = #1/1/1900#

        ' Each new row gets its own fresh GUID string, so two contacts created in a row never
        ' share a GUIDRef.
        _row.GUIDRef = Guid.NewGuid.ToString

        ' Added only after every default is written, so the row enters the table in the Added
        ' state with complete values.
        ds.Contacts.AddContactsRow(_row)

        _Entity = Nothing

    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property ContactID() As Long
        Get
            Return _row.ContactID
        End Get
    End Property
    ''' <summary>
    ''' The column is an Integer while the property is Long; the getter widens and the setter
    ''' narrows.
    ''' </summary>
    Public Property EntityID() As Long
        Get
            Return _row.EntityID
        End Get
        Set(ByVal value As Long)
            If value >= 0 Then
                ' Negative values are refused by the Else branch; a value above Integer.MaxValue
                ' makes this conversion raise OverflowException under VB's default overflow
                ' checking.
                _row.EntityID = CType(value, Integer)
            Else
                Throw New ArgumentException("EntityID cannot be negative.")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Joins the name parts that are non-empty, each followed by a space, then trims; e.g. Title
    ''' "Dr", FirstName "Ann", LastName "Lee" gives "Dr Ann Lee" for a Primary contact but "Ann Lee"
    ''' for an AuthorizedContact, ResidentEmployer or DisbursementContact, whose Title is left out.
    ''' All parts empty gives "".
    ''' </summary>
    Public ReadOnly Property DisplayName() As String
        Get 
            Dim sx As String = ""
            If Title.Length > 0 andalso Type <> ContactType.AuthorizedContact AndAlso Type <> ContactType.ResidentEmployer AndAlso Type <> ContactType.DisbursementContact Then sx = Title & " "
            If FirstName.Length > 0 Then sx = sx & FirstName & " "
            If MiddleName.Length > 0 Then sx = sx & MiddleName & " "
            If LastName.Length > 0 Then sx = sx & LastName & " "
            If SurName.Length > 0 Then sx = sx & SurName

            Return sx.Trim
        End Get
    End Property
    Public Property Title() As String 'Instructor/Manager, Mr/Ms/Dr, 
        Get
            Return _row.Title
        End Get
        Set(ByVal value As String)
            _row.Title = TruncateStringForDB(_row, "Title", value)
        End Set
    End Property
    Public Property FirstName() As String
        Get
            Return _row.FirstName
        End Get
        Set(ByVal value As String)
            _row.FirstName = TruncateStringForDB(_row, "FirstName", value)
        End Set
    End Property
    Public Property MiddleName() As String
        Get
            Return _row.MiddleName
        End Get
        Set(ByVal value As String)
            _row.MiddleName = truncateStringForDB(_row, "MiddleName", value)
        End Set
    End Property
    Public ReadOnly property MiddleInitial() As String
        Get
            ' Trims before testing and taking the first character, so " j " gives "j" and a middle
            ' name of only spaces gives an empty string instead of a space.
            If _row.MiddleName.Trim.Length > 0 Then
                Return _row.MiddleName.Trim.Substring(0,1)
            Else 
                Return string.Empty
            End If
        End Get 
    End Property
    Public Property LastName() As String
        Get
            Return _row.LastName
        End Get
        Set(ByVal value As String)
            _row.LastName = TruncateStringForDB(_row, "LastName", value)
        End Set
    End Property
    Public Property SurName() As String
        Get
            Return _row.SurName
        End Get
        Set(ByVal value As String)
            _row.SurName = TruncateStringForDB(_row, "SurName", value)
        End Set
    End Property
    Public Property HomePhone() As String
        Get
            Return _row.HomePhone
        End Get
        Set(ByVal value As String)
            _row.HomePhone = TruncateStringForDB(_row, "HomePhone", value)
        End Set
    End Property
    Public ReadOnly Property HomePhoneScrubbed() As String
        Get
            ' Removes every NUL character from the stored home phone; the stored value itself is
            ' left unchanged.
            Return _row.HomePhone.Replace(ChrW(0),"")
        End Get
    End Property
    Public Property BusinessPhone() As String
        Get
            Return _row.BusinessPhone
        End Get
        Set(ByVal value As String)
            _row.BusinessPhone = TruncateStringForDB(_row, "BusinessPhone", value)
        End Set
    End Property
    Public Property BusinessFax() As String
        Get
            Return _row.BusinessFax
        End Get
        Set(ByVal value As String)
            _row.BusinessFax = TruncateStringForDB(_row, "BusinessFax", value)
        End Set
    End Property
    Public Property CarPhone() As String
        Get
            Return _row.CarPhone
        End Get
        Set(ByVal value As String)
            _row.CarPhone = TruncateStringForDB(_row, "CarPhone", value)
        End Set
    End Property
    Public Property MobilePhone() As String
        Get
            Return _row.MobilePhone
        End Get
        Set(ByVal value As String)
            _row.MobilePhone = TruncateStringForDB(_row, "MobilePhone", value)
        End Set
    End Property
    Public Property Pager() As String
        Get
            Return _row.Pager
        End Get
        Set(ByVal value As String)
            _row.Pager = TruncateStringForDB(_row, "Pager", value)
        End Set
    End Property
    Public Property Radio() As String
        Get
            Return _row.Radio
        End Get
        Set(ByVal value As String)
            _row.Radio = TruncateStringForDB(_row, "Radio", value)
        End Set
    End Property
    Public Property OtherPhone() As String
        Get
            Return _row.OtherPhone
        End Get
        Set(ByVal value As String)
            _row.OtherPhone = TruncateStringForDB(_row, "OtherPhone", value)
        End Set
    End Property
    ''' <summary>
    ''' Puts ", " after street and city and two spaces after state; "1 Main St", "Springfield",
    ''' "IL", "62701" gives "1 Main St, Springfield, IL  62701". Parts that are empty are skipped,
    ''' and the result is not trimmed, so a missing ZIP leaves the previous separator at the end.
    ''' </summary>
    Public ReadOnly Property DisplayOneLineBusAddr() As String
        Get
            Dim sx As String = ""
            If BusinessStreet.Length > 0 Then sx = sx & BusinessStreet & ", "
            If BusinessCity.Length > 0 Then sx = sx & BusinessCity & ", "
            If BusinessState.Length > 0 Then sx = sx & BusinessState & "  "
            If BusinessZIP.Length > 0 Then sx = sx & BusinessZIP

            Return sx
        End Get
    End Property
    ''' <summary>
    ''' Same layout and rules as the business version, using the home columns.
    ''' </summary>
    Public ReadOnly Property DisplayOneLineHomeAddr() As String
        Get
            Dim sx As String = ""
            If HomeStreet.Length > 0 Then sx = sx & HomeStreet & ", "
            If HomeCity.Length > 0 Then sx = sx & HomeCity & ", "
            If HomeState.Length > 0 Then sx = sx & HomeState & "  "
            If HomeZIP.Length > 0 Then sx = sx & HomeZIP

            Return sx
        End Get
    End Property
    ''' <summary>
    ''' Street sits on its own line, then city, state and ZIP share a line; each optional line is
    ''' prefixed with CRLF rather than ended by one, so the text never ends with a line break.
    ''' </summary>
    Public Function DisplayMultiLineBusAddr(ByVal IncludePhone As Boolean, ByVal IncludeFax As Boolean, ByVal IncludeEmail As Boolean) As String
        Dim sx As String = ""
        If BusinessStreet.Length > 0 Then sx = sx & BusinessStreet & Chr(13) & Chr(10)
        If BusinessCity.Length > 0 Then sx = sx & BusinessCity & ", "
        If BusinessState.Length > 0 Then sx = sx & BusinessState & "  "
        If BusinessZIP.Length > 0 Then sx = sx & BusinessZIP
        ' Both conditions of the nested If must hold: the flag asks for the line and the column
        ' must be non-empty, otherwise nothing is added.
        If IncludePhone Then If BusinessPhone.Length > 0 Then sx = sx & Chr(13) & Chr(10) & "Phone:  " & BusinessPhone
        If IncludeFax Then If BusinessFax.Length > 0 Then sx = sx & Chr(13) & Chr(10) & "Fax:  " & BusinessFax
        If IncludeEmail Then If Email.Length > 0 Then sx = sx & Chr(13) & Chr(10) & "Email:  " & Email

        Return sx
    End Function
    ''' <summary>
    ''' Same layout as the business version but offers no fax line and uses HomePhone.
    ''' </summary>
    Public Function DisplayMultiLineHomeAddr(ByVal IncludePhone As Boolean, ByVal IncludeEmail As Boolean) As String
        Dim sx As String = ""
        If HomeStreet.Length > 0 Then sx = sx & HomeStreet & Chr(13) & Chr(10)
        If HomeCity.Length > 0 Then sx = sx & HomeCity & ", "
        If HomeState.Length > 0 Then sx = sx & HomeState & "  "
        If HomeZIP.Length > 0 Then sx = sx & HomeZIP
        If IncludePhone Then If HomePhone.Length > 0 Then sx = sx & Chr(13) & Chr(10) & "Phone:  " & HomePhone
        If IncludeEmail Then If Email.Length > 0 Then sx = sx & Chr(13) & Chr(10) & "Email:  " & Email

        Return sx
    End Function
    Public Property BusinessStreet() As String
        Get
            Return _row.BusinessStreet
        End Get
        Set(ByVal value As String)
            _row.BusinessStreet = TruncateStringForDB(_row, "BusinessStreet", value)
        End Set
    End Property
    Public Property BusinessCity() As String
        Get
            Return _row.BusinessCity
        End Get
        Set(ByVal value As String)
            _row.BusinessCity = TruncateStringForDB(_row, "BusinessCity", value)
        End Set
    End Property
    Public Property BusinessState() As String
        Get
            Return _row.BusinessState
        End Get
        Set(ByVal value As String)
            _row.BusinessState = TruncateStringForDB(_row, "BusinessState", value)
        End Set
    End Property
    Public Property BusinessZIP() As String
        Get
            Return _row.BusinessZIP
        End Get
        Set(ByVal value As String)
            _row.BusinessZIP = TruncateStringForDB(_row, "BusinessZIP", value)
        End Set
    End Property
    Public Property HomeStreet() As String
        Get
            Return _row.HomeStreet
        End Get
        Set(value As String)
            _row.HomeStreet = TruncateStringForDB(_row, "HomeStreet", value)
        End Set
    End Property
    Public Property HomeCity() As String
        Get
            Return _row.HomeCity
        End Get
        Set(value As String)
            _row.HomeCity = TruncateStringForDB(_row, "HomeCity", value)
        End Set
    End Property
    Public Property HomeState() As String
        Get
            Return _row.HomeState
        End Get
        Set(ByVal value As String)
            _row.HomeState = TruncateStringForDB(_row, "HomeState", value)
        End Set
    End Property
    Public Property HomeZIP() As String
        Get
            Return _row.HomeZIP
        End Get
        Set(ByVal value As String)
            _row.HomeZIP = TruncateStringForDB(_row, "HomeZIP", value)
        End Set
    End Property
    Public Property ShippingStreet() As String
        Get
            Return _row.ShipStreet
        End Get
        Set(ByVal value As String)
            _row.ShipStreet = TruncateStringForDB(_row, "ShipStreet", value)
        End Set
    End Property
    Public Property ShippingCity() As String
        Get
            Return _row.ShipCity
        End Get
        Set(ByVal value As String)
            _row.ShipCity = TruncateStringForDB(_row, "ShipCity", value)
        End Set
    End Property
    Public Property ShippingState() As String
        Get
            Return _row.ShipState
        End Get
        Set(ByVal value As String)
            _row.ShipState = TruncateStringForDB(_row, "ShipState", value)
        End Set
    End Property
    Public Property ShippingZIP() As String
        Get
            Return _row.ShipZIP
        End Get
        Set(ByVal value As String)
            _row.ShipZIP = truncateStringForDB(_row, "ShipZIP", value)
        End Set
    End Property
    Public Property Email() As String
        Get
            Return _row.Email
        End Get
        Set(ByVal value As String)
            _row.Email = truncateStringForDB(_row, "Email", value)
        End Set
    End Property
    Public Property Website() As String
        Get
            Return _row.WebSite
        End Get
        Set(ByVal value As String)
            _row.WebSite = truncateStringForDB(_row, "WebSite", value)
        End Set
    End Property
    Public Property IMAddress() As String
        Get
            Return _row.IMAddress
        End Get
        Set(ByVal value As String)
            _row.IMAddress = truncateStringForDB(_row, "IMAddress", value)
        End Set
    End Property
    ''' <summary>
    ''' The column holds the enum's underlying number, so the getter converts it back with CType; a
    ''' stored number outside the enum still converts and matches none of the named members.
    ''' </summary>
    Public Property Type() As ContactType
        Get
            Return CType(_row.Type, ContactType)
        End Get
        Set(value As ContactType)
            _row.Type = value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return _Row.IsActive
        End Get
        Set(value As Boolean)
            _Row.IsActive = value
        End Set
    End Property

    ''' <summary>
    ''' Values run Unspecified = 0 to VisitorContact = 7; the explicit 3 and 4 agree with the
    ''' implicit numbering, and since rows store these numbers, renumbering members would change the
    ''' meaning of saved contacts.
    ''' </summary>
    Public Enum ContactType
        Unspecified
        Primary
        ClerkOfCourts
        Alternate = 3
        ResidentEmployer = 4
        AuthorizedContact
        DisbursementContact
        VisitorContact
    End Enum

    ''' <summary>
    ''' This enumeration can be used to show the relationship between a contact and a client, i.e. parent, sibling, etc.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum RelationshipEnum
        Self
        Parent
        Spouse
        Sibling
    End Enum
    ''' <summary>
    ''' Unlike most setters, passes False as a fourth argument to TruncateStringForDB.
    ''' </summary>
    Public Property SupervisorName() As String
        Get
            Return _row.SupervisorName
        End Get
        Set(ByVal value As String)
            _row.SupervisorName = truncateStringForDB(_row, "SupervisorName", value,False)
        End Set
    End Property
    Public Property Income() As Integer
        Get
            Return _row.Income
        End Get
        Set(value As Integer)
            _row.Income = value
        End Set
    End Property
    Public Property Birthday() As Date
        Get
            Dim dx As DateTime = _row.DateOfBirth
            ' Both operands of And are evaluated; when _Entity is Nothing and the contact is
            ' Primary, each read of Birthday queries the financial entity list by EntityID.
            If _Entity is Nothing And Type = ContactType.Primary Then 
                Dim entitylist As New FinancialEntityList
                entitylist.DBFind(True,FinancialEntityList.DBFindEnum.EntityID, EntityID)
                ' Only the first match is used; with no match the row's DateOfBirth is returned,
                ' e.g. a new Primary contact whose EntityID is 0 and matches nothing gets
                ' 1/1/1900.
                If entitylist.count > 0 Then dx = entitylist.item(0).Birthday
            End If

            Return dx
        End Get
        Set(value As Date)
            _row.DateOfBirth = value
        End Set
    End Property
    Public Property GUIDRef() As String
        Get
            Return _row.GUIDRef
        End Get
        Set(ByVal value As String)
            _row.GUIDRef = TruncateStringForDB(_row, "GUIDRef", value, False)
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Text of only spaces counts as filled, and VB's = treats a Nothing string as equal to "", so
    ''' a null column counts as missing; the street is not looked at, so a blank street with city,
    ''' state and ZIP still returns True.
    ''' </summary>
    Public Function IsHomeAddressValid() As Boolean
        'Checks only the three FIPS fields, City, State and Zip.
        Dim bx As Boolean = False
        If Not (_row.HomeCity = "" Or _row.HomeState = "" Or _row.HomeZIP = "") Then
            bx = True
        End If

        Return bx
    End Function
    ''' <summary>
    ''' Same rule as the home check, applied to the business city, state and ZIP.
    ''' </summary>
    Public Function IsBusinessAddressValid() As Boolean
        'Checks only the three FIPS fields, City, State and Zip.
        Dim bx As Boolean = False
        If Not (_row.BusinessCity = String.Empty Or _row.BusinessState = String.Empty Or _row.BusinessZIP = String.Empty) Then
            bx = True
        End If

        Return bx
    End Function
#Region "Database Functions"

    Protected Overrides Sub Validate()
        ' Only negative values are rejected, so an EntityID of 0, the default from NewData,
        ' passes.
        If _row.EntityID < 0 Then
            Throw New ArgumentException("EntityID must be greater than zero.")
        End If
    End Sub
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        If Not (IsNew) Then
            ' For a row already in the database, any change to EntityID aborts the save with an
            ' exception before Update runs, so none of the rows passed in are written.
            If IsFieldModified("EntityID") Then Throw New Exception("Contact EntityID has been altered")
        End If
        ' All rows passed in go to the Contacts table adapter in one Update call.
        Globals.GlobalSettings.Database.TableAdapters.Contacts.Update(rows)
    End Sub

#End Region

    Public Function DisplayHomeAddress() As String
        ' Unlike the other address helpers it skips no part, so empty fields leave bare
        ' separators; all four empty gives CRLF followed by two spaces.
        Return Me.HomeStreet & Chr(13) & Chr(10) & Me.HomeCity & " " & Me.HomeState & " " & Me.HomeZIP
    End Function

    ''' <summary>
    ''' Builds lines in a fixed order: name, street, city line, phone, fax; each part is tested
    ''' after Trim. The name line appears if either first or last name is non-blank and joins them
    ''' with one space untrimmed, so a lone LastName "Lee" yields " Lee". The city line is added
    ''' whenever the city is filled, even if state or ZIP is empty. Phone ends with CRLF but fax
    ''' does not, so the text ends with a line break when there is no fax.
    ''' </summary>
    Public Function GetContactInfo(ByVal IncludeName As Boolean) As String
        Dim sx As New Text.StringBuilder
        If IncludeName Then
            If Me.FirstName.Trim.Length > 0 Or Me.LastName.Trim.Length > 0 Then sx.Append(Me.FirstName & " " & Me.LastName & Chr(13) & Chr(10))
        End If
        If Me.BusinessStreet.Trim.Length > 0 Then sx.Append(Me.BusinessStreet & Chr(13) & Chr(10))
        If Me.BusinessCity.Trim.Length > 0 Then sx.Append(Me.BusinessCity & ", " & Me.BusinessState & "  " & Me.BusinessZIP & Chr(13) & Chr(10))
        If Me.BusinessPhone.Trim.Length > 0 Then sx.Append("Phone: " & Me.BusinessPhone & Chr(13) & Chr(10))
        If Me.BusinessFax.Trim.Length > 0 Then sx.Append("Fax: " & Me.BusinessFax)

        Return sx.ToString
    End Function
    ''' <summary>
    ''' Returns True when any supplied field differs from the matching home or name column after
    ''' trimming both sides; a Nothing argument skips that field, so passing only Zip compares just
    ''' the ZIP. Suffix is compared with SurName. Every field is checked and each mismatch is
    ''' written to the debug output, not only the first one. The result is the Boolean flag returned
    ''' as Object.
    ''' </summary>
    Public Function CompareInformationFields(ByVal StreetAddress As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Phone As String, ByVal Firstname As String, ByVal MiddleName As String, ByVal Lastname As String, ByVal Suffix As String) As Object
        Dim updatecheck As Boolean = False
        Try
            If StreetAddress  IsNot Nothing Then
                If StreetAddress.Trim <> Me.HomeStreet.Trim Then
                    updatecheck = True
                    System.Diagnostics.Debug.WriteLine("Contact was not equivalent due to the 'Street Address' field:  " & StreetAddress.Trim & " is not equal to " & Me.HomeStreet.Trim & ".")
                End If
            End If

            If City IsNot Nothing Then
                If City.Trim <> Me.HomeCity.Trim Then
                    updatecheck = True
                    System.Diagnostics.Debug.WriteLine("Contact was not equivalent due to the 'City' field:  " & City.Trim & " is not equal to " & Me.HomeCity.Trim & ".")
                End If
            End If

            If State IsNot Nothing Then
                If State.Trim <> Me.HomeState.Trim Then
                    updatecheck = True
                    System.Diagnostics.Debug.WriteLine("Contact was not equivalent due to the 'State' field:  " & State.Trim & " is not equal to " & Me.HomeState.Trim & ".")
                End If
            End If

            If Zip IsNot Nothing Then
                If Zip.Trim <> Me.HomeZIP.Trim Then
                    updatecheck = True
                    System.Diagnostics.Debug.WriteLine("Contact was not equivalent due to the 'ZIP' field:  " & Zip.Trim & " is not equal to " & Me.HomeZIP.Trim & ".")
                End If
            End If

            If Phone IsNot Nothing Then
                If Phone.Trim <> Me.HomePhone.Trim Then
                    updatecheck = True
                    System.Diagnostics.Debug.WriteLine("Contact was not equivalent due to the 'Phone' field:  " & Phone.Trim & " is not equal to " & Me.HomePhone.Trim & ".")
                End If
            End If

            If Firstname IsNot Nothing Then
                If Firstname.Trim <> Me.FirstName.Trim Then
                    updatecheck = True
                    System.Diagnostics.Debug.WriteLine("Contact was not equivalent due to the 'First Name' field:  " & Firstname.Trim & " is not equal to " & Me.FirstName.Trim & ".")
                End If
            End If

            If MiddleName IsNot Nothing Then
                If MiddleName.Trim <> Me.MiddleName.Trim Then
                    updatecheck = True
                    System.Diagnostics.Debug.WriteLine("Contact was not equivalent due to the 'Middle Name' field:  " & MiddleName.Trim & " is not equal to " & Me.MiddleName.Trim & ".")
                End If
            End If

            If Lastname IsNot Nothing Then
                If Lastname.Trim <> Me.LastName.Trim Then
                    updatecheck = True
                    System.Diagnostics.Debug.WriteLine("Contact was not equivalent due to the 'Last Name' field:  " & Lastname.Trim & " is not equal to " & Me.LastName.Trim & ".")
                End If
            End If

            If Suffix IsNot Nothing Then
                If Suffix.Trim <> Me.SurName.Trim Then
                    updatecheck = True
                    System.Diagnostics.Debug.WriteLine("Contact was not equivalent due to the 'Suffix' field:  " & Suffix.Trim & " is not equal to " & Me.SurName.Trim & ".")
                End If
            End If
        Catch ex As Exception
            ' Any exception while comparing, such as a column read failing, is treated as a
            ' difference, so the caller is told to update rather than left with a false match.
            updatecheck = True
            System.Diagnostics.Debug.WriteLine("Contact comparison failed due to error: " & ex.Message & vbNewLine & vbNewLine & "Setting flag to update contact.")
        End Try

        Return updatecheck
    End Function
End Class
