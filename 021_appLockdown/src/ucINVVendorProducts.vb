' Shows the products of the vendor chosen in a combo box in a grid, and opens an edit dialog to
' add or change them. Start loads every product and the active vendors, selects the first vendor
' and enables timLoadGrid. Each tick turns the timer off and reloads that vendor's rows, so every
' reload after a vendor change or an edit goes through the timer. _VendorProductID carries the row
' last edited from the dialog to the next reload so it can be selected again. Two InitializeRow
' handlers run for each row: one fills the product name and order code from _Products, the other
' hides and colors inactive rows.
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid

Public Class ucINVVendorProducts

    Dim _Products As New libLockdown.ProductList
    Dim _Vendors As New libLockdown.FinancialEntityList

    Dim _Vendor As FinancialEntity
    Dim _VendorProductID As Integer = 0

    ''' <summary>
    ''' True while the pointer is over a grid header or scrollbar, so double-clicking those parts
    ''' does not open the editor.
    ''' </summary>
    Dim GridDoubleClickFlag As Boolean
    Dim _ShowInactive As Boolean
    ''' <summary>
    ''' Set once a product lookup has failed and the close was requested, so the remaining rows skip
    ''' the reload and do not show the message again.
    ''' </summary>
    Dim _MissingProductClosing As Boolean

    Private Sub gridVendorProducts_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridVendorProducts.MouseEnterElement
        ' Only header and scrollbar elements set the flag; entering a cell leaves it unchanged,
        ' and MouseLeaveElement clears it.
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or _
           TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = True
        End If

    End Sub

    Private Sub gridVendorProducts_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridVendorProducts.MouseLeaveElement
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or _
           TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = False
        End If
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Products must load before vendors, because LoadVendors starts the timer that binds the grid,
    ''' and InitializeRow looks up each row's ProductID in _Products.
    ''' </summary>
    Public Sub Start()
        LoadProducts()
        LoadVendors()
        cmbVendors.Focus()
    End Sub

    Private Function LoadVendors()
        ' Load the Vendors List
        _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
        ' The filter string asks for active vendors ordered by name.
        _Vendors.ActivateFilter("IsActive=1", "Name ASC", DataViewRowState.CurrentRows)
        If _Vendors.Count < 1 Then
            MsgBox("There are no vendors defined.", vbExclamation)
            ' Execution continues past the close request; if the combo stays empty, the default
            ' selection below is skipped and the timer is never started.
            CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
        End If

        ' populate the list of vendors
        Dim VendorValueItem As Infragistics.Win.ValueListItem
        Dim Vendor As FinancialEntity
        For Each Vendor In _Vendors
            VendorValueItem = New Infragistics.Win.ValueListItem
            VendorValueItem.DisplayText = Vendor.DisplayName
            ' The vendor object itself is the item's value, so the selection handlers cast it back
            ' without a lookup.
            VendorValueItem.DataValue = Vendor
            cmbVendors.Items.Add(VendorValueItem)
        Next

        ' default to the first item
        If cmbVendors.Items.Count > 0 Then
            cmbVendors.SelectedIndex = 0
            _Vendor = CType(cmbVendors.SelectedItem.DataValue, FinancialEntity)
            ' The grid is filled on the timer tick, not here.
            timLoadGrid.Enabled = True
        End If
    End Function

    Public Function LoadVendorProducts(ByVal EntityID As Integer)
        VendorProducts.DBFind(VendorProductList.DBFindEnum.ByEntityIDAll, EntityID)

        BindVendorProductGrid()

        ' necessary to set the active item item, due to grid re-sort
        If _VendorProductID > 0 Then
            Try
                If gridVendorProducts.Rows Is Nothing = False Then
                    Dim Row As UltraGridRow
                    For Each Row In gridVendorProducts.Rows
                        If Row.Cells("VendorProductID").Value = _VendorProductID Then
                            gridVendorProducts.ActiveRow = Row
                            gridVendorProducts.ActiveRow.Selected = True
                        End If
                    Next
                End If
            Catch ex As Exception
            End Try
        End If
        ' Reset after every load, so a later reload, such as after a vendor change, does not
        ' select an old row.
        _VendorProductID = 0
    End Function

    ''' <summary>
    ''' Fills _Products with every product; this is the cache that InitializeRow reads.
    ''' </summary>
    Public Function LoadProducts(Optional ByVal ProductID As Integer = Nothing)
        _Products.DBFind(True, ProductList.DBFindEnum.All, 0)
    End Function

    Private Function BindVendorProductGrid()
        ' bind the grid to the list        
        If VendorProducts.Count > 0 Then
            gridVendorProducts.BeginUpdate()

            ' clear any rows currently selected
            If gridVendorProducts.Selected Is Nothing = False Then
                If gridVendorProducts.Selected.Rows.Count > 0 Then
                    gridVendorProducts.Selected.Rows.Clear()
                End If
            End If

            gridVendorProducts.Visible = True
            lblDoubleClick.Visible = True

            ' Rebinding raises InitializeRow for the rows again, which is how
            ' lblShowInactive_Click's toggle takes effect.
            gridVendorProducts.DataSource = VendorProducts
            gridVendorProducts.DataBind()
            gridVendorProducts.EndUpdate()
        Else
            gridVendorProducts.Visible = False
            lblDoubleClick.Visible = False
        End If
    End Function

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub DisplayEditProduct(ByRef VendorProduct As VendorProduct, ByVal Multiple As Boolean)
        Dim screen As New frmINVVendorProductEdit
        screen.VendorProduct = VendorProduct

        If Multiple Then
            screen.ActivateMultipleEntry(VendorProducts)
        End If
        screen.ShowDialog()
        ' Runs after the modal dialog closes; the ID lets the reload started by the timer select
        ' this row again.
        _VendorProductID = VendorProduct.VendorProductID
        timLoadGrid.Enabled = True
    End Sub

    Private Sub gridProducts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVendorProducts.DoubleClick
        ' Double-clicks that land on a header or scrollbar are ignored.
        If GridDoubleClickFlag Then Exit Sub

        If gridVendorProducts.Selected.Rows.Count > 0 Then
            ' Only the first selected row is used; its VendorProductID text is converted with CLng
            ' for the lookup.
            Dim VendorProduct As VendorProduct = VendorProducts.Find(VendorProductList.FindEnum.ByVendorProductID, CLng(gridVendorProducts.Selected.Rows(0).Cells("VendorProductID").Text), False)
            DisplayEditProduct(VendorProduct, False)
        End If
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' Add a new VendorProduct to the VendorProduct table
        Dim VendorProduct As VendorProduct = VendorProducts.NewVendorProduct
        ' New rows belong to the vendor currently in _Vendor, which is set by LoadVendors or by
        ' the combo handler.
        VendorProduct.EntityID = _Vendor.EntityID
        DisplayEditProduct(VendorProduct, False)
    End Sub

    Private Sub cmdNewMult_Click(sender As Object, e As EventArgs) Handles cmdNewMult.Click
        ' Add a new VendorProduct to the VendorProduct table
        Dim VendorProduct As VendorProduct = VendorProducts.NewVendorProduct
        VendorProduct.EntityID = _Vendor.EntityID
        ' Multiple-entry mode hands the whole VendorProducts list to the dialog.
        DisplayEditProduct(VendorProduct, True)
    End Sub

    Private Sub cmbVendors_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVendors.SelectionChangeCommitted
        _Vendor = CType(cmbVendors.SelectedItem.DataValue, FinancialEntity)
        timLoadGrid.Enabled = True
    End Sub

    Private Sub gridVendorProducts_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles gridVendorProducts.InitializeRow
        ' Rows whose ProductID is not numeric, such as an empty value, keep their name and order
        ' code unchanged.
        If IsNumeric(e.Row.Cells("ProductID").Value) = False Then Exit Sub
        If _MissingProductClosing Then Exit Sub

        Dim product As Product = _Products.Find(ProductList.FindEnum.ByProductID, e.Row.Cells("ProductID").Value)
        If product Is Nothing Then
            ' If the product being referenced isn't in the current list, 
            ' reload that list and check again.  A product could've been added 
            ' in another processing instance
            _Products.DBFind(True, ProductList.DBFindEnum.All, 0)
            product = _Products.Find(ProductList.FindEnum.ByProductID, e.Row.Cells("ProductID").Value)
            If product Is Nothing Then
                _MissingProductClosing = True
                MsgBox("A referenced product cannot be found.", MsgBoxStyle.Critical)
                CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
            End If
        End If

        If product Is Nothing = False Then
            ' Name and order code come from the cached product, not from the bound row data.
            e.Row.Cells("ProductName").Value = product.ShortDescription
            e.Row.Cells("OrderCode").Value = product.OrderCode
        End If
    End Sub

    Private Sub timLoadGrid_Tick(sender As Object, e As EventArgs) Handles timLoadGrid.Tick
        ' Disabling the timer first makes each enable produce exactly one reload.
        timLoadGrid.Enabled = False
        LoadVendorProducts(CInt(_Vendor.EntityID))
    End Sub

    ''' <summary>
    ''' Runs for every row alongside gridVendorProducts_InitializeRow. For example, with
    ''' _ShowInactive False, a row whose IsActive is False is hidden; with it True, the same row is
    ''' shown in red.
    ''' </summary>
    Private Sub gridProducts_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles gridVendorProducts.InitializeRow
        If _ShowInactive Then
            e.Row.Hidden = False
        Else
            If e.Row.Cells("IsActive").Value = False Then
                e.Row.Hidden = True
            Else
                e.Row.Hidden = False
            End If
        End If

        ' Inactive rows turn red whether or not they are shown.
        If e.Row.Cells("IsActive").Value = False Then
            e.Row.Appearance.ForeColor = Color.Red
        End If
    End Sub

    Private Sub lblShowInactive_Click(sender As Object, e As EventArgs) Handles lblShowInactive.Click
        ' The label text names what the next click will do; the rebind then reapplies the hidden
        ' state to the rows.
        _ShowInactive = Not _ShowInactive
        If _ShowInactive Then
            lblShowInactive.Text = "Hide Inactive"
        Else
            lblShowInactive.Text = "Show Inactive"
        End If
        BindVendorProductGrid()
    End Sub
End Class
