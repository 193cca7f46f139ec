''' <summary>
''' Pulls an inmate roster as XML from the eForce web service and synchronizes resident accounts
''' with it. Import loads active residents, fetches the report with the configured pass key, parses
''' each Inmate element with ParseXMLLine, and matches it by inmate number, then booking number, or
''' creates a new resident. The resident is then opened, reopened or updated whenever
''' CompareInformationFields returns True. Each inmate number goes into _FoundInmates, which
''' CloseInactive then uses to release or mark residents missing from the report. The _Opened,
''' _Updated and _Closed counters feed one summary log entry.
''' </summary>
Public Class eForceWebLANDAVELInterface


    ''' <summary>
    ''' Filled with active residents at the start of Import; fallback lookups query the database
    ''' with the flag False and then search this list again with Find.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Nothing in this class resets these counters, so they accumulate across Import calls on one
    ''' instance.
    ''' </summary>
    Private _Opened As Integer = 0
    Private _Updated As Integer = 0
    Private _Closed As Integer = 0
    ''' <summary>
    ''' Inmate numbers taken from the report, compared against ResidentIDString in CloseInactive.
    ''' </summary>
    Private _FoundInmates As New ArrayList

    ''' <summary>
    ''' Holds one Inmate element's values; ParseXMLLine leaves missing strings empty and missing
    ''' dates at 1900-01-01.
    ''' </summary>
    Private Structure ImportLine
        Dim BookingNumber As String
        Dim Inmate_Number As String
        Dim Last_Name As String
        Dim First_Name As String
        Dim Middle_Name As String
        Dim Sex As String
        Dim DOB As DateTime
        Dim Classification As String
        Dim Status As String
        Dim ArrestAgency As String
        Dim ArrestOfficer As String
        Dim BookingDate As Date
        Dim ScheduledReleaseDate As Date
        Dim Block As String
        Dim Cell As String
        Dim Bed As String
    End Structure

    Public Sub New()

    End Sub

    Public Sub Import()

        Dim zResult As String = ""
        Dim zResident As FinancialEntity
        Dim zParsedLine As ImportLine
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim inmateNodes As System.Xml.XmlNodeList
        Dim inmateNode As System.Xml.XmlNode

        '------------------------------------------------------------------------------
        'Get xml string
        '------------------------------------------------------------------------------
        Dim client As New eForceServiceClient.Service1
        client.Url = GlobalSettings.UserOptions.eForceWebInterfaceEndPoint("")

        '------------------------------------------------------------------------------
        'Load all residents to process.
        '------------------------------------------------------------------------------
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        ' ServicePointManager.CertificatePolicy is process-wide, so this setting applies to later
        ' HTTPS requests in the process as well as this call.
        System.Net.ServicePointManager.CertificatePolicy = New CertificatePolicyAcceptValid()
        zResult = client.GetInmateReport(GlobalSettings.UserOptions.eForceWebInterfacePassKey(""))

        ' LoadXml throws if the response is not well-formed XML; nothing here catches it, so
        ' Import stops before any resident is processed or closed.
        xmlDoc.LoadXml(zResult)
        inmateNodes = xmlDoc.GetElementsByTagName("Inmate")

        For Each inmateNode In inmateNodes
            Try
                'Get the inmates info
                zParsedLine = Me.ParseXMLLine(inmateNode)
                'Look for a resident with ID
                zResident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, zParsedLine.Inmate_Number.Trim)
                'Look for a resident with that inmateNumber
                If zResident Is Nothing Then
                    ' Fallback: query by inmate number, then by booking number, searching
                    ' _Residents after each query; with no match, a new resident is created at
                    ' privilege level 5.
                    _Residents.DBFind(False, FinancialEntityList.DBFindEnum.ResidentIDString, zParsedLine.Inmate_Number.Trim)
                    zResident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, zParsedLine.Inmate_Number.Trim)
                    If zResident Is Nothing Then
                        _Residents.DBFind(False, FinancialEntityList.DBFindEnum.BookingID, zParsedLine.BookingNumber.Trim)
                        zResident = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, zParsedLine.BookingNumber.Trim)
                        If zResident Is Nothing Then
                            zResident = _Residents.NewEntity
                            zResident.PrivilegeLevel = 5
                        End If
                    End If
                End If

                Dim phoneOrderID As Integer
                ' Digits of the inmate number become the phone order ID, e.g. "A-012345" gives
                ' 12345. A number with no digits, or too many for an Integer, makes Parse throw,
                ' and the inmate is logged and skipped.
                phoneOrderID = Integer.Parse(System.Text.RegularExpressions.Regex.Replace(zParsedLine.Inmate_Number.Trim, "[^\d]", ""))
                ' Fields are written only when CompareInformationFields returns True; Nothing
                ' fills the arguments this roster has no value for.
                If zResident.CompareInformationFields(zParsedLine.Inmate_Number, zParsedLine.BookingNumber, zParsedLine.First_Name, zParsedLine.Middle_Name, zParsedLine.Last_Name, Nothing, Nothing, zParsedLine.DOB, zParsedLine.BookingDate, zParsedLine.Block, zParsedLine.Cell, zParsedLine.Bed, Nothing, True, Nothing, Nothing, zParsedLine.ArrestAgency, phoneOrderID, Nothing, zParsedLine.Sex, 0) Then
                    zResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    zResident.FirstName = zParsedLine.First_Name
                    zResident.LastName = zParsedLine.Last_Name
                    zResident.MiddleName = zParsedLine.Middle_Name
                    zResident.Location1 = zParsedLine.Block
                    zResident.Location2 = zParsedLine.Cell
                    zResident.Location3 = zParsedLine.Bed
                    zResident.BookInDate = zParsedLine.BookingDate
                    zResident.ResidentIDString = zParsedLine.Inmate_Number
                    zResident.PhoneOrderID = phoneOrderID
                    zResident.BookingID = zParsedLine.BookingNumber
                    zResident.Birthday = zParsedLine.DOB
                    zResident.HeldForAgency = zParsedLine.ArrestAgency
                    zResident.Gender = zParsedLine.Sex
                    ' New residents are opened, closed ones reopened and active ones updated;
                    ' opens and reopens both count toward _Opened.
                    If zResident.IsNew Then
                        zResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), DateTime.Now, DateTime.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                        _Opened += 1
                    ElseIf zResident.IsActive = False Then
                        zResident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
                        _Opened += 1
                    Else
                        zResident.DBUpdate(Nothing)
                        _Updated += 1
                    End If
                End If
            Catch ex As Exception
                EventLogEntry(Me.GetType, "eForce Resident Error Importing Resident: " & zParsedLine.Inmate_Number & " Err: " & ex.ToString & vbNewLine & ex.StackTrace, EventLogType.Error)
            End Try
            ' Added outside the Try, so an inmate whose import failed still counts as found and is
            ' not closed by CloseInactive.
            _FoundInmates.Add(zParsedLine.Inmate_Number)
        Next

        Try
            ' Runs only after every inmate is processed, because it relies on the complete
            ' _FoundInmates list.
            Me.CloseInactive()
        Catch ex As Exception
            EventLogEntry(Me.GetType, "eForce Resident Error Closing Inactive Residents: " & ex.ToString & vbNewLine & ex.StackTrace, EventLogType.Error)
        End Try

        ' The summary is logged only when at least one account changed.
        If _Updated + _Closed + _Opened > 0 Then
            EventLogEntry(Me.GetType, "eForce Interface Opened: " & _Opened.ToString & ", Closed: " & _Closed.ToString & ", Updated: " & _Updated.ToString & " accounts.", EventLogType.Information)
        End If

    End Sub

    ''' <summary>
    ''' Does nothing unless more than two inmates were found, so an empty or nearly empty report
    ''' (e.g. two inmates) closes nobody.
    ''' </summary>
    Protected Function CloseInactive() As String
        Dim zResponse As String
        Dim zResident As FinancialEntity

        If _FoundInmates.Count > 2 Then
            '------------------------------------------------------------------------------
            'Retrieve all active residents and set to inactive
            '------------------------------------------------------------------------------
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            ' Residents were reloaded so those opened in this run are included; each active
            ' resident missing from the report is handled below.
            For Each zResident In _Residents
                'If not found in import then close the resident
                If Not _FoundInmates.Contains(zResident.ResidentIDString) Then
                    'No Balance free to close without adjustments
                    If zResident.GetPrimaryAccountBalance = 0 Then
                        ' A zero primary balance allows an immediate automatic release.
                        _Closed += 1

                        zResident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Automatic, "", "AUTOMATIC RELEASE BY LANDAVEL", 0, False, 0, False, DateNow, DateNow, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
                    Else
                        'If not already set to RELEASED then set location 1 = RELEASED
                        If zResident.Location1 <> "RELEASED" Then
                            ' A resident with a balance stays open, with Location1 "RELEASED" and
                            ' the other locations cleared; the check above keeps it from being
                            ' counted and saved again on later runs.
                            _Updated += 1
                            zResident.Location1 = "RELEASED"
                            zResident.Location2 = ""
                            zResident.Location3 = ""
                            zResident.Location4 = ""
                            zResident.DBUpdate(Nothing)
                        End If
                    End If
                End If
            Next
        End If
        Return zResponse
    End Function

    ''' <summary>
    ''' Child element names are matched exactly and case-sensitively after trimming; unknown
    ''' elements are ignored, and a repeated element keeps its last value.
    ''' </summary>
    Private Function ParseXMLLine(ByVal InmateNode As System.Xml.XmlNode) As ImportLine
        Dim zParsed As New ImportLine

        ' Any exception is swallowed, so a partly filled line is returned with defaults in the
        ' remaining fields.
        Try

            zParsed.BookingNumber = String.Empty
            zParsed.Inmate_Number = String.Empty
            zParsed.Last_Name = String.Empty
            zParsed.First_Name = String.Empty
            zParsed.Middle_Name = String.Empty
            zParsed.Sex = String.Empty
            ' 1900-01-01 marks a missing or invalid value in all three date fields.
            zParsed.DOB = New Date(1900, 1, 1)
            zParsed.Classification = String.Empty
            zParsed.Status = String.Empty
            zParsed.ArrestAgency = String.Empty
            zParsed.ArrestOfficer = String.Empty
            zParsed.BookingDate = New Date(1900, 1, 1)
            zParsed.ScheduledReleaseDate = New Date(1900, 1, 1)
            zParsed.Block = String.Empty
            zParsed.Cell = String.Empty
            zParsed.Bed = String.Empty

            For Each iNode As System.Xml.XmlNode In InmateNode.ChildNodes
                If (iNode.Name.Trim = "BookingNumber") Then
                    zParsed.BookingNumber = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "Inmate_Number") Then
                    zParsed.Inmate_Number = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "Last_Name") Then
                    zParsed.Last_Name = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "First_Name") Then
                    zParsed.First_Name = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "Middle_Name") Then
                    zParsed.Middle_Name = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "Sex") Then
                    ' Only the first character is kept, e.g. "Female" gives "F"; an empty Sex
                    ' element gives "M", while a missing one leaves the empty default.
                    If (iNode.InnerText.Trim.Length > 0) Then
                        zParsed.Sex = iNode.InnerText.Trim.Substring(0, 1)
                    Else
                        zParsed.Sex = "M"
                    End If
                End If
                If (iNode.Name.Trim = "DOB") Then
                    ' IsDate and CDate use the current culture, so the order of day and month in a
                    ' value such as 03/04/1990 depends on the culture.
                    If IsDate(iNode.InnerText.Trim) Then
                        zParsed.DOB = CDate(iNode.InnerText.Trim)
                    Else
                        zParsed.DOB = New Date(1900, 1, 1)
                    End If
                End If
                If (iNode.Name.Trim = "Classification") Then
                    zParsed.Classification = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "Status") Then
                    zParsed.Status = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "ArrestAgency") Then
                    zParsed.ArrestAgency = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "ArrestOfficer") Then
                    zParsed.ArrestOfficer = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "BookingDate") Then
                    If IsDate(iNode.InnerText.Trim) Then
                        zParsed.BookingDate = CDate(iNode.InnerText.Trim)
                    Else
                        zParsed.BookingDate = New Date(1900, 1, 1)
                    End If
                End If
                If (iNode.Name.Trim = "ScheduledReleaseDate") Then
                    If IsDate(iNode.InnerText.Trim) Then
                        zParsed.ScheduledReleaseDate = CDate(iNode.InnerText.Trim)
                    Else
                        zParsed.ScheduledReleaseDate = New Date(1900, 1, 1)
                    End If
                End If
                If (iNode.Name.Trim = "Block") Then
                    zParsed.Block = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "Cell") Then
                    zParsed.Cell = iNode.InnerText.Trim
                End If
                If (iNode.Name.Trim = "Bed") Then
                    zParsed.Bed = iNode.InnerText.Trim
                End If
            Next

        Catch ex As Exception

        End Try

        Return zParsed

    End Function

End Class
