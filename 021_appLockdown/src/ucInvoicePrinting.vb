' Drives an invoice reporting and export screen that works either on one finalized invoice or on
' every invoice in a date range. The constructor and Start load the invoice list, restrictions and
' saved checkbox choices. RunReports uses LoadInvoiceData to fill shared invoice, detail and
' resident lists, then runs each checked report in a fixed order. The visibility of
' lblPeriodReporting is the single mode switch: when visible, reports use the invoice picked in
' cmbInvoices; when hidden, they use _StartDate and _EndDate. The quick-date combo and the two
' date pickers keep each other in step through the _bLoading and _bSettingQuickDate flags.
Imports libLockdown

Public Class ucInvoicePrinting

    ''' <summary>
    ''' Holds the invoices shown in cmbInvoices. The constructor and the facility toggle reload it.
    ''' Single-invoice lookups (Find) and GetPostWithinInvoiceName read from it, so an ID is only
    ''' found if it came from this list.
    ''' </summary>
    Private _Invoices As New InvoiceList
    ''' <summary>
    ''' Loaded once, before InitializeComponent, with every post-only-within restriction.
    ''' GetPostWithinInvoiceName matches invoices to it by RestrictionID.
    ''' </summary>
    Private _PostOnlyWithinRestrictions As New RestrictionList
    ''' <summary>
    ''' Site customer taken from global settings. When it is Nothing, every invoice load falls back
    ''' to DBFindEnum.All instead of filtering by its EntityID.
    ''' </summary>
    Private _OnsiteCustomer As FinancialEntity

    ''' <summary>
    ''' False limits invoice loads to _OnsiteCustomer's site; lblAllFacilities_Click flips it and
    ''' reloads.
    ''' </summary>
    Private _AllFacilities As Boolean = False
    ''' <summary>
    ''' Set only while QuickDateApply writes the pickers, so their ValueChanged handlers don't reset
    ''' the quick-date combo to blank.
    ''' </summary>
    Private _bSettingQuickDate As Boolean = False
    ''' <summary>
    ''' True during Start, so picker changes made while loading saved options leave the quick-date
    ''' selection alone.
    ''' </summary>
    Private _bLoading As Boolean = False

    ''' <summary>
    ''' Range used by period reports; RunReports, picResListFilter_Click and QuickDateApply each
    ''' overwrite it before use.
    ''' </summary>
    Private _StartDate As Date
    Private _EndDate As Date

    ''' <summary>
    ''' Quoted, comma-separated product codes for the resident list report; it is set only by
    ''' picResListFilter_Click and cleared after each resident list run.
    ''' </summary>
    Private _ProductFilter As String = String.Empty

    ''' <summary>
    ''' The combo's DataValue carries these numbers. Its display order differs (Year To Date is
    ''' listed before Last Week), so code must read DataValue, never the index.
    ''' </summary>
    Private Enum QuickDates As Integer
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
    ''' Loads restrictions and invoices, fills the invoice combo, then decides whether the facility
    ''' toggle is offered.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Loaded before DisplayInvoices, which may call GetPostWithinInvoiceName against this
        ' list.
        _PostOnlyWithinRestrictions.DBFind(RestrictionList.DBFindEnum.AllPostOnlyItemsWithin, 0)
        InitializeComponent()

        _OnsiteCustomer = Globals.GlobalSettings.OnsiteCustomer
        ' _AllFacilities still holds its False initializer here, so only a missing onsite customer
        ' selects all invoices.
        If _OnsiteCustomer Is Nothing OrElse _AllFacilities Then
            _Invoices.DBFind(InvoiceList.DBFindEnum.All, 0, True)
        Else
            _Invoices.DBFind(InvoiceList.DBFindEnum.AllByCustomerSiteID, _OnsiteCustomer.EntityID, True)
        End If

        DisplayInvoices()
        ' Managers get the facility toggle, and it starts at "Current Facility" to match the load
        ' just done.
        If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) OrElse Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
            lblAllFacilities.Visible = True
            lblAllFacilities.Text = "Current Facility"
            _AllFacilities = False
        Else
            lblAllFacilities.Visible = False
        End If

        ' With one facility or none the toggle would change nothing, so it is hidden even for
        ' managers.
        Dim objFacilities As New FacilityList
        objFacilities.DBFind(FacilityList.DBFindEnum.All, 0)
        If objFacilities.Count <= 1 Then
            lblAllFacilities.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Must run after construction, because the commission check reads the _Invoices already loaded
    ''' by the constructor.
    ''' </summary>
    Public Sub Start()
        ' Raised before the checkboxes and quick dates are set; lowered only at the end, so
        ' date-picker events in between don't clear the quick-date choice.
        _bLoading = True

        ' Special product sales are offered only when the Prinebex interface is enabled.
        If Not Globals.GlobalSettings.UserOptions.PrinebexInterfaceEnabled Then
            picSpecialProducts.Visible = False
            chkSpecialProductSales.Visible = False
        End If

        ' Restores the checkbox and sort choices that lblSaveSettings_Click writes to the same
        ' UserOptions properties.
        chkCreditInvoices.Checked = Globals.GlobalSettings.UserOptions.UCInvoiceCreditInvoicesChk
        chkGroupSales.Checked = Globals.GlobalSettings.UserOptions.UCInvoiceGroupSalesChk
        chkInvoice.Checked = Globals.GlobalSettings.UserOptions.UCInvoicePrintingInvoiceChk
        chkProductList.Checked = Globals.GlobalSettings.UserOptions.UCInvoiceProductListChk
        chkResidentDetails.Checked = Globals.GlobalSettings.UserOptions.UCInvoicePrintingResidentDetailsChk
        chkResidentHousing.Checked = Globals.GlobalSettings.UserOptions.UCInvoicePrintingResidentHousingChk
        chkResidentHousingReceipt.Checked = Globals.GlobalSettings.UserOptions.UCInvoicePrintingResidentHousingReceiptChk
        chkResidentList.Checked = Globals.GlobalSettings.UserOptions.UCInvoicePrintingResidentListChk
        chkResidentReceipts.Checked = Globals.GlobalSettings.UserOptions.UCInvoiceResidentReceiptsChk
        chkSpecialProductSales.Checked = Globals.GlobalSettings.UserOptions.UCInvoiceSpecialProductSalesChk
        optSort.Value = Globals.GlobalSettings.UserOptions.UCInvoicePrintingOptSort
        ' The commission reports show if a commission fund is configured or any loaded invoice has
        ' CommissionPercent above 0; the scan stops at the first such invoice.
        Dim blnHasCommission As Boolean
        For Each objInvoice As Invoice In Me._Invoices
            If objInvoice.CommissionPercent > 0 Then
                blnHasCommission = True
                Exit For
            End If
        Next
        If Globals.GlobalSettings.UserOptions.CommissionFundID > 0 OrElse blnHasCommission Then
            Me.chkCommissionTotals.Visible = True
            Me.chkCommissionDetails.Visible = True
        Else
            Me.chkCommissionTotals.Visible = False
            Me.chkCommissionDetails.Visible = False
        End If

        ' Rebuilt last so its default selection is applied while _bLoading is still True.
        DisplayQuickDates()

        _bLoading = False
    End Sub

    ''' <summary>
    ''' Rebuilds cmbInvoices from _Invoices, newest InvoiceID first, and selects the top entry when
    ''' any exist.
    ''' </summary>
    Private Sub DisplayInvoices()
        Dim objValueListItem As Infragistics.Win.ValueListItem
        Dim objInvoice As Invoice
        Dim strInvoice As String

        cmbInvoices.Items.Clear()
        ' Sorting the view by InvoiceID DESC puts the highest ID at index 0, which is the item
        ' selected at the end.
        _Invoices.ActivateFilter("", "InvoiceID DESC", DataViewRowState.CurrentRows)

        For Each objInvoice In _Invoices
            objValueListItem = New Infragistics.Win.ValueListItem
            strInvoice = ""

            ' The display text is built from optional prefixes: "*" for collect, "~" for vending,
            ' then the restriction name or Onsite/Offsite when PostOnlyRestrictionOnInvoices is
            ' on.
            If objInvoice.IsCollect Then strInvoice &= "*"
            If objInvoice.IsVending Then strInvoice &= "~"

            If Globals.GlobalSettings.UserOptions.PostOnlyRestrictionOnInvoices Then strInvoice &= GetPostWithinInvoiceName(objInvoice.InvoiceID)

            ' TotalAmount is divided by 100 and shown with two decimals, a leading digit, no
            ' parentheses and no digit grouping. So 123456 displays as 1234.56 in the local
            ' currency format.
            strInvoice &= objInvoice.DateFinalized.ToShortDateString & "  " &
               FormatCurrency(objInvoice.TotalAmount / 100, 2, TriState.True, TriState.False, TriState.False) &
               "  REF:" & objInvoice.Reference
            objValueListItem.DisplayText = strInvoice

            ' Stores the InvoiceID as DataValue, so handlers recover the invoice with
            ' _Invoices.Find rather than by combo position.
            objValueListItem.DataValue = objInvoice.InvoiceID
            cmbInvoices.Items.Add(objValueListItem)
        Next

        If _Invoices.Count > 0 Then cmbInvoices.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Closes this screen through the parent's DisplayStack; DirectCast throws if the parent form
    ''' is not a Form1.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub


    ''' <summary>
    ''' Runs every checked report in a fixed order to the View or Print destination. All of them
    ''' share the invoice, detail and resident lists filled once by LoadInvoiceData. In
    ''' single-invoice mode objInvoice is set and InvoiceID holds its ID. In date-range mode
    ''' objInvoice is Nothing, InvoiceID stays 0 and objInvoices holds the period's invoices.
    ''' </summary>
    Private Sub RunReports(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim objResidents As New FinancialEntityList
        Dim objInvoiceDetails As New InvoiceDetailList
        Dim objProducts As New ProductList

        Dim objFundResidents As New FinancialEntityList

        Dim objInvoice As Invoice
        Dim InvoiceID As Long
        Dim objInvoices As New InvoiceList
        ' Captured before LoadInvoiceData, which reads _StartDate and _EndDate in date-range mode.
        _EndDate = MaxDayDate(dtEndDate.Value)
        _StartDate = dtStartDate.Value
        Dim objPeriodInvoice As Invoice
        ' Computed once from the radio buttons; it orders the residents in every resident report
        ' below.
        Dim intSort As Integer = GetSortOrder()

        ' Fills the ByRef arguments. If it exits early, with no selection or the invoice not
        ' found, objInvoice stays Nothing and the lists stay empty for the reports below.
        LoadInvoiceData(InvoiceID, objInvoice, objResidents, objInvoices, objInvoiceDetails, CType(intSort, SortOrder))

        ' The product list used by the resident details report.
        objProducts.DBFind(True, ProductList.DBFindEnum.All, 0)

        If chkResidentList.Checked Then RunResidentListReport(Destination, objResidents, objInvoice, objInvoiceDetails)

        ' Uses its own resident list: in single-invoice mode it loads residents with orders on
        ' InvoiceID, otherwise it calls DBFind once per invoice in the period.
        If chkResidentHousing.Checked Then
            Dim rptResHousing As New rptINVResidentHousing
            Dim objCustomerResidents As New FinancialEntityList
            If Not objInvoice Is Nothing Then
                objCustomerResidents.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)
            Else
                For Each objPeriodInvoice In objInvoices
                    objCustomerResidents.DBFind(False, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, objPeriodInvoice.InvoiceID)
                Next
            End If

            ' Applies the same three sort keys as LoadInvoiceData. Housing order sorts Location1
            ' to Location4 and breaks ties by name.
            If intSort = SortOrder.ByID Then
                objCustomerResidents.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
            ElseIf intSort = SortOrder.ByName Then
                objCustomerResidents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            ElseIf intSort = SortOrder.ByHousing Then
                objCustomerResidents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            End If
            rptResHousing.Residents = objCustomerResidents
            rptResHousing.InvoiceDetails = objInvoiceDetails
            rptResHousing.Title = "Resident Housing List"
            ' The subtitle is either the invoice reference and date or, in date-range mode, "
            ' Between start and end" appended to the report's own subtitle.
            If Not (objInvoice Is Nothing) Then
                rptResHousing.SubTitle =
                  "Invoice Reference: " & objInvoice.Reference & "   Dated: " & objInvoice.DateFinalized.ToShortDateString
            ElseIf Not Me.lblPeriodReporting.Visible Then
                rptResHousing.SubTitle &= " Between " & _StartDate.ToShortDateString() & " and " & _EndDate.ToShortDateString
            End If

            ShowReport(Destination, rptResHousing, "", 1)

            ' Removes the sort view once the report has run.
            objCustomerResidents.DeactivateFilter()
        End If

        ' Repeats the housing list with the receipt-number title. When detail rows exist, it also
        ' passes the InvoiceID of the first detail row.
        If chkResidentHousingReceipt.Checked Then
            Dim rptResHousing As New rptINVResidentHousing
            Dim objCustomerResidents As New FinancialEntityList
            If Not objInvoice Is Nothing Then
                objCustomerResidents.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)
            Else
                For Each objPeriodInvoice In objInvoices
                    objCustomerResidents.DBFind(False, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, objPeriodInvoice.InvoiceID)
                Next
            End If

            If intSort = SortOrder.ByID Then
                objCustomerResidents.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
            ElseIf intSort = SortOrder.ByName Then
                objCustomerResidents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            ElseIf intSort = SortOrder.ByHousing Then
                objCustomerResidents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            End If

            ' Only the first detail's InvoiceID is used; with no detail rows the report's
            ' InvoiceID is left unset.
            If objInvoiceDetails.Count > 0 Then
                rptResHousing.InvoiceID = objInvoiceDetails(0).InvoiceID
            End If
            rptResHousing.Residents = objCustomerResidents
            rptResHousing.InvoiceDetails = objInvoiceDetails
            rptResHousing.Title = "Resident Housing List With Receipt Number"
            If Not (objInvoice Is Nothing) Then
                rptResHousing.SubTitle =
                  "Invoice Reference: " & objInvoice.Reference & "   Dated: " & objInvoice.DateFinalized.ToShortDateString
            ElseIf Not Me.lblPeriodReporting.Visible Then
                rptResHousing.SubTitle &= " Between " & _StartDate.ToShortDateString() & " and " & _EndDate.ToShortDateString
            End If

            ShowReport(Destination, rptResHousing, "", 1)

            objCustomerResidents.DeactivateFilter()
        End If

        ' Orders objResidents even though the subtotal call below receives objFundResidents; the
        ' location label text chooses which location level to subtotal.
        If chkResidentHousingSubtotals.Checked Then
            If intSort = SortOrder.ByID Then
                objResidents.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
            ElseIf intSort = SortOrder.ByName Then
                objResidents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            ElseIf intSort = SortOrder.ByHousing Then
                objResidents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            End If

            If Not objInvoice Is Nothing Then
                ' A single invoice is identified by its ID and gets Now() for both dates; the
                ' period branch passes ID 0 with the picker range and the invoice list instead.
                modReports.RunCustomerResHousingReportSubtotals(Destination, objInvoice.InvoiceID, Nothing, objFundResidents, Now(), Now(),
                  modReports.CreditView.ShowNonCredits, lblLocations.Text)
            Else
                modReports.RunCustomerResHousingReportSubtotals(Destination, 0, Nothing, objFundResidents, dtStartDate.Value, MaxDayDate(dtEndDate.Value),
                  modReports.CreditView.ShowNonCredits, lblLocations.Text, objInvoices)
            End If
            ' Printing pauses two seconds before the next report is started.
            If Destination = modPrinting.ViewPrintEnum.Print Then
                Threading.Thread.Sleep(2000)
            End If
        End If

        ' Uses the residents from LoadInvoiceData, re-sorted, together with the product list and
        ' the details loaded above.
        If chkResidentDetails.Checked Then
            If intSort = SortOrder.ByID Then
                objResidents.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
            ElseIf intSort = SortOrder.ByName Then
                objResidents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            ElseIf intSort = SortOrder.ByHousing Then
                objResidents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            End If
            Dim rptResDetail As New rptINVResidentDetails
            rptResDetail.Residents = objResidents
            rptResDetail.Products = objProducts
            rptResDetail.InvoiceDetails = objInvoiceDetails
            rptResDetail.Title = "Resident Invoice Details"
            If Not (objInvoice Is Nothing) Then rptResDetail.SubTitle =
              "Invoice Reference: " & objInvoice.Reference & "   Dated: " & objInvoice.DateFinalized.ToShortDateString

            ShowReport(Destination, rptResDetail, "", 1)
        End If

        ' Loads its own ProductList instead of passing objProducts.
        If chkProductList.Checked Then
            Dim objProducts2 As New ProductList
            objProducts2.DBFind(True, ProductList.DBFindEnum.All, 0)
            Dim rptProds As New rptINVProducts
            rptProds.Products = objProducts2
            rptProds.InvoiceDetails = objInvoiceDetails
            rptProds.Title = "Product List"
            If Not (objInvoice Is Nothing) Then rptProds.SubTitle =
              "Invoice Reference: " & objInvoice.Reference & "   Dated: " & objInvoice.DateFinalized.ToShortDateString

            ShowReport(Destination, rptProds, "", 1)
        End If

        If chkGroupSales.Checked Then
            Dim rptGroupSales As New rptINVGroupSales
            rptGroupSales.InvoiceDetails = objInvoiceDetails
            rptGroupSales.Title = "Group Sales"
            If Not (objInvoice Is Nothing) Then rptGroupSales.SubTitle =
              "Invoice Reference: " & objInvoice.Reference & "   Dated: " & objInvoice.DateFinalized.ToShortDateString

            ShowReport(Destination, rptGroupSales, "", 1)
        End If

        ' Single-invoice mode prints that invoice, loaded by ID, under the "Invoice" title.
        ' Date-range mode prints objInvoices as "Invoices".
        If chkInvoice.Checked Then
            Dim rptInv As New rptInvoice
            Dim objInvoices2 As New InvoiceList
            Dim strName As String = ""

            ' The post-only name is looked up only in single-invoice mode, where InvoiceID came
            ' from the combo and so is present in _Invoices.
            If Globals.GlobalSettings.UserOptions.PostOnlyRestrictionOnInvoices And Me.lblPeriodReporting.Visible Then
                strName = GetPostWithinInvoiceName(CInt(InvoiceID))
            End If
            ' In date-range mode InvoiceID is 0 and this list goes unused, because the Else branch
            ' below takes objInvoices.
            objInvoices2.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID, True)

            If Not (objInvoice Is Nothing) Then
                rptInv.Invoices = objInvoices2

                rptInv.Title = "Invoice"
                rptInv.PostOnlyName = strName
                rptInv.SubTitle = "Invoice Reference: " & objInvoice.Reference & "   Dated: " & objInvoice.DateFinalized.ToShortDateString
            Else
                rptInv.Invoices = objInvoices
                rptInv.Title = "Invoices"
            End If

            ShowReport(Destination, rptInv, "", 1)
        End If

        ' The commission detail report runs only for a single invoice; date-range mode gets a
        ' message instead.
        If Me.chkCommissionDetails.Checked Then
            If Not Me.lblPeriodReporting.Visible Then
                MessageBox.Show("This report may only be run for a single invoice", "")
            ElseIf objInvoice IsNot Nothing Then
                modReports.RunCommissionTransferDetailReport(Destination, objInvoice.InvoiceID)
            End If
        End If

        ' Prints receipts per invoice: a single invoice is wrapped into a one-row InvoiceList, so
        ' the same loop serves both modes.
        If chkResidentReceipts.Checked Then
            If Not (objInvoice Is Nothing) Then
                objInvoices = New InvoiceList
                objInvoices.AddRow(objInvoice.DataRow)
            End If

            If objResidents.Count > 0 Then
                Try
                    ' Format 8 prints with a wait box; the Finally below closes it even if
                    ' printing throws.
                    If Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat = 8 AndAlso Destination = modPrinting.ViewPrintEnum.Print Then
                        ShowWaitBox("Printing Pick Tickets")
                    End If
                    ' Each pass narrows the shared details and residents to this invoice, using a
                    ' filter on InvoiceID and an EntityID IN list built from that invoice's
                    ' details.
                    For Each objInvoice In objInvoices
                        'this makes sure there is an invoice detail list for each invoice
                        Dim objInvoiceDetails2 As New InvoiceDetailList
                        objInvoiceDetails.CopyInto(objInvoiceDetails2.BaseDataset, "InvoiceID = " & objInvoice.InvoiceID, DataViewRowState.CurrentRows)

                        Dim objResidents2 As New FinancialEntityList
                        objResidents.CopyInto(objResidents2.BaseDataset, "EntityID IN " & objInvoiceDetails2.BuildInvoiceOrderEntityIDList, DataViewRowState.CurrentRows)
                        ' Onsite invoices sent to the printer, except in format 8, print
                        ' ImmediateOnsitePostingReceiptCopies copies. A setting of 0 or below is
                        ' raised to 1.
                        Dim intPrints As Integer = 1
                        If objInvoice.IsOnsite AndAlso Destination = modPrinting.ViewPrintEnum.Print AndAlso
                          Not Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat = 8 Then
                            intPrints = Globals.GlobalSettings.UserOptions.ImmediateOnsitePostingReceiptCopies
                            If intPrints < 1 Then intPrints = 1
                        End If
                        ' Format 8 replaces the copied detail rows with a fresh load of this
                        ' invoice's details from the database.
                        If Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat = 8 Then
                            objInvoiceDetails2.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, objInvoice.InvoiceID)
                        End If

                        ' Waits five seconds between copies but not after the last; three copies
                        ' give two pauses.
                        For intCopies As Integer = 1 To intPrints
                            modReports.RunPrintInvoiceReceipts(Destination, CType(intSort, modReports.SortOrder),
                              objInvoice, objResidents2, objInvoiceDetails2)
                            If intCopies <> intPrints Then
                                System.Threading.Thread.Sleep(5000)
                            End If
                        Next

                    Next
                Finally
                    CloseWait()
                End Try
            Else
                ' Reached when LoadInvoiceData found no residents, including when it exited early.
                MsgBox("There are no residents on this invoice.")
            End If
        End If

        ' The credit report needs a period. Date-range mode reloads all invoices in the range, not
        ' filtered by facility. Single-invoice mode clears the list, so the count is 0 and the
        ' "period invoices" message appears.
        If chkCreditInvoices.Checked Then
            If Not Me.lblPeriodReporting.Visible Then
                objInvoices.DBFind(InvoiceList.DBFindEnum.All, 0, _StartDate, _EndDate, True)
            Else
                objInvoices.Clear()
            End If
            If objInvoices.Count > 0 Then
                modReports.RunInvoiceCreditsReport(Destination, objInvoice, objInvoices)
            ElseIf Not (objInvoice Is Nothing) Then
                MsgBox("This report is for period invoices.")
            Else
                MsgBox("There are no credit invoices.")
            End If
        End If

        ' QuickDateApply runs first, so a selected quick date overrides the picker range for this
        ' report.
        If chkSpecialProductSales.Checked Then
            QuickDateApply()
            ' If no first comparison product is set, the user is asked to pick products, and the
            ' report runs only if that dialog returns OK.
            If Globals.GlobalSettings.UserOptions.ProductCompareProduct1ID <> 0 Then
                modReports.RunSalesCompareReport(Destination, _StartDate, _EndDate, Globals.GlobalSettings.UserOptions.ProductCompareProduct1ID, Globals.GlobalSettings.UserOptions.ProductCompareProduct2ID, Globals.GlobalSettings.UserOptions.ProductCompareProduct3ID)
            Else
                MessageBox.Show("Please specify products for the report.", "Lockdown")
                If ShowSpecialProductForm() Then
                    modReports.RunSalesCompareReport(Destination, _StartDate, _EndDate, Globals.GlobalSettings.UserOptions.ProductCompareProduct1ID, Globals.GlobalSettings.UserOptions.ProductCompareProduct2ID, Globals.GlobalSettings.UserOptions.ProductCompareProduct3ID)
                End If
            End If
        End If

        ' Daily and commission totals need a range, so single-invoice mode only shows a message.
        If Me.chkDailyTotals.Checked Then
            If Me.lblPeriodReporting.Visible Then
                MsgBox("This report is for period invoices.")
            Else
                modReports.RunDailyInvoicesReport(Destination, _StartDate, _EndDate)
            End If
        End If

        If Me.chkCommissionTotals.Checked Then
            If Me.lblPeriodReporting.Visible Then
                MsgBox("This report is for period invoices.")
            Else
                modReports.RunCommissionTotalsReport(Destination, _StartDate, _EndDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the ByRef lists for the current mode. Single-invoice mode needs a selected combo item
    ''' whose ID is in _Invoices; otherwise it returns early, leaving the outputs untouched.
    ''' Date-range mode loads invoices by _StartDate and _EndDate, then the details and residents
    ''' for their ID list. In either mode the residents are then sorted.
    ''' </summary>
    Private Sub LoadInvoiceData(ByRef InvoiceID As Long, ByRef oInvoice As Invoice, ByRef oResidents As FinancialEntityList, ByRef oInvoices As InvoiceList, ByRef oInvoiceDetails As InvoiceDetailList, ByVal Sort As SortOrder)
        ' lblPeriodReporting is visible while the invoice combo is shown, so this branch is
        ' single-invoice mode.
        If Me.lblPeriodReporting.Visible Then
            If cmbInvoices.SelectedIndex < 0 Then
                MsgBox("Please select an invoice first.", MsgBoxStyle.Exclamation, "No Invoice")
                Exit Sub
            End If
            InvoiceID = CLng(cmbInvoices.SelectedItem.DataValue)
            oInvoice = _Invoices.Find(InvoiceID)
            If oInvoice Is Nothing Then Exit Sub

            oInvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)
            oResidents.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)
        Else
            ' Uses the same facility rule as the constructor: every facility when there is no
            ' onsite customer or the toggle says All.
            If _OnsiteCustomer Is Nothing OrElse _AllFacilities Then
                oInvoices.DBFind(InvoiceList.DBFindEnum.All, 0, _StartDate, _EndDate, True)
            Else
                oInvoices.DBFind(InvoiceList.DBFindEnum.AllByCustomerSiteID, _OnsiteCustomer.EntityID, _StartDate, _EndDate, True)
            End If
            ' Details and residents are both keyed by the ID list built from the invoices just
            ' loaded, so they match that set.
            oInvoiceDetails.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceIDList, oInvoices.BuildInvoiceIDList)
            oResidents.DBFind(False, FinancialEntityList.DBFindEnum.WithOrdersOnInvoiceList, oInvoices.BuildInvoiceIDList)
        End If

        ' Sets a sort view on the residents before they are returned; reports that need another
        ' order re-sort them.
        If Sort = SortOrder.ByID Then
            oResidents.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
        ElseIf Sort = SortOrder.ByName Then
            oResidents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
        ElseIf Sort = SortOrder.ByHousing Then
            oResidents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
        End If
    End Sub

    ''' <summary>
    ''' Shows the resident list. The report gets _ProductFilter, which is non-empty only when
    ''' picResListFilter_Click set it just before calling here.
    ''' </summary>
    Private Sub RunResidentListReport(ByVal Destination As modPrinting.ViewPrintEnum,
                                      ByVal oResidents As FinancialEntityList, ByVal oInvoice As Invoice, ByVal oInvoiceDetails As InvoiceDetailList)
        Dim rptResList As New rptInvoiceResidents
        rptResList.Residents = oResidents
        rptResList.ProductIDInFilter = _ProductFilter
        rptResList.InvoiceDetails = oInvoiceDetails
        rptResList.Title = "Resident List"
        ' Keeps the report's default subtitle, so an invoice heading can be put on the line above
        ' it rather than replacing it.
        Dim strSubTitle As String = String.Copy(rptResList.SubTitle)
        If Not (oInvoice Is Nothing) Then
            If strSubTitle.Length > 0 Then
                rptResList.SubTitle = "Invoice Reference: " & oInvoice.Reference & "   Dated: " & oInvoice.DateFinalized.ToShortDateString _
                                & vbNewLine & strSubTitle
            Else
                rptResList.SubTitle = "Invoice Reference: " & oInvoice.Reference & "   Dated: " & oInvoice.DateFinalized.ToShortDateString
            End If
        ElseIf Not Me.lblPeriodReporting.Visible Then
            ' In date-range mode the range is appended to the default subtitle; in single-invoice
            ' mode with no invoice found, the default stays as it is.
            rptResList.SubTitle &= " Between " & _StartDate.ToShortDateString() & " and " & _EndDate.ToShortDateString
        End If

        ShowReport(Destination, rptResList, "", 1)

        ' Cleared after every run, so a product filter applies to one preview only and later
        ' RunReports calls list all products.
        _ProductFilter = String.Empty
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(modPrinting.ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.OrderReports)
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Re-exports the selected invoice through every enabled interface. With
    ''' PrinebexInterfaceEnabled set, only the range dialog opens. Otherwise each enabled export
    ''' below runs in turn, independently, and "Invoice Exported" is shown at the end.
    ''' </summary>
    Private Sub lblExportInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExportInvoice.Click
        Dim InvoiceID As Long
        Dim objInvoice As Invoice
        If cmbInvoices.SelectedIndex < 0 Then
            MsgBox("Please select an invoice first.", MsgBoxStyle.Exclamation, "No Invoice")
            Exit Sub
        End If

        ' The combo's DataValue is the InvoiceID; Find returns the matching invoice from
        ' _Invoices.
        InvoiceID = CLng(cmbInvoices.SelectedItem.DataValue)
        objInvoice = _Invoices.Find(InvoiceID)

        If Globals.GlobalSettings.UserOptions.PrinebexInterfaceEnabled Then
            Dim objShowRange As New frmInvoiceRange
            ' Prinebex opens the range dialog instead, with the Reference as both start and
            ' end. The Reference must convert to a whole number.
            objShowRange.nmStart.Value = CLng(objInvoice.Reference)
            objShowRange.nmEnd.Value = CLng(objInvoice.Reference)
            objShowRange.ShowDialog()
        Else
            ' Every export below reads objInvoice, so a missing invoice stops here.
            If objInvoice Is Nothing Then Exit Sub
            Dim tlTransactions As New TransactionList
            tlTransactions.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, objInvoice.InvoiceID)
            ' Only Cyrelor reads tlTransactions(0), so it needs at least one transaction.
            ' Orders from FirstCyrelorZipTransID on are queued as an EZSubmit row rather than
            ' exported here.
            If Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.Cyrelor AndAlso
                 Not tlTransactions(0).TransactionID < Globals.GlobalSettings.UserOptions.FirstCyrelorZipTransID Then
                ' Queues a CyrelorCommissaryExport interface row only when none already exists for
                ' this transaction, so repeated clicks don't add duplicates.
                Dim objFIList As New FinancialInterfaceList
                objFIList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, tlTransactions.Item(0).TransactionID)
                If objFIList.Count <= 0 Then
                    Dim objFI As New FinancialInterface
                    objFI.Type = FinancialInterface.FinancialInterfaceTypes.CyrelorCommissaryExport
                    objFI.TransactionID = CInt(tlTransactions.Item(0).TransactionID)
                    objFI.DBNew(Nothing)
                End If
            Else
                ' Cyrelor orders before FirstCyrelorZipTransID are refused.
                If Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.Cyrelor AndAlso tlTransactions(0).TransactionID < Globals.GlobalSettings.UserOptions.FirstCyrelorZipTransID Then
                    MsgBox("This order pre-dates the Cyrelor Export.  Contact Technical Support if you need to re-export it.")
                    Exit Sub
                End If
                Dim orderIO As New TFOrderIO
                orderIO.Format = Globals.GlobalSettings.UserOptions.DefaultExportFormat
                orderIO.ExportInvoice(objInvoice.InvoiceID, Nothing)
            End If
            ' The following interface exports are checked one after another and are not mutually
            ' exclusive.
            If Globals.GlobalSettings.UserOptions.SyrevelInterfaceEnabled Then
                Dim objSyrevelIO As New SyrevelIO
                objSyrevelIO.ExportLANDAVELFile(objInvoice.InvoiceID, Nothing)
            End If
            If Globals.GlobalSettings.UserOptions.WiseInterfaceEnabled Then
                Dim objWiseIO As New CylaVelIO
                objWiseIO.ExportLANDAVELFile(objInvoice.InvoiceID, Nothing)
            End If

            'Odyssey Commissary Interface
            If Globals.GlobalSettings.UserOptions.OdysseyInterfaceEnabled Then
                ' Looks for interface transaction rows already recorded for this invoice.
                Dim tdl As New InterfaceTransactionDetailList
                tdl.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.dbfFindByInvoiceID, objInvoice.InvoiceID)

                'Verify that this order has not already posted
                If tdl.Count = 0 Then
                    Dim strResponse As String = ""
                    Try
                        Dim oci As New OdysseyCommissaryInterface
                        ' Shows the transaction ID returned by the export; an exception shows its
                        ' message and the rest of the exports still run.
                        MsgBox("Commissary TransactionID: " & oci.ExportLANDAVELInformation(objInvoice.InvoiceID, Nothing, strResponse))
                    Catch ex As Exception
                        MsgBox("Lockdown has encountered an error trying to process the order through the commissary interface: " & ex.Message, MsgBoxStyle.Exclamation,
                                    "Error Encountered")
                    End Try
                End If
            End If

            'NetData Interface
            If Globals.GlobalSettings.UserOptions.NetDataInterfaceEnabled Then
                Dim ndio As NetdataIO = New NetdataIO
                ndio.ExportLANDAVELFile(objInvoice.InvoiceID, Nothing)
            End If

            'Golden Eagle
            If Globals.GlobalSettings.UserOptions.GoldenEagleInterfaceEnabled Then
                ' With GoldenEagleResidentsOnly set, this invoice-level export is skipped.
                If Not Globals.GlobalSettings.UserOptions.GoldenEagleResidentsOnly Then
                    Dim eagle As New EagleIO
                    eagle.ExportLANDAVELFile(objInvoice.InvoiceID, Nothing)
                End If
            End If

            'Jalvevo LANDAVEL
            If Globals.GlobalSettings.UserOptions.JalvevoLANDAVELInterfaceEnabled Then
                Dim objJalvevoIO As New JalvevoJMSIO
                objJalvevoIO.ExportLANDAVELFile(objInvoice.InvoiceID, Nothing)
            End If

            'Prinebex
            If Globals.GlobalSettings.UserOptions.PrinebexInterfaceEnabled Then
                Dim objPrinebex As New PrinebexIO
                objPrinebex.ExportLANDAVELFile(objInvoice.InvoiceID, Nothing)
            Else
                'Selridex
                If Globals.GlobalSettings.UserOptions.SelridexInterfaceEnable Then
                    Dim objSelridex As New SelridexIO
                    objSelridex.ExportLANDAVELFile(objInvoice.InvoiceID, Nothing)
                End If
            End If

            'Quaneren
            If Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.QuanerenCommissary Or
              Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.QuanerenFinancial Then
                ' Either Quaneren interface exports the invoice; the financial variant writes to a
                ' Financial subfolder.
                Dim objCommissaryExport As New QuanerenCommissaryExport

                ' With shared folders allowed, the file is written straight to ImportFolder;
                ' otherwise a pending export is created under the "[ImportFolder]" placeholder
                ' path.
                If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                    objCommissaryExport.ExportFolder = Globals.GlobalSettings.UserOptions.ImportFolder
                Else
                    objCommissaryExport.ExportFolder = "[ImportFolder]"
                End If
                If Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.QuanerenFinancial Then
                    objCommissaryExport.ExportFolder &= "\Financial"
                End If

                'Export invoice to text file for upload into Quaneren
                If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                    objCommissaryExport.Export(objInvoice.InvoiceID)
                Else
                    objCommissaryExport.CreatePendingExport(objInvoice.InvoiceID)
                End If
            End If

            'DRABEVO Phone Time Purchase File
            If Globals.GlobalSettings.UserOptions.DRABEVOFlatFilePurchaseExportEnabled Then
                Dim strResponse As String = ""
                ' The file is sent only if the user types the keyword. The check ignores case, and
                ' Cancel gives an empty string, which never matches.
                strResponse = InputBox("By default, the phone time file will not be exported to DRABEVO.  To send this file, type 'GTLEXPORT'; to accept this behavior, click 'OK'.", "DRABEVO Export")

                If strResponse.ToUpper = "GTLEXPORT" Then
                    Dim objDRABEVOExport As New DRABEVOCommissaryPhoneTimeExport

                    objDRABEVOExport.ExportFolder = "[DRABEVOExportFolder]"
                    objDRABEVOExport.Export(objInvoice.InvoiceID)
                End If
            End If

            'Calrevel Media Sales
            If Globals.GlobalSettings.UserOptions.CalrevelMediaSalesPurchaseExportEnabled AndAlso
              Not Globals.GlobalSettings.UserOptions.CalrevelMediaSalesFilter.Trim.Length = 0 Then
                ' Reached only when a non-blank CalrevelMediaSalesFilter is configured; the same
                ' keyword-to-confirm rule applies.
                Dim strResponse As String = ""
                strResponse = InputBox("By default, the media sales file will not be exported to Calrevel.  To send this file, type 'MEDIASALES'; to accept this behavior, click 'OK'.", "Media Sales")

                If strResponse.ToUpper = "MEDIASALES" Then
                    Dim objPurchaseExport As New CalrevelMediaSalesExport

                    objPurchaseExport.Export(objInvoice.InvoiceID)
                End If
            End If

            If Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled Then
                ' Of Yes, No and Cancel, only Yes re-exports.
                If MsgBox("Do you want to re-export the Calbemex Debit File?", MsgBoxStyle.YesNoCancel, "Re-Export Calbemex Debit File") = MsgBoxResult.Yes Then
                    Dim objCalbemexIO As New CalbemexDebitSCPInterface
                    objCalbemexIO._InvoiceID = objInvoice.InvoiceID
                    ' A new GUID in each file name means repeat exports write new files under the
                    ' debit folder instead of overwriting.
                    objCalbemexIO._NameOfFile = IO.Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, "debit\PhoneTimePurchase_" + Guid.NewGuid.ToString + ".txt")
                    objCalbemexIO.ExportDebitPurchase()
                End If
            End If

            ' Shown after every export branch that is reached, whether or not any interface was
            ' enabled.
            MsgBox("Invoice Exported")
        End If
    End Sub

    ''' <summary>
    ''' Sends the selected invoice through QBIO after a warning whose default button is No.
    ''' </summary>
    Private Sub lblExportQB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim InvoiceID As Integer
        Dim oInvoice As Invoice
        If cmbInvoices.SelectedIndex < 0 Then
            MsgBox("Please select an invoice first.", MsgBoxStyle.Exclamation, "No Invoice")
            Exit Sub
        End If

        If MessageBox.Show("WARNING!" & Environment.NewLine & "Lockdown attempts to post orders to QuickBooks automatically.  Reposting could cause duplicate entries if they have already been sent." & Environment.NewLine & Environment.NewLine & "Are you sure you want to export this invoice to QuickBooks?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            Dim qbIO As New QBIO
            InvoiceID = CInt(cmbInvoices.SelectedItem.DataValue)
            oInvoice = _Invoices.Find(InvoiceID)

            Try
                Dim delimited As String = ""
                ' ExportOrderToQB returns a list of residents that failed to post; an empty string
                ' means all posted.
                delimited = qbIO.ExportOrderToQB(oInvoice.InvoiceID, Nothing)
                If delimited.Length > 0 Then
                    MessageBox.Show("These residents failed to post to QuickBooks: " & Environment.NewLine & delimited, "Post Failures", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show("Orders Exported", "Lockdown")
                End If
            Catch ex As Exception
                MessageBox.Show("There was an error exporting." & Environment.NewLine & Environment.NewLine & ex.Message, "Export Error")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Turns the quick-date choice into _StartDate/_EndDate and the two pickers. Index 0 (blank)
    ''' leaves every date unchanged. DayOfWeek counts Sunday as 0, so week ranges run Sunday to
    ''' Saturday.
    ''' </summary>
    Private Sub QuickDateApply()
        Dim dtStart As Date
        Dim dtEnd As Date
        If cmbQuickDates.SelectedIndex > 0 Then
            ' Guards the picker writes below, so their ValueChanged handlers don't reset the combo
            ' to blank.
            _bSettingQuickDate = True
            dtStart = _StartDate
            dtEnd = _EndDate

            ' Cases are chosen by DataValue, not by position, because the combo order differs from
            ' the enum.
            Select Case CType(CInt(cmbQuickDates.SelectedItem.DataValue), QuickDates)
                Case QuickDates.Today
                    dtStart = Today
                    dtEnd = Today

                ' On a Wednesday (DayOfWeek 3) the start moves back 3 days to Sunday.
                Case QuickDates.WeekToDate
                    dtStart = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    dtEnd = Today

                ' On a Wednesday, 3 + 7 = 10 days back gives the previous Sunday, and adding 6
                ' days gives the following Saturday.
                Case QuickDates.LastWeek
                    dtStart = Today.Subtract(New TimeSpan(Today.DayOfWeek + 7, 0, 0, 0))
                    dtEnd = dtStart.Add(New TimeSpan(6, 0, 0, 0))

                ' On day 15, subtracting 14 days gives the 1st of the month.
                Case QuickDates.MonthToDate
                    dtStart = Today.Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
                    dtEnd = Today

                ' January goes back to December 1 of the previous year. The end is the 1st of this
                ' month minus one day, which is the last day of last month.
                Case QuickDates.LastMonth
                    If Today.Month = 1 Then
                        dtStart = New Date(Today.Year - 1, 12, 1)
                    Else
                        dtStart = New Date(Today.Year, Today.Month - 1, 1)
                    End If
                    dtEnd = New Date(Today.Year, Today.Month, 1)
                    dtEnd = dtEnd.Subtract(New TimeSpan(1, 0, 0, 0))

                ' With DayOfYear 40, subtracting 39 days gives January 1.
                Case QuickDates.YearToDate
                    dtStart = Today.Subtract(New TimeSpan(Today.DayOfYear - 1, 0, 0, 0))
                    dtEnd = Today

                Case QuickDates.Last4FullWeeks
                    ' The end starts at this week's Sunday, and the start is 28 days before it,
                    ' the Sunday four weeks earlier.
                    dtEnd = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    dtStart = dtEnd.Subtract(New TimeSpan(28, 0, 0, 0))
                    ' This TimeSpan is one hour, so the end becomes 23:00 on the Saturday before
                    ' this week's Sunday.
                    dtEnd = dtEnd.Subtract(New TimeSpan(1, 0, 0))
            End Select

            _StartDate = dtStart
            _EndDate = dtEnd
            dtStartDate.Value = dtStart
            dtEndDate.Value = dtEnd
            ' Cleared only after both pickers are written, so neither ValueChanged event sees a
            ' half-applied range.
            _bSettingQuickDate = False
        End If
    End Sub

    ''' <summary>
    ''' After the product dialog closes, the button's border goes back to Default, as it would on
    ''' MouseLeave.
    ''' </summary>
    Private Sub picSpecialProducts_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picSpecialProducts.Click
        ShowSpecialProductForm()
        picSpecialProducts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
    End Sub

    ''' <summary>
    ''' Returns True only when the product selection dialog closes with OK.
    ''' </summary>
    Private Function ShowSpecialProductForm() As Boolean
        Dim frmSpecialProdSelect As New frmSpecialProductSelect
        frmSpecialProdSelect.ShowDialog()
        If frmSpecialProdSelect.DialogResult = Windows.Forms.DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub picSpecialProducts_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles picSpecialProducts.MouseEnter
        picSpecialProducts.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
    End Sub

    Private Sub picSpecialProducts_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles picSpecialProducts.MouseLeave
        picSpecialProducts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
    End Sub

    Private Sub picSpecialProducts_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picSpecialProducts.MouseDown
        picSpecialProducts.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
    End Sub

    Private Sub picSpecialProducts_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picSpecialProducts.MouseUp
        picSpecialProducts.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
    End Sub

    ''' <summary>
    ''' Copies the same eleven choices that Start restores back into UserOptions.
    ''' </summary>
    Private Sub lblSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSaveSettings.Click
        Globals.GlobalSettings.UserOptions.UCInvoiceCreditInvoicesChk = chkCreditInvoices.Checked
        Globals.GlobalSettings.UserOptions.UCInvoiceGroupSalesChk = chkGroupSales.Checked
        Globals.GlobalSettings.UserOptions.UCInvoicePrintingInvoiceChk = chkInvoice.Checked
        Globals.GlobalSettings.UserOptions.UCInvoiceProductListChk = chkProductList.Checked
        Globals.GlobalSettings.UserOptions.UCInvoicePrintingResidentDetailsChk = chkResidentDetails.Checked
        Globals.GlobalSettings.UserOptions.UCInvoicePrintingResidentHousingChk = chkResidentHousing.Checked
        Globals.GlobalSettings.UserOptions.UCInvoicePrintingResidentListChk = chkResidentList.Checked
        Globals.GlobalSettings.UserOptions.UCInvoiceResidentReceiptsChk = chkResidentReceipts.Checked
        Globals.GlobalSettings.UserOptions.UCInvoiceSpecialProductSalesChk = chkSpecialProductSales.Checked
        Globals.GlobalSettings.UserOptions.UCInvoicePrintingOptSort = CInt(optSort.Value)
        Globals.GlobalSettings.UserOptions.UCInvoicePrintingResidentHousingReceiptChk = Me.chkResidentHousingReceipt.Checked

    End Sub

    ''' <summary>
    ''' Both mode labels share this handler. Each click swaps which label is visible, then shows the
    ''' invoice controls or the date controls to match.
    ''' </summary>
    Private Sub lblInvoicePrinting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
       lblInvoiceReporting.Click, lblPeriodReporting.Click
        ' Only one of the two labels is visible at a time, so other code tests
        ' lblPeriodReporting.Visible alone to pick the mode.
        lblInvoiceReporting.Visible = Not lblInvoiceReporting.Visible

        lblPeriodReporting.Visible = Not lblPeriodReporting.Visible
        ' The combo and the export link follow lblInvoiceReporting, while the date controls follow
        ' lblPeriodReporting.
        cmbInvoices.Visible = Not lblInvoiceReporting.Visible
        lblInvoiceHDR.Visible = Not lblInvoiceReporting.Visible
        cmbQuickDates.Visible = Not lblPeriodReporting.Visible
        lblPeriodHDR.Visible = Not lblPeriodReporting.Visible
        lblExportInvoice.Visible = Not lblInvoiceReporting.Visible
        dtStartDate.Visible = Not lblPeriodReporting.Visible
        dtEndDate.Visible = Not lblPeriodReporting.Visible
        UltraLabel3.Visible = Not lblPeriodReporting.Visible
    End Sub

    ''' <summary>
    ''' Cycles the label through the enum names with underscores turned into spaces: "Location 1",
    ''' 2, 3, 4, then back to 1. Text matching none of them is left alone.
    ''' </summary>
    Private Sub lblLocations_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblLocations.Click
        Dim LocationOne As String = [Enum].GetName(GetType(enumLocations), enumLocations.Location_1).Replace("_", " ")
        Dim LocationTwo As String = [Enum].GetName(GetType(enumLocations), enumLocations.Location_2).Replace("_", " ")
        Dim LocationThree As String = [Enum].GetName(GetType(enumLocations), enumLocations.Location_3).Replace("_", " ")
        Dim LocationFour As String = [Enum].GetName(GetType(enumLocations), enumLocations.Location_4).Replace("_", " ")

        If lblLocations.Text = LocationOne Then
            lblLocations.Text = LocationTwo
        ElseIf lblLocations.Text = LocationTwo Then
            Me.lblLocations.Text = LocationThree
        ElseIf lblLocations.Text = LocationThree Then
            Me.lblLocations.Text = LocationFour
        ElseIf lblLocations.Text = LocationFour Then
            Me.lblLocations.Text = LocationOne
        End If
    End Sub

    ''' <summary>
    ''' Fills the quick-date combo with a blank item first, so index 0 means "no quick date".
    ''' </summary>
    Private Sub DisplayQuickDates()
        Dim objValueListItem As Infragistics.Win.ValueListItem

        cmbQuickDates.Items.Clear()

        objValueListItem = New Infragistics.Win.ValueListItem
        objValueListItem.DisplayText = " "
        objValueListItem.DataValue = QuickDates.Unspecified
        cmbQuickDates.Items.Add(objValueListItem)

        objValueListItem = New Infragistics.Win.ValueListItem
        objValueListItem.DisplayText = "Today"
        objValueListItem.DataValue = QuickDates.Today
        cmbQuickDates.Items.Add(objValueListItem)

        objValueListItem = New Infragistics.Win.ValueListItem
        objValueListItem.DisplayText = "Week To Date"
        objValueListItem.DataValue = QuickDates.WeekToDate
        cmbQuickDates.Items.Add(objValueListItem)

        objValueListItem = New Infragistics.Win.ValueListItem
        objValueListItem.DisplayText = "Month To Date"
        objValueListItem.DataValue = QuickDates.MonthToDate
        cmbQuickDates.Items.Add(objValueListItem)

        objValueListItem = New Infragistics.Win.ValueListItem
        objValueListItem.DisplayText = "Year To Date"
        objValueListItem.DataValue = QuickDates.YearToDate
        cmbQuickDates.Items.Add(objValueListItem)

        objValueListItem = New Infragistics.Win.ValueListItem
        objValueListItem.DisplayText = "Last Week"
        objValueListItem.DataValue = QuickDates.LastWeek
        cmbQuickDates.Items.Add(objValueListItem)

        objValueListItem = New Infragistics.Win.ValueListItem
        objValueListItem.DisplayText = "Last Month"
        objValueListItem.DataValue = QuickDates.LastMonth
        cmbQuickDates.Items.Add(objValueListItem)

        objValueListItem = New Infragistics.Win.ValueListItem
        objValueListItem.DisplayText = "Last 4 Full Weeks"
        objValueListItem.DataValue = QuickDates.Last4FullWeeks
        cmbQuickDates.Items.Add(objValueListItem)

        ' Index 1 is "Today"; when called from Start, _bLoading is still True.
        Me.cmbQuickDates.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Both events apply the choice; applying it twice gives the same dates.
    ''' </summary>
    Private Sub cmbQuickDates_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cmbQuickDates.SelectionChangeCommitted
        QuickDateApply()
    End Sub

    Private Sub cmbQuickDates_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbQuickDates.SelectionChanged
        QuickDateApply()
    End Sub

    ''' <summary>
    ''' Asks for product codes and stores them in UserOptions. It then builds a quoted list and
    ''' previews the resident list with the current mode's data.
    ''' </summary>
    Private Sub picResListFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picResListFilter.Click
        Dim frm As New frmGetInfo
        frm.txtData.Text = Globals.GlobalSettings.UserOptions.InvoiceResidentListFilter

        frm.ShowDialog("Enter the Product Codes separated by commas.", "Enter Product Codes", frmGetInfo.DataType.Text)
        If frm.DialogResult = DialogResult.OK Then
            _ProductFilter = String.Empty
            Globals.GlobalSettings.UserOptions.InvoiceResidentListFilter = CStr(frm.UserInput)
            _EndDate = MaxDayDate(dtEndDate.Value)
            _StartDate = dtStartDate.Value
            ' Input "A1, B'2" becomes "'A1','B2'": items are trimmed, single quotes are removed,
            ' and each item is quoted. Empty input becomes "''".
            Dim myArray() As String = CStr(frm.UserInput).Split(","c)
            For Each item As String In myArray
                If _ProductFilter.Length <> 0 Then _ProductFilter &= ","
                _ProductFilter &= "'" & item.Trim.Replace("'", "") & "'"
            Next

            ' Fresh lists are loaded just as RunReports loads them, so the preview matches the
            ' current mode and sort.
            Dim InvoiceID As Long
            Dim objInvoice As Invoice
            Dim objInvoices As New InvoiceList
            Dim objInvoiceDetails As New InvoiceDetailList
            Dim objResidents As New FinancialEntityList
            ' The preview clears _ProductFilter when it finishes, so the filter is not used again.
            LoadInvoiceData(InvoiceID, objInvoice, objResidents, objInvoices, objInvoiceDetails, GetSortOrder)
            RunResidentListReport(modPrinting.ViewPrintEnum.View, objResidents, objInvoice, objInvoiceDetails)
        End If
    End Sub

    ''' <summary>
    ''' Maps the radio index to SortOrder; any other index, such as -1 with nothing checked, leaves
    ''' the default ByID.
    ''' </summary>
    Private Function GetSortOrder() As SortOrder
        Dim enumSort As SortOrder

        If optSort.CheckedIndex = 0 Then
            enumSort = SortOrder.ByID
        ElseIf optSort.CheckedIndex = 1 Then
            enumSort = SortOrder.ByName
        ElseIf optSort.CheckedIndex = 2 Then
            enumSort = SortOrder.ByHousing
        End If

        Return enumSort
    End Function

    ''' <summary>
    ''' Toggles between current and all facilities, then reloads _Invoices and rebuilds the combo
    ''' with the same rule the constructor uses.
    ''' </summary>
    Private Sub lblAllFacilities_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblAllFacilities.Click
        If _AllFacilities Then
            _AllFacilities = False
            lblAllFacilities.Text = "Current Facility"
        Else
            _AllFacilities = True
            lblAllFacilities.Text = "All Facilities"
        End If

        If _OnsiteCustomer Is Nothing OrElse _AllFacilities Then
            _Invoices.DBFind(InvoiceList.DBFindEnum.All, 0, True)
        Else
            _Invoices.DBFind(InvoiceList.DBFindEnum.AllByCustomerSiteID, _OnsiteCustomer.EntityID, True)
        End If

        DisplayInvoices()
    End Sub

    ''' <summary>
    ''' Cast by integer value to modReports.SortOrder when printing receipts.
    ''' </summary>
    Private Enum SortOrder As Integer
        ByID = 0
        ByName = 1
        ByHousing = 2
    End Enum

    ''' <summary>
    ''' The names become "Location 1" to "Location 4", the texts lblLocations cycles through.
    ''' </summary>
    Private Enum enumLocations As Integer
        Location_1 = 0
        Location_2 = 1
        Location_3 = 2
        Location_4 = 3
    End Enum

    ''' <summary>
    ''' Builds the prefix used in the invoice combo and on the invoice report: the restriction's
    ''' name and a space, or "Onsite " or "Offsite " when no post-only restriction matches. Expects
    ''' InvoiceID to be in _Invoices.
    ''' </summary>
    Public Function GetPostWithinInvoiceName(ByVal InvoiceID As Integer) As String
        Dim strName As String = ""
        Dim objRestriction As Restriction
        Dim objInvoice As Invoice

        objInvoice = _Invoices.Find(CLng(InvoiceID))

        ' Only restrictions loaded into _PostOnlyWithinRestrictions can match; any other
        ' RestrictionID falls back to Onsite or Offsite.
        objRestriction = _PostOnlyWithinRestrictions.Find(objInvoice.RestrictionID)
        If Not (objRestriction Is Nothing) Then
            strName &= objRestriction.Name & " "
        Else
            If objInvoice.IsOnsite Then
                strName &= "Onsite "
            Else
                strName &= "Offsite "
            End If
        End If

        Return strName
    End Function

    ''' <summary>
    ''' A manual date change resets the quick-date combo to blank, unless Start or QuickDateApply
    ''' made the change or the combo has not been filled yet.
    ''' </summary>
    Private Sub dtStartDate_ValueChanged(sender As Object, e As EventArgs) Handles dtStartDate.ValueChanged
        If Not _bLoading AndAlso Not _bSettingQuickDate AndAlso cmbQuickDates.Items.Count > 0 AndAlso cmbQuickDates.SelectedIndex > 0 Then cmbQuickDates.SelectedIndex = 0
    End Sub

    Private Sub dtEndDate_ValueChanged(sender As Object, e As EventArgs) Handles dtEndDate.ValueChanged
        If Not _bLoading AndAlso Not _bSettingQuickDate AndAlso cmbQuickDates.Items.Count > 0 AndAlso cmbQuickDates.SelectedIndex > 0 Then cmbQuickDates.SelectedIndex = 0
    End Sub
End Class
