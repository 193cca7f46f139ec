''' <summary>
''' Banking through the program's own entity calls against the SQL Server stand-in: a check
''' written from a resident's account and voided again, the checks refused, and a cash deposit
''' into a fund taken to the bank.
''' </summary>
Public Class BankingTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    ''' <summary>
    ''' Runs before every test, since xUnit makes a new instance for each.
    ''' </summary>
    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        OpenSite.Open(Fixture)
    End Sub

    <Fact>
    Public Sub ACheckWrittenAndVoidedMovesTheBankBalanceAndBack()
        ' A six-character piece of a new GUID keeps the name apart from residents of earlier tests
        ' and runs; 5000 is $50.00.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("CHK" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 5000)
        Dim Before As Long = OpenSite.BankBalance()

        ' Check 1001 for 2000 from the site bank account; the call returns the check's transaction
        ' ID.
        Dim CheckID As Long = Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "JOHN SMITH", 1001, 2000, "Release check", False, True, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)
        Assert.Equal(Before - 2000, OpenSite.BankBalance())
        ' 5000 - 2000 = 3000 left to the resident.
        Assert.Equal(3000, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))

        Dim Checks As New TransactionList
        Checks.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CheckID)
        ' Voiding puts both the bank and the resident back where they were.
        Checks.Item(0).Void(Nothing, "Lost in the mail")
        Assert.Equal(Before, OpenSite.BankBalance())
        Assert.Equal(5000, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
    End Sub

    <Fact>
    Public Sub ASANDPositivePayFileVoidsACheckUnderTheNumberOfThatCheck()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("PPV" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 5000)
        Dim Checks As New TransactionList
        Checks.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "JOHN SMITH", 3001, 2000, "", False, True, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False))
        ' Void returns the ID of the voiding transaction; DBFind with False keeps the check
        ' already in the list, so both go to the export.
        Checks.DBFind(False, TransactionList.DBFindEnum.TransactionByID, Checks.Item(0).Void(Nothing, "Lost in the mail"))

        Dim PositivePay As New PositivePaySAND With {.Checks = Checks}
        PositivePay.Export()
        ' Field 0 of each line is the check number and field 3 a code; sorting makes the order of
        ' the lines irrelevant.
        Assert.Equal({"3001,I", "3001,V"}, File.ReadAllLines(PositivePay.FileName).Select(Function(l) l.Split(","c)(0) & "," & l.Split(","c)(3)).OrderBy(Function(l) l))
    End Sub

    <Fact>
    Public Sub ACheckOverTheBalanceOrUnderAWrittenNumberIsRefusedAndMovesNothing()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("NSF" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 1000)
        Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "JOHN SMITH", 2001, 400, "", False, True, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)
        ' Taken after the first check, so the two refused checks must leave it as it is.
        Dim Before As Long = OpenSite.BankBalance()

        ' 700 is more than the 600 left.
        Assert.Throws(Of NSFException)(Function() Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "JOHN SMITH", 2002, 700, "", False, True, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False))
        ' 100 fits the balance, but number 2001 was used by the first check.
        Dim Duplicate As Exception = Assert.ThrowsAny(Of Exception)(Function() Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "JOHN SMITH", 2001, 100, "", False, True, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False))
        Assert.Contains("already been written", Duplicate.Message)

        Assert.Equal(Before, OpenSite.BankBalance())
        ' 1000 - 400 = 600: only the first check moved money.
        Assert.Equal(600, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
    End Sub

    <Fact>
    Public Sub ACashDepositPostsToItsFundAndReachesTheBankWhenTheDrawerIsCountedAndDeposited()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("FND" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        ' A second fund checks that the receipt lands only on the first.
        Dim Other As FinancialEntity = OpenSite.OpenEntity("FND" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Before As Long = OpenSite.BankBalance()

        Dim ReceiptID As Long = Fund.CashReceipt(Globals.GlobalSettings.Database, Nothing, 2500, "Commissary deposit")
        Assert.Equal(2500, Fund.GetTotalBalance(OpenSite.Bank.BankAccountID))
        Assert.Equal(0, Other.GetTotalBalance(OpenSite.Bank.BankAccountID))
        ' A cash receipt alone does not reach the bank balance.
        Assert.Equal(Before, OpenSite.BankBalance())

        ' The drawer is counted, and the count taken to the bank.
        Dim InDrawer As New TransactionList
        InDrawer.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ReceiptID)
        ' Closes the drawer with the receipt and its total; returns the ID of the count.
        Dim CountID As Long = Globals.GlobalSettings.CashDrawer.CloseDrawer(InDrawer, InDrawer.TotalCashDrawerAmount, "", Now, Now, "")
        Dim Counts As New TransactionList
        Counts.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CountID)
        Counts.BankDeposit("Deposit", Now, Now, "")
        Assert.Equal(Before + 2500, OpenSite.BankBalance())
        ' The deposit moves cash to the bank and leaves the fund's balance at 2500.
        Assert.Equal(2500, Fund.GetTotalBalance(OpenSite.Bank.BankAccountID))
    End Sub

    <Fact>
    Public Sub AnInterestDistributionRefusedWhileAnotherHoldsTheAccountCacheLeavesThatCache()
        ' Another distribution (or a debt transfer) is running on its account cache.
        Dim Running As New AccountList
        Globals.GlobalSettings.AccountCache = Running
        Try
            Assert.Throws(Of ApplicationException)(Function() OpenSite.Bank.InterestDistribution(100, "", "Interest Distribution", ""))
            ' The refused call must not replace or clear the cache the other run holds.
            Assert.Same(Running, Globals.GlobalSettings.AccountCache)
        Finally
            ' Cleared in Finally so that later distributions are not refused too.
            Globals.GlobalSettings.AccountCache = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub AnInactiveOnlyLastNameLikeSearchFindsAClosedResidentByTheStartOfTheName()
        ' Nine characters: "INL" and six from a GUID.
        Dim Name As String = "INL" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 0)
        Resident.IsActive = False
        Resident.DBUpdate()

        Dim Found As New FinancialEntityList
        ' The first eight characters leave out the last one, so only a match on the start of the
        ' name finds the resident.
        Found.DBFind(True, FinancialEntityList.DBFindEnum.LastNameInactiveOnlyLike, Name.Substring(0, 8))
        Assert.Equal(Resident.EntityID, Assert.Single(Found.Cast(Of FinancialEntity)).EntityID)
    End Sub

End Class
