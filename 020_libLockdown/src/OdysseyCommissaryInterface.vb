' Maintains residents from a comma-separated file driven by the TFFileFromString base class. The
' base class passes one line at a time to ProcessImportLine, which creates or updates the resident
' and posts a cash receipt so the stored balance matches the file. AfterImport closes every active
' resident whose ID was not in the file and then raises ImportComplete. ImportedEntityIdList
' carries the IDs between those two steps. ExportLANDAVELInformation and AddExportLine build an
' invoice's commissary charges into the shared APIMessage string, post it through PostXML to a web
' service, and store the returned transaction ID against the invoice.
Imports System.ServiceModel
Imports System.Xml

Imports System.IO
Imports libLockdown.OdysseyInterface

Public Class OdysseyCommissaryInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' Filled by ProcessImportLine with the trimmed ID of each line before any database work, and
    ''' read by AfterImport. It is never cleared by this class.
    ''' </summary>
    Public ImportedEntityIdList As New ArrayList
    Private Structure ImportLine
        Dim ID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Location As String
        Dim DOB As Date
        Dim Gender As String
        Dim balance As Double
        Dim BookingID As String

    End Structure
    Private APIMessage As String = ""

    ''' <summary>
    ''' Field indexes after the line is split on commas. Indexes 6 and 7 are not read. Each line
    ''' needs at least 11 fields or ParseWiseImportLine throws an index error.
    ''' </summary>
    Public Enum WiseImportFormat
        ID = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Location = 4
        BookingID = 5
        DOB = 8
        Gender = 9
        Balance = 10
    End Enum

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim ImportedLine As ImportLine
        Dim resident As FinancialEntity
        Dim ResidentFromLockDown As FinancialEntityList = New FinancialEntityList
        Dim result As String

        ImportedLine = ParseWiseImportLine(Line, LineNumber)

        ' An existing resident is matched by ID; with no match, a new entity is created from the
        ' same list.
        ResidentFromLockDown.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportedLine.ID.Trim)

        ImportedEntityIdList.Add(ImportedLine.ID)

        If ResidentFromLockDown.Count < 1 Then
            resident = ResidentFromLockDown.NewEntity
        Else
            resident = ResidentFromLockDown(0)
        End If

        resident.ResidentIDString = ImportedLine.ID
        resident.LastName = ImportedLine.LastName
        resident.FirstName = ImportedLine.FirstName
        resident.MiddleName = ImportedLine.MiddleName
        resident.Location1 = ImportedLine.Location
        resident.Gender = ImportedLine.Gender
        resident.Birthday = ImportedLine.DOB
        resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        resident.BookingID = ImportedLine.BookingID

        Dim balance As Double = ImportedLine.balance

        If resident.IsNew Then
            ' The file balance becomes cents for the opening amount: 12.34 gives 1234.
            resident.OpenEntity(db, CLng(balance * 100), Transaction.AddTypeEnum.Import, "IMPORTED BALANCE")
        Else
            If Not resident.IsActive Then
                ' Reopening happens before the field update is saved.
                resident.ReopenEntity()
            End If
            resident.DBUpdate(Nothing)
            ' The difference between the file amount in cents and the current primary balance is
            ' posted as a cash receipt. For example, a file amount of 12.34 against a balance of
            ' 1000 posts 234, and a lower file amount posts a negative receipt.
            Dim change As Long = CLng(balance * 100 - resident.GetPrimaryAccountBalance())
            If change <> 0 Then
                resident.CashReceipt(db, Nothing, change, resident.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow, "")
            End If
        End If

        Return result
    End Function

    Private Function ParseWiseImportLine(Line As String, LineNumber As Integer) As ImportLine
        ' All double quotes are removed before splitting, so a quoted field that contains a comma
        ' still splits and shifts every later column.
        Line = Line.Replace("""", "")
        Dim LineParts As String() = Line.Split(CChar(","))
        Dim result As ImportLine
        result.ID = LineParts(WiseImportFormat.ID).Trim
        result.LastName = LineParts(WiseImportFormat.LastName).Trim
        result.FirstName = LineParts(WiseImportFormat.FirstName).Trim
        result.MiddleName = LineParts(WiseImportFormat.MiddleName).Trim
        result.Location = LineParts(WiseImportFormat.Location).Trim

        Dim dateString As String = LineParts(WiseImportFormat.DOB).Trim
        ' Only an 8-character yyyyMMdd value sets DOB, so "19850307" becomes 7 March 1985. Any
        ' other length leaves DOB at the default Date.
        If dateString.Length = 8 Then
            Dim year As String = dateString.Substring(0, 4)
            Dim month As String = dateString.Substring(4, 2)
            Dim day As String = dateString.Substring(6, 2)
            result.DOB = New Date(CInt(year), CInt(month), CInt(day))
        End If

        result.Gender = LineParts(WiseImportFormat.Gender).Trim

        ' CDbl parses with the current culture and throws on a non-numeric value, which aborts
        ' that line.
        result.balance = CDbl(LineParts(WiseImportFormat.Balance).Trim())

        result.BookingID = LineParts(WiseImportFormat.BookingID).Trim

        Return result
    End Function

    Protected Overrides Function BeforeImport() As String
        Dim result As String
        Return result
    End Function
    Protected Overrides Function AfterImport() As String
        Dim result As String
        Dim FinancialEntities As New FinancialEntityList
        ' Closes each active resident whose ResidentIDString, compared case-sensitively, was not
        ' imported during this run. A file that leaves out residents therefore closes their
        ' accounts.
        FinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim LockDownResident As FinancialEntity = New FinancialEntity
        For Each LockDownResident In FinancialEntities
            If Not ImportedEntityIdList.Contains(LockDownResident.ResidentIDString) Then
                LockDownResident.CloseEntity(Nothing)
            End If
        Next
        RaiseEvent ImportComplete()
        Return result
    End Function
    Public Event ImportComplete()

    Public Function ExportLANDAVELInformation(InvoiceID As Long, StreamExport As Stream, ByRef DebugInformation As String) As String
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim InvoiceDetails As New InvoiceDetailList
        Dim InvoiceEntities As New FinancialEntityList
        Dim Invoices As New InvoiceList
        Dim CommissaryTransactionID As String = ""
        Dim GenInvoice As Invoice
        Dim Resident As FinancialEntity
        Dim tmpNewInterfaceTransactionDetail As InterfaceTransactionDetail
        Dim tmpExistingInterfaceTransactionDetailList As InterfaceTransactionDetailList
        Dim InvoiceDetail As InvoiceDetail

        ' Export proceeds only when the invoice, its ordering residents and its detail lines are
        ' all found. Otherwise the empty transaction ID is returned.
        Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
        InvoiceEntities.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)
        InvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)

        If Invoices.Count > 0 And InvoiceEntities.Count > 0 And InvoiceDetails.Count > 0 Then
            GenInvoice = Invoices(0)
            ' Starting this assignment resets APIMessage. AddExportLine then appends one Message
            ' element per resident, and the closing tag is added after the loop.
            APIMessage = "<Transaction ReferenceNumber=""" & GenInvoice.Reference & """ Source=""LockDown"" TransactionType=""AddInmateAccountDeduction"">" & vbCrLf
            For Each Resident In InvoiceEntities
                ' The filter limits the detail list to this resident's lines before AddExportLine
                ' sums them.
                InvoiceDetails.ActivateFilter("OrderEntityID = " & Resident.EntityID)
                AddExportLine(Resident, GenInvoice, InvoiceDetails)
            Next
            APIMessage &= "</Transaction>"
            EventLogEntry(Me.GetType(), APIMessage, EventLogType.Information)
            Try
                ' If the post fails, the debug text is written to a file in the site folder, or to
                ' a fixed path on drive C if the path cannot be built. The exception is then
                ' rethrown, so no interface record is saved.
                CommissaryTransactionID = OdysseyCommissaryInterface.PostXML(Globals.GlobalSettings.UserOptions.OdysseyInterfaceEndpoint, APIMessage, DebugInformation)
            Catch ex As Exception
                Try
                    _FileName = System.IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "OdysseyInformation.txt")
                    _SharedDocumentFileName = System.IO.Path.Combine("[SiteFolder]", "OdysseyInformation.txt")
                Catch exl As Exception
                    _FileName = "C:\OdysseyInformation.txt"
                End Try
                _FileContents.Append(DebugInformation)
                If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                    ExportFile()
                Else
                    ExportSharedFolder()
                End If
                Throw ex
            End Try
            ' Links the transaction ID returned by the service to this invoice's ID under the
            ' Odyssey interface code.
            tmpExistingInterfaceTransactionDetailList = New InterfaceTransactionDetailList
            tmpNewInterfaceTransactionDetail = tmpExistingInterfaceTransactionDetailList.NewInterfaceTransactionDetail
            tmpNewInterfaceTransactionDetail.InterfaceTransactionID = CommissaryTransactionID
            tmpNewInterfaceTransactionDetail.TransactionID = GenInvoice.InvoiceID
            tmpNewInterfaceTransactionDetail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.Odyssey
            tmpNewInterfaceTransactionDetail.DBNew()
        End If

        Return CommissaryTransactionID
    End Function

    ''' <summary>
    ''' Sums TotalAmount over the filtered detail lines and builds a summary such as "2 - Soap | 1 -
    ''' Comb", then appends one Message element to APIMessage. It throws when no lines remain after
    ''' filtering.
    ''' </summary>
    Private Function AddExportLine(Resident As FinancialEntity, invoice As Invoice, InvoiceDetails As InvoiceDetailList)
        Dim TotalCharge As Integer
        Dim SummaryString As String = ""
        Dim TMPInvoiceDetail As InvoiceDetail

        If InvoiceDetails.Count > 0 Then
            For Each TMPInvoiceDetail In InvoiceDetails
                TotalCharge += TMPInvoiceDetail.TotalAmount()
                If SummaryString.Trim.Length > 0 Then SummaryString &= " | "

                SummaryString &= TMPInvoiceDetail.QtyShipped & " - " & Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, TMPInvoiceDetail.ProductID).ShortDescription
            Next
        Else
            Throw New Exception("Error exporting resident balances.  Invoice Details not found")
        End If

        APIMessage &= "<Message MessageType=""AddInmateAccountDeduction"" NodeID=""3100"" ReferenceNumber=""" & invoice.Reference & """ UserID=""1"" Source=""LockDown"">" & vbCrLf
        APIMessage &= "<JailingID>" & Resident.BookingID & "</JailingID>" & vbCrLf
        APIMessage &= "<TransactionDate>" & invoice.DateFinalized.ToShortDateString & "</TransactionDate>" & vbCrLf
        APIMessage &= "<Type>COMDED</Type>" & vbCrLf
        APIMessage &= "<Amount>" & MoneyFormatShort(TotalCharge) & "</Amount>" & vbCrLf
        ' Removes &, <, >, ' and the left single quote, and turns ñ into n, so product text can
        ' sit inside the XML without escaping.
        APIMessage &= "<Comment>" & SummaryString.Trim.Replace("&", "").Replace("<", "").Replace(">", "").Replace("'", "").Replace("ñ", "n").Replace("‘", "") & "</Comment>" & vbCrLf
        APIMessage &= "</Message>" & vbCrLf
    End Function

    ''' <summary>
    ''' Sends the XML with the configured site code and timeout, logs the raw response, and returns
    ''' both request and response through DebugInformation. The transaction ID is extracted by
    ''' ParseResponse.
    ''' </summary>
    Public Overloads Shared Function PostXML(url As String, xml As String, ByRef DebugInformation As String) As String
        Dim WebService As New OdysseyInterface.APIWebService
        Dim ResponseString As String = ""

        WebService.Url = url
        WebService.Timeout = Globals.GlobalSettings.UserOptions.OdysseyExportTimeout

        ResponseString = WebService.OdysseyTxnExecution(xml, Globals.GlobalSettings.UserOptions.OdysseyInterfaceSiteCode)
        EventLogEntry(GetType(OdysseyCommissaryInterface), ResponseString, EventLogType.Information)
        DebugInformation = xml & vbCrLf & ResponseString
        Return ParseResponse(ResponseString)
    End Function

    ''' <summary>
    ''' XmlResolver is set to Nothing so loading the response resolves no external resources. The
    ''' text of the first TransactionID element is returned. A response without one throws, and
    ''' malformed XML makes LoadXml throw.
    ''' </summary>
    Private Overloads Shared Function ParseResponse(ResponseString As String) As String
        Dim TransactionDocument As XmlDocument = New XmlDocument
        Dim CommissaryTransactionID As String = "0"
        TransactionDocument.XmlResolver = Nothing
        TransactionDocument.LoadXml(ResponseString)

        If TransactionDocument.GetElementsByTagName("TransactionID").Count > 0 Then
            CommissaryTransactionID = TransactionDocument.GetElementsByTagName("TransactionID").Item(0).InnerText
        Else
            Throw New Exception("No transaction ID returned.")
        End If

        Return CommissaryTransactionID
    End Function


End Class
