' Hosts a grid of inventory products that the user can browse, search and open for editing. Start
' hides the alternate export code columns, shows their toggle only when the user option allows it,
' and loads the products. LoadProducts queries the active products, sorts them by order code and
' rebinds the grid through BindProductGrid. A double-click on a selected row, or either
' new-product button, opens a modal edit dialog through DisplayEditProduct. After the dialog
' closes the list is reloaded and the edited product is reselected. The two label toggles flip
' flags that InitializeRow and the column layout read, then rebind the grid.
Imports System.Windows.Forms
Imports libLockdown

Public Class ucINVProducts

    Private _ShowInactive As Boolean = False
    Private _ShowAltCode As Boolean = False
    ''' <summary>
    ''' Set while the pointer is over a column header or a scroll bar, so a double-click there does
    ''' not open the product editor.
    ''' </summary>
    Private GridDoubleClickFlag As Boolean
    ''' <summary>
    ''' Column keys handed to the searcher in the constructor.
    ''' </summary>
    Private _Columns() As String = {"OrderCode", "ShortDescription"}
    Private _Searcher As GridSearcher

    Private Sub gridProducts_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridProducts.MouseEnterElement
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = True
        End If
    End Sub

    Private Sub gridProducts_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridProducts.MouseLeaveElement
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = False
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The searcher is created after InitializeComponent, because the grid it wraps must
        ' already exist.
        _Searcher = New GridSearcher(gridProducts, _Columns)
    End Sub

    Public Sub Start()
        ' Both alternate code columns start hidden on every Start; lblShowAltCode_Click is the
        ' only place that reveals them.
        gridProducts.DisplayLayout.Bands(0).Columns("OnSiteAltExportCodeEnabled").Hidden = True
        gridProducts.DisplayLayout.Bands(0).Columns("OnSiteAltExportCode").Hidden = True
        If GlobalSettings.UserOptions.OnsiteInvExportEnabled() Then
            lblShowAltCode.Visible = True
        Else
            lblShowAltCode.Visible = False
        End If
        LoadProducts()
        txtSearch.Focus()
        _Searcher.ProductsScreen = True
    End Sub

    Public Function LoadProducts(Optional ByVal ProductID As Integer = 0)
        Products.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
        Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
        BindProductGrid()


        ' With the default ProductID of 0 no row is reselected. Otherwise every row is scanned,
        ' and a row whose ProductID matches is made active and selected. An exception during the
        ' scan leaves no row reselected.
        If ProductID > 0 Then
            Try
                If Me.gridProducts.Rows IsNot Nothing Then
                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each row In Me.gridProducts.Rows
                        If row.Cells("ProductID").Value = ProductID Then
                            gridProducts.ActiveRow = row
                            gridProducts.ActiveRow.Selected = True
                        End If
                    Next
                End If
            Catch ex As Exception
            End Try
        End If
    End Function


    Private Function BindProductGrid()
        ' When the list is empty, the grid and its double-click hint are hidden instead of bound.
        If Products.Count > 0 Then
            gridProducts.BeginUpdate()
            ' The old selection is cleared before the data source is reassigned. All of this
            ' happens between BeginUpdate and EndUpdate, so the grid repaints once.
            If gridProducts.Selected IsNot Nothing Then
                If gridProducts.Selected.Rows.Count > 0 Then
                    gridProducts.Selected.Rows.Clear()
                End If
            End If

            gridProducts.Visible = True
            lblDoubleClick.Visible = True
            gridProducts.DataSource = Products
            gridProducts.DataBind()
            gridProducts.EndUpdate()
        Else
            gridProducts.Visible = False
            lblDoubleClick.Visible = False
        End If
    End Function

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        GlobalSettings.LoadSiteProducts()
        ' The parent form must be a Form1, or the cast throws.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub DisplayEditProduct(ByRef Product As Product, ByVal Multiple As Boolean)
        Dim Screen As New frmINVProductEdit
        Dim FEs As New FinancialEntityList
        ' The dialog needs an inventory entity, and the first one in the Inventory group is used.
        ' When there is none, an exception is raised before any dialog is shown.
        FEs.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        If FEs.Count = 0 Then
            Throw New System.Exception("Could not find default inventory")
        End If
        Screen.Inventory = FEs.Item(0)
        Screen.Product = Product
        If Multiple = True Then
            ' Multiple-entry mode also receives the whole product list.
            Screen.ActivateMultipleEntry(Products)
        End If
        Screen.ShowDialog()
        ' Runs only after the modal dialog closes. A product whose ID is still 0, for example a
        ' cancelled new one, reloads the list but selects nothing.
        LoadProducts(Product.ProductID)
    End Sub

    Private Sub gridProducts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridProducts.DoubleClick
        If GridDoubleClickFlag = True Then
            Exit Sub
        End If

        ' Only the first selected row is edited. Its ProductID cell text is converted to Long to
        ' look up the Product in the list.
        If gridProducts.Selected.Rows.Count > 0 Then
            DisplayEditProduct(Products.Find(ProductList.FindEnum.ByProductID, CLng(gridProducts.Selected.Rows(0).Cells("ProductID").Text)), False)
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim NewProduct As Product = Products.NewProduct
        DisplayEditProduct(NewProduct, False)
    End Sub

    Private Sub cmdNewMult_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewMult.Click
        Dim NewProduct As Product = Products.NewProduct
        DisplayEditProduct(NewProduct, True)
    End Sub

    Private Sub gridProducts_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridProducts.InitializeRow
        ' Inactive rows are hidden unless _ShowInactive is set. They are coloured red in either
        ' case, so they stand out once shown.
        If _ShowInactive = True Then
            e.Row.Hidden = False
        ElseIf e.Row.Cells("IsActive").Value = False Then
            e.Row.Hidden = True
        Else
            e.Row.Hidden = False
        End If
        If e.Row.Cells("IsActive").Value = False Then
            e.Row.Appearance.ForeColor = Color.Red
        End If
    End Sub

    Private Sub lblShowInactive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowInactive.Click
        ' After the flag flips, the grid is rebound so that InitializeRow re-evaluates each row's
        ' visibility with the new value.
        _ShowInactive = Not _ShowInactive
        If _ShowInactive = True Then
            lblShowInactive.Text = "Hide Inactive"
        Else
            lblShowInactive.Text = "Show Inactive"
        End If
        BindProductGrid()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Using Proc As New Process
            ' The address is opened through the shell, which hands it to the default handler for
            ' web links.
            Proc.StartInfo.FileName = "http://www.producthelp.example/help/InventoryCreate.html"
            Proc.Start()
        End Using
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' The search runs on every text change. Pressing Enter below repeats the search on the
        ' same text.
        _Searcher.Search(txtSearch.Text)
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            _Searcher.Search(txtSearch.Text)
        End If
    End Sub

    Private Sub lblShowAltCode_Click(sender As Object, e As EventArgs) Handles lblShowAltCode.Click
        ' Shows or hides both alternate export code columns together, then relabels the toggle to
        ' offer the opposite action.
        _ShowAltCode = Not _ShowAltCode
        If _ShowAltCode = True Then
            gridProducts.DisplayLayout.Bands(0).Columns("OnSiteAltExportCodeEnabled").Hidden = False
            gridProducts.DisplayLayout.Bands(0).Columns("OnSiteAltExportCode").Hidden = False
            lblShowAltCode.Text = "Hide Alt Export Codes"
        Else
            gridProducts.DisplayLayout.Bands(0).Columns("OnSiteAltExportCodeEnabled").Hidden = True
            gridProducts.DisplayLayout.Bands(0).Columns("OnSiteAltExportCode").Hidden = True
            lblShowAltCode.Text = "Show Alt Export Codes"
        End If
        BindProductGrid()
    End Sub

End Class
