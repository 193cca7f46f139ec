Imports System.Reflection

''' <summary>
''' The fund report screen's Account Invoices report, Local and Online (told apart by each
''' invoice's IsOnsite flag), and its Resident and All Credits reports (the bills the fund itself
''' pays, not the bills it is owed), viewed through the screen's View button.
''' </summary>
<Collection("Program")>
Public Class InvoiceCreditReportTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub FundInvoiceAndCreditReportsShowTheirOwnRows()
        Dim Name As String = "ICR" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("F" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim BankID As Integer = CInt(OpenSite.Bank.BankAccountID)
        ' An onsite and an online invoice of the fund's sales, each with its own reference, finalized
        ' (an open invoice of the bank account would be reused by the next fund's sales).
        For Each Onsite As Boolean In {True, False}
            Dim Inv As Invoice = Fund.GetOpenInvoice(Globals.GlobalSettings.Database, False, Onsite, False, False, "", Nothing, Date.Now, Date.Now, BankID, 0)
            Inv.Reference = If(Onsite, "L", "O") & Name
            Inv.IsFinalized = True
            Inv.DBUpdate()
        Next
        ' The fund bills the resident 400: its billing, which is no credit. (A credit, a bill the fund
        ' pays, can't be posted yet: posting it stops at AccountList.LedgerRef, UNKNOWN ACCOUNT TYPE.)
        Resident.BillInternal(Nothing, Fund, 400, "Haircut", Transaction.BillTypeEnum.SalesFees, BankID, 0, Date.Now, Date.Now)

        Dim Window As New ScreenEntries
        Dim Failed As New List(Of String)
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            ' check box | invoice choice | text shown | text not shown
            For Each Entry As String In {"chkAccountInvoices|Local|L" & Name & "|O" & Name, "chkAccountInvoices|Online|O" & Name & "|L" & Name,
                                          "chkResidentCredits||Resident Credits|" & modMisc.MoneyFormat(400), "chkAllCredits||All Credits|" & modMisc.MoneyFormat(400)}
                Dim p As String() = Entry.Split("|"c)
                Seen.Clear()
                Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Fund Reports"))
                Dim Screen As Control = Window.TopScreen()
                Screen.GetType.GetMethod("UcAccountFind1_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Fund, True})
                If p(1) <> "" Then MainWindowTests.Find(Of Infragistics.Win.Misc.UltraLabel)(Screen, "lblInvoiceDetail").Text = p(1)
                For Each Box As CheckBox In ReportScreenViewTests.Boxes(Screen)
                    Box.Checked = Box.Name = p(0)
                Next
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                    Seen.Add("Exception " & Popup.Title)
                    Popup.Close()
                Next
                Dim Top As Control = Window.TopScreen()
                Dim Text As String = ""
                If TypeOf Top Is ucReportViewer Then Text = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
                If Not Text.Contains(p(2)) OrElse Text.Contains(p(3)) OrElse Seen.Any(Function(d) d.Contains("Exception")) Then Failed.Add(Entry & ": [" & Text & "] " & String.Join("; ", Seen))
                ' The screen is kept for the next visit: its invoice choice goes back to All.
                If p(1) <> "" Then MainWindowTests.Find(Of Infragistics.Win.Misc.UltraLabel)(Screen, "lblInvoiceDetail").Text = "All"
                While Window.MainForm.DisplayStack.IsDisplayActive
                    Window.MainForm.DisplayStack.CloseScreen()
                End While
            Next
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
