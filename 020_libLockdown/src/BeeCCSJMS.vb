''' <summary>
''' Imports residents from a comma-separated booking file into FinancialEntity accounts.
''' BeforeImport caches the active residents; ProcessImportLine parses each line through
''' ParseResidentLine and GetEthnicGroup, matches it to a cached, stored or new resident, writes it
''' when CompareInformationFields returns True, and records each inmate ID it handles in
''' _FoundInmates. AfterImport then runs CloseInactive, which closes or marks released the active
''' residents whose IDs the file did not contain, logs the added, updated and closed counts and
''' raises ImportComplete. Because closing relies on the full ID list, it is meaningful only after
''' every line has been processed.
''' </summary>
Public Class BeeCCSJMS
    Inherits TFFileFromString

    'Params = BookID,InmateID,BookInDate,OCA,First,Middle,Last,DOB,Race,Sex,Location1,
    Public Enum BeeCCSFormat
        ''' <summary>
        ''' Member values are zero-based field positions in a split line, so InmateID is field 0 and
        ''' Location1 is field 12; ParseResidentLine reads no value at the OCA position.
        ''' </summary>
        InmateID
        BookingID
        BookInDate
        BookInTime
        OCA
        FirstName
        MiddleName
        LastName
        DateOfBirth
        Race
        Sex
        SSN
        Location1
    End Enum

    Private Structure ImportLine
        Public InmateID As String
        Public BookingID As String
        Public BookInDate As Date
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public DateofBirth As Date
        Public Race As FinancialEntity.EthnicGroupEnum
        Public Sex As String
        Public SSN As String
        Public Location1 As String
    End Structure

    Public Event ImportComplete()

    Private _ActiveResidents As New FinancialEntityList
    ''' <summary>
    ''' Holds the inmate IDs of every processed line, whether or not it was written; CloseInactive
    ''' treats active residents missing from it as gone.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    Private _AddedRecords As Integer = 0
    Private _UpdatedRecords As Integer = 0
    Private _ClosedRecords As Integer = 0

    Protected Overrides Function BeforeImport() As String

        ' Loaded once so that each line is first matched in memory rather than by a query.
        _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        Dim FieldValues() As String
        Dim ThisResident As FinancialEntity
        Dim ParseLine As ImportLine
        Dim ErrorMessage As String = ""

        ParseLine = ParseResidentLine(Line, LineNumber)
        ' Matching uses the trimmed inmate ID alone; a resident outside the cached active list is
        ' looked up in the database next, and with no match an unsaved new entity is made.
        ThisResident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, ParseLine.InmateID.Trim)
        If ThisResident Is Nothing Then
            Dim TestList As New FinancialEntityList
            TestList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.InmateID.Trim)
            If TestList.Count < 1 Then
                ThisResident = _ActiveResidents.NewEntity
            Else
                ThisResident = TestList.Item(0)
            End If
        End If

        If ThisResident.CompareInformationFields(ParseLine.InmateID, ParseLine.BookingID, ParseLine.FirstName, ParseLine.MiddleName, ParseLine.LastName,
                                                 Nothing, ParseLine.Race, ParseLine.DateofBirth, ParseLine.BookInDate,
                                                 ParseLine.Location1, Nothing, Nothing, Nothing, True,
                                                 ParseLine.SSN, Nothing, Nothing, Nothing, Nothing, ParseLine.Sex, 0) Then
            ' A failure while setting fields is logged and processing goes on, so the fields set
            ' before it are still opened or saved below.
            Try
                ThisResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                ThisResident.BookingID = ParseLine.BookingID.Trim
                ThisResident.ResidentIDString = ParseLine.InmateID.Trim
                ThisResident.FirstName = ParseLine.FirstName.Trim
                ThisResident.MiddleName = ParseLine.MiddleName.Trim
                ThisResident.LastName = ParseLine.LastName.Trim
                ThisResident.EthnicCode = ParseLine.Race
                If String.Compare(ParseLine.Sex.Trim, "F", True) = 0 Then
                    ThisResident.Gender = "F"
                Else
                    ThisResident.Gender = "M"
                End If
                ' A birth date that failed to parse arrives here as 1900-01-01 and is not stored.
                If ParseLine.DateofBirth <> New DateTime(1900, 1, 1) Then
                    ThisResident.Birthday = ParseLine.DateofBirth
                End If
                If IsDate(ParseLine.BookInDate) Then
                    ThisResident.BookInDate = ParseLine.BookInDate
                End If
                ThisResident.Location1 = ParseLine.Location1.Trim
                ThisResident.SocialSecurityID = ParseLine.SSN
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Bee CCS LANDAVEL import error 2: " + vbCrLf + ex.Message, EventLogType.Error)
            End Try

            ' New residents are opened as imports at the current time and counted as added;
            ' existing ones are reopened if inactive and counted as updated, and both are then
            ' saved.
            If ThisResident.IsNew Then
                ThisResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), System.DateTime.Now, System.DateTime.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                _AddedRecords += 1
            Else
                If Not ThisResident.IsActive Then
                    ThisResident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
                End If
                _UpdatedRecords += 1
            End If
            ThisResident.DBUpdate(Nothing)
        End If

        ' Added even when CompareInformationFields returned False, so an unchanged resident is not
        ' closed later.
        _FoundInmates.Add(ThisResident.ResidentIDString)

    End Function

    Protected Overrides Function AfterImport() As String

        ' Closing errors are logged and not rethrown, so the summary and ImportComplete still
        ' follow.
        Try
            CloseInactive()
        Catch ex As Exception
            EventLogEntry(Me.GetType, String.Format("Bee CCS LANDAVEL Interface error on closing inactive inmates: {0}.", ex.Message), EventLogType.Error)
        End Try

        If _UpdatedRecords + _ClosedRecords + _AddedRecords > 0 Then
            EventLogEntry(Me.GetType, String.Format("Bee CCS LANDAVEL Interface added {0:N0}, updated {1:N0}, and closed {2:N0} accounts.", _AddedRecords, _UpdatedRecords, _ClosedRecords), EventLogType.Information)
        End If

        RaiseEvent ImportComplete()

    End Function

    Private Sub CloseInactive()

        If _FoundInmates.Count > 2 AndAlso GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts("") Then
            '' Only close accounts if the import found more than 2 inmates
            '' This prevents accidental closing of all accounts if the import is empty
            _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            ' The list is reloaded because lines may have added or reopened residents since
            ' BeforeImport.
            For Each ThisResident In _ActiveResidents
                If Not _FoundInmates.Contains(ThisResident.ResidentIDString) Then
                    ' An absent resident is closed when its primary account balance is zero or
                    ' closing with funds is enabled; otherwise it stays open, marked RELEASED with
                    ' the other locations cleared, and is not counted.
                    If ThisResident.GetPrimaryAccountBalance = 0 OrElse GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds("") Then
                        ThisResident.CloseEntity(Nothing)
                        _ClosedRecords += 1
                    Else
                        ' Residents already marked RELEASED are not saved again on later imports.
                        If ThisResident.Location1 <> "RELEASED" Then
                            ThisResident.Location1 = "RELEASED"
                            ThisResident.Location2 = ""
                            ThisResident.Location3 = ""
                            ThisResident.Location4 = ""
                            ThisResident.DBUpdate(Nothing)
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    Private Function ParseResidentLine(Line As String, LineNumber As Integer) As ImportLine

        Dim Parts() As String
        Dim ThisLine As New ImportLine
        Dim ParseCulture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture

        ' Splits only on commas followed by an even number of double quotes, that is, commas
        ' outside quoted fields; for example 7,"Doe, Jo",X gives three parts.
        Dim CsvPattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim CsvReg As New System.Text.RegularExpressions.Regex(CsvPattern)
        Parts = CsvReg.Split(Line)

        ' Every field is trimmed, stripped of surrounding quotes and trimmed again; a line with
        ' fewer than 13 parts throws here, and the exception is not caught.
        ThisLine.BookingID = Parts(BeeCCSFormat.BookingID).Trim.Trim(Chr(34)).Trim
        ThisLine.InmateID = Parts(BeeCCSFormat.InmateID).Trim.Trim(Chr(34)).Trim
        ThisLine.FirstName = Parts(BeeCCSFormat.FirstName).Trim.Trim(Chr(34)).Trim
        ThisLine.MiddleName = Parts(BeeCCSFormat.MiddleName).Trim.Trim(Chr(34)).Trim
        ThisLine.LastName = Parts(BeeCCSFormat.LastName).Trim.Trim(Chr(34)).Trim
        ThisLine.Race = GetEthnicGroup(Parts(BeeCCSFormat.Race).Trim.Trim(Chr(34)).Trim)
        Dim SexInput As String = Parts(BeeCCSFormat.Sex).Trim.Trim(Chr(34)).Trim
        ' Any value starting with F in either case becomes F; all others, including an empty
        ' field, become M.
        If SexInput.Length >= 1 AndAlso SexInput.Substring(0, 1).ToUpper = "F" Then
            ThisLine.Sex = "F"
        Else
            ThisLine.Sex = "M"
        End If
        Try
            ThisLine.DateofBirth = DateTime.ParseExact(Parts(BeeCCSFormat.DateOfBirth).Trim.Trim(Chr(34)).Trim, "yyyyMMdd", ParseCulture)
        Catch ex As Exception
            ThisLine.DateofBirth = New DateTime(1900, 1, 1)
        End Try
        Try
            ' Date and time are joined and parsed as ten digits (two-digit year, month, day, hour,
            ' minute); an empty time field leaves six digits, so the parse fails and 1900-01-01 is
            ' used.
            ThisLine.BookInDate = DateTime.ParseExact(Parts(BeeCCSFormat.BookInDate).Trim.Trim(Chr(34)).Trim + Parts(BeeCCSFormat.BookInTime).Trim.Trim(Chr(34)).Trim, "yyMMddHHmm", ParseCulture)
        Catch ex As Exception
            ThisLine.BookInDate = New DateTime(1900, 1, 1)
        End Try
        ThisLine.Location1 = Parts(BeeCCSFormat.Location1).Trim.Trim(Chr(34)).Trim
        ThisLine.SSN = Parts(BeeCCSFormat.SSN).Trim.Trim(Chr(34)).Trim

        Return ThisLine

    End Function

    Private Function GetEthnicGroup(ImportEthnicGroup As String) As FinancialEntity.EthnicGroupEnum

        Dim GroupCode As FinancialEntity.EthnicGroupEnum = FinancialEntity.EthnicGroupEnum.Unspecified

        ' Upper-casing makes the one-letter codes case-insensitive; C and W both give White, and
        ' any other value, empty included, gives Unspecified.
        Select Case ImportEthnicGroup.ToUpper
            Case "A"
                ''Asian or Pacific Islander
                GroupCode = FinancialEntity.EthnicGroupEnum.Oriental
            Case "B"
                ' Black
                GroupCode = FinancialEntity.EthnicGroupEnum.Black
            Case "C"
                ' White
                GroupCode = FinancialEntity.EthnicGroupEnum.White
            Case "H"
                ''Hispanic
                GroupCode = FinancialEntity.EthnicGroupEnum.Hispanic
            Case "I"
                ''Indian
                GroupCode = FinancialEntity.EthnicGroupEnum.Native_American
            Case "W"
                ''White
                GroupCode = FinancialEntity.EthnicGroupEnum.White
            Case Else
                GroupCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select

        Return GroupCode

    End Function

End Class
