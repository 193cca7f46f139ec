' Shows the site funds in an editable grid sorted by name and lets users with the SiteFundEdit
' right change each fund's collect percent, initial percent and priority. Start hides Save for
' other users and calls DisplayFunds to bind the grid. BeforeEnterEditMode records the cell's
' value, and BeforeExitEditMode compares the edit with it. It marks accepted changes red and can
' push a new percent or priority onto the fund's collecting transactions, collecting them in
' allUpdatingTransactions. It also sets differentCollections, which InitializeRow reads to flag
' the fund, and Save writes the transactions and then the funds.
Imports libLockdown

Public Class ucAllFundsSummary

#Region "Variables"

    ''' <summary>
    ''' Values captured by BeforeEnterEditMode for the three editable columns; BeforeExitEditMode
    ''' treats them as the old value and writes them back when input is rejected.
    ''' </summary>
    Private origPercentInit As Integer = 0
    Private origCollectPercent As Integer = 0
    Private origPriority As Integer = 0

    ''' <summary>
    ''' Integer parsed from the cell text on the latest exit from an integer-valued cell; later
    ''' steps of BeforeExitEditMode read it.
    ''' </summary>
    Private newCellVal As Integer = 0

    ''' <summary>
    ''' Reset at the start of every exit from edit mode, so it describes only the edit just
    ''' finished.
    ''' </summary>
    Private cellModified As Boolean = False
    ''' <summary>
    ''' Reloaded for each accepted percent or priority change; its values decide whether the fund's
    ''' debts already use the new value.
    ''' </summary>
    Dim collectingDebts As New TransactionList
    ''' <summary>
    ''' Set by BeforeExitEditMode and read by InitializeRow to append "*" to the fund name and show
    ''' lblDebtCollections.
    ''' </summary>
    Dim differentCollections As Boolean = False

    ''' <summary>
    ''' Grid data source; UpdateData copies grid edits into it and cmdSave_Click saves it with
    ''' DBUpdate.
    ''' </summary>
    Private sortedSiteFunds As New FinancialEntityList

    ''' <summary>
    ''' Transactions changed across all edits and saved together on Save; the ID list mirrors them
    ''' so a transaction met again in a later edit is changed in place rather than added twice.
    ''' </summary>
    Private allUpdatingTransactions As New TransactionList
    Private updatingTransactionsIDs As New List(Of Integer)

#End Region

#Region "Startup"

    ''' <summary>
    ''' Users without SiteFundEdit still see the grid but get no Save button.
    ''' </summary>
    Public Sub Start()
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.SiteFundEdit) Then
            cmdSave.Visible = False
        End If

        DisplayFunds()
    End Sub

#End Region

#Region "Private Procedures"

    ''' <summary>
    ''' The grid is hidden when the global SiteFunds list is empty; otherwise the funds are loaded
    ''' from the database rather than taken from that global list.
    ''' </summary>
    Private Sub DisplayFunds()
        If Globals.GlobalSettings.SiteFunds.Count > 0 Then
            gridFunds1.Visible = True
            gridFunds1.BeginUpdate()
            Dim noFunds As New FinancialEntityList
            ' Binding an empty list first clears any rows from an earlier binding before the
            ' reload.
            gridFunds1.SetDataBinding(noFunds, "", True)
            gridFunds1.EndUpdate()

            sortedSiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.SiteFunds, Nothing)

            ' An empty filter keeps all current rows; only the sort by Name ascending applies.
            sortedSiteFunds.ActivateFilter("", "Name ASC", System.Data.DataViewRowState.CurrentRows)

            gridFunds1.BeginUpdate()
            gridFunds1.SetDataBinding(sortedSiteFunds, "", True)
            gridFunds1.EndUpdate()


        Else  ' no funds
            gridFunds1.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Each navigation key leaves edit mode, which runs BeforeExitEditMode, then moves and
    ''' re-enters edit mode only for SiteFundEdit users. Enter and Tab move like Right, and Handled
    ''' stops the grid's own handling of the key.
    ''' </summary>
    Private Sub gridFunds_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridFunds1.KeyDown

        Select Case e.KeyValue

            Case Keys.Up
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                e.Handled = True
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.SiteFundEdit) Then gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            Case Keys.Down
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                e.Handled = True
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.SiteFundEdit) Then gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            Case Keys.Right
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                e.Handled = True
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.SiteFundEdit) Then gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            Case Keys.Left
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab)
                e.Handled = True
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.SiteFundEdit) Then gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            Case Keys.Enter
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                e.Handled = True
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.SiteFundEdit) Then gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            Case Keys.Tab
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                e.Handled = True
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.SiteFundEdit) Then gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

        End Select

        ' Runs after any key, not only navigation keys, so editing never starts in FundName. For
        ' example, typing a letter while FundName is active moves to the next cell.
        If gridFunds1.ActiveCell IsNot Nothing AndAlso gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("FundName") Then  ' if active cell in Fund column then skip
            gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
            e.Handled = True
            If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.SiteFundEdit) Then gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

        End If

    End Sub

    ''' <summary>
    ''' Closes without saving; changes held in allUpdatingTransactions and sortedSiteFunds are
    ''' discarded from this screen.
    ''' </summary>
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Dim g As New TFGlobals
        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)

    End Sub

    ''' <summary>
    ''' Only the three numeric columns are captured; for any other column the stored values stay as
    ''' they were.
    ''' </summary>
    Private Sub gridFunds1_BeforeEnterEditMode(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles gridFunds1.BeforeEnterEditMode
        If gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPercent") Then
            origCollectPercent = CInt(gridFunds1.ActiveCell.Value)
        ElseIf gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPercentInitial") Then
            origPercentInit = CInt(gridFunds1.ActiveCell.Value)
        ElseIf gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPriority") Then
            origPriority = CInt(gridFunds1.ActiveCell.Value)
        End If

    End Sub

    ''' <summary>
    ''' Worked cases for CollectPercent: 10 to 15 is accepted and marked red with a prompt; 10 to 0
    ''' and 0 to 5 are ignored; 10 to -5 shows a warning and restores 10.
    ''' </summary>
    Private Sub gridFunds1_BeforeExitEditMode(sender As Object, e As EventArgs) Handles gridFunds1.BeforeExitEditMode
        cellModified = False
        differentCollections = False

        'set oldCellVal to the current cell value
        Dim oldCellVal As Integer = 0
        ' For a column other than the three numeric ones, oldCellVal stays 0.
        If gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPercent") Then
            oldCellVal = origCollectPercent
        ElseIf gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPercentInitial") Then
            oldCellVal = origPercentInit
        ElseIf gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPriority") Then
            oldCellVal = origPriority
        End If

        'if cell text is an Integer, active cell is not in "FundName" and cell text is not empty
        Dim cellIntScratch As Integer
        ' In the percent and priority columns, text that is not an integer restores the value
        ' captured on entry.
        If Integer.TryParse(gridFunds1.ActiveCell.Text, cellIntScratch) AndAlso Not gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("FundName") AndAlso Not gridFunds1.ActiveCell.Text = "" Then

            Dim uRow As Infragistics.Win.UltraWinGrid.UltraGridRow = gridFunds1.ActiveRow
            Dim updatePercent As Boolean = False
            Dim updatePriority As Boolean = False

            If Not gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("FundName") Then
                newCellVal = CInt(gridFunds1.ActiveCell.Text)
            End If

            ' A change counts only when the value differs and either neither the old nor the new
            ' value is 0 or the new value is negative, so other edits to or from 0 are not marked
            ' red and are not offered to debts.
            If (newCellVal = oldCellVal) = False And ((oldCellVal <> 0 And newCellVal <> 0) Or newCellVal < 0) Then

                If Not oldCellVal.Equals(newCellVal) Then
                    cellModified = True

                    ' An accepted CollectPercentInitial change sets neither flag, so it only turns
                    ' the cell red.
                    If gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPercent") Then
                        updatePercent = True
                    ElseIf gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPriority") Then
                        updatePriority = True
                    End If

                End If
            End If

            If cellModified Then
                If newCellVal < 0 And gridFunds1.ActiveCell.Text IsNot Nothing Then

                    MessageBox.Show("Data entered is invalid, value must be greater than 0", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Restores the value captured on entry, so a negative entry never stays in the
                    ' grid.
                    gridFunds1.ActiveCell.Value = oldCellVal
                Else


                    'set text's color to red to indicate it has changed
                    gridFunds1.ActiveCell.Appearance.ForeColor = Color.Red

                    ' Debt handling applies only to CollectPercent and CollectPriority.
                    If Not gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPercentInitial") Then
                        Dim siteFundID As Integer = CInt(gridFunds1.ActiveRow.Cells("EntityID").Value)

                        ' Loaded by its own DBFind call, apart from the lists changed below, and
                        ' used only for the comparison at the end.
                        collectingDebts.DBFind(True, TransactionList.DBFindEnum.eLoadCollectingTransactionsForEntity, siteFundID)
                        Dim percentList As New List(Of Integer)

                        If updatePercent Then
                            ' Cancel is the default button, and answering No or Cancel leaves the
                            ' debts unchanged; only Yes reloads the fund's collecting transactions
                            ' and sets the new value on each.
                            If MessageBox.Show("Would you like to have unpaid debts collected at the new percentage?", "Update Debt", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3) = DialogResult.Yes Then
                                Dim TransactionsToUpdate As New TransactionList
                                TransactionsToUpdate.DBFind(True, TransactionList.DBFindEnum.eLoadCollectingTransactionsForEntity, siteFundID)
                                For Each trans As Transaction In TransactionsToUpdate
                                    trans.CollectPercent = newCellVal
                                    ' A transaction already collected by an earlier edit has its
                                    ' stored copy changed, so both changes survive. For example,
                                    ' percent 15 adds transaction 7; a later priority 2 finds it
                                    ' and sets priority 2 while percent stays 15.
                                    If updatingTransactionsIDs.Contains(CInt(trans.TransactionID)) Then
                                        allUpdatingTransactions.Find(trans.TransactionID).CollectPercent = newCellVal
                                    Else
                                        allUpdatingTransactions.Add(trans)
                                        updatingTransactionsIDs.Add(CInt(trans.TransactionID))
                                    End If
                                Next
                            End If
                        End If

                        If updatePriority Then
                            If MessageBox.Show("Would you like to have unpaid debts collected at the new priority?", "Update Debt", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3) = DialogResult.Yes Then
                                Dim transToUpdate As New TransactionList
                                transToUpdate.DBFind(True, TransactionList.DBFindEnum.eLoadCollectingTransactionsForEntity, siteFundID)
                                For Each trans As Transaction In transToUpdate
                                    trans.CollectPriority = newCellVal
                                    If updatingTransactionsIDs.Contains(CInt(trans.TransactionID)) Then
                                        allUpdatingTransactions.Find(trans.TransactionID).CollectPriority = newCellVal
                                    Else
                                        allUpdatingTransactions.Add(trans)
                                        updatingTransactionsIDs.Add(CInt(trans.TransactionID))
                                    End If
                                Next
                            End If
                        End If

                        ' Priorities are compared when priority was edited; otherwise percents
                        ' are.
                        For Each trans As Transaction In collectingDebts
                            If updatePriority Then
                                percentList.Add(CInt(trans.CollectPriority))
                            Else
                                percentList.Add(CInt(trans.CollectPercent))
                            End If
                        Next

                        ' Flags the fund only when it has at least one collecting debt and none
                        ' carries the new value. For example, debts at 10 and 12 with a new value
                        ' of 15 give True.
                        If percentList.Count > 0 And percentList.Contains(newCellVal) = False Then
                            differentCollections = True
                        End If
                    End If
                End If
            End If

        ElseIf gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPercent") OrElse gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPercentInitial") OrElse gridFunds1.ActiveCell.Column Is gridFunds1.DisplayLayout.Bands(0).Columns("CollectPriority") Then
            gridFunds1.ActiveCell.Value = oldCellVal
        End If

    End Sub


    ''' <summary>
    ''' Fills FundName from Name for every top-band row. After a flagged edit, it marks the active
    ''' row rather than the row being initialised, and nothing here hides the label again.
    ''' </summary>
    Private Sub gridFunds1_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridFunds1.InitializeRow
        Dim iBand As Infragistics.Win.UltraWinGrid.UltraGridBand
        iBand = gridFunds1.DisplayLayout.Bands(0)

        If e.Row.Band Is gridFunds1.DisplayLayout.Bands(0) Then
            Dim fundname As String = e.Row.GetCellText(iBand.Columns("Name"))
            e.Row.Cells("FundName").Value = fundname

            If differentCollections Then
                gridFunds1.ActiveRow.Cells("FundName").Activate()
                gridFunds1.ActiveRow.Cells("FundName").Value = gridFunds1.ActiveRow.Cells("FundName").Value & "*"
                lblDebtCollections.Visible = True
            End If


        End If
    End Sub

    ''' <summary>
    ''' Leaving edit mode first puts a cell still being edited through BeforeExitEditMode and its
    ''' prompts before UpdateData commits the grid edits. Transactions are then saved before the
    ''' funds, and the screen closes.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        gridFunds1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)

        gridFunds1.UpdateData()

        allUpdatingTransactions.DBUpdate()

        sortedSiteFunds.DBUpdate()
        Dim g As New TFGlobals
        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)

    End Sub

#End Region

End Class
