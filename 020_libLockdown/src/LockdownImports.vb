' Imports deposit rows from a comma-separated file and posts each one to a resident as an external
' deposit, and exports one day's posted customer orders as a semicolon-delimited batch file. Both
' classes inherit TFFileFromString. On the import side, BeforeImport must load the source fund
' first; ProcessImportLine then handles each line, parsing it through ParseDepositLine and
' reporting problems through SendErrorEmail. Each posted deposit is recorded with its external
' transaction ID so a later run skips it. On the export side, ExportBatchFile collects the orders
' and calls AddExportLine for every detail row, and refund lines use FindCreditOriginalEntity.
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports libLockdown.CollectionsUtil
Imports libLockdown.Globals
''' <summary>
''' Deposit importer. Each line is handled on its own and nothing is returned as an error string, so
''' one bad line never stops the rest of the file.
''' </summary>
Public Class JPayV2IO
    Inherits TFFileFromString

#Region " ImportLine Structure "
    ''' <summary>
    ''' Zero-based field positions in a split deposit line: ResidentName is 0, ResidentID 1,
    ''' TransferAmount 2, TransactionID 3 and TransactionDate 4.
    ''' </summary>
    Enum JPayV2DepositFormat
        ResidentName
        ResidentID
        TransferAmount
        TransactionID
        TransactionDate
    End Enum

    ''' <summary>
    ''' One parsed deposit row. DepositAmount holds cents, not dollars.
    ''' </summary>
    Private Structure ImportLine
        Dim TransactionID As String
        Dim DepositDate As Date
        Dim ResidentID As String
        Dim DepositAmount As Long
        Dim ResidentName As String
    End Structure
    Enum JPayV2ResidentFormat
        ResidentID
        LastNameandSuffix
        FirstName
        MiddleName
        Location1
        Location2
        Location3
        Location4
        DOB
    End Enum
#End Region
    ''' <summary>
    ''' Reused for every line rather than recreated, so each lookup's result must be read before the
    ''' next line's lookup replaces it.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Transactions As TransactionList
    Private _GiftCardFund As FinancialEntity
    Private _InterfaceTransactionDetails As New InterfaceTransactionDetailList
    Private _InterfaceTransactionDetail As InterfaceTransactionDetail
    ''' <summary>
    ''' The fund that every deposit is billed from; ProcessImportLine calls BillInternal on it, so
    ''' BeforeImport must run first.
    ''' </summary>
    Private _JPayV2Fund As FinancialEntity
    Private _Version As Integer

    Protected Overrides Function BeforeImport() As String
        ' Looks up the fund by the configured fund ID in the site's fund list.
        _JPayV2Fund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.JPayFundID)
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Deposit As ImportLine
        Dim bOK As Boolean = True
        Dim sbErrors As New StringBuilder
        Dim sMessage As String
        Dim iTransactionID As Integer
        Dim Resident As FinancialEntity

        If LineNumber > 1 Then
            Deposit = ParseDepositLine(Line, LineNumber)
            ' Duplicate check: a stored detail with the same external transaction ID and this
            ' interface code means the deposit was already posted in an earlier run.
            _InterfaceTransactionDetails.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransIDAndCode, Deposit.TransactionID, InterfaceTransactionDetail.InterfaceCodes.JPayV2Deposits)
            If _InterfaceTransactionDetails.Count > 0 Then
                EventLogEntry(Me.GetType(), "JPayV2 Transaction Already Imported : " & Deposit.TransactionID & ".", EventLogType.Error)
            Else
                If Deposit.DepositAmount <= 0 Then
                    EventLogEntry(Me.GetType(), "Line " & LineNumber.ToString & " contains a negative or zero dollar transaction, TransactionID:  " & Deposit.TransactionID.ToString, EventLogType.Error)
                Else
                    If GlobalSettings.UserOptions.ResidentIDAllowNonnumeric Then
                    Else
                        ' With numeric-only IDs, leading zeros are dropped to match stored IDs, so
                        ' "000123" is looked up as "123". Non-numeric IDs are kept as they are.
                        Deposit.ResidentID = Deposit.ResidentID.TrimStart(CChar("0"))
                    End If
                    _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Deposit.ResidentID)
                    If _Residents.Count < 1 Then
                        EventLogEntry(Me.GetType(), "Line " & LineNumber.ToString & " missing resident or incorrect resident ID.", EventLogType.Error)
                    Else
                        ' When several residents share the ID, the first match receives the
                        ' deposit.
                        Resident = _Residents.Item(0)
                        ' The memo shows the import date, not the deposit's own date.
                        sMessage = "JPayV2 Deposit " + Deposit.TransactionID + " on " & DateNow.ToShortDateString & ". To " & Deposit.ResidentName

                        If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents Then
                            If Resident.IsActive = False Then
                                EventLogEntry(Me.GetType(), "Inmate " & Resident.DisplayNameID & " is closed and received a deposit " & Deposit.TransactionID, EventLogType.Error)
                                sbErrors.Append("Inmate " & Resident.DisplayNameID & " is closed and received a deposit " & Deposit.TransactionID & ".")
                                sbErrors.AppendLine()
                                bOK = False
                            End If
                        End If

                        ' Closed residents and failed posts send e-mail. Unknown residents,
                        ' duplicates and bad amounts go to the event log alone.
                        If bOK = False Then
                            SendErrorEmail(sbErrors.ToString)
                        Else
                            Try
                                ' The bill and its interface detail row share one database
                                ' transaction, so either both are stored or neither is. Without
                                ' the detail row, a rerun would post the deposit again.
                                GlobalSettings.Database.JoinTransaction()
                                ' The deposit is posted against the cash drawer's bank account,
                                ' dated now, for the amount in cents. The return value is the new
                                ' transaction's ID and is kept for the interface record.
                                iTransactionID = CInt(_JPayV2Fund.BillInternal(Nothing, Resident, Deposit.DepositAmount, sMessage, Transaction.BillTypeEnum.ExternalDeposit, GlobalSettings.CashDrawer.BankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True, True, Nothing, 0))
                                _InterfaceTransactionDetail = _InterfaceTransactionDetails.NewInterfaceTransactionDetail()
                                _InterfaceTransactionDetail.InterfaceTransactionID = Deposit.TransactionID
                                _InterfaceTransactionDetail.TransactionID = iTransactionID
                                _InterfaceTransactionDetail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.JPayV2Deposits
                                _InterfaceTransactionDetail.DBNew(Nothing)
                                GlobalSettings.Database.CommitTransaction()
                            Catch ex As Exception
                                ' Rolls back both the bill and the detail row. Then the failure is
                                ' logged with the full exception and sent by e-mail with only its
                                ' message.
                                GlobalSettings.Database.RollbackTransaction()
                                EventLogEntry(Me.GetType(), "Line " & LineNumber.ToString & " failed to post deposit " & Deposit.TransactionID & ": " & ex.ToString(), EventLogType.Error)
                                SendErrorEmail("Line " & LineNumber.ToString & " failed to post deposit " & Deposit.TransactionID & " for resident " & Deposit.ResidentID & ": " & ex.Message)
                            End Try
                        End If
                    End If
                End If
            End If
        End If
        ' Always Nothing: every outcome is reported through the event log or e-mail instead of
        ' back to the base class.
        Return Nothing
    End Function
    Private Function ParseDepositLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Deposit As ImportLine
        Dim CultureInfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture
        Dim strFields() As String

        ' Fields are positional with no quoting, so a comma inside a name shifts every later
        ' field. A short line or an unparsable amount throws here, before the Try in
        ' ProcessImportLine, and the exception reaches that method's caller.
        strFields = Line.Split(","c)

        Deposit.TransactionID = strFields(JPayV2DepositFormat.TransactionID)
        Deposit.ResidentID = strFields(JPayV2DepositFormat.ResidentID)
        ' Dollars become cents, so "12.50" gives 1250. The amount parses with the invariant culture, and
        ' CLng rounds half-cents to even: 12.345 gives 1234.
        Deposit.DepositAmount = CLng(Decimal.Parse(strFields(JPayV2DepositFormat.TransferAmount), CultureInfo) * 100)
        Deposit.ResidentName = strFields(JPayV2DepositFormat.ResidentName)

        Return Deposit
    End Function
    ''' <summary>
    ''' Sends an import problem to support. It tries the kiosk service notification first and falls
    ''' back to direct e-mail when the service returns False. Any exception is logged and swallowed
    ''' so the import continues.
    ''' </summary>
    Private Sub SendErrorEmail(ByVal Message As String)
        Dim Subject As String
        Try
            Dim oCountryClubService As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService()
            Dim bTFNotificationSent As Boolean

            Subject = "Problem Importing Money Order Transaction"
            ' Prefixes the message with the site name, the facility card code and today's date,
            ' followed by a blank line.
            Message = "Site: " & GlobalSettings.Site.Name & ", Facility Card Code: " + GlobalSettings.UserOptions.CreditCardSiteCode + ", Deposit Received " + DateToday.ToShortDateString() + vbNewLine & vbNewLine + Message
            bTFNotificationSent = oCountryClubService.TFNotification(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, GlobalSettings.UserOptions.TFSupportEmail, Subject, Message)

            If bTFNotificationSent = True Then
                EventLogEntry(Me.GetType(), "Notified Lanlalin of the transaction, no further action needs to be taken.", EventLogType.Information)
            Else
                EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail, Subject, Message, False, "")
                EventLogEntry(Me.GetType(), "Notified Lanlalin of the transaction, no further action needs to be taken.", EventLogType.Information)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "Failed to send Money Order Deposit error notification: " + ex.ToString(), EventLogType.Error)
        End Try
    End Sub
End Class

''' <summary>
''' Builds a semicolon-delimited export of one day's posted, non-voided customer orders, with one
''' line per detail row of each customer entity, plus a summary list for a report.
''' </summary>
Public Class CalrevelBatchOrderExport
    Inherits TFFileFromString


    ''' <summary>
    ''' Summary of one exported order: Amount is the order subtotal in cents and NumberOfOrders is
    ''' the count of customer entities on it.
    ''' </summary>
    Public Structure ReportItem
        Public Reference As String
        Public Amount As Long
        Public NumberOfOrders As Integer
        Public Facility As String
    End Structure

    Private _RunDate As Date
    ''' <summary>
    ''' Day to export; set it before calling ExportBatchFile, which uses only its date part.
    ''' </summary>
    Property RunDate() As Date
        Get
            Return _RunDate
        End Get
        Set(ByVal value As Date)
            _RunDate = value
        End Set
    End Property

    ''' <summary>
    ''' Created only when a refund order appears and reused afterward. FindCreditOriginalEntity
    ''' reads both of these lists.
    ''' </summary>
    Private _CreditCustomerEntities As CustomerEntityList
    Private _CreditOrders As TransactionList

    ''' <summary>
    ''' Never cleared here, so calling ExportBatchFile twice adds a second set of items to the same
    ''' list.
    ''' </summary>
    Private _ReportItems As New ArrayList
    ReadOnly Property ReportItems() As ArrayList
        Get
            Return _ReportItems
        End Get
    End Property

    Public Sub ExportBatchFile()
        Dim Orders As New TransactionList
        Dim Customers As CustomerEntityList
        Dim Details As InventoryDetailList
        Dim TCSiteList As FinancialEntityList

        Dim ReportTransItem As ReportItem


        Dim Customer As FinancialEntity
        Dim CustomerEntity As CustomerEntity
        Dim Detail As InventoryDetail
        Dim iSubTotal As Integer, iTaxes As Integer
        Dim iATotal As Integer, iATaxes As Integer
        Dim iResidentSubTotal As Integer, iResidentTaxes As Integer
        Dim iARSubTotal As Integer, iARTaxes As Integer

        ' The search window covers the whole run day, from 00:00:00.000 to 23:59:59.999.
        Orders.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesAllPosted, 0, 0, New Date(_RunDate.Year, _RunDate.Month, _RunDate.Day, 0, 0, 0, 0), New Date(_RunDate.Year, _RunDate.Month, _RunDate.Day, 23, 59, 59, 999))
        Orders.ActivateFilter("IsVoided = 0", "", DataViewRowState.CurrentRows)

        Customers = New CustomerEntityList
        Details = New InventoryDetailList

        TCSiteList = New FinancialEntityList
        TCSiteList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)

        For Each Order As Transaction In Orders
            ' Resident sale details are tried first. If an order has none, its inventory sale
            ' details are used instead.
            Details.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, Order.TransactionID)
            If Details.Count < 1 Then
                Details.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, Order.TransactionID)
            End If

            Customers.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, Order.TransactionID)

            Customer = TCSiteList.Find(Order.PrimaryEntityID)

            If Order.WriteAmount < 0 Then
                ' Both lists are created before AddExportLine runs for a refund.
                ' FindCreditOriginalEntity uses them without a null check, so this step must stay
                ' ahead of the export loop.
                If _CreditCustomerEntities Is Nothing Then
                    _CreditCustomerEntities = New CustomerEntityList
                End If
                If _CreditOrders Is Nothing Then
                    _CreditOrders = New TransactionList
                End If
            End If

            ' These are order-level totals over all details in cents. They feed the report item
            ' and the order totals of every exported line of this order.
            Details.GetResidentTotals("", iSubTotal, iTaxes, iResidentSubTotal, iResidentTaxes, True)
            If Customers.Count > 0 Then
                ReportTransItem = New ReportItem
                ReportTransItem.Amount = iSubTotal
                ReportTransItem.NumberOfOrders = Customers.Count
                ReportTransItem.Reference = Order.AddNumber
                ReportTransItem.Facility = Customer.Name
                _ReportItems.Add(ReportTransItem)
            End If

            For Each CustomerEntity In Customers
                ' Per-entity totals. The third and fourth values this call returns, iATotal and
                ' iATaxes, become the resident subtotal and tax columns of that entity's lines.
                Details.GetResidentTotals("CustomerEntityID = " + CustomerEntity.CustomerEntityID.ToString, iARSubTotal, iARTaxes, iATotal, iATaxes, True)

                ' Limits the details to this customer entity for the inner loop. The filter is
                ' removed afterward so the next entity starts again from all of the order's
                ' details.
                Details.ActivateFilter("CustomerEntityID = " + CustomerEntity.CustomerEntityID.ToString, "", DataViewRowState.CurrentRows)
                For Each Detail In Details
                    AddExportLine(Order, Customer, CustomerEntity, Detail, iSubTotal, iTaxes, iATotal, iATaxes)
                Next Detail
                Details.DeactivateFilter()
            Next CustomerEntity

        Next Order

        ' Once every order has been added to the buffer, the contents are written either through a
        ' stream or to a shared folder, depending on the station setting.
        If GlobalSettings.StationConfig.AllowSharedFolders Then
            Dim oStream As Stream = Nothing

            ExportFile(oStream)
        Else
            ExportSharedFolder()
        End If

    End Sub
    ''' <summary>
    ''' Appends one export line. Free-text fields go through StripSemiColon so the column count
    ''' stays fixed. Amounts are stored in cents and written in dollars with two decimals and a
    ''' leading digit, so 5 cents becomes "0.05".
    ''' </summary>
    Private Sub AddExportLine(ByVal Order As Transaction, ByVal Customer As FinancialEntity, ByVal CustomerEntity As CustomerEntity, ByVal Detail As InventoryDetail, ByVal SubTotal As Integer, ByVal Taxes As Integer, ByVal ResidentSubTotal As Integer, ByVal ResidentTaxes As Integer)
        _FileContents.Append(StripSemiColon(Customer.GetCustomerDetail.Code))
        _FileContents.Append(";")
        _FileContents.Append(StripSemiColon(Customer.Name))
        _FileContents.Append(";")
        _FileContents.Append(Order.AddNumber)

        _FileContents.Append(";")
        If Order.WriteAmount < 0 Then
            _FileContents.Append("Refund")
        Else
            _FileContents.Append("Order")
        End If
        _FileContents.Append(";")

        _FileContents.Append(Order.DatePosted.ToString())
        _FileContents.Append(";")

        ' Order subtotal and tax. The same order-level values repeat on every line of the order.
        _FileContents.Append(FormatNumber(SubTotal / 100, 2, TriState.True))
        _FileContents.Append(";")

        _FileContents.Append(FormatNumber(Taxes / 100, 2, TriState.True))
        _FileContents.Append(";")


        _FileContents.Append(CustomerEntity.CustomerEntityID)
        _FileContents.Append(";")


        _FileContents.Append(Order.DatePosted.ToString())
        _FileContents.Append(";")

        _FileContents.Append(FormatNumber(ResidentSubTotal / 100, 2, TriState.True))
        _FileContents.Append(";")

        _FileContents.Append(FormatNumber(ResidentTaxes / 100, 2, TriState.True))
        _FileContents.Append(";")

        _FileContents.Append(StripSemiColon(CustomerEntity.SSNString))
        _FileContents.Append(";")

        ' Written as "Last Suffix, First Middle"; the suffix and the middle name are left out when
        ' empty.
        _FileContents.Append(StripSemiColon(CustomerEntity.LastName))
        If CustomerEntity.SurName.Length > 0 Then
            _FileContents.Append(" ")
            _FileContents.Append(StripSemiColon(CustomerEntity.SurName))
        End If
        _FileContents.Append(", ")
        _FileContents.Append(StripSemiColon(CustomerEntity.FirstName))
        If CustomerEntity.MiddleName.Length > 0 Then
            _FileContents.Append(" ")
            _FileContents.Append(StripSemiColon(CustomerEntity.MiddleName))
        End If

        _FileContents.Append(";")
        ' The location parts are joined with spaces, stopping at the first empty one. For example,
        ' "A", "", "C" gives only "A".
        If CustomerEntity.Location1.Length > 0 Then
            _FileContents.Append(StripSemiColon(CustomerEntity.Location1))
            If CustomerEntity.Location2.Length > 0 Then
                _FileContents.Append(" ")
                _FileContents.Append(StripSemiColon(CustomerEntity.Location2))
                If CustomerEntity.Location3.Length > 0 Then
                    _FileContents.Append(" ")
                    _FileContents.Append(StripSemiColon(CustomerEntity.Location3))
                    If CustomerEntity.Location4.Length > 0 Then
                        _FileContents.Append(" ")
                        _FileContents.Append(StripSemiColon(CustomerEntity.Location4))
                    End If
                End If
            End If
        End If

        _FileContents.Append(";")
        ' Balance column: BalanceAfter plus this entity's subtotal and tax. For example, 1000 +
        ' 250 + 20 cents is written as "12.70".
        _FileContents.Append(FormatNumber((CustomerEntity.BalanceAfter + ResidentSubTotal + ResidentTaxes) / 100, 2, TriState.True))
        _FileContents.Append(";")

        _FileContents.Append(Detail.ProductOrderCode)
        _FileContents.Append(";")

        _FileContents.Append(StripSemiColon(Detail.PurchaseName))
        _FileContents.Append(";")

        _FileContents.Append(Detail.QtyOrdered)
        _FileContents.Append(";")

        _FileContents.Append(FormatNumber(Detail.ResidentSubTotalAmount / 100, 2, TriState.True))
        _FileContents.Append(";")

        ' The tax rate is written with four decimals as a percentage, unlike the amount columns.
        _FileContents.Append(FormatNumber(Detail.TaxRatePercent, 4, TriState.True))
        _FileContents.Append(";")

        _FileContents.Append(FormatNumber(Detail.ResidentTaxAmount / 100, 2, TriState.True))
        _FileContents.Append(";")

        ' The last column is the original customer entity ID for refunds. It stays empty for
        ' ordinary orders and for refunds whose original is not found. The line carries no
        ' trailing semicolon after it.
        If Order.WriteAmount < 0 Then
            Dim ceOriginal As CustomerEntity = FindCreditOriginalEntity(Order, Detail, CustomerEntity)

            If ceOriginal Is Nothing = False Then
                _FileContents.Append(ceOriginal.CustomerEntityID)
            End If
        End If
        _FileContents.AppendLine()
    End Sub
    ''' <summary>
    ''' Finds the customer entity on the original invoice that this refund credits. It looks up the
    ''' posted invoice whose ID is the detail's CreditReference for the same primary entity, loads
    ''' that invoice's customer entities and picks the one whose SSN string matches the refunding
    ''' entity.
    ''' </summary>
    Private Function FindCreditOriginalEntity(ByVal Order As Transaction, ByVal Detail As InventoryDetail, ByVal OrderEntity As CustomerEntity) As CustomerEntity
        Dim Invoices As New TransactionList

        _CreditOrders.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesPostedByInvoiceIDAndPrimaryEntity, Detail.CreditReference, Order.PrimaryEntityID, 0)
        If _CreditOrders.Count > 0 Then
            If Invoices.Count < 2 Then
                _CreditCustomerEntities.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, _CreditOrders(0).TransactionID)
            End If
        Else
            ' No matching invoice: the refund line's last column stays empty.
            Return Nothing
        End If

        ' Searches whatever entities the list holds after the lookup above; the result is Nothing
        ' when no SSN string matches.
        Return _CreditCustomerEntities.Find(CustomerEntityList.FindEnum.BySSNString, OrderEntity.SSNString)

    End Function

End Class
