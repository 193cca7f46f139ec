Imports libLockdown

Public Class rptCashDisbursementsPRITANIX

    Private _Transactions As TransactionList
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator

    Private _Entities As FinancialEntityList = New FinancialEntityList
    Private _Entity As FinancialEntity
    Private _EntityEnumerator As FinancialEntityList.EntityEnumerator

    Private _Users As UserList = New UserList
    Private _User As User

    Private _IncludeDailySubtotals As Boolean

    Private _DailyTotal As Long = 0
    Private _GrandTotal As Long = 0

    Private tempTransactions As New TransactionList
    Private _MoveEntityEnum As Boolean = True

    Private _TransHash As New Hashtable

    Property IncludeDailySubtotals As Boolean
        Get
            Return _IncludeDailySubtotals
        End Get
        Set(value As Boolean)
            _IncludeDailySubtotals = value
        End Set
    End Property

    Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
            ' The enumerator is taken when the list is assigned, so reassigning Transactions
            ' restarts iteration.
            _TransactionEnumerator = _Transactions.GetLockedEnumerator
        End Set
    End Property

    Private _iPageNumber As Long = 0

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Fields.Add("Date")

    End Sub

    Private _sTitle As String = "" 'This is the Title set by the user
    Private _sSubTitle As String = "" 'This is the subtitle set by the user.

    Public Property Title As String
        Set(value As String) 'The printed Report title 
            'sets the printed report title
            _sTitle = value
            'Sets the document name, i.e. saved file name and print dialog entry
            Me.Document.Name = value
        End Set
        Get
            'gets the printed report title
            Return _sTitle
        End Get
    End Property
    Public Property SubTitle As String
        Set(value As String) 'The custom user entered subtitle
            _sSubTitle = value
        End Set
        Get
            Return _sSubTitle
        End Get
    End Property


    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter increments in the footer, so page headers see 0 on the first page.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' txtPageCount prints the total page count right after "of ".
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & CStr(Date.Now)
    End Sub
    Private Sub CashDisb_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader) 'defined in the modReports
        FormatPageFooter(PageFooter) 'defined in the modReports
        FormatPageHeader(PageHeader) 'defined in the modReports
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' The report header already shows the title on page one, so the per-page title appears
        ' only from page two.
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
    Private Sub gpDailySubtotal_Header(sender As Object, e As EventArgs) Handles gpDailySubtotal.Format
        ' Only the day-start record has _Transaction set when the group header formats.
        If _Transaction IsNot Nothing Then
            lblgpDate.Text = _Transaction.DatePosted.ToShortDateString
            gpDailySubtotal.Visible = True
        Else
            gpDailySubtotal.Visible = False
        End If
    End Sub
    Private Sub gpDate_Footer(sender As Object, e As EventArgs) Handles gpDailySubtotalEnd.Format
        lblDailyTotal.Text = MoneyFormat(_DailyTotal)
        ' Reset after printing so the next day's group starts from zero.
        _DailyTotal = 0
        gpDailySubtotalEnd.Visible = True
    End Sub
    Private Sub CashDisb_ReportFooter(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblGrandTotal.Text = MoneyFormat(_GrandTotal)
        ReportFooter.Visible = True
    End Sub
    Private Sub CashDisb_Detail(sender As Object, e As EventArgs) Handles Detail.Format
        If _Transaction IsNot Nothing AndAlso _Entity IsNot Nothing Then
            lblAmount.Text = _Transaction.DisplayAdjustAmount(_Entity)
            lblBookingNumber.Text = _Entity.BookingID
            If _Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                lblResidentIDString.Text = _Entity.ResidentIDString
            Else
                lblResidentIDString.Text = ""
            End If
            lblComment.Text = _Transaction.CommentOrig
            lblDate.Text = _Transaction.DatePosted
            lblInmateName.Text = _Entity.Name
            lblTransType.Text = _Transaction.DisplayType
            lblUser.Text = _User.UserName

            ' Totals use the Long amount from AdjustAmount, not the formatted display text.
            _DailyTotal += _Transaction.AdjustAmount(_Entity)
            _GrandTotal += _Transaction.AdjustAmount(_Entity)

            ' Clearing both values hides the detail on the next day-start record and stops a row
            ' from being counted twice.
            _Entity = Nothing
            _Transaction = Nothing
            Detail.Visible = True
        Else
            Detail.Visible = False
        End If
    End Sub

    Private Sub CashDisb_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        'documentation: Active Reports caches and uses a buffer of records and only calls Fetch data when data is really needed. ie Sub-reports:
        'If there are no sub-reports, theFetch_Data Event is only triggered as needed ie. when a 'page' is printed.
        'If sub-reports exist the Events for the 'first report' (in order of calls) occur in the order;
        '   1. all the header onformat events, all the fetch data events and all the footer onformat  events - once for each record, do not wait for the print
        '   2. all the print events (on format events), ie printing detail lines etc..

        Dim iTransCount As Integer
        Dim iTransListRecInc As Integer

        ' Each day is emitted in two phases. While an entity enumerator is active, each fetch
        ' yields one row for the current entity. Otherwise the next block starts a new day.
        If _EntityEnumerator IsNot Nothing AndAlso (_MoveEntityEnum = False OrElse _EntityEnumerator.MoveNext()) Then

            iTransCount = 0
            _MoveEntityEnum = True

            _Entity = _EntityEnumerator.Current()
            For Each trans In _Transactions
                ' _TransHash holds every TransactionID already emitted, so an entity with several
                ' transactions gets each one on a separate row.
                If _TransHash.Contains(trans.TransactionID) = False Then
                    If trans.PrimaryEntityID = _Entity.EntityID Then
                        ' Only the first unused transaction of this entity is loaded. A second
                        ' match sets _MoveEntityEnum False, so the next fetch stays on the same
                        ' entity instead of advancing.
                        iTransCount += 1 'The order the code is in is very important based upon the above documentation.
                        If iTransCount = 1 Then
                            tempTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trans.TransactionID)
                            _Transaction = tempTransactions(0)
                            _TransHash.Add(_Transaction.TransactionID, _Transaction)
                        ElseIf iTransCount > 1 Then
                            _MoveEntityEnum = False
                        End If
                    End If
                End If
            Next
            _Users.DBFind(UserList.DBFindEnum.ByUserID, _Transaction.UserID)
            _User = _Users(0)
            eArgs.EOF = False

        ElseIf _TransactionEnumerator.MoveNext() Then

            iTransListRecInc = 0
            _Transaction = _TransactionEnumerator.Current

            ' Narrows _Transactions to the rest of this transaction's day. The upper bound is the
            ' day's last instant, formatted to milliseconds so late entries are kept.
            _Transactions.ActivateFilter("DatePosted >= #" & _Transaction.DatePosted.ToString("MM/dd/yyyy HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture) & "# AND DatePosted <= #" & MaxDayDate(_Transaction.DatePosted).ToString("MM/dd/yyyy HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture) & "#", "DatePosted ASC", DataViewRowState.CurrentRows)
            iTransListRecInc = _Transactions.Count
            ' Skips the enumerator past the day's remaining transactions. For example, 4 matching
            ' rows means 3 extra MoveNext calls, so the next day begins on the following fetch.
            ' This assumes the enumerator runs in DatePosted order.
            While iTransListRecInc - 1 > 0
                _TransactionEnumerator.MoveNext()
                iTransListRecInc = iTransListRecInc - 1
            End While

            _Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, _Transactions.BuildPrimaryEntityIDList())
            ' Rows within a day are ordered by entity last name.
            _Entities.ActivateFilter("", "LastName ASC", DataViewRowState.CurrentRows)
            _EntityEnumerator = _Entities.GetLockedEnumerator
            ' This day-start record prints no detail line because _Entity is Nothing. It only
            ' changes the "Date" field, which triggers the daily group header.
            _Entity = Nothing

            eArgs.EOF = False
            ' gpDailySubtotal breaks on this field. It changes only here, so every row fetched for
            ' the day shares one group.
            Fields("Date").Value = _Transaction.DatePosted.ToShortDateString

        End If

    End Sub

End Class
