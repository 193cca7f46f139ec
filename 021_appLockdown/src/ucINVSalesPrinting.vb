' Drives a sales-report screen where the user picks customers and a date range, ticks report
' checkboxes, and runs every ticked report with View or Print. Start must be called first: it
' loads `_Customers` once, and both the simple combo and the advanced checked list are filled from
' it. The quick-date combo writes both date pickers, and a manual picker edit resets the combo to
' blank. The `_bLoading` and `_bSettingQuickDate` flags stop those two paths from undoing each
' other. The web order batch residents and details checkboxes behave as one-shot buttons: they
' prompt for references, run immediately and untick themselves.
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.Functions
Public Class ucINVSalesPrinting

    ''' <summary>
    ''' Each value is stored as a combo item's DataValue. The combo lists them in a different order
    ''' from their numbers, so QuickDateApply selects by value rather than by index. Unspecified (0)
    ''' is the blank first entry and means leave the dates as they are.
    ''' </summary>
    Private Enum QuickDates
        Unspecified = 0
        Today = 1
        WeekToDate = 2
        LastWeek = 3
        MonthToDate = 4
        LastMonth = 5
        YearToDate = 6
        Last4FullWeeks = 7
    End Enum

    ''' <summary>
    ''' Holds the customer-group entities loaded by DisplayCustomers. The combo, the checked list
    ''' and every report run copy rows out of it by EntityID.
    ''' </summary>
    Dim _Customers As New FinancialEntityList
    ''' <summary>
    ''' True while the checked-list (advanced) customer picker is shown, false while the single
    ''' combo is shown. RunReports and the web order handlers choose their customer source from it.
    ''' </summary>
    Dim Advanced As Boolean = False


    ''' <summary>
    ''' Holds the reference entered for the Web Order Batch Residents report. It is overwritten on
    ''' each successful prompt.
    ''' </summary>
    Private _WebOrderBatchResidentsLockdownRef As String
    ''' <summary>
    ''' Holds the reference and resident ID entered for the Web Order Details report. Both are
    ''' cleared before each prompt sequence.
    ''' </summary>
    Private _WebOrderDetailsLockdownRef As String
    Private _WebOrderDetailsResidentID As String

    ''' <summary>
    ''' Set while QuickDateApply writes the date pickers, so their ValueChanged handlers do not
    ''' reset the quick-date combo to blank.
    ''' </summary>
    Dim _bSettingQuickDate As Boolean = False

    ''' <summary>
    ''' True only during Start, so that filling the controls is not treated as a user edit of the
    ''' dates.
    ''' </summary>
    Dim _bLoading As Boolean = False

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Keeps the checked list's width in step with the control's width on every resize.
    ''' </summary>
    Private Sub RedrawControls(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ResizeclbCustomers()

    End Sub

    ''' <summary>
    ''' Fills the screen and must run before the user interacts with it. `_bLoading` is raised for
    ''' the whole call, so the picker changes made here do not clear the quick-date combo.
    ''' </summary>
    Public Sub Start()
        _bLoading = True

        ResizeclbCustomers()

        ' Setting the pickers to today before DisplayQuickDates matters. Selecting "Today" there
        ' then sets the same values again through QuickDateApply.
        dtStartDate.Value = Today.Date
        dtEndDate.Value = Today.Date

        DisplayCustomers()
        DisplayQuickDates()

        ' Group profit reports appear only outside warehouse mode. The four web order and resident
        ' invoice checkboxes appear only in warehouse mode.
        If Not GlobalSettings.UserOptions.IsWarehouse Then
            chkGroupProfit.Visible = True
            chkGroupProfitCurrentCost.Visible = True
        Else
            chkGroupProfit.Visible = False
            chkGroupProfitCurrentCost.Visible = False
        End If

        chkWebOrderBatches.Visible = GlobalSettings.UserOptions.IsWarehouse
        chkWebOrderDetails.Visible = GlobalSettings.UserOptions.IsWarehouse
        chkWebOrderBatchResidents.Visible = GlobalSettings.UserOptions.IsWarehouse
        chkResidentInvoiceSummary.Visible = GlobalSettings.UserOptions.IsWarehouse

        _bLoading = False
    End Sub

    ''' <summary>
    ''' Builds the simple picker. Index 0 is "All Customers" with DataValue 0, and each later item
    ''' carries its FinancialEntity object as DataValue. RunReports relies on this layout: index 0
    ''' means everyone, and any higher index can be cast to FinancialEntity.
    ''' </summary>
    Private Sub DisplayCustomers()
        cmbCustomers.Items.Clear()

        Dim Item As Infragistics.Win.ValueListItem


        Item = New Infragistics.Win.ValueListItem
        Item.DisplayText = "All Customers"
        Item.DataValue = 0
        cmbCustomers.Items.Add(Item)

        Dim Customer As FinancialEntity

        ' Loads every customer-group entity, then sorts the list by name, so both pickers show
        ' customers alphabetically.
        _Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer, True)
        _Customers.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        For Each Customer In _Customers
            ' Inactive customers are left out of the combo. The "All Customers" path in RunReports
            ' still iterates the whole of `_Customers`.
            If Customer.IsActive Then
                Item = New Infragistics.Win.ValueListItem
                Item.DisplayText = Customer.Name
                Item.DataValue = Customer

                cmbCustomers.Items.Add(Item)
            End If
        Next

        ' Index 0 always exists after the "All Customers" item is added, so the combo starts on
        ' All Customers.
        If cmbCustomers.Items.Count > 0 Then cmbCustomers.SelectedIndex = 0

        DisplayGroups()
    End Sub

    ''' <summary>
    ''' Fills the advanced checked list from the same sorted `_Customers`, unchecked, with no
    ''' IsActive filter. Each item is the FinancialEntity itself, which is why RunReports can
    ''' iterate CheckedItems as FinancialEntity.
    ''' </summary>
    Private Sub DisplayGroups()

        For Each Customer As FinancialEntity In _Customers
            clbCustomers.Items.Add(Customer, False)
        Next
    End Sub

    ''' <summary>
    ''' Fills the quick-date combo with a blank entry followed by the seven presets. The display
    ''' order here (Week To Date before Last Week, and so on) does not follow the enum's numbers.
    ''' </summary>
    Private Sub DisplayQuickDates()

        cmbQuickDates.Items.Clear()

        Dim Item As New Infragistics.Win.ValueListItem
        Item.DisplayText = " "
        Item.DataValue = QuickDates.Unspecified
        cmbQuickDates.Items.Add(Item)

        Item = New Infragistics.Win.ValueListItem
        Item.DisplayText = "Today"
        Item.DataValue = QuickDates.Today
        cmbQuickDates.Items.Add(Item)

        Item = New Infragistics.Win.ValueListItem
        Item.DisplayText = "Week To Date"
        Item.DataValue = QuickDates.WeekToDate
        cmbQuickDates.Items.Add(Item)

        Item = New Infragistics.Win.ValueListItem
        Item.DisplayText = "Month To Date"
        Item.DataValue = QuickDates.MonthToDate
        cmbQuickDates.Items.Add(Item)

        Item = New Infragistics.Win.ValueListItem
        Item.DisplayText = "Year To Date"
        Item.DataValue = QuickDates.YearToDate
        cmbQuickDates.Items.Add(Item)

        Item = New Infragistics.Win.ValueListItem
        Item.DisplayText = "Last Week"
        Item.DataValue = QuickDates.LastWeek
        cmbQuickDates.Items.Add(Item)

        Item = New Infragistics.Win.ValueListItem
        Item.DisplayText = "Last Month"
        Item.DataValue = QuickDates.LastMonth
        cmbQuickDates.Items.Add(Item)

        Item = New Infragistics.Win.ValueListItem
        Item.DisplayText = "Last 4 Full Weeks"
        Item.DataValue = QuickDates.Last4FullWeeks
        cmbQuickDates.Items.Add(Item)

        ' Selecting index 1 ("Today") raises SelectionChanged, which runs QuickDateApply during
        ' Start.
        cmbQuickDates.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' View and Print share RunReports and differ only in the destination passed to each report
    ''' routine.
    ''' </summary>
    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub


    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim MyHelpForm As New frmHelpDisplay
        MyHelpForm.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        MyHelpForm.Show()
    End Sub

    ''' <summary>
    ''' Assumes the host form is appLockdown.Form1 and asks its DisplayStack to close this screen.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(ParentForm, appLockdown.Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Builds one customer list from whichever picker is active, then runs every ticked report
    ''' against it in a fixed order. Some reports need exactly one customer. For those,
    ''' `CustomerExpense` must be non-Nothing and the list must hold exactly one entry; otherwise
    ''' that report shows a message and the rest still run.
    ''' </summary>
    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        Dim CustomerExpense As FinancialEntity
        Dim CustomerList As New FinancialEntityList
        Dim ClassIndex As Integer = 0
        Dim id As Integer

        Dim StartDate As Date
        Dim EndDate As Date
        Dim bNoResults As Boolean = False
        Dim bMultipleCustomers As Boolean = False

        ' The dates are rebuilt from their short date text with explicit times. The range
        ' therefore spans the whole of both days whatever time the pickers hold; for example, a
        ' start and end of the same day cover midnight through 11:59:59 PM.
        StartDate = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        EndDate = CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM")

        ' The wait form is closed in the Finally block, so it goes away even if a report throws.
        Dim frmWait As New frmWait
        frmWait.Message = "Preparing Reports"
        frmWait.Show()
        frmWait.Refresh()

        Try

            If Advanced Then
                ' Copies each checked customer's row into CustomerList by EntityID. Afterwards
                ' `CustomerExpense` holds the last checked customer, or Nothing if none is
                ' checked.
                For Each CustomerExpense In clbCustomers.CheckedItems

                    _Customers.CopyInto(CustomerList.BaseDataset, "EntityID = " & CustomerExpense.EntityID, DataViewRowState.CurrentRows)

                Next

                ' With two or more customers checked, clearing `CustomerExpense` makes every
                ' single-customer report refuse to run. With exactly one checked, it stays set, so
                ' those reports can still run in advanced mode.
                If CustomerList.Count > 1 Then
                    CustomerExpense = Nothing
                End If

                If clbCustomers.CheckedItems.Count < 1 Then bNoResults = True

                ' In advanced mode, "multiple customers" follows the select-all box rather than
                ' the number of checked items.
                bMultipleCustomers = chkSelectAll.Checked

            Else
                ' Index 0 is "All Customers"; any higher index holds one FinancialEntity.
                If cmbCustomers.SelectedIndex > 0 Then
                    CustomerExpense = cmbCustomers.SelectedItem.DataValue

                    _Customers.CopyInto(CustomerList.BaseDataset, "EntityID = " & CustomerExpense.EntityID, DataViewRowState.CurrentRows)

                    bMultipleCustomers = False
                Else
                    bMultipleCustomers = True
                    ' Copies every loaded customer, including ones the combo hides as inactive.
                    ' `CustomerExpense` is then cleared so single-customer reports refuse.
                    For Each CustomerExpense In _Customers
                        _Customers.CopyInto(CustomerList.BaseDataset, "EntityID = " & CustomerExpense.EntityID, DataViewRowState.CurrentRows)
                    Next
                    CustomerExpense = Nothing

                    If CustomerList.Count < 1 Then
                        bNoResults = True
                    End If
                End If
            End If

            ' No reports run when the advanced list has nothing checked or the customer list is
            ' empty; a single message is shown instead.
            If bNoResults = False Then
                If chkProductSales.Checked Then

                    ' A user option chooses between the detail-level and the summary product sales
                    ' report for the same checkbox.
                    If GlobalSettings.UserOptions.ProductSalesByDetails Then
                        RunProductSalesByDetailReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode)
                    Else
                        RunProductSalesReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode)
                    End If

                End If

                If chkProductSalesQty.Checked Then
                    RunProductSalesQtyOnlyReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode)
                End If


                If chkProductProfitMargin.Checked Then
                    ' The two trailing flags choose the variant. `(False, False)` is the plain
                    ' margin report, `(False, True)` uses resident price, `(True, True)` adds
                    ' average cost, and `(True, False)` under `chkProfitAvgCost` is average cost
                    ' alone.
                    RunProductSalesProfitReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, False, False)
                End If

                If chkProfitMarginResidentPrice.Checked Then
                    RunProductSalesProfitReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, False, True)
                End If

                If chkProfitMarginResidentPriceAvgCost.Checked Then
                    RunProductSalesProfitReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, True, True)
                End If


                If chkProductProfitCOGS.Checked Then
                    ' The flags select COGS variants: `(False, False)` for plain COGS, `(True,
                    ' False)` for average cost and `(False, True)` for last cost. The Alt routine
                    ' is called with last-cost flags.
                    RunProductSalesCOGSReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, False, False)

                End If


                If chkProductSalesAvgCost.Checked Then
                    RunProductSalesCOGSReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, True, False)
                End If


                If chkProductSalesLastCost.Checked Then
                    RunProductSalesCOGSReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, False, True)
                End If

                If chkProductSalesLastCostAlt.Checked Then
                    RunProductSalesCOGSAltReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, False, True)
                End If

                If chkProfitAvgCost.Checked Then
                    RunProductSalesProfitReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, True, False)
                End If


                If chkInvoices.Checked Then
                    RunCustomerInvoicesReport(Destination, CustomerList, StartDate, EndDate)
                End If


                If chkCustomerCreditSummary.Checked Then
                    ' The final flag selects the COGS form of the credit summary and, below, of
                    ' the order summary.
                    RunINVCustomerCreditSummaryRpt(Destination, CustomerList, StartDate, EndDate, False)
                End If

                If chkCreditSummaryCOGS.Checked Then
                    RunINVCustomerCreditSummaryRpt(Destination, CustomerList, StartDate, EndDate, True)
                End If

                If chkCustomerOrders.Checked Then
                    RunINVCustomerOrders(Destination, CustomerList, StartDate, EndDate)
                End If

                If chkCustomerSummary.Checked Then
                    RunINVCustomerSalesSummaryRpt(Destination, CustomerList, StartDate, EndDate, False)
                End If

                If chkOrderSummaryCOGS.Checked Then
                    RunINVCustomerSalesSummaryRpt(Destination, CustomerList, StartDate, EndDate, True)
                End If

                If chkCommissions.Checked Then
                    ' `CustomerExpense` is Nothing in every all-customers case and in advanced
                    ' mode with several customers checked, so this passes only when one customer
                    ' is chosen.
                    If CustomerExpense Is Nothing Or CustomerList.Count > 1 Or CustomerList.Count < 1 Then
                        MsgBox("Please select a specific customer before running the commissions report.", MsgBoxStyle.Exclamation)
                    Else
                        id = CustomerExpense.EntityID
                        RunProductCommissionReport(Destination, CustomerExpense, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode)
                    End If

                End If

                If chkCommissionsByCustomer.Checked Then
                    ' Unlike the commission report above, this one accepts any non-empty list and
                    ' is told whether all customers were selected.
                    If CustomerList.Count > 0 Then
                        RunCustomerCommissionReport(Destination, CustomerList, StartDate, EndDate, bMultipleCustomers)
                    Else
                        MsgBox("Select a customer to run commissions by customer report.")
                    End If

                End If

                If chkResidentInvoiceSummary.Checked Then
                    ' The last argument is True when everyone is chosen: select-all in advanced
                    ' mode, or index 0 in simple mode.
                    RunResidentInvoiceSummaryReport(Destination, CustomerList, StartDate, EndDate, (Advanced AndAlso chkSelectAll.Checked) OrElse (Not Advanced AndAlso cmbCustomers.SelectedIndex = 0))
                End If


                If chkSalesTax.Checked Then

                    ' The sales tax report is the only one wrapped in its own handler, so an error
                    ' there shows a message and the reports after it still run.
                    Try

                        If CustomerExpense Is Nothing Or CustomerList.Count > 1 Or CustomerList.Count < 1 Then
                            MsgBox("Please select a specific customer before running the sales tax report.", MsgBoxStyle.Exclamation)
                        Else
                            RunSalesTaxReport(Destination, CustomerExpense, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode)
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

                If chkSalesTaxByCustomer.Checked Then
                    ' When all customers are chosen, the user must confirm before the
                    ' all-customers run. Answering No skips only this report.
                    If (Advanced AndAlso chkSelectAll.Checked) OrElse (Not Advanced AndAlso cmbCustomers.SelectedIndex = 0) Then
                        If MsgBox("This report will take a long time to run.  Are you sure you wish to run it?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            RunSalesTaxByCustomerReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, True)
                        End If

                    Else
                        RunSalesTaxByCustomerReport(Destination, CustomerList, StartDate, EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode, False)
                    End If

                End If

                If chkGroupProfit.Checked Then
                    If CustomerExpense Is Nothing Or CustomerList.Count > 1 Or CustomerList.Count < 1 Then
                        MsgBox("Please select a specific customer before running the group profit report.", MsgBoxStyle.Exclamation)
                    Else
                        ' The single-customer check has already ensured the list holds one entry.
                        ' The routine then receives that list copy rather than the picker's
                        ' object.
                        If CustomerList.Count = 1 Then
                            CustomerExpense = CustomerList(0)
                        End If
                        RunGroupProfitReport(Destination, CustomerExpense, StartDate, EndDate, False)
                    End If

                End If

                If chkGroupProfitCurrentCost.Checked Then
                    If CustomerExpense Is Nothing Or CustomerList.Count > 1 Or CustomerList.Count < 1 Then
                        MsgBox("Please select a specific customer before running the group profit report.", MsgBoxStyle.Exclamation)
                    Else
                        RunGroupProfitReport(Destination, CustomerExpense, StartDate, EndDate, True)
                    End If

                End If

                If chkVendorSales.Checked Then
                    Dim InventoryLocationList As New FinancialEntityList
                    ' Only the first inventory location is passed to the vendor report. Extra
                    ' locations are removed from the end backwards, so each RemoveAt index stays
                    ' valid; with three locations, indices 2 then 1 are removed.
                    InventoryLocationList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)

                    If InventoryLocationList.Count > 1 Then
                        MsgBox("Multiple inventory locations detected.  Defaulting to the first location.", MsgBoxStyle.Information)
                        For counter As Integer = InventoryLocationList.Count - 1 To 1 Step -1
                            InventoryLocationList.RemoveAt(counter)
                        Next
                    End If

                    RunVendorPrices(Destination, InventoryListType.AllProducts, InventorySortOrder.ByCode, InventoryLocationList, CustomerList, StartDate, EndDate)
                End If

                If chkWebOrderBatches.Checked Then
                    ' The two empty strings leave the reference and resident filters blank for the
                    ' plain batches report.
                    RunWebOrderBatchesReport(Destination, CustomerList, StartDate, EndDate, String.Empty, String.Empty, WebOrderBatchReportsEnum.WebOrderBatches)
                End If

                If chkTaxableSalesByInvoice.Checked Then
                    RunTaxableSalesByInvoiceReport(Destination, CustomerList, StartDate, EndDate)
                End If

            Else
                MsgBox("Please select at least one customer", MsgBoxStyle.Exclamation)
            End If

        Finally
            frmWait.Close()
        End Try
    End Sub



    ''' <summary>
    ''' Both the committed and plain selection events call QuickDateApply, so one pick may apply
    ''' twice. That gives the same dates, since the result depends only on today and the selection.
    ''' </summary>
    Private Sub cmbQuickDates_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChangeCommitted
        QuickDateApply()
    End Sub

    Private Sub cmbQuickDates_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChanged
        QuickDateApply()
    End Sub

    ''' <summary>
    ''' Translates the selected preset into start and end dates, relative to today. Sunday is
    ''' treated as the first day of the week, because DayOfWeek counts Sunday as 0. The blank entry
    ''' at index 0 leaves the pickers untouched.
    ''' </summary>
    Private Sub QuickDateApply()

        If cmbQuickDates.SelectedIndex > 0 Then
            _bSettingQuickDate = True

            Dim StartDate As Date = dtStartDate.Value
            Dim EndDate As Date = dtEndDate.Value

            Select Case CInt(cmbQuickDates.SelectedItem.DataValue)
                Case QuickDates.Today
                    StartDate = Today
                    EndDate = Today
                Case QuickDates.WeekToDate
                    ' Going back DayOfWeek days lands on the latest Sunday. On a Wednesday (3),
                    ' the range is the Sunday three days ago through today.
                    StartDate = Today.Subtract(New System.TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    EndDate = Today
                Case QuickDates.LastWeek
                    ' Going back DayOfWeek plus 7 lands on the Sunday of the previous week, and
                    ' six days later is that week's Saturday. On a Wednesday, this is the Sunday
                    ' ten days ago through the Saturday four days ago.
                    StartDate = Today.Subtract(New System.TimeSpan(Today.DayOfWeek + 7, 0, 0, 0))
                    EndDate = StartDate.Add(New TimeSpan(6, 0, 0, 0))
                Case QuickDates.MonthToDate
                    ' Subtracting Day minus 1 gives the first of the month; on the 15th, that is
                    ' 14 days back.
                    StartDate = Today.Subtract(New System.TimeSpan(Today.Day - 1, 0, 0, 0))
                    EndDate = Today
                Case QuickDates.LastMonth

                    ' January needs the year decremented. On January 10, the range is December 1
                    ' of the prior year through December 31, because the end is January 1 minus
                    ' one day.
                    If Today.Month = 1 Then
                        StartDate = New Date(Today.Year - 1, 12, 1)
                    Else
                        StartDate = New Date(Today.Year, Today.Month - 1, 1)
                    End If
                    ' The end is the first of this month minus one day, so month length and leap
                    ' years are handled automatically. On March 15, the end is February 28 or 29.
                    EndDate = New Date(Today.Year, Today.Month, 1).Subtract(New TimeSpan(1, 0, 0, 0))

                Case QuickDates.YearToDate
                    ' Subtracting DayOfYear minus 1 gives January 1 of the current year.
                    StartDate = Today.Subtract(New System.TimeSpan(Today.DayOfYear - 1, 0, 0, 0))
                    EndDate = Today
                Case QuickDates.Last4FullWeeks
                    ' Starts from this week's Sunday and goes 28 days back for the start. The end
                    ' is moved back by a TimeSpan of one hour, so it falls on the previous
                    ' Saturday at 11 PM. On a Wednesday, the start is the Sunday 31 days ago and
                    ' the end is the Saturday 4 days ago.
                    EndDate = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    StartDate = EndDate.Subtract(New TimeSpan(28, 0, 0, 0))
                    EndDate = EndDate.Subtract(New TimeSpan(1, 0, 0))
            End Select

            dtStartDate.Value = StartDate
            dtEndDate.Value = EndDate
            ' The flag is lowered only after both pickers are written, so neither ValueChanged
            ' handler blanks the combo in between.
            _bSettingQuickDate = False
        End If
    End Sub

    ''' <summary>
    ''' Each item is set to chkSelectAll.Checked, which has already toggled when Click is raised.
    ''' </summary>
    Private Sub chkSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectAll.Click

        For c = 0 To clbCustomers.Items.Count - 1
            clbCustomers.SetItemChecked(c, chkSelectAll.Checked)
        Next

    End Sub


    ''' <summary>
    ''' A double click flips every item independently, so it inverts a partial selection rather than
    ''' setting all items to one state.
    ''' </summary>
    Private Sub chkSelectAll_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectAll.DoubleClick
        For c = 0 To clbCustomers.Items.Count - 1
            clbCustomers.SetItemChecked(c, Not clbCustomers.GetItemChecked(c))
        Next
    End Sub

    ''' <summary>
    ''' Runs on mouse release over the list, so only mouse changes resync the select-all box. It is
    ''' ticked only when every item is checked.
    ''' </summary>
    Private Sub clbGroups_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles clbCustomers.MouseUp
        If clbCustomers.CheckedItems.Count < clbCustomers.Items.Count Then
            chkSelectAll.Checked = False
        Else
            chkSelectAll.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Switches to the checked list and starts with every customer checked. RunReports then treats
    ''' this as all customers, because `chkSelectAll` is ticked.
    ''' </summary>
    Private Sub lblAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAdvanced.Click
        Dim intCtr As Integer

        clbCustomers.Visible = True
        lblSimple.Visible = True
        chkSelectAll.Visible = True
        Advanced = True

        chkSelectAll.Checked = True

        For intCtr = 0 To clbCustomers.Items.Count - 1
            clbCustomers.SetItemChecked(intCtr, True)
        Next


        lblAdvanced.Visible = False
        cmbCustomers.Visible = False
    End Sub

    ''' <summary>
    ''' Returns to the single combo. The list's item checks are kept and are seen again if advanced
    ''' mode is reopened, but `chkSelectAll` is cleared.
    ''' </summary>
    Private Sub lblSimple_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSimple.Click
        clbCustomers.Visible = False
        lblSimple.Visible = False
        chkSelectAll.Visible = False
        Advanced = False

        chkSelectAll.Checked = False

        lblAdvanced.Visible = True
        cmbCustomers.Visible = True
    End Sub

    ''' <summary>
    ''' Acts as a button: when ticked, it runs the report and then unticks itself. The untick raises
    ''' this event again, and the body is skipped because Checked is then False.
    ''' </summary>
    Private Sub chkWebOrderBatchResidents_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWebOrderBatchResidents.CheckedChanged
        If chkWebOrderBatchResidents.Checked Then
            Dim CustomerExpense As FinancialEntity
            Dim CustomerList As New FinancialEntityList

            ' Builds the customer list with the same rules as RunReports. In advanced mode,
            ' `CustomerExpense` keeps the last checked item, so the Count test below is what
            ' rejects multiple checks.
            If Advanced Then
                For Each CustomerExpense In clbCustomers.CheckedItems

                    _Customers.CopyInto(CustomerList.BaseDataset, "EntityID = " & CustomerExpense.EntityID, DataViewRowState.CurrentRows)

                Next
            Else
                If cmbCustomers.SelectedIndex > 0 Then
                    CustomerExpense = cmbCustomers.SelectedItem.DataValue

                    _Customers.CopyInto(CustomerList.BaseDataset, "EntityID = " & CustomerExpense.EntityID, DataViewRowState.CurrentRows)
                Else
                    For Each CustomerExpense In _Customers
                        _Customers.CopyInto(CustomerList.BaseDataset, "EntityID = " & CustomerExpense.EntityID, DataViewRowState.CurrentRows)
                    Next
                    CustomerExpense = Nothing
                End If
            End If


            ' Exactly one customer is required; the all-customers choice and multiple checks both
            ' end here.
            If CustomerExpense Is Nothing Or CustomerList.Count <> 1 Then
                MsgBox("Please select a specific customer before running the Web Order Batch Residents report.", MsgBoxStyle.Exclamation)
            Else
                Dim ValidData As Boolean = True

                Dim ga As New frmGetInfo

                ga.ShowDialog("Please enter Lockdown Reference Number.", "Enter Lockdown Reference Number", frmGetInfo.DataType.Text)
                ' Cancelling or entering only spaces skips the report. The untrimmed input is what
                ' gets stored.
                If ga.DialogResult = Windows.Forms.DialogResult.OK AndAlso ga.UserInput.trim <> String.Empty Then

                    _WebOrderBatchResidentsLockdownRef = ga.UserInput

                Else
                    ValidData = False
                End If

                If ValidData Then
                    ' Always opens in View mode with the default dates, whatever the date pickers
                    ' and the View or Print buttons say.
                    modReports.RunWebOrderBatchesReport(ViewPrintEnum.View, CustomerList, modGeneral.DefaultDate, modGeneral.DefaultDate, _WebOrderBatchResidentsLockdownRef, String.Empty, WebOrderBatchReportsEnum.WebOrderBatchResidents)
                End If

            End If

            ' The untick happens on every path, including validation failures, so the box never
            ' stays ticked.
            chkWebOrderBatchResidents.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same one-shot pattern as the residents handler, but it asks for two values. The resident ID
    ''' prompt appears only after a non-blank reference is entered.
    ''' </summary>
    Private Sub chkWebOrderDetails_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWebOrderDetails.CheckedChanged
        If chkWebOrderDetails.Checked Then
            Dim CustomerExpense As FinancialEntity
            Dim CustomerList As New FinancialEntityList

            If Advanced Then
                For Each CustomerExpense In clbCustomers.CheckedItems

                    _Customers.CopyInto(CustomerList.BaseDataset, "EntityID = " & CustomerExpense.EntityID, DataViewRowState.CurrentRows)

                Next
            Else
                If cmbCustomers.SelectedIndex > 0 Then
                    CustomerExpense = cmbCustomers.SelectedItem.DataValue

                    _Customers.CopyInto(CustomerList.BaseDataset, "EntityID = " & CustomerExpense.EntityID, DataViewRowState.CurrentRows)
                Else
                    For Each CustomerExpense In _Customers
                        _Customers.CopyInto(CustomerList.BaseDataset, "EntityID = " & CustomerExpense.EntityID, DataViewRowState.CurrentRows)
                    Next
                    CustomerExpense = Nothing
                End If
            End If


            If CustomerExpense Is Nothing Or CustomerList.Count <> 1 Then
                MsgBox("Please select a specific customer before running the Web Order Batch Details report.", MsgBoxStyle.Exclamation)
            Else

                Dim ValidData As Boolean = True

                Dim ga As New frmGetInfo

                ' Both stored values are cleared first, so an abandoned prompt never leaves an
                ' earlier run's value in place.
                _WebOrderDetailsResidentID = String.Empty
                _WebOrderDetailsLockdownRef = String.Empty

                ga.ShowDialog("Please enter Lockdown Reference Number.", "Enter Lockdown Reference Number", frmGetInfo.DataType.Text)
                If ga.DialogResult = Windows.Forms.DialogResult.OK AndAlso ga.UserInput.Trim <> String.Empty Then

                    _WebOrderDetailsLockdownRef = ga.UserInput

                Else
                    ValidData = False
                End If

                ' A fresh dialog instance is used for the second prompt rather than reusing the
                ' first.
                ga = New frmGetInfo
                If ValidData = True Then
                    ga.ShowDialog("Please enter Resident ID.", "Enter Resident ID", frmGetInfo.DataType.Text)
                    If ga.DialogResult = Windows.Forms.DialogResult.OK AndAlso ga.UserInput.Trim <> String.Empty Then

                        _WebOrderDetailsResidentID = ga.UserInput

                    Else
                        ValidData = False
                    End If
                End If

                If ValidData Then
                    If CustomerExpense Is Nothing Or CustomerList.Count <> 1 Then
                        MsgBox("Please select a specific customer before running the commissions report.", MsgBoxStyle.Exclamation)
                    Else
                        modReports.RunWebOrderBatchesReport(ViewPrintEnum.View, CustomerList, modGeneral.DefaultDate, modGeneral.DefaultDate, _WebOrderDetailsLockdownRef, _WebOrderDetailsResidentID, WebOrderBatchReportsEnum.WebOrderDetails)

                    End If
                End If


            End If

            chkWebOrderDetails.Checked = False
        End If
        Return

    End Sub

    Private Sub ucINVSalesPrinting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub chkSalesTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSalesTax.CheckedChanged

    End Sub

    ''' <summary>
    ''' The list is 208 pixels wide at the baseline control width of 606 and grows one-for-one with
    ''' extra width, up to 450 more. At width 800 it becomes 402; at 1200 the extra 594 is capped,
    ''' giving 658.
    ''' </summary>
    Private Sub ResizeclbCustomers()

        Dim intWidth As Integer = 606 'This is the original width of the screen.
        Dim intIncrease As Integer = 450

        If Me.Size.Width > intWidth Then

            If Me.Width - intWidth > intIncrease Then
                clbCustomers.Width = 208 + intIncrease
            Else
                clbCustomers.Width = 208 + Me.Width - intWidth
            End If
        Else
            clbCustomers.Width = 208
        End If


    End Sub

    ''' <summary>
    ''' A user edit of either picker blanks the quick-date combo, so it no longer names a preset
    ''' that doesn't match. This is skipped during Start and while QuickDateApply is writing the
    ''' dates. Setting index 0 leads QuickDateApply back to its do-nothing branch.
    ''' </summary>
    Private Sub dtStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged
        If Not _bLoading AndAlso Not _bSettingQuickDate Then
            If cmbQuickDates.Items.Count > 0 Then
                If cmbQuickDates.SelectedIndex > 0 Then
                    cmbQuickDates.SelectedIndex = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the start-date handler, so editing either end of the range clears the preset.
    ''' </summary>
    Private Sub dtEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtEndDate.ValueChanged
        If Not _bLoading AndAlso Not _bSettingQuickDate Then
            If cmbQuickDates.Items.Count > 0 Then
                If cmbQuickDates.SelectedIndex > 0 Then
                    cmbQuickDates.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

End Class
