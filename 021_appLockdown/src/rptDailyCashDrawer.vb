''' <summary>
''' Builds a daily cash-drawer summary from a list of transactions, producing one Detail record for
''' each run of consecutive transactions that share a posting date. ReportStart seeds the previous
''' date from the first transaction. Each FetchData call then resets the daily figures and consumes
''' transactions until the date changes. Detail_Format prints that day's figures and moves the
''' previous date forward so the next fetch starts the new day. Grand totals accumulate alongside
''' the daily ones and are printed by ReportFooter_Format.
''' </summary>
Public Class rptDailyCashDrawer
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Input for the report. FetchData walks it by index from iCurrentTrans, so each day's
    ''' transactions must sit next to each other in the list.
    ''' </summary>
    Public _Transactions As New libLockdown.TransactionList
    Private _Transaction As libLockdown.Transaction
    Private _TransactionDetails As New libLockdown.TransactionDetailList
    Private _TransactionDetail As libLockdown.TransactionDetail
    Private _Residents As New libLockdown.FinancialEntityList
    Private _Resident As libLockdown.FinancialEntity
    Private _Users As New libLockdown.UserList
    Private _AccountChanges As New clDatabase.AccountChanges
    ''' <summary>
    ''' Grand totals across every fetched day. Amounts are stored multiplied by 100 and passed
    ''' through MoneyFormat for display.
    ''' </summary>
    Private _TotalAmount As Int64
    Private _TotalCash As Int64
    Private _TotalChecks As Int64
    Private _TotalMoneyOrders As Int64
    Private _TotalOther As Int64
    Private _SimpleTotal As Boolean
    Dim _DisplayWriteAmount As Boolean

    Public Property DisplayWriteAmount As Boolean
        Get
            Return _DisplayWriteAmount
        End Get
        Set(value As Boolean)
            _DisplayWriteAmount = value
        End Set
    End Property
    Private _DisplayAddNumbers As New Boolean
    Private _DisplayCashDetails As New Boolean
    Private _MoneyRecepts As New Boolean
    Private _CashItems As New Int32
    Private _CheckItems As New Int32
    Private _MoneyOrderItems As New Int32
    Private _OtherItems As New Int32
    ''' <summary>
    ''' Per-day counterparts of the grand totals. InitializeDailyTotals clears them at the start of
    ''' every FetchData call.
    ''' </summary>
    Private _DailyTotalAmount As Int64
    Private _DailyTotalCash As Int64
    Private _DailyTotalChecks As Int64
    Private _DailyTotalMoneyOrders As Int64
    Private _DailyTotalOther As Int64
    Private _DailyCashItems As New Int32
    Private _DailyCheckItems As New Int32
    Private _DailyMoneyOrderItems As New Int32
    Private _DailyOtherItems As New Int32
    ''' <summary>
    ''' Index of the next transaction FetchData should examine. It advances only for transactions
    ''' that are added to a day.
    ''' </summary>
    Dim iCurrentTrans As Int32
    ''' <summary>
    ''' Both dates are assigned from short date strings, so the time of day is dropped. Transactions
    ''' posted at different times on the same day therefore compare equal.
    ''' </summary>
    Dim _CurrentDate As Date
    Dim _PreviousDate As Date
    ''' <summary>
    ''' Counts formatted page footers. Because the footer is formatted after the header, the first
    ''' page header sees 0.
    ''' </summary>
    Dim _iPageNumber As Int64 = 0
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""

    Public Property Transactions() As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As libLockdown.TransactionList)
            _Transactions = value
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the generated document after the title.
            Document.Name = value
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Increments before building the text, so the first page reads "Page 1".
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Resets numbering so that running the report again starts at page 1.
        _iPageNumber = 0
        _Users.DBFind(libLockdown.UserList.DBFindEnum.AllUsers, 0)
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        iCurrentTrans = 0
        If _Transactions.Count > 0 Then
            ' Uses the first transaction's date as the starting day. With an empty list,
            ' _PreviousDate stays at its default.
            _Transaction = _Transactions(iCurrentTrans)
            _PreviousDate = _Transaction.DatePosted.ToShortDateString
        End If
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header. Later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim iTotalDailyItems As Int32

        iTotalDailyItems = _DailyCashItems + _DailyCheckItems + _DailyMoneyOrderItems + _DailyOtherItems
        ' After the last fetch, _Transaction is Nothing, so the labels keep their previous text.
        If _Transaction IsNot Nothing Then
            lblDailyTotalCash.Text = MoneyFormat(_DailyTotalAmount)
            lblDailyCashItems.Text = CStr(_DailyCashItems)
            lblDailyCheckItems.Text = CStr(_DailyCheckItems)
            lblDailyMoneyOrderItems.Text = CStr(_DailyMoneyOrderItems)
            lblDailyOtherItems.Text = CStr(_DailyOtherItems)
            lblDailyTotalItems.Text = CStr(iTotalDailyItems)
            lblDailyCash.Text = MoneyFormat(_DailyTotalCash)
            lblDailyChecks.Text = MoneyFormat(_DailyTotalChecks)
            lblDailyMoneyOrders.Text = MoneyFormat(_DailyTotalMoneyOrders)
            lblDailyOther.Text = MoneyFormat(_DailyTotalOther)
            ' Here _Transaction is the first transaction of the next day, the one that ended the
            ' fetch loop, so this advances the day. Example: dates D1, D1, D2. Fetch 1 sums
            ' indexes 0 and 1, stops at index 2, and this line sets the previous date to D2. Fetch
            ' 2 then sums index 2.
            _PreviousDate = _Transaction.DatePosted.ToShortDateString
        End If
    End Sub
    Private Sub InitializeDailyTotals()
        _DailyTotalAmount = 0
        _DailyTotalCash = 0
        _DailyTotalChecks = 0
        _DailyTotalMoneyOrders = 0
        _DailyTotalOther = 0
        _DailyCashItems = 0
        _DailyCheckItems = 0
        _DailyMoneyOrderItems = 0
        _DailyOtherItems = 0
    End Sub
    ''' <summary>
    ''' Each call yields one record, a full day. EOF is set to False only when at least one
    ''' non-Nothing transaction was examined.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Dim n As Integer
        Dim NumTrans As Integer

        NumTrans = _Transactions.Count - 1
        InitializeDailyTotals()
        eArgs.EOF = True
        For n = iCurrentTrans To NumTrans
            ' Nothing entries are skipped and do not affect EOF.
            If _Transactions(n) Is Nothing Then
                'do nothing
            Else
                eArgs.EOF = False
                _Transaction = _Transactions(n)
                _CurrentDate = _Transaction.DatePosted.ToShortDateString

                If _CurrentDate = _PreviousDate Then
                    UpdateDailyTotals()
                    iCurrentTrans += 1
                Else
                    ' Leaves iCurrentTrans pointing at this transaction, so the next fetch starts
                    ' with it.
                    Exit For
                End If
            End If
        Next
        ' Reaching here with EOF still True means no transaction remained. Clearing _Transaction
        ' stops Detail_Format from writing.
        If eArgs.EOF OrElse _Transactions.Count = 0 Then
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub
    Private Sub UpdateDailyTotals()
        Dim lAmount As Int64

        ' The report-level flag chooses which transaction amount is summed, and it is scaled by
        ' 100. Example: 12.50 becomes 1250.
        If _DisplayWriteAmount Then                     'Recharge account
            lAmount = _Transaction.DisplayWriteAmount * 100
        Else                                            'Draw down account
            lAmount = _Transaction.DisplayAdjustAmount * 100
        End If
        Select Case _Transaction.Type
            Case libLockdown.Transaction.TransactionType.Add
                ' Add types without a case of their own fall to Else and are counted as cash.
                Select Case _Transaction.AddType
                    Case libLockdown.Transaction.AddTypeEnum.Cash
                        _CashItems += 1
                        _DailyCashItems += 1
                        _TotalCash += lAmount
                        _DailyTotalCash += lAmount
                    Case libLockdown.Transaction.AddTypeEnum.Check, libLockdown.Transaction.AddTypeEnum.ElectronicChk
                        _CheckItems += 1
                        _DailyCheckItems += 1
                        _TotalChecks += lAmount
                        _DailyTotalChecks += lAmount
                    Case libLockdown.Transaction.AddTypeEnum.MoneyOrder
                        _MoneyOrderItems += 1
                        _DailyMoneyOrderItems += 1
                        _TotalMoneyOrders += lAmount
                        _DailyTotalMoneyOrders += lAmount
                    Case libLockdown.Transaction.AddTypeEnum.Other
                        _OtherItems += 1
                        _DailyOtherItems += 1
                        _TotalOther += lAmount
                        _DailyTotalOther += lAmount
                    Case Else
                        _CashItems += 1
                        _DailyCashItems += 1
                        _TotalCash += lAmount
                        _DailyTotalCash += lAmount
                End Select

            ' Returns lower the item count for their type, but the amount is still added as it
            ' stands. A return of any other type changes only the Other total, not a count.
            Case libLockdown.Transaction.TransactionType.Return
                Select Case _Transaction.AddType
                    Case libLockdown.Transaction.AddTypeEnum.ElectronicChk, libLockdown.Transaction.AddTypeEnum.Check
                        _CheckItems -= 1
                        _DailyCheckItems -= 1
                        _TotalChecks += lAmount
                        _DailyTotalChecks += lAmount
                    Case libLockdown.Transaction.AddTypeEnum.MoneyOrder
                        _MoneyOrderItems -= 1
                        _DailyMoneyOrderItems -= 1
                        _TotalMoneyOrders += lAmount
                        _DailyTotalMoneyOrders += lAmount
                    Case libLockdown.Transaction.AddTypeEnum.Cash
                        _CashItems -= 1
                        _DailyCashItems -= 1
                        _TotalCash += lAmount
                        _DailyTotalCash += lAmount
                    Case Else
                        _TotalOther += lAmount
                        _DailyTotalOther += lAmount
                End Select
            ' Both currency transfer directions add their amount to cash as it stands. Neither
            ' changes an item count.
            Case libLockdown.Transaction.TransactionType.CurrencyTransPositive
                _TotalCash += lAmount
                _DailyTotalCash += lAmount
            Case libLockdown.Transaction.TransactionType.CurrencyTransNegative
                _TotalCash += lAmount
                _DailyTotalCash += lAmount
            Case libLockdown.Transaction.TransactionType.CouponPayment
                ' A coupon payment from the gift-card entity, when the adjust amount is in use,
                ' counts as an Other item with its sign flipped. Example: 1250 becomes -1250, and
                ' that negated value also reaches the overall totals below.
                If _Transaction.PrimaryEntityID = libLockdown.Globals.GlobalSettings.UserOptions.GiftCardEntityID("") And DisplayWriteAmount = False Then
                    _OtherItems += 1
                    _DailyOtherItems += 1
                    lAmount = -lAmount
                    _TotalOther += lAmount
                    _DailyTotalOther += lAmount
                Else
                    _TotalOther += lAmount
                    _DailyTotalOther += lAmount
                End If
            Case Else
                _TotalOther += lAmount
                _DailyTotalOther += lAmount
        End Select
        ' Runs for each consumed transaction, so the label ends up with the day's last date, which
        ' is the shared day.
        lblDate.Text = _Transaction.DatePosted.ToShortDateString
        ' Every branch, including the negated coupon case, adds its final lAmount to the overall
        ' totals.
        _TotalAmount += lAmount
        _DailyTotalAmount += lAmount
    End Sub
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        Dim iTotalItems As Integer

        ' Returns have already subtracted from their category counts, so this total is the net
        ' number of items.
        iTotalItems = _CashItems + _CheckItems + _MoneyOrderItems + _OtherItems

        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblTotalCash.Text = MoneyFormat(_TotalCash)
        lblTotalChecks.Text = MoneyFormat(_TotalChecks)
        lblTotalMoneyOrders.Text = MoneyFormat(_TotalMoneyOrders)
        lblTotalOther.Text = MoneyFormat(_TotalOther)
        lblCashItems.Text = _CashItems
        lblCheckItems.Text = _CheckItems
        lblMoneyOrderItems.Text = _MoneyOrderItems
        lblOtherItems.Text = _OtherItems
        lblTotalItems.Text = iTotalItems
    End Sub
End Class
