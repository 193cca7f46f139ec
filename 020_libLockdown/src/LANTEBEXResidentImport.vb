' Brings residents from a comma-separated roster into the database and closes out active residents
' the roster no longer lists. BeforeImport loads the active residents. Each roster line is then
' split into an ImportLine and matched to a resident by its cleaned ID, and that resident is
' created, updated or left as is. Every ID handled this way is recorded in _ResidentsFound, and
' the closing step in AfterImport reads that list, so it is only correct once all lines have run.
' ImportComplete is raised last.
Imports libLockdown.Database

Public Class LANTEBEXResidentImport
    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' IDs of residents seen in this import. ResidentsAreEqual adds the ID on a match, and
    ''' ProcessImportLine adds it after a save. CloseInactiveInmates releases active residents whose
    ''' ID is absent here.
    ''' </summary>
    Private _ResidentsFound As New ArrayList

    Private _Line As ImportLine

    Private Structure ImportLine
        Dim InmateID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Ethnicity As String
        Dim Gender As String
        Dim DateofBirth As Date
        Dim BookinDate As Date
        Dim Location1 As String
        Dim Location2 As String
    End Structure

    ''' <summary>
    ''' Zero-based column positions in a roster line. The EyeColor, HairColor, PermNumber and two
    ''' Blank columns are never read.
    ''' </summary>
    Public Enum LockdownGenericFormat
        InmateID = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Location1 = 4
        Location2 = 5
        Blank1 = 6
        Blank2 = 7
        DateofBirth = 8
        Gender = 9
        Ethnicity = 10
        EyeColor = 11
        HairColor = 12
        PermNumber = 13
        BookinDate = 14
    End Enum

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim TransDescription As String = ""
        Dim TransAmount As Integer = 0
        Dim SiteTrans As New InterfaceTransactionDetailList
        Dim Resident As FinancialEntity

        Dim data() As String
        Dim LineData As ImportLine = ParseSmartResidentLine(Line, LineNumber)
        ' The ID is trimmed here and in the comparison so that padded values still find the stored
        ' resident. When nothing matches, a new entity is made through the list and saved later by
        ' OpenEntity.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateID.Trim)
        If _Residents.Count < 1 Then
            Resident = _Residents.NewEntity
        Else
            Resident = _Residents(0)
        End If
        ' Unchanged, active residents are skipped, and ResidentsAreEqual has already recorded
        ' their ID as found.
        If Not ResidentsAreEqual(LineData, Resident) Then
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.FirstName = LineData.FirstName.Trim
            Resident.LastName = LineData.LastName.Trim
            Resident.MiddleName = LineData.MiddleName.Trim
            ' Any gender value other than F, in either case, is stored as M: 'f' gives F, while ''
            ' or 'U' give M.
            If String.Compare(LineData.Gender.Trim, "F", True) = 0 Then
                Resident.Gender = "F"
            Else
                Resident.Gender = "M"
            End If
            Resident.Location1 = LineData.Location1.Trim
            Resident.Location2 = LineData.Location2.Trim
            Resident.ResidentIDString = LineData.InmateID.Trim
            ' Dates that failed to parse are left at Date.MinValue and must not overwrite stored
            ' values.
            If LineData.BookinDate <> Date.MinValue Then
                Resident.BookInDate = LineData.BookinDate
            End If
            If LineData.DateofBirth <> Date.MinValue Then Resident.Birthday = LineData.DateofBirth
            ' New residents are opened with the IMPORTED note. Existing ones are saved first and
            ' reopened if they had been closed.
            If Resident.IsNew Then
                Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, , , , GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                Resident.DBUpdate()
                If Resident.IsActive = False Then Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            End If
            _ResidentsFound.Add(Resident.ResidentIDString)
        End If
    End Function

    ''' <summary>
    ''' Returns True only for an active resident who matches the line. Names, locations and gender
    ''' (normalised to F or M) must match case-insensitively, and the ID must match exactly, case
    ''' included. The birthday must match by short-date text, or be absent from the line. Only on
    ''' True does it mark the ID as found.
    ''' </summary>
    Private Function ResidentsAreEqual(LineData As ImportLine, Resident As FinancialEntity) As Boolean
        Dim ReturnValue As Boolean = False
        If Resident Is Nothing Then
            ReturnValue = False
        ElseIf Not (String.Compare(Resident.FirstName, LineData.FirstName.Trim, True) = 0 AndAlso
            String.Compare(Resident.LastName, LineData.LastName.Trim, True) = 0 AndAlso
            String.Compare(Resident.MiddleName, LineData.MiddleName.Trim, True) = 0 AndAlso
            String.Compare(Resident.Location1, LineData.Location1.Trim, True) = 0 AndAlso
            String.Compare(Resident.Location2, LineData.Location2.Trim, True) = 0 AndAlso
            (LineData.DateofBirth = Date.MinValue OrElse Resident.Birthday.ToShortDateString = LineData.DateofBirth.ToShortDateString) AndAlso
            String.Compare(Resident.Gender.ToUpper, CStr(IIf(LineData.Gender.Trim.ToUpper = "F", "F", "M")), True) = 0 AndAlso
            String.Compare(Resident.ResidentIDString, LineData.InmateID.Trim) = 0) OrElse Resident.IsActive = False Then
            ReturnValue = False
        Else
            _ResidentsFound.Add(Resident.ResidentIDString)
            ReturnValue = True
        End If
        Return ReturnValue
    End Function

    Protected Overrides Function BeforeImport() As String
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    Protected Overrides Function AfterImport() As String
        CloseInactiveInmates()
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

    ''' <summary>
    ''' Reloads the active residents and releases each one not named in this import whose primary
    ''' account balance is exactly zero; a missing resident holding 500 stays open. Each resident
    ''' has its own Try, so one failure is logged and the loop goes on.
    ''' </summary>
    Private Function CloseInactiveInmates() As String
        Try
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each Resident As FinancialEntity In _Residents
                Try
                    If _ResidentsFound.Contains(Resident.ResidentIDString) = False Then
                        If Resident.GetPrimaryAccountBalance = 0 Then Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Released, , , , , , , DateNow, DateNow, , , , , GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                    End If
                Catch ex As Exception
                    EventLogEntry(Me.GetType(), "LANTEBEX Interface Error: " & ex.Message, EventLogType.Error)
                End Try
            Next
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "LANTEBEX Interface Error: " & ex.Message, EventLogType.Error)
        End Try
    End Function

    Private Function ParseSmartResidentLine(Line As String, LineNumber As Integer) As ImportLine
        Dim ReturnValue As New ImportLine
        Dim ValueList() As String
        ' Splits on commas followed by an even number of double quotes, which means commas outside
        ' quoted text. For example, 12-345,"DOE, JR",JOHN gives three fields, and the Trim calls
        ' below strip the quotes.
        Dim re As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim r As New System.Text.RegularExpressions.Regex(re)
        ValueList = r.Split(Line)

        ' Hyphens are dropped from the ID, so 12-345 is matched as 12345.
        ReturnValue.InmateID = ValueList(LockdownGenericFormat.InmateID).Replace("-", "").Trim(""""c)
        ReturnValue.LastName = ValueList(LockdownGenericFormat.LastName).Trim(""""c)
        ReturnValue.FirstName = ValueList(LockdownGenericFormat.FirstName).Trim(""""c)
        ReturnValue.MiddleName = ValueList(LockdownGenericFormat.MiddleName).Trim(""""c)
        ReturnValue.Ethnicity = ValueList(LockdownGenericFormat.Ethnicity).Trim(""""c)
        ReturnValue.Gender = ValueList(LockdownGenericFormat.Gender).Trim(""""c)
        ' Dates must be yyyyMMdd, e.g. 19850307. A blank or any other form is swallowed, and the
        ' field keeps Date.MinValue.
        Try
            ReturnValue.DateofBirth = DateTime.ParseExact(ValueList(LockdownGenericFormat.DateofBirth).Trim(""""c), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try
        Try
            ReturnValue.BookinDate = DateTime.ParseExact(ValueList(LockdownGenericFormat.BookinDate).Trim(""""c), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try
        ReturnValue.Location1 = ValueList(LockdownGenericFormat.Location1).Trim(""""c)
        ReturnValue.Location2 = ValueList(LockdownGenericFormat.Location2).Trim(""""c)
        Return ReturnValue
    End Function


End Class
