' A user control that loads every saved repeat bill, sorted by name, and shows them in a grid. As
' each row loads, it fills the Fund, Value and AvailableTo cells from database lookups and stores
' amounts in cents. Editing runs through three grid events that share state: BeforeEnterEditMode
' records the starting value, BeforeExitEditMode parses and checks the new value, and
' AfterExitEditMode writes it back to Amount in cents. Start must be called after construction
' before anything is shown, and Save commits the grid before writing the list to the database.
Imports libLockdown
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Public Class ucAllRepeatBillsSummary
    ''' <summary>
    ''' Filled by Start, bound to the grid, and written back by cmdSave_Click.
    ''' </summary>
    Private _RepeatBills As New SavedTransactionList
    ''' <summary>
    ''' One list is shared by every InitializeRow call rather than being created per row.
    ''' </summary>
    Private _Users As New UserList
    ''' <summary>
    ''' Dollar values shared between the edit-mode events; assigning Nothing to a Decimal gives 0.
    ''' </summary>
    Private origCellVal As Decimal = Nothing
    Private newCellVal As Decimal = Nothing
    ''' <summary>
    ''' The edited value in cents, for example 12.34 becomes 1234.
    ''' </summary>
    Private iValue As Integer = 0
    Private cellModified As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Start()
        ' Loads every bill. The filter has an empty criterion, so rows are only ordered by Name.
        _RepeatBills.DBFind(SavedTransactionList.DBFindEnum.All, 0)
        _RepeatBills.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        ' Hide save button if access is denied
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Billing) OrElse Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Billing) Then
            cmdSave.Visible = False
        End If
        DisplayBills()
    End Sub

    ''' <summary>
    ''' Each binding has its own BeginUpdate/EndUpdate pair. The empty list is bound first, then the
    ''' loaded list. With no bills the grid is hidden and not bound.
    ''' </summary>
    Private Sub DisplayBills()
        If _RepeatBills.Count > 0 Then
            gridRepeatBills.Visible = True
            gridRepeatBills.BeginUpdate()
            Dim dsTemp As New SavedTransactionList
            gridRepeatBills.SetDataBinding(dsTemp, "", True)
            gridRepeatBills.EndUpdate()
            gridRepeatBills.BeginUpdate()
            gridRepeatBills.SetDataBinding(_RepeatBills, "", True)
            gridRepeatBills.EndUpdate()
        Else
            gridRepeatBills.Visible = False
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dim g As New TFGlobals
        g.MainForm.DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The active row is committed before UpdateData so a pending edit reaches _RepeatBills
        ' before DBUpdate runs.
        Me.gridRepeatBills.PerformAction(UltraGridAction.CommitRow, False, False)
        gridRepeatBills.UpdateData()
        _RepeatBills.DBUpdate()

        Dim g As New TFGlobals
        g.MainForm.DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub gridRepeatbills_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles gridRepeatBills.InitializeRow
        Dim ugb As UltraGridBand = gridRepeatBills.DisplayLayout.Bands.Item(0)

        If e.Row.Band Is gridRepeatBills.DisplayLayout.Bands.Item(0) Then

            Dim _Accts As New FinancialEntityList
            ' If no entity matches the EntityID, the Fund cell keeps its current value.
            Dim ID As Integer = e.Row.GetCellText(ugb.Columns("EntityID"))
            Dim Acct As FinancialEntity
            _Accts.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ID, 0, 0)
            If _Accts.Count > 0 Then
                Acct = _Accts.Item(0)
                e.Row.Cells("Fund").Value = Acct.Name
            End If

            'Convert amount from cents to dollars
            Dim Amount As Decimal
            ' Amount is held in cents, so text "1250" gives a Value of 12.5.
            Amount = e.Row.GetCellText(ugb.Columns("Amount")) / 100
            e.Row.Cells("Value").Value = Amount

            Dim iUserID As Integer
            iUserID = e.Row.GetCellText(ugb.Columns("UserID"))

            ' A UserID of 0 means the bill is available to every user. Otherwise the user's name
            ' is shown, and the cell is left unchanged when no user is found.
            If iUserID = 0 Then
                e.Row.Cells("AvailableTo").Value = "Everyone"
            Else
                _Users.DBFind(UserList.DBFindEnum.ByUserID, iUserID)

                Dim u As User
                If _Users.Count > 0 Then
                    u = _Users.Item(0)
                    e.Row.Cells("AvailableTo").Value = u.UserName
                End If
            End If
        End If
    End Sub

    Private Sub gridRepeatBills_BeforeCellUpdate(sender As Object, e As BeforeCellUpdateEventArgs) Handles gridRepeatBills.BeforeCellUpdate

        If newCellVal < 0 Then 'Value is less than 0
            MessageBox.Show("Data entered is invalid, value must be greater than 0", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub


    Private Sub gridRepeatBills_BeforeEnterEditMode(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles gridRepeatBills.BeforeEnterEditMode
        ' TryParse sets origCellVal to 0 when the cell value is not numeric.
        Decimal.TryParse(Convert.ToString(gridRepeatBills.ActiveCell.Value), origCellVal)
    End Sub

    Private Sub gridRepeatBills_BeforeExitEditMode(sender As Object, e As EventArgs) Handles gridRepeatBills.BeforeExitEditMode

        cellModified = False

        Dim dec As Decimal
        If Decimal.TryParse(gridRepeatBills.ActiveCell.Text, dec) Then
            Me.newCellVal = gridRepeatBills.ActiveCell.Text
            Dim index As Integer = gridRepeatBills.ActiveRow.GetCellValue(gridRepeatBills.DisplayLayout.Bands(0).Columns("Amount"))
            ' An edit counts as a change only when both values are nonzero and differ, so editing
            ' 0 to 5 is not marked red.
            If newCellVal <> origCellVal And origCellVal <> 0 And newCellVal <> 0 Then
                If origCellVal.Equals(Me.newCellVal) Then
                Else
                    cellModified = True
                End If

            End If
            If cellModified Then
                If newCellVal < 0 Then 'Value is less than 0
                    MessageBox.Show("Data entered is invalid, value must be greater than 0", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Reverting newCellVal means AfterExitEditMode converts the original amount
                    ' rather than the negative one.
                    newCellVal = origCellVal
                Else
                    gridRepeatBills.ActiveCell.Appearance.ForeColor = Color.Red
                End If
            End If
        Else
            ' Text that does not parse restores the original value in both the cell and
            ' newCellVal.
            gridRepeatBills.ActiveCell.Value = origCellVal
            newCellVal = origCellVal
        End If
    End Sub

    Private Sub gridRepeatBills_AfterExitEditMode(sender As Object, e As EventArgs) Handles gridRepeatBills.AfterExitEditMode
        Dim ugb As UltraGridBand = gridRepeatBills.DisplayLayout.Bands.Item(0)
        Dim ug As UltraGridRow = gridRepeatBills.ActiveRow

        If Not ugb Is Nothing Then
            ' The Decimal to Integer conversion rounds half to even, so 12.345 gives 1234.5 and
            ' becomes 1234.
            iValue = Me.newCellVal * 100
        End If
        'Load amount into database column
        If ug.Band Is gridRepeatBills.DisplayLayout.Bands.Item(0) Then
            ' Only positive cent values are written, so a result of 0 leaves Amount untouched.
            If iValue > 0 Then
                ug.Cells("Amount").Value = iValue
            End If
        End If
    End Sub
End Class
