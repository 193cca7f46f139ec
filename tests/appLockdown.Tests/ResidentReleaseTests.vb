' Checks releasing a resident with a check payout in two ways. The first goes through the resident
' account screen and its release dialog. The second calls ReleaseResidentOrig directly with a
' check number already used. The screen test answers the release question Yes and saves
' frmResRelease with the first disbursement option and printing off, then reads back the check and
' the closed account. The direct call must throw and leave Transaction._ReleaseInProgress False.
Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' A resident released from the resident account screen (Release, Yes) through the release
''' dialog: the balance is paid out by check and the account is closed.
''' </summary>
<Collection("Program")>
Public Class ResidentReleaseTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub AResidentReleasedByCheckIsPaidOutAndInactive()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("REL" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 1200)
        Dim Window As New ScreenEntries
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})

            Dim Messages As New List(Of String)
            ' Paid out by check, not printed.
            Dim Release As Func(Of Form, Boolean) = ResidentBillingScreenTests.SaveDialog(Of frmResRelease)(
                Sub(f)
                    MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraOptionSet)(f, "optDisburse").CheckedIndex = 0
                    MainWindowTests.Find(Of ucCheck)(f, "UcCheck1").PrintCheck = False
                End Sub, Messages)
            ' AnswerYes is tried first; any dialog it does not take goes to the release dialog
            ' handler.
            Window.OnDialog = Function(f As Form) ResidentBillingScreenTests.AnswerYes(f, Messages) OrElse Release(f)
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Release"))
            Assert.Contains("Release resident " & Resident.DisplayName & "?", Messages)

            Dim Check As New TransactionList
            Check.DBFind(True, TransactionList.DBFindEnum.ByEntityID_Primary, Resident.EntityID)
            Check.ActivateFilter("TransactionType = " & CInt(Transaction.TransactionType.Check), "", DataViewRowState.CurrentRows)
            ' There must be exactly one check, written for the whole 1200-cent balance.
            Assert.Equal(1200, Check.Cast(Of Transaction).Single().WriteAmount)
            Dim Found As New FinancialEntityList
            Found.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
            Assert.False(Found.Item(0).IsActive)
            Assert.Equal(0, Found.Item(0).GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AReleaseRefusedForACheckNumberAlreadyWrittenLeavesNoReleaseRunning()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("RLF" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 1200)
        ' A check numbered 8801 is written first, so the release's check with the same number is
        ' refused.
        Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "JOHN SMITH", 8801, 200, "", False, True, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)

        ' Called directly, the refusal reaches the test as an exception whose message is checked.
        Dim Refused As Exception = Assert.ThrowsAny(Of Exception)(Function() Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.CheckDisburse, "JOHN SMITH", "", 8801, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", False, False, True))
        Assert.Contains("already been written", Refused.Message)
        ' Transactions on closed residents are refused again once the failed release is over.
        Assert.False(Transaction._ReleaseInProgress)
    End Sub

End Class
