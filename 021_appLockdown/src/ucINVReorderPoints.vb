' Edits the reorder and out-of-stock quantities of one inventory's products in a grid. Start fills
' the inventory combo and selects the first entry. Each change of selection reloads
' _InventoryProducts and rebuilds _Rows through LoadReorderPoints. Save copies edited rows back
' onto the matching InventoryProduct objects and writes them with one DBUpdate. Save depends on
' _InventoryProducts and _Rows coming from the same load.
Imports libLockdown

''' <summary>
''' Inventory > Reorder Points: the reorder and out-of-stock quantities of every product held in
''' an inventory, edited in one grid.
''' </summary>
Public Class ucINVReorderPoints
    ''' <summary>
    ''' Kept between load and save, because Save writes the edited values back into these objects.
    ''' </summary>
    Private _InventoryProducts As New InventoryProductList
    ''' <summary>
    ''' Nothing until the first load, so Save does nothing before an inventory has been shown.
    ''' </summary>
    Private _Rows As DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Start()
        Dim inventories As New FinancialEntityList
        inventories.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        cmbInventory.Items.Clear()
        For Each inv As FinancialEntity In inventories
            cmbInventory.Items.Add(inv, inv.DisplayName)
        Next
        ' Selecting the first inventory is what fills the grid, through the SelectionChanged
        ' handler.
        If cmbInventory.Items.Count > 0 Then cmbInventory.SelectedIndex = 0
    End Sub

    Private Sub cmbInventory_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInventory.SelectionChanged
        If cmbInventory.SelectedItem IsNot Nothing Then LoadReorderPoints(cmbInventory.SelectedItem.DataValue)
    End Sub

    Private Sub LoadReorderPoints(ByVal Inventory As FinancialEntity)
        Dim products As New ProductList
        products.DBFind(ProductList.DBFindEnum.AllActiveProducts, 0)
        _InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, Inventory.EntityID)

        _Rows = New DataTable
        _Rows.Columns.Add("InventoryProductID", GetType(Integer))
        _Rows.Columns.Add("OrderCode", GetType(Integer))
        _Rows.Columns.Add("Description", GetType(String))
        _Rows.Columns.Add("OnHand", GetType(Integer))
        _Rows.Columns.Add("QtyReorder", GetType(Integer))
        _Rows.Columns.Add("QtyOutofStock", GetType(Integer))
        For Each invProduct As InventoryProduct In _InventoryProducts
            Dim product As Product = products.Find(ProductList.FindEnum.ByProductID, invProduct.ProductID)
            ' Records whose product is not among the active products are left out of the grid, so
            ' they can never be edited.
            If product Is Nothing Then Continue For
            _Rows.Rows.Add(invProduct.InventoryProductID, product.OrderCode, product.ShortDescription,
                           product.GetQtyOnHand(Nothing, Inventory, Now, True), invProduct.QtyReorder, invProduct.QtyOutofStock)
        Next
        ' Every row starts unchanged, so Save sees only the rows the user edits.
        _Rows.AcceptChanges()
        _Rows.DefaultView.Sort = "Description ASC"

        gridReorderPoints.DataSource = _Rows.DefaultView
        gridReorderPoints.DataBind()
        With gridReorderPoints.DisplayLayout.Bands(0).Columns
            ' The ID column is hidden but kept, because Save uses it to find each row's
            ' InventoryProduct.
            .Item("InventoryProductID").Hidden = True
            .Item("OrderCode").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Item("Description").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Item("OnHand").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Item("OrderCode").Header.Caption = "Code"
            .Item("OnHand").Header.Caption = "On Hand"
            .Item("QtyReorder").Header.Caption = "Reorder At"
            .Item("QtyOutofStock").Header.Caption = "Out of Stock At"
        End With
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If _Rows Is Nothing Then Exit Sub
        ' Commits any cell still being edited into _Rows before the row states are checked.
        gridReorderPoints.UpdateData()
        For Each row As DataRow In _Rows.Rows
            If row.RowState <> DataRowState.Modified Then Continue For
            For Each invProduct As InventoryProduct In _InventoryProducts
                ' Compares each edited row's ID with every record, so the cost grows with rows
                ' times records.
                If invProduct.InventoryProductID = row("InventoryProductID") Then
                    invProduct.QtyReorder = row("QtyReorder")
                    invProduct.QtyOutofStock = row("QtyOutofStock")
                End If
            Next
        Next
        _InventoryProducts.DBUpdate()
        ' Marking the rows unchanged again keeps the next Save from resending values that are
        ' already written.
        _Rows.AcceptChanges()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub
End Class
