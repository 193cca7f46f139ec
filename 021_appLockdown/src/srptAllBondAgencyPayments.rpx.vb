' Subreport that prints one payment row per transaction in the assigned list. Setting
' BondTransactions builds the enumerator, so it must be set before the report fetches data.
' FetchData advances it and caches the current transaction and its primary entity, which
' Detail_Format then writes into the row's labels.
Imports libLockdown

Public Class srptAllBondAgencyPayments

    Private _BondTransactions As New TransactionList
    Private _BondTrans As Transaction
    Private _BondEnumerator As TransactionList.TransactionsEnumerator
    Private _BondEntities As FinancialEntityList = New FinancialEntityList
    Private _BondEntity As FinancialEntity

    Public Property BondTransactions() As TransactionList
        Get
            Return _BondTransactions
        End Get
        Set(ByVal Value As TransactionList)
            _BondTransactions = Value
            ' The enumerator comes from the newly assigned list, so assigning a different list
            ' restarts enumeration from that list.
            _BondEnumerator = CType(_BondTransactions.GetLockedEnumerator, TransactionList.TransactionsEnumerator)
            _BondTransactions.LoadDetailList()
        End Set
    End Property

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The section is hidden by default, so a format pass with no cached transaction shows no
        ' row.
        Detail.Visible = False
        If _BondTrans IsNot Nothing Then
            Detail.Visible = True
            lblReceipt.Text = _BondTrans.TransactionID
            lblCaseNumber.Text = _BondTrans.Detail.CaseNumber
            lblDatePaid.Text = _BondTrans.DateCleared
            lblName.Text = _BondEntity.DisplayName
            lblAmount.Text = MoneyFormat(_BondTrans.ClrAmount)
        End If
    End Sub

    Private Sub srptAllBondAgencyPayments_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _BondEnumerator.MoveNext Then
            eArgs.EOF = False
            _BondTrans = _BondEnumerator.Current
            _BondEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _BondTrans.PrimaryEntityID)
            ' The first entity matching PrimaryEntityID is cached here so Detail_Format can show
            ' its DisplayName.
            _BondEntity = _BondEntities.Item(0)
        Else
            eArgs.EOF = True
            ' Clearing the transaction makes any later Detail_Format pass keep the section hidden.
            _BondTrans = Nothing
        End If
    End Sub
End Class
