' Lists residents for creating orders or credits and passes the resident the user picks, by grid
' double-click or account search, to the order-entry or credit screen. Start does the setup: in
' order mode it starts a 15-second timer, then loads residents, fills the two restriction combos,
' refreshes visibility and may prompt about today's resident import. IsCredit should be set before
' Start, since Start, UpdateDisplay and the selection handlers all branch on _IsCredit. Visibility
' depends on the shared _bScanning flag and on how many residents are loaded; BindResidentGrid
' always ends by calling UpdateDisplay.
Imports libLockdown

Partial Public Class ucResidentOrders
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Only one resident ID column stays visible: RFID wristbands hide ResidentIDString, and
        ' every other ID type hides PhoneOrderID.
        If Globals.GlobalSettings.UserOptions.ResidentWristbandIDType = FinancialEntity.ResidentIDTypes.RFIDTag Then
            Me.gridResidents.DisplayLayout.Bands(0).Columns("ResidentIDString").Hidden = True
        Else
            Me.gridResidents.DisplayLayout.Bands(0).Columns("PhoneOrderID").Hidden = True
        End If
    End Sub

    Private Sub UpdateDisplay()
        ' cmdScan's visibility is worked out first because the next two buttons copy it, so
        ' scan-to-file and import can never show in credit mode.
        Me.cmdScan.Visible = Globals.GlobalSettings.UserOptions.ScannerPresent AndAlso Not IsCredit
        Me.cmdScanToFile.Visible = Globals.GlobalSettings.UserOptions.ScanToFile AndAlso Me.cmdScan.Visible
        Me.cmdImportFile.Visible = Globals.GlobalSettings.UserOptions.ScanFromFile AndAlso Me.cmdScan.Visible
        ' While scanning, the grid and order preview labels give way to the scan prompts;
        ' FinishScanning clears this flag.
        If _bScanning Then
            Me.lblScanSheet.Visible = True
            Me.CmdScanStop.Visible = True
            Me.lblScanResident.Visible = True
            Me.gridResidents.Visible = False
            Me.lblPreviewOrder.Visible = False
            Me.lblPreviewSummary.Visible = False
            Me.lblPreOrderQty.Visible = False
        Else
            Me.lblScanSheet.Visible = False
            Me.CmdScanStop.Visible = False
            Me.lblScanResident.Visible = False
            ' With no residents loaded, grid visibility is left alone here; BindResidentGrid has
            ' already hidden the grid in that case.
            If Residents.Count > 0 Then
                Me.gridResidents.Visible = True
                If Not _IsCredit Then
                    Me.lblPreviewOrder.Visible = True
                    Me.lblPreviewSummary.Visible = True
                    Me.lblPreOrderQty.Visible = True
                    If Globals.GlobalSettings.UserOptions.EnableManualRestrictionPosting Then
                        Me.lblPostingRestriction.Visible = True
                        Me.cmbRestrictions.Visible = True
                    Else
                        Me.lblPostingRestriction.Visible = False
                        Me.cmbRestrictions.Visible = False
                    End If
                    ' The count must exceed 1 because item 0 is always the blank placeholder added
                    ' by LoadPostOnlyRestrictions.
                    If Me.cmbOnlyRestrictions.Items.Count > 1 Then
                        ' The Top check makes the 30-pixel shift happen once. For example, with
                        ' the combo at Top 100 the grid moves to 130 and loses 30 in height; later
                        ' calls find Top = 130 and skip it, so the grid does not keep shrinking.
                        If Me.gridResidents.Top <> Me.cmbOnlyRestrictions.Top + 30 Then
                            Me.gridResidents.Top = Me.cmbOnlyRestrictions.Top + 30
                            Me.gridResidents.Height = Me.gridResidents.Height - 30
                        End If
                        Me.cmbOnlyRestrictions.Visible = True
                        Me.lblPostingOnlyRestriction.Visible = True
                    Else
                        Me.cmbOnlyRestrictions.Visible = False
                        Me.lblPostingOnlyRestriction.Visible = False
                    End If
                Else
                    lblPostingRestriction.Visible = False
                    cmbRestrictions.Visible = False
                    cmbOnlyRestrictions.Visible = False
                    lblPostingOnlyRestriction.Visible = False
                End If
            End If
        End If
    End Sub

    Private Sub LoadPostOnlyRestrictions()
        ' A blank first item with a Nothing value lets the user choose no restriction, and index 0
        ' makes it the default.
        Me.cmbOnlyRestrictions.Items.Clear()
        Dim BlankItem As New Infragistics.Win.ValueListItem
        BlankItem.DisplayText = " "
        BlankItem.DataValue = Nothing
        cmbOnlyRestrictions.Items.Add(BlankItem)
        Dim R As New RestrictionList
        R.DBFind(RestrictionList.DBFindEnum.All)

        For Each item As Restriction In R
            ' Only transactional restrictions that post only the items within them are listed.
            ' LoadRestrictions requires Not PostOnlyItemsWithin, so no restriction can appear in
            ' both combos.
            If item.TransactionalRestriction And item.PostOnlyItemsWithin Then
                BlankItem = New Infragistics.Win.ValueListItem
                BlankItem.DisplayText = item.Name
                BlankItem.DataValue = item
                cmbOnlyRestrictions.Items.Add(BlankItem)
            End If
        Next
        Me.cmbOnlyRestrictions.SelectedIndex = 0
    End Sub

    Private Sub LoadRestrictions()
        cmbRestrictions.Items.Clear()
        Dim BlankItem As New Infragistics.Win.ValueListItem
        BlankItem.DisplayText = " "
        BlankItem.DataValue = Nothing
        cmbRestrictions.Items.Add(BlankItem)
        Dim R As New RestrictionList
        R.DBFind(RestrictionList.DBFindEnum.All)

        For Each item As Restriction In R
            ' Auto-assign transactional restrictions without the post-only rule go here, each
            ' shown by Name and carrying the Restriction object as its value.
            If item.TransactionalRestriction And item.IsAutoAssign And Not item.PostOnlyItemsWithin Then
                BlankItem = New Infragistics.Win.ValueListItem
                BlankItem.DisplayText = item.Name
                BlankItem.DataValue = item
                cmbRestrictions.Items.Add(BlankItem)
            End If
        Next
        cmbRestrictions.SelectedIndex = 0
    End Sub

#Region "  Properties  "
    Public Property IsCredit() As Boolean
        Get
            Return _IsCredit
        End Get
        Set(ByVal value As Boolean)
            ' The setter changes captions and preview labels at once; lists and other controls
            ' only follow the new mode when Start or UpdateDisplay runs again.
            _IsCredit = value
            If _IsCredit Then
                Me.lblPickInmate.Text = "Create a Credit For:"
                Me.lblDoubleClick.Text = "Double-click on a Credit"
                Me.lblPreviewSummary.Visible = False
                Me.lblPreviewOrder.Visible = False
                Me.lblPreOrderQty.Visible = False
            Else
                Me.lblPickInmate.Text = "Create an Order For:"
                Me.lblDoubleClick.Text = "Double-click on an Order"
                Me.lblPreviewSummary.Visible = True
                Me.lblPreviewOrder.Visible = True
                Me.lblPreOrderQty.Visible = True
            End If
        End Set
    End Property

    Private ByPassExceptions As Boolean = False
    ''' <summary>
    ''' True while a scan is in progress; UpdateDisplay shows the scan prompts instead of the grid
    ''' while it is set.
    ''' </summary>
    Private _bScanning As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so handlers can attach to its Tick; Start sets its interval and starts
    ''' it only in order mode.
    ''' </summary>
    Private WithEvents OrderingEnabledCheckTimer As New Timer
#End Region

    Public Sub FinishScanning()
        ' The flag is cleared before Start so the UpdateDisplay calls inside Start bring the grid
        ' back instead of the scan prompts.
        _bScanning = False
        Start()
    End Sub

    Public Sub Start()
        ' Credit mode opens the account finder's full menu and cross-facility search. Order mode
        ' applies the current BlockOrdering state right away and starts the polling timer.
        If _IsCredit Then
            Me.UcAccountFind1.ContextMenuDisabled = False
            Me.UcAccountFind1.ShowFullMenu = True
            Me.UcAccountFind1.SearchAllFacilitiesDisabled = False
            Me.picSearch.Visible = True
            Me.UcAccountFind1.Refresh()
            Me.lblPostingRestriction.Visible = False
            Me.cmbRestrictions.Visible = False
            Me.cmbOnlyRestrictions.Visible = False
        Else
            ' 15000 ms means the timer ticks every 15 seconds.
            OrderingEnabledCheckTimer.Interval = 15000
            UpdateCollectPostingDisplay()
            OrderingEnabledCheckTimer.Start()
        End If
        Me.UcAccountFind1.AutoSelectNextControl = False
        Me.UcAccountFind1.Focus()
        ' LoadResidents already calls UpdateDisplay through BindResidentGrid, but the combos are
        ' filled only after it. UpdateDisplay runs again here so the cmbOnlyRestrictions item
        ' count it reads is current.
        Me.LoadResidents()
        Me.LoadRestrictions()
        Me.LoadPostOnlyRestrictions()
        Me.UpdateDisplay()
        If Globals.GlobalSettings.UserOptions.PromptResidentImport Then
            ' Only the date parts are compared. Any answer other than Yes, including Cancel or
            ' closing the box, asks the display stack to close this screen.
            If Globals.GlobalSettings.UserOptions.LastResidentImport.Date <> Date.Now.Date Then
                If MessageBox.Show("You have not imported residents today.  Balances may not be correct." & Environment.NewLine & _
                    "Do you still want to continue?  ", "Lockdown", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                    DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me)
                End If
            End If
        End If
        ' When onsite and offsite posting are separate, the send button is relabelled for offsite
        ' and a second onsite button appears.
        If Globals.GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate Then
            Me.cmdSend.Text = "Post Offsite"
            Me.cmdSend.Font = New Drawing.Font("Arial", 10.5, Drawing.FontStyle.Bold)
            Me.cmdPostOnsite.Visible = True
        Else
            Me.cmdPostOnsite.Visible = False
        End If

        If IsCredit Then
            If Globals.GlobalSettings.UserOptions.CreditWithWarehouseReceiptView Then
                Me.txtWarehouseReceipt.Visible = True
                ' Focus goes to the warehouse receipt box, replacing the focus given to the
                ' account finder earlier in Start.
                Me.txtWarehouseReceipt.Focus()
                Me.lblWarehouseReceipt.Visible = True
            End If
        End If

    End Sub

    Private Sub UpdateCollectPostingDisplay()
        ' BlockOrdering disables every control that could start or change an order and shows the
        ' posting-in-progress label in their place.
        If Globals.GlobalSettings.UserOptions.BlockOrdering Then
            Me.cmdDelete.Enabled = False
            Me.cmdDeleteAll.Enabled = False
            Me.lblOR.Visible = False
            Me.cmdSend.Enabled = False
            Me.cmdPostOnsite.Enabled = False
            Me.UcAccountFind1.Enabled = False
            Me.gridResidents.Enabled = False
            Me.lblPostingInProgress.Visible = True
        Else
            Me.cmdDelete.Enabled = True
            Me.cmdDeleteAll.Enabled = True
            ' lblOR follows lblDoubleClick, so it shows only when the double-click prompt does.
            Me.lblOR.Visible = Me.lblDoubleClick.Visible
            Me.cmdSend.Enabled = True
            Me.cmdPostOnsite.Enabled = True
            Me.UcAccountFind1.Enabled = True
            Me.gridResidents.Enabled = True
            Me.lblPostingInProgress.Visible = False
        End If
    End Sub

    Private Sub BindResidentGrid()
        If Residents.Count > 0 Then
            Me.gridResidents.BeginUpdate()
            ' Any previous grid selection is cleared before rebinding. Errors raised while
            ' clearing are caught and ignored, so binding still goes ahead.
            Try
                If Me.gridResidents.Selected Is Nothing Then
                Else
                    If Me.gridResidents.Selected.Rows.Count > 0 Then
                        Me.gridResidents.Selected.Rows.Clear()
                    End If
                End If
            Catch ex As Exception
            End Try
            Me.gridResidents.Visible = True
            If Not _IsCredit Then
                Me.lblPreviewOrder.Visible = True
                Me.lblPreviewSummary.Visible = True
                Me.lblPreOrderQty.Visible = True
            End If
            Me.lblOR.Visible = True
            Me.lblDoubleClick.Visible = True
            ' The grid is bound to the shared Residents list, so it shows whatever the last DBFind
            ' loaded.
            Me.gridResidents.DataSource = Residents
            Me.gridResidents.DataBind()
            ' EndUpdate is reached only in this branch, matching the BeginUpdate at the top of it.
            Me.gridResidents.EndUpdate()
        Else
            Me.gridResidents.Visible = False
            Me.lblPreviewOrder.Visible = False
            Me.lblPreviewSummary.Visible = False
            Me.lblPreOrderQty.Visible = False
            Me.lblOR.Visible = False
            Me.lblDoubleClick.Visible = False
        End If
        UpdateDisplay()
    End Sub

    Public Sub LoadResidents()
        Dim r As New RestrictionList
        Dim rr As RestrictionRuleList
        ' Users without the Restrictions permission are limited to the primary resident
        ' restriction and its rules. Users with it pass r unfilled and rr as Nothing.
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Restrictions) Then
            r.DBFind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction)
            rr = Globals.GlobalSettings.PrimaryListRules
        End If
        If _IsCredit Then
            ' In credit mode, a user without the Restrictions permission at a site with more than
            ' one facility gets the pending-credit query, keyed by the default and indigent sale
            ' entity IDs. Every other case loads the active Resident group with r and rr.
            If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Restrictions) AndAlso Globals.GlobalSettings.Facilities.Count > 1 Then
                Me.Residents.DBFind(True, FinancialEntityList.DBFindEnum.WithPendingCreditForSaleEntities, Globals.GlobalSettings.UserOptions.DefaultSaleEntityID, Globals.GlobalSettings.UserOptions.IndigentSalesEntityID, False)
            Else
                Me.Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, False, r, rr)
            End If
        Else
            Me.Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, False, r, rr)
        End If

        If Me.Residents.Count > 0 Then
            Me.gridResidents.Visible = True
            If Not IsCredit Then
                Me.lblPreviewOrder.Visible = True
                Me.lblPreviewSummary.Visible = True
                Me.lblPreOrderQty.Visible = True
            End If
        End If

        ' Binding also sets the labels for an empty result and ends with UpdateDisplay.
        BindResidentGrid()

    End Sub
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me)
    End Sub

    Private Sub ShowOrderCreditScreen()
        ' Ask the parent Form1's display stack for the credit screen, give it the current entity,
        ' then call its Start.
        Me._ucOrderCredit = DirectCast(DirectCast(Me.ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.OrderCredit, False), ucOrderCredit)
        Me._ucOrderCredit.Resident = _CurrentEntity
        Me._ucOrderCredit.Start()
    End Sub

    Private Sub ShowOrderEditScreen()
        ' The order screen receives the entity and the credit flag before its Start is called.
        Me._ucOrderEntry = DirectCast(DirectCast(Me.ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Orders, False), ucOrders)
        Me._ucOrderEntry.Resident = _CurrentEntity
        Me._ucOrderEntry.IsCredit = _IsCredit
        Me._ucOrderEntry.Start()
    End Sub
    Private Sub gridResidents_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridResidents.DoubleClick
        If Me.gridResidents.Selected.Rows.Count > 0 Then
            ' Only the first selected row is used. Its EntityID cell text, for example "1234", is
            ' converted with CLng to 1234 and looked up in Residents.
            _CurrentEntity = Me.Residents.Find(CLng(gridResidents.Selected.Rows(0).Cells("EntityID").Text))
            If _IsCredit Then
                ShowOrderCreditScreen()
            Else
                ShowOrderEditScreen()
            End If
        End If
    End Sub

    Private Sub UcAccountFind1_ResidentSelected(ByVal Inmate As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' The block applies only when the option is on and the entity is an inactive member of the
        ' Resident group; other groups pass through even when inactive.
        If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso Not Inmate.IsActive AndAlso Inmate.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            MsgBox("The resident " & Inmate.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            Me.UcAccountFind1.Clear()
            Me.UcAccountFind1.Focus()
        Else
            _CurrentEntity = Inmate
            ' An uncommitted selection only records _CurrentEntity; a screen opens only once the
            ' finder reports a committed choice.
            If Committed Then
                If _IsCredit Then
                    ShowOrderCreditScreen()
                Else
                    ShowOrderEditScreen()
                End If
            End If
        End If
    End Sub

    Private Sub UcAccountFind1_ResidentNotFound(ByVal SearchField As String) Handles UcAccountFind1.ResidentNotFound
        MsgBox("Resident not found.")
    End Sub

    Private Sub CmdClose_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.GotFocus
        ' When focus reaches the close button, the finder's TabIndex moves to 3; entering the
        ' finder sets it back to 0, so tab order follows where the user is.
        Me.UcAccountFind1.TabIndex = 3
    End Sub

    Private Sub UcAccountFind1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcAccountFind1.Enter
        Me.UcAccountFind1.TabIndex = 0
    End Sub

    Private Sub PrintOrderReceipt(ByVal Destination As modPrinting.ViewPrintEnum, ByVal InvoiceTrans As Long, ByVal Entity As FinancialEntity)
        Dim invoicedetails As New InvoiceDetailList
        Dim Invoices As New InvoiceList
        Dim transactions As New TransactionList
        Dim entities As New FinancialEntityList
        ' The receipt report takes an entity list, so the single entity is wrapped in one.
        entities.DBAddToList(Entity)
        ' The chain runs from the transaction ID to that transaction's InvoiceID, then to the
        ' invoice, then to its details dated between DateFinalized and one day later.
        transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceTrans)
        Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, transactions(0).InvoiceID)
        If Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat = InventoryReceiptFormats.InventoryReceiptTypes.Mobile55MM Then
            invoicedetails.DBFind(True, libLockdown.InvoiceDetailList.DBFindEnum.ByInvoiceID, Invoices(0).InvoiceID, 0, Invoices(0).DateFinalized, Invoices(0).DateFinalized.AddDays(1))
        Else
            invoicedetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, Invoices(0).InvoiceID, 0, Invoices(0).DateFinalized, Invoices(0).DateFinalized.AddDays(1))
        End If

        Dim ReceiptCopies As Integer = Globals.GlobalSettings.UserOptions.ImmediateOnsitePostingReceiptCopies
        ' Copy counts below 1 become 1. With 3 copies the loop prints three times with a 5-second
        ' pause after the first and second, about 10 seconds of waiting in all, and no pause after
        ' the last copy.
        If ReceiptCopies < 1 Then ReceiptCopies = 1
        For x As Integer = 1 To ReceiptCopies
            modReports.RunPrintInvoiceReceipts(Destination, modReports.SortOrder.ByHousing, Invoices(0), entities, invoicedetails, False)
            If x <> ReceiptCopies Then System.Threading.Thread.Sleep(5000)
        Next

    End Sub

End Class
