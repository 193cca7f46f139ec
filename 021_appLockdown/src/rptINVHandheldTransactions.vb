' Prints handheld sales as one detail line per receipt, grouped by handheld, with a subtotal for
' each handheld and a grand total at the end. The report pulls its data by hand. Setting
' Transactions opens an enumerator and reads the first row, FetchData marks each new record or the
' end of data, and the Detail handler consumes every row of the current receipt. Detail leaves the
' enumerator on the first row of the next receipt. _Transaction is the shared cursor; Detail sets
' it to Nothing when the rows run out, and the next FetchData then ends the report. Summary hides
' the detail lines and shows the first and last sale times instead.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic

Imports GrapeCity.ActiveReports
Imports libLockdown

Partial Public Class rptINVHandheldTransactions
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Data Memebers"

    Dim _sTitle As String
    Dim _sSubTitle As String
    ''' <summary>
    ''' Counts pages formatted so far; the page footer increments it, so the page header sees 0 on
    ''' the first page.
    ''' </summary>
    Dim _iPageNumber As Object = 0
    Public Property Summary As Boolean = False
    Dim _Transaction As HandheldTransaction
    Dim _Transactions As New HandheldTransactionList
    ''' <summary>
    ''' Shared by the Detail and FetchData handlers; both read Current, but only Detail advances it.
    ''' </summary>
    Private _TransactionEnumerator As HandheldTransactionList.HandheldTransactionsEnumerator
    Private _InventoryDetails As New InventoryDetailList
    Private _InventoryDetail As InventoryDetail
    Private _Users As New UserList
    Dim _TotalAmt As Decimal
    Dim _TotalHandheld As Decimal
    ''' <summary>
    ''' Handheld code of the group now printing, which FetchData compares against to detect a break.
    ''' </summary>
    Dim _LastHandheldCode As Integer
    ''' <summary>
    ''' Last row consumed by Detail, which GroupFooter2 reads in summary mode for the closing sale
    ''' time.
    ''' </summary>
    Dim _LastTransaction As HandheldTransaction

    Dim _Entities As New FinancialEntityList
    Dim _Entity As FinancialEntity


#End Region

#Region "Properties"

    Property Transactions() As HandheldTransactionList
        Get
            Return _Transactions
        End Get
        Set(Transactions As HandheldTransactionList)
            _Transactions = Transactions
            ' Transactions must be set before the report runs, because only this setter creates
            ' the enumerator and reads the first row; on an empty list _Transaction stays Nothing
            ' and FetchData ends at once.
            _TransactionEnumerator = _Transactions.GetLockedEnumerator
            If _TransactionEnumerator.MoveNext Then
                _Transaction = _TransactionEnumerator.Current
                _LastHandheldCode = _Transaction.HandheldCode
            End If
            _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

            ' Only resident entities are loaded; Detail looks up each transaction's EntityID in
            ' this list.
            _Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        End Set
    End Property

    Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal sTitle As String)
            _sTitle = sTitle
        End Set
    End Property

    Property Subtitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal sSubTitle As String)
            _sSubTitle = sSubTitle
        End Set
    End Property
#End Region

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Unbound field that FetchData sets when the handheld code changes.
        Me.Fields.Add("Handheld")

    End Sub


#Region "Report Events"

#Region "Report Header Events"
    Private Sub rptHandheldTransactions_ReportHeader(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        lblSubTitle.Text = _sSubTitle
    End Sub
#End Region

#Region "Page Header Events"
    Private Sub rptHandheldTransactions_PageHeader(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' Hides the header on the first page, where the report header shows the title.
        If _iPageNumber < 1 Then
            PageHeader.Visible = False
        Else
            PageHeader.Visible = True
        End If
    End Sub
#End Region

#Region "Group Header Events"
    Private Sub rptHandheldTransactions_GroupHeader1(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        lblHandheldID.Text = "Handheld " & _Transaction.HandheldCode
    End Sub
    Private Sub rptHandheldTransactions_GroupHeader2(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format
        If Summary Then
            lblFirstDateTime.Text = _Transaction.DateSold
            GroupHeader2.Visible = True
        Else
            GroupHeader2.Visible = False
        End If
    End Sub

    Private Sub rptHandheldTransactions_GroupHeader3(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader3.Format
        If Summary Then
            GroupHeader3.Visible = False
        Else

            GroupHeader3.Visible = True
        End If
    End Sub
#End Region

#Region "Group Footer Events"
    Private Sub rptHandheldTransactions_GroupFooter1(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' Convert.ToInt64 rounds the handheld subtotal to a whole number before formatting; the
        ' reset that follows starts the next handheld at zero.
        lblTotalHandheld.Text = MoneyFormat(Convert.ToInt64(_TotalHandheld))

        _TotalHandheld = 0
    End Sub

    Private Sub rptHandheldTransactions_GroupFooter2(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter2.Format
        If Summary Then
            ' Cleared after use; Detail sets it again for every row it consumes.
            lblLastDateTime.Text = _LastTransaction.DateSold
            _LastTransaction = Nothing
            GroupFooter2.Visible = True
        Else
            GroupFooter2.Visible = False
        End If
    End Sub
#End Region

#Region "Detail Events"
    Private Sub rptHandheldTransactions_DetailFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim TotalLine As Object = 0

        If _Transaction IsNot Nothing Then
            lblUser.Text = If(_Users.Find(_Transaction.UserID)?.DisplayName, "")
            ' Rows sharing this receipt number are summed into one line; the loop stops at the
            ' first row with a different number.
            Dim ReceiptNumber As Integer = _Transaction.ReceiptNumber
            lblLineDate.Text = _Transaction.DateSold
            _Entity = _Entities.Find(_Transaction.EntityID)
            lblInmateID.Text = _Entity.ResidentIDString
            'Get each of the detail items on the order

            Do While _Transaction.ReceiptNumber = ReceiptNumber
                _LastTransaction = _Transaction
                ' Each row adds qty × price plus tax of qty × price × TaxRate / 100000. For
                ' example, qty 2, price 500 and TaxRate 5000 give 1000 + 2 × 5 × 0.05 × 100 =
                ' 1050.
                TotalLine += _Transaction.QtyPaidFor * _Transaction.ResidentPrice + _Transaction.QtyPaidFor * (_Transaction.ResidentPrice / 100) * (_Transaction.TaxRate / 100000) * 100

                If _TransactionEnumerator.MoveNext Then
                    _Transaction = _TransactionEnumerator.Current
                Else
                    ' Setting -1 ends the loop once the enumerator is exhausted, and also tells
                    ' the check below that no rows remain.
                    ReceiptNumber = -1
                End If
            Loop
            TotalLine = MoneyRounding(TotalLine)
            lblLineTotal.Text = MoneyFormat(TotalLine)
            ' Adds the rounded receipt total to the running handheld subtotal, which GroupFooter1
            ' prints and clears.
            _TotalHandheld += TotalLine

            If Summary Then
                Detail.Visible = False
            Else
                Detail.Visible = True
            End If

            If ReceiptNumber = -1 Then
                ' Nothing here makes the next FetchData report the end of data.
                _Transaction = Nothing
            End If
        End If
    End Sub
#End Region

#Region "Report Footer Events"
    Private Sub rptHandheldTransactions_ReportFooter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotal.Text = MoneyFormat(Convert.ToInt64(_TotalAmt))
    End Sub
#End Region

#Region "Page Footer Events"
    Private Sub rptHandheldTransactions_PageFooter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
#End Region

#End Region

#Region "Detail Events"

    Private Sub rptHandheldTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' At the end, the final handheld's subtotal is added to the grand total, since no later
        ' handheld change will add it.
        If _Transaction Is Nothing Then
            _TotalAmt += _TotalHandheld
            eArgs.EOF = True
        Else

            eArgs.EOF = False

            ' Detail has already advanced the enumerator, so Current is the first row of the next
            ' receipt.
            _Transaction = _TransactionEnumerator.Current
            'PIMS-303: Make sure that this stuff accumulates on the breaks
            If _Transaction.HandheldCode <> _LastHandheldCode Then
                ' The amount added here is whatever has built up since GroupFooter1 last cleared
                ' the subtotal.
                _TotalAmt += _TotalHandheld
                _LastHandheldCode = _Transaction.HandheldCode
                Me.Fields("Handheld").Value = _LastHandheldCode
            End If
        End If
    End Sub

#End Region

#Region "Private Functions"

    Private Sub rptINVHandheldTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

#End Region

End Class
