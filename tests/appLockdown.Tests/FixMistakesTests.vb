Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Fix Mistakes with a type unticked in its view menu: the list shows only the ticked types, and
''' the row chosen and fixed is the transaction that gets voided.
''' </summary>
<Collection("Program")>
Public Class FixMistakesTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub FixingTheSelectedRowWithOpeningsUntickedVoidsThatRowsTransaction()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("FND" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("FIX" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim BillID As Long = Resident.BillInternal(Nothing, Fund, 300, "Commissary", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        ' A later bill: its row is the list's first, the one the grid makes current.
        Dim LaterID As Long = Resident.BillInternal(Nothing, Fund, 200, "Haircut", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        ' An account opened after the bill: unticked, its row no longer stands before the bill's.
        OpenSite.OpenEntity("OPN" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Window As New ScreenEntries
        Try
            ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "Fix Mistakes")
            Dim List As ucVoidTransaction = DirectCast(Window.TopScreen(), ucVoidTransaction)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(List, "gridTransactions")

            ' Account openings unticked in the view menu, as its menu item does.
            Dim Opens As MenuItem = DirectCast(GetType(ucVoidTransaction).GetField("_mnuOpens", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(List), MenuItem)
            Opens.PerformClick()
            Dim Rows As List(Of UltraGridRow) = Grid.Rows.Cast(Of UltraGridRow).ToList
            Assert.DoesNotContain(Rows, Function(r) CInt(r.Cells("Type").Value) = Transaction.TransactionType.OpenEntity)

            ' The bill's row chosen and fixed: that bill alone is voided and the resident has the $3.00 back.
            Rows.Single(Function(r) CLng(r.Cells("TransactionID").Value) = BillID).Selected = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(List, "cmdFix").PerformClick())
            Dim Fix As ucFixTransaction = DirectCast(Window.TopScreen(), ucFixTransaction)
            MainWindowTests.Find(Of Control)(Fix, "txtComment").Text = "Wrong resident"
            Window.OnDialog = AddressOf AnswerYes
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Fix, "cmdVoid").PerformClick())
            Dim Bill As New TransactionList
            Bill.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BillID)
            Assert.True(Bill(0).IsVoided)
            Bill.DBFind(True, TransactionList.DBFindEnum.TransactionByID, LaterID)
            Assert.False(Bill(0).IsVoided)
            Assert.Equal(800, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fix Mistakes' more-information label clicked while no row is selected opens the details
    ''' without a transaction to look up.
    ''' </summary>
    <Fact>
    Public Sub MoreInformationWithNoRowSelectedShowsTheDetails()
        Dim Window As New ScreenEntries
        Try
            ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "Fix Mistakes")
            Dim List As ucVoidTransaction = DirectCast(Window.TopScreen(), ucVoidTransaction)
            MainWindowTests.Find(Of UltraGrid)(List, "gridTransactions").Selected.Rows.Clear()
            Dim Label As Control = MainWindowTests.Find(Of Control)(List, "lblMoreInformation")
            GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Label, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>Presses a message box's Yes button.</summary>
    Friend Shared Function AnswerYes(ByVal f As Form) As Boolean
        If f.GetType.Name <> "MessageBoxForm" Then Return False
        Dim Yes As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
        If Yes Is Nothing Then Return False
        Yes.PerformClick()
        Return True
    End Function

End Class
