' Handles what happens after a resident's order is saved, posted or cancelled, and runs bulk order
' posting for the site. Each posting path first finds the default sale fund and the indigent sales
' fund in GlobalSettings.SiteFunds by their configured IDs. It then posts through
' FinancialEntity.Invoice or FinancialEntity.InvoiceAllOrders, treating EmptyOrderPostingException
' as "nothing to post". PostOrders sets the PostingRestriction and ByPassExceptions fields before
' calling cmdSend_Click, which reads them, so that order of calls matters. After a bulk post,
' optional receipt printing, invoice screens and a list of residents who were not processed
' follow.
Imports libLockdown

Partial Public Class ucResidentOrders
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs for both the order-entry and credit controls. When ImmediateOnsitePosting is on, the
    ''' saved order is invoiced at once, indigent items first and then the default fund, and a
    ''' receipt is printed for each invoice. Otherwise the resident is only added back to the
    ''' pending list.
    ''' </summary>
    Private Sub _ucOrderEntry_OrderSaved(sender As Object, Entity As libLockdown.FinancialEntity) Handles _ucOrderEntry.OrderSaved, _ucOrderCredit.OrderSaved
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim InvoiceID As Long
        Dim defaultEntity As libLockdown.FinancialEntity
        Dim IndigentSalesEntity As libLockdown.FinancialEntity
        ' Takes the first site fund whose EntityID equals the configured default sale entity; the
        ' loop after it does the same for the indigent sales fund. Both lookups come before any
        ' branch, because every Invoice call below uses defaultEntity.EntityID.
        For Each fe As FinancialEntity In libLockdown.Globals.GlobalSettings.SiteFunds
            If fe.EntityID = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID("") Then
                defaultEntity = fe
                Exit For
            End If
        Next
        For Each fe As FinancialEntity In libLockdown.Globals.GlobalSettings.SiteFunds
            If fe.EntityID = Globals.GlobalSettings.UserOptions.IndigentSalesEntityID("") Then
                IndigentSalesEntity = fe
                Exit For
            End If
        Next
        If libLockdown.Globals.globalsettings.UserOptions.ImmediateOnsitePosting("") Then
            ' Indigent items are invoiced through the indigent fund but still pass the default
            ' fund's EntityID. The receipt is printed only if Invoice returns without throwing.
            If libLockdown.Globals.globalsettings.UserOptions.IndigentItemPurchases("") Then
                Try
                    InvoiceID = IndigentSalesEntity.Invoice(Globals.GlobalSettings.Database, "", IsCredit, Date.Now, Date.Now, "", True, True, defaultEntity.EntityID, libLockdown.Globals.globalsettings.UserOptions.FinalizeAfterImmediateOnsitePost(""), Nothing, Nothing, Entity.EntityID, Entity.PrimaryBankAccountID, True, False, -1)
                    PrintOrderReceipt(appLockdown.modPrinting.ViewPrintEnum.Print, InvoiceID, Entity)
                Catch oex As libLockdown.EmptyOrderPostingException
                    'nothing was posted, and thats ok.
                End Try
            End If

            Try
                ' Differs from the indigent call only in the fund it is called on and its eighth
                ' argument, False instead of True. If there is nothing to post, the catch skips
                ' the receipt and the method carries on.
                InvoiceID = defaultEntity.Invoice(Globals.GlobalSettings.Database, "", IsCredit, Date.Now, Date.Now, "", True, False, defaultEntity.EntityID, libLockdown.Globals.globalsettings.UserOptions.FinalizeAfterImmediateOnsitePost(""), Nothing, Nothing, Entity.EntityID, Entity.PrimaryBankAccountID, True, False, -1)
                PrintOrderReceipt(appLockdown.modPrinting.ViewPrintEnum.Print, InvoiceID, Entity)
            Catch oex As libLockdown.EmptyOrderPostingException
                'nothing was posted, and thats ok.
            End Try
            ' After immediate posting, the resident goes back into the pending list and the grid
            ' is rebound only if they still have unposted preorders. Example: a resident with one
            ' remaining preorder gives Count 1, so they are re-added.
            Dim ResidentPreorders As New libLockdown.PreorderList
            ResidentPreorders.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Entity.EntityID)
            If ResidentPreorders.Count > 0 Then
                Residents.DBAddToList(Entity)
                BindResidentGrid()
            End If
        Else
            ' Without immediate posting nothing is invoiced here, so the resident is always
            ' re-added and the grid rebound.
            Residents.DBAddToList(Entity)
            BindResidentGrid()
        End If


        ' Makes the grid row for this resident active. The loop does not exit on a match, so if
        ' the same EntityID appears twice, the last such row wins.
        If Not gridResidents.Rows Is Nothing Then
            For Each row In gridResidents.Rows
                If row.Cells("EntityID").Value = Entity.EntityID Then
                    gridResidents.ActiveRow = row
                End If
            Next
        End If
        ' Clears the account search so the next resident can be looked up.
        UcAccountFind1.Clear()
        UcAccountFind1.Focus()
        ' Focus is set twice in a row, so with CreditWithWarehouseReceiptView on, the warehouse
        ' receipt box ends up focused instead of the account search.
        If libLockdown.Globals.globalsettings.UserOptions.CreditWithWarehouseReceiptView("") Then
            txtWarehouseReceipt.Clear()
            txtWarehouseReceipt.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same two-step invoicing as the save handler, indigent fund then default fund, but it does
    ''' not check ImmediateOnsitePosting and prints no receipts.
    ''' </summary>
    Private Sub _ucOrderEntry_OrderPosted(Entity As libLockdown.FinancialEntity) Handles _ucOrderEntry.OrderPosted

        Dim InvoiceID As Long
        Dim defaultEntity As libLockdown.FinancialEntity
        Dim IndigentSales As libLockdown.FinancialEntity
        For Each fe As FinancialEntity In libLockdown.Globals.GlobalSettings.SiteFunds
            If fe.EntityID = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID("") Then
                defaultEntity = fe
                Exit For
            End If
        Next
        For Each fe As FinancialEntity In libLockdown.Globals.GlobalSettings.SiteFunds
            If fe.EntityID = Globals.GlobalSettings.UserOptions.IndigentSalesEntityID("") Then
                IndigentSales = fe
                Exit For
            End If
        Next
        If libLockdown.Globals.globalsettings.UserOptions.IndigentItemPurchases("") Then
            Try
                ' The fifteenth argument is False here, where the save handler passes True; the
                ' other arguments match that handler's indigent call.
                InvoiceID = IndigentSales.Invoice(Globals.GlobalSettings.Database, "", IsCredit, Date.Now, Date.Now, "", True, True, defaultEntity.EntityID, libLockdown.Globals.globalsettings.UserOptions.FinalizeAfterImmediateOnsitePost(""), Nothing, Nothing, Entity.EntityID, Entity.PrimaryBankAccountID, False, False, -1)
            Catch oex As libLockdown.EmptyOrderPostingException
                'nothing was posted, and thats ok.
            End Try
        End If


        Try
            InvoiceID = defaultEntity.Invoice(Globals.GlobalSettings.Database, "", IsCredit, Date.Now, Date.Now, "", True, False, defaultEntity.EntityID, libLockdown.Globals.globalsettings.UserOptions.FinalizeAfterImmediateOnsitePost(""), Nothing, Nothing, Entity.EntityID, Entity.PrimaryBankAccountID, False, False, -1)
        Catch oex As libLockdown.EmptyOrderPostingException
            'nothing was posted, and thats ok.
        End Try
        ' The resident is re-added to the list only when unposted preorders remain after both
        ' invoice attempts.
        Dim ResidentPreorders As New libLockdown.PreorderList
        ResidentPreorders.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Entity.EntityID)
        If ResidentPreorders.Count > 0 Then
            Residents.DBAddToList(Entity)
            BindResidentGrid()
        End If

        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        If Not gridResidents.Rows Is Nothing Then
            For Each row In gridResidents.Rows
                If row.Cells("EntityID").Value = Entity.EntityID Then
                    gridResidents.ActiveRow = row
                End If
            Next
        End If
        UcAccountFind1.Clear()
        UcAccountFind1.Focus()
    End Sub

    ''' <summary>
    ''' Cancelling an order, from either entry control, only resets the account search.
    ''' </summary>
    Private Sub _ucOrderEntry_OrderCancel(Entity As libLockdown.FinancialEntity) Handles _ucOrderEntry.OrderCancel, _ucOrderCredit.OrderCancel
        UcAccountFind1.Clear()
        UcAccountFind1.Focus()
    End Sub
    ''' <summary>
    ''' Entry point for posting without a button click. It stores Restriction and Bypass in fields
    ''' that cmdSend_Click reads when choosing which InvoiceAllOrders call to make.
    ''' </summary>
    Public Sub PostOrders(Restriction As Restriction, Bypass As Boolean)
        PostingRestriction = Restriction
        ByPassExceptions = Bypass
        Try 'moved this here because this is the only sub that calls the post procedure, the click event calls this
            ' With separate posting off, one call posts everything, since cmdSend_Click sets both
            ' flags whatever the sender. With it on, offsite (cmdSend) is posted first, then
            ' onsite (cmdPostOnsite).
            If Not libLockdown.Globals.globalsettings.UserOptions.PostOnsiteOffsiteSeparate("") Then
                Call cmdSend_Click(Nothing, Nothing)
            Else
                Call cmdSend_Click(cmdSend, Nothing)
                Call cmdSend_Click(cmdPostOnsite, Nothing)
            End If
        Catch ex As Exception
        Finally
            ' Resetting this in Finally means a later manual click never inherits the bypass, even
            ' if posting threw.
            ByPassExceptions = False
        End Try
    End Sub

    ''' <summary>
    ''' Posts all pending orders, or credits when IsCredit is set. Checks run in order: the posting
    ''' block, the OMS and SELROLOR account syncs, whether anything is pending, and the restriction
    ''' choice. Only then does it invoice, print receipts and open follow-up screens.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click, cmdPostOnsite.Click
        Dim defaultEntity As libLockdown.FinancialEntity
        Dim IndigentSales As libLockdown.FinancialEntity
        For Each fe As FinancialEntity In libLockdown.Globals.GlobalSettings.SiteFunds
            If fe.EntityID = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID("") Then
                defaultEntity = fe
                Exit For
            End If
        Next
        For Each fe As FinancialEntity In libLockdown.Globals.GlobalSettings.SiteFunds
            If fe.EntityID = Globals.GlobalSettings.UserOptions.IndigentSalesEntityID("") Then
                IndigentSales = fe
                Exit For
            End If
        Next
        ' Stops before any sync or posting when ordering is blocked. The cursor has not been
        ' changed yet, so nothing needs restoring.
        If libLockdown.Globals.globalsettings.UserOptions.BlockOrdering("") Then
            MessageBox.Show("Orders are currently posting.  Manual posting has been disabled.")
            Return
        End If

        Dim Customersinvoiced As Boolean = False
        Dim FinalInvoice As Boolean = False
        If libLockdown.Globals.globalsettings.UserOptions.OMSInterfaceEnabled("") Then
            ' The sync counts as stale when the last full sync plus one hour is earlier than now.
            ' Example: last sync at 9:00, now 10:30, so 10:00 < 10:30 and the prompt appears.
            ' Choosing Cancel at this first prompt skips the sync and posting goes on.
            If Globals.GlobalSettings.UserOptions.OMSLastFullSync("").AddHours(1) < libLockdown.modMisc.DateNow Then
                Dim IntReturn As Integer = MessageBox.Show("Account Sync has not been performed. Run Account Sync?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                If IntReturn = DialogResult.OK Then
                    Dim oms As New OMSInterface
                    If Not oms.SychronizeAllAccounts Then
                        ' Only a failed sync offers a way out here. Cancel returns, OK continues
                        ' posting without a good sync.
                        IntReturn = MessageBox.Show("Account Sync Failed Do you with to continue?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                        If IntReturn = DialogResult.Cancel Then
                            Return
                        End If
                    End If
                End If
            End If
        End If

        If libLockdown.Globals.globalsettings.UserOptions.SELROLORInterfaceEnabled("") Then
            ' A stale balance import, unless the testing skip option is set, prompts for a full
            ' sync at order start, and Cancel aborts. Otherwise only updates from the last hour
            ' are pulled.
            If Globals.GlobalSettings.UserOptions.SELROLORLastBalanceImport("").AddHours(1) < libLockdown.modMisc.DateNow AndAlso Not libLockdown.Globals.globalsettings.UserOptions.SELROLORTestingSkipSync("") Then
                Dim IntReturn As Integer = MessageBox.Show("Account Sync has not been performed. Run Account Sync?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                If IntReturn = DialogResult.OK Then
                    Dim MJ4 As New BratevioBiDirectionalIO
                    MJ4.SynchronizeAccounts(BratevioBiDirectionalIO.BratevioSync.OrderStart)
                Else
                    Return
                End If
                ' udpate all residents to make sure balance is up to date before posting
            Else
                Dim MJ4 As New BratevioBiDirectionalIO
                MJ4.SynchronizeAccountUpdates(libLockdown.modMisc.DateNow.AddHours(-1))
            End If

            ' Checks the same staleness test again after syncing. Posting goes ahead only if the
            ' balance import timestamp now falls within the last hour.
            If Globals.GlobalSettings.UserOptions.SELROLORLastBalanceImport("").AddHours(1) < libLockdown.modMisc.DateNow AndAlso Not libLockdown.Globals.globalsettings.UserOptions.SELROLORTestingSkipSync("") Then
                MessageBox.Show("Account Sync has not been completed.")
                Return
            End If

        End If

        If IsCredit Then ' we didnt check for restrictions for credit entries so...
            Dim DetailList As New InvoiceDetailList
            ' Collects invoice details for the default fund. Each later query passes False and
            ' adds to the same list, the same pattern RL follows after Clear further down.
            DetailList.DBFind(True, libLockdown.InvoiceDetailList.DBFindEnum.BySalesEntity, defaultEntity.EntityID)
            ' Skips the indigent query when it is the same fund as the default, so its details are
            ' not gathered twice.
            If Not defaultEntity.EntityID = IndigentSales.EntityID Then
                DetailList.DBFind(False, libLockdown.InvoiceDetailList.DBFindEnum.BySalesEntity, IndigentSales.EntityID)
            End If
            Dim RestrictionFunds As New FinancialEntityList
            ' Adds details for every restriction-and-feature fund as well, so credits held in any
            ' of them count toward "something to post".
            RestrictionFunds.DBFind(True, FinancialEntityList.DBFindEnum.dbfRestrictionAndFeature, 0)
            For Each entity As libLockdown.FinancialEntity In RestrictionFunds
                DetailList.DBFind(False, libLockdown.InvoiceDetailList.DBFindEnum.BySalesEntity, entity.EntityID)
            Next
            If DetailList.Count < 1 Then
                MsgBox("There is nothing to post.")
                Exit Sub
            End If
        Else
            Dim RP As New PreorderList
            ' For normal orders, posting goes ahead only if the default fund has at least one
            ' unposted preorder for the configured onsite customer.
            RP.DBFindUnpostedPreorders(defaultEntity.EntityID, Globals.GlobalSettings.UserOptions.OnsiteCustomerID(""))
            If RP.Count < 1 Then
                MsgBox("There is nothing to post.")
                Exit Sub
            End If
        End If

        If libLockdown.Globals.globalsettings.UserOptions.EnableManualRestrictionPosting("") Then
            ' When manual restriction posting is enabled, a non-credit post needs a group chosen
            ' in cmbRestrictions.
            If cmbRestrictions.SelectedItem.DataValue Is Nothing And _IsCredit = False Then
                MessageBox.Show("Please select a group of inmates to post", "Select a Group", MessageBoxButtons.OK)
                Return
            End If
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim OnsiteOnly As Boolean
        Dim OffsiteOnly As Boolean
        ' Example: separate posting off makes both flags True. With it on, cmdSend sets only
        ' OffsiteOnly and cmdPostOnsite sets only OnsiteOnly.
        If Not Globals.GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate("") OrElse sender Is cmdSend Then
            OffsiteOnly = True
        End If
        If Not Globals.GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate("") OrElse sender Is cmdPostOnsite Then
            OnsiteOnly = True
        End If

        Try 'moved Try to here, catches the ProgressBarwait so this always closes if it opened.
            'everything is balanced and ready to post
            ProgressBarWait(defaultEntity, "Order Posting in Progress")
            Dim NowPlusOneDay As Date = Now.AddDays(1)
            Dim NowMinusOneMonth As Date = Now.AddMonths(-1)
            Dim TransList As New TransactionList
            ' Before posting, the newest deposit in the past month is found and the lower date
            ' bound moved to 10 seconds after it. The later query then returns only deposits newer
            ' than that. Example: newest deposit at 14:02:05 gives a bound of 14:02:15.
            If Globals.GlobalSettings.UserOptions.ImmediatelyPrintOnSiteCommissary("") Then
                TransList.DBFind(TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.Deposit, 0, NowMinusOneMonth, NowPlusOneDay)
                If TransList.Count > 0 Then
                    TransList.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
                    NowMinusOneMonth = TransList(0).DatePosted.AddSeconds(10)
                    TransList.DeactivateFilter()
                End If
            End If
            ' A bypassed run uses the restriction stored by PostOrders and no second restriction.
            ' A normal run reads both combo boxes.
            If Not ByPassExceptions Then
                FinancialEntity.InvoiceAllOrders(Globals.GlobalSettings.Database, "", _IsCredit, Date.Now, Date.Now, True, OffsiteOnly, OnsiteOnly, FinalInvoice, Customersinvoiced, cmbRestrictions.SelectedItem.DataValue, cmbOnlyRestrictions.SelectedItem.DataValue)
            Else
                FinancialEntity.InvoiceAllOrders(Globals.GlobalSettings.Database, "", _IsCredit, Date.Now, Date.Now, True, OffsiteOnly, OnsiteOnly, FinalInvoice, Customersinvoiced, PostingRestriction, Nothing)
            End If

            If Globals.GlobalSettings.UserOptions.ImmediatelyPrintOnSiteCommissary("") Then
                ' Runs the deposit query again with the moved lower bound, so the receipts printed
                ' below are based on deposits posted after the earlier newest one.
                TransList.DBFind(TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.Deposit, 0, NowMinusOneMonth, NowPlusOneDay)
                If Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat("") = InventoryReceiptFormats.InventoryReceiptTypes.Thermal80MM Then
                    'were printing this by each transaction instead of entire list
                    Dim icm_Details As New InvoiceDetailList
                    ' For each transaction, RL is cleared and then filled with the residents whose
                    ' orders appear on that invoice, and one receipt is printed per resident.
                    Dim RL As New FinancialEntityList
                    For Each t As libLockdown.Transaction In TransList
                        icm_Details.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, t.InvoiceID)
                        RL.Clear()
                        For Each item As libLockdown.InvoiceDetail In icm_Details
                            RL.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, item.OrderEntityID)
                        Next
                        For Each resident As FinancialEntity In RL
                            PrintOrderReceipt(modPrinting.ViewPrintEnum.Print, t.TransactionID, resident)
                        Next
                    Next
                ElseIf Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat("") = InventoryReceiptFormats.InventoryReceiptTypes.ContinuousLetter Then
                    Dim copies As Integer = Globals.GlobalSettings.UserOptions.ImmediateOnsitePostingReceiptCopies("")
                    ' A configured copy count of zero or less becomes one. Example: 0 prints 1
                    ' copy.
                    If copies < 1 Then
                        copies = 1
                    End If
                    For Each trans As Transaction In TransList
                        ' Sends the receipt to the configured default printer when the receipt
                        ' printer option is on, otherwise passes an empty printer name.
                        If Globals.GlobalSettings.UserOptions.UseReceiptPrinterImmediateOnsiteReceiptPrinting("") Then
                            RunINVCustResReceipt("", modPrinting.ViewPrintEnum.Print, trans, "", copies, -1, False, Globals.GlobalSettings.UserOptions.DefaultPrinterName(""), 0)
                        Else
                            RunINVCustResReceipt("", modPrinting.ViewPrintEnum.Print, trans, "", copies, -1, False, "", 0)
                        End If

                    Next
                ElseIf Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat("") = InventoryReceiptFormats.InventoryReceiptTypes.EasyPickTractor Then
                    For Each trans As Transaction In TransList
                        Dim invoiceDetails As New InvoiceDetailList
                        Dim invoices As New InvoiceList
                        Dim entities As New FinancialEntityList
                        Dim transDetails As New TransactionDetailList
                        ' Follows each transaction to its invoice: its first detail's PostingID
                        ' gives the invoice details, whose first InvoiceID gives the invoice and
                        ' the residents with orders on it. That invoice is printed with those
                        ' residents.
                        transDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, trans.TransactionID)
                        If transDetails.Count > 0 Then
                            invoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByPostingID, transDetails.Item(0).PostingID)
                            invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, invoiceDetails.Item(0).InvoiceID)
                            entities.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, invoiceDetails.Item(0).InvoiceID)
                            If invoices.Count > 0 Then
                                RunPrintInvoiceReceipts(modPrinting.ViewPrintEnum.Print, modReports.SortOrder.ByID, invoices.Item(0), entities, invoiceDetails)
                            Else
                                ' Printing problems only show a message and the loop moves on,
                                ' since the invoicing before this has already run.
                                MsgBox("Unable to retreive invoice information for onsite orders. Printing may be reattempted from the Orders->Reports->Resident Receipts feature. Posting was still successful.", MsgBoxStyle.Exclamation, "Error Automatically Printing")
                            End If
                        Else
                            MsgBox("Unable to retreive transaction details for onsite orders. Printing may be reattempted from the Orders->Reports->Resident Receipts feature. Posting was still successful.", MsgBoxStyle.Exclamation, "Error Automatically Printing")
                        End If
                    Next
                Else
                    ' Any receipt format other than the three above prints nothing for onsite
                    ' orders.
                    MsgBox("Could not automatically print resident receipts for onsite orders. Invalid receipt format.", MsgBoxStyle.Critical, "Invalid Format")
                End If
            End If

            If Globals.GlobalSettings.UserOptions.ImmediatelyPrintOffSiteCommissary("") Then
                ' Offsite receipts are printed in one call, separate from the onsite logic above.
                RunPrintOffsiteInvoiceReceipts(modPrinting.ViewPrintEnum.Print)
            End If

            If Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.CustomerInvoiceReports) Then
                If Globals.GlobalSettings.UserOptions.InvoicePrintAfterPosting("") Then
                    ' A final invoice takes priority over per-customer invoices. A bypassed run
                    ' opens neither screen.
                    If FinalInvoice AndAlso Not ByPassExceptions Then

                        CType(ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InvoicePrinting, True)
                    ElseIf Customersinvoiced AndAlso Not ByPassExceptions Then '      and now certain customers have invoices that need to be printed
                        CType(ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CustomerInvoices, True)
                    End If
                End If
            End If
            ' Closes this screen after a successful run. On an exception control jumps to the
            ' catch, so the screen stays open.
            If Not ParentForm Is Nothing Then
                CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
            End If

        Catch ex As Exception
            ' Shows the error and writes the full exception to the event log. Finally still closes
            ' the wait window.
            MsgBox("There has been an error saving. " & Chr(13) & Chr(10) & ex.Message)
            modGeneral.EventLogEntry(Me.GetType, ex.ToString, libLockdown.EventLogType.Error)
        Finally
            'call close and make hidden
            CloseWait()
            ' Lists the residents in Invoice._NotProcessed. The message is shown only when
            ' closed-resident transactions are disabled or the SELROLOR interface is on, and it
            ' appears whether or not posting threw.
            If libLockdown.Invoice._NotProcessed.Count > 0 AndAlso (libLockdown.Globals.globalsettings.UserOptions.DisableTransactionsOnClosedResidents("") OrElse
               libLockdown.Globals.globalsettings.UserOptions.SELROLORInterfaceEnabled("")) Then
                ' 4/21/2015: Clarified Closed Residents Message
                Dim Message As String = "The following residents did not have their orders processed due to being closed." & vbNewLine
                For i As Integer = 0 To libLockdown.Invoice._NotProcessed.Count - 1
                    Message &= libLockdown.Invoice._NotProcessed.Item(i).ToString & vbNewLine
                Next
                Message &= "Reopen these residents and run your order again, or delete their preorders."
                MsgBox(Message, MsgBoxStyle.Critical, "Unprocessed orders")
            End If
        End Try
        ' Restores the cursor after posting. The early returns above happen before the wait cursor
        ' is set.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes invoice progress from Invoice on through this control's own MaximumChanged and
    ''' ProgressUpdate events.
    ''' </summary>
    Private Sub Invoice_MaximumChanged(Max As Long) Handles Invoice.MaximumChanged
        RaiseEvent MaximumChanged(Max)
    End Sub

    Private Sub Invoice_ProgressUpdate(Value As Long) Handles Invoice.ProgressUpdate
        RaiseEvent ProgressUpdate(Value)
    End Sub

    ''' <summary>
    ''' Shows the failure list reported by Invoice in a warning box.
    ''' </summary>
    Private Sub Invoice_QBPostFailures(Failures As String) Handles Invoice.QBPostFailures
        MessageBox.Show("These residents failed to post to the QuickBooks system: " & Environment.NewLine & Failures, "Posting Failures", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        ' Opens the order help page by handing the address to the shell, which uses the system's
        ' default handler.
        Dim myProcess As New System.Diagnostics.Process
        myProcess.StartInfo.FileName = "http://www.helpdesk.example/help/Order Help.html"
        myProcess.Start()
    End Sub
End Class
