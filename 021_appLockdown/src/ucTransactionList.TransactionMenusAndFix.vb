' Handles the transaction grid's type menus, per-row display values, click and selection events,
' and the flow that checks selected transactions and sends them to a fix screen. Each type menu
' item flips its own check mark and then calls UpdateDisplay. FixTransaction checks every selected
' row for several conditions: it is already voided, the debit card balance does not match, the
' transaction was remitted, or its bank account is locked. It drops rows that fail and passes the
' rest, sorted by TransactionID descending, to the parent form's fix screen, which is kept in
' _fixScreen. When that screen reports fixed transactions, UpdateTransaction copies their voided
' and amount fields into the loaded list and the grid, and then TransactionFixed is raised for
' each one.
#Region "Imports Statements"
Imports libLockdown
Imports System.ComponentModel
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
#End Region

Partial Public Class ucTransactionList
    Inherits System.Windows.Forms.UserControl

#Region "Enums, Delegates, etc."
    ''' <summary>
    ''' FixTransaction compares against AllDates to decide whether to reload transactions after a
    ''' mis-load correction.
    ''' </summary>
    Public Enum DisplayPeriodEnum
        Today
        Last7Days
        Last30Days
        AllDates
    End Enum
    ''' <summary>
    ''' The values are set explicitly, so CurrentUser is 0 and AllUsers is 1 even though AllUsers is
    ''' declared first.
    ''' </summary>
    Public Enum DisplayUserEnum
        AllUsers = 1
        CurrentUser = 0
    End Enum
    Public Enum DisplayBookingIDEnum
        None
        AllBookingIDs
        CurrentBookingID
    End Enum

    Public Delegate Sub TransactionClickEventHandler()
    Public Delegate Sub SelectionChangedEventHandler()
    ''' <summary>
    ''' Raised once for each transaction, whether the fix screen reports a single fix or a batch.
    ''' </summary>
    Public Delegate Sub TransactionFixedEventHandler(ByVal Transaction As Transaction)
#End Region

#Region "Private Variables"
#End Region

    '################################################################################

#Region "Handle events of MenuItems"
    ''' <summary>
    ''' The check mark is toggled before UpdateDisplay runs, so the refresh sees the new state;
    ''' every type menu handler below follows the same pattern.
    ''' </summary>
    Private Sub mnuInvoiceBills_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvoiceBills.Click
        mnuInvoiceBills.Checked = Not mnuInvoiceBills.Checked
        UpdateDisplay()
    End Sub

    Private Sub mnuMoneyReceipts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoneyReceipts.Click
        mnuMoneyReceipts.Checked = Not mnuMoneyReceipts.Checked
        UpdateDisplay()

    End Sub

    Private Sub mnuPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPayments.Click
        mnuPayments.Checked = Not mnuPayments.Checked
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Fills the computed Account, DisplayTypeText and optional BookingID cells as each row is
    ''' initialised, and colours voided rows red.
    ''' </summary>
    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        Dim Ent As FinancialEntity
        Dim SecEnt As FinancialEntity
        Dim Det As TransactionDetail
        Dim DetList As New TransactionDetailList
        Dim DisEnt As FinancialEntity

        If e.Row.Index >= 0 Then
            ' The shared entity list is filtered to this row's primary entity; the same list is
            ' reused for every row, so the filter is removed again further down.
            _Entities.ActivateFilter("EntityID = " & CStr(e.Row.Cells("PrimaryEntityID").Value))
            If _Entities.Count > 0 Then
                Ent = _Entities(0)
                DisEnt = Ent
                ' The secondary entity is considered when the primary is not a site fund or is the
                ' display entity itself, and it replaces the primary only if it differs from the
                ' display entity. Example: a client account paired with a site fund other than the
                ' display entity shows the site fund's name.
                If Ent.EntityGroup <> FinancialEntity.EntityGroupEnum.SiteFund Or Ent.EntityID = _DisplayEntity.EntityID Then
                    _SecEntities.ActivateFilter("EntityID = " & CStr(e.Row.Cells("SecEntityID").Value))
                    If _SecEntities.Count > 0 Then
                        SecEnt = _SecEntities(0)
                        If SecEnt.EntityID <> _DisplayEntity.EntityID Then
                            DisEnt = SecEnt
                        End If
                    End If
                End If
                e.Row.Cells("Account").Value = DisEnt.DisplayName

                If _DisplayEntity Is Nothing Then
                    ' Without a display entity, the type text is computed relative to the entity
                    ' shown in the Account cell; otherwise it is relative to the display entity.
                    e.Row.Cells("DisplayTypeText").Value = _Transactions.Find(e.Row.Cells("TransactionID").Value).DisplayType(DisEnt)
                Else
                    e.Row.Cells("DisplayTypeText").Value = _Transactions.Find(e.Row.Cells("TransactionID").Value).DisplayType(_DisplayEntity)
                End If

                ' BookingID is filled only when both user options are on; a transaction with no
                ' detail record shows "0".
                If Globals.GlobalSettings.UserOptions.DisplayBookingID = True Then
                    If Globals.GlobalSettings.UserOptions.RequireBookingID = True Then
                        Det = _Transactions.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, e.Row.Cells("TransactionID").Value)
                        If Det Is Nothing = False Then
                            e.Row.Cells("BookingID").Value = Det.BookingID
                        Else
                            e.Row.Cells("BookingID").Value = "0"
                        End If
                    End If
                End If

            Else
                e.Row.Cells("Account").Value = ""
            End If
            ' Both filters are cleared for every row with a valid index, even when no primary
            ' entity matched, so the next row starts from the full lists.
            _Entities.DeactivateFilter()
            _SecEntities.DeactivateFilter()
            ' Red text is only ever set here, never reset, so rows that are not voided keep their
            ' default colour.
            If e.Row.Cells("IsVoided").Value = True Then
                e.Row.CellAppearance.ForeColor = Color.Red
            End If
        End If
    End Sub
    Private Sub mnuCashDisburse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCashDisburse.Click
        mnuCashDisburse.Checked = Not mnuCashDisburse.Checked
        UpdateDisplay()
    End Sub

    Private Sub mnuReleases_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReleases.Click
        mnuReleases.Checked = Not mnuReleases.Checked
        UpdateDisplay()
    End Sub
#End Region

#Region "Transaction Event"

    ''' <summary>
    ''' Forwards any click on the grid to TransactionClick listeners, passing no arguments.
    ''' </summary>
    Private Sub gridTransactions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gridTransactions.Click
        RaiseEvent TransactionClick()
    End Sub

#End Region

#Region "Selection Changed Event"

    ''' <summary>
    ''' The transaction display is refreshed before SelectionChanged is raised, so listeners run
    ''' after the refresh.
    ''' </summary>
    Private Sub gridTransactions_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridTransactions.AfterSelectChange
        UpdateTransDisplay()
        RaiseEvent SelectionChanged()
    End Sub

    ''' <summary>
    ''' Activating a row refreshes the display but raises no event.
    ''' </summary>
    Private Sub gridTransactions_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles gridTransactions.AfterRowActivate
        UpdateTransDisplay()
    End Sub
#End Region

#Region "Transaction Fix Handling"
    ''' <summary>
    ''' Single-fix callback: the local copy is updated first, and then listeners are notified with
    ''' the same object.
    ''' </summary>
    Private Sub _fixScreen_TransactionFixed(ByVal Transaction As Transaction) Handles _fixScreen.TransactionFixed
        UpdateTransaction(Transaction)
        RaiseEvent TransactionFixed(Transaction)
    End Sub

    ''' <summary>
    ''' Batch callback, an overload of the same name; the transactions are updated and announced in
    ''' list order.
    ''' </summary>
    Private Sub _fixScreen_TransactionFixed(ByVal TransactionList As TransactionList) Handles _fixScreen.TransactionsFixed
        For Each T As Transaction In TransactionList
            UpdateTransaction(T)
            RaiseEvent TransactionFixed(T)
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Copies IsVoided, WriteAmount and ClrAmount from a fixed transaction onto the first loaded
    ''' transaction with the same TransactionID, and onto every grid row showing that ID.
    ''' </summary>
    Public Sub UpdateTransaction(ByVal Transaction As Transaction)
        ' A bond bill with a non-zero cleared amount raises an exception before anything changes;
        ' neither fix handler catches it, so it reaches their caller.
        If Transaction.BillType = Transaction.BillTypeEnum.Bond And Transaction.ClrAmount <> 0 Then
            Throw New Exception("Cannot do partial credits on bond payments!")
        End If

        For Each Trans As Transaction In Transactions
            If Trans.TransactionID = Transaction.TransactionID Then
                Trans.IsVoided = Transaction.IsVoided
                Trans.WriteAmount = Transaction.WriteAmount
                Trans.ClrAmount = Transaction.ClrAmount
                Exit For
            End If
        Next

        ' Once the grid is disposed, the refresh and the cell writes are skipped, but the
        ' in-memory list above has already been updated.
        If Not gridTransactions.IsDisposed Then
            UpdateDisplay()

            For Each row As UltraGridRow In gridTransactions.Rows
                If row.Cells("TransactionID").Value = Transaction.TransactionID Then
                    row.Cells("IsVoided").Value = Transaction.IsVoided
                    If Transaction.IsVoided Then
                        row.CellAppearance.ForeColor = Color.Red
                    End If
                    row.Cells("WriteAmount").Value = Transaction.WriteAmount
                    row.Cells("ClrAmount").Value = Transaction.ClrAmount
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Checks the current selection, runs special handling for debit releases and remitted checks,
    ''' and opens the fix screen for the transactions that pass; each failure is reported with a
    ''' message box.
    ''' </summary>
    Public Sub FixTransaction()

        If SelectedTransaction Is Nothing Then
            MsgBox("First click on the transaction you want to fix.")
        Else
            ' The early exit for an already-voided transaction applies only to a single selection;
            ' with several rows, fully voided ones are removed in the loop instead.
            If gridTransactions.Selected.Rows.Count = 1 Then
                If SelectedTransaction.IsVoided Then
                    ' A voided transaction whose ClrAmount is non-zero can still continue.
                    If SelectedTransaction.ClrAmount = 0 Then
                        MsgBox("This transaction has already been completely voided.")
                        Exit Sub
                    End If
                End If
            End If


            ' If the transaction's bank account is not among the global bank accounts, only an
            ' admin may continue.
            If Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, SelectedTransaction.BankAccountID) Is Nothing Then
                If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then
                    MsgBox("You do not have access to the bank account required to fix this transaction.")
                    Exit Sub
                End If
            End If

            Dim ok As Boolean
            ok = True

            ' TL receives one transaction per selected row in row order, so index tr in TL matches
            ' row tr; RemoveList collects the indexes to drop afterwards.
            Dim TL As New TransactionList
            Dim RemoveList As New ArrayList
            Dim tr As Integer = 0

            Dim IsVoidedError As Boolean = False    ' keeps track of whether a transaction has already been voided and then displays a message to the user
            Dim IsVoidedCustomErrorMsg As Boolean = False    ' Used to communicate back from the Transactions datalist that a custom error may need to be shown.
            Dim BankLockError As Boolean = False    ' keeps track of whether a transaction has been submitted which was processed on a (now closed) bank account.
            Dim ZeroError As Boolean = False    ' keeps track if error showing ...

            Dim BankAccounts As New BankAccountList
            ' All bank accounts are loaded from the database so each row's date can be compared
            ' with its account's lock date.
            BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0)

            ' Make sure that bank account isn't locked
            For tr = 0 To gridTransactions.Selected.Rows.Count - 1
                ' ZeroError marks the current row for removal. ok is also reset on each pass, so
                ' its value after the loop reflects only the last selected row.
                ZeroError = False
                ok = True
                ' A debit-release bill can be voided only when the card still holds exactly the
                ' amount originally released.
                If SelectedTransaction(tr).BillType = Transaction.BillTypeEnum.DebitRelease AndAlso SelectedTransaction(tr).Type = Transaction.TransactionType.Bill Then
                    Dim DRs As New DebitReleaseList
                    ' Only the first debit release record found for the transaction is used.
                    DRs.DBFind(True, DebitReleaseList.DBFindEnum.ByTransactionID, SelectedTransaction(tr).TransactionID)
                    If DRs.Count > 0 Then
                        Dim BalEnt As New FinancialEntityList
                        Dim Bal As Long = 0
                        Dim DR As DebitRelease = DRs(0)
                        BalEnt.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, DR.EntityID)
                        Dim Ent As FinancialEntity = BalEnt(0)

                        Try
                            ' In demo mode no balance is fetched, and the amount comparison below
                            ' is also skipped.
                            If Globals.GlobalSettings.UserOptions.DebitDemoMode = False Then
                                ' The balance comes from the tokenized proxy when a proxy name
                                ' exists, otherwise from a cardless account inquiry by card GUID.
                                ' With neither, the row is marked for removal.
                                If DR.ProxyName.Length > 0 Then
                                    Bal = DebitCardsTokenized.GetCardBalanceLong(DR.ProxyName)
                                ElseIf DR.CardGUID.Trim.Length > 0 Then
                                    libDebitCards.ModGeneral.AccountInquiryCardless(Globals.GlobalSettings.UserOptions.DebitCardLibrary, DR.CardGUID, Me.Name, Bal, Globals.GlobalSettings.UserOptions.TransysaANI, Globals.GlobalSettings.UserOptions.TransysaAgentNumber, Globals.GlobalSettings.UserOptions.TransysaClientID, Globals.GlobalSettings.UserOptions.DebitCode, Globals.GlobalSettings.UserOptions.CreditCardSiteCode, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds()))
                                Else
                                    ZeroError = True
                                    MsgBox("This transaction cannot be voided.", MsgBoxStyle.Information)
                                End If
                            End If

                            ' Example: released 5000, card balance 4200, so the message is shown,
                            ' the row is removed and ok becomes False. Both values are Longs in
                            ' the same units.
                            If Bal <> SelectedTransaction(tr).WriteAmount AndAlso Globals.GlobalSettings.UserOptions.DebitDemoMode = False Then

                                MsgBox("This transaction cannot be voided because the amount of the card differs from the amount originally released.  Please use the 'Receive Money' option to take money off of this card.")

                                Dim CheckAccount As New FinancialEntityList
                                CheckAccount.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, SelectedTransaction.SecEntityID)
                                If CheckAccount.Count > 0 Then
                                    Dim Site = CheckAccount.Item(0)
                                    Try
                                        ' An admin working on a transaction that is not yet voided
                                        ' is offered the mis-load process. If the transaction is
                                        ' already voided, a message is shown. A non-admin gets
                                        ' neither.
                                        If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) AndAlso SelectedTransaction.IsVoided = False Then
                                            If Ent IsNot Nothing AndAlso Site IsNot Nothing Then
                                                Dim YesOrNo As MsgBoxResult = MsgBox("Would you like to begin the Debit Card Mis-Load Process?" & Environment.NewLine & Environment.NewLine & "This function should only be used by Fabrikam Support.", MsgBoxStyle.YesNo)
                                                If YesOrNo = MsgBoxResult.Yes Then
                                                    Dim LoadPass As String = ""
                                                    LoadPass = GetPasswordWithDefaultPrompt()
                                                    ' The entry is trimmed and upper-cased before it is
                                                    ' compared with a fixed value, so case and
                                                    ' surrounding spaces don't matter.
                                                    If LoadPass.Trim.ToUpper = "SUPPORT_PASSWORD_PLACEHOLDER" Then
                                                        '' Change the sub group to potentially make it possible to void the transaction
                                                        Site.ResidentSubGroup = FinancialEntity.FundSubGroups.None
                                                        ' The changed sub-group is saved and the global site
                                                        ' funds are reloaded before the bill form opens.
                                                        Site.DBUpdate()
                                                        Globals.GlobalSettings.LoadSiteFunds()

                                                        ' The bill form is prefilled: single entry, fix
                                                        ' button hidden, the site as primary entity, the
                                                        ' release's entity as payer with payer selection
                                                        ' disabled, and the original write amount.
                                                        Dim bill As New frmInmateBill
                                                        bill.SingleEntry = True
                                                        bill.HideFixButton = True
                                                        bill.SetPrimaryEntity(Site, True)
                                                        bill.UcBill1.PayEntity = Ent

                                                        bill.UcBill1.Disable_ucPayAccount = True
                                                        bill.Comment = "Debit Card Mis-Load, returning balance due to technical error."
                                                        bill.Amount = SelectedTransaction.WriteAmount
                                                        bill.ShowDialog(Me)

                                                        ' Only a saved bill marks the transaction fully
                                                        ' voided (ClrAmount 0) and stores it.
                                                        ' IsVoidedCustomErrorMsg then suppresses the generic
                                                        ' already-voided message.
                                                        If bill.SaveClicked = True Then
                                                            SelectedTransaction.IsVoided = True
                                                            SelectedTransaction.ClrAmount = 0
                                                            SelectedTransaction.DBUpdate()
                                                            IsVoidedCustomErrorMsg = True

                                                            Dim CardCo As MsgBoxResult = MsgBox("Did the Card Company initiate this void/refund?" & Environment.NewLine & Environment.NewLine & "This function should only be used by Fabrikam Support.", MsgBoxStyle.YesNo)
                                                            ' Answering Yes opens a deposit form limited to the
                                                            ' ACH option, prefilled with the same amount and
                                                            ' with type selection locked.
                                                            If CardCo = MsgBoxResult.Yes Then
                                                                Dim add As New frmAdd
                                                                add.SingleEntry = True
                                                                add.HideFixButton = True
                                                                add.SetPrimaryEntity(Site, True)
                                                                add.UcAdd1.Amount = SelectedTransaction.WriteAmount
                                                                add.UcAdd1.Disable_cmbType = True
                                                                add.UcAdd1.ResetAmountAndComment = False
                                                                add.UcAdd1.OnlyACHOption()

                                                                add.ShowDialog(Me)
                                                            End If
                                                        End If

                                                        ' After the mis-load, transactions are reloaded and
                                                        ' redrawn unless the period is AllDates.
                                                        If Not _DisplayPeriod = DisplayPeriodEnum.AllDates Then
                                                            LoadTransactions()
                                                            UpdateDisplay()
                                                        End If
                                                    End If
                                                End If

                                            End If

                                        ElseIf SelectedTransaction.IsVoided = True Then
                                            MsgBox("This transaction has already been completely voided.")
                                        End If
                                    Catch ex As Exception
                                        MsgBox("There was a problem with the Debit Card Mis-Load Process: " & ex.Message & " on transaction " & SelectedTransaction.TransactionID & ".")
                                        ok = False
                                    Finally
                                        '' Change the sub group back if necessary
                                        Site.ResidentSubGroup = FinancialEntity.FundSubGroups.DebitAgency
                                        ' This Finally block restores DebitAgency on every pass,
                                        ' including when the password was not accepted, No was
                                        ' chosen, or an error occurred.
                                        Site.DBUpdate()
                                        Globals.GlobalSettings.LoadSiteFunds()
                                    End Try
                                End If
                                ' Whatever the outcome of the mis-load, this row is removed from
                                ' the fix set and ok is cleared.
                                ZeroError = True
                                ok = False
                            End If
                        Catch ex As Exception
                            ' An error in the balance lookup clears ok. The row is removed only if
                            ' ZeroError had already been set before the error.
                            MsgBox("There was a problem voiding this debit card: " & ex.Message)
                            ok = False
                        End Try

                    End If
                ElseIf SelectedTransaction(tr).Tag > 0 Then
                    Dim TestBalance As New TransactionList
                    TestBalance.DBFind(True, TransactionList.DBFindEnum.DetailReturningCheckTransID, SelectedTransaction(tr).TransactionID)
                    TestBalance.LoadDetailList()
                    For Each Trans As Transaction In TestBalance
                        If Trans.Detail.RemittanceTransID > 0 Then
                            MsgBox("This transaction has already been remitted and can not be voided until the check it was remitted on is voided.", MsgBoxStyle.Information)
                            ok = False
                            Exit For
                        End If
                    Next
                End If
                ' The index of the TransactionID column in band 0 is used to read each selected
                ' row's ID.
                Dim ColIndex As Integer = gridTransactions.DisplayLayout.Bands(0).Columns("TransactionID").Index

                TL.Add(Transactions.Find(gridTransactions.Selected.Rows(tr).Cells.Item(ColIndex).value))
                ' A fully voided transaction (IsVoided with ClrAmount 0) is dropped, and one
                ' summary message is shown after the loop.
                If (TL.Item(tr).IsVoided And TL.Item(tr).ClrAmount = 0) Then
                    IsVoidedError = True
                    ZeroError = True
                End If
                Dim BankAccount As BankAccount
                BankAccount = BankAccounts.Find(BankAccountList.FindEnum.ByID, TL.Item(tr).BankAccountID)
                ' A transaction written before its account's lock date is dropped.
                If (TL.Item(tr).DateWritten < BankAccount.DateLocked) Then
                    BankLockError = True
                    ZeroError = True
                End If
                ' A row is queued at most once per pass, even if several checks failed.
                If ZeroError = True Then
                    RemoveList.Add(tr)
                End If
            Next tr
            If RemoveList.Count > 0 Then
                Dim Index As Integer
                ' Loop through arraylist
                For Index = RemoveList.Count - 1 To 0 Step -1
                    TL.RemoveAt(RemoveList.Item(Index))
                Next Index
            End If

            ' Display error if transaction already voided

            If IsVoidedError = True AndAlso IsVoidedCustomErrorMsg = False Then
                MsgBox("One or more transactions has already been completely voided and was removed from the selection.")
            End If

            ' Display error if transaction was processed on a bank account that has been locked
            If BankLockError = True Then
                MsgBox("One or more transactions was processed on a bank account that has been locked and was removed from the selection.")
            End If

            If ok Then
                Dim NewSet As New TransactionList
                ' The remaining transactions are copied into a new list whose view is sorted by
                ' TransactionID descending, and that list goes to the fix screen.
                TL.CopyInto(NewSet.BaseDataset)
                NewSet.ActivateFilter("", "TransactionID desc")
                If TL.Count < 1 Then
                    MsgBox("There are no fixable transactions selected.")
                Else
                    ' The parent form must be Form1. The returned screen is stored in _fixScreen
                    ' so that its TransactionFixed and TransactionsFixed events reach the handlers
                    ' above.
                    _fixScreen = CType(ParentForm, Form1).ShowFixTransactionsScreen(NewSet)
                End If
            End If
        End If
    End Sub
#Region "Transaction Fixed Event"

#End Region

#Region "Load Transaction Pictures"
    Private Delegate Sub LoadTransactionPicturesFaceBoxDelegate(ByVal FB As PictureBox, ByVal Transaction As Transaction)
    Private Delegate Sub LoadTransactionPicturesIDBoxDelegate(ByVal IDB As PictureBox, ByVal Transaction As Transaction)
    Private Delegate Sub StartPBDelegate(ByVal PB As ProgressBar, ByVal Size As Long)
    Private Delegate Sub IncrementPBDelegate(ByVal PB As ProgressBar, ByVal Value As Long)
    Private Delegate Sub StopPBDelegate(ByVal PB As ProgressBar)
    ''' <summary>
    ''' Carries the image data as a MemoryStream together with the transaction it belongs to.
    ''' </summary>
    Private Delegate Sub DisplayImageDelegate(ByVal PicBox As PictureBox, ByVal ImageStream As IO.MemoryStream, ByVal Trans As Transaction)
    Private Delegate Sub ClearPicBoxDelegate(ByVal PicBox As PictureBox)


#End Region

    Private Sub ucTransactionList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
