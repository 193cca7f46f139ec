' Lists inventory entities in a grid and opens an edit dialog to create or change one. Start
' resets to active-only and calls LoadInventories, which queries the Inventories list, sorts it by
' name and rebinds the grid. The _ShowInactive flag picks which query runs. Each dialog is
' disposed after it closes, and the list is then reloaded so changes appear.
Imports libLockdown
Imports libLockdown.Globals

Public Class ucINVInventories
    ''' <summary>
    ''' False queries only the active group; the inactive label sets it True, and only Start resets
    ''' it.
    ''' </summary>
    Dim _ShowInactive As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Start()
        cmdNew.Visible = True
        _ShowInactive = False
        LoadInventories()
    End Sub

    Public Function LoadInventories()
        'Load all Inventories
        Dim ViewDeletes As Boolean = Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin)

        If _ShowInactive Then
            Inventories.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup,
                       FinancialEntity.EntityGroupEnum.Inventory, ViewDeletes)
        Else
            Inventories.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup,
                       FinancialEntity.EntityGroupEnum.Inventory, ViewDeletes)
        End If

        ' No row filter, only a sort by Name ascending.
        Inventories.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        BindInventoryGrid()
    End Function

    Private Function BindInventoryGrid()
        'Bind the Grid if any Inventories
        If Inventories.Count > 0 Then
            gridInventories.BeginUpdate()
            If gridInventories.Selected IsNot Nothing Then
                If gridInventories.Selected.Rows.Count > 0 Then
                    ' Any earlier selection is cleared before the new data is bound.
                    gridInventories.Selected.Rows.Clear()
                End If
            End If
            gridInventories.Visible = True
            lblDoubleClick.Visible = True
            gridInventories.DataSource = Inventories
            gridInventories.DataBind()
            gridInventories.EndUpdate()
        Else
            gridInventories.Visible = False
            lblDoubleClick.Visible = False
        End If
    End Function

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' CType throws if the parent form is not a Form1.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim frm As New frmINVInventoryEdit
        frm.Inventory = New FinancialEntity()
        frm.ShowDialog()
        frm.Dispose()
        'Reload the Inventories
        LoadInventories()
    End Sub

    Private Sub cmdNewMult_Click(sender As Object, e As EventArgs)
        Dim frm As New frmINVInventoryEdit
        frm.Inventory = New FinancialEntity()
        frm.ShowDialog()
        frm.Dispose()
        LoadInventories()
    End Sub

    Private Sub gridInventories_DoubleClick(sender As Object, e As EventArgs) Handles gridInventories.DoubleClick
        If gridInventories.Selected.Rows.Count > 0 Then
            Dim FrmInventoryEdit As New frmINVInventoryEdit
            ' The EntityID cell text of the first selected row goes through CLng and is looked up
            ' in the loaded list.
            FrmInventoryEdit.Inventory = Inventories.Find(CLng(gridInventories.Selected.Rows(0).Cells("EntityID").Text))
            FrmInventoryEdit.ShowDialog()
            FrmInventoryEdit.Dispose()
            LoadInventories()
        End If
    End Sub

    Private Sub lblShowInactive_Click(sender As Object, e As EventArgs) Handles lblShowInactive.Click
        _ShowInactive = True
        LoadInventories()
    End Sub
End Class
