' Dialog for choosing one component product and its quantity for a kit line, writing the result
' into the KitProducts object passed in. On load, the product list is fetched once and, for new
' entries, filtered so the kit's own product and parts already in the kit cannot be picked; active
' products then fill the combo. Choosing a product shows the quantity already stored for that
' part. Saving sets the part and quantity, or deletes the line when the quantity is zero.
Imports libLockdown
Imports libLockdown.clsShared
Imports libLockdown.modConstants

Public Class frmINVKitEdit
    Private _Products As ProductList
    Private _KitProduct As KitProducts
    Private _KitProducts As KitProductsList
    Private _KitEditMode As KitEditMode
    Enum KitEditMode
        NewEntry = 0
        EditEntry = 1
    End Enum
    Public Sub New(ByRef KitProduct As KitProducts, ByRef KitProducts As KitProductsList, KitEditMode As KitEditMode)
        InitializeComponent()
        _KitProduct = KitProduct
        _KitProducts = KitProducts
        _KitEditMode = KitEditMode
        Me.Icon = My.Resources.WindowEditIcon
    End Sub
    ''' <summary>
    ''' IDX counts only the active products actually added, so it stays equal to the combo index.
    ''' When the line already has a part, that item is preselected and locked, and the selection
    ''' handler is called directly to load its quantity.
    ''' </summary>
    Private Sub LoadProductCombo()
        Dim vli As Infragistics.Win.ValueListItem
        Dim IDX As Long
        cmbProduct.Items.Clear()
        For Each Product As Product In _Products
            If Product.IsActive Then
                vli = New Infragistics.Win.ValueListItem
                vli.DisplayText = Product.OrderCode & "  " & Product.ShortDescription
                vli.DataValue = Product.ProductID
                cmbProduct.Items.Add(vli)
                If _KitProduct.PartProductID = Product.ProductID Then
                    cmbProduct.SelectedIndex = IDX
                    cmbProduct.ReadOnly = True
                    Call cmbProduct_SelectionChanged(Nothing, Nothing)
                End If
                IDX = IDX + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' The filter joins exclusions with "and": kit 12 with parts 5 and 7 gives "ProductID &lt;&gt;
    ''' 12 and ProductID &lt;&gt; 5 and ProductID &lt;&gt; 7 ". A kit ID of 999999 adds no kit
    ''' exclusion. Edit mode leaves the list unfiltered so the existing part can still be found.
    ''' </summary>
    Private Sub LoadProducts()
        If _Products Is Nothing Then
            _Products = New ProductList
            _Products.DBFind(True, ProductList.DBFindEnum.All, 0)
            _Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
            If _KitEditMode = KitEditMode.NewEntry Then
                Dim strFilter As String = ""
                If _KitProduct.KitProductID <> 999999 Then
                    strFilter = strFilter & "ProductID <> " & _KitProduct.KitProductID & " "
                End If
                For Each KitProduct As KitProducts In _KitProducts
                    ' Rows marked deleted are skipped, so parts removed from the kit can be chosen
                    ' again.
                    If KitProduct.DataRow.RowState <> DataRowState.Deleted Then
                        Dim ThisProduct As Product = _Products.Find(ProductList.FindEnum.ByProductID, KitProduct.PartProductID)
                        If ThisProduct IsNot Nothing Then
                            If strFilter.Length = 0 Then
                                strFilter = strFilter & "ProductID <> " & ThisProduct.ProductID & " "
                            Else
                                strFilter = strFilter & "and ProductID <> " & ThisProduct.ProductID & " "
                            End If

                        End If
                    End If
                Next
                If strFilter.Length > 0 Then
                    _Products.ActivateFilter(strFilter, "OrderCode ASC", DataViewRowState.CurrentRows)
                End If

            End If
        End If
    End Sub
    Private Sub frmINVKitEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call LoadProducts()
        Call LoadProductCombo()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' A line that never got a part (PartProductID 0) is deleted on close, so an abandoned new
        ' entry is not left in the kit list.
        If _KitProduct.PartProductID = 0 Then
            _KitProduct.Delete()
        End If
        Me.Close()
    End Sub


    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If cmbProduct.SelectedIndex < 0 Then
            MsgBox("Select a product first.", MsgBoxStyle.Exclamation)
            Return
        End If
        ' The quantity must pass IsInteger and be zero or more. A zero quantity still records the
        ' chosen part, then deletes the line.
        If IsInteger(txtQty.Text.Trim) AndAlso CDbl(txtQty.Text.Trim) >= 0 Then
            _KitProduct.PartProductID = CInt(cmbProduct.SelectedItem.DataValue)
            If CDbl(txtQty.Text.Trim) = 0 Then
                _KitProduct.Delete()
            Else
                _KitProduct.Qty = CInt(txtQty.Text.Trim)
            End If
        Else
            MessageBox.Show("Enter a valid quantity. ", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        Me.Close()
    End Sub

    Private Sub cmbProduct_SelectionChanged(sender As Object, e As EventArgs) Handles cmbProduct.SelectionChangeCommitted
        ' Finds an existing kit line for the chosen part. If one exists, its quantity is shown;
        ' otherwise the box is cleared.
        Dim KitProduct As KitProducts = _KitProducts.Find(KitProductsList.FindEnum.ByPartProductID, cmbProduct.SelectedItem.DataValue)
        If KitProduct IsNot Nothing Then
            txtQty.Text = KitProduct.Qty
        Else
            txtQty.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus to the quantity box, just as closing the dropdown does below.
    ''' </summary>
    Private Sub cmbProduct_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbProduct.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQty.Focus()
        End If
    End Sub

    Private Sub cmbProduct_AfterCloseUp(sender As Object, e As EventArgs) Handles cmbProduct.AfterCloseUp
        txtQty.Focus()
    End Sub
End Class
