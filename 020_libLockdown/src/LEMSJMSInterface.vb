Imports System.Globalization
Public Class LEMSJMSInterface
    Inherits TFFileFromString

    Private _LockdownResidents As New FinancialEntityList
    Private _LockdownContacts As New ContactList
    Private _FoundResidentArray As New ArrayList
    Private _AccountsUpdated As Integer = 0
    Private _Residents As New libLockdown.FinancialEntityList

    Private Structure ImportLine
        Public ID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Birthdate As Date
    End Structure

    ''' <summary>
    ''' Start is the column offset and Length is the field width. Each start equals the previous
    ''' start plus its length, for example LastName 10 + 30 = FirstName 40. Changing one width
    ''' shifts every later field.
    ''' </summary>
    Public Enum FSGResidentFormat
        ID_Start = 0
        ID_Length = 10
        LastName_Start = 10
        LastName_Length = 30
        FirstName_Start = 40
        FirstName_Length = 15
        MiddleName_Start = 55
        Middlename_Length = 15
        Suffix_Start = 70
        Suffix_Length = 5
        Location1_Start = 75
        Location1_Length = 2
        Location2_Start = 77
        Location2_Length = 5
        Location3_Start = 82
        Location3_Length = 3
        Birthdate_Start = 85
        Birthdate_Length = 8
    End Enum

    ''' <summary>
    ''' Fixed-width roster line. Only lines at least 93 characters long (Birthdate start 85 plus
    ''' length 8) whose first 10 characters are numeric are processed; every other line is skipped
    ''' silently.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        'detect only resident lines
        If Line.Length >= FSGResidentFormat.Birthdate_Start + FSGResidentFormat.Birthdate_Length AndAlso IsNumeric(Line.Substring(FSGResidentFormat.ID_Start, FSGResidentFormat.ID_Length)) Then
            Dim LineData As ImportLine
            LineData = ParseImportLine(Line)

            'update only if this resident line is different than what's in the database
            If ResidentsAreEqual(LineData) = False Then

                'Variables used through the processing of the resident data
                Dim Resident As FinancialEntity = _LockdownResidents.Find(libLockdown.FinancialEntityList.FindEnum.ByResidentIDString, LineData.ID)
                ' _LockdownResidents holds only active residents. A miss may still be an inactive
                ' account, so the database is searched by ID before a new account is created.
                If Resident Is Nothing Then
                    ' Resident does not exist in the Lockdown database, so this is a new resident.
                    ' However, maybe they currently have an inactive account, so let's check that.
                    _Residents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ResidentIDString, LineData.ID.Trim())
                    If _Residents.Count < 1 Then
                        Resident = _Residents.NewEntity()
                        Resident.PrivilegeLevel = 5
                    Else
                        Resident = _Residents(0)
                    End If
                End If
                Resident.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident
                Resident.FirstName = LineData.FirstName.Trim()
                Resident.MiddleName = LineData.MiddleName.Trim()
                Resident.LastName = LineData.LastName.Trim()
                Resident.SurName = LineData.Suffix.Trim()
                Resident.Location1 = LineData.Location1
                Resident.Location2 = LineData.Location2
                Resident.Location3 = LineData.Location3
                Resident.Birthday = LineData.Birthdate
                Resident.ResidentIDString = LineData.ID.Trim()


                'save changes to resident object
                If Resident.IsNew Then
                    ' A new account opens with a zero balance.
                    Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                Else
                    ' An inactive account is reopened with privilege level 5. An active one is
                    ' only saved.
                    If Resident.IsActive = False Then
                        Resident.PrivilegeLevel = 5
                        Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                    Else
                        Resident.DBUpdate(Nothing)
                    End If
                End If

                ' Counts only lines that differed from the database.
                _AccountsUpdated += 1
                _FoundResidentArray.Add(LineData.ID.Trim())
            End If
        End If


    End Function

    ''' <summary>
    ''' This must run after every line, because InmatesReleased relies on the complete list of IDs
    ''' found in the file.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        ' Call Procedure that checks for any people in the DB who are no longer in the edi import
        ' file and remove their Housing Unit information
        InmatesReleased()

        libLockdown.modMisc.EventLogEntry(Me.GetType(), "LEMS Interface: " + CStr(_AccountsUpdated) + " inmate accounts updated.", EventLogType.Information)
    End Function

    Protected Overrides Function BeforeImport() As String
        LoadLockdownResidents()
    End Function

    Private Function ParseImportLine(ByVal Line As String) As ImportLine
        Dim ReturnMe As ImportLine
        Dim enUS As CultureInfo = CultureInfo.InvariantCulture

        'resident lines
        If GlobalSettings.UserOptions.ResidentIDAllowNonnumeric("") = False Then
            ' Leading zeros are stripped so "0000012345" matches the stored ID "12345". The lookup
            ' and the found list both depend on this same form.
            ReturnMe.ID = Line.Substring(FSGResidentFormat.ID_Start, FSGResidentFormat.ID_Length).Trim().TrimStart("0"c)
        Else
            ReturnMe.ID = Line.Substring(FSGResidentFormat.ID_Start, FSGResidentFormat.ID_Length).Trim()
        End If
        ReturnMe.FirstName = Line.Substring(FSGResidentFormat.FirstName_Start, FSGResidentFormat.FirstName_Length).Trim()
        ReturnMe.MiddleName = Line.Substring(FSGResidentFormat.MiddleName_Start, FSGResidentFormat.Middlename_Length).Trim()
        ReturnMe.LastName = Line.Substring(FSGResidentFormat.LastName_Start, FSGResidentFormat.LastName_Length).Trim()
        ReturnMe.Suffix = Line.Substring(FSGResidentFormat.Suffix_Start, FSGResidentFormat.Suffix_Length).Trim()
        ReturnMe.Location1 = Line.Substring(FSGResidentFormat.Location1_Start, FSGResidentFormat.Location1_Length).Trim()
        ReturnMe.Location2 = Line.Substring(FSGResidentFormat.Location2_Start, FSGResidentFormat.Location2_Length).Trim()
        ReturnMe.Location3 = Line.Substring(FSGResidentFormat.Location3_Start, FSGResidentFormat.Location3_Length).Trim()
        'Default the birthday to 1800,1,1 if no birthdate is provided
        If Line.Substring(FSGResidentFormat.Birthdate_Start, FSGResidentFormat.Birthdate_Length) <> "00000000" Then
            ReturnMe.Birthdate = Date.ParseExact(Line.Substring(FSGResidentFormat.Birthdate_Start, FSGResidentFormat.Birthdate_Length), "yyyyMMdd", enUS)
        Else
            ReturnMe.Birthdate = New Date(1800, 1, 1)
        End If

        Return ReturnMe
    End Function


    ''' <summary>
    ''' This snapshot is taken once before the import. Accounts created or reopened during the
    ''' import are not in it, so they are never candidates for release in the same run.
    ''' </summary>
    Private Sub LoadLockdownResidents()
        _LockdownResidents = New FinancialEntityList
        _LockdownResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        _LockdownContacts = New ContactList
        _LockdownContacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
    End Sub

    ''' <summary>
    ''' Comparison ignores case. An unchanged resident is recorded as found here, because
    ''' ProcessImportLine records only the residents it updates. Leaving this out would make
    ''' InmatesReleased close unchanged residents.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ImportLine) As Boolean
        Dim ReturnMe As Boolean = False
        Dim Resident As FinancialEntity

        'Find the resident needed
        Resident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.ID)

        If Resident Is Nothing Then
            'no resident found by this name in the database
            ReturnMe = False
        Else
            ' Check database resident info vs import resident info
            If String.Compare(Resident.ResidentIDString, LineData.ID, True) <> 0 OrElse _
               String.Compare(Resident.FirstName, LineData.FirstName, True) <> 0 OrElse _
               String.Compare(Resident.LastName, LineData.LastName, True) <> 0 OrElse _
               String.Compare(Resident.MiddleName, LineData.MiddleName, True) <> 0 OrElse _
               String.Compare(Resident.Location1, LineData.Location1, True) <> 0 OrElse _
               String.Compare(Resident.Location2, LineData.Location2, True) <> 0 OrElse _
               String.Compare(Resident.Location3, LineData.Location3, True) <> 0 OrElse _
               String.Compare(Resident.SurName, LineData.Suffix, True) <> 0 OrElse _
               Resident.Birthday <> LineData.Birthdate Then
                'resident data is different and needs updated
                ReturnMe = False
            Else
                ReturnMe = True
            End If
        End If

        If ReturnMe Then
            _FoundResidentArray.Add(LineData.ID)
        End If

        Return ReturnMe
    End Function

    Public Sub InmatesReleased()
        '****************************************************
        'Purpose:       To see if any Residents in the Lockdown DB have been 
        '               removed from the current acceptable release date depo 
        '               import file. We assume if they removed from the import 
        '               file they were released from jail.
        'Assumption:    Import file with inmates released from jail removed 
        '               from import file. 
        'Parameters:    none
        'Returns:       none
        'Effects:       changes resident location information 
        '           to zero length strings
        '****************************************************


        For Each Resident As FinancialEntity In _LockdownResidents
            ' Any active resident whose ID was not recorded in this import is treated as released.
            ' That covers both changed lines and unchanged lines. Matching is exact string
            ' equality against the trimmed, possibly zero-stripped ID.
            If _FoundResidentArray.Contains(Resident.ResidentIDString) = False Then
                ' The record is saved only if some location was non-blank.
                If (Resident.Location1.Trim() + Resident.Location2.Trim() + Resident.Location3.Trim() + Resident.Location4.Trim()).Trim().Length > 0 Then
                    Resident.Location1 = ""
                    Resident.Location2 = ""
                    Resident.Location3 = ""
                    Resident.Location4 = ""
                    Resident.DBUpdate(Nothing)
                End If

                ' If the Resident has no deposit balance Off board them in the LEMS System
                If Resident.GetPrimaryAccountBalance() = 0 Then
                    ' The account closes only when the primary balance is exactly zero. Residents
                    ' who still hold money keep their account open with their location cleared.
                    Resident.CloseEntity(Nothing)
                End If
            End If
        Next Resident

    End Sub
End Class
