' Lets a user charge one resident for several of their saved repeat bills at once, by entering a
' quantity or total per grid row and posting the rows together as one combined bill. Setting
' Resident fills the name label, and a timer tick loads the current user's saved transactions into
' the grid. Grid edit events keep each row's TotalAmount and the running total label in step, with
' a numeric box laid over TotalAmount cells while they are edited. Save checks the rows, refuses
' funds the resident is restricted from, may route phone-card amounts through a selection dialog,
' posts the bill and prints a receipt.
Option Strict Off
Option Explicit On
Imports Infragistics.Win
Public Class frmRepeatBillCombo
    ''' <summary>
    ''' When True, AfterCellUpdate skips all recalculation of row totals and the total label.
    ''' </summary>
    Dim _BindInProgress As Boolean = False
    ''' <summary>
    ''' Set only while the Qty case of AfterCellUpdate writes TotalAmount, so an update nested
    ''' inside that write cannot start the Qty calculation again.
    ''' </summary>
    Dim _AutoMarkInProgress As Boolean = False
    ''' <summary>
    ''' The resident being billed; cmdSave refuses to post anything while it is Nothing.
    ''' </summary>
    Private _Resident As libLockdown.FinancialEntity

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.NoteIcon
    End Sub
    ''' <summary>
    ''' Setting the resident refreshes the name label at once, so callers need no separate
    ''' UpdateDisplay call.
    ''' </summary>
    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Resident = _Resident
        End Get
        Set(ByVal Value As libLockdown.FinancialEntity)
            _Resident = Value
            UpdateDisplay()
        End Set
    End Property

    ''' <summary>
    ''' Shows the grid only when RepeatBills has rows and hides it otherwise; any error is shown in
    ''' a message box rather than raised to the caller.
    ''' </summary>
    Private Function BindGrid()
        Try

            If RepeatBills.count > 0 Then
                ' Selected rows are cleared before rebinding so no selection carries over to the
                ' reloaded rows.
                If Not gridRepeatBills.Selected Is Nothing Then
                    If gridRepeatBills.Selected.Rows.Count > 0 Then
                        gridRepeatBills.Selected.Rows.Clear()

                    End If
                End If
                gridRepeatBills.Visible = True
                ' Binding a fresh empty list first means the next assignment is a change of
                ' source, so the grid rebinds even when RepeatBills is the object it already
                ' holds.
                gridRepeatBills.DataSource = New libLockdown.SavedTransactionList
                gridRepeatBills.DataSource = RepeatBills
            Else
                gridRepeatBills.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' With no resident the label is blanked, so a name from an earlier resident does not remain.
    ''' </summary>
    Public Sub UpdateDisplay()
        If Not _Resident Is Nothing Then
            lblResidentID.text = _Resident.DisplayName
        Else
            lblResidentID.Text = ""
        End If
    End Sub
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds one parameter set per row with a positive TotalAmount, checks fund restrictions for
    ''' the pay-to entities, then posts everything in one BillInternalCombo call and prints the
    ''' receipt. Rows at zero are skipped, so ValidForm must first confirm that at least one row is
    ''' positive.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Cancel As Boolean
        Dim Vendors As New libLockdown.FinancialEntityList
        Dim Ven As libLockdown.FinancialEntity
        Dim CheckNum As Integer
        Dim InvalidAmount As Boolean = False
        Dim PCAmount As Long = 0
        Dim RestrictionAssignment As libLockdown.RestrictionAssignment
        Dim Restriction As New libLockdown.RestrictionList
        Dim RestrictionRule As libLockdown.RestrictionRule
        Dim RestrictionFund As libLockdown.RestrictionFund
        Dim RestrictionAssignmentList As New libLockdown.RestrictionAssignmentList
        Dim RestrictionRuleList As New libLockdown.RestrictionRuleList
        Dim RestrictionFundList As New libLockdown.RestrictionFundList
        Dim Found As Boolean = True
        Dim VendIDs As String = ""
        Dim VendCount As Integer = 0

        If Not ValidForm() Then Exit Sub

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Cancel = False
        If Not _Resident Is Nothing Then

            Dim BillParams As ArrayList = New ArrayList
            Dim WFMessage As frmWait = New frmWait()
            Try
                WFMessage.Message = "Checking Resident's Restrictions..."
                WFMessage.Show()
                WFMessage.Refresh()
                ' Loads the restricted funds of fund group 1 once, before the rows are walked.
                RestrictionFundList.DBFind(True, libLockdown.RestrictionFundList.DBFindEnum.FundGroupID, 1)
                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridRepeatBills.Rows
                    ' Amounts in the grid are scaled by 100 before posting, so a TotalAmount of
                    ' 12.50 becomes 1250.
                    If row.Cells("TotalAmount").Value > 0 Then

                        Dim CurParam As libLockdown.BillInternalParameters = New libLockdown.BillInternalParameters
                        ' The list loaded so far is searched before the database, so a row whose
                        ' entity an earlier row already loaded skips the query.
                        Ven = Vendors.Find(CLng(row.Cells("EntityID").Value))
                        If Ven Is Nothing Then
                            Vendors.DBFind(False, libLockdown.FinancialEntityList.DBFindEnum.EntityID, row.Cells("EntityID").Value)
                            Ven = Vendors.Find(CLng(row.Cells("EntityID").Value))
                        End If
                        If Ven Is Nothing Then Throw New Exception("Cannot find Pay To Entity")
                        CurParam.PayToEntity = Ven
                        CurParam.Comment = CStr(row.Cells("Comment").Value)
                        ' Every bill in the combo draws on the cash drawer's bank account.
                        CurParam.BankAccountID = libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID
                        ' For a vendor that collects sales tax the whole amount is posted as
                        ' taxable with the vendor's percentage; otherwise it is all non-taxable.
                        If Ven.CollectSalesTax = True Then
                            CurParam.Type = libLockdown.Transaction.BillTypeEnum.SalesFeesWithSalesTax
                            CurParam.SalesTaxInPrice = Ven.SalesTaxInPrice
                            CurParam.NonTaxableAmount = 0
                            CurParam.TaxableAmount = row.Cells("TotalAmount").Value * 100
                            CurParam.TaxPercent = Ven.SalesTaxPercent
                        Else
                            CurParam.Type = libLockdown.Transaction.BillTypeEnum.SalesFees
                            CurParam.NonTaxableAmount = row.Cells("TotalAmount").Value * 100
                            CurParam.TaxableAmount = 0
                        End If
                        ' Rows paying the entity returned by PhoneCardFund are flagged through
                        ' InvalidAmount, and their scaled amounts are summed into PCAmount for the
                        ' phone-card check below.
                        If CurParam.PayToEntity.EntityID = libLockdown.Globals.GlobalSettings.UserOptions.PhoneCardFund("") Then
                            InvalidAmount = True
                            PCAmount += row.Cells("TotalAmount").Value * 100
                        End If
                        BillParams.Add(CurParam)
                        ' Builds a quoted, comma-separated ID list for the filter below; for
                        ' entities 12 and 40 it reads '12','40'. A repeated entity is listed
                        ' twice, which the IN filter tolerates.
                        If VendCount > 0 Then
                            VendIDs = VendIDs & ",'" & CStr(CurParam.PayToEntity.EntityID) & "'"
                        Else
                            VendIDs = "'" & CStr(CurParam.PayToEntity.EntityID) & "'"
                        End If
                        VendCount += 1

                    End If
                Next
                'Check to see if vendors are not restricted 
                If Not RestrictionFundList Is Nothing Then
                    ' Keeps only the restricted funds whose FundID matches a pay-to entity being
                    ' billed.
                    RestrictionFundList.ActivateFilter("FundID IN (" & VendIDs & ")", "", DataViewRowState.CurrentRows)

                    If RestrictionFundList.Count > 0 Then
                        For Each RestrictionFund In RestrictionFundList


                            ' Only active restrictions are kept, and only the first is checked for
                            ' assignments and rules.
                            Restriction.dbfind(True, libLockdown.RestrictionList.DBFindEnum.ByID, RestrictionFund.RestrictionID)
                            Restriction.ActivateFilter("IsActive = TRUE", "", DataViewRowState.CurrentRows)
                            If Not Restriction Is Nothing Then
                                If Restriction.Count > 0 Then
                                    RestrictionAssignmentList.DBFind(libLockdown.RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, Restriction(0).RestrictionID)
                                    RestrictionRuleList.DBFind(True, libLockdown.RestrictionRuleList.DBFindEnum.ByRestrictionID, Restriction(0).RestrictionID)

                                    If Not RestrictionAssignmentList Is Nothing Then
                                        If Not RestrictionRuleList Is Nothing Then

                                            ' After this filter, any assignment left ties this
                                            ' resident to the restriction, and one is enough to
                                            ' block the bill.
                                            RestrictionAssignmentList.ActivateFilter("EntityID = " & _Resident.EntityID, "", DataViewRowState.CurrentRows)
                                            For Each RestrictionAssignment In RestrictionAssignmentList
                                                Found = False
                                            Next
                                            ' Rules are checked only when no direct assignment was
                                            ' found; any rule matching the resident also blocks
                                            ' the bill.
                                            If Found Then
                                                For Each RestrictionRule In RestrictionRuleList
                                                    If RestrictionRule.IsMatch(Resident) Then
                                                        Found = False
                                                    End If
                                                Next
                                            End If

                                            ' A blocked fund ends the save before anything is
                                            ' posted, and the dialog stays open so the user can
                                            ' remove that fund's rows.
                                            If Found = False Then
                                                WFMessage.Close()

                                                MsgBox(_Resident.Name & " is restricted from being billed to the " & libLockdown.Globals.GlobalSettings.SiteFunds.Find(RestrictionFund.FundID).Name & " fund." & vbCrLf & _
                                                "The resident wasn't charged.  Please remove any bills to this fund and try the transaction again.", vbCritical + vbOKOnly, "Resident Restricted")
                                                Exit Sub
                                            End If

                                        End If
                                    End If
                                End If
                            End If

                        Next
                    End If
                End If

                ' The wait window closes before any dialog below, so it cannot sit over the
                ' phone-card selection or a message.
                WFMessage.Close()

                ' Found is still True here only when no checked fund blocked the resident.
                If BillParams.Count > 0 AndAlso Found = True Then
                    ' The phone-card dialog opens only when a phone-card row exists, a phone-card
                    ' group is set up, and the resident's primary balance on the drawer account
                    ' covers PCAmount; e.g., a balance of 2000 covers a PCAmount of 1500.
                    If InvalidAmount And libLockdown.Globals.GlobalSettings.UserOptions.PhoneCardGroup("") <> "" And _Resident.GetPrimaryAccountBalance(libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID) >= PCAmount Then
                        Dim FormPhoneSelection As frmPhoneCardSelection
                        Dim Comment As String
                        FormPhoneSelection = New frmPhoneCardSelection
                        Comment = "Combo Bill"

                        ' The selection form gets the resident and the scaled phone-card total so
                        ' it can offer matching items.
                        FormPhoneSelection._Resident = _Resident
                        FormPhoneSelection._Value = PCAmount
                        If FormPhoneSelection.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            ' On this path the bill comment is "Combo Bill" plus the selection
                            ' form's comment, not lblComment.
                            Comment = Comment & FormPhoneSelection._Comment
                            CheckNum = _Resident.BillInternalCombo(Nothing, BillParams.ToArray(GetType(Global.libLockdown.BillInternalParameters)), Comment, "", DateTime.Now, DateTime.Now)
                            ' Each chosen phone-card property is linked to the new transaction
                            ' number and saved only after the bill has posted.
                            For Each phonecard As libLockdown.ResidentProperty In FormPhoneSelection._TempPropertyList
                                phonecard.TransactionID = CheckNum
                                phonecard.DBUpdate(Nothing)
                            Next
                        Else
                            ' Cancelling the phone-card dialog posts nothing and keeps the form
                            ' open.
                            Cancel = True
                        End If
                    Else
                        ' Without phone-card handling the typed comment goes on a new line after
                        ' "Combo Bill".
                        CheckNum = _Resident.BillInternalCombo(Nothing, BillParams.ToArray(GetType(Global.libLockdown.BillInternalParameters)), "Combo Bill" & vbNewLine & lblComment.Value, "", DateTime.Now, DateTime.Now)
                    End If

                    ' The receipt prints for the transaction number that BillInternalCombo
                    ' returned.
                    If Not Cancel Then Call modPrinting.PrintReceipt(modPrinting.ViewPrintEnum.Print, CheckNum, False, False)
                Else
                    MsgBox("There are no items to bill.")
                    Cancel = True
                End If
            Catch ex As Exception
                WFMessage.Close()
                ' A nonzero CheckNum means the bill was posted before the error, e.g. while
                ' printing, so the form still closes instead of inviting a second charge.
                If CheckNum = 0 Then Cancel = True
                MsgBox(ex.Message)
            End Try
        Else
            ' Nothing is posted without a resident, and the form stays open.
            MsgBox("Missing Resident information.", vbCritical + vbOKOnly)
            Cancel = True

        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' The dialog closes only after a successful post. Every error or cancel path before the
        ' charge is posted sets Cancel so the entered amounts stay for another try.
        If Cancel = False Then
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Loads the current user's saved transactions, sorts them by name, and rebinds the grid, which
    ''' hides it when the list is empty.
    ''' </summary>
    Public Function LoadRepeatBills(Optional ByVal ProductID As Integer = 0)
        RepeatBills.DBFind(libLockdown.SavedTransactionList.DBFindEnum.ByUserID, libLockdown.Globals.GlobalSettings.CurrentUser.UserID)
        RepeatBills.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        BindGrid()
    End Function
    ''' <summary>
    ''' Only the first initialization zeroes Qty and TotalAmount, so every bill starts uncharged and
    ''' a row that is re-initialized keeps what the user typed.
    ''' </summary>
    Private Sub gridRepeatBills_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridRepeatBills.InitializeRow
        If e.ReInitialize = False Then
            e.Row.Cells("Qty").Value = 0
            e.Row.Cells("TotalAmount").Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Rows without a numeric SavedTransactionID are ignored, and any error in the recalculation
    ''' only beeps.
    ''' </summary>
    Private Sub gridRepeatBills_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridRepeatBills.AfterCellUpdate
        Dim Total As Long

        If Not _BindInProgress Then
            If IsNumeric(e.Cell.Row.Cells("SavedTransactionID").Value) Then
                Try
                    Select Case e.Cell.Column.Key
                        Case "Qty"
                            If _AutoMarkInProgress = False Then
                                _AutoMarkInProgress = True
                                ' Qty times Amount becomes the row total; e.g., 3 × 250 passes 750
                                ' to MoneyFormat. Writing TotalAmount fires this handler again
                                ' through the TotalAmount case, which refreshes the total label.
                                e.Cell.Row.Cells("TotalAmount").Value = MoneyFormat(e.Cell.Row.Cells("Qty").Value * e.Cell.Row.Cells("Amount").Value)
                                _AutoMarkInProgress = False
                            End If
                        Case "TotalAmount"
                            ' The label is reset first, so it reads $0.00 if the loop throws
                            ' before its first row.
                            lblTotalAmount.Text = "$0.00"

                            For Each c As Infragistics.Win.UltraWinGrid.UltraGridRow In gridRepeatBills.Rows
                                ' Each row is scaled by 100 and summed, so rows of 12.50 and 3.00
                                ' give 1550 for MoneyFormat.
                                Total += c.Cells("TotalAmount").Value * 100
                                lblTotalAmount.Text = MoneyFormat(Total)
                            Next

                    End Select
                Catch ex As Exception
                    Beep()
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' Arrow and Enter keys move between cells and reopen the editor, so amounts can be entered
    ''' without the mouse.
    ''' </summary>
    Private Sub gridRepeatBills_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridRepeatBills.KeyDown
        Dim AllowMoveCells As Boolean = True

        If gridRepeatBills.ActiveCell Is Nothing = False Then
            ' In the Comment column the keys are left to the editor, so arrows move the caret
            ' within the text.
            If gridRepeatBills.ActiveCell.Column.Key = "Comment" Then
                AllowMoveCells = False
            End If
        End If

        Select Case e.KeyValue
            Case Keys.Enter
                If AllowMoveCells Then
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.BelowCell)
                    ' Marking the key handled before re-entering edit mode stops the grid from
                    ' also acting on it and moving a second time.
                    e.Handled = True
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
            Case Keys.Up
                If AllowMoveCells Then
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.AboveCell)
                    e.Handled = True
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
            Case Keys.Down
                If AllowMoveCells Then
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.BelowCell)
                    e.Handled = True
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
            Case Keys.Right
                If AllowMoveCells Then
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.NextCellByTab)
                    e.Handled = True
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
            Case Keys.Left
                If AllowMoveCells Then
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.PrevCellByTab)
                    e.Handled = True
                    gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Disabling the timer first makes each enabling cause one load, even if loading takes longer
    ''' than the interval.
    ''' </summary>
    Private Sub timLoadGrid_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timLoadGrid.Tick
        timLoadGrid.Enabled = False
        Call LoadRepeatBills()
    End Sub

    ''' <summary>
    ''' Rejects a non-numeric or negative Qty or TotalAmount and keeps the old value. OrElse makes
    ''' sure the &lt; 0 test is reached only for a numeric value.
    ''' </summary>
    Private Sub gridRepeatBills_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles gridRepeatBills.BeforeCellUpdate
        Select Case e.Cell.Column.Key
            Case "TotalAmount", "Qty"
                If Not IsNumeric(e.NewValue) OrElse e.NewValue < 0 Then
                    e.Cell.CancelUpdate()
                    e.Cancel = True
                    Beep()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' For TotalAmount the grid's own editor is cancelled and nmAmount is laid over the cell
    ''' instead, so amounts are typed into the numeric box.
    ''' </summary>
    Private Sub gridRepeatBills_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridRepeatBills.BeforeEnterEditMode
        Dim ActiveCell As Infragistics.Win.UltraWinGrid.UltraGridCell
        Dim ActiveCellUI As Infragistics.Win.UltraWinGrid.CellUIElement
        Dim ResizeW As Integer
        Dim ResizeH As Integer
        Dim ResizeX As Integer
        Dim ResizeY As Integer

        ActiveCell = Me.gridRepeatBills.ActiveCell
        If ActiveCell Is Nothing Then Exit Sub
        ActiveCellUI = CType(ActiveCell.GetUIElement(Me.gridRepeatBills.ActiveRowScrollRegion, Me.gridRepeatBills.ActiveColScrollRegion), Infragistics.Win.UltraWinGrid.CellUIElement)
        If ActiveCellUI Is Nothing Then Exit Sub

        'get the co-ordinates of the cell so we can size the editors to match
        ResizeX = ActiveCellUI.RectInsideBorders.Location.X + Me.gridRepeatBills.Location.X
        ResizeY = ActiveCellUI.RectInsideBorders.Location.Y + Me.gridRepeatBills.Location.Y
        ResizeW = ActiveCellUI.RectInsideBorders.Width - 2
        ResizeH = ActiveCellUI.RectInsideBorders.Height

        If ActiveCell.Column.Key = "TotalAmount" Then
            nmAmount.SetBounds(ResizeX, ResizeY, ResizeW, ResizeH)
            ' The cell value is scaled by 100 for the box, so 12.50 shows as 1250; the write-backs
            ' pass this scaled value to MoneyFormat.
            nmAmount.Value = CDbl(ActiveCell.Value) * 100
            nmAmount.Visible = True
            nmAmount.Focus()
            nmAmount.BringToFront()
            nmAmount.SelectAll()

            e.Cancel = True
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Selecting the whole text lets typing replace the old value instead of appending to it.
    ''' </summary>
    Private Sub gridRepeatBills_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridRepeatBills.AfterEnterEditMode
        If gridRepeatBills.ActiveCell Is Nothing Then Exit Sub

        If gridRepeatBills.ActiveCell.Text.Length > 0 Then
            gridRepeatBills.ActiveCell.SelStart = 0
            gridRepeatBills.ActiveCell.SelLength = gridRepeatBills.ActiveCell.Text.Length
        End If

    End Sub
    ''' <summary>
    ''' Leaving a cell hides the overlay so it does not stay over a cell it no longer edits.
    ''' </summary>
    Private Sub gridRepeatBills_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridRepeatBills.BeforeCellDeactivate
        nmAmount.Visible = False
    End Sub
    ''' <summary>
    ''' Gives the overlay the grid's navigation keys; Enter moves to the next cell by tab here,
    ''' while in the grid Enter moves down.
    ''' </summary>
    Private Sub nmAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nmAmount.KeyDown
        Dim Control As Boolean
        Dim Shift As Boolean

        If gridRepeatBills.ActiveCell Is Nothing Then Exit Sub

        Control = e.Control
        Shift = e.Shift
        Select Case e.KeyValue
            Case Keys.Escape
                ' Escape ends grid editing and hides the overlay, so the grid takes keyboard input
                ' again.
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, Shift, Control)
                nmAmount.Visible = False
            Case Keys.F2
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, Shift, Control)
            Case Keys.Tab
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.NextCellByTab, Shift, Control)
                e.Handled = True
            Case Keys.Up
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.AboveCell)
                e.Handled = True
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
            Case Keys.Down
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.BelowCell)
                e.Handled = True
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
            Case Keys.Right
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.NextCellByTab)
                e.Handled = True
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
            Case Keys.Left
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.PrevCellByTab)
                e.Handled = True
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
            Case Keys.Enter
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.NextCellByTab)
                e.Handled = True
                gridRepeatBills.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
        End Select
    End Sub
    ''' <summary>
    ''' Each change is written to the cell at once, so AfterCellUpdate keeps the total label current
    ''' while the user types.
    ''' </summary>
    Private Sub nmAmount_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAmount.ValueChanged
        If gridRepeatBills.ActiveCell Is Nothing Then Exit Sub

        If gridRepeatBills.ActiveCell.Column.Key = "TotalAmount" Then
            gridRepeatBills.ActiveCell.Value = MoneyFormat(nmAmount.Value)

        End If
    End Sub
    ''' <summary>
    ''' Writes the final value back and returns focus to the grid, so grid key handling resumes
    ''' after the overlay loses focus.
    ''' </summary>
    Private Sub nmAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAmount.Leave


        If Not gridRepeatBills.ActiveCell Is Nothing Then
            If gridRepeatBills.ActiveCell.Column.Key = "TotalAmount" Then
                gridRepeatBills.ActiveCell.Value = MoneyFormat(nmAmount.Value)
            End If
        End If
        gridRepeatBills.Focus()
    End Sub
    Private Sub HideEditControls()
        nmAmount.Visible = False
    End Sub
    ''' <summary>
    ''' The overlay's position was taken from the cell when editing began, so any column move,
    ''' scroll or resize hides it instead of leaving it misplaced.
    ''' </summary>
    Private Sub gridPO_AfterColPosChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterColPosChangedEventArgs) Handles gridRepeatBills.AfterColPosChanged
        HideEditControls()
    End Sub

    Private Sub gridPO_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles gridRepeatBills.AfterColRegionScroll
        HideEditControls()
    End Sub

    Private Sub gridPO_AfterColRegionSize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles gridRepeatBills.AfterColRegionSize
        HideEditControls()
    End Sub

    Private Sub gridPO_AfterRowRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowScrollRegionEventArgs) Handles gridRepeatBills.AfterRowRegionScroll
        HideEditControls()
    End Sub

    Private Sub gridPO_AfterRowRegionSize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowScrollRegionEventArgs) Handles gridRepeatBills.AfterRowRegionSize
        HideEditControls()
    End Sub

    Private Sub gridPO_AfterRowResize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles gridRepeatBills.AfterRowResize
        HideEditControls()
    End Sub

    ''' <summary>
    ''' Copies the overlay value into the cell when grid editing ends, so no typed amount is lost.
    ''' </summary>
    Private Sub gridRepatBills_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles gridRepeatBills.BeforeExitEditMode
        If Me.gridRepeatBills.ActiveCell Is Nothing Then Exit Sub

        If Me.gridRepeatBills.ActiveCell.Column.Key = "TotalAmount" Then
            'item amount
            gridRepeatBills.ActiveCell.Value = MoneyFormat(nmAmount.Value)
        End If
    End Sub
    ''' <summary>
    ''' Passes only when at least one row has a positive TotalAmount, the same test cmdSave uses to
    ''' choose which rows to bill. An error while reading the rows is logged and counts as a
    ''' failure.
    ''' </summary>
    Private Function ValidForm() As Boolean
        Dim ErrorFound As Boolean = False
        Dim Message As String = ""
        Dim Caption As String = ""

        Try

            If ErrorFound = False Then
                Dim ItemQtyEmpty As Boolean = True

                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridRepeatBills.Rows
                    If row.Cells("TotalAmount").Value > 0 Then
                        ItemQtyEmpty = False
                        Exit For
                    End If
                Next

                If ItemQtyEmpty = True Then
                    MsgBox("Please enter the total amount or quantity for an item before saving.", vbExclamation, "No Amount or Quantity Entered")
                    ErrorFound = True
                End If
            End If
        Catch ex As Exception
            MsgBoxLog("Error Validating", ErrorMsgType.ErrorMsg, "Try saving this transaction again in a few minutes.  If the problem persists, contact technical support.", "There has been an error validating the information." & vbCrLf & ex.Message)
            ErrorFound = True
        End Try

        If ErrorFound Then Return False Else Return True
    End Function
    ''' <summary>
    ''' A value the cell cannot accept is rolled back and the grid's own error message is
    ''' suppressed, leaving only a beep.
    ''' </summary>
    Private Sub gridRepeatBills_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles gridRepeatBills.CellDataError
        e.RestoreOriginalValue = True
        e.RaiseErrorEvent = False
        Beep()
    End Sub
End Class
