' Lets an operator pick a posted customer invoice from a combo list and view or print any chosen
' set of reports for it. Start loads the invoices (only the one set through InvoiceID, or those
' posted from five days ago onward) and the active inventory group. DisplayInvoices then filters
' that list by inventory, date window and customer, fills the combo, and calls UpdateDisplay,
' which copies the selected customer's stored report defaults into the checkboxes. The date and
' customer filter pictures either reload _Invoices or change the filter, then redisplay.
' RunReports goes through the checkboxes in a fixed order, sends each checked report to screen or
' printer, and pauses after each printed one.
Imports libLockdown
Imports System.Threading

Public Class ucINVInvoicePrinting
    ''' <summary>
    ''' Shared invoice list, reloaded by Start, picDateFilter and picTime; DisplayInvoices filters
    ''' it, and RunReports, UpdateDisplay and the picture handlers look transactions up in it by the
    ''' TransactionID stored in the combo.
    ''' </summary>
    Private _Invoices As New TransactionList
    ''' <summary>
    ''' When above zero, Start loads only this transaction, and DisplayInvoices lists it even
    ''' outside the date window and selects it in the combo.
    ''' </summary>
    Private _InvoiceID As Integer = 0
    ''' <summary>
    ''' Inclusive date window that DisplayInvoices applies to DatePosted; the three loaders reset
    ''' it.
    ''' </summary>
    Private _StartDate As Date
    Private _EndDate As Date
    ''' <summary>
    ''' Zero or less means no customer filter; set by picCustomerFilter_Click and kept across
    ''' Activate calls.
    ''' </summary>
    Private _CustomerFilterID As Integer = 0
    Private _Customers As New FinancialEntityList
    ''' <summary>
    ''' Becomes True once the user clicks one of the watched checkboxes, and nothing here sets it
    ''' back, so from then on UpdateDisplay stops overwriting the report selections with customer
    ''' defaults.
    ''' </summary>
    Private _CustomSelections As Boolean = False

    'receipt variables
    Private Picklist As Integer = -1
    ''' <summary>
    ''' Active inventory entities; their ID list limits which invoices DisplayInvoices shows, so it
    ''' must be loaded before DisplayInvoices runs.
    ''' </summary>
    Private _Inventories As New FinancialEntityList

    ''' <summary>
    ''' Printer name for blind receipts, taken from the customer detail in UpdateDisplay only while
    ''' no custom selection has been made.
    ''' </summary>
    Private _BlindReceiptPrinter As String = ""

    Public Sub Start()
        ' The copies spinner is shown only for receipt formats other than the two pad formats; the
        ' count resets to 1 on each start, though UpdateDisplay may overwrite it with the
        ' customer's default.
        If Not (Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat = InventoryReceiptFormats.InventoryReceiptTypes.Pad2Part Or _
            Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat = InventoryReceiptFormats.InventoryReceiptTypes.Pad1Part) Then
            nmReceiptCopies.Visible = True
        End If
        nmReceiptCopies.Value = 1

        ' Default window runs from five days ago to a hundred years ahead, so invoices posted with
        ' future dates still show.
        _EndDate = Now.AddYears(100)
        _StartDate = Now.AddDays(-5)

        ' With a requested invoice, the window shrinks to its posting date; if it is not found,
        ' the window keeps its defaults and the list stays empty.
        If _InvoiceID > 0 Then
            _Invoices.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _InvoiceID)
            If _Invoices.Count > 0 Then
                _StartDate = _Invoices.Item(0).DatePosted
                _EndDate = _Invoices.Item(0).DatePosted
            End If
        Else
            ' Otherwise the dated overload loads all posted customer invoices inside the default
            ' window.
            _Invoices.DBFind(TransactionList.DBFindEnum.CustomerInvoicesAllPosted, 0, 0, _StartDate, _EndDate)
        End If

        ' Selects a first report type so RunReports can read SelectedItem.DataValue for the
        ' quantity details report.
        Me.cmbResQtyDetailType.SelectedIndex = 0
        ' Must run before DisplayInvoices, whose filter builds its InventoryID list from this
        ' collection.
        _Inventories.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Inventory)

        DisplayInvoices()
    End Sub

    Public Property InvoiceID() As Integer
        Get
            InvoiceID = _InvoiceID
        End Get
        Set(ByVal Value As Integer)
            _InvoiceID = Value
        End Set
    End Property

    ''' <summary>
    ''' Reruns Start in full, so each activation reloads invoices and resets the date window and
    ''' copies, while the customer filter and custom-selection flag carry over.
    ''' </summary>
    Public Sub Activate()
        Me.Start()
    End Sub

    ''' <summary>
    ''' Rebuilds the combo from _Invoices. It reloads active customers and invoice details, applies
    ''' the inventory filter, then keeps each invoice that passes both the date or requested-ID test
    ''' and the customer test, and finally selects an entry and refreshes the checkboxes.
    ''' </summary>
    Private Sub DisplayInvoices()

        Dim Item As Infragistics.Win.ValueListItem
        Dim oInvoice As Transaction
        ' Counts the entries added so far, so it equals the combo index of the next entry; used to
        ' preselect the requested invoice.
        Dim I As Long
        Dim oCustomer As FinancialEntity
        Dim Whatsnew As String = ""

        Me.cmbInvoices.Items.Clear()

        'pre-load some data for the next 3 steps
        _Customers.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Customer)
        ' Details are needed inside the loop for the collect and vending markers.
        _Invoices.LoadDetailList()

        ' Keeps rows whose InventoryID is in the active inventory group and orders them by
        ' TransactionID descending, so the newest invoices head the combo.
        _Invoices.ActivateFilter("InventoryID IN " + _Inventories.BuildEntityIDListString, "TransactionID DESC", DataViewRowState.CurrentRows)
        For Each oInvoice In _Invoices
            ' Can be Nothing when the customer is not active; the name then shows blank, and any
            ' active customer filter drops the invoice.
            oCustomer = _Customers.Find(oInvoice.PrimaryEntityID)

            ' Both date bounds are inclusive; the requested invoice passes whatever its date.
            If (oInvoice.DatePosted >= _StartDate And oInvoice.DatePosted <= _EndDate) Or oInvoice.TransactionID = _InvoiceID Then
                If _CustomerFilterID < 1 OrElse (oCustomer IsNot Nothing AndAlso _CustomerFilterID = oCustomer.EntityID) Then
                    ' Prefix marker: "*" for collect, "~" for vending, none otherwise; collect
                    ' wins if both flags are set.
                    If oInvoice.Detail.IsCollect Then
                        Whatsnew = "*"
                    ElseIf oInvoice.Detail.IsVending Then
                        Whatsnew = "~"
                    Else
                        Whatsnew = String.Empty
                    End If
                    Item = New Infragistics.Win.ValueListItem
                    ' Text is marker, short posting date, customer name, amount, "REF:" with the
                    ' customer reference, and "VOID" for voided invoices, with double spaces
                    ' between fields.
                    Item.DisplayText = Whatsnew & oInvoice.DatePosted.ToShortDateString & "  " & If(oCustomer Is Nothing, "", oCustomer.DisplayName) & "  " & oInvoice.DisplayClrAmount & "  " & "REF:" & oInvoice.CustomerInvoiceReference & " " & IIf(oInvoice.IsVoided, "VOID", "")
                    ' The combo value is the TransactionID, which every handler uses to find the
                    ' transaction again.
                    Item.DataValue = oInvoice.TransactionID
                    Me.cmbInvoices.Items.Add(Item)
                    If oInvoice.TransactionID = _InvoiceID Then
                        cmbInvoices.SelectedIndex = I
                    End If
                    I += 1
                End If
            End If
        Next

        ' If the requested invoice was not listed, the first and newest entry is selected so
        ' UpdateDisplay has something to read.
        If Me.cmbInvoices.Items.Count > 0 AndAlso cmbInvoices.SelectedIndex < 0 Then
            Me.cmbInvoices.SelectedIndex = 0
        End If
        UpdateDisplay()

    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Assumes the hosting form is Form1; the CType cast throws for any other parent.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Runs every checked report for the selected invoice to Destination, in the fixed order below.
    ''' Printed reports are followed by a three-second pause on the UI thread, so five printed
    ''' reports add about fifteen seconds. The invoice report also records a printed flag, and the
    ''' receipt variants may prompt about collect postings.
    ''' </summary>
    Private Sub RunReports(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim oFE As New FinancialEntityList
        Dim oINV As Transaction
        Dim CustID As Long
        Dim Response As MsgBoxResult

        If Me.cmbInvoices.SelectedIndex < 0 Then
            MsgBox("Please select an invoice first.", MsgBoxStyle.Exclamation, "No Invoice")
            Exit Sub
        Else
            ' Despite its name, CustID holds the TransactionID taken from the combo value.
            CustID = Me.cmbInvoices.SelectedItem.DataValue
            oINV = _Invoices.Find(CustID)
        End If

        ' Returns silently when the selected ID is no longer in _Invoices, for example after a
        ' reload.
        If oINV Is Nothing Then Return

        If Me.chkInvoice.Checked Then
            Dim allowPrint As Boolean = True
            Dim oDetails As New TransactionDetailList
            ' The invoice's detail rows carry the Printed flag checked and set below; only the
            ' first row is used.
            oDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, oINV.TransactionID)
            ' The reprint question is asked only when the user option is on and the destination is
            ' the printer; viewing never asks.
            If Globals.GlobalSettings.UserOptions.WarnInvoiceReprint AndAlso Destination = modPrinting.ViewPrintEnum.Print Then
                If oDetails.Count > 0 AndAlso oDetails(0).Printed Then
                    Response = MsgBox("Do you want to reprint this invoice?", MsgBoxStyle.YesNo)
                    If Response = MsgBoxResult.No Then
                        allowPrint = False
                    End If
                End If
            End If
            If allowPrint Then
                modReports.RunINVCustomerInvoiceReport(Destination, oINV)
                ' After printing, a detail row flagged as printed is created if none exists, or
                ' the first row is flagged, so later prints trigger the reprint question.
                If Destination = modPrinting.ViewPrintEnum.Print Then
                    'mark this Invoice as printed
                    If oDetails.Count < 1 Then
                        Dim newDetail As TransactionDetail = oDetails.NewTransactionDetail()
                        newDetail.TransactionID = oINV.TransactionID
                        newDetail.Printed = True
                        oDetails.DBUpdate()
                    ElseIf oDetails(0).Printed = False Then
                        oDetails(0).Printed = True
                        oDetails.DBUpdate()
                    End If
                    'not very efficent, but it works
                    Thread.Sleep(3000)

                End If
            End If
        End If

        If Me.chkResidentList.Checked Then
            ' Passes the current time for both dates and includes collect, indigent and vending
            ' records.
            modReports.RunINVInvoiceResidentsReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkCreditReasons.Checked Then
            ' Credit reasons run only for a negative WriteAmount; otherwise a message appears, but
            ' the print pause still follows.
            If oINV.WriteAmount < 0 Then
                modReports.RunINVInvoiceCreditReasonsReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            Else
                MsgBox("Please select a credit for Credit Reasons report.")
            End If
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkResPickList.Checked Then
            modReports.RunINVCustResPickLists(Destination, oINV.TransactionID, Nothing, Nothing, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkResidentHousing.Checked Then
            ' Same routine as the next report; only the boolean before the vending switch differs,
            ' False here and True for the receipt-number variant.
            modReports.RunINVCustomerResHousingReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, False, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkResidentHousingReceiptNumber.Checked Then
            modReports.RunINVCustomerResHousingReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, True, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkResidentHousingSubtotals.Checked Then
            modReports.RunINVCustomerResHousingReportSubtotals(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkProductList.Checked Then
            ' Product list and bulk product list share this routine and differ only in the first
            ' boolean, False here and True below.
            modReports.RunINVCustInvoiceProductsReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, False, False, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkProductInvoice.Checked Then
            modReports.RunINVProductInvoiceReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkBulkProductList.Checked Then
            modReports.RunINVCustInvoiceProductsReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, True, False, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkGroupSales.Checked Then
            modReports.RunINVCustGroupSales(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkInvoiceBackorders.Checked Then
            modReports.RunInvoiceBackOrderReport(Destination, oINV.TransactionID)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkResidentReceipts.Checked Then
            ' x is -1 only when both the global option for separate picklist reports and the
            ' customer's ReportPrintSepPullReceipts setting are on; otherwise it is 0.
            Dim x As Integer = Picklist
            If Globals.GlobalSettings.UserOptions.IncludeSeparatePicklistReports = False Then
                x = 0
            End If

            ' For collect postings this may prompt, and the receipts are skipped unless the user
            ' answers Yes.
            If VerifyCollectInvoicesImported(oINV) Then
                ' Both branches make the same call; printing only adds the pause.
                If Destination = modPrinting.ViewPrintEnum.Print Then
                    modReports.RunINVCustResReceipt(Me.txtReceiptMessage.Text, Destination, oINV, "", CInt(Me.nmReceiptCopies.Value), x, False, "", 0)
                    Thread.Sleep(3000)
                Else
                    modReports.RunINVCustResReceipt(Me.txtReceiptMessage.Text, Destination, oINV, "", CInt(Me.nmReceiptCopies.Value), x, False, "", 0)
                End If
            End If
        End If
        If Me.chkResidentDetails.Checked Then
            modReports.RunINVCustomerResDetailsReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), 0, Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If
        If Me.chkResQtyDetails.Checked Then
            ' The report type comes from the quantity detail combo, which Start sets to its first
            ' entry.
            modReports.RunINVResQtyDetailsReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), 0, Nothing, CType(Me.cmbResQtyDetailType.SelectedItem.DataValue, rptINVResQtyDetails.ReportTypes), modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If

        If Me.chkBillofLading.Checked Then
            modReports.RunINVCustomerBillofLadingReport(Destination, oINV.TransactionID, Nothing, oFE, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If
        If Me.chkOrderVerification.Checked Then
            modReports.RunINVOrderVerificationReport(Destination, oINV.TransactionID, CType(Me.optVerification.CheckedItem.DataValue, rptINVOrdersVerified.OrderViewOptions))
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If
        If Me.chkStartOverRpt.Checked Then
            modReports.RunAuthorizedStartOvers(Destination, oINV.TransactionID)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If
        If Me.chkPullSheet.Checked Then
            modReports.RunINVCustPullSheet(Destination, oINV.TransactionID, Nothing, Now(), Now(), Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If
        If Me.chkGroupSalesProducts.Checked Then
            ' Unlike the other reports, this one uses the invoice's posting date for both ends of
            ' the range.
            modReports.RunINVCustGroupProductSales(Destination, oINV.TransactionID, Nothing, Nothing, oINV.DatePosted, oINV.DatePosted, Nothing, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If
        If Me.chkBlindReceipts.Checked Then
            Dim x As Integer = Picklist
            If Globals.GlobalSettings.UserOptions.IncludeSeparatePicklistReports = False Then
                x = 0
            End If
            If VerifyCollectInvoicesImported(oINV) Then
                If Destination = modPrinting.ViewPrintEnum.Print Then
                    ' Blind receipts always print one copy, pass True for the blind flag, and
                    ' target the printer taken from the customer defaults.
                    modReports.RunINVCustResReceipt(Me.txtReceiptMessage.Text, Destination, oINV, "", 1, x, True, _BlindReceiptPrinter, 0)
                    Thread.Sleep(3000)
                Else
                    modReports.RunINVCustResReceipt(Me.txtReceiptMessage.Text, Destination, oINV, "", 1, x, True, _BlindReceiptPrinter, 0)
                End If
            End If
        End If
        If Me.chkUnverifiedOrderDetails.Checked Then
            modReports.RunINVUnverifiedOrderDetailsReport(Destination, oINV.TransactionID)
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Thread.Sleep(3000)
            End If
        End If
        ' Picklist-only variant, with the extra True argument; unlike the other two receipt runs,
        ' it skips the collect-posting check.
        If Me.chkResidentReceiptsAltPicklistOnly.Checked Then
            Dim x As Integer = Picklist
            If Globals.GlobalSettings.UserOptions.IncludeSeparatePicklistReports = False Then
                x = 0
            End If
            If Destination = modPrinting.ViewPrintEnum.Print Then
                modReports.RunINVCustResReceipt(Me.txtReceiptMessage.Text, Destination, oINV, "", CInt(Me.nmReceiptCopies.Value), x, False, "", 0, True)
                Thread.Sleep(3000)
            Else
                modReports.RunINVCustResReceipt(Me.txtReceiptMessage.Text, Destination, oINV, "", CInt(Me.nmReceiptCopies.Value), x, False, "", 0, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The wait form is shown and refreshed so it paints before the synchronous run; any exception
    ''' closes it and shows its message.
    ''' </summary>
    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdView.Click
        Dim oWait As New frmWait
        Try
            oWait.Message = "Loading..."
            oWait.Show()
            oWait.Refresh()
            RunReports(modPrinting.ViewPrintEnum.View)
            oWait.Close()
        Catch ex As Exception
            oWait.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same as cmdView_Click but sends every report to the printer, which also enables the reprint
    ''' prompt, the printed flag and the pauses.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Dim oWait As New frmWait

        Try
            oWait.Message = "Printing..."
            oWait.Show()
            oWait.Refresh()
            RunReports(modPrinting.ViewPrintEnum.Print)
            oWait.Close()
        Catch ex As Exception
            oWait.Close()
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHelp.Click
        Dim oHelp As New frmHelpDisplay
        oHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.OrderReports)
        oHelp.Show()
    End Sub

    ''' <summary>
    ''' Views receipts for one resident, matched on the entered text, with one copy and a picklist
    ''' argument of -1; a cancelled or empty InputBox entry does nothing.
    ''' </summary>
    Private Sub picResidentFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picResidentFilter.Click
        Dim oINV As Transaction
        Dim CustID As Long
        Dim sz As String

        If Me.cmbInvoices.SelectedIndex < 0 Then
            MsgBox("Please select an invoice first.", MsgBoxStyle.Exclamation, "No Invoice")
            Exit Sub
        Else
            CustID = Me.cmbInvoices.SelectedItem.DataValue
            oINV = _Invoices.Find(CustID)
        End If
        If oINV Is Nothing Then Return

        sz = InputBox("Enter the Resident's ID or last name to view.")
        If sz.Length > 0 Then
            modReports.RunINVCustResReceipt(String.Empty, modPrinting.ViewPrintEnum.View, oINV, sz, 1, -1, False, "", 0)
        End If

    End Sub

    ''' <summary>
    ''' Views resident details for one product order code. Non-numeric entries are dropped silently,
    ''' the code goes in the slot where RunReports passes 0, and CreditView.ShowAll replaces
    ''' Nothing.
    ''' </summary>
    Private Sub picProductPurchases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picProductPurchases.Click
        Dim oINV As Transaction
        Dim CustID As Long
        Dim oFE As New FinancialEntityList
        Dim sz As String

        If Me.cmbInvoices.SelectedIndex < 0 Then
            MsgBox("Please select an invoice first.", MsgBoxStyle.Exclamation, "No Invoice")
            Exit Sub
        Else
            CustID = Me.cmbInvoices.SelectedItem.DataValue
            oINV = _Invoices.Find(CustID)
        End If
        If oINV Is Nothing Then Return

        sz = InputBox("Enter the product order code to view.")
        If sz.Length > 0 Then
            If IsNumeric(sz) Then
                modReports.RunINVCustomerResDetailsReport(modPrinting.ViewPrintEnum.View, oINV.TransactionID, Nothing, oFE, Now(), Now(), sz, modReports.CreditView.ShowAll, modReports.CollectView.Include, modReports.IndigentView.Include, modReports.VendingView.Include)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Yes reloads every posted customer invoice with the undated overload and widens the window
    ''' from a fixed early date to now; No and Cancel do nothing. Invoices dated after now are
    ''' loaded but filtered out of the display.
    ''' </summary>
    Private Sub picDateFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDateFilter.Click
        Dim Response As MsgBoxResult
        Response = MsgBox("Show invoices for ALL dates?", MsgBoxStyle.YesNoCancel)
        If Response = MsgBoxResult.Yes Then
            Cursor.Current = Cursors.WaitCursor
            _StartDate = CDate("1/1/1900")
            _EndDate = Date.Now
            _Invoices.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesAllPosted, 0)
            DisplayInvoices()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Only changes the filter and refilters the loaded list without querying the database; closing
    ''' the dialog with no customer clears the filter.
    ''' </summary>
    Private Sub picCustomerFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCustomerFilter.Click
        Dim oCustSel As New frmINVCustSelect

        oCustSel.ShowDialog()
        If oCustSel.Customer Is Nothing Then
            _CustomerFilterID = 0
        Else
            _CustomerFilterID = CInt(oCustSel.Customer.EntityID)
        End If
        DisplayInvoices()
        oCustSel.Dispose()

    End Sub

    ''' <summary>
    ''' Reads the selected invoice's customer detail. It copies the report defaults into the
    ''' controls unless the user has made custom selections, and always sets Picklist. Missing
    ''' invoice, customer or detail leaves everything as it is.
    ''' </summary>
    Private Sub UpdateDisplay()
        If Me.cmbInvoices.SelectedIndex >= 0 Then
            Dim oC As FinancialEntity
            Dim oI As Transaction = _Invoices.Find(CType(Me.cmbInvoices.SelectedItem.DataValue, Long))
            If oI IsNot Nothing Then
                oC = _Customers.Find(oI.PrimaryEntityID)
                If oC IsNot Nothing Then
                    Dim cD As CustomerDetail = oC.GetCustomerDetail
                    If cD IsNot Nothing Then
                        ' Defaults apply only until the user clicks a watched checkbox; after
                        ' that, selections persist across invoice changes.
                        If Not _CustomSelections Then
                            Me.chkInvoice.Checked = cD.ReportInvoice
                            Me.chkResidentList.Checked = cD.ReportResidentList
                            Me.chkResidentHousing.Checked = cD.ReportResidentHousingList
                            Me.chkProductList.Checked = cD.ReportProductList
                            Me.chkGroupSales.Checked = cD.ReportGroupSales
                            Me.chkResidentReceipts.Checked = cD.ReportResidentReceipts
                            Me.nmReceiptCopies.Value = cD.ReportResReceiptCopies
                            Me.chkResidentDetails.Checked = cD.ReportResidentDetails
                            Me.chkBillofLading.Checked = cD.ReportBillofLading
                            Me.chkPullSheet.Checked = cD.ReportPullSheet
                            Me.chkOrderVerification.Checked = cD.ReportOrderVerification
                            Me.chkResPickList.Checked = cD.ReportResidentPickLists
                            Me.chkResidentHousingSubtotals.Checked = cD.ReportResidentTotals
                            Me.chkBulkProductList.Checked = cD.ReportBulkProductList
                            Me.chkProductInvoice.Checked = cD.ReportProductInvoice
                            Me.chkBlindReceipts.Checked = cD.ReportBlindReceipts
                            _BlindReceiptPrinter = cD.BlindReceiptPrinter

                        End If
                        ' Updated on every selection, even after custom selections, because the
                        ' receipt runs in RunReports read it.
                        If cD.ReportPrintSepPullReceipts Then
                            Picklist = -1
                        Else
                            Picklist = 0
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires only for user-committed changes; DisplayInvoices calls UpdateDisplay itself after
    ''' setting SelectedIndex in code.
    ''' </summary>
    Private Sub cmbInvoices_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInvoices.SelectionChangeCommitted
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Only these ten checkboxes mark the selection as custom; clicking the others, such as blind
    ''' receipts, does not stop defaults from being reapplied.
    ''' </summary>
    Private Sub Checkbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInvoice.Click, chkResidentList.Click, chkProductList.Click, chkOrderVerification.Click, chkResidentReceipts.Click, chkResidentHousing.Click, chkResidentDetails.Click, chkBillofLading.Click, chkPullSheet.Click, chkGroupSales.Click
        _CustomSelections = True
    End Sub
    ''' <summary>
    ''' Returns True unless the invoice's first detail points to a non-indigent collect posting
    ''' whose invoices lack either a collect detail or a non-collect, non-indigent detail and the
    ''' user then answers anything but Yes. An invoice with no detail rows passes straight through.
    ''' </summary>
    Private Function VerifyCollectInvoicesImported(ByVal oInvoice As Transaction) As Boolean
        Dim oDetails As New TransactionDetailList
        oDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, oInvoice.TransactionID)
        Dim answer As Boolean = True
        If oDetails.Count > 0 Then
            If oDetails(0).PostingID > 0 AndAlso oDetails(0).IsIndigent = False Then
                Dim oPostingList As New PostingList
                oPostingList.DBFind(True, PostingList.DBFindEnum.byID, oDetails(0).PostingID)
                ' Assumes the posting lookup returns at least one row.
                If oPostingList(0).Type = Posting.Types.Collect Then
                    Dim oTransactions As New TransactionList
                    oTransactions.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesByPostingID, oDetails(0).PostingID)
                    oTransactions.LoadDetailList()
                    Dim boolCollectFound As Boolean
                    Dim boolNonCollectFound As Boolean
                    ' Checks the details of every customer invoice in the same posting, looking
                    ' for both the collect side and the regular side.
                    For Each item As TransactionDetail In oTransactions.Details
                        If item.IsCollect Then
                            boolCollectFound = True
                        ElseIf item.IsCollect = False AndAlso item.IsIndigent = False Then
                            boolNonCollectFound = True
                        End If
                    Next
                    ' For example, if only the collect invoice was imported, boolNonCollectFound
                    ' stays False and the prompt appears; No and Cancel both block the receipts.
                    If boolCollectFound = False OrElse boolNonCollectFound = False Then
                        Dim messageAnswer As DialogResult = MessageBox.Show("This invoice appears to be part of a collect posting, but both invoices have not been imported or have been voided.  Do you still want to run the receipts report?", "", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                        If messageAnswer <> DialogResult.Yes Then
                            answer = False
                        End If
                    End If
                End If
            End If
        End If
        Return answer
    End Function
    ''' <summary>
    ''' Reveals the message box whose text the receipt runs in RunReports pass along.
    ''' </summary>
    Private Sub picReceiptMessage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picReceiptMessage.Click
        Me.lblReceiptMessage.Visible = True
        Me.txtReceiptMessage.Visible = True
    End Sub

    Private Sub lblBackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ucINVInvoicePrinting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Result False means the dialog was cancelled and nothing changes; otherwise the chosen range
    ''' is reloaded and applied as the inclusive display window.
    ''' </summary>
    Private Sub picTime_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picTime.Click

        Dim oDates As New frmDateSelector
        oDates.ShowDialog()
        If oDates.Result Then
            Cursor.Current = Cursors.WaitCursor
            _StartDate = oDates.StartDate
            _EndDate = oDates.EndDate
            _Invoices.DBFindAllPostedCustomerInvoicesByDate(True, _StartDate, _EndDate)
            DisplayInvoices()
            Cursor.Current = Cursors.Default
        End If

    End Sub

End Class
