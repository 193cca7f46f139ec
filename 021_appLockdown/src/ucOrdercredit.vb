' Lets staff credit back quantities from one of a resident's finalized orders. Resident must be
' set before Start, because Start loads that resident's orders into the invoice combo, binds the
' chosen order's detail lines to the grid, builds the credit-reason dropdown and fills in default
' reasons; picking another order in the combo repeats the last three steps. BeforeCellUpdate
' vetoes a quantity edit unless the user holds the matching onsite or offsite credit permission
' and the value stays between zero and shipped minus already credited. AfterCellUpdate copies the
' dropdown reason into the stored CreditReason column and refreshes the pending totals. Save
' stamps the comment on every line, rejects lines that have a quantity but no reason, writes the
' changes, closes the screen and raises OrderSaved or OrderCancel for the host.
Option Explicit On

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports libLockdown
Imports libLockdown.Globals

Public Class ucOrderCredit
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Resident whose orders are listed; DisplayResidentOrders and DisplayOriginalOrder read its
    ''' EntityID, so it must be set before Start.
    ''' </summary>
    Private _Resident As libLockdown.FinancialEntity
    ''' <summary>
    ''' Set by Start to the site fund whose EntityID matches the default sale entity option.
    ''' </summary>
    Private _SaleEntity As libLockdown.FinancialEntity
    ''' <summary>
    ''' The resident's non-credit orders after the filter in DisplayResidentOrders; the combo and
    ''' KeyDown look invoices up here by InvoiceID.
    ''' </summary>
    Private _Invoices As New libLockdown.InvoiceList
    ''' <summary>
    ''' The order currently picked in the combo; PopulateCreditReasons, InitCreditReasons and the
    ''' entire-order credit read its onsite flag and sale entity.
    ''' </summary>
    Private _Invoice As New libLockdown.Invoice
    ''' <summary>
    ''' While True, BeforeCellUpdate skips all checks so that KeyPress can reset a quantity cell to
    ''' 0.
    ''' </summary>
    Private _AutoUpdateInProgress As Boolean = False
    ''' <summary>
    ''' True only when PopulateCreditReasons put at least one real reason into the dropdown; Save
    ''' demands a reason per credited line only then.
    ''' </summary>
    Private _HaveCreditReasons As Boolean = False
    ''' <summary>
    ''' Product order codes that can never be credited by hand; they are checked at edit time and by
    ''' the entire-order credit.
    ''' </summary>
    Private _IgnoredProducts As New List(Of String)

    Public Sub New()
        'This call is required by the Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The order of calls matters: the invoice combo must be filled before the order is displayed,
    ''' and the detail lines must be loaded before reasons are built and defaulted.
    ''' </summary>
    Public Sub Start()
        Dim fe As FinancialEntity
        ' If more than one fund matched, the last match would win.
        For Each fe In GlobalSettings.SiteFunds
            If fe.EntityID = GlobalSettings.UserOptions.DefaultSaleEntityID("") Then
                Me._SaleEntity = fe
            End If
        Next
        Me.DisplayResidentOrders()
        Me.DisplayOriginalOrder()
        Me.PopulateCreditReasons()
        Me.gridTransactions.Focus()
        Me.InitCreditReasons()


        ''Starting 4.4x CalbemexSCP, product name and qty is driven by that module in order to provide mass notification of users
        ''We should not provide manual (online or on site) credits for these orders
        If GlobalSettings.UserOptions.PhoneAllowDigitalPhoneCardPurchases("") AndAlso GlobalSettings.UserOptions.CalbemexSCPPhoneCardItemFilter("").Trim.Length > 0 Then
            Me._IgnoredProducts.Add(GlobalSettings.UserOptions.CalbemexSCPPhoneCardItemFilter("").Trim)
        End If

        ' The toggle handler is reused so that its label text stays in step; it is called only
        ' when the option asks for reasons and the column is still hidden.
        If GlobalSettings.UserOptions.OrderCreditReasonShowCreditReasons("") And Me.gridTransactions.DisplayLayout.Bands(0).Columns("CreditReasonDisplay").Hidden Then
            Me.lblShowCreditReasons_Click(Me, New EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Only the selected order changes here, so the resident's order list is not reloaded.
    ''' </summary>
    Private Sub cmbInvoices_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvoices.SelectionChangeCommitted
        Me.DisplayOriginalOrder()
        Me.PopulateCreditReasons()
        Me.InitCreditReasons()
    End Sub

#Region " Display Properties "

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            ' Clearing the old detail lines makes UpdateDisplay show totals for the new resident
            ' rather than the previous one.
            Me._Resident = Value
            If Me.InvoiceDetails IsNot Nothing Then Me.InvoiceDetails.Clear()

            Me.UcInmateStatus1.Inmate = Me._Resident

            Me.UpdateDisplay()
        End Set
    End Property

    ''' <summary>
    ''' Zeroes the original-order labels first, so they read zero when nothing is selected or the
    ''' selected invoice cannot be found.
    ''' </summary>
    Private Sub DisplayOriginalOrder()
        Me.lblOrigSubtotal.Text = MoneyFormat(0)
        Me.lblOrigTaxes.Text = Me.lblOrigSubtotal.Text
        Me.lblOrigTotal.Text = Me.lblOrigSubtotal.Text

        If Me.cmbInvoices.SelectedIndex >= 0 Then
            Me.gridTransactions.Visible = True

            Dim lo As Long
            ' DataValue holds the InvoiceID that DisplayResidentOrders stored for each combo item.
            lo = CLng(Me.cmbInvoices.SelectedItem.DataValue)
            Me._Invoice = Me._Invoices.Find(lo)
            ' On a missing invoice this returns with the grid still visible and still bound to
            ' whatever it showed before.
            If Me._Invoice Is Nothing Then Return
            ' The remote entity column is shown only for collect orders.
            Me.gridTransactions.DisplayLayout.Bands(0).Columns("RemoteEntityID").Hidden = Not Me._Invoice.IsCollect
            Me.gridTransactions.DisplayLayout.Bands(0).Columns("ProductDescription").PerformAutoResize()

            Me.gridTransactions.BeginUpdate()
            ' Detaches the grid from the previous detail list before a new one is fetched.
            Me.gridTransactions.DataSource = New libLockdown.InvoiceDetailList
            Me.gridTransactions.EndUpdate()

            Me.InvoiceDetails = New libLockdown.InvoiceDetailList
            Me.InvoiceDetails.InvoiceID = lo
            ' Loads the lines of this invoice for the ordering resident.
            Me.InvoiceDetails.DBFind(True, libLockdown.InvoiceDetailList.DBFindEnum.ByOrderingEntity, Me._Resident.EntityID)
            Me.lblPriorCredit.Text = MoneyFormat(Me.InvoiceDetails.CreditTotal)
            Me.txtComment.Text = ""
            If Me.InvoiceDetails.Count > 0 Then
                Dim vid As InvoiceDetail
                For Each vid In Me.InvoiceDetails
                    ' Any line with a quantity already pending credit fills the comment box from
                    ' the first line's credit message.
                    If vid.QtyPendingCredit > 0 Then
                        ' if there are multiple lines that equal the same productID, 
                        '  then we will only have the comments from one of them at this point
                        '  but we will assume the comment is for all
                        Me.txtComment.Text = Me.InvoiceDetails.Item(0).CreditLineMessage

                    End If
                Next
            End If

            Dim ltotal, ltaxes, lgrand, lpayments As Long
            ' The four totals come back through the Long arguments and are shown with MoneyFormat;
            ' lpayments is not displayed.
            Me.InvoiceDetails.GetTotals("", 0, ltotal, ltaxes, lgrand, lpayments, True, False)
            Me.lblOrigSubtotal.Text = MoneyFormat(ltotal)
            Me.lblOrigTaxes.Text = MoneyFormat(ltaxes)
            Me.lblOrigTotal.Text = MoneyFormat(lgrand)
            Me.gridTransactions.BeginUpdate()
            ' Binding raises InitializeRow for each line, which fills in the product description.
            Me.gridTransactions.DataSource = Me.InvoiceDetails
            Me.gridTransactions.EndUpdate()
        Else
            Me.gridTransactions.Visible = False
        End If
    End Sub

#End Region


#Region " Helper Functions "

    ''' <summary>
    ''' Fills the invoice combo with the resident's orders that were sold through the default sale
    ''' entity, the indigent sale entity, or any entity in the full financial entity list.
    ''' </summary>
    Private Sub DisplayResidentOrders()
        Dim _salesid As Integer = GlobalSettings.UserOptions.DefaultSaleEntityID("")
        Dim _indigentsalesid As Integer = GlobalSettings.UserOptions.IndigentSalesEntityID("")
        Dim FEL As New FinancialEntityList
        Dim Item As ValueListItem


        Me.cmbInvoices.Items.Clear()
        FEL.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.All, 0)
        Me._Invoices.DBFind(libLockdown.InvoiceList.DBFindEnum.OrdersandCreditsWithEntity, Me._Resident.EntityID, True)
        ' Credits are excluded and the newest order comes first; orders finalized on the same date
        ' fall back to the higher InvoiceID first.
        Me._Invoices.ActivateFilter(String.Format("IsCredit = 0 AND (SaleEntityID = {0} OR SaleEntityID = {1} OR SaleEntityID IN {2})", _salesid, _indigentsalesid, FEL.BuildEntityIDListString), "DateFinalized DESC, InvoiceID DESC", DataViewRowState.CurrentRows)

        Dim inv As Invoice
        For Each inv In Me._Invoices
            Item = New ValueListItem
            ' Collect orders get a leading "*" and vending orders a "~", so a collect vending
            ' order reads "*~" followed by the date and " REF: " with its reference.
            If inv.IsCollect Then
                Item.DisplayText &= "*"
            End If
            If inv.IsVending Then
                Item.DisplayText &= "~"
            End If
            Item.DisplayText &= inv.DateFinalized.ToShortDateString & " REF: " & inv.Reference
            Item.DataValue = inv.InvoiceID
            Me.cmbInvoices.Items.Add(Item)
        Next

        ' The first (newest) order is preselected; Start then displays it itself.
        If Me._Invoices.Count > 0 Then Me.cmbInvoices.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Looks up each bound line's short product description in the shared product list, or shows
    ''' "UNKNOWN" when the ProductID is not there.
    ''' </summary>
    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        GlobalSettings.AllProducts.ActivateFilter("ProductID = " & CLng(e.Row.Cells("ProductID").Value), "", DataViewRowState.CurrentRows)
        If GlobalSettings.AllProducts.Count > 0 Then
            e.Row.Cells("ProductDescription").Value = GlobalSettings.AllProducts.Item(0).ShortDescription
        Else
            e.Row.Cells("ProductDescription").Value = "UNKNOWN"
        End If
        ' The filter is on a list shared through GlobalSettings, so it has to be removed before
        ' any other code uses that list.
        GlobalSettings.AllProducts.DeactivateFilter()
    End Sub

    ''' <summary>
    ''' Sets every creditable line to its full remaining quantity, for example 5 shipped with 2
    ''' already credited gives 3 pending.
    ''' </summary>
    Private Sub lblCreditEntireOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCreditEntireOrder.Click
        Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim ipList As New InventoryProductList
        Dim ip As InventoryProduct

        Dim SaleEntity As FinancialEntity = GlobalSettings.SiteFunds.Find(Me._Invoice.SaleEntityID)
        ' Products are looked up in the inventory of the order's sale entity to learn whether each
        ' one is an onsite item.
        ipList.DBFind(True, libLockdown.InventoryProductList.DBFindEnum.ByInventoryID, SaleEntity.InventoryID)

        For Each r In Me.gridTransactions.Rows

            'ignore items we intend to ignore from credit adjustments (security SCP)
            If Me._IgnoredProducts.Contains(CStr(r.Cells("ProductOrderCode").Value)) Then
                Continue For
            End If

            ip = ipList.Find(libLockdown.InventoryProductList.FindEnum.ByProductID, r.Cells("ProductID").Value)
            If ip IsNot Nothing Then

                ' Lines for which the user lacks the onsite or offsite credit permission keep
                ' their current pending quantity.
                If ip.IsOnsiteItem AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteCreditEntry) Then
                    'Credit this item to the max amount
                    r.Cells("QtyPendingCredit").Value = r.Cells("QtyShipped").Value - r.Cells("QtyCredited").Value
                ElseIf Not ip.IsOnsiteItem AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditEntry) Then
                    'Credit this item to the max amount
                    r.Cells("QtyPendingCredit").Value = r.Cells("QtyShipped").Value - r.Cells("QtyCredited").Value
                End If
                ip = Nothing
            Else
                ' The loop stops at the first unknown product, and lines already set above keep
                ' their new quantities.
                MessageBox.Show("Can not find item", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit For
            End If
        Next

        Me.UpdateDisplay()

    End Sub

    ''' <summary>
    ''' Shows the pending credit totals of the loaded lines, or zero when no lines are loaded.
    ''' </summary>
    Private Sub UpdateDisplay()

        If Me.InvoiceDetails IsNot Nothing Then
            Me.lblSubtotal.Text = MoneyFormat(Me.InvoiceDetails.PendingCreditSubtotal)
            Me.lblTaxes.Text = MoneyFormat(Me.InvoiceDetails.PendingCreditTaxes)
            Me.lblTotal.Text = MoneyFormat(Me.InvoiceDetails.PendingCreditTotal)
        Else
            Me.lblSubtotal.Text = MoneyFormat(0)
            Me.lblTaxes.Text = Me.lblSubtotal.Text
            Me.lblTotal.Text = Me.lblSubtotal.Text
        End If

    End Sub


    ''' <summary>
    ''' Runs after every cell change; totals are recalculated first and the stored CreditReason is
    ''' then kept in step with the visible reason column.
    ''' </summary>
    Private Sub gridTransactions_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridTransactions.AfterCellUpdate
        Me.UpdateDisplay()
        If e.Cell.Column.Key = "CreditReasonDisplay" Then

            Dim lCredit As Integer = 0

            Try
                ' A blank or unparsable quantity counts as 0.
                lCredit = Integer.Parse(CStr(e.Cell.Row.Cells("qtyPendingCredit").Value))
            Catch ex As Exception
                lCredit = 0
            End Try

            ' A reason is stored only for lines with a quantity to credit; otherwise it is cleared
            ' to 0.
            If lCredit > 0 Then

                e.Cell.Row.Cells("CreditReason").Value = e.Cell.Value

            Else
                e.Cell.Row.Cells("CreditReason").Value = 0
            End If
        End If
        ' A quantity change stores the reason picked in the dropdown, or 0 when the quantity is
        ' gone or no reason has been picked.
        If e.Cell.Column.Key = "QtyPendingCredit" Then
            Dim lCredit As Integer = 0

            Try
                lCredit = Integer.Parse(CStr(e.Cell.Row.Cells("qtyPendingCredit").Value))
            Catch ex As Exception
                lCredit = 0
            End Try

            If lCredit > 0 Then
                If e.Cell.Row.Cells("CreditReasonDisplay").Value Is Nothing Then
                    e.Cell.Row.Cells("CreditReason").Value = 0
                Else
                    e.Cell.Row.Cells("CreditReason").Value = e.Cell.Row.Cells("CreditReasonDisplay").Value

                End If
            Else

                e.Cell.Row.Cells("CreditReason").Value = 0
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Closes without saving; the host receives OrderCancel with the resident.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dim tfg As New TFGlobals
        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
        RaiseEvent OrderCancel(Me._Resident)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim ErrMsg As String = String.Empty
        Dim boolSaved As Boolean = True
        ' With no lines loaded the save goes straight to closing and raises OrderSaved.
        If Me.InvoiceDetails Is Nothing = False Then

            Dim vid As InvoiceDetail
            For Each vid In Me.InvoiceDetails

                ''A change to a notation will flag the vid as dirty (at least in the next if condition)
                vid.CreditLineMessage = Me.txtComment.Text

                ' A reason value of 0 matches the blank first entry that PopulateCreditReasons
                ' puts in the dropdown.
                If vid.QtyPendingCredit > 0 AndAlso vid.CreditReason = 0 AndAlso Me._HaveCreditReasons Then
                    ErrMsg &= "Item " & vid.ProductOrderCode & " requires a reason be set." & vbNewLine
                End If
            Next

            ' Lines are written only when every credited line has a reason; otherwise nothing is
            ' saved and the screen stays open.
            If ErrMsg = String.Empty Then

                ' Unlink GridToTransaction DataContext to clear it
                Me.gridTransactions.DataSource = New libLockdown.InvoiceDetailList

                ' The list is written only when something in it changed; an untouched list counts
                ' as not saved.
                If Me.InvoiceDetails.IsDirty Then
                    ''If new record(s) totally empty/zero, list "IsDirty" will never set.  This was causing 0-qty new credit lines to show up
                    ''in the Enter a Resident Credit Order portion, and I blame that on not setting the comment...but must be cautious about
                    ''always returning with true here.  Placed this condition so only needs to return False is not dirty (could be a change
                    ''applied to the comment only than would occur in below block.
                    Me.InvoiceDetails.DBUpdate()

                Else
                    'In this circumstance we are okay, since the above does not set IsDirty as expected
                    boolSaved = False

                End If
            End If
        End If

        ' The screen closes only when validation passed, whether or not anything was written.
        If ErrMsg = String.Empty Then
            Dim tfg As New TFGlobals
            TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
        Else
            ''default icon here is .Information
            MessageBox.Show(ErrMsg, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' OrderSaved follows a write and OrderCancel follows a save with nothing to write; after a
        ' validation error neither event is raised.
        If boolSaved AndAlso ErrMsg = String.Empty Then
            RaiseEvent OrderSaved(Me, Me._Resident)
        ElseIf ErrMsg = String.Empty Then
            RaiseEvent OrderCancel(Me._Resident)

        End If
    End Sub

    ''' <summary>
    ''' The arrow keys commit the current row, move to the next cell, and reopen the editor only
    ''' when the user holds the credit permission that matches the active row's invoice being onsite
    ''' or offsite.
    ''' </summary>
    Private Sub gridTransactions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridTransactions.KeyDown
        Dim inv As Invoice

        ' Commit this char to cell, incase next cell is a drop down
        '  so that that drop down column shows everything starting with this character as an option,
        '  instead of everything

        Select Case e.KeyValue
            Case Keys.Up
                Me.gridTransactions.PerformAction(UltraGridAction.CommitRow, False, False)
                Me.gridTransactions.PerformAction(UltraGridAction.AboveCell, False, False)
                ' Marking the key as handled stops the grid from also applying its own arrow-key
                ' movement.
                e.Handled = True
                inv = Me._Invoices.Find(CLng(Me.gridTransactions.ActiveRow.Cells("InvoiceID").Value))
                If inv.IsOnsite AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteCreditEntry) Then
                    Me.gridTransactions.PerformAction(UltraGridAction.EnterEditMode, False, False)
                ElseIf Not inv.IsOnsite AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditEntry) Then
                    Me.gridTransactions.PerformAction(UltraGridAction.EnterEditMode, False, False)
                End If
            Case Keys.Down
                Me.gridTransactions.PerformAction(UltraGridAction.CommitRow, False, False)
                Me.gridTransactions.PerformAction(UltraGridAction.BelowCell, False, False)
                e.Handled = True
                inv = Me._Invoices.Find(CLng(Me.gridTransactions.ActiveRow.Cells("InvoiceID").Value))
                If inv.IsOnsite AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteCreditEntry) Then
                    Me.gridTransactions.PerformAction(UltraGridAction.EnterEditMode, False, False)
                ElseIf Not inv.IsOnsite AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditEntry) Then
                    Me.gridTransactions.PerformAction(UltraGridAction.EnterEditMode, False, False)
                End If
            Case Keys.Right
                Me.gridTransactions.PerformAction(UltraGridAction.CommitRow, False, False)
                ' Left and Right move in tab order, so they can wrap onto the next or previous
                ' row.
                Me.gridTransactions.PerformAction(UltraGridAction.NextCellByTab, False, False)
                e.Handled = True
                inv = Me._Invoices.Find(CLng(Me.gridTransactions.ActiveRow.Cells("InvoiceID").Value))
                If inv.IsOnsite AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteCreditEntry) Then
                    Me.gridTransactions.PerformAction(UltraGridAction.EnterEditMode, False, False)
                ElseIf Not inv.IsOnsite AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditEntry) Then
                    Me.gridTransactions.PerformAction(UltraGridAction.EnterEditMode, False, False)
                End If
            Case Keys.Left
                Me.gridTransactions.PerformAction(UltraGridAction.CommitRow, False, False)
                Me.gridTransactions.PerformAction(UltraGridAction.PrevCellByTab, False, False)
                e.Handled = True
                inv = Me._Invoices.Find(CLng(Me.gridTransactions.ActiveRow.Cells("InvoiceID").Value))
                If inv.IsOnsite AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteCreditEntry) Then
                    Me.gridTransactions.PerformAction(UltraGridAction.EnterEditMode, False, False)
                ElseIf Not inv.IsOnsite AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditEntry) Then
                    Me.gridTransactions.PerformAction(UltraGridAction.EnterEditMode, False, False)
                End If
        End Select
    End Sub
    Private Sub gridTransactions_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles gridTransactions.Enter

    End Sub
    ''' <summary>
    ''' Raised by Save after changed lines were written.
    ''' </summary>
    Public Event OrderSaved(ByVal Sender As Object, ByVal Entity As FinancialEntity)
    ''' <summary>
    ''' Raised by Close, and by Save when nothing had changed.
    ''' </summary>
    Public Event OrderCancel(ByVal Entity As FinancialEntity)

    ''' <summary>
    ''' Checks quantity edits before they are accepted; a cancelled edit leaves the cell at its
    ''' previous value.
    ''' </summary>
    Private Sub gridTransactions_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles gridTransactions.BeforeCellUpdate
        Dim prodlist As New InventoryProductList
        Dim prod As InventoryProduct

        Dim lqty, lCheck, lMax As Long
        Dim IsToCredit As Boolean = False

        If Me._AutoUpdateInProgress Then Exit Sub

        ' Only the quantity column is checked; other columns pass straight through.
        If e.Cell.Column.Key = "QtyPendingCredit" Then

            'ignore items we intend to ignore from credit adjustments (security SCP)
            If Me._IgnoredProducts.Contains(CStr(e.Cell.Row.Cells("ProductOrderCode").Value)) Then
                lqty = 0
                e.Cancel = True
                Return
            End If

            ''Order needed to be reversed in this line. True was ok in the past
            ' but I believe the comment is now being triggered which shouldn't happen, causing crash
            prodlist.DBFind(True, InventoryProductList.DBFindEnum.ByProductID, e.Cell.Row.Cells("ProductID").Value)

            If prodlist.Count > 0 Then
                prod = prodlist(0)
                ' The onsite flag of the product decides which of the two credit permissions is
                ' needed.
                If prod.IsOnsiteItem AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteCreditEntry) Then
                    IsToCredit = True
                ElseIf Not prod.IsOnsiteItem AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditEntry) Then
                    IsToCredit = True
                Else
                    lqty = 0
                    e.Cancel = True
                    Beep()
                End If

                If IsToCredit Then
                    ' Non-numeric text is let through here; KeyPress turns such cells back into 0
                    ' on the next keystroke.
                    If Not IsNumeric(e.Cell.Text) Then
                    Else

                        lqty = CLng(e.Cell.Text)

                        lCheck = 0
                        ' The upper limit is what is still creditable, for example 4 shipped with
                        ' 1 already credited gives 3.
                        lMax = CLng(e.Cell.Row.Cells("QtyShipped").Value - e.Cell.Row.Cells("QtyCredited").Value)

                        If lqty < 0 Then
                            lqty = 0
                            Beep()
                        Else
                            If lqty > lMax Then
                                lqty = lMax
                                Beep()
                            ElseIf lqty < lCheck Then
                                lqty = lCheck
                                Beep()
                            End If
                        End If
                        ' A typed value outside 0 to the limit is rejected rather than replaced,
                        ' so typing 5 against a limit of 3 beeps and keeps the old value.
                        If CLng(e.Cell.Text) <> lqty Then e.Cancel = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole quantity text when the editor opens, so the next digit typed replaces it
    ''' instead of being appended.
    ''' </summary>
    Private Sub gridTransactions_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridTransactions.AfterEnterEditMode
        If Me.gridTransactions.ActiveCell.Column.Key = "QtyPendingCredit" Then
            Me.gridTransactions.ActiveCell.SelStart = 0
            Me.gridTransactions.ActiveCell.SelLength = Me.gridTransactions.ActiveCell.Text.Length
        End If
    End Sub

    Private Sub gridTransactions_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridTransactions.KeyPress
        If Not Me.gridTransactions.ActiveCell Is Nothing Then
            ' An empty or non-numeric quantity cell is forced to 0 before the keystroke lands. The flag
            ' keeps BeforeCellUpdate from vetoing this reset.
            If Me.gridTransactions.ActiveCell.Column.Key = "QtyPendingCredit" AndAlso Not IsNumeric(Me.gridTransactions.ActiveCell.Text) Then
                Me._AutoUpdateInProgress = True
                Me.gridTransactions.ActiveCell.Value = 0
                Me._AutoUpdateInProgress = False
            End If
        End If
    End Sub

    Private Sub gridTransactions_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridTransactions.GotFocus
    End Sub

    Private Sub UltraLabel4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraLabel4.Click
    End Sub

    ''' <summary>
    ''' Opens the help page through the shell, which hands the address to the default handler.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim myProcess As New Process
        myProcess.StartInfo.FileName = "http://www.vendorhelp.example/help/ResidentCreditOrder.html"
        myProcess.Start()
    End Sub


    ''' <summary>
    ''' Builds the dropdown used by the reason column from active normal credit reasons, local ones
    ''' for onsite orders and imported ones otherwise, and sets _HaveCreditReasons.
    ''' </summary>
    Private Sub PopulateCreditReasons()
        Dim vl As New ValueList
        Dim vli As ValueListItem
        Dim crl As New CreditReasonList
        Dim credits As New ArrayList
        Dim available As New ArrayList
        Dim selected As CreditReason

        Dim vid As InvoiceDetail
        ' Collects the distinct reason IDs already stored on the loaded lines; IDs of 0 or less
        ' are skipped.
        For Each vid In Me.InvoiceDetails
            If vid.CreditReason > 0 And Not credits.Contains(vid.CreditReason) Then
                credits.Add(vid.CreditReason)
            End If
        Next

        If Me._Invoice.IsOnsite Then

            'show onsite credit reasons
            crl.DBFind(True, CreditReasonList.DBFindEnum.LocalActiveNormalCreditReasons, 1)
        Else
            'show online credit reasons
            crl.DBFind(True, CreditReasonList.DBFindEnum.ImportedActiveNormalCreditReasons, 1)
        End If

        If crl.Count > 0 Then
            For Each selected In crl
                ' Collects the distinct positive IDs among the active reasons.
                If selected.CreditReasonID > 0 And Not available.Contains(selected.CreditReasonID) Then
                    available.Add(selected.CreditReasonID)
                End If
            Next
        End If

        If Me._Invoice.IsOnsite Then
            'show onsite credit reasons
            crl.DBFind(True, CreditReasonList.DBFindEnum.LocalActiveNormalCreditReasons, 1)
        Else
            'show online credit reasons
            crl.DBFind(True, CreditReasonList.DBFindEnum.ImportedActiveNormalCreditReasons, 1)
        End If

        ' The list is reloaded and sorted by description so the dropdown is alphabetical.
        crl.ActivateFilter("", "CodeDescription asc", DataViewRowState.CurrentRows)
        Me._HaveCreditReasons = False
        vli = New Infragistics.Win.ValueListItem
        ' The blank first entry has value 0, which means no reason both here and in the Save
        ' check.
        vli.DisplayText = " "
        vli.DataValue = 0
        vl.ValueListItems.Add(vli)

        If crl.Count > 0 Then
            For Each o As CreditReason In crl
                ' Only reasons of the reloaded list are added, so the dropdown holds nothing but
                ' entries from that list.
                If credits.Contains(o.CreditReasonID) Or available.Contains(o.CreditReasonID) Then
                    vli = New Infragistics.Win.ValueListItem
                    vli.DisplayText = o.CodeDescription
                    vli.DataValue = o.CreditReasonID
                    vl.ValueListItems.Add(vli)
                    Me._HaveCreditReasons = True
                End If
            Next
        End If

        gridTransactions.DisplayLayout.Bands(0).Columns("CreditReasonDisplay").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        gridTransactions.DisplayLayout.Bands(0).Columns("CreditReasonDisplay").ValueList = vl
    End Sub

    ''' <summary>
    ''' The label names the next action, so it reads "Hide Reasons" while the column is visible.
    ''' </summary>
    Private Sub lblShowCreditReasons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowCreditReasons.Click
        If Not Me.gridTransactions.DisplayLayout.Bands(0).Columns("CreditReasonDisplay").Hidden Then
            Me.lblShowCreditReasons.Text = "Show Reasons"
        Else
            Me.lblShowCreditReasons.Text = "Hide Reasons"
        End If
        'Commit row to allow toggling between hide/show twice without forcing to lose focus
        Me.gridTransactions.PerformAction(UltraGridAction.CommitRow, False, False)
        Me.gridTransactions.DisplayLayout.Bands(0).Columns("CreditReasonDisplay").Hidden = Not Me.gridTransactions.DisplayLayout.Bands(0).Columns("CreditReasonDisplay").Hidden

        Me.gridTransactions.DisplayLayout.Bands(0).Columns("CreditReasonDisplay").PerformAutoResize()
        Me.gridTransactions.DisplayLayout.Bands(0).Columns("ProductDescription").PerformAutoResize()
    End Sub

    ''' <summary>
    ''' Gives lines that have no stored reason the default reason, and copies stored reasons into
    ''' the dropdown column of the other lines.
    ''' </summary>
    Private Sub InitCreditReasons()
        Dim crid As Integer
        Dim scheckid As New Guid
        Dim crl As CreditReasonList

        'init default credit reason
        If Me._Invoice.IsOnsite Then
            'check this customer in cdl
            Dim cdl As New CustomerDetailList
            cdl.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""))
            If cdl.Count > 0 Then
                scheckid = cdl.Item(0).DefaultNormalCreditReason
            Else
                scheckid = Guid.Empty
            End If
        Else
            'online orders dont have individual customers.
            Try
                ' A blank or malformed option string makes the Guid constructor throw, which
                ' leaves Guid.Empty.
                scheckid = New Guid(GlobalSettings.UserOptions.OrderCreditReasonDefaultNormalReason(""))
            Catch ex As Exception
                scheckid = Guid.Empty
            End Try
        End If

        crl = New CreditReasonList
        ' The GUID is turned into a CreditReasonID; when no reason matches, crid stays 0.
        crl.DBFind(True, CreditReasonList.DBFindEnum.AllCurrentByGuid, scheckid)
        If crl.Count > 0 Then
            crid = crl.Item(0).CreditReasonID
        Else
            crid = 0
        End If


        Dim row As UltraGridRow
        For Each row In Me.gridTransactions.Rows
            If row.Cells("CreditReason").Value = 0 Then 'we have no current value, so use default.
                ' No default is written when none is configured; a configured GUID that matched no
                ' reason still writes 0.
                If scheckid <> Guid.Empty Then
                    row.Cells("CreditReason").Value = crid
                    row.Cells("CreditReasonDisplay").Value = crid
                End If
            Else                                    'we have current value, so set it.
                ' Copying the stored value into the visible column lets the dropdown show each
                ' line's existing reason.
                row.Cells("CreditReasonDisplay").Value = row.Cells("CreditReason").Value
            End If

        Next
    End Sub


End Class
