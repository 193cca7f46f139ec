''' <summary>
''' Holds three file jobs that share the TFFileFromString base. WarehouseCreditExport writes, for
''' each customer site, a text file of order quantities still unshipped, and sends every non-empty
''' file only after all sites are written. BellanexBillImport handles pipe-delimited lines one at a
''' time, billing each resident under a single batch transaction that BeforeImport creates and
''' AfterImport totals. WesternUnionDepositImport only collects comma-separated lines during the
''' import. Its AfterImport then resolves residents and facilities in bulk, posts each new deposit,
''' and books one ACH receipt per facility.
''' </summary>
Public Class WarehouseCreditExport
    Inherits TFFileFromString


    ''' <summary>
    ''' Carries what ExportAllCredits needs to send one finished file, so that sending can wait
    ''' until every site has been exported.
    ''' </summary>
    Private Class ExportItem
        Public Property Code As String
        Public Property Filename As String
        Public Property WebServiceFiletransfer As Boolean
        Public Property WebpackEmailCode As String


        Public Sub New(ByVal Codein As String, ByVal Filenamein As String, ByVal WebServiceFiletransferin As Boolean, ByVal WebpackEmailCodein As String)
            Code = Codein
            Filename = Filenamein
            WebServiceFiletransfer = WebServiceFiletransferin
            WebpackEmailCode = WebpackEmailCodein
        End Sub
    End Class

    ''' <summary>
    ''' Uses a fresh exporter per site, so the invoice hashtables start empty for each customer. A
    ''' site whose export wrote nothing is left out of the send list.
    ''' </summary>
    Public Shared Sub ExportAllCredits(ByVal ExportDate As DateTime)
        Dim ExportList As New List(Of WarehouseCreditExport.ExportItem)
        For Each Customer In Globals.GlobalSettings.CustomerSites
            Dim _Export As New WarehouseCreditExport
            _Export.Export(Customer, ExportDate)
            If _Export.FileName.Length > 0 Then
                ' Send the file to the Webserver
                If Globals.GlobalSettings.UserOptions.EnableOnsiteInventory("") Then
                    ' With onsite inventory, web-service transfer needs both the global switch and
                    ' the customer's own flag, and the customer's email code is used. Otherwise
                    ' the global switch and the site email code apply to every customer.
                    ExportList.Add(New WarehouseCreditExport.ExportItem(Customer.GetCustomerDetail.code, _Export.FileName, Globals.GlobalSettings.UserOptions.WebserviceFileTransferEnabled("") AndAlso Customer.GetCustomerDetail.WebserviceFileTransfer, Customer.GetCustomerDetail.WebPackEmailCode))
                Else
                    ExportList.Add(New WarehouseCreditExport.ExportItem(Customer.GetCustomerDetail.code, _Export.FileName, Globals.GlobalSettings.UserOptions.WebserviceFileTransferEnabled(""), Globals.GlobalSettings.UserOptions.EmailSiteCode("")))
                End If
            End If
        Next

        ' Files are sent in the order the sites were exported.
        For Each Item In ExportList
            FileTransfer.SendFile(Item.Filename, Item.Code, Item.WebServiceFiletransfer, Item.WebpackEmailCode)
        Next
    End Sub
    ''' <summary>
    ''' Both tables are keyed by the transaction ID as an Integer. Hashtable.Add throws on a
    ''' repeated key, so each instance can run Export only once.
    ''' </summary>
    Private InvoiceReferences As New System.Collections.Hashtable
    Private InvoiceAddNumbers As New System.Collections.Hashtable

    ''' <summary>
    ''' Loads the customers verified on the given day, then their transactions and their non-voided
    ''' resident sale details. It writes one line per detail that still has quantity owed and leaves
    ''' FileName empty when no line was written.
    ''' </summary>
    Public Sub Export(ByVal Customer As FinancialEntity, ByVal ExportDay As DateTime)
        Dim Details As New InventoryDetailList
        Dim Customers As New CustomerEntityList
        Dim _Customer As CustomerEntity
        Dim Transactions As New TransactionList

        ' The name ends in an eight-digit year, month and day stamp, so a second export for the
        ' same day targets the same path.
        FileName = IO.Path.Combine(Customer.GetCustomerIOPath(True), "WarehouseCredit" & ExportDay.ToString("yyyyMMdd") & ".txt")

        ' The customer and transaction ID lists built from this result drive both of the following
        ' queries.
        Customers.DBFind(True, CustomerEntityList.DBFindEnum.VerifiedOnDateForCustomer, ExportDay, Customer.EntityID)

        Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, Customers.BuildTransactionIDList())

        Details.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByCustomerEntityIDInListNotVoided, Customers.BuildCustomerEntityIDList())

        ' Indexes each transaction's AddNumber and InvoiceID so that detail rows can look them up
        ' by TransactionID.
        For Each _Trans In Transactions
            InvoiceAddNumbers.Add(CInt(_Trans.TransactionID), _Trans.AddNumber)
            InvoiceReferences.Add(CInt(_Trans.TransactionID), _Trans.InvoiceID)
        Next

        For Each Detail In Details
            ' Skips rows with nothing ordered and rows shipped in full or beyond. For example, 5
            ' ordered and 2 shipped gives a credit line of 3, while 2 ordered and 3 shipped is
            ' skipped.
            If Detail.QtyOrdered <= 0 OrElse Detail.QtyOrdered <= Detail.QtyShipped Then
                Continue For
            End If

            _Customer = Customers.Find(CustomerEntityList.FindEnum.ByID, Detail.CustomerEntityID)

            ' Fields are written in a fixed order: add number, invoice ID, customer SSN string,
            ' product order code, then outstanding quantity.
            AddExportField(InvoiceAddNumbers(Detail.TransactionID))
            AddExportField(InvoiceReferences(Detail.TransactionID))
            AddExportField(_Customer.SSNString)
            AddExportField(Detail.ProductOrderCode)
            AddExportField(Detail.QtyOrdered - Detail.QtyShipped)

            AddNewLine()
        Next

        ' Clearing FileName here is the signal ExportAllCredits uses to skip this customer.
        If FileContents.Length > 0 Then
            ExportFile()
        Else
            FileName = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns the text that the AddExportField and AddNewLine calls accumulated in _FileContents.
    ''' </summary>
    Protected Overrides Function ExportContents() As String
        Return _FileContents.ToString
    End Function
End Class

''' <summary>
''' BillingFund must be set before the import runs, because each bill draws on it and AfterImport
''' reads its EntityID.
''' </summary>
Public Class BellanexBillImport
    Inherits libLockdown.TFFileFromString

    ''' <summary>
    ''' Holds one parsed line. Amount is kept in whole cents.
    ''' </summary>
    Private Structure BillImportLine
        Dim InmateID As String         '1  -Inmate ID
        Dim LastName As String
        Dim FirstName As String
        Dim BillType As String
        Dim Comment As String
        Dim Amount As Integer
        Dim InterfaceTransID As String

    End Structure

    Private _Bills As New ArrayList
    Private _BillingFund As FinancialEntity
    Private _BillTrans As Transaction
    ''' <summary>
    ''' A running sum in dollars of every amount recorded in this run, used for the batch comment.
    ''' </summary>
    Private _ImportTotal As Double

    Enum BellanexBillFormat
        InmateID
        LastName
        FirstName
        Comment
        Amount
        InterfaceTransID
    End Enum

    ''' <summary>
    ''' Blank lines are ignored. Every other line is checked against earlier imports by its transfer
    ''' ID before anything is billed.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        If Line.Length > 0 Then

            Dim BillData As BillImportLine
            Dim InmateName As String = ""
            Dim BillType As Integer = 0


            Dim _Details As New InterfaceTransactionDetailList
            Dim _Detail As InterfaceTransactionDetail


            BillData = ParseBillLine(Line, LineNumber)

            _Details.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, BillData.InterfaceTransID)
            ' Narrows the matches to BellanexBill records, so the same ID recorded under another
            ' interface does not block this bill.
            _Details.ActivateFilter("InterfaceCode=" & InterfaceTransactionDetail.InterfaceCodes.BellanexBill, "", DataViewRowState.CurrentRows)

            ' A transfer ID already recorded under the BellanexBill code is skipped without
            ' error, so reimporting a file does not bill twice.
            If _Details.Count = 0 Then
                Dim Entities As New FinancialEntityList
                ' The detail record links the external transfer ID to the bill. It is saved only
                ' after the inmate lookup and the amount check succeed.
                _Detail = _Details.NewInterfaceTransactionDetail
                _Detail.InterfaceTransactionID = BillData.InterfaceTransID
                _Detail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.BellanexBill

                ' Residents are matched by their ID string. Only the first match is billed.
                Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, BillData.InmateID)
                Dim Inmate As FinancialEntity
                If Entities.Count > 0 Then
                    Inmate = Entities.Item(0)
                Else
                    Throw New Exception("Inmate indicated on line " & LineNumber & " was not found in the system.")
                End If

                ' now bill the inmate into a residential bill account.
                If BillData.Amount > 0 Then
                    ' Bills under the shared batch transaction from BeforeImport, into the
                    ' inmate's primary bank account. A zero amount falls through: no bill is made,
                    ' but the detail is still saved with no TransactionID.
                    _Detail.TransactionID = Entities.Item(0).BillInternal(_BillTrans, _BillingFund, BillData.Amount, BillData.Comment & ", TransID#" & BillData.InterfaceTransID, Transaction.BillTypeEnum.SalesFees, Inmate.PrimaryBankAccountID, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, False, False, Nothing, 0)
                ElseIf BillData.Amount < 0 Then
                    Throw New Exception("Amount indicated on line " & LineNumber & " needs to be greater than 0.")
                End If

                ' Saving the detail marks the transfer ID as imported, so a reimport of this line
                ' is skipped.
                _Detail.DBNew(Nothing)
                ' Converts cents back to dollars, so 1234 adds 12.34.
                _ImportTotal += BillData.Amount / 100
            End If

        End If

    End Function

    ''' <summary>
    ''' Expects at least six pipe-separated fields in the enum's order; a shorter line throws on
    ''' indexing. The field text is not trimmed, except for the transfer ID.
    ''' </summary>
    Private Function ParseBillLine(ByVal Line As String, ByVal LineNumber As Integer) As BillImportLine
        Dim Fields() As String = Line.Split("|")
        Dim NewBillLine As BillImportLine

        NewBillLine.InmateID = Fields(BellanexBillFormat.InmateID)
        NewBillLine.LastName = Fields(BellanexBillFormat.LastName)
        NewBillLine.FirstName = Fields(BellanexBillFormat.FirstName)
        NewBillLine.Comment = Fields(BellanexBillFormat.Comment)

        ' Only leading or trailing dollar signs are stripped. Cents are floored, so "$12.345"
        ' becomes 1234, and an empty field leaves 0.
        Dim _Amount As String = Fields(BellanexBillFormat.Amount)
        If _Amount.Length > 0 Then
            _Amount = _Amount.Trim("$")
            NewBillLine.Amount = Math.Floor(Decimal.Parse(_Amount) * 100)
        End If
        NewBillLine.InterfaceTransID = Fields(BellanexBillFormat.InterfaceTransID).Trim

        Return NewBillLine
    End Function

    ''' <summary>
    ''' Creates and saves the posted batch bill transaction first, so every line's bill can attach
    ''' to it.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _BillTrans = New Transaction
        _BillTrans.Type = Transaction.TransactionType.Bill
        _BillTrans.DateWritten = DateNow()
        _BillTrans.DatePosted = DateNow()
        _BillTrans.CommentOrig = "Bellanex Bill Received " & Date.Now.ToShortDateString & " " & DateNow.ToShortTimeString
        _BillTrans.IsPosted = True
        _BillTrans.DBNew(Nothing)

    End Function

    ''' <summary>
    ''' Runs after all lines are processed, so the comment carries the final total.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        ' Formats with two decimals and digit grouping, so 1234.5 reads "1,234.50".
        _BillTrans.CommentOrig &= " Total: $" & FormatNumber(_ImportTotal, 2, TriState.True)
        _BillTrans.PrimaryEntityID = _BillingFund.EntityID
        _BillTrans.DBUpdate(Nothing)
    End Function


    ''' <summary>
    ''' Supplies the fund that every bill draws on and that becomes the batch's primary entity.
    ''' </summary>
    Public Property BillingFund() As FinancialEntity
        Get
            Return _BillingFund
        End Get
        Set(ByVal Value As FinancialEntity)
            _BillingFund = Value
        End Set
    End Property
End Class

''' <summary>
''' Lines are only buffered while reading. All lookups, postings and error emails happen in
''' AfterImport, where each failing line is caught so the rest still post.
''' </summary>
Public Class WesternUnionDepositImport
    Inherits TFFileFromString

    Private Structure ImportLine
        Dim InmateID As String         '1  -Inmate ID
        Dim EntityID As String
        Dim FacilityCode As String
        Dim TransactionDate As String
        Dim TransactionID As String
        Dim SenderName As String
        Dim Amount As String
    End Structure

    Private Enum WesternUnionDepositFormat
        InmateID
        EntityID
        FacilityCode
        TransactionDate
        TransactionID
        SenderName
        Amount
    End Enum

    ''' <summary>
    ''' Holds every parsed ImportLine in file order until AfterImport runs.
    ''' </summary>
    Private Lines As New ArrayList

    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String
        ' Starts at 1 and is shared by every error path, so one run sends at most five support
        ' emails. After that, errors are neither emailed nor logged.
        Dim TotalCount As Integer = 1

        Dim ResidentIDSqlString As String
        Dim TransactionIDSqlString As String

        Dim Entities As New FinancialEntityList
        Dim Restrictions As New RestrictionList
        Dim Restriction As Restriction
        Dim RestrictionIDList As String

        Dim RestrictionHash As New Hashtable
        Dim RestrictionRules As New RestrictionRuleList
        Dim FacilityCodes As New Hashtable
        Dim FacilityHash As New Hashtable
        Dim Details As New InterfaceTransactionDetailList
        Dim Detail As InterfaceTransactionDetail
        Dim DepositedFunds As New Hashtable
        ' Both lists start with a -1 entry so they are never empty. For example, entity IDs 12 and
        ' 40 give "(-1,12,40)", and transaction IDs A1 and B2 give "('-1','A1','B2')".
        ResidentIDSqlString = "(-1"
        TransactionIDSqlString = "('-1"

        For Each _Obj In Lines
            Dim Item As ImportLine = _Obj
            Dim ParsedEntityID As Long
            If Long.TryParse(Item.EntityID, ParsedEntityID) Then
                ResidentIDSqlString &= "," & ParsedEntityID.ToString(System.Globalization.CultureInfo.InvariantCulture)
            End If
            ' Doubles any single quote inside an ID so the quoted list stays well formed.
            TransactionIDSqlString &= "','" & If(Item.TransactionID, "").Replace("'", "''")
        Next
        ResidentIDSqlString &= ")"
        TransactionIDSqlString &= "')"

        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, ResidentIDSqlString)
        Restrictions.dbfind(True, RestrictionList.DBFindEnum.AllActive, 0)
        ' Loads earlier Western Union records for these IDs, so transactions already deposited are
        ' skipped below.
        Details.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByWesternUnionTransactionIDInList, TransactionIDSqlString)

        Dim Facilities As New FacilityList
        Facilities.DBFind(FacilityList.DBFindEnum.AllActive, 0, True)
        RestrictionIDList = "(-1"
        ' Reads each active facility's primary-resident restriction name from the registry and
        ' maps the facility to that restriction's bank account. A facility without the restriction
        ' triggers an error email instead.
        For Each Facility In Facilities
            Dim _Registry As New clDatabase.Registry(Globals.GlobalSettings.Database, Globals.GlobalSettings.Site.SiteID, Facility.FacilityID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID)
            Dim RestrictionName = _Registry.GetSettingDBSafe(Globals.GlobalSettings.UserOptions.PrimaryResidentRestrictionName, 0, Globals.GlobalSettings.Database)

            Restriction = Restrictions.Find(RestrictionName)
            If Not Restriction Is Nothing Then
                ' The first claimant wins, so a restriction shared by two facilities maps only to
                ' the first one in the list.
                If Not FacilityHash.Contains(Facility.FacilityID) And Not RestrictionHash.Contains(Restriction.RestrictionID) Then
                    FacilityHash.Add(Facility.FacilityID, Restriction.PrimaryBankAccountID)
                    RestrictionHash.Add(Restriction.RestrictionID, Facility.FacilityID)

                    RestrictionIDList &= "," & Restriction.RestrictionID

                End If
            Else
                If TotalCount <= 5 Then
                    EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail(""), "WV Western Union Deposit Import Error", Facility.Name & " does not have a Primary Resident restriction. " & TotalCount & " emails out of a maximum of 5.", False, "")
                    EventLogEntry(Me.GetType(), "Western Union Resident Deposit error: " & Facility.Name & " does not have a Primary Resident restriction.", EventLogType.Error)
                    TotalCount += 1
                End If
            End If
        Next
        RestrictionIDList &= ")"

        RestrictionRules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionIDList, RestrictionIDList)
        ' Turns each rule's Location1 code into the facility ID. That lets a line's FacilityCode
        ' reach a bank account via FacilityHash. The first rule seen for a code wins.
        For Each RestrictionRule In RestrictionRules
            If RestrictionRule.Location1.Length > 0 Then
                Dim Facility As Integer = RestrictionHash(RestrictionRule.RestrictionID)
                If Not FacilityCodes.Contains(RestrictionRule.Location1) Then
                    FacilityCodes.Add(RestrictionRule.Location1, Facility)
                End If
            End If
        Next

        ' When this fund is not found, no deposits are posted and DepositedFunds stays empty, so
        ' no receipts follow either.
        Dim WUDepositFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFund(""))

        If Not WUDepositFund Is Nothing Then

            For Each ImportLine As ImportLine In Lines
                Try
                    ' A non-numeric EntityID was left out of the SQL list, and CLng throws on it
                    ' here. The Catch below reports it and moves on.
                    Dim EntityToDeposit As FinancialEntity = Entities.Find(CLng(ImportLine.EntityID))
                    ' now bill the inmate into a residential bill account.
                    If EntityToDeposit Is Nothing Then
                        ' Send Warning
                        If TotalCount <= 5 Then
                            EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail(""), "WV Western Union Deposit Import Error", "Resident " & ImportLine.InmateID & " was not found. " & TotalCount & " emails out of a maximum of 5.", False, "")
                            EventLogEntry(Me.GetType(), "Western Union Resident Deposit error: Resident " & ImportLine.InmateID & " was not found.", EventLogType.Error)
                            TotalCount += 1
                        End If
                        Continue For
                    End If
                    ' The Hashtable indexer gives Nothing for an unknown code, which routes the
                    ' line to the facility-code error.
                    Dim FacilityCode = FacilityCodes(ImportLine.FacilityCode)

                    If FacilityCode Is Nothing Then
                        If TotalCount <= 5 Then
                            EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail(""), "WV Western Union Deposit Import Error", "Resident: " & ImportLine.InmateID & " did not have a valid facility code:" & ImportLine.FacilityCode & ". " & TotalCount & " emails out of a maximum of 5.", False, "")
                            EventLogEntry(Me.GetType(), "Western Union Resident Deposit error: Deposit for Resident:" & ImportLine.InmateID & " did not have a valid facility code:" & ImportLine.FacilityCode, EventLogType.Error)
                            TotalCount += 1
                        End If
                        Continue For
                    End If

                    ' Here FacilityCode holds the facility ID mapped from the code, and that ID
                    ' keys the restriction's bank account.
                    Dim PrimaryBankAccountID As Object = FacilityHash(FacilityCode)
                    ' Converts dollars to cents. The assignment to Integer rounds to nearest, so
                    ' "$25.50" gives 2550.
                    Dim Amount As Integer = CDbl(ImportLine.Amount.Trim("$")) * 100.0
                    Dim EffDate As DateTime = ImportLine.TransactionDate

                    ' Posts the deposit only when no earlier record holds this transaction ID. A
                    ' new detail is saved after each posting to record the ID.
                    If Details.Find(InterfaceTransactionDetailList.FindEnum.ByInterfaceTransactionID, ImportLine.TransactionID) Is Nothing Then
                        Dim TransID As Long = WUDepositFund.BillInternal(Nothing, EntityToDeposit, Amount, "Imported deposit from " & ImportLine.SenderName & " On " & EffDate, Transaction.BillTypeEnum.WesternUnion, CInt(PrimaryBankAccountID), 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                        Detail = Details.NewInterfaceTransactionDetail
                        Detail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.WesternUnion
                        Detail.InterfaceTransactionID = ImportLine.TransactionID
                        Detail.TransactionID = TransID
                        Detail.DBNew(Nothing)

                        ' Sums the posted cents per facility ID, so each facility gets one ACH
                        ' receipt for its total.
                        If Not DepositedFunds.Contains(FacilityCode) Then
                            DepositedFunds.Add(FacilityCode, Amount)
                        Else
                            DepositedFunds(FacilityCode) += Amount
                        End If
                    End If
                Catch ex As Exception
                    If TotalCount <= 5 Then
                        EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail(""), "WV Western Union Deposit Import Error", "Deposit import encountered a problem: " & ex.Message & ". " & TotalCount & " emails out of a maximum of 5.", False, "")
                        EventLogEntry(Me.GetType(), "Western Union Resident Deposit error: Deposit import encountered a problem: " & ex.Message, EventLogType.Error)
                        TotalCount += 1
                    End If
                End Try
            Next
        End If
        ' Books one receipt per facility into its restriction bank account, skipping totals that
        ' are not positive. Each facility's failure is reported on its own.
        For Each Total As DictionaryEntry In DepositedFunds
            Try
                Dim RestrictionBankID As Object = FacilityHash(Total.Key)
                Dim FacilityName As String = Facilities.Find(FacilityList.FindEnum.ByFacilityID, Total.Key).Name

                If Total.Value > 0 Then
                    WUDepositFund.ACHReceipt(Globals.GlobalSettings.Database, Nothing, CInt(RestrictionBankID), CLng(Total.Value), FacilityName & " Western Union ACH Receipt", DateNow(), DateNow(), Nothing, "", "", False)
                End If
            Catch ex As Exception
                If TotalCount <= 5 Then
                    EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail(""), "WV Western Union Deposit Import Error", "ACH deposit encountered a problem: " & ex.Message & ". " & TotalCount & " emails out of a maximum of 5.", False, "")
                    EventLogEntry(Me.GetType(), "Western Union Resident Deposit error: ACH deposit encountered a problem: " & ex.Message, EventLogType.Error)
                    TotalCount += 1
                End If
            End Try
        Next
    End Function

    ''' <summary>
    ''' Only parses and stores the line. Nothing is checked or posted until AfterImport.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Item = ParseResidentLine(Line, LineNumber)
        Lines.Add(Item)
    End Function

    Private Function ParseResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Fields() As String
        Dim NewImportLine As ImportLine
        ' Splits on commas that are followed by an even number of quotes up to the line end, so
        ' commas inside quoted fields are kept. For example, "Smith, J",25 yields two fields, and
        ' the surrounding quotes are then trimmed.
        Dim pattern As String = ",(?=(?:[^" & Chr(34) & "]*" & Chr(34) & "[^" & Chr(34) & "]*" & Chr(34) & ")*(?![^" & Chr(34) & "]*" & Chr(34) & "))"
        Dim r As New System.Text.RegularExpressions.Regex(pattern)

        Fields = r.Split(Line)

        NewImportLine.InmateID = Fields(WesternUnionDepositFormat.InmateID).Trim(Chr(34))
        NewImportLine.EntityID = Fields(WesternUnionDepositFormat.EntityID).Trim(Chr(34))
        NewImportLine.FacilityCode = Fields(WesternUnionDepositFormat.FacilityCode).Trim(Chr(34))
        NewImportLine.TransactionDate = Fields(WesternUnionDepositFormat.TransactionDate).Trim(Chr(34))
        NewImportLine.TransactionID = Fields(WesternUnionDepositFormat.TransactionID).Trim(Chr(34))
        NewImportLine.SenderName = Fields(WesternUnionDepositFormat.SenderName).Trim(Chr(34))
        NewImportLine.Amount = Fields(WesternUnionDepositFormat.Amount).Trim(Chr(34))

        Return NewImportLine
    End Function
End Class
