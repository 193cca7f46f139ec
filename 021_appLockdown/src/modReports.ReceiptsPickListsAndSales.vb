' Builds inventory reports: group and product-group sales, resident receipts and pick lists,
' customer orders, inventory transaction detail, inventory value and product sales. Most routines
' follow the same path. They load rows through the list classes' DBFind or DBLoadDS calls, narrow
' them with filters such as the inventory-location IN filter, set properties on a report object
' and pass it to ShowReport with the caller's destination. In the invoice-based routines, a
' positive InvoiceID selects one invoice; otherwise a customer and date range select the invoices.
' Resident receipts depend on global user options (handheld mode, receipt format and printer
' name), and print one report per pick list of the customer's price list.
Option Strict Off
Option Explicit On

Imports libLockdown
Imports libClient
Imports libDebitCards
Imports Microsoft.VisualBasic.FileIO
Imports System.Collections.Generic
Imports libUtil
Imports System

Imports System.Threading.Thread

Imports System.Threading

Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Imports libModemComms
Imports libModemComms.libxModemModem

Partial Module modReports


        ''' <summary>
        ''' Shows group sales for either one invoice (InvoiceID &gt; 0) or all invoices from
        ''' GetInvoicesForPeriodReports for the customer and period. In both cases only invoices
        ''' posted against an inventory-group entity reach the report. In the single-invoice path,
        ''' the passed Customers list object is refilled by DBFind, so the caller's list is changed
        ''' too, and Customer is replaced by its first entry.
        ''' </summary>
        Public Sub RunINVCustGroupSales(Destination As modPrinting.ViewPrintEnum, InvoiceID As Integer, Customer As FinancialEntity, Customers As FinancialEntityList, dtStart As Date, dtEnd As Date, ViewCredits As CreditView, CollectView As CollectView, IndigentView As IndigentView, VendingView As VendingView)
            Dim rptGroupSales As New rptINVCustGroupSales
            Dim tlSalesInvoices As New TransactionList
            Dim tlInvoice As New TransactionList

            Dim strSubTitle As String
            Dim strEntityName As String

            Dim entlInventory As New FinancialEntityList

            If InvoiceID > 0 Then
                tlInvoice.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)
                ' The invoice's PrimaryEntityID picks the customer. Customers must not be Nothing
                ' here, because this routine never creates the list.
                Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, tlInvoice(0).PrimaryEntityID)

                Customer = Customers(0)
                strEntityName = Customer.DisplayName
                strSubTitle = "Invoice Reference: " & tlInvoice(0).Reference & "   Dated: " & tlInvoice(0).DatePosted.ToShortDateString
            Else
                ' In the period path, strEntityName is handed to the helper and is not assigned
                ' anywhere else in this routine.
                tlInvoice = GetInvoicesForPeriodReports(Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, strEntityName, VendingView)
                strSubTitle = "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
            End If

            ' Loads every inventory-group entity so that its IDs can form the InventoryID IN
            ' filter below.
            entlInventory.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)

            ' Copies into tlSalesInvoices only the invoice rows whose InventoryID is one of the
            ' inventory entities. For example, an invoice posted against a non-inventory entity is
            ' dropped before the report sees it.
            tlInvoice.CopyInto(tlSalesInvoices.BaseDataset, "InventoryID IN " & entlInventory.BuildEntityIDListString)

            rptGroupSales.Invoices = tlSalesInvoices
            rptGroupSales.Title = "Group Sales"
            rptGroupSales.CustomerName = strEntityName
            rptGroupSales.SubTitle = strSubTitle
            ' Column visibility depends on the customer's detail. When there is no customer or no
            ' detail, the report keeps its own defaults.
            If Not (Customer Is Nothing) Then
                Dim custDetail = Customer.GetCustomerDetail()
                If Not custDetail Is Nothing Then
                    Dim plCustomerPriceList = custDetail.GetPriceList()
                    rptGroupSales.WholesaleVisible = custDetail.IsWholesaleOnInvoice
                    ' The tax column shows only when the customer asks for it and the price list
                    ' is missing or taxable. For example, IsTaxColumnOnInvoice = True with a
                    ' non-taxable price list gives False.
                    rptGroupSales.TaxColumnVisible = If(custDetail.IsTaxColumnOnInvoice AndAlso (plCustomerPriceList Is Nothing OrElse plCustomerPriceList.IsTaxable), True, False)
                End If
            End If

            ShowReport(Destination, rptGroupSales)

        End Sub

        ''' <summary>
        ''' Same flow as RunINVCustGroupSales, feeding the product-group report instead. The
        ''' single-invoice path also tolerates Nothing for Customer or Customers.
        ''' </summary>
        Public Sub RunINVCustGroupProductSales(Destination As modPrinting.ViewPrintEnum, InvoiceID As Integer, Customer As FinancialEntity, Customers As FinancialEntityList, dtStart As Date, dtEnd As Date, ViewCredits As CreditView, CollectView As CollectView, IndigentView As IndigentView, VendingView As VendingView)
            Dim rptGroupProductSales As New rptINVCustInvoiceProdGroup
            Dim tlSalesInvoices As New TransactionList
            Dim tlInvoice As New TransactionList

            Dim strSubTitle As String
            Dim strEntityName As String

            Dim entlInventory As New FinancialEntityList

            If InvoiceID > 0 Then
                tlInvoice.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)

                ' Creates a list when the caller passed Nothing, so that DBFind below has an
                ' object to fill.
                If Not Customers Is Nothing Then
                Else
                    Customers = New FinancialEntityList
                End If

                If Not Customer Is Nothing Then
                Else
                    ' This placeholder entity is overwritten by Customers(0) a few lines below; it
                    ' only guarantees Customer is not Nothing before that point.
                    Customer = New FinancialEntity
                End If

                Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, tlInvoice(0).PrimaryEntityID)

                Customer = Customers(0)
                strEntityName = Customer.DisplayName
                strSubTitle = "Invoice Reference: " & tlInvoice(0).Reference & "   Dated: " & tlInvoice(0).DatePosted.ToShortDateString
            Else
                tlInvoice = GetInvoicesForPeriodReports(Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, strEntityName, VendingView)
                strSubTitle = "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
            End If

            ' Restricts the invoices to inventory-group entities, as in RunINVCustGroupSales.
            entlInventory.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)

            tlInvoice.CopyInto(tlSalesInvoices.BaseDataset, "InventoryID IN " & entlInventory.BuildEntityIDListString)

            rptGroupProductSales.Invoices = tlSalesInvoices
            rptGroupProductSales.Title = "Group Product Sales"
            rptGroupProductSales.CustomerName = strEntityName
            rptGroupProductSales.SubTitle = strSubTitle

            ' Wholesale and tax columns follow the customer detail and price list exactly as in
            ' the group sales report.
            If Not (Customer Is Nothing) Then
                Dim custDetail = Customer.GetCustomerDetail()
                If Not custDetail Is Nothing Then
                    Dim plCustomerPriceList = custDetail.GetPriceList()
                    rptGroupProductSales.WholesaleVisible = custDetail.IsWholesaleOnInvoice
                    rptGroupProductSales.TaxColumnVisible = If(custDetail.IsTaxColumnOnInvoice AndAlso (plCustomerPriceList Is Nothing OrElse plCustomerPriceList.IsTaxable), True, False)
                End If
            End If

            ShowReport(Destination, rptGroupProductSales)

        End Sub


        ''' <summary>
        ''' Handheld receipt path. It loads the invoice, its detail lines and the residents with
        ''' orders on it, optionally narrows the residents by SSN or surname, and prints only if at
        ''' least one resident remains. Copies, pick list and printer choices from the caller are
        ''' not used here.
        ''' </summary>
        Public Sub RunINVHandheldReceipt(Destination As modPrinting.ViewPrintEnum, ByVal InvoiceTrans As Transaction, ByVal ResidentSSN As String)
            Dim ilInvoices As New InvoiceList
            Dim inv As Invoice
            Dim idlInvoice As New InvoiceDetailList
            Dim filResidents As New FinancialEntityList

            ilInvoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceTrans.InvoiceID)
            ' Takes the first invoice found for the transaction's InvoiceID.
            inv = ilInvoices(0)

            idlInvoice.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, inv.InvoiceID)

            filResidents.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, inv.InvoiceID)

            Dim strFilter As String
            ' Residents are ordered by the four location levels and then by last and first name.
            Dim strSort As String = "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC"

            ' An empty or blank ResidentSSN leaves the filter empty, so every resident on the
            ' invoice is kept.
            If ResidentSSN.Trim.Length > 0 Then
                ' The last trimmed character decides the match mode. "123-45-6789" ends in a digit
                ' and is matched exactly against SSNString, while a value ending in a letter is
                ' treated as a surname and matched by Soundex.
                If IsNumeric(ResidentSSN.Trim.Substring(ResidentSSN.Trim.Length - 1)) Then
                    ' Single quotes are doubled so the value stays one literal inside the filter
                    ' expression.
                    strFilter = "SSNString = '" & ResidentSSN.Trim.Replace("'", "''") & "'"
                Else
                    ' A temporary CustomerEntity is used only to compute the Soundex code of the
                    ' typed surname. The untrimmed input is assigned here.
                    Dim ceTemp As New CustomerEntity
                    ceTemp.LastName = ResidentSSN
                    strFilter = "SoundexLastName = '" & ceTemp.SoundexLastName & "'"
                End If
            Else
                strFilter = ""
            End If

            filResidents.ActivateFilter(strFilter, strSort)
            ' No report is produced when the filter leaves no residents.
            If filResidents.Count > 0 Then
                Dim rpt As New rptINVResReceiptHandheld
                rpt.InvoiceDetails = idlInvoice
                rpt.Residents = filResidents
                rpt.Invoice = inv
                rpt.ResidentSSN = ResidentSSN

                ShowReport(Destination, rpt)
            End If
        End Sub

        ''' <summary>
        ''' Overload for callers without the alt-picklist option; it forwards with AltPicklistOnly =
        ''' False.
        ''' </summary>
        Public Sub RunINVCustResReceipt(ReceiptMessage As String, Destination As modPrinting.ViewPrintEnum, Invoice As Transaction, ResidentSSN As String, Copies As Integer, Picklist As Integer, IsBlindReceipt As Boolean, PrinterName As String, CustomerEntityID As Integer)
            Call RunINVCustResReceipt(ReceiptMessage, Destination, Invoice, ResidentSSN, Copies, Picklist, IsBlindReceipt, PrinterName, CustomerEntityID, False)
        End Sub

        ''' <summary>
        ''' Prints resident receipts, either through the handheld path or as one report per pick
        ''' list of the customer's price list. Picklist selects a single pick list, and any negative
        ''' value means all of them. Formats tractor, extended laser and Epson go through
        ''' ShowReport; continuous and Tally letter use zero top, bottom and right margins with a
        ''' 0.5 left margin; Tally output is sent straight to the printer.
        ''' </summary>
        Public Sub RunINVCustResReceipt(ReceiptMessage As String, Destination As modPrinting.ViewPrintEnum, Invoice As Transaction, ResidentSSN As String, Copies As Integer, Picklist As Integer, IsBlindReceipt As Boolean, PrinterName As String, CustomerEntityID As Integer, AltPicklistOnly As Boolean)

            ' The alt-picklist-only report accepts only the ExtendedLaser format.
            ' EpsonDotMatrix is rejected here, even though the report case
            ' below handles both.
            If (AltPicklistOnly = True) And (libLockdown.Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat <> InventoryReceiptFormats.InventoryReceiptTypes.ExtendedLaser) Then
                Call MsgBoxLog("Resident Receipts Alt Picklist Only report does not support the current inventory receipt format.", ErrorMsgType.PopupError, "", "Invalid Inventory Receipt Format ")
                Exit Sub
            End If

            ' The format check above runs before this branch, so it applies in handheld mode as
            ' well.
            If libLockdown.Globals.GlobalSettings.UserOptions.HandheldEnable = True Then
                RunINVHandheldReceipt(Destination, Invoice, ResidentSSN)
            Else
                ' One PrinterSettings object is shared by every pick-list iteration; each case
                ' sets its PrinterName again before use.
                Dim prntSettings As New System.Drawing.Printing.PrinterSettings
                Dim entilCustomer As New FinancialEntityList
                Dim finCustomer As FinancialEntity
                Dim CustDet As CustomerDetail
                Dim plAlt As New ProductPriceList
                Dim ds As DataSet
                Dim row As DataRow

                Dim I As Integer = 0

                ' The customer is the invoice's primary entity; its customer detail supplies the
                ' price list and the foreign-receipt setting.
                entilCustomer.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Invoice.PrimaryEntityID)
                finCustomer = entilCustomer(0)

                CustDet = finCustomer.GetCustomerDetail

                ' Each row of the first table is one pick list of the customer's price list and
                ' drives one report below.
                ds = plAlt.DBLoadDS(ProductPriceList.DBLoadEnum.PickListsByPricelistID, CustDet.PriceListID)

                For Each row In ds.Tables(0).Rows
                    ' A negative Picklist matches every row; otherwise only the row whose PickList
                    ' equals it is printed.
                    If (Picklist = row("PickList")) Or (Picklist < 0) Then
                        If (Picklist < 0) And (Destination = modPrinting.ViewPrintEnum.Print) And (I > 0) Then
                            System.Threading.Thread.Sleep(15000)
                        End If

                        Select Case libLockdown.Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat
                            Case InventoryReceiptFormats.InventoryReceiptTypes.StandardTractor, InventoryReceiptFormats.InventoryReceiptTypes.EasyPickTractor
                                Dim rpt As New rptINVCustResReceipt
                                rpt.ResidentSSN = ResidentSSN

                                ' EasyPickTractor switches on the easy-pick layout;
                                ' StandardTractor instead turns on standard stock locations.
                                If libLockdown.Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat = InventoryReceiptFormats.InventoryReceiptTypes.EasyPickTractor Then
                                    rpt.EasyPickLayout = True
                                Else
                                    rpt.StandardPickStockLocations = True
                                End If

                                ' Tractor formats use the first configured inventory location
                                ' rather than the invoice's own inventory.
                                rpt.Inventory = Globals.GlobalSettings.InventoryLocations(0)
                                rpt.Invoice = Invoice

                                rpt.UseForeignReceiptData = CustDet.UseForeignReceiptData

                                ' Uses the configured receipt printer when one is named; otherwise
                                ' the fresh settings object stays on whatever default printer it
                                ' was created with.
                                If libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName.Trim.Length > 0 Then
                                    prntSettings.PrinterName = libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName
                                Else
                                    Call RestoreDefaultPrinter()
                                End If

                                ' An invalid printer produces a popup, but the report is still
                                ' passed to ShowReport afterwards.
                                If prntSettings.IsValid Then
                                    rpt.Document.Printer.PrinterSettings = prntSettings
                                    Call SetReceiptMargins(rpt, prntSettings)
                                Else
                                    Call MsgBoxLog("Invalid Printer " & prntSettings.PrinterName, ErrorMsgType.PopupError, "", "Invalid Printer " & prntSettings.PrinterName)
                                End If
                                rpt.Document.Name = "Invoice #" & Invoice.CustomerInvoiceReference & " Receipts"
                                rpt.PickList = CInt(row("PickList"))

                                Call ShowReport(Destination, rpt, False, False, libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName)

                            Case InventoryReceiptFormats.InventoryReceiptTypes.ExtendedLaser, InventoryReceiptFormats.InventoryReceiptTypes.EpsonDotMatrix
                                Dim TargetPrinterName As String = ""
                                Dim rpt As New rptINVCustResReceiptMA
                                rpt.UseForeignReceiptData = CustDet.UseForeignReceiptData
                                rpt.ResidentSSN = ResidentSSN
                                rpt.CustomerEntityID = CustomerEntityID
                                ' This case looks up the invoice's own inventory location, unlike
                                ' the other cases, which take location 0.
                                rpt.Inventory = Globals.GlobalSettings.InventoryLocations.Find(Invoice.InventoryID)
                                rpt.IsBlindReceipt = IsBlindReceipt
                                rpt.AltPicklistOnly = AltPicklistOnly

                                rpt.Invoice = Invoice
                                rpt.Copies = Copies

                                rpt.Document.Name = "Invoice #" & Invoice.CustomerInvoiceReference & " Receipts"
                                rpt.PickList = CInt(row("PickList"))
                                rpt.ReceiptMessage = ReceiptMessage
                                ' Printer priority is the PrinterName argument, then the
                                ' configured receipt printer, then the default printer.
                                ' TargetPrinterName records the choice so that ShowReport receives
                                ' the same name.
                                If (PrinterName.Trim.Length > 0) Then
                                    prntSettings.PrinterName = PrinterName
                                    TargetPrinterName = PrinterName
                                ElseIf (libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName.Trim.Length > 0) Then
                                    prntSettings.PrinterName = libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName
                                    TargetPrinterName = libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName
                                Else
                                    Call RestoreDefaultPrinter()
                                    ' On this path the name comes from the unchanged
                                    ' PrinterSettings object, which holds the default printer's
                                    ' name.
                                    TargetPrinterName = prntSettings.PrinterName
                                End If

                                If prntSettings.IsValid Then
                                    rpt.Document.Printer.PrinterSettings = prntSettings
                                Else
                                    Call MsgBoxLog("Invalid Printer " & prntSettings.PrinterName, ErrorMsgType.PopupError, "", "Invalid Printer " & prntSettings.PrinterName)
                                End If

                                ' With collation on, ShowReport is asked for one copy and the
                                ' count reaches the report only through rpt.Copies. Otherwise
                                ' ShowReport itself receives the Copies count.
                                If libLockdown.Globals.GlobalSettings.UserOptions.PrintOptions.InventoryReceiptCollate = True Then
                                    Call ShowReport(Destination, rpt, False, False, TargetPrinterName.Trim, 1)
                                Else
                                    Call ShowReport(Destination, rpt, False, False, TargetPrinterName.Trim, Copies)
                                End If

                            ' Continuous letter output ignores the PrinterName argument,
                            ' blind-receipt flag, alt-picklist flag and CustomerEntityID that the
                            ' extended laser case uses.
                            Case InventoryReceiptFormats.InventoryReceiptTypes.ContinuousLetter
                                Dim rpt As New rptINVCustResReceiptMA
                                rpt.UseForeignReceiptData = CustDet.UseForeignReceiptData
                                rpt.ResidentSSN = ResidentSSN
                                rpt.Inventory = Globals.GlobalSettings.InventoryLocations(0)
                                rpt.Invoice = Invoice
                                rpt.Copies = Copies
                                rpt.ReceiptMessage = ReceiptMessage
                                rpt.Document.Name = "Invoice #" & Invoice.CustomerInvoiceReference & " Receipts"
                                rpt.PickList = CInt(row("PickList"))
                                If (libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName.Trim.Length > 0) Then
                                    prntSettings.PrinterName = libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName
                                Else
                                    Call RestoreDefaultPrinter()
                                End If
                                If prntSettings.IsValid Then
                                    rpt.Document.Printer.PrinterSettings = prntSettings
                                    ' Margins are only adjusted when the printer is valid; an
                                    ' invalid printer keeps the report's default margins.
                                    rpt.PageSettings.Margins.Top = 0.0
                                    rpt.PageSettings.Margins.Bottom = 0.0
                                    rpt.PageSettings.Margins.Left = 0.5
                                    rpt.PageSettings.Margins.Right = 0.0
                                Else
                                    Call MsgBoxLog("Invalid Printer " & prntSettings.PrinterName, ErrorMsgType.PopupError, "", "Invalid Printer " & prntSettings.PrinterName)
                                End If

                                rpt.IsContinuous = True
                                rpt.PageSettings.PaperKind = Printing.PaperKind.Letter   '8.5x11
                                Call ShowReport(Destination, rpt, True, False)
                            ' Tally letter output mirrors the continuous case, but bypasses
                            ' ShowReport and the Destination argument. The report is run here and
                            ' its TallyPrinter sends the result.
                            Case InventoryReceiptFormats.InventoryReceiptTypes.TallyGenicomLetter
                                Dim rpt As New rptINVCustResReceiptMA
                                rpt.UseForeignReceiptData = CustDet.UseForeignReceiptData
                                rpt.ResidentSSN = ResidentSSN
                                rpt.Inventory = Globals.GlobalSettings.InventoryLocations(0)
                                rpt.Invoice = Invoice
                                rpt.Copies = Copies
                                rpt.ReceiptMessage = ReceiptMessage
                                rpt.Document.Name = "Invoice #" & Invoice.CustomerInvoiceReference & " Receipts"
                                rpt.PickList = CInt(row("PickList"))
                                If (libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName.Trim.Length > 0) Then
                                    prntSettings.PrinterName = libLockdown.Globals.GlobalSettings.UserOptions.ReceiptPrinterName
                                Else
                                    Call RestoreDefaultPrinter()
                                End If
                                If prntSettings.IsValid Then
                                    rpt.Document.Printer.PrinterSettings = prntSettings
                                    rpt.PageSettings.Margins.Top = 0.0
                                    rpt.PageSettings.Margins.Bottom = 0.0
                                    rpt.PageSettings.Margins.Left = 0.5
                                    rpt.PageSettings.Margins.Right = 0.0
                                Else
                                    Call MsgBoxLog("Invalid Printer " & prntSettings.PrinterName, ErrorMsgType.PopupError, "", "Invalid Printer " & prntSettings.PrinterName)
                                End If

                                rpt.IsContinuous = True
                                rpt.PageSettings.PaperKind = Printing.PaperKind.Letter   '8.5x11
                                rpt.IsTallyGenicom6800 = True
                                ' The flag is set before Run, so SendToPrinter is called only if
                                ' running the report clears it.
                                rpt.TallyPrinter.IsEmptyReport = True

                                Call rpt.Run()
                                If Not rpt.TallyPrinter.IsEmptyReport Then
                                    Call rpt.TallyPrinter.SendToPrinter()
                                End If
                        End Select
                    End If
                    I += 1
                Next row

                ' Resets the default printer once after all pick lists are processed.
                Call RestoreDefaultPrinter()

            End If

        End Sub

        ''' <summary>
        ''' Shows resident housing pick lists for the customer's price list. With InvoiceID &gt; 0
        ''' it shows one invoice without the inventory-entity filter. When Customer is not Nothing,
        ''' the second block also runs. In that block the same report object is refilled with the
        ''' customer's period invoices and shown again, so both reports can appear in one call.
        ''' </summary>
        Public Sub RunINVCustResPickLists(Destination As modPrinting.ViewPrintEnum, InvoiceID As Integer, Customer As FinancialEntity, Customers As FinancialEntityList, dtStart As Date, dtEnd As Date, ViewCredits As CreditView, CollectView As CollectView, IndigentView As IndigentView, VendingView As VendingView)
            Dim rptCustResPicklist As New rptINVCustomerResPickLists
            Dim tlSalesInvoices As New TransactionList
            Dim tlInvoice As New TransactionList
            Dim strSubTitle As String
            Dim strEntityName As String

            Dim entlInventory As New FinancialEntityList
            Dim pplPriceList As New ProductPriceList
            Dim PriceListData As DataSet
            Dim finCustomer As FinancialEntity
            Dim entilCustomer As New FinancialEntityList
            Dim custCustomerDetails As CustomerDetail

            If InvoiceID > 0 Then
                ' The single invoice goes straight into tlSalesInvoices, so no inventory-location
                ' filter applies on this path.
                tlSalesInvoices.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)

                entilCustomer.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, tlSalesInvoices(0).PrimaryEntityID)
                finCustomer = entilCustomer(0)
                strEntityName = finCustomer.DisplayName

                custCustomerDetails = finCustomer.GetCustomerDetail()

                PriceListData = pplPriceList.DBLoadDS(ProductPriceList.DBLoadEnum.PickListsByPricelistID, custCustomerDetails.PriceListID)
                strSubTitle = "Invoice Reference: " & tlSalesInvoices(0).Reference & "   Dated: " & tlSalesInvoices(0).DatePosted.ToShortDateString

                rptCustResPicklist.Invoices = tlSalesInvoices
                rptCustResPicklist.PriceListID = custCustomerDetails.PriceListID
                rptCustResPicklist.PickLists = PriceListData
                rptCustResPicklist.Title = "Resident Housing PickList"
                rptCustResPicklist.CustomerName = strEntityName
                rptCustResPicklist.SubTitle = strSubTitle
                ' Shown even if the lookup returned rows that would fail the inventory filter used
                ' below.
                Call ShowReport(Destination, rptCustResPicklist)
            End If
            If Not (Customer Is Nothing) Then
                custCustomerDetails = Customer.GetCustomerDetail()
                PriceListData = pplPriceList.DBLoadDS(ProductPriceList.DBLoadEnum.PickListsByPricelistID, custCustomerDetails.PriceListID)
                ' Invoices are fetched by the customer's EntityID and date range with the credit,
                ' collect, indigent and vending views.
                tlInvoice.DBFindInvoices(True, dtStart, dtEnd, Customer.EntityID, IndigentView, CollectView, ViewCredits, VendingView)
                entlInventory.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)
                ' Keeps only invoices whose InventoryID belongs to an inventory-group entity.
                tlInvoice.CopyInto(tlSalesInvoices.BaseDataset, "InventoryID IN " & entlInventory.BuildEntityIDListString)
                strEntityName = Customer.DisplayName
                strSubTitle = "All Invoices from " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString

                rptCustResPicklist.Invoices = tlSalesInvoices
                rptCustResPicklist.PriceListID = custCustomerDetails.PriceListID
                rptCustResPicklist.PickLists = PriceListData
                rptCustResPicklist.Title = "Resident Housing PickList"
                rptCustResPicklist.CustomerName = strEntityName
                rptCustResPicklist.SubTitle = strSubTitle
                ' The period report is skipped when no invoice survives the filter.
                If tlSalesInvoices.Count > 0 Then
                    Call ShowReport(Destination, rptCustResPicklist)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Customer orders for the given customers and dates. An empty list is filled with every
        ''' customer-group entity, which also changes the caller's list object.
        ''' </summary>
        Public Sub RunINVCustomerOrders(Destination As modPrinting.ViewPrintEnum, Customers As FinancialEntityList, dtStart As Date, dtEnd As Date)
            Dim rpt As New rptINVCustomerOrders

            If Customers.Count < 1 Then
                Call Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
            End If

            ' An empty filter keeps all rows; only the name sort is applied.
            Call Customers.ActivateFilter("", "Name ASC")
            rpt.Customers = Customers

            rpt.StartDate = dtStart
            rpt.EndDate = dtEnd

            rpt.Title = "Customer Orders"
            rpt.SubTitle = TransactionSubtitle(dtStart, dtEnd)

            ShowReport(Destination, rpt)

        End Sub

        ''' <summary>
        ''' Inventory detail for one product at one location. The journal entries come from the
        ''' account of the requested type and, when present, from the quantity-adjustment account.
        ''' Transactions for the product in the date range are restricted to that location's
        ''' InventoryID.
        ''' </summary>
        Public Sub RunInventoryTransDetailReport(Destination As modPrinting.ViewPrintEnum, Product As Product, InventoryLocation As FinancialEntity, AccountType As AccountList.AccountType, dtStart As Date, dtEnd As Date, InventoryLocations As FinancialEntityList)

            Dim tlTrans As New TransactionList
            Dim jlJournal As New JournalList
            Dim alAccounts As New AccountList

            Dim accountIncome As Account
            Dim accountReturnedGoods As Account

            ' Accounts are loaded for the location's EntityID, then matched by type, location and
            ' product.
            alAccounts = Product.LoadAccounts(InventoryLocation.EntityID)

            accountIncome = alAccounts.Find(AccountType, InventoryLocation, Nothing, Product.ProductID)
            accountReturnedGoods = alAccounts.Find(AccountList.AccountType.INVENTORY_QTY_ADJUSTMENTS, InventoryLocation, Nothing, Product.ProductID)

            ' Without the requested account, no journal rows are loaded. The adjustment account is
            ' read only when the requested account exists.
            If Not accountIncome Is Nothing Then
                jlJournal.DBFind(True, JournalList.DBFindEnum.ByAccountID, accountIncome.AccountID)
                If Not accountReturnedGoods Is Nothing Then
                    jlJournal.DBFind(False, JournalList.DBFindEnum.ByAccountID, accountReturnedGoods.AccountID)
                End If
            End If

            tlTrans.DBFind(TransactionList.DBFindEnum.ByProductID_ALL, Product.ProductID, 0, dtStart, dtEnd)
            ' Newest first; TransactionID breaks ties between transactions posted on the same
            ' date.
            tlTrans.ActivateFilter("InventoryID = " & InventoryLocation.InventoryID, "DatePosted DESC, TransactionID DESC")

            Dim rptInvTrans As New rptINVTransExtra
            rptInvTrans.Title = "Inventory Item Details"
            rptInvTrans.SubTitle = TransactionSubtitle(dtStart, dtEnd)
            rptInvTrans.Transactions = tlTrans
            rptInvTrans.Journal = jlJournal
            rptInvTrans.Product = Product
            rptInvTrans.AccountType = AccountType
            rptInvTrans.InventoryLocations = InventoryLocations

            ShowReport(Destination, rptInvTrans)
        End Sub

        ''' <summary>
        ''' Inventory value report at last or average cost. Last cost needs exactly one inventory
        ''' location. With several locations the user picks one in a dialog, and cancelling shows no
        ''' report.
        ''' </summary>
        Public Sub RunInventoryValueLastCostReport(Destination As modPrinting.ViewPrintEnum, List As InventoryListType, Sort As InventorySortOrder, dtEnd As Date, UseAverageCost As Boolean, UseEndDate As Boolean, InventoryLocations As FinancialEntityList)
            Dim plProducts As New ProductList
            Dim dtDate As Date
            Dim blnShowReport As Boolean = True

            ' Kits are excluded by mapping the three general list types to their non-kit forms;
            ' any other list type passes through unchanged.
            Select Case List
                Case InventoryListType.AllProducts
                    List = InventoryListType.AllNonKitProducts
                Case InventoryListType.ActiveProducts
                    List = InventoryListType.AllActiveNonKitProducts
                Case InventoryListType.InactiveProducts
                    List = InventoryListType.AllInactiveNonKitProducts
            End Select

            plProducts = GetInventoryProductList(List, Sort, InventoryLocations)
            Dim rptVallastCost As New rptINVInventoryValueLastCost
            ' Average cost needs no location choice, so LastCostInventory is left unset.
            If UseAverageCost = False Then
                If InventoryLocations.Count = 1 Then
                    rptVallastCost.LastCostInventory = InventoryLocations(0)
                Else
                    Dim FormChooseInv As New appLockdown.frmPickInventory
                    FormChooseInv.lblPrompt.Text = "Select which Inventory will be used for Last Cost data:"
                    FormChooseInv.ShowDialog()
                    If FormChooseInv.DialogResult = DialogResult.OK Then
                        rptVallastCost.LastCostInventory = FormChooseInv.SelectedInventoryLocation
                    Else
                        blnShowReport = False
                    End If
                End If
            End If
            If blnShowReport = True Then
                rptVallastCost.UseEndDate = UseEndDate
                rptVallastCost.EndDate = dtEnd
                rptVallastCost.ShowQtyAvailable = False
                rptVallastCost.InventoryLocations = InventoryLocations
                rptVallastCost.UseAvgCost = UseAverageCost
                If UseAverageCost = True Then
                    rptVallastCost.Title = "Inventory Value (Avg Cost)"
                Else
                    rptVallastCost.Title = "Inventory Value (Last Cost)"
                End If
                rptVallastCost.Products = plProducts

                ' The subtitle date is the end date only when UseEndDate is set; otherwise it is
                ' today's date.
                If UseEndDate = True Then
                    dtDate = dtEnd
                Else
                    dtDate = Today
                End If

                ' The subtitle uses the remapped list type, so it names the non-kit variant.
                rptVallastCost.SubTitle = DisplayInventoryListType(Nothing, List) & " Products by " & DisplayInventorySort(Sort) & " on " & dtDate.ToShortDateString

                ShowReport(Destination, rptVallastCost)
            End If
        End Sub

        ''' <summary>
        ''' Product sales for the given customers and period over every inventory-group location.
        ''' The subtitle names up to five customers, and describes six or more, or none, in words.
        ''' </summary>
        Public Sub RunProductSalesReport(Destination As modPrinting.ViewPrintEnum, Customers As FinancialEntityList, StartDate As Date, EndDate As Date, List As InventoryListType, Sort As InventorySortOrder)

            Dim rpt As New rptINVProductSales
            Dim plProducts As ProductList
            Dim FE As FinancialEntity
            Dim strTitle As String
            Dim filInventoryLocations As New FinancialEntityList

            ' Products and report totals both use the full set of inventory-group locations.
            filInventoryLocations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)

            plProducts = GetInventoryProductList(List, Sort, filInventoryLocations)

            rpt.EndDate = EndDate
            rpt.StartDate = StartDate
            rpt.Customer = Customers
            rpt.InventoryLocations = filInventoryLocations
            rpt.Products = plProducts
            rpt.Title = "Product Sales"

            If Customers.Count > 0 Then
                ' From one to five customers, each name is followed by ", " and the last two
                ' characters are removed. For example, two customers give "A, B, " and then "A,
                ' B".
                If Customers.Count < 6 Then
                    For Each FE In Customers
                        strTitle = strTitle & FE.ToString & ", "
                    Next
                    strTitle = strTitle.Remove(strTitle.Length - 2, 2)
                Else
                    ' Six or more customers are summarised instead of listed.
                    strTitle = "Multiple Customers"
                End If
            Else
                ' An empty list is labelled as all customers; the list itself is passed to the
                ' report unchanged.
                strTitle = "All Customers"
            End If

            rpt.SubTitle = strTitle & " Products by " & DisplayInventorySort(Sort) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString

            ShowReport(Destination, rpt)
        End Sub

    End Module
