' Reads comma-separated resident rows and applies each one to a FinancialEntity, with the first
' letters of the import file's name choosing the action. BeforeImport loads the active residents
' into _Residents. For each row, ProcessImportLine detects the file type again from the name,
' parses the row with ParseSmartResidentLine and finds or creates the resident. It then opens,
' reopens, updates or closes that resident and counts each write in _UpdatedOrClosed. AfterImport
' logs that count with a verb picked from the detected file type and raises ImportComplete.
Option Strict On
Option Explicit On
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Imports one LANDAVEL file. The first letters of the file name decide whether rows are added or moved,
''' closed as released, or only read.
''' </summary>
Public Class CymeTecLANDAVEL
  Inherits TFFileFromString

  ''' <summary>
  ''' Member order matches the column positions ParseSmartResidentLine reads, from OffenderID at
  ''' index 0 through ReleaseDate at index 8.
  ''' </summary>
  Public Enum LockdownGenericFormat
    OffenderID
    LastName
    FirstName
    MiddleName
    DOB
    Sex
    HousingLocation
    BookingID
    ReleaseDate
  End Enum

  ''' <summary>
  ''' Numbering starts at 1, so the field's default of 0 matches no member. While no prefix has
  ''' matched, neither write branch in ProcessImportLine runs.
  ''' </summary>
  Public Enum FileType
    NewInmates = 1
    InmateMoves = 2
    ReleasedInmates = 3
    Juveniles = 4
  End Enum

  ''' <summary>
  ''' BeforeImport fills this once with active residents, and ProcessImportLine searches it before
  ''' querying the database.
  ''' </summary>
  Private _Residents As New FinancialEntityList
  Private _Line As ImportLine
  Private _UpdatedOrClosed As Integer = 0 'count # of activity imported in import file for logging
  ''' <summary>
  ''' Set on every line from the file name, and read again by AfterImport to choose the verb in the
  ''' log message.
  ''' </summary>
  Private _LANDAVELFileType As FileType


  Private Structure ImportLine
    Dim OffenderID As String
    Dim LastName As String
    Dim FirstName As String
    Dim MiddleName As String
    Dim DOB As Date
    Dim Sex As String
    Dim HousingLocation As String
    Dim BookingID As String
    Dim ReleaseDate As Date
  End Structure

  Protected Overrides Function ProcessImportLine(line As String, linenumber As Integer) As String
    Dim filename1 As String = IO.Path.GetFileName(FileName)
    Dim LANDAVELType As String = ""
    'Figure out the type of import file being used based off of the file name
    If Not filename1.Length < 1 Then 'make sure file is longer than 1 otherwise the substring whill fail
      LANDAVELType = filename1.Substring(0, 1)
      If LANDAVELType = "J" Then
        _LANDAVELFileType = FileType.NewInmates
      End If

      If LANDAVELType = "M" Then
        _LANDAVELFileType = FileType.InmateMoves
      End If

      If LANDAVELType = "X" Then
        _LANDAVELFileType = FileType.Juveniles
      End If

    End If

    ' The two-letter test runs after the one-letter ones, so a name starting "RJ" ends as
    ' ReleasedInmates.
    If Not filename1.Length < 2 Then 'make sure file is at least 2 characters otherwise the substring whill fail
      LANDAVELType = filename1.Substring(0, 2)
      If LANDAVELType = "RJ" Then
        _LANDAVELFileType = FileType.ReleasedInmates
      End If

    End If
    'main logic to process import
    Dim Resident As FinancialEntity

    Dim S() As String
    Dim Entry As ImportLine

    Dim r As String = ""

    ' The in-memory list of active residents is searched first. On a miss, the database is queried
    ' by the same trimmed ID, and if nothing is found a new unsaved entity is used.
    Entry = ParseSmartResidentLine(line, linenumber)
    Resident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Entry.OffenderID.Trim)
    If Resident Is Nothing Then
      Dim by As New FinancialEntityList
      by.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Entry.OffenderID.Trim)
      If by.Count < 1 Then Resident = by.NewEntity Else Resident = by.Item(0)
    End If
    ' Fields are assigned only when CompareInformationFields returns True, except that release
    ' files always pass so that the release steps below are reached.
    If Resident.CompareInformationFields(Entry.OffenderID, Entry.BookingID, Entry.FirstName,
                                           Entry.MiddleName, Entry.LastName, Nothing, Nothing, Entry.DOB,
                                           Nothing, Entry.HousingLocation, Nothing, Nothing, Nothing, True,
                                           Nothing, Nothing, Nothing, Entry.OffenderID, Nothing, Entry.Sex, 0) OrElse _LANDAVELFileType = FileType.ReleasedInmates Then
      Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.FirstName = Entry.FirstName.Trim
        Resident.LastName = Entry.LastName.Trim
        Resident.MiddleName = Entry.MiddleName.Trim
        Resident.Location1 = Entry.HousingLocation.Trim
        Resident.ResidentIDString = Entry.OffenderID.Trim
        ' Keeps only the digits and drops leading zeros through the integer round trip, e.g.
        ' "A00123" becomes "00123", then 123, then "123". An ID with no digits leaves an empty
        ' string, which Integer.Parse rejects by throwing.
        Resident.PhoneOrderID = CStr(Integer.Parse(Regex.Replace(Entry.OffenderID.Trim, "[^\d]", "")))
        Resident.BookingID = Entry.BookingID.Trim
        Resident.Birthday = Entry.DOB
      Resident.Gender = Entry.Sex.Trim


      ' New and move files share one path: a new resident is opened, an inactive one is reopened
      ' and an active one is saved, and each counts once. Juveniles files reach neither this
      ' branch nor the release branch, so nothing is written for them.
      If _LANDAVELFileType = FileType.NewInmates OrElse _LANDAVELFileType = FileType.InmateMoves Then

        If Resident.IsNew Then
          Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
        Else
            If Not Resident.IsActive Then
            Resident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
          Else
            Resident.DBUpdate(Nothing)
          End If
        End If
        _UpdatedOrClosed += 1
      End If

      ' Location1 and PhoneOrderID are cleared before the save, so the stored record loses both. A
      ' resident not found anywhere stays unsaved and uncounted. An existing one is saved, closed
      ' only if still active, and counted either way.
      If _LANDAVELFileType = FileType.ReleasedInmates Then
        Resident.Location1 = ""
        Resident.PhoneOrderID = ""

          If Not Resident.IsNew Then
            Resident.DBUpdate(Nothing)

          If Resident.IsActive Then Resident.CloseEntity(Nothing)

            _UpdatedOrClosed += 1
          End If
      End If
    End If


  End Function

  Protected Overrides Function BeforeImport() As String
    _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

  End Function

  Protected Overrides Function AfterImport() As String

    ' Nothing is logged when no row was written; e.g. three closed residents give "JALVOTRO
    ' LANDAVEL Interface released 3 accounts."
    If _UpdatedOrClosed > 0 Then
      Dim LogMessage As String = "JALVOTRO LANDAVEL Interface "

      If _LANDAVELFileType = FileType.NewInmates OrElse _LANDAVELFileType = FileType.InmateMoves Then LogMessage &= "updated "
      If _LANDAVELFileType = FileType.ReleasedInmates Then LogMessage &= "released "

      LogMessage &= _UpdatedOrClosed.ToString() & " accounts."
      EventLogEntry(Me.GetType(), LogMessage, EventLogType.Information)
    End If

    RaiseEvent ImportComplete()

  End Function

  Public Event ImportComplete()


  Private Function ParseSmartResidentLine(Line As String, LineNumber As Integer) As ImportLine 'function to parse SmartJail row import data
    Dim S() As String
    Dim Import As New ImportLine

    ' Splits only on commas followed by an even number of double quotes, which are the commas
    ' outside quoted text. For example, 12,"Smith, Jr",Ann yields three fields.
    Dim delimeter As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
    Dim myRegex As New Regex(delimeter)
    S = myRegex.Split(Line)
    ' Each field is trimmed of spaces, then quotes, then spaces again. A row with fewer than seven
    ' fields throws on the missing index.
    Import.OffenderID = S(0).Trim.Trim(""""c).Trim


    Import.LastName = S(1).Trim.Trim(""""c).Trim
    Import.FirstName = S(2).Trim.Trim(""""c).Trim
    Import.MiddleName = S(3).Trim.Trim(""""c).Trim
    Try
      ' A date that can't be parsed is logged as an error and replaced by 1 January 1900, so the
      ' row still imports.
      Import.DOB = Date.ParseExact(S(4).Trim.Trim(""""c).Trim, "yyyyMMdd", New CultureInfo("en-US"))
    Catch ex As Exception
      EventLogEntry(Me.GetType, "JALVOTRO LANDAVEL Interface error." & vbNewLine _
                    & "Resident: " & Import.OffenderID & vbNewLine _
                    & "Date of birth: """ & S(4).Trim.Trim(""""c).Trim & """ could not be parsed in the format yyyyMMdd. Error: " & ex.Message, EventLogType.Error)
      Import.DOB = #1/1/1900#
    End Try
    Dim sex As String = S(5).Trim.Trim(""""c).Trim
    ' Only "F" or "f" gives "F"; any other value, including blank, gives "M".
    If sex.ToUpper = "F" Then
      Import.Sex = "F"
    Else
      Import.Sex = "M"
    End If
    Import.HousingLocation = S(6).Trim.Trim(""""c).Trim

    ' With more than seven fields, S(7) is the booking ID. If S(8) is absent, the index error is
    ' caught like a bad date and ReleaseDate keeps its default. With exactly seven fields, the
    ' offender ID doubles as the booking ID.
    If S.Length > 7 Then
      Import.BookingID = S(7).Trim.Trim(""""c).Trim
      Try
        Import.ReleaseDate = Date.ParseExact(S(8).Trim.Trim(""""c).Trim, "yyyyMMdd", New CultureInfo("en-US"))
      Catch ex As Exception
        LogToLog4Net("CymeTec LANDAVEL error: Failed to parse Release Date on Line " & LineNumber, EventLogType.Debug, New LogWrapper(Me.GetType))
      End Try
    Else
      Import.BookingID = S(0).Trim.Trim(""""c).Trim
      Import.ReleaseDate = #1/1/1900#
    End If

    Return Import

  End Function

End Class
