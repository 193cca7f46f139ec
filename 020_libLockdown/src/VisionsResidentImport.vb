''' <summary>
''' Imports a comma-separated resident list, one resident per line after a two-line header, into
''' resident accounts. BeforeImport caches the active residents; each line is split and compared
''' with the cached account, and only changed or unknown residents are looked up in the database,
''' updated or opened, and counted. Each processed ID, changed or not, goes into _ResidentsFound.
''' When closing is enabled, AfterImport uses it to release active residents missing from the file,
''' and then raises ImportComplete.
''' </summary>
Public Class VisionsResidentImport
    Inherits TFFileFromString

    'These must be in this order
    Public Enum VisionsResidentFormat
        ''' <summary>
        ''' Each member's value, 0 to 5, is used directly as a column index, so InmateID is the
        ''' fourth column and CellNumber the sixth.
        ''' </summary>
        LastNAme
        FirstName
        MiddleName
        InmateID
        Birthdate
        CellNumber
    End Enum


    Private _Transactions As TransactionList
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' IDs seen in the file; CloseInmates treats any active resident not listed here as gone.
    ''' </summary>
    Private _ResidentsFound As New ArrayList
    ''' <summary>
    ''' Counts only residents that were changed or new, not unchanged ones.
    ''' </summary>
    Private _ResidentsUpdated As Integer = 0

    Private Structure ImportLine
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim InmateID As String
        Dim Birthdate As Date
        Dim CellNumber As String
    End Structure


    Private _Line As ImportLine

    Public Event ImportComplete()


    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim AccountingCode As String = ("")
        Dim Quantity As Integer = (0)
        Dim FEList As New FinancialEntityList()
        Dim Importing As Boolean = False

        'First check to skip blank lines, and 2 line header
        If LineNumber < 3 Or (Line.Length = 0) Then
            Return Nothing
        End If
        Dim ParseLine As ImportLine = ParseAlriVoTransLine(Line, LineNumber)
        ' Checks the in-memory active list first, so an unchanged resident needs no database
        ' query.
        Dim Resident As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, ParseLine.InmateID.Trim)
        If Not CompareResidents(ParseLine, Resident) Then

            'residents have changed.

            FEList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.InmateID.Trim)
            ' A changed or uncached resident is searched by ID in the database, which can find
            ' accounts missing from the active cache; with no match a new entity is created.
            If FEList.Count < 1 Then
                Resident = _Residents.NewEntity()
            Else
                Resident = FEList.Item(0)
            End If

            Resident.ResidentIDString = ParseLine.InmateID
            Resident.FirstName = ParseLine.FirstName
            Resident.MiddleName = ParseLine.MiddleName
            Resident.LastName = ParseLine.LastName
            Try
                Resident.Birthday = ParseLine.Birthdate
            Catch ex As Exception
                Resident.Birthday = #1/1/1900#
            End Try

            Resident.Location1 = ParseLine.CellNumber
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.Comment = "IMPORTED " & DateNow.ToLongDateString


            ' New accounts are opened with an import transaction; existing ones are saved, then
            ' reopened if they were inactive.
            If Resident.IsNew Then
                'new res ok.
                Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE",
                                    GlobalSettings.UserOptions.AdmitKitEnabled(), Now, Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled())
            Else
                Resident.DBUpdate()
                If Not Resident.IsActive Then
                    Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(), GlobalSettings.UserOptions.SecondAdmitKitEnabled())
                End If
            End If
            _ResidentsUpdated += 1
            _ResidentsFound.Add(Resident.ResidentIDString)

        End If


    End Function
    Protected Overrides Function BeforeImport() As String
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    End Function
    Protected Overrides Function AfterImport() As String
        If GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts() Then
            CloseInmates()
        End If
        RaiseEvent ImportComplete()
    End Function

    Private Function CompareResidents(ByVal ParseLine As ImportLine, ByVal Resident As FinancialEntity) As Boolean
        Dim result As Boolean = False

        ' A resident is unchanged only if first and middle names match after trimming, the last
        ' name matches untrimmed, and Birthday and Location1 both match; no cached resident also
        ' returns False.
        If Resident Is Nothing OrElse
                Not ((Resident.FirstName.Trim = ParseLine.FirstName.Trim) AndAlso (Resident.MiddleName.Trim = ParseLine.MiddleName.Trim) AndAlso Resident.LastName = ParseLine.LastName AndAlso Resident.Birthday = ParseLine.Birthdate) OrElse
                Resident.Location1 <> ParseLine.CellNumber Then

            Return False
        End If
        result = True
        ' Unchanged residents are recorded here, because ProcessImportLine records only the
        ' residents it updates.
        _ResidentsFound.Add(Resident.ResidentIDString)

        Return result

    End Function

    Private Function ParseAlriVoTransLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ' A line with fewer than six comma-separated fields throws IndexOutOfRangeException, which
        ' is not caught here.
        Dim LineParts() As String = Line.Split(",")


        With ParseAlriVoTransLine
            .LastName = LineParts(VisionsResidentFormat.LastNAme).Trim()
            .FirstName = LineParts(VisionsResidentFormat.FirstName).Trim
            .MiddleName = LineParts(VisionsResidentFormat.MiddleName).Trim
            Try
                ' The birthdate must look like "1985-03-07 00:00:00.000". HH is a 24-hour field,
                ' so hours 00 to 23 are accepted; other formats fall back to 1/1/1900.
                .Birthdate = Date.ParseExact(LineParts(VisionsResidentFormat.Birthdate).Trim, "yyyy-MM-dd HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture)
            Catch ex As Exception
                .Birthdate = #1/1/1900#
            End Try
            .CellNumber = LineParts(VisionsResidentFormat.CellNumber).Trim
            .InmateID = LineParts(VisionsResidentFormat.InmateID).Trim


        End With
    End Function


    Private Sub CloseInmates()
        ' Reloads the list, because accounts opened or reopened during the import were not in the
        ' cache loaded by BeforeImport.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim ClosedInmates As Integer = 0
        For Each Resident As FinancialEntity In _Residents
            If Not _ResidentsFound.Contains(Resident.ResidentIDString) Then
                ' A resident missing from the file is released if the funds option is on or its
                ' primary balance is exactly zero; with the option off, a balance of 0.01 keeps
                ' the account open.
                If GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds OrElse Resident.GetPrimaryAccountBalance = 0 Then

                    'close with 0 velue
                    Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.DetentionFacilityRelease, , "Automatic Close by Interface",,, 0, False, DateNow, DateNow, RefundAutoPayments:=GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                    ClosedInmates += 1
                End If
            End If
        Next
        ' Logs both counts in a single information entry.
        EventLogEntry(Me.GetType(), _ResidentsUpdated.ToString & " resident accounts updated. " & ClosedInmates.ToString & " resident accounts closed.", EventLogType.Information)
    End Sub


End Class
