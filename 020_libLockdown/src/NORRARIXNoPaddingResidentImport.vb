' Synchronises resident accounts with a comma-separated roster: each line is parsed, matched by
' resident ID with leading zeros removed, and the account is created, reopened or updated whenever
' it differs from the file. Every resident seen is recorded in _FoundResidentIDs, and AfterImport
' then marks as released each active resident missing from that list, so the file is treated as
' the complete population. Lines whose hold code is "A" or "INS" are skipped and therefore count
' as absent. The found list and update count are instance state that nothing here resets, so each
' import needs a fresh instance.
Imports System.Globalization
Public Class NORRARIXNoPaddingResidentImport
    Inherits TFFileFromString
    ''' <summary>
    ''' Reused twice: for the per-line lookup and later for the list of active residents in
    ''' CloseInmates.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' IDs seen during this import, stored without leading zeros; CloseInmates leaves anyone in
    ''' this list alone.
    ''' </summary>
    Private _FoundResidentIDs As New ArrayList
    Private _ResidentsUpdated As Integer = 0
    ''' <summary>
    ''' Column positions in a roster line; the parser reads columns 0 to 11 only.
    ''' </summary>
    Public Enum NORRARIXResidentFormat
        JacketNumber = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Facility = 4
        Unit = 5
        Cell = 6
        Bookdate = 7
        BookTime = 8
        Unknown4 = 13
        Unknown3 = 12
        Gender = 9
        DOB = 10
        EthnicGroup = 11
        Unknown5 = 14
        Unknown6 = 15
    End Enum
    Private _Line As ImportLine
    Private Structure ImportLine
        Dim JacketNumber, LastName, FirstName, MiddleName, Facility, Unit, Cell As String
        Dim DOB As DateTime
        Dim Gender As String
        Dim EthnicGroup As FinancialEntity.EthnicGroupEnum
        Dim Address, City, State, ZIP As String
        Dim BookDate As DateTime
        Dim SSN As String
        Dim HeldFor As String
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim aResContact As New ContactList
        Dim fe As FinancialEntity
        Dim uaContact As Contact

        Dim SplitUA() As String
        Dim pl As ImportLine

        Dim aJailName As String = ""

        ' Lines without a comma, such as blank lines, are ignored.
        If Line.Split(New Char() {","c}).Length > 1 Then
            pl = ParseCyrelorResidentLine(Line, LineNumber)

            ' Residents held for "A" or "INS" are skipped entirely: no record is touched and their
            ' ID is not added to the found list.
            If pl.HeldFor.Trim.ToUpper <> "A" AndAlso pl.HeldFor.Trim.ToUpper <> "INS" Then
                ' The lookup key drops leading zeros, so jacket "000123" searches for "123".
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, pl.JacketNumber.Trim.TrimStart(New Char() {"0"c}))
                If _Residents.Count < 1 Then
                    _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, pl.JacketNumber.Trim.TrimStart(New Char() {"0"c}))
                    If _Residents.Count < 1 Then
                        ' With no match a new resident is started at privilege level 5.
                        fe = _Residents.NewEntity
                        fe.PrivilegeLevel = 5
                    Else
                        fe = _Residents(0)
                    End If
                Else
                    fe = _Residents(0)
                End If

                ' When nothing differs, AreResidentsEqual has already recorded the ID; otherwise
                ' every field below is rewritten from the file.
                If AreResidentsEqual(pl, fe, Nothing) = False Then
                    fe.ResidentIDString = pl.JacketNumber.Trim.TrimStart(New Char() {"0"c})
                    fe.LastName = pl.LastName.Trim
                    fe.FirstName = pl.FirstName.Trim
                    fe.MiddleName = pl.MiddleName.Trim & ""
                    fe.Gender = pl.Gender.Trim & ""
                    fe.Location1 = pl.Facility.Trim & ""
                    fe.Location2 = pl.Unit.Trim & ""
                    fe.Location3 = pl.Cell.Trim & ""
                    fe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    fe.EthnicCode = pl.EthnicGroup
                    ' An empty HeldFor keeps the agency already stored.
                    If pl.HeldFor.Trim.Length > 0 Then fe.HeldForAgency = pl.HeldFor
                    ' Dates that failed to parse stay at DateTime.MinValue and are not written;
                    ' the birthday is only set while PhonePassword is zero.
                    If pl.DOB <> DateTime.MinValue AndAlso fe.PhonePassword = 0 Then fe.Birthday = pl.DOB
                    If pl.BookDate <> DateTime.MinValue Then
                        fe.BookInDate = pl.BookDate
                    End If
                    ' A new resident is opened as an import, an inactive one is reopened, and an
                    ' active one is simply updated.
                    If fe.IsNew Then
                        fe.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled(""), DateTime.Now, DateTime.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                    Else
                        If Not fe.IsActive Then
                            fe.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                        Else
                            fe.DBUpdate(Nothing)
                        End If
                    End If


                    ' Counts only residents created or changed, not unchanged ones.
                    _ResidentsUpdated += 1

                    _FoundResidentIDs.Add(fe.ResidentIDString)
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns True only for an existing, active resident whose stored fields all equal the parsed
    ''' line, whose PhonePassword is nonzero, and whose agency matches or is blank in the file; a
    ''' resident with PhonePassword zero is therefore never equal and is rewritten on every import.
    ''' On a match it also records the ID as found.
    ''' </summary>
    Private Function AreResidentsEqual(ByVal ParseLine As ImportLine, ByVal Resident As FinancialEntity, ByVal ResContact As Contact)
        Dim areequal As Boolean = False

        If Resident IsNot Nothing AndAlso Not Resident.IsNew AndAlso Resident.IsActive Then
            'compare the resident fields
            If _
                ParseLine.JacketNumber.Trim.TrimStart(New Char() {"0"c}) = Resident.ResidentIDString AndAlso
            ParseLine.FirstName = Resident.FirstName AndAlso
            ParseLine.MiddleName = Resident.MiddleName AndAlso
            ParseLine.LastName = Resident.LastName AndAlso
            IsDate(ParseLine.BookDate) AndAlso
            ParseLine.BookDate = Resident.BookInDate AndAlso
            ParseLine.Facility = Resident.Location1 AndAlso
            ParseLine.Unit = Resident.Location2 AndAlso
            ParseLine.Cell = Resident.Location3 AndAlso
            ParseLine.Gender = Resident.Gender AndAlso
            ParseLine.EthnicGroup = Resident.EthnicCode AndAlso
            IsDate(ParseLine.DOB) AndAlso
            ParseLine.DOB = Resident.Birthday AndAlso
            Resident.PhonePassword <> 0 AndAlso
            (
                (Resident.HeldForAgency = ParseLine.HeldFor) OrElse
                (ParseLine.HeldFor = "")
            ) Then
                areequal = True

                _FoundResidentIDs.Add(Resident.ResidentIDString)

            End If
        Else
            areequal = False
        End If

        Return areequal
    End Function

    Protected Overrides Function BeforeImport() As String
    End Function

    ''' <summary>
    ''' Errors while closing are logged, not rethrown, so ImportComplete is still raised.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Try
            CloseInmates()
        Catch ex As Exception
            EventLogEntry(Me.GetType, "NORRARIX Interface error while closing inmates: " & ex.Message, EventLogType.Error)
        End Try

        RaiseEvent ImportComplete()
    End Function


    Private Sub CloseInmates()
        'for each resident in sflockdown, see if we processed them from the lines we received from the gateway
        'if we did not process the resident: remove if from the facility and reverse all privileges, etc
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)


        Dim ResClosed As Integer = 0
        For Each r As FinancialEntity In _Residents
            If Not _FoundResidentIDs.Contains(r.ResidentIDString) Then
                'Not found by the import file: must be removed

                If r.Location1 <> "RELEASED" Then
                    r.Location1 = "RELEASED"
                    r.Location2 = ""
                    r.Location3 = ""
                    r.Location4 = ""
                    r.DBUpdate(Nothing)
                End If
                ' Only residents with a zero primary balance are actually released, as a transfer;
                ' others stay active with location RELEASED and are checked again on the next
                ' import.
                If r.GetPrimaryAccountBalance = 0 Then
                    r.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Transfer, "", "Automatic Close by Interface", 0, False, 0, False, DateNow, DateNow, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
                    ResClosed += 1
                End If

            End If
        Next
        EventLogEntry(Me.GetType, _ResidentsUpdated.ToString & " resident accounts updated. " & ResClosed.ToString & " resident accounts closed.", EventLogType.Information)
    End Sub
    Public Event ImportComplete()
    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim aSpl() As String = Line.Split(New Char() {","c})

        Dim ret As ImportLine
        ' Chr(34) is the double quote, so quoted fields lose their quotes before trimming.
        ret.JacketNumber = aSpl(NORRARIXResidentFormat.JacketNumber).Trim(Chr(34)).Trim
        ' A non-numeric jacket number is split into its digits and its other characters in order:
        ' "00123CC" gives number "123" and suffix "CC", and "12A3" gives "123" and "A".
        If Not IsNumeric(ret.JacketNumber) Then
            Dim n As String = ""
            Dim l As String = ""
            Dim c As Integer = 0
            While c < ret.JacketNumber.Length
                If IsNumeric(ret.JacketNumber.ToCharArray(0, ret.JacketNumber.Length)(c)) Then
                    n = n & ret.JacketNumber.ToCharArray(0, ret.JacketNumber.Length)(c)
                Else
                    l = l & ret.JacketNumber.ToCharArray(0, ret.JacketNumber.Length)(c)
                End If
                c += 1
            End While
            ret.JacketNumber = n.Trim.TrimStart(New Char() {"0"c})
            ' The suffix becomes an agency name; "A" and "INS" stay as codes for ProcessImportLine
            ' to skip, and an unknown suffix gives an empty HeldFor. Purely numeric jacket numbers
            ' keep their leading zeros here and are stripped later.
            Select Case l.ToUpper
                Case "A"
                    ret.HeldFor = "A"
                Case "CC"
                    ret.HeldFor = "Corpus Christi USMS"
                Case "MC"
                    ret.HeldFor = "McAllen USMS"
                Case "BR"
                    ret.HeldFor = "Brownsville USMS"
                Case "H"
                    ret.HeldFor = "Fenbedex USMS"
                Case "L"
                    ret.HeldFor = "Laredo USMS"
                Case "WD"
                    ret.HeldFor = "USMS Western District"
                Case "INS"
                    ret.HeldFor = "INS"
                Case Else
                    ret.HeldFor = ""
            End Select
        Else
            ret.HeldFor = ""
        End If
        ret.LastName = aSpl(NORRARIXResidentFormat.LastName).Trim(Chr(34)).Trim
        ret.FirstName = aSpl(NORRARIXResidentFormat.FirstName).Trim(Chr(34)).Trim
        ret.MiddleName = aSpl(NORRARIXResidentFormat.MiddleName).Trim(Chr(34)).Trim
        ret.Facility = aSpl(NORRARIXResidentFormat.Facility).Trim(Chr(34)).Trim
        ret.Unit = aSpl(NORRARIXResidentFormat.Unit).Trim(Chr(34)).Trim
        ret.Cell = aSpl(NORRARIXResidentFormat.Cell).Trim(Chr(34)).Trim


        ' Dates are read as yyyyMMdd, e.g. "19850214"; a value that fails to parse leaves
        ' DateTime.MinValue, which ProcessImportLine treats as missing.
        Try
            ret.DOB = DateTime.ParseExact(aSpl(NORRARIXResidentFormat.DOB).Trim(Chr(34)), "yyyyMMdd", CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try
        Try
            ret.BookDate = DateTime.ParseExact(aSpl(NORRARIXResidentFormat.Bookdate).Trim(Chr(34)), "yyyyMMdd", CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try

        ret.Gender = aSpl(NORRARIXResidentFormat.Gender).Trim(Chr(34)).Trim
        Dim eth As String = aSpl(NORRARIXResidentFormat.EthnicGroup).Trim(Chr(34)).Trim
        ' Only the exact, case-sensitive text "HISP" maps to Hispanic; everything else is
        ' Unspecified.
        If eth = "HISP" Then
            ret.EthnicGroup = FinancialEntity.EthnicGroupEnum.Hispanic
        Else
            ret.EthnicGroup = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        Return ret
    End Function
End Class
