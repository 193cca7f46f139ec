' Builds a section report of partner ACH transactions grouped under a payee label, showing each
' row's amount, a subtotal per group and a grand total. Setting Transactions must happen before
' the report runs: it stamps each transaction's PayableTo label, sorts and loads the list, and
' captures the enumerator that FetchData walks. FetchData hands each transaction to the detail
' handler through _Transaction and to the group header through the PayableTo field. The detail
' handler adds signed amounts to _GroupTotal and _GrandTotal; the group footer prints and clears
' the first, and the report footer prints the second.
Imports libLockdown
Public Class rptPartnerACHDetails
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Counts page footers formatted so far, so a page header still sees 0 on the first page
    ''' because its footer has not yet run.
    ''' </summary>
    Dim _iPageNumber As Integer = 0
    Dim _sSubTitle As String = ""
    Dim _sTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set
            _sTitle = Value
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set
            _sSubTitle = Value
        End Set
    End Property


    Dim _Transaction As Transaction
    Dim _Transactions As TransactionList
    Dim _TransactionsEnumerator As TransactionList.TransactionsEnumerator

    ''' <summary>
    ''' Signed running sums: rows whose amount is negated subtract from both totals.
    ''' </summary>
    Dim _GrandTotal As Long = 0
    Dim _GroupTotal As Long = 0
    Dim _PartnerACHTransaction As Transaction = Nothing
    Public Property PartnerACHTransaction() As Transaction
        Get
            PartnerACHTransaction = _PartnerACHTransaction
        End Get
        Set(ByVal Value As Transaction)
            _PartnerACHTransaction = Value
        End Set
    End Property

    Public Property Transactions() As TransactionList
        Get
            Transactions = _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' Transaction types that GetGroupType does not map receive an empty label, so they
            ' form one unlabeled group.
            For Each oTransaction In _Transactions
                oTransaction.PayableTo = GetGroupType(oTransaction)
            Next

            _Transactions.ActivateFilter(, "CheckPayableTo ASC")
            _Transactions.LoadDetailList()
            ' The enumerator is taken after the filter and detail load, so FetchData sees the
            ' sorted list; without this setter the enumerator stays Nothing and FetchData fails on
            ' MoveNext.
            _TransactionsEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub PartnerACH_DetailFormat(sender As Object, e As EventArgs) Handles Detail.Format
        Detail.Visible = True
        ' _Transaction stays Nothing until FetchData yields its first row.
        If _Transaction IsNot Nothing Then
            Dim oFinancialEntities As New FinancialEntityList
            lblDate.Text = _Transaction.DatePosted.ToString("MM/dd/yyyy")
            lblTransactionID.Text = _Transaction.TransactionID
            ' For commission transfers the named entity is the fund of a Purchase among the
            ' parent's child transactions; the last Purchase found wins, and if none exists
            ' lFundID stays 0 and the lookup is made with 0.
            If _Transaction.BillType = Transaction.BillTypeEnum.CommissionTransfer OrElse _Transaction.BillType = Transaction.BillTypeEnum.ACHCommissionTransfer Then
                Dim oTransactions As New TransactionList
                oTransactions.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _Transaction.ParentTransactionID)
                Dim lFundID As Long
                If oTransactions.Count > 0 Then
                    For Each oTransaction As Transaction In oTransactions
                        If oTransaction.BillType = Transaction.BillTypeEnum.Purchase Then
                            lFundID = oTransaction.PrimaryEntityID
                        End If
                    Next
                    oFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, lFundID)
                End If
            ElseIf _Transaction.BillType = Transaction.BillTypeEnum.GoldPass AndAlso _Transaction.PrimaryEntityID = Globals.GlobalSettings.UserOptions.TimedProductFundID Then
                oFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)
            Else
                oFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
            End If
            If oFinancialEntities.Count > 0 Then
                Dim oFinancialEntity As FinancialEntity = oFinancialEntities(0)

                lblID.Text = oFinancialEntity.ResidentIDString
                lblName.Text = oFinancialEntity.Name
            End If
            ' Deposits, ACH commission transfers and timed product fund rows are shown negated: a
            ' ClrAmount of 2500 prints as MoneyFormat(-2500) and lowers both totals by 2500.
            If _Transaction.Type = libLockdown.Transaction.TransactionType.Deposit OrElse _Transaction.BillType = Transaction.BillTypeEnum.ACHCommissionTransfer OrElse _Transaction.PrimaryEntityID = Globals.GlobalSettings.UserOptions.TimedProductFundID Then
                lblAmount.Text = MoneyFormat(_Transaction.ClrAmount * -1)
                _GrandTotal -= _Transaction.ClrAmount
                _GroupTotal -= _Transaction.ClrAmount
            Else
                ' Voided rows report WriteAmount rather than ClrAmount.
                If _Transaction.IsVoided Then
                    lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
                    _GrandTotal += _Transaction.WriteAmount
                    _GroupTotal += _Transaction.WriteAmount
                Else
                    lblAmount.Text = MoneyFormat(_Transaction.ClrAmount)
                    _GrandTotal += _Transaction.ClrAmount
                    _GroupTotal += _Transaction.ClrAmount
                End If
            End If
            ' Detail.Visible was set True above, so the shade flips on every printed row,
            ' alternating grey and white.
            If Detail.Visible Then
                If _Shade Then
                    Detail.BackColor = Color.Gainsboro
                Else
                    Detail.BackColor = Color.White
                End If
                _Shade = Not _Shade
            End If
        End If
    End Sub

    Private Sub PartnerACH_FetchData(sender As Object, e As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _TransactionsEnumerator.MoveNext Then
            _Transaction = _TransactionsEnumerator.Current
            ' Returning EOF False tells the engine another row exists; setting it True ends the
            ' data and leads to the report footer.
            e.EOF = False
            ' The field carries the row's label to the group header, which prints it.
            Fields("PayableTo").Value = _Transaction.PayableTo
        Else
            e.EOF = True
        End If

    End Sub

    Private Sub PartnerACH_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Restarting the count lets the report be run again with page numbering from 1.
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalFTR.Text = MoneyFormat(_GrandTotal)
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Incremented before the text is built, so the first footer reads "Page 1 of ".
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Now & vbCrLf & "Printed By " & Globals.GlobalSettings.CurrentUser.UserName

    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header; later pages show it only when the
        ' ShowReportHeaderFooter option is on.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label instead of printing a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Maps a bill type to the group label stored in PayableTo; any other bill type returns an
    ''' empty string.
    ''' </summary>
    Private Function GetGroupType(ACHTransaction As Transaction) As String
        Dim sTransaction As String = String.Empty
        Select Case ACHTransaction.BillType
            Case Transaction.BillTypeEnum.BookingFeeAdvanceNotice
                sTransaction = "Booking Fee"
            Case Transaction.BillTypeEnum.PhoneProductFee
                sTransaction = "ATM Fee"
            Case Transaction.BillTypeEnum.CommissionTransfer, Transaction.BillTypeEnum.ACHCommissionTransfer
                sTransaction = "Commission Transfer"
            Case Transaction.BillTypeEnum.DebitCardFee
                sTransaction = "Other Banking Fee"
            Case Transaction.BillTypeEnum.GoldPass
                sTransaction = "Gold Pass Fee"
        End Select
        Return sTransaction
    End Function

    ''' <summary>
    ''' Alternating-row flag read and flipped by the detail handler.
    ''' </summary>
    Private _Shade As Boolean = False
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        lblSecEntity.Text = Fields("PayableTo").Value
        ' Cleared per group so each group's first row is painted white.
        _Shade = False
    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        lblGroupAmount.Text = MoneyFormat(_GroupTotal)
        ' Only the group total is cleared, so the next group starts from zero while the grand
        ' total keeps accumulating.
        _GroupTotal = 0
    End Sub

    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents lblSecEntity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblTotalDesc As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGroupAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line

    Private Sub rptPartnerACHDetails_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' The PayableTo field is added before any data is fetched so that FetchData can assign its
        ' value for each row.
        Me.Fields.Add("PayableTo")
    End Sub
End Class
