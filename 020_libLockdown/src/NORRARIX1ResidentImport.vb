' Synchronises resident accounts with a comma-separated resident roster. Each line is parsed into
' an ImportLine and matched to an existing account by jacket number, first as given and then
' zero-padded to nine characters. The account is written back only when some field differs or the
' account is new or inactive. Every processed jacket number, changed or unchanged, is collected in
' _FoundResidentIDs. After the last line, AfterImport closes each active resident whose ID was not
' collected and whose primary balance is zero, then raises ImportComplete, so closing depends on
' all lines having been processed first.
Imports Microsoft.VisualBasic.FileIO
Imports libDebitCards.Network

Public Class NORRARIX1ResidentImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Zero-based column positions in a roster line. Members are listed out of order, but each
    ''' value is set explicitly, so only the numbers matter when indexing the split fields; the
    ''' parser never reads BookTime or the Unknown columns.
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

    '''<remarks>Residents import format:
    '''                  0 Jacket Number
    '''                  1 Last Name
    '''                  2 First Name
    '''                  3 Middle Name
    '''                  4 Facility 
    '''                  5 Unit
    '''                  6 Cell
    '''                  7 Book Date
    '''                  8 Book Time
    '''                  9 Gender
    '''                  10 DOB YYYYMMDD
    '''                  11 Hispanic or not
    ''' </remarks>
    Private Structure ImportLine
        Dim JacketNumber As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Facility As String
        Dim Unit As String
        Dim Cell As String
        ''' <summary>
        ''' Stays Date.MinValue when the DOB field fails to parse, and ProcessImportLine treats that
        ''' value as no date.
        ''' </summary>
        Dim DOB As Date
        Dim Gender As String
        Dim EthnicGroup As FinancialEntity.EthnicGroupEnum
        Dim Address As String
        Dim City As String
        Dim State As String
        Dim ZIP As String
        Dim BookDate As Date
        Dim SSN As String
        ''' <summary>
        ''' Agency text decoded from letters in the jacket field; an empty string means the line
        ''' names no agency.
        ''' </summary>
        Dim HeldFor As String
    End Structure

    ''' <summary>
    ''' Reused as a lookup buffer: each line's DBFind replaces its contents, and CloseInmates
    ''' finally reloads it with every active resident.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Nine-character resident IDs from every processed line, whether updated or unchanged;
    ''' CloseInmates skips these.
    ''' </summary>
    Private _FoundResidentIDs As New ArrayList
    Private _ResidentsUpdated As Integer = 0

    Private _Line As ImportLine


    ''' <summary>Process a line from an import text file into the system.</summary>
    ''' <param name="Line">Line of text to import</param>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, LineNumber As Integer) As String
        Dim CurrentResident As FinancialEntity
        Dim CurrentResidentContact As New ContactList

        Dim ImportLine As ImportLine
        Dim LastName As String = ""

        ' Only lines with at least one comma are treated as data; other lines are skipped and add
        ' nothing to _FoundResidentIDs.
        If Line.Split(CChar(",")).Length > 1 Then
            ImportLine = ParseCyrelorResidentLine(Line, LineNumber)

            'Find the resident we are updating; if they are new, skip until later
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.JacketNumber.Trim)
            ' The raw jacket number did not match, so the lookup is retried padded to nine
            ' characters, e.g. "1234" becomes "000001234".
            If _Residents.Count < 1 Then
                'in NORRARIX's system jacket number is stored without zeroes, but in Lockdown it is a 9 character field with zeroes
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.JacketNumber.Trim.PadLeft(9, "0"))
                If _Residents.Count < 1 Then
                    ' No match either way, so a new account is started; it reaches the database
                    ' only through OpenEntity further down.
                    CurrentResident = _Residents.NewEntity
                    'Residents should have access; can be overridden with a billing
                    CurrentResident.PrivilegeLevel = 5
                Else
                    CurrentResident = _Residents.Item(0)

                End If
            Else
                CurrentResident = _Residents.Item(0)
            End If

            'Fill in desired information
            If AreResidentsEqual(ImportLine, CurrentResident, Nothing) = False Then
                ' Reached when AreResidentsEqual found a difference or the account is new or
                ' inactive. The ID is always stored padded so that later lookups and the closing
                ' pass compare like with like.
                CurrentResident.ResidentIDString = ImportLine.JacketNumber.Trim.PadLeft(9, "0")
                CurrentResident.LastName = ImportLine.LastName.Trim
                CurrentResident.FirstName = ImportLine.FirstName.Trim
                CurrentResident.MiddleName = ImportLine.MiddleName.Trim
                CurrentResident.Gender = ImportLine.Gender.Trim
                'Location 1, Location 2 and Location 3
                CurrentResident.Location1 = ImportLine.Facility.Trim
                CurrentResident.Location2 = ImportLine.Unit.Trim
                CurrentResident.Location3 = ImportLine.Cell.Trim
                CurrentResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                CurrentResident.EthnicCode = ImportLine.EthnicGroup
                ' A blank agency leaves any stored HeldForAgency in place, consistent with the
                ' comparison, which treats a blank line value as matching.
                If ImportLine.HeldFor.Trim.Length > 0 Then
                    CurrentResident.HeldForAgency = ImportLine.HeldFor
                End If

                ' Skips the unparsed DOB sentinel. The birthday is written only while
                ' PhonePassword is still 0, so an account with a PhonePassword keeps its stored
                ' birthday.
                If ImportLine.DOB <> Date.MinValue AndAlso CurrentResident.PhonePassword = 0 Then
                    CurrentResident.Birthday = ImportLine.DOB
                End If
                If ImportLine.BookDate <> Date.MinValue Then
                    CurrentResident.BookInDate = ImportLine.BookDate
                End If

                ' New accounts are opened and inactive ones reopened with the admit-kit options;
                ' active ones are simply saved.
                If CurrentResident.IsNew Then
                    CurrentResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                Else
                    If CurrentResident.IsActive = False Then
                        CurrentResident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                    Else
                        CurrentResident.DBUpdate(Nothing)
                    End If
                End If


                _ResidentsUpdated += 1
                ' Recording the ID here keeps CloseInmates from closing the resident just written.
                _FoundResidentIDs.Add(CurrentResident.ResidentIDString)
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns True only for an active, already-saved resident whose compared fields all match the
    ''' parsed line and whose PhonePassword is non-zero. A match also records the ID in
    ''' _FoundResidentIDs, which is what protects unchanged residents from the closing pass. New or
    ''' inactive residents always return False, so they get written and opened or reopened.
    ''' ResContact is not read.
    ''' </summary>
    Private Function AreResidentsEqual(ByVal ParseLine As ImportLine, ByVal Resident As FinancialEntity, ByVal ResContact As Contact)

        Dim Equals As Boolean = False

        If Resident Is Nothing OrElse Resident.IsNew OrElse Resident.IsActive = False Then
            Equals = False
            Return Equals
        End If

        ' Strings are compared exactly, so the parser's trimming and the trimmed assignments in
        ' ProcessImportLine must stay aligned, or every line will look changed. HeldFor matches
        ' when the values are equal or when the line has none.
        If ParseLine.JacketNumber.Trim.PadLeft(9, "0") = Resident.ResidentIDString AndAlso _
            ParseLine.FirstName = Resident.FirstName AndAlso _
            ParseLine.MiddleName = Resident.MiddleName AndAlso _
            ParseLine.LastName = Resident.LastName _
            AndAlso IsDate(ParseLine.BookDate) AndAlso ParseLine.BookDate = Resident.BookInDate AndAlso _
            ParseLine.Facility = Resident.Location1 AndAlso _
            ParseLine.Unit = Resident.Location2 AndAlso _
            ParseLine.Cell = Resident.Location3 AndAlso _
            ParseLine.Gender = Resident.Gender AndAlso _
            ParseLine.EthnicGroup = Resident.EthnicCode AndAlso _
            IsDate(ParseLine.DOB) AndAlso ParseLine.DOB = Resident.Birthday AndAlso _
             Resident.PhonePassword <> 0 AndAlso (Resident.HeldForAgency = ParseLine.HeldFor OrElse ParseLine.HeldFor = "") Then
            Equals = True
            _FoundResidentIDs.Add(Resident.ResidentIDString)
        End If

        Return Equals
    End Function

    Protected Overrides Function BeforeImport() As String
    End Function

    ''' <summary>After complete import, close any residents with no balance not in the import file.</summary>
    Protected Overrides Function AfterImport() As String
        'Close all residents left out with 0 balance
        CloseInmates()

        'RaiseEvent
        RaiseEvent ImportComplete()

    End Function

    ''' <summary>Close residents with a balance of 0 who were not present in the import file.</summary>
    Private Sub CloseInmates()
        Dim ClosedInmates As Integer = 0
        Dim CurrentResident As FinancialEntity

        ' Replaces the last per-line lookup with every active resident, which is why this must run
        ' after all lines are processed.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        For Each CurrentResident In _Residents
            If Not _FoundResidentIDs.Contains(CurrentResident.ResidentIDString) Then
                ' Only residents missing from the file and holding a zero primary balance are
                ' released; residents with money stay open.
                If CurrentResident.GetPrimaryAccountBalance = 0 Then
                    CurrentResident.ReleaseResidentOrig(3, "", "Automatic Close by Interface", 0, False, 0, False, _
                                                        DateNow(), DateNow(), "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
                    ClosedInmates += 1
                End If
            End If
        Next

        ' Reports the update count from ProcessImportLine and the close count from this pass.
        EventLogEntry(Me.GetType, _ResidentsUpdated.ToString & " resident accounts updated. " & ClosedInmates.ToString & " resident accounts closed.", EventLogType.Information)
    End Sub

    ''' <summary>Event raised when the resident import completes</summary>
    ''' <remarks></remarks>
    Public Event ImportComplete()

    ''' <summary>
    ''' Splits on every comma with no quote handling, then strips surrounding double quotes and
    ''' spaces from each field. A line with fewer fields than the highest index read (EthnicGroup,
    ''' 11) raises an IndexOutOfRangeException at the first missing column.
    ''' </summary>
    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Lines() As String = Line.Split(CChar(","))
        Dim par As ImportLine
        Dim TempSSN As String

        par.JacketNumber = Lines(NORRARIXResidentFormat.JacketNumber).Trim(CChar("""")).Trim
        ' A non-numeric jacket field carries an agency suffix. Digits are kept in order as the
        ' jacket number and all other characters are joined into the agency code, e.g. "12345CC"
        ' gives jacket "12345" and code "CC", which maps to "Corpus Christi USMS".
        If Not IsNumeric(par.JacketNumber) Then
            'Find any numbers at the end of the JacketNumber number we get from Cyrelor
            Dim TempJNString As String = ""
            Dim TempHeldFor As String = ""
            For i As Integer = 0 To par.JacketNumber.Length - 1
                If IsNumeric(par.JacketNumber.ToCharArray(0, par.JacketNumber.Length)(i)) Then
                    TempJNString += par.JacketNumber.ToCharArray(0, par.JacketNumber.Length)(i)
                Else
                    TempHeldFor += par.JacketNumber.ToCharArray(0, par.JacketNumber.Length)(i)
                End If
            Next
            par.JacketNumber = TempJNString.Trim

            ' Upper-casing makes the codes case-insensitive; unrecognised codes leave HeldFor
            ' empty.
            Select Case TempHeldFor.ToUpper
                Case "A"
                    par.HeldFor = "ICE"
                Case "CC"
                    par.HeldFor = "Corpus Christi USMS"
                Case "MC"
                    par.HeldFor = "McAllen USMS"
                Case "BR"
                    par.HeldFor = "Brownsville USMS"
                Case "H"
                    par.HeldFor = "Fenbedex USMS"
                Case "L"
                    par.HeldFor = "Laredo USMS"
                Case "WD"
                    par.HeldFor = "USMS Western District"
                Case Else
                    par.HeldFor = ""
            End Select

        Else
            par.HeldFor = ""
        End If
        par.LastName = Lines(NORRARIXResidentFormat.LastName).Trim(CChar("""")).Trim
        par.FirstName = Lines(NORRARIXResidentFormat.FirstName).Trim(CChar("""")).Trim
        par.MiddleName = Lines(NORRARIXResidentFormat.MiddleName).Trim(CChar("""")).Trim
        par.Facility = Lines(NORRARIXResidentFormat.Facility).Trim(CChar("""")).Trim
        par.Unit = Lines(NORRARIXResidentFormat.Unit).Trim(CChar("""")).Trim
        par.Cell = Lines(NORRARIXResidentFormat.Cell).Trim(CChar("""")).Trim


        Try
            ' A parse failure leaves the Date.MinValue default, which ProcessImportLine checks
            ' before writing the date.
            par.DOB = DateTime.ParseExact(Lines(NORRARIXResidentFormat.DOB).Trim(CChar("""")), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            'No DOB; no problem.
        End Try

        Try
            ' Only the date column is read and BookTime is ignored, so BookDate always carries
            ' midnight.
            par.BookDate = DateTime.ParseExact(Lines(NORRARIXResidentFormat.Bookdate).Trim(CChar("""")), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            'No Book date; no problem.
        End Try

        par.Gender = Lines(NORRARIXResidentFormat.Gender).Trim(CChar("""")).Trim

        TempSSN = Lines(NORRARIXResidentFormat.EthnicGroup).Trim(CChar("""")).Trim
        ' Only the exact text "HISP" yields Hispanic; anything else, including blank, is
        ' Unspecified.
        If TempSSN = "HISP" Then
            par.EthnicGroup = FinancialEntity.EthnicGroupEnum.Hispanic
        Else
            par.EthnicGroup = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        Return par
    End Function
End Class
