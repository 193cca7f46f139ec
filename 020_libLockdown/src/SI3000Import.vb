''' <summary>
''' Imports one resident from a tagged text file with one tag per line, such as
''' &lt;T2_LID&gt;value&lt;/T2_LID&gt;. ProcessImportLine runs for each line and stores the value of
''' each recognized tag in a field, so a later line with the same tag overwrites an earlier one, and
''' unrecognized lines are ignored. AfterImport then finds the resident by the collected ID or
''' creates one. It copies names, gender and Social Security number onto that resident, then opens,
''' updates or reopens it. When an address was read, it also writes that address to the resident's
''' primary contact.
''' </summary>
Public Class SI3000Import
    Inherits TFFileFromString

#Region "Members"
    ''' <summary>
    ''' Opening tags are matched at the start of each trimmed line, and a line counts only for the
    ''' first key it starts with.
    ''' </summary>
    Private Const SSNKey As String = "<T2_SOC>"
    Private Const GenderKey As String = "<T2_SEX>"
    Private Const RaceKey As String = "<T2_Rac>"
    Private Const IDKey As String = "<T2_LID>"
    Private Const EmployerKey As String = "<T2_WEM_WEN>"
    Private Const FNameKey As String = "<T2_WNM_WNF>"
    Private Const LNameKey As String = "<T2_WNM_WNL>"
    Private Const MNameKey As String = "<T2_WNM_WNM>"
    Private Const AddressKey As String = "<T2_WRA_WR1>"
    Private Const CityKey As String = "<T2_WRA_WRC>"
    Private Const StateKey As String = "<T2_WRA_WRT>"
    Private Const ZIPKey As String = "<T2_WRA_WRZ>"

#Region "Fields"
    ''' <summary>
    ''' Each field holds the text between its tag and the last "&lt;" on the latest matching line.
    ''' It stays empty until such a line is read.
    ''' </summary>
    Private _SSN As String = "" 'social security number
    Private _Gender As String = "" 'M or F
    Private _Race As String = ""
    Private _ID As String = "" 'resident id
    Private _Employer As String = ""
    Private _FirstName As String = "" 'first name
    Private _MiddleName As String = "" 'middle name
    Private _LastName As String = "" 'last name
    Private _Address As String = "" 'street address
    Private _City As String = "" 'city
    Private _State As String = "" 'state
    Private _ZIP As String = "" 'zip
#End Region

    Private _Keys As New System.Collections.ArrayList
#End Region

#Region "Methods"
    Public Sub New()
        MyBase.New()
    End Sub
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        ' Trimming removes indentation, so StartsWith sees the tag at position 0.
        Line = Line.Trim
        ' A line holding only "<T2_SEX>" becomes "<T2_SEX><", which yields an empty value. A line
        ' with no "<" at all gets nothing appended and matches no tag.
        If Line.LastIndexOf("<"c) = 0 Then Line &= "<"
        If Line.StartsWith(SSNKey) Then
            ' The value lies between the opening tag and the last "<". For example,
            ' "<T2_SEX>F</T2_SEX>" gives F. With no closing tag, the value runs to the end of
            ' the line.
            _SSN = Line.Substring(SSNKey.Length, Line.LastIndexOf("<"c) - SSNKey.Length)
        ElseIf Line.StartsWith(GenderKey) Then
            _Gender = Line.Substring(GenderKey.Length, Line.LastIndexOf("<"c) - GenderKey.Length)
        ElseIf Line.StartsWith(RaceKey) Then
            _Race = Line.Substring(RaceKey.Length, Line.LastIndexOf("<"c) - RaceKey.Length)
        ElseIf Line.StartsWith(IDKey) Then
            _ID = Line.Substring(IDKey.Length, Line.LastIndexOf("<"c) - IDKey.Length)
        ElseIf Line.StartsWith(EmployerKey) Then
            _Employer = Line.Substring(EmployerKey.Length, Line.LastIndexOf("<"c) - EmployerKey.Length)
        ElseIf Line.StartsWith(FNameKey) Then
            _FirstName = Line.Substring(FNameKey.Length, Line.LastIndexOf("<"c) - FNameKey.Length)
        ElseIf Line.StartsWith(LNameKey) Then
            _LastName = Line.Substring(LNameKey.Length, Line.LastIndexOf("<"c) - LNameKey.Length)
        ElseIf Line.StartsWith(MNameKey) Then
            _MiddleName = Line.Substring(MNameKey.Length, Line.LastIndexOf("<"c) - MNameKey.Length)
        ElseIf Line.StartsWith(AddressKey) Then
            _Address = Line.Substring(AddressKey.Length, Line.LastIndexOf("<"c) - AddressKey.Length)
        ElseIf Line.StartsWith(CityKey) Then
            _City = Line.Substring(CityKey.Length, Line.LastIndexOf("<"c) - CityKey.Length)
        ElseIf Line.StartsWith(StateKey) Then
            _State = Line.Substring(StateKey.Length, Line.LastIndexOf("<"c) - StateKey.Length)
        ElseIf Line.StartsWith(ZIPKey) Then
            _ZIP = Line.Substring(ZIPKey.Length, Line.LastIndexOf("<"c) - ZIPKey.Length)
        End If

    End Function
    ''' <summary>
    ''' Uses the values collected from the whole file. An existing resident with the same resident
    ''' ID string is updated; otherwise a new entity is created.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Dim FinancialEntities As New FinancialEntityList
        Dim FinancialEntity As FinancialEntity

        FinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _ID)
        If FinancialEntities.Count > 0 Then
            FinancialEntity = FinancialEntities.Item(0)
        Else
            FinancialEntity = FinancialEntities.NewEntity
        End If

        FinancialEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        ' Every imported resident gets privilege level 5, replacing any level already set.
        FinancialEntity.PrivilegeLevel = 5
        FinancialEntity.FirstName = _FirstName
        FinancialEntity.MiddleName = _MiddleName
        FinancialEntity.LastName = _LastName
        FinancialEntity.Gender = _Gender
        FinancialEntity.ResidentIDString = _ID
        FinancialEntity.SocialSecurityID = _SSN

        ' A new entity is opened as an import, using both admit kit settings and the current time
        ' for its dates. An existing one is saved and reopened if it is inactive.
        If FinancialEntity.IsNew Then
            FinancialEntity.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled())
        Else
            FinancialEntity.DBUpdate()
            If FinancialEntity.IsActive = False Then
                FinancialEntity.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            End If
        End If

        ' The contact is written only when an address was read. City, state and ZIP are written
        ' along with it, so empty ones replace earlier values with empty text.
        If _Address.Length > 0 Then
            Dim Contacts As New ContactList
            Dim CurrentContact As Contact
            ' This runs after the open or update above, so EntityID is read only after that step.
            Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, FinancialEntity.EntityID, Contact.ContactType.Primary)

            If Contacts.Count > 0 Then
                CurrentContact = Contacts.Item(0)
            Else
                CurrentContact = Contacts.NewContact
            End If

            CurrentContact.EntityID = FinancialEntity.EntityID
            CurrentContact.Type = Contact.ContactType.Primary
            CurrentContact.HomeStreet = _Address
            CurrentContact.HomeCity = _City
            CurrentContact.HomeState = _State
            CurrentContact.HomeZIP = _ZIP

            CurrentContact.DBUpdate()
        End If

    End Function
#End Region

End Class
