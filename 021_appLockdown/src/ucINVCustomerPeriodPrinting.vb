''' <summary>
''' A user control where the operator picks a customer scope, a date range and a set of report
''' checkboxes, then views or prints each checked report through the modReports routines. Start
''' fills the customer combo and the customer checklist from one customer query held in _Customers,
''' and fills the quick-date combo. Choosing a specific customer copies that customer's stored
''' report defaults onto the checkboxes until the user clicks one of them. RunReports turns the
''' chosen scope into a single Customer, which is set only when exactly one customer is chosen, plus
''' a FinancialEntityList copy of the chosen rows, widens the dates to whole days, and runs the
''' checked reports in a fixed order behind a wait window. The Advanced flag decides whether scope
''' comes from the combo or from the checklist, and _bLoading and _bSettingQuickDate stop the date
''' pickers' change handlers from clearing the quick-date choice while the code itself is setting
''' the dates.
''' </summary>
Public Class ucINVCustomerPeriodPrinting
    ''' <summary>
    ''' Each value is stored as a quick-date item's DataValue, and QuickDateApply reads it back from
    ''' there. Items can therefore appear in the combo in a different order from the enum, but
    ''' Unspecified must remain item 0, because index 0 is treated as "no quick date".
    ''' </summary>
    Private Enum QuickDates
        Unspecified
        Today
        WeekToDate
        LastWeek
        MonthToDate
        LastMonth
        YearToDate
        Last4FullWeeks
    End Enum

    ''' <summary>
    ''' Set by Checkbox_Click and never cleared anywhere in this class. After the user clicks one of
    ''' the handled checkboxes, later customer changes no longer overwrite the checkbox choices.
    ''' </summary>
    Private _CustomSelections As Boolean = False
    ''' <summary>
    ''' Pick-list argument passed to RunINVCustResReceipt only when printing. UpdateDisplay sets it
    ''' to -1 or 0 from the selected customer's detail; until a specific customer is chosen it keeps
    ''' -1.
    ''' </summary>
    Dim Picklist As Integer = -1
    ''' <summary>
    ''' True while the customer checklist is shown (lblAdvanced_Click) and False in combo mode
    ''' (lblSimple_Click). RunReports and picProductPurchases read the customer scope from whichever
    ''' control this flag selects.
    ''' </summary>
    Dim Advanced As Boolean = False
    ''' <summary>
    ''' Raised by QuickDateApply around its own writes to the date pickers, so their ValueChanged
    ''' handlers do not reset the quick-date combo to blank.
    ''' </summary>
    Dim _bSettingQuickDate As Boolean = False
    ''' <summary>
    ''' True only while Start runs, so the date pickers' initial assignments do not clear the
    ''' quick-date combo.
    ''' </summary>
    Private _bLoading As Boolean = False

    ''' <summary>
    ''' Filled once in DisplayCustomers and used as the source for both the combo and the checklist.
    ''' Every per-run customer list is copied out of it with CopyInto, so reports see the customers
    ''' as loaded by Start, not a fresh query.
    ''' </summary>
    Private _Customers As New libLockdown.FinancialEntityList

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Must be called once after construction, before the control is used. It applies the user
    ''' options, sets the default control values, and loads the customer and quick-date lists.
    ''' </summary>
    Public Sub Start()
        _bLoading = True

        If libLockdown.Globals.GlobalSettings.UserOptions.PrinebexInterfaceEnabled("") Then
            lblExportInvoice.Visible = True
        End If

        ' The copies control is shown only when the receipt format option is neither 1 nor 2. Its
        ' value is still set to 1 below and is passed to every resident receipt whether or not the
        ' control is visible.
        If libLockdown.Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat("") <> 2 And libLockdown.Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat("") <> 1 Then
            nmReceiptCopies.Visible = True
        End If

        ' Only the visibility of the handheld checkboxes changes here; RunReports reads their
        ' Checked state.
        If libLockdown.Globals.GlobalSettings.UserOptions.HandheldEnable("") = False Then
            chkHandheldTransactions.Visible = False
            chkHandheldSummary.Visible = False
        End If

        nmReceiptCopies.Value = 1

        ' Both pickers start at today. DisplayQuickDates then selects "Today", which yields the
        ' same range.
        dtStartDate.Value = Today.Date
        dtEndDate.Value = Today.Date

        ' The index of this combo is passed as a plain number to every report call. Per the
        ' comments in RunReports, 0 shows credits and non-credits, 1 shows no credits, and 2 shows
        ' credits only.
        cmbCreditView.SelectedIndex = 0

        cmbIndigentOptions.SelectedIndex = 0
        cmbCollectOptions.SelectedIndex = 0
        cmbVendingOptions.SelectedIndex = 0
        cmbResQtyDetailType.SelectedIndex = 0

        ' The customers must be loaded first, because DisplayCustomers ends with UpdateDisplay,
        ' which may set the report checkboxes.
        Me.DisplayCustomers()
        Me.DisplayQuickDates()

        _bLoading = False
    End Sub

    ''' <summary>
    ''' Rebuilds the customer combo and then fills the checklist. Both read from the single
    ''' _Customers query.
    ''' </summary>
    Private Sub DisplayCustomers()
        Dim objItem As Infragistics.Win.ValueListItem
        Dim objEntity As libLockdown.FinancialEntity

        cmbCustomers.Items.Clear()

        objItem = New Infragistics.Win.ValueListItem
        ' Placeholder at index 0. Throughout the class, SelectedIndex > 0 means a real customer
        ' whose DataValue is a FinancialEntity, so this item must stay first.
        objItem.DisplayText = "All Customers"
        objItem.DataValue = 0
        cmbCustomers.Items.Add(objItem)

        _Customers.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Customer, True)

        _Customers.ActivateFilter("", "Name ASC", System.Data.DataViewRowState.CurrentRows)
        For Each objEntity In _Customers
            ' Inactive entities are left out of the combo only. DisplayGroups still lists them in
            ' the checklist.
            If objEntity.IsActive = True Then
                objItem = New Infragistics.Win.ValueListItem
                objItem.DisplayText = objEntity.Name
                objItem.DataValue = objEntity
                cmbCustomers.Items.Add(objItem)
            End If
        Next

        ' Always true because the placeholder was added above, so the combo opens on "All
        ' Customers".
        If cmbCustomers.Items.Count > 0 Then
            cmbCustomers.SelectedIndex = 0
        End If

        ' With "All Customers" selected, UpdateDisplay changes nothing.
        DisplayGroups()
        UpdateDisplay()

    End Sub

    ''' <summary>
    ''' Adds every entity in _Customers, including inactive ones, to the checklist, all unchecked.
    ''' The list is not cleared first.
    ''' </summary>
    Private Sub DisplayGroups()
        Dim objEntity As libLockdown.FinancialEntity
        For Each objEntity In _Customers
            clbCustomers.Items.Add(objEntity, False)
        Next
    End Sub

    ''' <summary>
    ''' Builds the quick-date choices in display order. The matching range arithmetic is in
    ''' QuickDateApply.
    ''' </summary>
    Private Sub DisplayQuickDates()
        Dim objItem As Infragistics.Win.ValueListItem

        cmbQuickDates.Items.Clear()

        objItem = New Infragistics.Win.ValueListItem
        ' Blank item at index 0, meaning no quick date. The date pickers' change handlers reset
        ' the combo to this item when the user edits a date by hand.
        objItem.DisplayText = " "
        objItem.DataValue = QuickDates.Unspecified
        cmbQuickDates.Items.Add(objItem)


        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "Today"
        objItem.DataValue = QuickDates.Today
        cmbQuickDates.Items.Add(objItem)

        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "Week To Date"
        objItem.DataValue = QuickDates.WeekToDate
        cmbQuickDates.Items.Add(objItem)

        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "Month To Date"
        objItem.DataValue = QuickDates.MonthToDate
        cmbQuickDates.Items.Add(objItem)

        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "Year To Date"
        objItem.DataValue = QuickDates.YearToDate
        cmbQuickDates.Items.Add(objItem)

        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "Last Week"
        objItem.DataValue = QuickDates.LastWeek
        cmbQuickDates.Items.Add(objItem)

        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "Last Month"
        objItem.DataValue = QuickDates.LastMonth
        cmbQuickDates.Items.Add(objItem)

        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "Last 4 Full Weeks"
        objItem.DataValue = QuickDates.Last4FullWeeks
        cmbQuickDates.Items.Add(objItem)

        ' Selects "Today". If the control raises SelectionChanged for this assignment,
        ' QuickDateApply runs while _bLoading is still true.
        cmbQuickDates.SelectedIndex = 1
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub


    ''' <summary>
    ''' Opens a new non-modal help window on the resident reports help file each time the button is
    ''' clicked.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim frmHelpDisplay As frmHelpDisplay

        frmHelpDisplay = New frmHelpDisplay
        frmHelpDisplay.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        frmHelpDisplay.Show()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' The CType requires the hosting form to be Form1; with any other parent the cast throws
        ' an InvalidCastException.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Runs every checked report for the chosen customers and dates, sending each one to the viewer
    ''' or the printer according to Destination. Reports run in the order written here.
    ''' </summary>
    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        Dim EndDate As Date
        Dim StartDate As Date
        Dim Customer As libLockdown.FinancialEntity
        Dim Customers As New libLockdown.FinancialEntityList
        Dim j As Integer = 0
        Dim AllowReportProcessing As Boolean = False

        Dim lOption As MsgBoxResult

        ' The time of day is dropped and the range is widened to whole days. For example, a start
        ' of 3/5 and an end of 3/7 become 3/5 00:00:00 to 3/7 23:59:59. The date is parsed back
        ' with the current culture.
        StartDate = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        EndDate = CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM")

        ' The wait window is shown before any query runs and is closed in the Finally block, even
        ' if a report throws.
        Dim wait As New frmWait
        wait.Message = "Preparing Reports"
        wait.Show()
        wait.Refresh()

        Try


            If Advanced Then
                ' After the loop, the reused Customer variable still holds the last checked
                ' entity. It therefore names the customer when exactly one is checked.
                For Each Customer In clbCustomers.CheckedItems
                    _Customers.CopyInto(Customers.BaseDataset, "EntityID = " & Customer.EntityID, System.Data.DataViewRowState.CurrentRows)
                Next
                ' When more than one customer is checked, Customer is cleared, so the reports
                ' receive only the list. Reports that need one customer then show their message.
                If Customers.Count > 1 Then Customer = Nothing
                ' When no customer is checked, this flag is set and the whole report block below
                ' is skipped.
                If clbCustomers.CheckedItems.Count < 1 Then AllowReportProcessing = True

            Else
                ' A real customer fills both Customer and the list. "All Customers" copies every
                ' row of _Customers, including inactive ones, and leaves Customer as Nothing.
                If cmbCustomers.SelectedIndex > 0 Then
                    Customer = CType(cmbCustomers.SelectedItem.DataValue, libLockdown.FinancialEntity)
                    _Customers.CopyInto(Customers.BaseDataset, "EntityID = " & Customer.EntityID, System.Data.DataViewRowState.CurrentRows)
                ElseIf cmbCustomers.SelectedIndex = 0 Then
                    _Customers.CopyInto(Customers.BaseDataset, "", System.Data.DataViewRowState.CurrentRows)
                End If
            End If


            If AllowReportProcessing = False Then

                Dim CollectOption As modReports.CollectView
                Dim IndigentOption As modReports.IndigentView
                Dim VendingOption As modReports.VendingView

                ' The option combos are read directly through SelectedItem. Start sets each one to
                ' index 0, so SelectedItem is set when this runs.
                CollectOption = cmbCollectOptions.SelectedItem.DataValue
                IndigentOption = cmbIndigentOptions.SelectedItem.DataValue
                VendingOption = cmbVendingOptions.SelectedItem.DataValue

                If chkPeriodInvoice.Checked Then

                    RunCustomerPeriodInvoiceReport(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                    If Destination = ViewPrintEnum.Print Then
                        ' When printing, a two-second pause follows each report. Viewing does not
                        ' pause.
                        System.Threading.Thread.Sleep(2000)
                    End If

                End If
                If chkProductInvoice.Checked Then

                    ' The product invoice needs one customer. With "All Customers" or several
                    ' checked customers, only the message is shown and the other reports still
                    ' run.
                    If Customer IsNot Nothing Then
                        RunINVProductInvoiceReport(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                        If Destination = ViewPrintEnum.Print Then
                            System.Threading.Thread.Sleep(2000)
                        End If
                    Else
                        MsgBox("Please select a specific customer for the period product invoice.")
                    End If

                End If

                If chkResidentList.Checked Then
                    RunINVInvoiceResidentsReport(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                    If Destination = ViewPrintEnum.Print Then
                        System.Threading.Thread.Sleep(2000)
                    End If
                End If

                If chkCreditReasons.Checked Then
                    ' The credit reasons report runs only when the credit view is index 2 (credits
                    ' only); otherwise only the message is shown.
                    If cmbCreditView.SelectedIndex <> 2 Then
                        MsgBox("Please select Show Credits Only for Credit Reasons report.")
                    Else
                        RunINVInvoiceCreditReasonsReport(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                        If Destination = ViewPrintEnum.Print Then
                            System.Threading.Thread.Sleep(2000)
                        End If
                    End If
                End If

                If chkResidentDetailList.Checked Then
                    RunINVInvoiceResidentsDetailsReport(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                    If Destination = ViewPrintEnum.Print Then
                        System.Threading.Thread.Sleep(2000)
                    End If
                End If

                If chkResPickList.Checked Then
                    If Customer Is Nothing Then
                        MsgBox("The Resident Picklist report requires a specific customer to be selected first.", MsgBoxStyle.Exclamation)
                    Else
                        ' The pick list receives only the single customer and passes Nothing for
                        ' the list. Unlike most reports here, it is not followed by the print
                        ' pause.
                        RunINVCustResPickLists(Destination, 0, Customer, Nothing, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                    End If
                End If

                If chkResidentHousing.Checked Then
                    ' The same call as the other housing reports, plus an extra False argument
                    ' before the vending option.
                    RunINVCustomerResHousingReport(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, False, VendingOption)
                    If Destination = ViewPrintEnum.Print Then
                        System.Threading.Thread.Sleep(2000)
                    End If
                End If

                If chkResidentHousingSubtotals.Checked Then
                    RunINVCustomerResHousingReportSubtotals(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                    If Destination = ViewPrintEnum.Print Then
                        System.Threading.Thread.Sleep(2000)
                    End If
                End If

                If chkProductList.Checked Then
                    RunINVCustInvoiceProductsReport(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, False, False, CollectOption, IndigentOption, VendingOption)
                    If Destination = ViewPrintEnum.Print Then
                        System.Threading.Thread.Sleep(2000)
                    End If
                End If

                If chkBulkProductList.Checked Then
                    ' Shares its routine with the product list above. Here the bulk flag receives
                    ' the checkbox's state, which is always True inside this branch.
                    RunINVCustInvoiceProductsReport(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, chkBulkProductList.Checked, False, CollectOption, IndigentOption, VendingOption)
                    If Destination = ViewPrintEnum.Print Then
                        System.Threading.Thread.Sleep(2000)
                    End If
                End If

                If chkGroupSales.Checked Then
                    RunINVCustGroupSales(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                    If Destination = ViewPrintEnum.Print Then
                        System.Threading.Thread.Sleep(2000)
                    End If
                End If

                If chkPeriodInvoiceList.Checked Then
                    ' The final flag is true when the scope means all customers. Examples: combo
                    ' mode with "All Customers" gives True; checklist mode with select-all on and
                    ' several customers checked gives True; checklist mode with a hand-picked
                    ' subset of two or more gives False.
                    RunINVPeriodInvoiceList(Destination, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption, (Not Advanced OrElse chkSelectAll.Checked = True) AndAlso Customer Is Nothing)
                    If Destination = ViewPrintEnum.Print Then
                        System.Threading.Thread.Sleep(2000)
                    End If
                End If

                ' The handheld reports take only the destination and dates, so the customer scope
                ' does not apply to them.
                If chkHandheldTransactions.Checked Then
                    RunHandheldTransactions(Destination, StartDate, EndDate, False)
                End If

                If chkHandheldSummary.Checked Then
                    RunHandheldTransactions(Destination, StartDate, EndDate, True)
                End If

                If chkResidentReceipts.Checked Then
                    Dim objReceipts As New libLockdown.TransactionList
                    Dim ResReceipts As New libLockdown.TransactionList
                    Dim objCustomers As New libLockdown.FinancialEntityList

                    ' Picks a receipt query by scope. With no single customer and an empty list,
                    ' all customer invoices in the range are queried. With a list, each listed
                    ' customer is queried in turn. With one customer, a single per-entity query is
                    ' used. In every branch, the credit view index chooses the credit variant of
                    ' the query.
                    If Customer Is Nothing Then
                        If Customers.Count < 1 Then
                            Select Case cmbCreditView.SelectedIndex
                                Case 0 'show credits and non credits
                                    objReceipts.DBFind(libLockdown.TransactionList.DBFindEnum.CustInvoiceTransactionsActivePosted, 0, 0, StartDate, EndDate)
                                Case 2 'show credits only
                                    objReceipts.DBFind(libLockdown.TransactionList.DBFindEnum.CustInvoiceTransactionsCreditActivePosted, 0, 0, StartDate, EndDate)
                                Case 1 'show no credits
                                    objReceipts.DBFind(libLockdown.TransactionList.DBFindEnum.CustInvoiceTransactionsNoCreditActivePosted, 0, 0, StartDate, EndDate)
                            End Select
                        Else
                            ' The loop fills one list from per-customer queries, passing False as
                            ' the leading argument on each call.
                            Select Case cmbCreditView.SelectedIndex
                                Case 0 'show credits and non credits
                                    For Each objEntity As libLockdown.FinancialEntity In Customers
                                        objReceipts.DBFind(False, libLockdown.TransactionList.DBFindEnum.CustomerInvoicesByEntityIDActivePosted, objEntity.EntityID, 0, StartDate, EndDate)
                                    Next
                                Case 2 'show credits only
                                    For Each objEntity As libLockdown.FinancialEntity In Customers
                                        objReceipts.DBFind(False, libLockdown.TransactionList.DBFindEnum.CustomerInvoicesCreditByEntityIDActivePosted, objEntity.EntityID, 0, StartDate, EndDate)
                                    Next
                                Case 1 'show no credits
                                    For Each objEntity As libLockdown.FinancialEntity In Customers
                                        objReceipts.DBFind(False, libLockdown.TransactionList.DBFindEnum.CustomerInvoicesNoCreditByEntityIDActivePosted, objEntity.EntityID, 0, StartDate, EndDate)
                                    Next
                            End Select

                        End If
                    Else
                        Select Case cmbCreditView.SelectedIndex
                            Case 0 'show credits and non credits
                                objReceipts.DBFind(libLockdown.TransactionList.DBFindEnum.CustomerInvoicesByEntityIDActivePosted, Customer.EntityID, 0, StartDate, EndDate)
                            Case 2 'show credits only
                                objReceipts.DBFind(libLockdown.TransactionList.DBFindEnum.CustomerInvoicesCreditByEntityIDActivePosted, Customer.EntityID, 0, StartDate, EndDate)
                            Case 1 'show no credits
                                objReceipts.DBFind(libLockdown.TransactionList.DBFindEnum.CustomerInvoicesNoCreditByEntityIDActivePosted, Customer.EntityID, 0, StartDate, EndDate)
                        End Select
                    End If


                    ' Re-reads the customer entities and keeps only receipts whose InventoryID is
                    ' among their entity IDs.
                    objCustomers.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Customer, True)
                    objReceipts.CopyInto(ResReceipts.BaseDataset, "InventoryID IN " & objCustomers.BuildEntityIDListString, System.Data.DataViewRowState.CurrentRows)
                    ' With no matching receipts, lOption keeps its default value, which is not
                    ' vbYes, so the loop below does not run.
                    If ResReceipts.Count < 1 Then
                        MsgBox("There are no receipts for this period!", , "No Invoices")
                    Else
                        ' More than five receipts needs a Yes answer to go ahead; five or fewer
                        ' proceed without asking. For example, 12 receipts asks first, and 4 run
                        ' at once.
                        If ResReceipts.Count > 5 Then
                            lOption = MsgBox("This will view resident receipts for " & ResReceipts.Count & " invoices.  Are you sure?", vbYesNoCancel, "Confirm Action")
                        Else
                            lOption = vbYes
                        End If
                    End If
                    If lOption = vbYes Then
                        For Each objReceipt As libLockdown.Transaction In ResReceipts
                            If Destination = ViewPrintEnum.Print Then
                                ' Printing passes Picklist from the customer detail and pauses two
                                ' seconds after each receipt. Viewing always passes -1.
                                Call RunINVCustResReceipt(String.Empty, Destination, objReceipt, "", nmReceiptCopies.Value, Picklist, False, "", 0)
                                System.Threading.Thread.Sleep(2000) ' merge between jobs
                            Else
                                Call RunINVCustResReceipt(String.Empty, Destination, objReceipt, "", nmReceiptCopies.Value, -1, False, "", 0)
                            End If

                        Next
                    End If
                End If

                If chkResidentDetails.Checked Then
                    ' The 0 fills the argument that picProductPurchases uses for its product order
                    ' code.
                    RunINVCustomerResDetailsReport(Destination, 0, Customer, Customers, StartDate, EndDate, 0, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                End If

                If chkResQtyDetails.Checked Then
                    ' The detail type comes from the combo item's DataValue, not from its index.
                    RunINVResQtyDetailsReport(Destination, 0, Customer, Customers, StartDate, EndDate, 0, cmbCreditView.SelectedIndex, cmbResQtyDetailType.SelectedItem.DataValue, CollectOption, IndigentOption, VendingOption)
                End If

                If chkBillofLading.Checked Then
                    RunINVCustomerBillofLadingReport(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                End If

                If chkMasterInvoice.Checked Then
                    ' The master invoice receives only the customer list, not the single Customer.
                    RunMasterInvoiceReport(Destination, StartDate, EndDate, Customers, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                End If

                If chkGroupSalesProducts.Checked Then
                    RunINVCustGroupProductSales(Destination, 0, Customer, Customers, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                    If Destination = ViewPrintEnum.Print Then
                        System.Threading.Thread.Sleep(2000)
                    End If
                End If

                If chkPullSheet.Checked Then
                    ' Like the pick list, the pull sheet requires exactly one customer and is not
                    ' followed by the print pause.
                    If Customer Is Nothing Then
                        MsgBox("The Pull Sheet report requires a specific customer to be selected first.", MsgBoxStyle.Exclamation)
                    Else
                        RunINVCustPullSheet(Destination, 0, Customer, StartDate, EndDate, cmbCreditView.SelectedIndex, CollectOption, IndigentOption, VendingOption)
                    End If
                End If

            End If
        Finally
            wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Both events call QuickDateApply. A single choice can therefore apply the same range twice,
    ''' which gives the same dates.
    ''' </summary>
    Private Sub cmbQuickDates_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChangeCommitted
        QuickDateApply()
    End Sub

    Private Sub cmbQuickDates_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChanged
        QuickDateApply()
    End Sub


    ''' <summary>
    ''' Replaces the two pickers' dates with the range for the chosen quick date. Index 0, the blank
    ''' item, leaves the dates unchanged.
    ''' </summary>
    Private Sub QuickDateApply()
        Dim startdate As Date
        Dim Enddate As Date

        If cmbQuickDates.SelectedIndex > 0 Then
            ' Raised before the pickers are written, so their ValueChanged handlers do not reset
            ' the combo, and lowered afterwards.
            _bSettingQuickDate = True

            ' Preloaded with the current picker values, so a value that no case matches writes
            ' back the same dates.
            startdate = CDate(dtStartDate.Value)
            Enddate = CDate(dtEndDate.Value)

            Select Case CType(cmbQuickDates.SelectedItem.DataValue, QuickDates)
                Case QuickDates.Today
                    startdate = Today()
                    Enddate = Today()

                Case QuickDates.WeekToDate
                    ' DayOfWeek counts from Sunday = 0, so the week starts on Sunday. On a
                    ' Wednesday (3), three days are subtracted, giving Sunday through today.
                    startdate = (Today().Subtract(New TimeSpan(CInt(Today.DayOfWeek), 0, 0, 0)))
                    Enddate = Today()

                Case QuickDates.LastWeek
                    ' Goes back to the Sunday before this week, and the end is six days later. On
                    ' a Wednesday, 3 + 7 = 10 days back gives the previous Sunday, and the end is
                    ' the following Saturday.
                    startdate = Today().Subtract(New TimeSpan(CInt(Today.DayOfWeek) + 7, 0, 0, 0))
                    Enddate = startdate.Add(New TimeSpan(6, 0, 0, 0))

                Case QuickDates.MonthToDate
                    ' On the 15th, 14 days are subtracted, giving the 1st of the month.
                    startdate = Today().Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
                    Enddate = Today()

                ' January wraps to December 1 of the previous year. The end is the day before the
                ' 1st of the current month.
                Case QuickDates.LastMonth
                    If Today.Month = 1 Then
                        startdate = New Date(Today.Year - 1, 12, 1)
                    Else
                        startdate = New Date(Today.Year, Today.Month - 1, 1)
                    End If
                    Enddate = New Date(Today.Year, Today.Month, 1).Subtract(New TimeSpan(1, 0, 0, 0))

                Case QuickDates.YearToDate
                    ' On day 40 of the year, 39 days are subtracted, giving January 1.
                    startdate = (Today().Subtract(New TimeSpan(Today.DayOfYear - 1, 0, 0, 0)))
                    Enddate = Today()

                Case QuickDates.Last4FullWeeks
                    ' Uses this week's Sunday as a reference. The start is 28 days earlier, and
                    ' the end is one hour before that Sunday, which falls on Saturday. RunReports
                    ' keeps only the date part and extends it to 11:59:59 PM, so four full
                    ' Sunday-to-Saturday weeks are covered.
                    Enddate = (Today().Subtract(New TimeSpan(CInt(Today.DayOfWeek), 0, 0, 0)))
                    startdate = Enddate.Subtract(New TimeSpan(28, 0, 0, 0))
                    Enddate = Enddate.Subtract(New TimeSpan(1, 0, 0))

            End Select

            dtStartDate.Value = startdate
            dtEndDate.Value = Enddate

            _bSettingQuickDate = False

        End If

    End Sub

    ''' <summary>
    ''' Asks for a product order code and views the resident details report for it. Unlike
    ''' RunReports, combo mode with "All Customers" and checklist mode with select-all on both leave
    ''' the customer list empty.
    ''' </summary>
    Private Sub picProductPurchases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picProductPurchases.Click
        Dim objTrans As libLockdown.Transaction
        Dim lReturnCode As Long
        Dim sWorkorderCode As String
        Dim startdate As Date
        Dim Enddate As Date
        Dim Customer As libLockdown.FinancialEntity
        Dim Customers As New libLockdown.FinancialEntityList
        Dim j As Integer = 0
        Dim AllowReportProcessing As Boolean = False

        Dim CollectOption As modReports.CollectView = cmbCollectOptions.SelectedItem.DataValue
        Dim IndigentOption As modReports.IndigentView = cmbIndigentOptions.SelectedItem.DataValue
        Dim VendingOption As modReports.VendingView = cmbVendingOptions.SelectedItem.DataValue

        startdate = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        Enddate = CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM")

        ' With select-all on, no customers are copied and Customer stays Nothing. With select-all
        ' off, the checked customers are copied, and Customer keeps the last one only when exactly
        ' one is checked.
        If Advanced = True Then
            If chkSelectAll.Checked = False Then
                For Each Customer In clbCustomers.CheckedItems
                    _Customers.CopyInto(Customers.BaseDataset, "EntityID = " & Customer.EntityID, System.Data.DataViewRowState.CurrentRows)
                Next
                If Customers.Count > 1 Then Customer = Nothing
            End If
            ' With nothing checked, the input prompt is skipped entirely.
            If clbCustomers.CheckedItems.Count < 1 Then AllowReportProcessing = True

        Else
            If cmbCustomers.SelectedIndex > 0 Then
                Customer = CType(cmbCustomers.SelectedItem.DataValue, libLockdown.FinancialEntity)
                _Customers.CopyInto(Customers.BaseDataset, "EntityID = " & Customer.EntityID, System.Data.DataViewRowState.CurrentRows)
            End If
        End If

        If AllowReportProcessing = False Then
            ' InputBox returns an empty string on Cancel, so Cancel and empty input both end here.
            ' Non-numeric input is ignored without a message.
            sWorkorderCode = InputBox("Enter the product order code to view.")
            If sWorkorderCode.Length > 0 Then
                If IsNumeric(sWorkorderCode) = True Then
                    modReports.RunINVCustomerResDetailsReport(ViewPrintEnum.View, 0, Customer, Customers, startdate, Enddate, sWorkorderCode, -1, CollectOption, IndigentOption, VendingOption)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Views resident receipts filtered by a resident ID or last name. Scope comes only from the
    ''' customer combo, whatever the Advanced mode.
    ''' </summary>
    Private Sub picResidentFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picResidentFilter.Click
        Dim startdate As Date
        Dim Enddate As Date
        Dim Customer As libLockdown.FinancialEntity
        Dim lCustomerID As Integer = 0

        startdate = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        Enddate = CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM")

        If cmbCustomers.SelectedIndex > 0 Then
            Customer = CType(cmbCustomers.SelectedItem.DataValue, libLockdown.FinancialEntity)
            lCustomerID = Customer.EntityID
        End If
        Dim objTrans As libLockdown.Transaction
        Dim sWorkorderCode As String
        Dim ReceiptList As New libLockdown.TransactionList
        ' With "All Customers", every posted customer invoice in the range is queried; otherwise
        ' only that customer's invoices are.
        If Customer Is Nothing Then
            ReceiptList.DBFind(libLockdown.TransactionList.DBFindEnum.CustInvoiceTransactionsActivePosted, 0, 0, startdate, Enddate)
        Else
            ReceiptList.DBFind(libLockdown.TransactionList.DBFindEnum.CustomerInvoicesByEntityIDActivePosted, Customer.EntityID, 0, startdate, Enddate)
        End If
        sWorkorderCode = InputBox("Enter the Resident's ID or last name to view.")
        If sWorkorderCode.Length > 0 Then
            ' One receipt view is opened for each invoice, each with the typed filter text, one
            ' copy and pick list -1.
            For Each objTrans In ReceiptList
                Call modReports.RunINVCustResReceipt(String.Empty, ViewPrintEnum.View, objTrans, sWorkorderCode, 1, -1, False, "", 0)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Acts only for a specific customer (index 1 or above). It applies the report defaults from
    ''' that customer's detail and sets Picklist.
    ''' </summary>
    Private Sub UpdateDisplay()
        If cmbCustomers.SelectedIndex >= 1 Then
            Dim Cust As libLockdown.FinancialEntity
            Dim objCust As libLockdown.CustomerDetail

            Cust = CType(cmbCustomers.SelectedItem.DataValue, libLockdown.FinancialEntity)

            If Not Cust Is Nothing Then
                objCust = Cust.GetCustomerDetail

                If Not objCust Is Nothing Then
                    ' Skipped once the user has clicked a handled checkbox. The pick-list, bulk
                    ' product list and housing subtotal checkboxes are not among the handled ones,
                    ' so clicking them does not stop this copy.
                    If Not _CustomSelections Then
                        chkPeriodInvoice.Checked = objCust.ReportInvoice
                        chkResidentList.Checked = objCust.ReportResidentList
                        chkResidentHousing.Checked = objCust.ReportResidentHousingList
                        chkProductList.Checked = objCust.ReportProductList
                        chkGroupSales.Checked = objCust.ReportGroupSales
                        chkResidentReceipts.Checked = objCust.ReportResidentReceipts
                        nmReceiptCopies.Value = objCust.ReportResReceiptCopies
                        chkResidentDetails.Checked = objCust.ReportResidentDetails
                        chkBillofLading.Checked = objCust.ReportBillofLading
                        chkPullSheet.Checked = objCust.ReportPullSheet
                        chkResPickList.Checked = objCust.ReportResidentPickLists
                        chkResidentHousingSubtotals.Checked = objCust.ReportResidentTotals
                        chkBulkProductList.Checked = objCust.ReportBulkProductList
                    End If

                    ' Picklist follows the detail whether or not the checkbox defaults were
                    ' applied: -1 when separate pull receipts are set, 0 otherwise.
                    If objCust.ReportPrintSepPullReceipts Then 'ResReceipt Pick List
                        Picklist = -1
                    Else
                        Picklist = 0
                    End If
                End If
            End If
        End If
    End Sub


    Private Sub cmbCustomers_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomers.SelectionChangeCommitted
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Handles nine of the report checkboxes. A click on any of them freezes the current selections
    ''' against later customer changes.
    ''' </summary>
    Private Sub Checkbox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkResidentList.Click, chkResidentHousing.Click, chkProductList.Click, chkGroupSales.Click, chkResidentReceipts.Click, chkResidentDetails.Click, chkBillofLading.Click, chkPullSheet.Click, chkPeriodInvoice.Click
        _CustomSelections = True
    End Sub

    ''' <summary>
    ''' Exports every invoice in the selected whole-day range, whatever customer is selected,
    ''' through the first enabled interface in the order checked. If no interface is enabled, the
    ''' invoices are queried but nothing is exported.
    ''' </summary>
    Private Sub lblExportInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExportInvoice.Click
        Dim StartDate As Date
        Dim EndDate As Date
        Dim InvoiceList As libLockdown.InvoiceList

        StartDate = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        EndDate = CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM")


        'retrieve all invoices between the two dates
        InvoiceList = New libLockdown.InvoiceList
        InvoiceList.DBFind(libLockdown.InvoiceList.DBFindEnum.All, 0, StartDate, EndDate)

        If libLockdown.Globals.GlobalSettings.UserOptions.PrinebexInterfaceEnabled("") Then
            Dim io As New libLockdown.PrinebexIO
            io.ExportLANDAVELFile(InvoiceList, Nothing)
        ElseIf libLockdown.Globals.GlobalSettings.UserOptions.GoldenEagleInterfaceEnabled("") Then
            Dim io As New libLockdown.EagleIO
            io.ExportLANDAVELFile(InvoiceList, Nothing)
        ElseIf libLockdown.Globals.GlobalSettings.UserOptions.SelridexInterfaceEnable("") Then
            Dim io As New libLockdown.SelridexIO
            io.ExportLANDAVELFile(InvoiceList, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Sets every checklist item to match the select-all box.
    ''' </summary>
    Private Sub chkSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.Click
        Dim ls As Integer
        For ls = 0 To clbCustomers.Items.Count - 1
            clbCustomers.SetItemChecked(ls, chkSelectAll.Checked)
        Next
    End Sub

    ''' <summary>
    ''' Inverts the checked state of each item in turn. For example, 3 checked out of 10 becomes the
    ''' other 7.
    ''' </summary>
    Private Sub chkSelectAll_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.DoubleClick
        Dim ls As Integer
        For ls = 0 To clbCustomers.Items.Count - 1
            clbCustomers.SetItemChecked(ls, Not clbCustomers.GetItemChecked(ls))
        Next
    End Sub

    ''' <summary>
    ''' Keeps select-all in step after a mouse-up on the list: it is checked only when every item is
    ''' checked, so 9 of 10 checked turns it off.
    ''' </summary>
    Private Sub clbGroups_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles clbCustomers.MouseUp
        If clbCustomers.CheckedItems.Count < clbCustomers.Items.Count Then
            chkSelectAll.Checked = False
        Else
            chkSelectAll.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Switches to checklist mode with every customer checked, so the first run in this mode covers
    ''' all listed customers.
    ''' </summary>
    Private Sub lblAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAdvanced.Click
        Dim ls As Integer
        clbCustomers.Visible = True
        lblSimple.Visible = True
        chkSelectAll.Visible = True
        Advanced = True
        chkSelectAll.Checked = True
        For ls = 0 To clbCustomers.Items.Count - 1
            clbCustomers.SetItemChecked(ls, True)
        Next
        lblAdvanced.Visible = False
        cmbCustomers.Visible = False
    End Sub

    ''' <summary>
    ''' Returns to combo mode. The checklist's item states are left as they are, but they are not
    ''' read while Advanced is False.
    ''' </summary>
    Private Sub lblSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSimple.Click
        clbCustomers.Visible = False
        lblSimple.Visible = False
        chkSelectAll.Visible = False
        Advanced = False
        chkSelectAll.Checked = False
        lblAdvanced.Visible = True
        cmbCustomers.Visible = True
    End Sub

    Private Sub lblMoreSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMoreSearch.Click
        ' Slides the extra search panel open downward; lblLessSearch_Click slides it closed
        ' upward.
        SlideOpen(pnlMoreSearch, modUI.DirectionOptions.Down)
    End Sub

    Private Sub lblLessSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLessSearch.Click
        SlideClosed(pnlMoreSearch, DirectionOptions.Up)
    End Sub

    ''' <summary>
    ''' A hand edit of either date resets the quick-date combo to blank, so it no longer claims a
    ''' range that is not shown. Setting index 0 reaches QuickDateApply, which does nothing for that
    ''' index.
    ''' </summary>
    Private Sub dtStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged
        If _bLoading = False AndAlso _bSettingQuickDate = False Then
            If cmbQuickDates.Items.Count > 0 Then
                If cmbQuickDates.SelectedIndex > 0 Then
                    cmbQuickDates.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as for the start date, applied to the end picker.
    ''' </summary>
    Private Sub dtEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtEndDate.ValueChanged
        If _bLoading = False AndAlso _bSettingQuickDate = False Then
            If cmbQuickDates.Items.Count > 0 Then
                If cmbQuickDates.SelectedIndex > 0 Then
                    cmbQuickDates.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

End Class
