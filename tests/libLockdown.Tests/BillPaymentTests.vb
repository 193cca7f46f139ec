''' <summary>
''' A resident's open bills paid from his balance through the program's own list calls against the
''' SQL Server stand-in.
''' </summary>
Public Class BillPaymentTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        OpenSite.Open(Fixture)
    End Sub

    <Fact>
    Public Sub PayingBillsEvenlyPaysTheAmountGivenAndNoMore()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("FND" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("PAY" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        For Each Amount As Long In {100, 1000, 1000}
            Resident.BillInternal(Nothing, Fund, Amount, "Restitution", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Next
        Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, 2000, "Paycheck", NoBillPayment:=True)

        ' $3.01 over the three open bills, oldest first: $1.00 each, then the last cent.
        Dim Bills As New TransactionList
        Bills.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, Resident.EntityID)
        Bills.ActivateFilter("", "TransactionID ASC", System.Data.DataViewRowState.CurrentRows)
        Dim Paid As Integer = 0
        Bills.PayAllBillsEvenly(Nothing, 301, Date.Now, Date.Now, Paid, CInt(OpenSite.Bank.BankAccountID))
        Assert.Equal(301, Paid)
        Assert.Equal(2000 - 301, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
    End Sub

End Class
