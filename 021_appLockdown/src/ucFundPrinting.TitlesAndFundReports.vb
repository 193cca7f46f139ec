Imports libLockdown

''' <summary>The fund report screen's titles and the fund reports that RunReports runs by name.</summary>
Partial Public Class ucFundPrinting

    ''' <summary>"Prefix period start to end", with the times when they are shown.</summary>
    Private Function PeriodSubTitle(Optional ByVal Prefix As String = "") As String
        Dim Format As String = If(_ShowTime, "g", "d")
        Return (Prefix & " Period " & _StartDate.ToString(Format) & " to " & _EndDate.ToString(Format)).Trim
    End Function

    ''' <summary>The chosen tag for a title; nothing while no tag is chosen.</summary>
    Private Function TagTitle() As String
        If cmbTags.SelectedItem Is Nothing OrElse CInt(cmbTags.SelectedItem.DataValue) < 0 Then Return ""
        Return " (" & cmbTags.SelectedItem.DisplayText & ")"
    End Function

    Private Function BankAccountID() As Integer
        Return If(_BankAccounts IsNot Nothing AndAlso _BankAccounts.Count = 1, _BankAccounts(0).BankAccountID, 0)
    End Function

    Private Sub RunFundSummaryReport(ByVal Destination As modPrinting.ViewPrintEnum)
        modReports.RunFundSummaryReport(Destination, _StartDate, _EndDate, BankAccountID())
    End Sub

    ''' <summary>The checks the fund wrote in the period, by date written or by date posted.</summary>
    Private Sub RunCheckReport(ByVal Destination As modPrinting.ViewPrintEnum, Optional ByVal ByPostDate As Boolean = False)
        Dim Checks As New TransactionList
        Checks.DBFind(If(ByPostDate, TransactionList.DBFindEnum.DisbursementsByFundPostDate, TransactionList.DBFindEnum.DisbursementsByFund), _Fund.EntityID, 0, _StartDate, _EndDate)
        Dim rpt As New rptChecksRegister With {.StartDate = _StartDate, .EndDate = _EndDate, .BankAccountID = BankAccountID(), .IsPostingReport = ByPostDate}
        rpt.Transactions = Checks
        rpt.Title = _Fund.DisplayName & If(ByPostDate, " Check Postings", " Checks Written")
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    Private Sub RunCheckPostingReport(ByVal Destination As modPrinting.ViewPrintEnum)
        RunCheckReport(Destination, True)
    End Sub

    ''' <summary>The products the fund sold in the period.</summary>
    Private Sub RunProductSalesReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Customers As New FinancialEntityList
        Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Fund.EntityID)
        modReports.RunProductSalesReport(Destination, Customers, _StartDate, _EndDate, InventoryListType.AllProducts, InventorySortOrder.ByCode)
    End Sub

    ''' <summary>The sweeps out of the fund in the period.</summary>
    Private Sub RunFundSweepReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Sweeps As New TransactionList
        Sweeps.DBFind(True, TransactionList.DBFindEnum.FundSweeps, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts)
        Dim rpt As New rptFundSweep With {.TargetFund = _Fund}
        rpt.Transactions = Sweeps
        rpt.Title = _Fund.DisplayName & " Fund Sweeps"
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>The fund's bills billed in the period that are still unpaid.</summary>
    Private Sub RunUnpaidBillingReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Bills As New TransactionList
        Bills.DBFind(True, TransactionList.DBFindEnum.dbfBillingInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)
        Bills.ActivateFilter("IsVoided = 0 AND IsCleared = 0", "", DataViewRowState.CurrentRows)
        Dim rpt As New rptBilling With {.Entity = _Fund, .IsResidentOnlyReport = True}
        rpt.Transactions = Bills
        rpt.Title = _Fund.DisplayName & " Unpaid Billing" & TagTitle()
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>The fund's collections in the period: every collection, or net of the voided ones.</summary>
    Private Sub RunAllCollectionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal bDailySubtotals As Boolean, Optional ByVal NetCollections As Boolean = False)
        Dim TList As New TransactionList
        TList.DBFind(True, TransactionList.DBFindEnum.dbfCollectionsInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)
        Dim rpt As New rptCollections With {.Entity = _Fund, .IsResidentOnlyReport = False, .IsNetCollections = NetCollections, .bDailySubtotals = bDailySubtotals}
        rpt.Transactions = TList
        rpt.ShowComments = GlobalSettings.UserOptions.ShowCommentCollections
        rpt.Title = _Fund.DisplayName & If(NetCollections, " Net Collections", " All Collections") & TagTitle() & If(bDailySubtotals, " Daily", "")
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    Private Sub RunNetCollectionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal bDailySubtotals As Boolean)
        RunAllCollectionsReport(Destination, bDailySubtotals, True)
    End Sub

    ''' <summary>The credits the fund gave in the period, to residents only or to every account.</summary>
    Private Sub RunResidentCreditReport(ByVal Destination As modPrinting.ViewPrintEnum, Optional ByVal ResidentOnly As Boolean = True, Optional ByVal WithComments As Boolean = False)
        Dim TList As New TransactionList
        ' A fund's credits are the live bills the fund itself pays (it is their primary entity), the
        ' account credited being their secondary entity (as AllActiveFundCredits finds them).
        TList.DBFind(True, TransactionList.DBFindEnum.ByEntityID_Primary, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)
        TList.ActivateFilter("TransactionType = " & CInt(Transaction.TransactionType.Bill) & " AND IsVoided = 0", "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim rpt As Object = If(WithComments, CObj(New rptBillingWithComments), New rptBilling)
        Dim GroupStr As String = String.Empty
        Dim GroupList As RestrictionList = GetGroupsFromPicker(clbGroups, GroupStr)
        If GroupsEnabled AndAlso GroupList IsNot Nothing AndAlso GroupList.Count > 0 Then
            rpt.Restrictions = GroupList
            rpt.RestrictionOperator = _GroupOperation
        End If
        rpt.Entity = _Fund
        rpt.IsCreditReport = True
        rpt.IsResidentOnlyReport = ResidentOnly
        rpt.ShowSSN = GlobalSettings.UserOptions.ShowSSNOnReports
        rpt.Transactions = TList
        rpt.Title = _Fund.DisplayName & If(ResidentOnly, " Resident Credits", " All Credits") & TagTitle()
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle() & GroupStr
        ShowReport(Destination, rpt, "", 1)
    End Sub

    Private Sub RunResidentCreditReportWithComments(ByVal Destination As modPrinting.ViewPrintEnum)
        RunResidentCreditReport(Destination, True, True)
    End Sub

    Private Sub RunAllCreditReport(ByVal Destination As modPrinting.ViewPrintEnum)
        RunResidentCreditReport(Destination, False)
    End Sub

    ''' <summary>The fund's transactions in the period, or (Details) with each one's detail lines.</summary>
    Private Sub RunBalanceReport(ByVal Destination As modPrinting.ViewPrintEnum, Optional ByVal Details As Boolean = False)
        Dim TList As New TransactionList
        TList.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts)
        Dim rpt As Object = If(Details, CObj(New rptResTransextraSimple), New rptResTransactions)
        rpt.Resident = _Fund
        rpt.BankAccounts = _BankAccounts
        rpt.Transactions = TList
        rpt.Title = _Fund.DisplayName & If(Details, " Transaction Details", " Transactions")
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    Private Sub RunBalanceDetailReport(ByVal Destination As modPrinting.ViewPrintEnum)
        RunBalanceReport(Destination, True)
    End Sub


    ''' <summary>
    ''' The residents of a list type owing the fund, with the fund's unpaid bills, by name or ID;
    ''' Balances lists each resident's balance with the debt.
    ''' </summary>
    Private Sub RunResidentDebtReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ListType As ResidentListType, ByVal NameSort As Boolean, Optional ByVal Balances As Boolean = False)
        Dim Bills As New TransactionList
        Bills.DBFind(True, TransactionList.DBFindEnum.ActiveUnpaidBillsByPayToEntity, _Fund.EntityID, 0, _StartDate, _UntilDate, -1, -1, _BankAccounts)
        Dim Residents As New FinancialEntityList
        Dim Find As FinancialEntityList.DBFindEnum = FinancialEntityList.DBFindEnum.EntityGroup
        If ListType = ResidentListType.CurrentResidents Then Find = FinancialEntityList.DBFindEnum.ActiveGroup
        If ListType = ResidentListType.FormerResidents Then Find = FinancialEntityList.DBFindEnum.InactiveGroup
        Residents.DBFind(True, Find, FinancialEntity.EntityGroupEnum.Resident)
        Dim Debtors As New List(Of String)
        For Each Bill As Transaction In Bills
            Debtors.Add(Bill.PrimaryEntityID.ToString)
        Next
        Residents.ActivateFilter("EntityID IN (" & If(Debtors.Count = 0, "0", String.Join(",", Debtors.Distinct)) & ")", If(NameSort, "LastName ASC, FirstName ASC", "SSNPrefix ASC, SSN ASC"), DataViewRowState.CurrentRows)
        Dim rpt As New rptOutstandingDebt
        rpt.Transactions = Bills
        rpt.Entitylist = Residents
        rpt.Title = _Fund.DisplayName & " " & {"", "All", "Current", "Former"}(ListType) & " Resident Debt" & If(Balances, " And Balances", "")
        rpt.SubTitle = "Unpaid on " & _UntilDate.ToShortDateString & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    Private Sub RunResidentDebtBalanceReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ListType As ResidentListType, ByVal NameSort As Boolean)
        RunResidentDebtReport(Destination, ListType, NameSort, True)
    End Sub

    ''' <summary>The profit swept out of the fund in the period, each sweep named by the fund it went to.</summary>
    Private Sub RunSweptProfitReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Sweeps As New TransactionList
        Sweeps.DBFind(True, TransactionList.DBFindEnum.FundSweeps, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts)
        Dim rpt As New rptFundSweep With {.TargetFund = _Fund, .UseSecEntityName = True}
        rpt.Transactions = Sweeps
        rpt.Title = _Fund.DisplayName & " Profit Swept Out"
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>The receipt of each bill the fund billed in the period.</summary>
    Private Sub RunBillingReceiptsReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Bills As New TransactionList
        Bills.DBFind(True, TransactionList.DBFindEnum.dbfBillingInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)
        For Each Bill As Transaction In Bills
            PrintReceipt(Destination, Bill.TransactionID)
        Next
    End Sub

    ''' <summary>The phone time the residents bought from the site's phone card fund and were refunded in the period.</summary>
    Private Sub RunDebitTimePhoneReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Phone As New TransactionList
        Phone.DBFind(True, TransactionList.DBFindEnum.PhoneTransactionList, GlobalSettings.UserOptions.PhoneCardFund, 0, _StartDate, _EndDate, -1, -1, _BankAccounts)
        Dim rpt As New rptTransactions With {.StartDate = _StartDate, .EndDate = _EndDate, .GroupByPrimaryEntity = True}
        rpt.Transactions = Phone
        rpt.Title = "Debit Time Summary"
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

End Class
