Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' A resident's money through the screens: made on the resident account screen, paid in through
''' Receive Money and billed through Billing, with the balance and transactions the screen shows; a bill over the
''' balance refused by the billing dialog, and a bill voided on the Fix Mistakes screen.
''' </summary>
<Collection("Program")>
Public Class ResidentBillingScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ResidentCreatedPaidInAndBilledOnTheScreensShowsTheRightBalance()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("FND" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim ID As String = "7" & New Random().Next(1000000, 9999999).ToString
        Dim Window As New ScreenEntries
        Try
            Dim Screen As ucInmate = OpenResidentScreen(Window)

            ' A new ID entered in the find box is not found, so the screen adds a resident with it;
            ' the new resident brings $10.00 intake money and is saved with the Save button.
            Dim Find As ucAccountFind = MainWindowTests.Find(Of ucAccountFind)(Screen, "UcAccountFind1")
            Find.Text = ID
            Window.Watch(Sub() Find.FindResident(ID, True, True))
            MainWindowTests.Find(Of Control)(Screen, "txtFirstName").Text = "Jane"
            MainWindowTests.Find(Of Control)(Screen, "txtLastName").Text = "Doe" & ID
            MainWindowTests.Find(Of ucIntegerEdit)(Screen, "nmIntakeAmount").Value = 1000
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdSave").PerformClick())
            Dim Resident As FinancialEntity = Screen.Inmate
            Assert.True(Resident.EntityID > 0, "the resident was not saved")
            Assert.Equal(ID, Resident.ResidentIDString)
            ' The Transactions tab stays open while money is received and billed.
            Dim Tabs As UltraTabControl = MainWindowTests.Find(Of UltraTabControl)(Screen, "UltraTabControl1")
            Tabs.SelectedTab = Tabs.Tabs("Transactions")

            ' $25.00 received through Receive Money, as the resident screen test does.
            Window.OnDialog = SaveDialog(Of frmAdd)(Sub(f)
                                                       Dim Entry As ucAdd = MainWindowTests.Find(Of ucAdd)(f, "UcAdd1")
                                                       Entry.Amount = 2500
                                                       Entry.Comment = "Family deposit"
                                                   End Sub)
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Receive Money"))

            ' $15.00 billed to the fund through Billing.
            Window.OnDialog = SaveDialog(Of frmInmateBill)(Sub(f) FillBill(f, Fund, 1500, "Haircut"))
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Billing"))

            Assert.Equal(2000, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
            Assert.Matches("^Balance: \D?20\.00$", MainWindowTests.Find(Of Control)(Screen, "lblBalance").Text)
            ' Its transaction list shows the intake, the receipt and the bill.
            Dim List As UltraGrid = MainWindowTests.Find(Of UltraGrid)(MainWindowTests.Find(Of ucTransactionList)(Screen, "UcTransactionList1"), "gridTransactions")
            Assert.Equal({1000L, 1500L, 2500L}, Enumerable.Range(0, List.Rows.Count).Select(Function(i) CLng(List.Rows(i).Cells("WriteAmount").Value)).OrderBy(Function(a) a))
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ABillOverTheBalanceIsRefusedAndAVoidedBillIsGivenBack()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("FND" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Fund.CashOnlySales = True
        Fund.DBUpdate()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("BIL" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim BillID As Long = Resident.BillInternal(Nothing, Fund, 400, "Commissary", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Dim Window As New ScreenEntries
        Try
            Dim Screen As ucInmate = OpenResidentScreen(Window)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})

            ' $50.00 to a cash-only fund is over the $6.00 balance: the dialog says so and bills nothing.
            Dim Messages As New List(Of String)
            Window.OnDialog = SaveDialog(Of frmInmateBill)(Sub(f) FillBill(f, Fund, 5000, "Radio"), Messages)
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Billing"))
            Assert.Contains("There are insufficient funds in the account for this cash-only transaction.", Messages)
            Assert.Equal(600, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))

            ' The $4.00 bill chosen on Fix Mistakes and voided gives the resident the money back.
            Window.MainForm.DisplayStack.CloseScreen()
            ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "Fix Mistakes")
            Dim List As ucVoidTransaction = DirectCast(Window.TopScreen(), ucVoidTransaction)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(List, "gridTransactions")
            Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("TransactionID").Value) = BillID).Selected = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(List, "cmdFix").PerformClick())
            Dim Fix As ucFixTransaction = DirectCast(Window.TopScreen(), ucFixTransaction)
            MainWindowTests.Find(Of Control)(Fix, "txtComment").Text = "Wrong resident"
            Window.OnDialog = Function(f As Form) AnswerYes(f, Messages)
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Fix, "cmdVoid").PerformClick())
            Assert.Contains("Void 1 transaction(s)?", Messages)
            Assert.Equal(1000, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>The resident account screen opened from the main window's explorer bar.</summary>
    Friend Shared Function OpenResidentScreen(ByVal Window As ScreenEntries) As ucInmate
        ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "EditInmate")
        Dim Screen As ucInmate = TryCast(Window.TopScreen(), ucInmate)
        Assert.True(Screen IsNot Nothing, Window.WhyNot("ucInmate"))
        Return Screen
    End Function

    ''' <summary>The pay-to fund as its find box hands it on, with the amount and comment.</summary>
    Private Shared Sub FillBill(ByVal f As frmInmateBill, ByVal Fund As FinancialEntity, ByVal Amount As Long, ByVal Comment As String)
        Dim Bill As ucBill = MainWindowTests.Find(Of ucBill)(f, "UcBill1")
        GetType(ucBill).GetMethod("ucPayAccount_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Bill, {Fund, True})
        f.Amount = Amount
        f.Comment = Comment
    End Sub

    ''' <summary>
    ''' Dialog work that fills a dialog of type T once and presses its Save button; message boxes
    ''' are noted and answered, and the dialog still open after 3 s is closed.
    ''' </summary>
    Friend Shared Function SaveDialog(Of T As Form)(ByVal Fill As Action(Of T), Optional ByVal Messages As List(Of String) = Nothing) As Func(Of Form, Boolean)
        Dim Saved As Boolean = False
        Dim Waited As Integer = 0
        Return Function(f As Form)
                   If TypeOf f Is T AndAlso Not Saved Then
                       Saved = True
                       Fill(DirectCast(f, T))
                       Dim Save As Button = MainWindowTests.Find(Of Button)(f, "cmdSave")
                       f.BeginInvoke(New Action(AddressOf Save.PerformClick))
                       Return True
                   End If
                   If Messages IsNot Nothing AndAlso Not TypeOf f Is T Then Messages.Add(MessageText(f))
                   Waited += 1
                   Return TypeOf f Is T AndAlso Waited < 20
               End Function
    End Function

    ''' <summary>Notes a message box and presses its Yes button.</summary>
    Friend Shared Function AnswerYes(ByVal f As Form, ByVal Messages As List(Of String)) As Boolean
        If f.GetType.Name <> "MessageBoxForm" Then Return False
        Messages.Add(MessageText(f))
        Dim Yes As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
        If Yes Is Nothing Then Return False
        Yes.PerformClick()
        Return True
    End Function

    Private Shared Function MessageText(ByVal f As Form) As String
        Dim t As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(t Is Nothing, f.Text, CStr(t.GetValue(f)))
    End Function

End Class
