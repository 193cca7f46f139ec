' Lists inventory adjustment transactions in a grid, limited to inventory locations, and lets the
' user create, void, view or print them. Start loads every user first and then the adjustments,
' because binding raises InitializeRow for each row, which looks up the creator's display name in
' that user list and works out a status label. New adjustments are entered on a separate screen
' opened through the parent form's display stack. That screen's AdjustmentSaved event reloads the
' list here, as does a successful void. Void, view and print act on the first selected grid row,
' found in the list by its TransactionID.
Imports System.Windows.Forms.Cursors
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid
Public Class ucINVAdjustments
    Friend WithEvents _ucAdjustEdit As appLockdown.ucINVAdjustmentEdit
    Private _Users As New UserList
    Sub New()
        InitializeComponent()
    End Sub
    Public Sub Start()
        ' Users must be loaded before LoadAdjustments binds the grid, or the CreatedBy lookup in
        ' InitializeRow would search an empty list.
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        LoadAdjustments()
    End Sub
    Public Function LoadAdjustments()
        Adjustments = New libLockdown.TransactionList
        Adjustments.DBFind(True, TransactionList.DBFindEnum.InventoryAdjustmentsAll, 0)

        Dim _Locations As New FinancialEntityList
        _Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)
        ' Narrows the view to rows whose InventoryID appears in the ID list built from entities in
        ' the inventory group, so adjustments at other entities stay hidden.
        Adjustments.ActivateFilter("InventoryID IN " & _Locations.BuildEntityIDListString, "", DataViewRowState.CurrentRows)

        BindAdjustmentGrid()
    End Function
    Private Function BindAdjustmentGrid()
        If Adjustments.Count > 0 Then
            gridAdjustments.BeginUpdate()
            ' Clears any leftover row selection before the new list is bound, so a selection from
            ' the previous data does not carry over.
            If gridAdjustments.Selected IsNot Nothing Then
                If gridAdjustments.Selected.Rows.Count > 0 Then
                    gridAdjustments.Selected.Rows.Clear()
                End If
            End If
            gridAdjustments.Visible = True
            gridAdjustments.DataSource = Adjustments
            gridAdjustments.DataBind()
            gridAdjustments.EndUpdate()
        Else
            ' With no adjustments the grid is hidden rather than rebound, so it keeps whatever
            ' data source it had before.
            gridAdjustments.Visible = False
        End If
    End Function
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        _ucAdjustEdit = DirectCast(ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventoryAdjustmentEdit, False)
        ' The handler is attached each time a new edit screen is opened, so saving there refreshes
        ' this list.
        AddHandler _ucAdjustEdit.AdjustmentSaved, AddressOf AdjustmentSaved
        _ucAdjustEdit.Start()
    End Sub
    Private Sub AdjustmentSaved()
        LoadAdjustments()
    End Sub
    Private Sub gridAdjustments_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles gridAdjustments.InitializeRow
        If IsNumeric(e.Row.Cells("UserID").Value) Then
            Dim _User As libLockdown.User = _Users.Find(e.Row.Cells("UserID").Value)
            e.Row.Cells("CreatedBy").Value = _User.DisplayName
        End If

        'custom status
        If e.Row.Cells("IsVoided").Value = True Then
            e.Row.Cells("CustomStatus").Value = "Voided"
        ElseIf e.Row.Cells("IsCleared").Value = True Then
            e.Row.Cells("CustomStatus").Value = "Closed"
        Else
            ' A positive CustomStatus value is replaced by the row's DisplayStatus text. Zero or
            ' less shows "Active".
            If e.Row.Cells("CustomStatus").Value > 0 Then
                e.Row.Cells("CustomStatus").Value = e.Row.Cells("DisplayStatus").Value
            Else
                e.Row.Cells("CustomStatus").Value = "Active"
            End If
            e.Row.Cells("CustomStatus").Appearance.ForeColor = Color.Green
            e.Row.Cells("CustomStatus").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        End If
    End Sub


    Private Sub cmdAdjustment_Click(sender As Object, e As EventArgs) Handles cmdVoidPO.Click
        If gridAdjustments.Selected IsNot Nothing Then
            If gridAdjustments.Selected.Rows.Count > 0 Then
                Dim _Result As MsgBoxResult = MsgBox("This will void the selected adjustment.  Any changes to the inventory will be reversed." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm Void")
                ' Only Yes proceeds. No and Cancel both leave the adjustment untouched.
                If _Result = MsgBoxResult.Yes Then
                    ' Only the first selected row is voided, even if several rows are selected.
                    Dim _Transaction As libLockdown.Transaction = Adjustments.Find(gridAdjustments.Selected.Rows(0).Cells("TransactionID").Value)
                    Cursor.Current = WaitCursor
                    Try
                        _Transaction.Void(Nothing, "Void Adjustment", False, Now, Now, "", False, Nothing)
                        ' Reloading re-runs InitializeRow, so the voided row now shows "Voided"
                        ' and loses its green styling.
                        LoadAdjustments()
                        Cursor.Current = [Default]
                        MsgBox("Adjustment Voided.", MsgBoxStyle.Information)
                    Catch ex As Exception
                        ' The cursor is reset on both the success and the failure path, so an
                        ' exception from Void does not leave the wait cursor showing.
                        Cursor.Current = [Default]
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End Try
                End If
            Else
                MsgBox("Select an adjustment first.", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Select an adjustment first.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(sender As Object, e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        ' The selection is checked before the item key is examined, so clicking any explorer bar
        ' item with no row selected shows the warning.
        If gridAdjustments.Selected IsNot Nothing Then
            If gridAdjustments.Selected.Rows.Count > 0 Then
                Select Case e.Item.Key
                    ' "ViewPO" and "PrintPO" run the same adjustment report, differing only in
                    ' view mode or print mode.
                    Case "ViewPO"
                        Dim _Transaction As libLockdown.Transaction = Adjustments.Find(gridAdjustments.Selected.Rows(0).Cells("TransactionID").Value)
                        modReports.RunInventoryAdjustmentReport(modPrinting.ViewPrintEnum.View, _Transaction)
                    Case "PrintPO"
                        Dim _Transaction As libLockdown.Transaction = Adjustments.Find(gridAdjustments.Selected.Rows(0).Cells("TransactionID").Value)
                        modReports.RunInventoryAdjustmentReport(modPrinting.ViewPrintEnum.Print, _Transaction)
                    Case Else
                        'do nothing
                End Select
            Else
                MsgBox("Select an adjustment first.", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Select an adjustment first.", MsgBoxStyle.Exclamation)
        End If

    End Sub
End Class
