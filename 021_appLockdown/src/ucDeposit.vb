''' <summary>
''' Lets the user pick money-count transactions and turn them into one bank deposit. Start sets the
''' default view, loads every cash drawer for name lookup, fills the bank account choice and fetches
''' money counts from the database into Transactions back to a start date; UpdateDisplay then syncs
''' the menu checks and calls BindGrids, which builds a row filter from the four view fields and
''' rebinds the grid. Period and bank account changes refetch before refiltering, while user and
''' drawer changes only refilter. Each row's Include cell drives the running total, and cmdSave
''' gathers the included transactions, records the deposit, prints its report and closes the screen.
''' </summary>
Public Class ucDeposit
    ''' <summary>
    ''' Values are not in display order: Forever is 3 and Last90Days is 4, so code must compare
    ''' against members, not numeric ranges.
    ''' </summary>
    Public Enum DisplayPeriodEnum
        Today = 0
        Last7Days
        Last30Days
        Forever
        Last90Days
    End Enum

    ''' <summary>
    ''' CurrentUser is 0, so a field never assigned means the current user only; Start overrides
    ''' this with AllUsers.
    ''' </summary>
    Public Enum DisplayUserEnum
        AllUsers = 1
        CurrentUser = 0
    End Enum

    ''' <summary>
    ''' Undeposited is 0, and Start never sets the count type, so unless DisplayMoneyCountType is
    ''' assigned first the screen shows undeposited, unvoided counts.
    ''' </summary>
    Public Enum MoneyCountTypeEnum
        Undeposited = 0
        Deposited
        All
    End Enum

    Public Enum DisplayCashDrawerEnum
        MyDrawer = 0
        AllCashDrawers
    End Enum

    Private _DisplayUser As DisplayUserEnum
    Private _DisplayPeriod As DisplayPeriodEnum
    Private _DisplayCountType As MoneyCountTypeEnum
    Private _DisplayCashDrawer As DisplayCashDrawerEnum
    ''' <summary>
    ''' Filled with every cash drawer once in Start and then filtered row by row in
    ''' gridTransactions_InitializeRow to look up drawer names.
    ''' </summary>
    Private _CashDrawers As New libLockdown.CashDrawerList
    Private _Entities As New libLockdown.FinancialEntityList
    ''' <summary>
    ''' Read by gridTransactions_Click so that clicking a column header or scrollbar does not toggle
    ''' the selected row's Include cell.
    ''' </summary>
    Private ScrollClickFlag As Boolean 'true when the scroll has been done using the scrollbars

    Private Sub gridTrans_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridTransactions.MouseEnterElement
        'Determine if we are inside the scroll bar
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            ScrollClickFlag = True
        End If
    End Sub

    Private Sub gridTrans_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridTransactions.MouseLeaveElement
        'Determine if we left the scroll bar
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            ScrollClickFlag = False
        End If
    End Sub

    Public Property DisplayUser() As DisplayUserEnum
        Get
            Return _DisplayUser
        End Get
        Set(ByVal value As DisplayUserEnum)
            _DisplayUser = value
        End Set
    End Property

    Public Property DisplayCashDrawer() As DisplayCashDrawerEnum
        Get
            Return _DisplayCashDrawer
        End Get
        Set(ByVal value As DisplayCashDrawerEnum)
            _DisplayCashDrawer = value
        End Set
    End Property

    Public Property DisplayPeriod() As DisplayPeriodEnum
        Get
            Return _DisplayPeriod
        End Get
        Set(ByVal value As DisplayPeriodEnum)
            _DisplayPeriod = value
        End Set
    End Property

    Public Property DisplayMoneyCountType() As MoneyCountTypeEnum
        Get
            Return _DisplayCountType
        End Get
        Set(ByVal value As MoneyCountTypeEnum)
            _DisplayCountType = value
        End Set
    End Property

    ''' <summary>
    ''' Gives the first word of the view label that Filter writes to lblView; out-of-range values
    ''' show "UNKNOWN" rather than failing.
    ''' </summary>
    Private Function DisplayUserString() As String
        Select Case _DisplayUser
            Case DisplayUserEnum.AllUsers
                Return "Anyone's"
            Case DisplayUserEnum.CurrentUser
                Return "My"
            Case Else
                Return "UNKNOWN"
        End Select
    End Function

    Private Function DisplayCountTypeString() As String
        Select Case _DisplayCountType
            Case MoneyCountTypeEnum.All
                Return "All"
            Case MoneyCountTypeEnum.Deposited
                Return "Deposited"
            Case MoneyCountTypeEnum.Undeposited
                Return "Undeposited"
            Case Else
                Return "UNKNOWN"
        End Select
    End Function

    Private Function DisplayCashDrawerString() As String
        Select Case _DisplayCashDrawer
            Case DisplayCashDrawerEnum.AllCashDrawers
                Return "All Cash Drawers"
            Case DisplayCashDrawerEnum.MyDrawer
                Return "My Cash Drawer"
            Case Else
                Return "UNKNOWN"
        End Select
    End Function

    Private Function DisplayPeriodString() As String
        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today
                Return "Today"
            Case DisplayPeriodEnum.Last7Days
                Return "Last 7 Days"
            Case DisplayPeriodEnum.Last30Days
                Return "Last 30 Days"
            Case DisplayPeriodEnum.Last90Days
                Return "Last 90 Days"
            Case DisplayPeriodEnum.Forever
                Return "All Dates"
            Case Else
                Return "UNKNOWN"
        End Select
    End Function

    ''' <summary>
    ''' Always yields "Money Counts"; it fills the noun in the view label.
    ''' </summary>
    Private Function DisplayTypeString() As String
        Dim dispString As New System.Text.StringBuilder

        dispString.Append("Money Counts")

        Return dispString.ToString
    End Function

    ''' <summary>
    ''' An empty result means no user restriction, and Filter then adds no AND for it.
    ''' </summary>
    Private Function UserFilterString() As String
        Select Case _DisplayUser
            Case DisplayUserEnum.AllUsers
                Return ""
            Case DisplayUserEnum.CurrentUser
                ' For example, a current user with ID 12 gives "UserID = 12".
                Return "UserID = " & libLockdown.Globals.GlobalSettings.CurrentUser.UserID
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Always restricts the view to the single transaction type value written here, whatever the
    ''' other settings are.
    ''' </summary>
    Private Function TypeFilterString() As String
        Dim dispString As New System.Text.StringBuilder

        dispString.Append("TransactionType = " & 10000)

        Return dispString.ToString
    End Function

    ''' <summary>
    ''' Deposited means cleared; undeposited also excludes voided counts, so voided uncleared rows
    ''' appear only under All.
    ''' </summary>
    Private Function CountTypeFilterString() As String
        Select Case _DisplayCountType
            Case MoneyCountTypeEnum.All
                Return ""
            Case MoneyCountTypeEnum.Deposited
                Return "IsCleared = 1"
            Case MoneyCountTypeEnum.Undeposited
                Return "IsCleared = 0 AND IsVoided = 0"
        End Select
    End Function

    ''' <summary>
    ''' Each date is midnight of today minus the given days, converted with the default DateTime to
    ''' string conversion and quoted for the DataView filter; Forever adds no date condition.
    ''' </summary>
    Private Function PeriodFilterString() As String
        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today
                Return "DateWritten >= '" & System.DateTime.Today & "'"
            Case DisplayPeriodEnum.Last7Days
                Return "DateWritten >= '" & System.DateTime.Today.Subtract(New TimeSpan(7, 0, 0, 0)) & "'"
            Case DisplayPeriodEnum.Last30Days
                Return "DateWritten >= '" & System.DateTime.Today.Subtract(New TimeSpan(30, 0, 0, 0)) & "'"
            Case DisplayPeriodEnum.Last90Days
                Return "DateWritten >= '" & System.DateTime.Today.Subtract(New TimeSpan(90, 0, 0, 0)) & "'"
            Case DisplayPeriodEnum.Forever
                Return ""
            Case Else
                Return "UNKNOWN"
        End Select
    End Function

    ''' <summary>
    ''' The parentheses keep the OR pair together when Filter joins this with AND.
    ''' </summary>
    Private Function CashDrawerFilterString() As String
        Select Case _DisplayCashDrawer
            Case DisplayCashDrawerEnum.AllCashDrawers
                Return ""
            Case DisplayCashDrawerEnum.MyDrawer
                ' Since the REM stashing was added, the user should see ALL of his transactions
                ' Filter on either the users cash drawer or the users saving drawer
                If libLockdown.Globals.GlobalSettings.UserOptions.SavingsCashDrawerID > 0 AndAlso _
                    libLockdown.Globals.GlobalSettings.UserOptions.SavingsCashDrawerID <> libLockdown.Globals.GlobalSettings.UserOptions.CashDrawerID Then
                    ' For example, with current drawer 4 and savings drawer 9 this gives
                    ' "(CashDrawerID = 4 OR CashDrawerID = 9)". The savings ID is checked against
                    ' the option CashDrawerID but the filter uses the active CashDrawer's ID.
                    Return "(CashDrawerID = " & libLockdown.Globals.GlobalSettings.CashDrawer.CashDrawerID & " OR CashDrawerID = " & _
                    libLockdown.Globals.GlobalSettings.UserOptions.SavingsCashDrawerID & ")"
                ElseIf (libLockdown.Globals.GlobalSettings.UserOptions.BondAgencyCashDrawerID > 0) AndAlso _
                       libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.BondPayments) Then
                    ' The bond agency drawer is added only when no qualifying savings drawer
                    ' exists and the user has the BondPayments right.
                    Return "(CashDrawerID = " & libLockdown.Globals.GlobalSettings.CashDrawer.CashDrawerID & " OR CashDrawerID = " & _
                    libLockdown.Globals.GlobalSettings.UserOptions.BondAgencyCashDrawerID & ")"
                Else
                    Return "CashDrawerID = " & libLockdown.Globals.GlobalSettings.CashDrawer.CashDrawerID
                End If
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Must run before the screen is used: it loads the drawer list before the grid is bound,
    ''' because InitializeRow reads it for every row.
    ''' </summary>
    Public Sub Start()
        'set the defaults
        _DisplayPeriod = DisplayPeriodEnum.Last90Days
        ' Only the period, user and drawer are reset here; the count type keeps its current value.
        _DisplayUser = DisplayUserEnum.AllUsers
        If libLockdown.Globals.GlobalSettings.UserOptions.DefaultDepositCashDrawerAll Then
            _DisplayCashDrawer = DisplayCashDrawerEnum.AllCashDrawers
        Else
            _DisplayCashDrawer = DisplayCashDrawerEnum.MyDrawer
        End If

        ' The 0 argument goes with the All find; the drawers are kept for the life of the control.
        _CashDrawers.DBFind(libLockdown.CashDrawerList.DBFindEnum.All, 0)

        ' Bank accounts are loaded before the transactions because LoadTransactions reads the
        ' combo's item count and selection.
        LoadBankAccounts()
        LoadTransactions()
        UpdateDisplay()

        ' Since all money counts defaults to deposit, we enable all rows to be selected.
        'Check All
        DefaultIncludeAll()

        txtComment.Text = libLockdown.Globals.GlobalSettings.UserOptions.TransDepositComment
        txtComment.Focus()

        ' If feature is enabled to display Stashes then check to see if the user has the security
        ' to view the stashes screen. If not hide the stash button
        If libLockdown.Globals.GlobalSettings.UserOptions.EnableCashDrawerStashing AndAlso (libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.StashTransactions) OrElse _
                libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.UnstashTransactions)) Then
            Dim list As New libLockdown.TransactionGroupList
            list.DBFind(libLockdown.TransactionGroupList.DBFindEnum.ByType, libLockdown.TransactionGroup.Types.Stash)
            ' The info icon and label appear only when stashing is enabled, the user may stash or
            ' unstash, and at least one Stash group exists.
            picInfo.Visible = (list.Count > 0)
            lblInfo.Visible = (list.Count > 0)
        Else
            picInfo.Visible = False
            lblInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Marks every visible row for deposit and refreshes the total shown in lblDepositAmount.
    ''' </summary>
    Private Sub DefaultIncludeAll()
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim rows As Infragistics.Win.UltraWinGrid.RowEnumerator = Me.gridTransactions.Rows.GetEnumerator

        Do While rows.MoveNext
            row = rows.Current

            row.Cells("Include").Value = True
        Loop

        'Enable the deposit button
        DisplayDepositAmount()
    End Sub

    ''' <summary>
    ''' Each part is appended with " AND " only when both the text so far and the next part are
    ''' non-empty, so empty parts add nothing. With the Start defaults, all users and drawer 3 the
    ''' filter is "TransactionType = 10000 AND DateWritten &gt;= '...' AND IsCleared = 0 AND
    ''' IsVoided = 0 AND CashDrawerID = 3".
    ''' </summary>
    Private Sub Filter()
        'Combine all of the filters for the transaction list
        Dim tmpFilter As String = ""
        Dim tmpSort As String = ""

        tmpFilter = TypeFilterString()

        If tmpFilter.Trim.Length > 0 And PeriodFilterString.Trim.Length > 0 Then
            tmpFilter = tmpFilter & " AND "
        End If
        tmpFilter = tmpFilter & PeriodFilterString()

        If tmpFilter.Trim.Length > 0 And UserFilterString.Trim.Length > 0 Then
            tmpFilter = tmpFilter & " AND "
        End If
        tmpFilter = tmpFilter & UserFilterString()

        If tmpFilter.Trim.Length > 0 And CountTypeFilterString.Trim.Length > 0 Then
            tmpFilter = tmpFilter & " AND "
        End If
        tmpFilter = tmpFilter & CountTypeFilterString()

        If tmpFilter.Trim.Length > 0 And CashDrawerFilterString.Trim.Length > 0 Then
            tmpFilter = tmpFilter & " AND "
        End If
        tmpFilter = tmpFilter & CashDrawerFilterString()

        ' The filter is applied to the loaded Transactions list only; no database query happens
        ' here, and the sort is left empty.
        Transactions.ActivateFilter(tmpFilter, tmpSort, DataViewRowState.CurrentRows)

        ' With the Start defaults and My Cash Drawer this reads "View: Anyone's Undeposited Money
        ' Counts in My Cash Drawer for Last 90 Days".
        Me.lblView.Text = "View: " & Me.DisplayUserString & " " & Me.DisplayCountTypeString & " " & Me.DisplayTypeString & " in " & Me.DisplayCashDrawerString & " for " & Me.DisplayPeriodString
    End Sub

    ''' <summary>
    ''' Fetches from the database only by start date and bank account; the user, drawer and count
    ''' type are applied later by Filter.
    ''' </summary>
    Private Sub LoadTransactions()
        'Load the transactions list based on the filters set by the display settings
        Dim rangeStart As DateTime = DateTime.Now
        Dim loadlist As New List(Of libLockdown.Transaction)

        'Load all of the transactions in the period
        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today
                rangeStart = System.DateTime.Today
            Case DisplayPeriodEnum.Last7Days
                rangeStart = System.DateTime.Today.Subtract(New TimeSpan(7, 0, 0, 0))
            Case DisplayPeriodEnum.Last30Days
                rangeStart = System.DateTime.Today.Subtract(New TimeSpan(30, 0, 0, 0))
            Case DisplayPeriodEnum.Last90Days
                rangeStart = System.DateTime.Today.Subtract(New TimeSpan(90, 0, 0, 0))
            Case DisplayPeriodEnum.Forever
                ' Forever uses a fixed early start date instead of an open-ended query.
                rangeStart = CDate("1/1/1990")
        End Select

        ' More than two items means "Default" plus at least two accounts, since LoadBankAccounts
        ' fills the combo only when there are two or more accounts.
        If cmbBankAccount.Items.Count > 2 Then
            Dim bankAccountID As Integer = libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID

            ' Index 0 is the "Default" item and -1 means nothing is selected; both keep the active
            ' cash drawer's bank account.
            If cmbBankAccount.SelectedIndex > 0 Then
                bankAccountID = CInt(cmbBankAccount.SelectedItem.DataValue)
            End If

            Transactions.DBFind(libLockdown.TransactionList.DBFindEnum.MoneyCountsByBankAccountID, bankAccountID, 0, rangeStart)
        Else
            ' With one bank account or none the combo is hidden and money counts are fetched
            ' without an account restriction.
            Transactions.DBFind(libLockdown.TransactionList.DBFindEnum.MoneyCounts, 0, 0, rangeStart)
        End If
    End Sub

    ''' <summary>
    ''' Refilters first so the grid is bound to the already-filtered view.
    ''' </summary>
    Private Sub BindGrids()
        Filter()

        'Create/clear the grid and bind EventList to the grid.
        Me.gridTransactions.DataSource = New libLockdown.TransactionList
        Me.gridTransactions.DataSource = Transactions
    End Sub

    ''' <summary>
    ''' User and drawer choices only change the filter, so these handlers skip LoadTransactions.
    ''' </summary>
    Private Sub mnuMyTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMyTrans.Click
        _DisplayUser = DisplayUserEnum.CurrentUser

        UpdateDisplay()
    End Sub

    Private Sub mnuAnyoneTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnyoneTrans.Click
        _DisplayUser = DisplayUserEnum.AllUsers

        UpdateDisplay()
    End Sub

    Private Sub mnuMyCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMyCashDrawer.Click
        _DisplayCashDrawer = DisplayCashDrawerEnum.MyDrawer

        UpdateDisplay()
    End Sub

    Private Sub mnuAnyoneCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnyoneCashDrawer.Click
        _DisplayCashDrawer = DisplayCashDrawerEnum.AllCashDrawers

        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Every period's fetch starts at or before today's midnight, so the loaded rows already cover
    ''' today and only the filter needs to change.
    ''' </summary>
    Private Sub mnuDateToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDateToday.Click
        _DisplayPeriod = DisplayPeriodEnum.Today

        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' The period changes the database start date, so the list is refetched before the display is
    ''' refiltered.
    ''' </summary>
    Private Sub mnuDatesLast7Days_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatesLast7Days.Click
        _DisplayPeriod = DisplayPeriodEnum.Last7Days

        LoadTransactions()

        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Selects the 30-day period and refetches, like the other period handlers.
    ''' </summary>
    Private Sub mnuDatesLast3Months_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatesLast3Months.Click
        _DisplayPeriod = DisplayPeriodEnum.Last30Days

        LoadTransactions()

        UpdateDisplay()
    End Sub

    Private Sub mnuDatesLast90Days_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatesLast90Days.Click
        _DisplayPeriod = DisplayPeriodEnum.Last90Days

        LoadTransactions()

        UpdateDisplay()
    End Sub

    Private Sub mnuAllDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAllDates.Click
        _DisplayPeriod = DisplayPeriodEnum.Forever

        LoadTransactions()

        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Clears every menu check and then checks exactly one item per group, so the menus always
    ''' mirror the current fields.
    ''' </summary>
    Public Sub UpdateDisplay()
        'uncheck everything
        mnuAnyoneTrans.Checked = False
        mnuMyTrans.Checked = False
        mnuDateToday.Checked = False
        mnuDatesLast7Days.Checked = False
        mnuDatesLast3Months.Checked = False
        mnuDatesLast90Days.Checked = False
        mnuAllDates.Checked = False
        mnuAnyoneCashDrawer.Checked = False
        mnuMyCashDrawer.Checked = False

        'check the selections
        Select Case _DisplayUser
            Case DisplayUserEnum.AllUsers
                mnuAnyoneTrans.Checked = True
            Case DisplayUserEnum.CurrentUser
                mnuMyTrans.Checked = True
        End Select

        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today
                mnuDateToday.Checked = True
            Case DisplayPeriodEnum.Last7Days
                mnuDatesLast7Days.Checked = True
            Case DisplayPeriodEnum.Last30Days
                mnuDatesLast3Months.Checked = True
            Case DisplayPeriodEnum.Last90Days
                mnuDatesLast90Days.Checked = True
            Case DisplayPeriodEnum.Forever
                mnuAllDates.Checked = True
        End Select

        Select Case _DisplayCashDrawer
            Case DisplayCashDrawerEnum.AllCashDrawers
                mnuAnyoneCashDrawer.Checked = True
            Case DisplayCashDrawerEnum.MyDrawer
                mnuMyCashDrawer.Checked = True
        End Select

        ' Rebinding runs InitializeRow for each row, so the total is recomputed afterwards from
        ' the rebuilt Include cells.
        BindGrids()
        DisplayDepositAmount()
    End Sub

    ''' <summary>
    ''' Shows the label's own context menu at the click point, relative to the label.
    ''' </summary>
    Private Sub lblView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblView.MouseDown
        'Show the View menu with cascade to the members and event view options
        Me.lblView.ContextMenu.Show(Me.lblView, New Point(e.X, e.Y))
    End Sub

    Private Sub picViewTriangle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picViewTriangle.MouseDown
        ' Reuses lblView's menu, positioned relative to the triangle picture, so both controls
        ' open the same view options.
        Me.lblView.ContextMenu.Show(Me.picViewTriangle, New Point(e.X, e.Y))
    End Sub

    ''' <summary>
    ''' Runs for each row as it is bound; it colors voided rows, forces Include on for cleared rows
    ''' and fills CashDrawerName.
    ''' </summary>
    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        'Display voided transactions in red
        If e.Row.Cells.Item("IsVoided").Value = True Then
            e.Row.CellAppearance.ForeColor = Color.Red
        End If

        'Make sure that already deposited transaction are checked
        If e.Row.Cells.Item("IsCleared").Value = True Then
            e.Row.Cells("Include").Value = True
        End If

        'Lookup the cash drawer name
        'NOTE: Until iGrid supports more easy column binding, we manually set the cash drawer name column
        _CashDrawers.ActivateFilter("CashDrawerID = " & e.Row.Cells("CashDrawerID").Value, "", DataViewRowState.CurrentRows)

        If _CashDrawers.Count < 1 Then
            'WARN ABOUT MISSING ENTITY
            e.Row.Cells("CashDrawerName").Value = "UNKNOWN DRAWER"
        Else
            e.Row.Cells("CashDrawerName").Value = _CashDrawers.Item(0).Name
        End If
        ' Removing the filter here restores the full list, so the next row's lookup does not
        ' search inside this row's match.
        _CashDrawers.DeactivateFilter()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Closes this screen through the main form's display stack.
        Dim theMainForm As New TFGlobals

        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Toggles Include on the first selected row only, and only when the click was not on a header
    ''' or scrollbar.
    ''' </summary>
    Private Sub gridTransactions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridTransactions.Click
        If Not ScrollClickFlag Then
            'Determine if the row is selected and check or uncheck it
            If gridTransactions.Selected.Rows.Count > 0 Then
                If gridTransactions.Selected.Rows.Item(0).Cells("Include").Value = True Then
                    gridTransactions.Selected.Rows.Item(0).Cells("Include").Value = False
                Else
                    gridTransactions.Selected.Rows.Item(0).Cells("Include").Value = True
                End If
            End If

            'Enable the deposit button
            DisplayDepositAmount()
        End If
    End Sub

    ''' <summary>
    ''' Adds ClrAmount into a Long for every row whose Include cell is True and formats the sum with
    ''' MoneyFormat; rows left unchecked add nothing, so no rows gives a total of 0.
    ''' </summary>
    Private Sub DisplayDepositAmount()
        'Tally the total amount to be deposited.  Could possibly store this value
        'in the database.  It can just be discarded until it has been recalled.
        'Then this funtion could be cleaned up.
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim tmpTotal As Long
        Dim rows As Infragistics.Win.UltraWinGrid.RowEnumerator = Me.gridTransactions.Rows.GetEnumerator()

        Do While rows.MoveNext
            row = rows.Current
            If row.Cells.Item("Include").Value = True Then
                tmpTotal += row.Cells.Item("ClrAmount").Value
            End If
        Loop
        lblDepositAmount.Text = MoneyFormat(tmpTotal)
    End Sub

    ''' <summary>
    ''' Sets every row's Include to the check box value, which also unchecks rows that InitializeRow
    ''' marked as cleared.
    ''' </summary>
    Private Sub chkCheckAll_AfterCheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCheckAll.AfterCheckStateChanged
        ' Sets all the Include check boxes to the check all control value
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim rows As Infragistics.Win.UltraWinGrid.RowEnumerator = Me.gridTransactions.Rows.GetEnumerator

        Do While rows.MoveNext
            row = rows.Current

            row.Cells("Include").Value = chkCheckAll.Checked
        Loop

        'Display the deposit amount
        DisplayDepositAmount()
    End Sub

    ''' <summary>
    ''' Aborts with a message when a required comment is blank; an optional blank comment is passed
    ''' on as is.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Saves the money cleared transactions creating a deposit transaction
        ' Prints the deposit report
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim rows As Infragistics.Win.UltraWinGrid.RowEnumerator = Me.gridTransactions.Rows.GetEnumerator
        Dim list As New libLockdown.TransactionList
        Dim depositID As Long

        'Check the comment
        If txtComment.Text.Trim.Length < 1 Then
            If libLockdown.Globals.GlobalSettings.UserOptions.TransDepositCommentRequired Then
                MsgBox("Please enter a comment.", MsgBoxStyle.Exclamation, "Comment Required")
                Exit Sub
            End If
        End If

        'Add the items to be deposited to the list
        Do While rows.MoveNext
            row = rows.Current

            If row.Cells.Item("Include").Value = True Then
                list.DBFind(False, libLockdown.TransactionList.DBFindEnum.TransactionByID, row.Cells("TransactionID").Value)
            End If
        Loop

        ' With nothing included the screen stays open and the user is asked to select counts.
        If list.Count > 0 Then
            'Save the deposit
            depositID = list.BankDeposit(txtComment.Text, System.DateTime.Now, System.DateTime.Now, "")

            list.Clear()

            modReports.RunDepositReport(ViewPrintEnum.Print, depositID)

            ' The per-drawer breakdown report is printed only when the user option asks for it.
            If libLockdown.Globals.GlobalSettings.UserOptions.CashDrawerDepositBreakdown Then
                modReports.RunCashDrawerTransForDepositReport(ViewPrintEnum.Print, depositID)
            End If

            Dim tempFormMain As New TFGlobals

            ' The screen closes only after a deposit is saved and printed.
            TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
        Else
            MsgBox("Please select one or more money counts before making a deposit.", MsgBoxStyle.Exclamation, "Nothing selected")
        End If
    End Sub

    ''' <summary>
    ''' Fills the combo with a "Default" entry (value 0) followed by the accounts sorted by name,
    ''' and selects the active cash drawer's account.
    ''' </summary>
    Private Sub LoadBankAccounts()
        Dim bankAccounts As New libLockdown.BankAccountList
        Dim item As Infragistics.Win.ValueListItem
        Dim counter As Long

        bankAccounts.DBFind(libLockdown.BankAccountList.DBFindEnum.All, "0")

        cmbBankAccount.Items.Clear()

        ' With one account or none the choice is hidden, and LoadTransactions then fetches without
        ' an account restriction.
        If bankAccounts.Count > 1 Then
            lblBankAccount.Visible = True
            cmbBankAccount.Visible = True

            item = New Infragistics.Win.ValueListItem
            item.DisplayText = "Default"
            item.DataValue = 0

            cmbBankAccount.Items.Add(item)

            ' A cash drawer with no bank account (ID 0) selects "Default".
            If libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID = 0 Then
                cmbBankAccount.SelectedIndex = 0
            End If

            bankAccounts.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)

            For Each account As libLockdown.BankAccount In bankAccounts
                ' counter is raised before the item is added, so the first account sits at index
                ' 1, right after "Default". With sorted accounts A(3) and B(7) and a drawer
                ' account of 7, index 2 is selected.
                counter += 1

                item = New Infragistics.Win.ValueListItem
                item.DisplayText = account.AccountName
                item.DataValue = account.BankAccountID

                cmbBankAccount.Items.Add(item)

                If account.BankAccountID = libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID Then
                    cmbBankAccount.SelectedIndex = CInt(counter)
                End If
            Next
        Else
            lblBankAccount.Visible = False
            cmbBankAccount.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A different account changes what is fetched, so the list is reloaded before refiltering.
    ''' </summary>
    Private Sub cmbBankAccount_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBankAccount.SelectionChangeCommitted
        LoadTransactions()
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Opens the deposit help page by starting a process with the page address as its file name.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        'Launch the help file for this user control
        Dim proc As New System.Diagnostics.Process

        proc.StartInfo.FileName = "http://www.help-site.example/help/BankDeposit.html"
        proc.Start()
    End Sub

    ''' <summary>
    ''' The icon is shown only when Start found stash groups, and clicking it just shows this
    ''' notice.
    ''' </summary>
    Private Sub picInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picInfo.Click
        MsgBox("You have stashed transactions that have not been counted.", MsgBoxStyle.Exclamation, "Info")
    End Sub

End Class
