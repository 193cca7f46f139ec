' Lists uncleared, unvoided checks for a date range and bank account, lets the user tick the ones
' to void, then voids them in one batch or exports them to Excel. Start must run once before
' anything else: it fills the quick-date combo, sets the date pickers, loads bank accounts and
' only then loads the grid, which reads both. The ticked checks live in two places that grid
' events keep in step: _ChecksToVoid holds the Transaction rows that drive the total, the save and
' the export, and _IsChecked holds the ticked IDs used to re-tick rows after a reload. While
' _Starting is True, the picker and void-all handlers do nothing and new grid rows come in
' unticked.
Imports GrapeCity.ActiveReports.Export.Excel.Section
Imports libLockdown
Imports libLockdown.Globals
Public Class ucUnclearedChecks

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        ' Raised around InitializeComponent so that events fired while the designer sets control
        ' values are ignored by the handlers that test _Starting.
        _Starting = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        _Starting = False
        'Add any initialization after the InitializeComponent() call

    End Sub
    Private _Starting As Boolean = False

#End Region

    Public Sub Start()

        ' Kept True for the whole sequence so that setting the pickers, combos and chkVoidAll here
        ' neither reloads the grid nor pops confirmations, and so every row bound by LoadGrid
        ' starts unticked.
        _Starting = True

        DisplayQuickDates()
        QuickDateApply()

        ' LoadGrid filters on cmbBankAccount.SelectedItem, so an account must already be selected
        ' when it runs.
        LoadBankAccounts() 'must be before loadgrid

        LoadGrid()

        chkVoidAll.Checked = False
        ' chkCaptureMoney decides in cmdSave_Click whether the general fund entity is passed to
        ' the void.
        chkCaptureMoney.Checked = GlobalSettings.UserOptions.UnclearedChecksCapture("")

        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CheckReconcile) = False Then
            cmdSave.Enabled = False
        End If

        _Starting = False


    End Sub

#Region " Vars/Constants "

    ''' <summary>
    ''' Rebuilt on every LoadGrid; _ChecksToVoid survives reloads and is pruned to what the grid
    ''' still shows.
    ''' </summary>
    Private _DisplayChecks As TransactionList
    Private _ChecksToVoid As New TransactionList

    ''' <summary>
    ''' Transaction IDs the user has ticked. gridChecks_InitializeRow reads it to restore ticks when
    ''' rows are rebound.
    ''' </summary>
    Private _IsChecked As New ArrayList

    Private Enum QuickDates
        Unspecified
        OlderThan30Days
        OlderThan60Days
        OlderThan90Days
        OlderThan180Days
        OlderThanYear
        OlderThanYearandaHalf
    End Enum

    Dim dtStart As Date
    Dim dtEnd As Date


#End Region

    Public Sub LoadGrid()

        _DisplayChecks = New TransactionList
        ' The date range comes straight from the two pickers, so QuickDateApply or the user must
        ' have set them first.
        _DisplayChecks.DBFind(TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, _
                                CDate(Me.dtStartDate.Value), CDate(Me.dtEndDate.Value))

        Dim DisplayEntities As New FinancialEntityList
        DisplayEntities.DBFind(True, FinancialEntityList.DBFindEnum.FindDisplayable, 0, 0, 0)

        ' NewChecks gets one entry per transaction, in the same order as _DisplayChecks: the
        ' transaction's index when its primary entity is in DisplayEntities, -1 when it is not.
        Dim NewChecks As New ArrayList
        Dim i As Integer
        Dim obj As Transaction

        i = 0
        For Each obj In _DisplayChecks
            If DisplayEntities.Find(obj.PrimaryEntityID) IsNot Nothing Then
                NewChecks.Add(i)
            Else
                NewChecks.Add(-1)
            End If
            i = i + 1
        Next

        ' Runs from the end so each RemoveAt leaves the positions still to be visited unchanged,
        ' keeping NewChecks(i) aligned with _DisplayChecks.
        For i = _DisplayChecks.Count - 1 To 0 Step -1
            If NewChecks(i) >= 0 Then
                _DisplayChecks.RemoveAt(i)
            End If
        Next

        'Filters out entity transactions by selected bank account.
        _DisplayChecks.ActivateFilter(("BankAccountID = " & cmbBankAccount.SelectedItem.DataValue), "", DataViewRowState.CurrentRows)

        gridChecks.BeginUpdate()

        gridChecks.DataSource = _DisplayChecks
        gridChecks.DataBind()

        gridChecks.EndUpdate()

        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim ThisChecked As Boolean
        Dim PurgeThis As Long
        Dim PurgeTheseNow As New ArrayList

        ' Removes from _ChecksToVoid every check whose TransactionID no longer matches a grid row,
        ' for example after the date range or account changes, so the total, save and export cover
        ' only rows the user can see. IDs are gathered first and removed afterwards rather than
        ' during the For Each.
        ThisChecked = False
        For Each trans As Transaction In _ChecksToVoid

            'this list is to transactions available considering everything elses
            For Each row In gridChecks.Rows

                If trans.TransactionID = row.Cells("TransactionID").Value Then

                    ThisChecked = True

                    Exit For
                End If
            Next
            If ThisChecked = False Then
                PurgeTheseNow.Add(trans.TransactionID)
            End If
            ThisChecked = False
        Next

        'purge those not available
        For Each PurgeThis In PurgeTheseNow
            _ChecksToVoid.Remove(_ChecksToVoid.Find(PurgeThis))
        Next

        ' Recomputes the total after the pruning, since the void list may have shrunk.
        UpdateDisplay()

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        ' Assumes the control is hosted on a Form1; any other parent makes the CType throw.
        CType(Me.ParentForm(), Form1).DisplayStack.CloseScreen(DisplayStack.DisplayScreenEnum.UnclearedChecks, False)

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' An empty void list only shows a message; nothing is sent to Transaction.MassCheckVoid.
        If _ChecksToVoid.Count > 0 Then
            Dim userChoice As MsgBoxResult
            Try

                userChoice = MsgBox("This will void all of the selected checks.  Are you sure that you want to void?", MsgBoxStyle.YesNoCancel)
                ' Only Yes goes ahead; No and Cancel both leave everything as it was.
                If userChoice = MsgBoxResult.Yes Then

                    'this void process moves money currently
                    Dim GeneralFund As FinancialEntity
                    ' GeneralFund stays Nothing when capture is off. When it is on, Item(0) is the
                    ' first entity found for the configured general fund ID; if the lookup finds
                    ' none, the resulting exception is reported by the Catch below.
                    If chkCaptureMoney.Checked Then
                        Dim TempList As New FinancialEntityList
                        TempList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.GeneralFundID(""))
                        GeneralFund = TempList.Item(0)

                    End If

                    Transaction.MassCheckVoid(_ChecksToVoid, "", GeneralFund, cmbBankAccount.SelectedItem.DataValue)

                    MessageBox.Show("Void successful", "Lockdown")

                    ' The screen closes only after a successful void. On any exception the message
                    ' below is shown and the screen and selections stay as they were.
                    CType(Me.ParentForm(), Form1).DisplayStack.CloseScreen(DisplayStack.DisplayScreenEnum.UnclearedChecks, False)

                End If

            Catch ex As Exception
                MessageBox.Show("There was a problem voiding the checks." & vbNewLine & vbNewLine & ex.Message, "Void Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        Else
            MessageBox.Show("You must select at least one check.", "Lockdown")

        End If

    End Sub

    Private Sub dtStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged

        ' Skipped while _Starting so that QuickDateApply in Start can set both pickers without
        ' reloading. Equal start and end dates fail the test, so the same day in both shows the
        ' warning and no reload.
        If Not _Starting Then
            If dtStartDate.Value < dtEndDate.Value And Not _Starting Then
                ' dtStart holds the chosen day at midnight; LoadGrid itself reads the picker
                ' values, not this field.
                dtStart = CDate(CType(dtStartDate.Value, DateTime).ToShortDateString & " 12:00:00 AM")
                Me.LoadGrid()
            Else
                MessageBox.Show("Start date must be before the end date", "Lockdown")
            End If
        End If

    End Sub

    Private Sub dtEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtEndDate.ValueChanged

        If Not _Starting Then
            If dtEndDate.Value > dtStartDate.Value And Not _Starting Then
                ' Mirrors the start handler. dtEnd is set to the last second of the chosen day,
                ' and LoadGrid again reads the pickers directly.
                dtEnd = CDate(CType(dtEndDate.Value, DateTime).ToShortDateString & " 11:59:59 PM")
                Me.LoadGrid()
            Else
                MessageBox.Show("End date must be after the start date", "Lockdown")
            End If
        End If


    End Sub

    Private Sub DisplayQuickDates()

        Dim item As Infragistics.Win.ValueListItem

        ' Cleared first so that calling it again does not duplicate entries. The order of adds
        ' fixes the list order, and index 0, Older Than 30 Days, is the default selection.
        cmbQuickDates.Items.Clear()

        item = New Infragistics.Win.ValueListItem
        item.DisplayText = "Older Than 30 Days"
        item.DataValue = QuickDates.OlderThan30Days
        cmbQuickDates.Items.Add(item)

        item = New Infragistics.Win.ValueListItem
        item.DisplayText = "Older Than 60 Days"
        item.DataValue = QuickDates.OlderThan60Days
        cmbQuickDates.Items.Add(item)

        item = New Infragistics.Win.ValueListItem
        item.DisplayText = "Older Than 90 Days"
        item.DataValue = QuickDates.OlderThan90Days
        cmbQuickDates.Items.Add(item)

        item = New Infragistics.Win.ValueListItem
        item.DisplayText = "Older Than 180 Days"
        item.DataValue = QuickDates.OlderThan180Days
        cmbQuickDates.Items.Add(item)

        item = New Infragistics.Win.ValueListItem
        item.DisplayText = "Older Than One Year"
        item.DataValue = QuickDates.OlderThanYear
        cmbQuickDates.Items.Add(item)

        item = New Infragistics.Win.ValueListItem
        item.DisplayText = "Older Than 1 1/2 Years"
        item.DataValue = QuickDates.OlderThanYearandaHalf
        cmbQuickDates.Items.Add(item)

        cmbQuickDates.SelectedIndex = 0

    End Sub

    Private Sub cmbQuickDates_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChangeCommitted

        ' Both this handler and the one below call QuickDateApply, so a single user pick can apply
        ' the range twice; both passes compute the same dates.
        QuickDateApply()


    End Sub

    Private Sub cmbQuickDates_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChanged

        QuickDateApply()

    End Sub

    Private Sub QuickDateApply()

        ' Nothing selected means no range to apply, so the pickers keep their values.
        If cmbQuickDates.SelectedIndex < 0 Then
            Return
        End If

        ' Starts from the current picker values, so any QuickDates value without a Case below
        ' (such as Unspecified) writes the same dates back.
        Dim StartDate As Date = CDate(dtStartDate.Value)
        Dim EndDate As Date = CDate(dtEndDate.Value)

        Select Case CInt(cmbQuickDates.SelectedItem.DataValue)
            Case QuickDates.OlderThan30Days

                ' Every preset uses a start of 1/1/1900 and an end of today minus N days.
                ' Date.Today is already midnight, so adding " 12:00:00 AM" keeps midnight; the
                ' string is parsed back with the current culture's short date format.
                StartDate = #1/1/1900#
                EndDate = CDate(Date.Today.Subtract(New TimeSpan(30, 0, 0, 0)).ToShortDateString & " 12:00:00 AM")

            Case QuickDates.OlderThan60Days

                StartDate = #1/1/1900#
                EndDate = CDate(Date.Today.Subtract(New TimeSpan(60, 0, 0, 0)).ToShortDateString & " 12:00:00 AM")

            Case QuickDates.OlderThan90Days

                StartDate = #1/1/1900#
                EndDate = CDate(Date.Today.Subtract(New TimeSpan(90, 0, 0, 0)).ToShortDateString & " 12:00:00 AM")

            Case QuickDates.OlderThan180Days

                StartDate = #1/1/1900#
                EndDate = CDate(Date.Today.Subtract(New TimeSpan(180, 0, 0, 0)).ToShortDateString & " 12:00:00 AM")

            Case QuickDates.OlderThanYear

                StartDate = #1/1/1900#
                EndDate = CDate(Date.Today.Subtract(New TimeSpan(365, 0, 0, 0)).ToShortDateString & " 12:00:00 AM")

            Case QuickDates.OlderThanYearandaHalf

                StartDate = #1/1/1900#
                ' 548 days is 365 × 1.5 = 547.5 rounded up.
                EndDate = CDate(Date.Today.Subtract(New TimeSpan(548, 0, 0, 0)).ToShortDateString & " 12:00:00 AM")

        End Select

        ' After Start, each assignment can fire its ValueChanged handler and reload the grid. The
        ' start is set first, and because 1/1/1900 is earlier than any preset end, the
        ' start-before-end checks pass.
        dtStartDate.Value = StartDate
        dtEndDate.Value = EndDate

    End Sub

    '--------------------------------------------------------------------------------
    '    grid Events
    '--------------------------------------------------------------------------------
    Private Sub gridChecks_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridChecks.InitializeRow

        ' During Start every row is unticked. Afterwards a row is ticked when its ID is either in
        ' _ChecksToVoid or in _IsChecked.
        If _Starting Then
            e.Row.Cells("VoidMe").Value = False
        Else
            If _ChecksToVoid.Find(e.Row.Cells("TransactionID").Value) IsNot Nothing Then
                e.Row.Cells("VoidMe").Value = True
            Else
                If _IsChecked.Contains(e.Row.Cells("TransactionID").Value) Then
                    e.Row.Cells("VoidMe").Value = True
                Else
                    e.Row.Cells("VoidMe").Value = False

                End If
            End If
        End If

    End Sub

    Private Sub gridChecks_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridChecks.AfterCellUpdate

        If e.Cell.Column.Key = "VoidMe" Then
            ' The Find checks keep each transaction in _ChecksToVoid at most once. A tick copies
            ' the matching row from _DisplayChecks into _ChecksToVoid's dataset, filtered on
            ' TransactionID; an untick removes it.
            If e.Cell.Value = True And _ChecksToVoid.Find(e.Cell.Row.Cells("TransactionID").Value) Is Nothing Then
                _DisplayChecks.CopyInto(_ChecksToVoid.BaseDataset, _
                    "TransactionID = " & e.Cell.Row.Cells("TransactionID").Value, DataViewRowState.CurrentRows)
            ElseIf e.Cell.Value = False And _ChecksToVoid.Find(e.Cell.Row.Cells("TransactionID").Value) IsNot Nothing Then
                _ChecksToVoid.Remove(_DisplayChecks.Find(e.Cell.Row.Cells("TransactionID").Value))
            End If

            If e.Cell.Value = True And _IsChecked.Contains(e.Cell.Row.Cells("TransactionID").Value) = False Then
                _IsChecked.Add(e.Cell.Row.Cells("TransactionID").Value)
            ElseIf e.Cell.Value = False And _IsChecked.Contains(e.Cell.Row.Cells("TransactionID").Value) Then
                ' ArrayList.Remove removes only the first match, so the loop repeats until no copy
                ' of the ID is left.
                Do While _IsChecked.Contains(e.Cell.Row.Cells("TransactionID").Value)
                    _IsChecked.Remove(e.Cell.Row.Cells("TransactionID").Value)
                Loop
            End If

        End If

    End Sub

    Private Sub gridChecks_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridChecks.InitializeLayout

        ' Makes VoidMe editable and lets a single click enter edit mode, so a click toggles the
        ' box straight away.
        e.Layout.Bands(0).Columns("VoidMe").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        e.Layout.Bands(0).Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit

    End Sub

    Private Sub chkVoidAll_CheckedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkVoidAll.CheckedValueChanged

        If Not _Starting Then

            ' The rows change only on Yes. On No or Cancel the grid is left as it was, though
            ' chkVoidAll keeps its new state.
            If MessageBox.Show("This will mark the void box for each check with the same value.  Are you sure?", "Confirm Check/Uncheck All", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then
                Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow

                _IsChecked.Clear()
                _IsChecked.Clear()

                'tick all the boxes and build a clso list
                For Each row In Me.gridChecks.Rows
                    ' Every row gets the same value. Because _IsChecked was just cleared, it ends
                    ' up holding exactly the IDs of the rows ticked here.
                    row.Cells("VoidMe").Value = chkVoidAll.Checked
                    If row.Cells("VoidMe").Value = True Then
                        _IsChecked.Add(row.Cells("TransactionID").Value)
                    ElseIf row.Cells("VoidMe").Value = False And _
                                _IsChecked.Contains(row.Cells("TransactionID").Value) Then
                        _IsChecked.Remove(row.Cells("TransactionID").Value)
                    End If
                Next

                UpdateDisplay()

            End If
        End If

    End Sub

    Private Sub gridChecks_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridChecks.CellChange

        ' Inverts the cell's current Value, then recalculates the total from _ChecksToVoid.
        If e.Cell.Value = False Then
            e.Cell.Value = True
        Else
            e.Cell.Value = False
        End If

        UpdateDisplay()

    End Sub

    Private Sub UpdateDisplay()

        ' The total is the sum of ClrAmount over _ChecksToVoid, not over ticked grid rows, so it
        ' covers only checks that the cell-update handler has put in the list. An empty list gives
        ' MoneyFormat(0).
        Dim TotalAmount As Integer
        Dim trans As Transaction

        TotalAmount = 0

        For Each trans In _ChecksToVoid
            TotalAmount = TotalAmount + trans.ClrAmount
        Next

        lblVoidAmount.Text = MoneyFormat(TotalAmount)


    End Sub

    Private Sub lblExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExport.Click

        Dim instance As New frmGetInfo
        Dim strExportTo As String

        strExportTo = SaveFileDialogPath("", "", "Excel Spreadsheet (.xls)|*.xls", "*.xls")

        ' An empty path means the save dialog was cancelled, and nothing is exported.
        If strExportTo <> "" Then
            Try

                Dim xls As New XlsExport()
                Dim exportTo As String = strExportTo
                Dim rpt As New rptResidentChecksOutstanding
                rpt.Title = "Outstanding Checks"
                ' The subtitle shows the picker range as two short dates separated by a space.
                rpt.SubTitle = CDate(dtStartDate.Value).ToShortDateString & " " & CDate(dtEndDate.Value).ToShortDateString
                ' The report lists the checks chosen for voiding, not every check in the grid.
                rpt.Transactions = _ChecksToVoid
                rpt.Run()
                xls.Export(rpt.Document, exportTo)
                MessageBox.Show("File exported to " & exportTo, "Export Complete")

            Catch ex As System.Exception

                MessageBox.Show("Error exporting check file: " & ex.Message, "Export Error")

            End Try

        End If

    End Sub

    '--------------------------------------------------------------------------------
    '    Bank account loader and event
    '--------------------------------------------------------------------------------
    Private Sub LoadBankAccounts()

        Dim BankAccounts As New BankAccountList
        Dim ComboItem As Infragistics.Win.ValueListItem
        Dim i As Long

        ' Loads every bank account and then sorts them by name, so the combo index i follows that
        ' sorted order.
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, "0")

        'reloads the combo
        cmbBankAccount.Items.Clear()
        Me.cmbBankAccount.Visible = True

        'sorts items by name
        BankAccounts.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)

        For Each bankaccount As BankAccount In BankAccounts

            ComboItem = New Infragistics.Win.ValueListItem
            ComboItem.DisplayText = bankaccount.AccountName
            ComboItem.DataValue = bankaccount.BankAccountID

            cmbBankAccount.Items.Add(ComboItem)

            'selects correct item based on default selection
            If bankaccount.BankAccountID = GlobalSettings.CashDrawer.BankAccountID Then
                ' Preselects the cash drawer's account. If no account matches and there is more
                ' than one, nothing is selected.
                cmbBankAccount.SelectedIndex = i
            End If

            i = i + 1
        Next

        ' With exactly one account there is no choice to make, so it is selected and the combo is
        ' hidden.
        If BankAccounts.Count = 1 Then
            cmbBankAccount.SelectedIndex = 0
            Me.cmbBankAccount.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Handles SelectionChangeCommitted, so it runs only on a user pick, not when LoadBankAccounts
    ''' sets SelectedIndex.
    ''' </summary>
    Public Sub cmbBankAccount_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBankAccount.SelectionChangeCommitted

        LoadGrid()

        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridChecks.Rows
            ' After the reload every visible row is set to the chkVoidAll state, and the total is
            ' then recalculated.
            row.Cells("VoidMe").Value = Me.chkVoidAll.Checked
        Next

        UpdateDisplay()
    End Sub
End Class
