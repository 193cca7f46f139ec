' Lets the user maintain the current facility's deduction rules in two grids: active rules ordered
' by priority, and inactive rules sorted by name and amount. Both lists are loaded when the form
' loads. Drag and drop in the active grid renumbers priorities through UpdateActiveRulesGrid. The
' switch button moves the first selected row between the lists, in a direction set by whichever
' grid last got focus. Changes stay in memory and are flagged in _HasChanges until Save writes
' both lists to the database in one transaction, while Cancel disposes the form and asks first if
' changes are pending.
Imports libLockdown
Public Class frmDeductionRuleList
    ''' <summary>
    ''' Built when a drag starts from the active grid; DragDrop checks its Source so that only drags
    ''' begun there reorder rows.
    ''' </summary>
    Dim _MoveData As GridRowMoveData(Of DeductionRule) = Nothing
    ''' <summary>
    ''' Set on left mouse down and cleared on mouse up, so MouseMove starts a drag only while the
    ''' left button is held after a press inside the active grid.
    ''' </summary>
    Dim _Dragging As Boolean = False
    ''' <summary>
    ''' Set by any reorder or move between lists and cleared only by Save; Cancel reads it to decide
    ''' whether to ask before closing.
    ''' </summary>
    Dim _HasChanges As Boolean = False
    ''' <summary>
    ''' Left means the switch button moves an active rule to the inactive list, and Right means the
    ''' reverse; the grids' GotFocus handlers set it.
    ''' </summary>
    Dim _SwitchButtonMode As SwitchButtonEnum = SwitchButtonEnum.Right
    Dim _SelectedRule As DeductionRule = Nothing
    Private Enum SwitchButtonEnum
        Right
        Left
    End Enum

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Icon = My.Resources.LockIcon
    End Sub

#Region " Event Handlers - Drag & Drop Ordering "
    ''' <summary>
    ''' Allows a move over the active grid and scrolls it one line when the pointer is within 20
    ''' pixels of the top or bottom edge, so rows out of view can be reached during a drag.
    ''' </summary>
    Private Sub gridActiveRules_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles gridActiveRules.DragOver
        Dim iGrid As Infragistics.Win.UltraWinGrid.UltraGrid

        Try
            e.Effect = DragDropEffects.Move

            iGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
            ' DragEventArgs gives screen coordinates, so they are converted to the grid's client
            ' area before being compared with its height.
            Dim Location As Point = iGrid.PointToClient(New Point(e.X, e.Y))

            ' Scroll up or down depending on location.
            If Location.Y < 20 Then
                gridActiveRules.ActiveRowScrollRegion.Scroll(Infragistics.Win.UltraWinGrid.RowScrollAction.LineUp)
            ElseIf Location.Y > (iGrid.Height - 20) Then
                gridActiveRules.ActiveRowScrollRegion.Scroll(Infragistics.Win.UltraWinGrid.RowScrollAction.LineDown)
            End If
        Catch ex As System.Exception
            ' Any failure refuses the drop, and DragDrop then exits because the effect is not
            ' Move.
            e.Effect = DragDropEffects.None
            Debug.WriteLine("Error moving ActiveRules grid row." & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the dragged rows to the position of the row under the drop point. Each dragged row is
    ''' passed to UpdateActiveRulesGrid with its current PriorityIndex and the target row's Index.
    ''' Several selected rows are therefore moved one after another, and each call renumbers the
    ''' whole list.
    ''' </summary>
    Private Sub gridActiveRules_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles gridActiveRules.DragDrop
        Dim iUIE As Infragistics.Win.UIElement
        Dim iRuleRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim iActiveIndex As Integer
        Dim iSource As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

        If _MoveData Is Nothing OrElse _MoveData.Source IsNot Me.gridActiveRules Then Exit Sub
        If e.Effect <> DragDropEffects.Move Then Exit Sub

        'Determine the position where the dragged row should be inserted.
        iUIE = Me.gridActiveRules.DisplayLayout.UIElement.ElementFromPoint(Me.gridActiveRules.PointToClient(New Point(e.X, e.Y)))
        ' GetContext with True also searches parent elements for the row that contains the element
        ' hit; dropping outside any row yields Nothing, and nothing changes.
        iRuleRow = DirectCast(iUIE.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridRow), True), Infragistics.Win.UltraWinGrid.UltraGridRow)
        If iRuleRow IsNot Nothing Then
            ' The target row's grid index serves as the new priority, which matches because the
            ' grid is bound sorted by PriorityIndex ascending.
            iActiveIndex = iRuleRow.Index
            iSource = DirectCast(e.Data.GetData(GetType(Infragistics.Win.UltraWinGrid.SelectedRowsCollection)), Infragistics.Win.UltraWinGrid.SelectedRowsCollection)
            For Each iRow As Infragistics.Win.UltraWinGrid.UltraGridRow In iSource
                UpdateActiveRulesGrid(CInt(iRow.Cells("DeductionRuleID").Value), CInt(iRow.Cells("PriorityIndex").Value), iActiveIndex)
                _HasChanges = True
            Next
        End If
    End Sub
    Private Sub gridActiveRules_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridActiveRules.MouseDown
        If e.Button = MouseButtons.Left Then _Dragging = True
    End Sub
    Private Sub gridActiveRules_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridActiveRules.MouseUp
        _Dragging = False
    End Sub
    Private Sub gridActiveRules_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridActiveRules.MouseMove
        ' DoDragDrop blocks until the drop ends, and the selected rows passed here as data are
        ' what DragDrop reads back as a SelectedRowsCollection.
        If e.Button = MouseButtons.Left AndAlso _Dragging AndAlso gridActiveRules.Selected.Rows.Count > 0 Then
            _MoveData = New GridRowMoveData(Of DeductionRule)(gridActiveRules, "DeductionRules", "DeductionRuleID")
            Me.DoDragDrop(gridActiveRules.Selected.Rows, DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' Gives the moved rule NewIndex and shifts the other active rules around it, then re-sorts the
    ''' list and rebinds the grid. Drag and drop, the switch button, the double-click handler and
    ''' form load all use this method to refresh the active grid.
    ''' </summary>
    Private Sub UpdateActiveRulesGrid(ByVal MovedKey As Integer, ByVal OldIndex As Integer, ByVal NewIndex As Integer)
        Dim iFound As DeductionRule
        Dim iPos As Integer

        iFound = ActiveRules.Find(DeductionRuleList.FindEnum.ByDeductionRuleID, MovedKey)
        ' When called with Nothing, all three Integer arguments are 0, so renumbering runs only if
        ' a rule with ID 0 is found, and otherwise the call just re-sorts and rebinds.
        If iFound IsNot Nothing OrElse NewIndex > 0 Then
            iPos = 0
            For Each iRule As DeductionRule In ActiveRules 'Update the row to the new priority and adjust the all other rows down by 1
                If MovedKey = iRule.DeductionRuleID Then
                    iRule.PriorityIndex = NewIndex
                Else
                    ' iPos counts only the other rules, in the order the list yields them. When a
                    ' rule moves down (Old < New), the others before the target take their count,
                    ' which closes the hole. When it moves up or stays in place, the others at or
                    ' past the target become count plus one. Example with A0 B1 C2 D3: moving A
                    ' from 0 to 2 gives B 0, C 1, A 2 and D keeps 3; moving D from 3 to 1 leaves A
                    ' at 0 and gives B 2, C 3, D 1.
                    If OldIndex < NewIndex AndAlso iPos < NewIndex Then
                        iRule.PriorityIndex = iPos
                    ElseIf Not OldIndex < NewIndex AndAlso Not iPos < NewIndex Then
                        iRule.PriorityIndex = iPos + 1
                    End If
                    iPos = iPos + 1
                End If
            Next
        End If

        ' Re-sorts by the new PriorityIndex values and rebinds; BeginUpdate and EndUpdate suppress
        ' repainting while the data source is reset.
        ActiveRules.ActivateFilter("", "PriorityIndex ASC", DataViewRowState.CurrentRows)
        gridActiveRules.BeginUpdate()
        gridActiveRules.DataSource = ActiveRules
        gridActiveRules.DataBind()
        gridActiveRules.EndUpdate()
    End Sub
    Private Sub UpdateInactiveRulesGrid()
        ' Inactive rules are listed by name and then by amount.
        InactiveRules.ActivateFilter("", "Name ASC, RuleAmount ASC", DataViewRowState.CurrentRows)
        gridInactiveRules.BeginUpdate()
        gridInactiveRules.DataSource = InactiveRules
        gridInactiveRules.DataBind()
        gridInactiveRules.EndUpdate()
    End Sub

    ''' <summary>
    ''' Moves the first selected rule of the focused grid to the other list. The grid row is copied
    ''' into a detached DeductionRule, and the stored record with that ID is loaded into a temporary
    ''' list. If that record exists, its flags are changed and it is copied into the target dataset;
    ''' otherwise a new rule built from the row is created in the target list. The source row is
    ''' then removed through its DataRow, and both grids are rebound.
    ''' </summary>
    Private Sub cmdSwitchList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitchList.Click
        Dim iTempList As New DeductionRuleList
        Dim iRule As DeductionRule = Nothing

        Select Case _SwitchButtonMode
            Case SwitchButtonEnum.Left 'move to inactive
                If gridActiveRules.Selected.Rows.Count > 0 Then
                    Dim iActiveRule As DeductionRule = GetRuleFromSelectedRow(gridActiveRules.Selected.Rows(0))
                    If iActiveRule IsNot Nothing Then
                        'Find or create matching inactive rule
                        iTempList.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleID, iActiveRule.DeductionRuleID)
                        If iTempList.Count > 0 Then
                            iRule = iTempList.Item(0)
                        Else
                            iRule = InactiveRules.NewDeductionRule(iActiveRule)
                        End If
                        iRule.IsActive = False
                        iRule.PriorityIndex = -1

                        'Remove from active list and insert into inactive
                        ActiveRules.RemoveRow(iActiveRule.DataRow)
                        iTempList.CopyInto(InactiveRules.BaseDataset, "", DataViewRowState.CurrentRows)

                        _HasChanges = True
                        UpdateInactiveRulesGrid()
                        ' Zeros here only re-sort and rebind; the remaining active rules keep
                        ' their PriorityIndex values.
                        UpdateActiveRulesGrid(Nothing, Nothing, Nothing)
                    End If
                Else
                    MsgBox("You need to select a rule first.")
                End If

            Case SwitchButtonEnum.Right 'move to active
                If gridInactiveRules.Selected.Rows.Count > 0 Then
                    Dim iInactiveRule As DeductionRule = GetRuleFromSelectedRow(gridInactiveRules.Selected.Rows(0))
                    If iInactiveRule IsNot Nothing Then
                        'Find or create matching active rule
                        iTempList.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleID, iInactiveRule.DeductionRuleID)
                        If iTempList.Count > 0 Then
                            iRule = iTempList.Item(0)
                        Else
                            iRule = ActiveRules.NewDeductionRule(iInactiveRule)
                        End If
                        iRule.IsActive = True
                        ' Count is read before insertion, so the rule goes after all others: with
                        ' four active rules at 0 to 3, it gets 4.
                        iRule.PriorityIndex = ActiveRules.Count

                        'Remove from inactive list and insert into active
                        InactiveRules.RemoveRow(iInactiveRule.DataRow)
                        iTempList.CopyInto(ActiveRules.BaseDataset, "", DataViewRowState.CurrentRows)

                        _HasChanges = True
                        UpdateInactiveRulesGrid()
                        ' Old and new index are equal, so the other rules at or past the new index
                        ' shift up; with four rules at 0 to 3 and the new one at 4, no other
                        ' rule's count reaches 4, so none of them changes.
                        UpdateActiveRulesGrid(iRule.DeductionRuleID, iRule.PriorityIndex, iRule.PriorityIndex)
                    End If
                Else
                    MsgBox("You need to select a rule first.")
                End If
        End Select
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Dim iDialogResult As DialogResult

        ' Yes disposes the form and drops all in-memory edits; No keeps the form open.
        If _HasChanges Then
            iDialogResult = MsgBox("There are unsaved changes.  Would you like to continue?", vbYesNo)
            If iDialogResult = DialogResult.Yes Then
                Dispose()
            Else
                Exit Sub
            End If
        Else
            Dispose()
        End If
    End Sub
    ''' <summary>
    ''' All inserts and updates for both lists run inside one joined transaction. The first failure
    ''' rolls the transaction back and reports the error, and the form stays open with its edits.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            GlobalSettings.Database.JoinTransaction()

            ActiveRules.ProcessDeductionRules()
            For Each iRule As DeductionRule In ActiveRules
                ' IsNew decides between insert and update for each rule.
                If iRule.IsNew Then
                    iRule.DBNew(Nothing)
                Else
                    iRule.DBUpdate(Nothing)
                End If
            Next

            For Each iRule As DeductionRule In InactiveRules
                If iRule.IsNew Then
                    iRule.DBNew(Nothing)
                Else
                    iRule.DBUpdate(Nothing)
                End If
            Next

            _HasChanges = False
            GlobalSettings.Database.CommitTransaction()
        Catch ex As System.Exception
            GlobalSettings.Database.RollbackTransaction()
            MessageBox.Show(Me, "There was a problem saving the rules." & vbNewLine & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit dialog without a CurrentRule; on OK, the saved rule is loaded by its ID into
    ''' the inactive list, so it appears in the inactive grid.
    ''' </summary>
    Private Sub cmdNewRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewRule.Click
        Dim iForm As New frmDeductionRuleEdit
        Dim iDialogResult As DialogResult = iForm.ShowDialog(Me)

        If iDialogResult = DialogResult.OK Then
            Dim iWhere As String = InactiveRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID, Nothing, iForm.CurrentRule.DeductionRuleID)

            InactiveRules.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleIDList, iWhere)
            UpdateInactiveRulesGrid()
        End If
    End Sub
#End Region

#Region " Event Handlers - Other "
    ''' <summary>
    ''' Focusing one grid clears the other grid's selection and points the switch button at it, so
    ''' the button acts on the grid the user last worked in.
    ''' </summary>
    Private Sub gridActiveRules_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridActiveRules.GotFocus
        gridInactiveRules.Selected.Rows.Clear()
        _SwitchButtonMode = SwitchButtonEnum.Left
        UpdateSwitchButton()
    End Sub
    Private Sub gridInactiveRules_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInactiveRules.GotFocus
        gridActiveRules.Selected.Rows.Clear()
        _SwitchButtonMode = SwitchButtonEnum.Right
        UpdateSwitchButton()
    End Sub

    ''' <summary>
    ''' The arrow image shows the direction the switch button will move a rule.
    ''' </summary>
    Private Sub UpdateSwitchButton()
        Select Case _SwitchButtonMode
            Case SwitchButtonEnum.Left
                cmdSwitchList.Appearance.Image = picLeft.Image
            Case SwitchButtonEnum.Right
                cmdSwitchList.Appearance.Image = picRight.Image
        End Select
    End Sub

    ''' <summary>
    ''' Copies the needed cells of a grid row into a new, detached DeductionRule. Any failed
    ''' conversion, such as a DBNull cell passed to CInt, shows a message and returns Nothing, which
    ''' both switch branches check. The DataRow cell carries the bound row that RemoveRow later
    ''' deletes.
    ''' </summary>
    Private Function GetRuleFromSelectedRow(ByVal SourceRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As DeductionRule
        Dim iRule As DeductionRule = Nothing

        Try
            iRule = New DeductionRule

            iRule.DeductionRuleID = CInt(SourceRow.Cells("DeductionRuleID").Value)
            iRule.Name = CStr(SourceRow.Cells("Name").Value)
            iRule.GUIDReference = CStr(SourceRow.Cells("GUIDReference").Value)
            iRule.IsActive = CBool(SourceRow.Cells("IsActive").Value)
            iRule.IsRequired = CBool(SourceRow.Cells("IsRequired").Value)
            iRule.IsOverridable = CBool(SourceRow.Cells("IsOverridable").Value)
            iRule.FundID = CInt(SourceRow.Cells("FundID").Value)
            iRule.IncomeType = CType(SourceRow.Cells("IncomeType").Value, IDeductionRule.IncomeTypeEnum)
            iRule.OverageHandlingType = CType(SourceRow.Cells("OverageHandlingType").Value, IDeductionRule.OverageHandlingTypeEnum)
            iRule.DeductionRuleType = CType(SourceRow.Cells("DeductionRuleType").Value, DeductionRule.WRDeductionRuleEnum)
            iRule.RuleAmount = CInt(SourceRow.Cells("RuleAmount").Value)
            iRule.RuleMinimum = CInt(SourceRow.Cells("RuleMinimum").Value)
            iRule.IntervalLength = CInt(SourceRow.Cells("IntervalLength").Value)
            iRule.IntervalType = CType(SourceRow.Cells("IntervalType").Value, IDeductionRule.IntervalTypeEnum)
            ' A priority cell holding Nothing becomes 0.
            If SourceRow.Cells("PriorityIndex").Value IsNot Nothing Then
                iRule.PriorityIndex = CInt(SourceRow.Cells("PriorityIndex").Value)
            Else
                iRule.PriorityIndex = 0
            End If
            iRule.DataRow = CType(SourceRow.Cells("DataRow").Value, DataRow)
        Catch ex As System.Exception
            MsgBox("Problem with the selected rule." & vbNewLine & vbNewLine & ex.Message)
            iRule = Nothing
        End Try

        Return iRule
    End Function
#End Region

#Region " Event Handlers - Form Related "
    ''' <summary>
    ''' Loads both lists for the current facility, binds them in their sort orders and sets the
    ''' button image for the initial Right mode.
    ''' </summary>
    Private Sub frmDeductionRuleList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ActiveRules.DBFind1(True, DeductionRuleList.DBFind1Enum.AllActive, GlobalSettings.CurrentFacility.FacilityID)
        InactiveRules.DBFind1(True, DeductionRuleList.DBFind1Enum.AllInactive, GlobalSettings.CurrentFacility.FacilityID)
        UpdateActiveRulesGrid(Nothing, Nothing, Nothing)
        UpdateInactiveRulesGrid()
        UpdateSwitchButton()
    End Sub
    ''' <summary>
    ''' Edits the selected active rule using the object that Find returns from the active list, so
    ''' OK only re-sorts and rebinds. On No, the rule's ID is reloaded into the active list,
    ''' ProcessDeductionRules runs, and UpdateActiveRulesGrid is called with the old priority as
    ''' both the old and the new index.
    ''' </summary>
    Private Sub gridActiveRules_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridActiveRules.DoubleClick
        Dim iRuleID As Integer
        Dim iPriorityIndex As Integer

        If gridActiveRules.Selected.Rows.Count > 0 Then
            Dim iRule As DeductionRule = ActiveRules.Find(DeductionRuleList.FindEnum.ByDeductionRuleID, gridActiveRules.Selected.Rows(0).Cells("DeductionRuleID").Value)
            If iRule IsNot Nothing Then
                ' The ID and priority are copied before the dialog opens, because the dialog can
                ' change or remove the rule object.
                iRuleID = iRule.DeductionRuleID
                iPriorityIndex = iRule.PriorityIndex

                Dim iForm As New frmDeductionRuleEdit
                iForm.CurrentRule = iRule
                Dim iDialogResult As DialogResult = iForm.ShowDialog(Me)

                If iDialogResult = DialogResult.OK Then
                    UpdateActiveRulesGrid(Nothing, Nothing, Nothing)
                ElseIf iDialogResult = DialogResult.No Then 'user deleted the rule.  remove it from the grid
                    Dim iWhere As String = ActiveRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID, iRuleID)
                    ActiveRules.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleIDList, iWhere)
                    ActiveRules.ProcessDeductionRules()

                    ' With equal old and new index, the other rules at or past it become their
                    ' count plus one; for example, with A0 B1 C2 D3 and B no longer in the list, A
                    ' keeps 0, C gets 2 and D gets 3.
                    UpdateActiveRulesGrid(iRuleID, iPriorityIndex, iPriorityIndex)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same flow as the active grid but without priorities: OK rebinds, and No reloads
    ''' the rule's ID into the inactive list and rebinds.
    ''' </summary>
    Private Sub gridInactiveRules_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInactiveRules.DoubleClick
        Dim iRuleID As Integer

        If gridInactiveRules.Selected.Rows.Count > 0 Then
            Dim iRule As DeductionRule = InactiveRules.Find(DeductionRuleList.FindEnum.ByDeductionRuleID, gridInactiveRules.Selected.Rows(0).Cells("DeductionRuleID").Value)
            If iRule IsNot Nothing Then
                iRuleID = iRule.DeductionRuleID

                Dim iForm As New frmDeductionRuleEdit
                iForm.CurrentRule = iRule
                Dim iDialogResult As DialogResult = iForm.ShowDialog(Me)

                If iDialogResult = DialogResult.OK Then
                    UpdateInactiveRulesGrid()
                ElseIf iDialogResult = DialogResult.No Then 'user deleted the rule.  remove it from the grid
                    Dim iWhere As String = InactiveRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID, iRuleID)
                    InactiveRules.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleIDList, iWhere)
                    UpdateInactiveRulesGrid()
                End If
            End If
        End If
    End Sub
#End Region

End Class
