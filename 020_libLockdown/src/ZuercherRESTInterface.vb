' Pulls the current inmate roster from a web service as XML and reconciles it with the resident
' records held through FinancialEntityList. Import fetches the response body into XMLContent and
' loads the active residents into _AllResidents, then ParseXMLLine turns each item element into an
' InmateLine. VerifyInmateData skips records that already match a stored resident, and
' ImportResident creates, reopens or updates the rest. Every resident ID that matched or was
' written goes into _FoundInmates, which CloseInactiveInmates uses at the end to clear locations
' of, and close, active residents absent from the feed.
Imports System.Net
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.Globalization
Imports libLockdown.ZuercherRESTInterface.InmateLine
Imports System.ServiceModel.Channels

Public Class ZuercherRESTInterface
    ''' <summary>
    ''' Raw response body, set by Import and read by ParseXMLLine, so it must be filled before
    ''' ParseXMLLine runs.
    ''' </summary>
    Private XMLContent As String = ""
    ''' <summary>
    ''' Cache of active residents, loaded in Import before parsing so VerifyInmateData and
    ''' ImportResident can look up by resident ID string; CloseInactiveInmates reloads it.
    ''' </summary>
    Private _AllResidents As FinancialEntityList = New FinancialEntityList
    ''' <summary>
    ''' Resident ID strings of every feed record that matched or was written; CloseInactiveInmates
    ''' treats any active resident not listed here as gone from the feed.
    ''' </summary>
    Private _FoundInmates As ArrayList = New ArrayList
    ''' <summary>
    ''' Number of records ImportResident wrote, reported in Import's log entry.
    ''' </summary>
    Private _UpdatedInmates As Integer = 0

    ''' <summary>
    ''' One parsed feed record. Birthday and BookingDate hold 1 Jan 1800 to mean missing or
    ''' unparseable; VerifyInmateData treats that value as matching anything and ImportResident
    ''' never stores it.
    ''' </summary>
    Structure InmateLine
        Dim BookingNumber As String
        Dim JCA As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Suffix As String
        Dim Race As String
        Dim Sex As String
        Dim Birthday As DateTime
        Dim BookingDate As DateTime
        Dim Annex As String
        Dim FloorNumber As String
        Dim Block As String
        Dim Cell As String
        Dim BedNumber As String
    End Structure

    Class MyPolicy
        Implements ICertificatePolicy
        ''' <summary>
        ''' Accepts the server certificate only when no certificate problem was reported, that is
        ''' when certificateProblem is zero.
        ''' </summary>
        Function CheckValidationResult(srvPoint As ServicePoint, cert As X509Certificate, request As WebRequest, certificateProblem As Integer) As Boolean Implements ICertificatePolicy.CheckValidationResult
            Return certificateProblem = 0
        End Function
    End Class

    Public Sub Import()
        Dim RestClient As HttpWebRequest
        Dim WebResponse As HttpWebResponse = Nothing

        Try
            ' CertificatePolicy is process-wide, so this applies to later ServicePointManager
            ' requests in the process, not only this one.
            ServicePointManager.CertificatePolicy = New MyPolicy()
            RestClient = CType(WebRequest.Create(GlobalSettings.UserOptions.ZuercherWSEndpoint), HttpWebRequest)
            ' Credentials are sent as custom Username and Password request headers taken from the
            ' user options.
            RestClient.Headers.Add("Username", GlobalSettings.UserOptions.ZuercherWSUser)
            RestClient.Headers.Add("Password", GlobalSettings.UserOptions.ZuercherWSPassword)

            WebResponse = CType(RestClient.GetResponse(), HttpWebResponse)

            Dim SR As StreamReader = New StreamReader(WebResponse.GetResponseStream())
            XMLContent = SR.ReadToEnd()

            ' The cache must be loaded before parsing, since each record's match check and lookup
            ' read it.
            _AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

            ParseXMLLine()


        Finally
            ' Runs whether or not the request or parsing threw, so the logged count may be
            ' partial; since there is no Catch, any exception still reaches the caller afterwards.
            If WebResponse IsNot Nothing Then WebResponse.Close()
            EventLogEntry(Me.GetType(), "Zuercher interface updated " & _UpdatedInmates.ToString & " accounts.", EventLogType.Information)
        End Try
        Exit Sub

    End Sub

    Public Function ParseXMLLine()
        Dim xmlDoc As New XmlDocument
        xmlDoc.LoadXml(XMLContent)

        ' Every element named data is scanned, but only those whose first attribute has the value
        ' item are treated as records.
        Dim elemList As XmlNodeList = xmlDoc.GetElementsByTagName("data")

        For Each Element As XmlNode In elemList
            If (Element.Attributes.Count > 0 AndAlso Element.Attributes(0).Value = "item") Then
                ' Fields start empty and dates at the 1800 sentinel, so a missing child element
                ' leaves a known default.
                Dim CurrentLine As InmateLine = Nothing
                    CurrentLine.BookingNumber = ""
                    CurrentLine.JCA = ""
                    CurrentLine.FirstName = ""
                    CurrentLine.MiddleName = ""
                    CurrentLine.LastName = ""
                    CurrentLine.Suffix = ""
                    CurrentLine.Race = ""
                    CurrentLine.Sex = ""
                    CurrentLine.Birthday = New Date(1800, 1, 1)
                    CurrentLine.BookingDate = New Date(1800, 1, 1)
                    CurrentLine.Annex = ""
                    CurrentLine.FloorNumber = ""
                    CurrentLine.Block = ""
                    CurrentLine.Cell = ""
                    ' An error inside one record is logged and the loop moves on, so one bad item
                    ' does not stop the rest.
                    Try
                        For Each SubElement As XmlNode In Element.ChildNodes
                            If SubElement.InnerText IsNot Nothing Then
                                Dim Value As String = SubElement.InnerText.Trim
                                Select Case SubElement.Name
                                    Case "jacket_number"
                                        CurrentLine.JCA = Value
                                    Case "inmate_number"
                                        CurrentLine.BookingNumber = Value
                                    Case "first_name"
                                        CurrentLine.FirstName = Value
                                    Case "middle_name"
                                        CurrentLine.MiddleName = Value
                                    Case "last_name"
                                        CurrentLine.LastName = Value
                                    Case "sex"
                                        ' Any value other than MALE, compared case-insensitively,
                                        ' becomes F; a missing sex element leaves Sex empty.
                                        If Value.ToUpper = "MALE" Then
                                            CurrentLine.Sex = "M"
                                        Else
                                            CurrentLine.Sex = "F"
                                        End If
                                    Case "race"
                                        CurrentLine.Race = Value
                                    Case "dob"
                                        Try
                                            Dim usDtfi = CultureInfo.InvariantCulture
                                            ' The parsed Date passes through a String and is
                                            ' converted back; if ParseExact throws, the empty
                                            ' Catch leaves Birthday at the sentinel.
                                            Dim Therestult As String = Date.ParseExact(Value, "yyyy-MM-dd", usDtfi)
                                            If IsDate(Therestult) Then
                                                CurrentLine.Birthday = Therestult
                                            Else
                                                CurrentLine.Birthday = New Date(1800, 1, 1)
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Case "admission_date_time"
                                        Try
                                            Dim usDtfi = CultureInfo.InvariantCulture
                                            Dim Therestult As String
                                            ' Tries whole seconds with a UTC offset first, then
                                            ' six fractional-second digits with an offset; if both
                                            ' fail, the outer Catch keeps the sentinel.
                                            Try
                                                Therestult = Date.ParseExact(Value, "yyyy-MM-dd HH:mm:sszzz", usDtfi)
                                            Catch ex As Exception
                                                Therestult = Date.ParseExact(Value, "yyyy-MM-dd HH:mm:ss.ffffffzzz", usDtfi)
                                            End Try
                                            If IsDate(Therestult) Then
                                                CurrentLine.BookingDate = Therestult
                                            Else
                                                CurrentLine.BookingDate = New Date(1800, 1, 1)
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Case "current_cell"
                                        ' Hyphen-separated parts fill Annex, Block, FloorNumber
                                        ' and Cell in that order, so A-2-3-14 gives Annex A, Block
                                        ' 2, FloorNumber 3, Cell 14; missing trailing parts stay
                                        ' empty and extra parts are ignored.
                                        Dim values() = Value.Split("-")
                                        If values.Length > 0 Then CurrentLine.Annex = values(0)
                                        If values.Length > 1 Then CurrentLine.Block = values(1)
                                        If values.Length > 2 Then CurrentLine.FloorNumber = values(2)
                                        If values.Length > 3 Then CurrentLine.Cell = values(3)
                                End Select
                            End If
                        Next

                        ' A False result means the resident is unchanged; it has already been
                        ' marked found and is not written again.
                        If VerifyInmateData(CurrentLine) = True Then
                            Call ImportResident(CurrentLine)
                        End If
                    Catch ex As Exception
                        EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
                    End Try
                End If
        Next

        ' This must run after every record has been processed, because it relies on _FoundInmates
        ' being complete. Its errors are logged.
        Try
            Call CloseInactiveInmates()
        Catch ex As Exception
            EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
        End Try


    End Function

    ''' <summary>
    ''' Returns True when the record needs writing: either no cached active resident has this JCA as
    ''' its resident ID string, or some compared field differs. Only on a full match does it add the
    ''' ID to _FoundInmates; ImportResident adds the others.
    ''' </summary>
    Public Function VerifyInmateData(Linedata As InmateLine) As Boolean
        Dim Retval As Boolean = True
        Dim CurrentResident As FinancialEntity = _AllResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Linedata.JCA.Trim)

        If CurrentResident IsNot Nothing Then
            ' Race is compared after mapping through RaceToEthnicCode, so two different unmapped
            ' race codes count as equal.
            If (CurrentResident.BookingID = Linedata.BookingNumber) AndAlso
                    (CurrentResident.FirstName = Linedata.FirstName) AndAlso
                    (CurrentResident.MiddleName = Linedata.MiddleName) AndAlso
                    (CurrentResident.EthnicCode = RaceToEthnicCode(Linedata.Race)) AndAlso
                    (CurrentResident.LastName = Linedata.LastName) AndAlso
                    ((CurrentResident.Birthday = Linedata.Birthday) OrElse (Linedata.Birthday = New DateTime(1800, 1, 1))) AndAlso
                    (CurrentResident.Location1 = Linedata.Annex) AndAlso
                    (CurrentResident.Location2 = Linedata.Block) AndAlso
                    (CurrentResident.Location3 = Linedata.FloorNumber) AndAlso
                    (CurrentResident.Location4 = Linedata.Cell) AndAlso
                    (CurrentResident.Gender = Linedata.Sex) AndAlso
                    ((CurrentResident.BookInDate = Linedata.BookingDate) OrElse (Linedata.BookingDate = New DateTime(1800, 1, 1))) Then

                Retval = False
                _FoundInmates.Add(CurrentResident.ResidentIDString)
            End If
        End If

        Return Retval
    End Function

    ''' <summary>
    ''' Looks for the resident in the active cache, then in the database by resident ID string, then
    ''' by booking ID, and creates a new entity only if all three miss. Record fields then overwrite
    ''' the stored ones, except sentinel dates.
    ''' </summary>
    Public Sub ImportResident(LineData As InmateLine)
        Dim CurrentResident As financialentity
        Dim isNew As Boolean = False
        Dim Residents As FinancialEntityList = New FinancialEntityList
        Dim Contacts As ContactList = New ContactList
        Dim i As Integer


        CurrentResident = _AllResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.JCA.Trim())

        If (CurrentResident Is Nothing) Then
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.JCA.Trim)

            If Residents.Count > 0 Then
                CurrentResident = Residents(0)
            Else
                ' Reached only when the resident ID string found nothing, so a record with an
                ' unknown JCA but a known booking number updates that existing resident and
                ' replaces its resident ID string.
                Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.BookingNumber.Trim)
                If Residents.Count > 0 Then
                    CurrentResident = Residents(0)
                End If
            End If
        End If

        If (CurrentResident Is Nothing) Then
            CurrentResident = Residents.NewEntity
        End If

        CurrentResident.BookingID = LineData.BookingNumber
        CurrentResident.ResidentIDString = LineData.JCA
        CurrentResident.FirstName = LineData.FirstName
        CurrentResident.MiddleName = LineData.MiddleName
        CurrentResident.LastName = LineData.LastName
        CurrentResident.Location1 = LineData.Annex
        CurrentResident.Location2 = LineData.Block
        CurrentResident.Location3 = LineData.FloorNumber
        CurrentResident.Location4 = LineData.Cell

        If (LineData.BookingDate <> New DateTime(1800, 1, 1)) Then
            CurrentResident.BookInDate = LineData.BookingDate
        End If

        If (LineData.Birthday <> New DateTime(1800, 1, 1)) Then
            CurrentResident.Birthday = LineData.Birthday
        End If
        CurrentResident.Gender = LineData.Sex
        ' DOCNumber receives the booking number, the same value as BookingID.
        CurrentResident.DOCNumber = LineData.BookingNumber
        CurrentResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        CurrentResident.EthnicCode = RaceToEthnicCode(LineData.Race)

        ' New entities are opened as imports using the admit-kit settings from the user options;
        ' inactive ones are reopened; active ones are just saved.
        If CurrentResident.IsNew Then
            CurrentResident.OpenEntity(GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Now, Now, "", 0L, 0L, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            isNew = True
        Else
            If Not CurrentResident.IsActive Then
                CurrentResident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                CurrentResident.DBUpdate()
            End If
        End If
        ' Recorded whether new, reopened or updated, so CloseInactiveInmates leaves this resident
        ' alone.
        _FoundInmates.Add(CurrentResident.ResidentIDString)
        _UpdatedInmates += 1
    End Sub

    Private Function RaceToEthnicCode(Race As String) As FinancialEntity.EthnicGroupEnum
        Select Case Race.ToUpper
            Case "W"
                Return FinancialEntity.EthnicGroupEnum.White
            Case "B"
                Return FinancialEntity.EthnicGroupEnum.Black
            Case "I"
                Return FinancialEntity.EthnicGroupEnum.Native_American
            Case Else
                Return FinancialEntity.EthnicGroupEnum.Unspecified
        End Select
    End Function

    Public Sub CloseInactiveInmates()
        Dim CurrentResident As FinancialEntity

        ' Reloads active residents so those opened or reopened during this run are included; they
        ' are already in _FoundInmates and so are skipped.
        _AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        For Each CurrentResident In _AllResidents
            If _FoundInmates.Contains(CurrentResident.ResidentIDString) = False Then
                ' Locations are cleared and saved only if any is non-empty, avoiding a write for
                ' residents already without a location.
                If (CurrentResident.Location1 <> "") OrElse (CurrentResident.Location2 <> "") OrElse (CurrentResident.Location3 <> "") OrElse (CurrentResident.Location4 <> "") Then
                    CurrentResident.Location1 = ""
                    CurrentResident.Location2 = ""
                    CurrentResident.Location3 = ""
                    CurrentResident.Location4 = ""
                    CurrentResident.DBUpdate()
                End If

                ' Only residents whose primary account balance is exactly zero are closed; the
                ' rest stay active with blank locations.
                If CurrentResident.GetPrimaryAccountBalance = 0 Then
                    CurrentResident.CloseEntity(Nothing)
                End If
            End If
        Next

    End Sub
End Class
