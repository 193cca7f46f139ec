''' <summary>
''' The Period Invoices screen's resident receipts, shown with or without the credits, and its
''' period invoice with credits only, for one customer, through their finds of the customer's
''' invoices and credit lines.
''' </summary>
<Collection("Program")>
Public Class PeriodInvoiceCreditTests

    ''' <summary>
    ''' xUnit passes in the shared fixture of the "Program" collection; the test does not read it.
    ''' </summary>
    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub PeriodInvoicesViewReceiptsAndCreditsOfACustomer()
        ' Six hex characters of a new GUID give this run a customer name no earlier run has used,
        ' so the name can be searched for in the report text.
        Dim Name As String = "PIC" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Customer As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Customer, 0)
        Dim Prices As New PriceList With {.Name = Name, .MarkupMethod = PriceList.MarkupMethodEnum.Manual, .IsActive = True}
        Prices.DBNew()
        ' The CustomerDetail row ties the new customer to its own manual price list.
        Dim Detail As New CustomerDetail With {.EntityID = Customer.EntityID, .PriceListID = Prices.PriceListID}
        Detail.DBNew()

        Dim Window As New ScreenEntries
        Dim Failed As New List(Of String)
        Dim Seen As New List(Of String)
        ' Dialogs raised inside a watched action go to the recorder, which collects them into
        ' Seen; Seen is later searched along with the report text.
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            ' check box | credit view (1 no credits, 2 credits only) | text shown
            For Each Entry As String In {"chkResidentReceipts|1|no receipts", "chkResidentReceipts|2|no receipts", "chkPeriodInvoice|2|" & Name}
                ' The fields are the check box name, the credit-view index and the text expected.
                ' For example, "chkPeriodInvoice|2|PIC…" runs the period invoice with credits only
                ' and expects the customer's name.
                Dim p As String() = Entry.Split("|"c)
                Seen.Clear()
                Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Period Invoices"))
                Dim Screen As Control = Window.TopScreen()
                Dim Customers As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbCustomers")
                ' Item 0 is skipped. If no later item holds this customer, the selection stays as
                ' the screen left it.
                For i As Integer = 1 To Customers.Items.Count - 1
                    If DirectCast(Customers.Items(i).DataValue, FinancialEntity).EntityID = Customer.EntityID Then Customers.SelectedIndex = i
                Next
                MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbCreditView").SelectedIndex = CInt(p(1))
                For Each Box As CheckBox In ReportScreenViewTests.Boxes(Screen)
                    ' Only the named box ends up checked, so exactly one report runs per entry.
                    Box.Checked = Box.Name = p(0)
                Next
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                ' ToArray takes a snapshot first, because closing a popup changes
                ' Application.OpenForms during the loop.
                For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                    Seen.Add("Exception " & Popup.Title)
                    Popup.Close()
                Next
                Dim Top As Control = Window.TopScreen()
                Dim Text As String = String.Join(" ", Seen)
                ' The viewer's page text is added only when a report screen opened on top.
                If TypeOf Top Is ucReportViewer Then Text &= String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
                ' Failures are collected instead of asserted here, so all three entries run and
                ' are reported together.
                If Not Text.Contains(p(2)) OrElse Seen.Any(Function(d) d.Contains("Exception")) Then Failed.Add(Entry & ": [" & Text & "]")
                ' Every screen is closed so the next entry opens a fresh Period Invoices screen.
                While Window.MainForm.DisplayStack.IsDisplayActive
                    Window.MainForm.DisplayStack.CloseScreen()
                End While
            Next
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            ' The window closes even when an assertion or a screen call throws.
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Period Invoices › Advanced, every customer checked: a click on Select All clears the box and
    ''' every customer, a second click checks them all again.
    ''' </summary>
    <Fact>
    Public Sub SelectAllChecksAndClearsEveryCustomer()
        Dim Name As String = "SEL" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Customer As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Customer, 0)
        Dim Prices As New PriceList With {.Name = Name, .MarkupMethod = PriceList.MarkupMethodEnum.Manual, .IsActive = True}
        Prices.DBNew()
        Dim Detail As New CustomerDetail With {.EntityID = Customer.EntityID, .PriceListID = Prices.PriceListID}
        Detail.DBNew()
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Period Invoices"))
            Dim Screen As Control = Window.TopScreen()
            ' The advanced handler is called directly to show the Select All box and the customer
            ' list.
            CommissaryCycleTests.Handle(Screen, "lblAdvanced_Click")
            Dim SelectAll As CheckBox = MainWindowTests.Find(Of CheckBox)(Screen, "chkSelectAll")
            Dim List As CheckedListBox = MainWindowTests.Find(Of CheckedListBox)(Screen, "clbCustomers")
            Dim Checked As New List(Of Integer)
            For i As Integer = 1 To 2
                ' The box's own click: it toggles, then raises Click.
                GetType(CheckBox).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(SelectAll, {EventArgs.Empty})
                ' The count is taken after each click, giving one number per click.
                Checked.Add(List.CheckedItems.Count)
            Next
            ' With every customer checked at the start, the first click should leave 0 checked and
            ' the second should check all of List.Items.
            Assert.Equal({0, List.Items.Count}, Checked.ToArray)
        Finally
            ' Open screens are closed before the window itself is closed.
            CommissaryCycleTests.CloseScreens(Window)
            Window.Close()
        End Try
    End Sub

End Class
