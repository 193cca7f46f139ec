' Lists one resident's transactions as detail rows, pulling them on demand. Assigning Transactions
' captures an enumerator, FetchData advances it into _Transaction, and Detail_Format fills the
' labels from that transaction and Resident, so both properties must be set before the report
' runs.
Imports libLockdown
Public Class srptResidentsBookingIDTrans
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Property Resident As FinancialEntity
    Public Property Transactions As TransactionList
        Set(value As TransactionList)
            _Transactions = value
            ' Reassigning the list replaces the enumerator, so fetching restarts at the new list's
            ' first item.
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
        Get
            Return _Transactions
        End Get
    End Property
    Private _Transactions As TransactionList
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Transaction As Transaction
    Public Sub New()
        Me.InitializeComponent()
    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Hidden by default so that a pass with no current transaction prints nothing.
        Detail.Visible = False
        If _Transaction IsNot Nothing Then
            Detail.Visible = True

            lblBookingID.Text = _Resident.BookingID
            If Not _Resident.IsActive Then
                lblClosed.Visible = True
            Else
                lblClosed.Visible = False
            End If

            lblName.Text = _Resident.DisplayName
            ' A transaction whose ParentTransactionID is, say, 42 shows 42 rather than its own ID.
            If _Transaction.ParentTransactionID > 0 Then
                lblTransID.Text = _Transaction.ParentTransactionID
            Else
                lblTransID.Text = _Transaction.TransactionID
            End If
            lblTransDate.Text = _Transaction.DatePosted.ToShortDateString
            lblAmount.Text = MoneyFormat(_Transaction.ClrAmount)
            lblType.Text = _Transaction.DisplayType(_Resident)
        End If

    End Sub
    Private Sub srptResidentsBookingIDTrans_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' An empty list reports EOF on the first call, so no detail rows print.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub
End Class
