' Runs the inventory, product and sales reports that are checked, each sent to the screen or the
' printer. Start must run first: it sets both dates to today and fills the product and inventory
' location combos. The View and Print buttons pass the destination to RunReports. RunReports reads
' the chosen location, product and dates, then calls each checked report in a fixed order. Close
' removes the screen through the parent Form1's display stack.
Imports libLockdown

''' <summary>
''' The inventory reports: each checked report runs for the period, the inventory location and
''' (the item reports) the product chosen.
''' </summary>
Public Class ucINVPrinting

    ''' <summary>
    ''' Filled by LoadProducts. Each product combo item's DataValue is one of these Product objects.
    ''' </summary>
    Private _Products As ProductList
    ''' <summary>
    ''' Set again on every run, just before the reports are called.
    ''' </summary>
    Private _StartDate, _EndDate As DateTime

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub Start()
        dtStartDate.Value = Date.Today()
        dtEndDate.Value = Date.Today()

        LoadProducts()
        LoadInventoryLocationCombo(cmbInventoryLocations, lblInventoryLocation)
    End Sub

    Private Sub LoadProducts()
        _Products = New ProductList
        _Products.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
        ' Sorting by OrderCode puts the combo in code order, because the loop below reads the
        ' filtered list.
        _Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)

        cmbProduct.Items.Clear()
        For Each oProduct As Product In _Products
            Dim oItem As New Infragistics.Win.ValueListItem()
            oItem.DisplayText = oProduct.OrderCode & "  " & oProduct.ShortDescription
            oItem.DataValue = oProduct
            cmbProduct.Items.Add(oItem)
        Next
        ' With any active product, the first one is preselected, so the item reports have a
        ' product unless the list is empty or the selection is cleared.
        If cmbProduct.Items.Count > 0 Then cmbProduct.SelectedIndex = 0
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        ' A location is required for every report, including those that do not take one.
        If cmbInventoryLocations.SelectedIndex < 0 Then
            MsgBox("Please select an inventory location first.")
            Return
        End If
        Dim Location As FinancialEntity = cmbInventoryLocations.SelectedItem.DataValue
        Dim Product As Product = Nothing
        If cmbProduct.SelectedIndex >= 0 Then Product = cmbProduct.SelectedItem.DataValue

        ' Taking only the Date part starts the period at midnight of the chosen start day,
        ' whatever time the picker holds.
        _StartDate = CDate(dtStartDate.Value).Date
        _EndDate = MaxDayDate(CDate(dtEndDate.Value))
        ' A one-entry list holding the chosen location, for the reports that take a list of
        ' locations rather than a single one.
        Dim Locations As New FinancialEntityList
        Locations.AddRow(Location.DataRow)

        If chkInventoryStatus.Checked Then RunInventoryStatusReport(Destination, Location)
        If chkOutOfStock.Checked Then RunOutOfStockReport(Destination)
        If chkInventoryAnalysis.Checked Then RunInventoryAnalysisReport(Destination, Location, _StartDate, _EndDate)
        If chkInventoryAnalysisTotals.Checked Then RunInventoryAnalysisTotalsReport(Destination, InventoryListType.AllNonKitProducts, Locations, _StartDate, _EndDate)
        If chkInventoryReorder.Checked Then RunInventoryReorderReport(Destination, Location)
        If chkStockLocations.Checked Then RunStockLocationsReport(Destination, Location)
        If chkBinLocations.Checked Then RunBinLocationsReport(Destination, Location)
        ' The items report and the count sheet share one routine. The flag chooses the count
        ' sheet.
        If chkInventoryItems.Checked Then RunInventoryItemsReport(Destination, False)
        If chkCountSheet.Checked Then RunInventoryItemsReport(Destination, True)
        If chkCountSheetExtended.Checked Then RunInventoryCountSheetExtendedReport(Destination, Location)
        If chkKits.Checked Then RunKitsReport(Destination)
        If chkProductUPCs.Checked Then RunProductUPCsReport(Destination)
        If chkProductList.Checked Then RunProductList2Report(Destination, _StartDate, _EndDate)
        If chkProductSalesByDetails.Checked Then RunINVProductSalesByDetailsReport(Destination, Location, _StartDate, _EndDate)

        ' Customers are loaded once, and only when one of the two sales reports needs them.
        If chkSalesCommission.Checked OrElse chkSalesTax.Checked Then
            ' The sales reports cover every customer, as the sales screen's "All Customers" does.
            Dim Customers As New FinancialEntityList
            Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer, True)
            Customers.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
            If chkSalesCommission.Checked Then RunSalesCommissionReport(Destination, Customers, _StartDate, _EndDate)
            If chkSalesTax.Checked Then RunSalesTaxMultiReport(Destination, Customers, _StartDate, _EndDate)
        End If

        If chkOnsiteCOGS.Checked Then RunOnsiteCOGSReport(Destination, Location, _StartDate, _EndDate)

        If chkItemDetails.Checked OrElse chkCustomerItemPrice.Checked Then
            ' Every report checked above has already run when this message shows. Only the two
            ' item reports are skipped.
            If Product Is Nothing Then
                MsgBox("Please select a product first.")
                Return
            End If
            If chkItemDetails.Checked Then RunInventoryTransDetailReport(Destination, Product, Location, AccountList.AccountType.INVENTORY_QTY_ONHAND, _StartDate, _EndDate, Locations)
            If chkCustomerItemPrice.Checked Then RunINVCustomerItemPriceReport(Destination, Product)
        End If
    End Sub

End Class
