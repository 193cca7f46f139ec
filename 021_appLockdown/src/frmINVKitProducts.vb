' Shows the products that make up one kit and lets the user add, edit or remove them. Start fills
' the grid. LoadKitProducts looks up a product for each kit part that is not deleted, and
' BindProductGrid copies that list into a fresh ProductList bound to the grid. New, edit and
' delete each change the KitProducts collection, then repeat the same load-then-bind pair. A flag
' set while the pointer is over grid headers or scroll bars stops a double-click there from
' opening the editor.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown

Public Class frmINVKitProducts
    ''' <summary>
    ''' True only while the pointer is over a header or scroll bar element; gridProducts_DoubleClick
    ''' exits early while it is set.
    ''' </summary>
    Private GridDoubleClickFlag As Boolean
    Private Sub gridProducts_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridProducts.MouseEnterElement
        'User is moving over the headers - we don't want a double-click firing their code if the
        'user is actually intending to resize the column !!!

        'See if element moved into is a Header or a Scroll Bar
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or _
           TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = True
        End If

    End Sub
    Private Sub gridProducts_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridProducts.MouseLeaveElement
        'User moved off of a Header or a Scrollbar - so clear the header flag:

        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or _
       TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = False
        End If

    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.Product2Icon
    End Sub
    ''' <summary>
    ''' Replaced with a new instance on every bind and used as the grid's DataSource.
    ''' </summary>
    Private _DisplayProducts As ProductList

    ''' <summary>
    ''' Stays 999999 unless the caller sets ProductID. cmdNew copies it onto each new part as its
    ''' KitProductID.
    ''' </summary>
    Private _ProductID As Integer = 999999
    Public Property ProductID() As Integer
        Get
            Return _ProductID
        End Get
        Set(ByVal value As Integer)
            _ProductID = value
        End Set
    End Property


    ''' <summary>
    ''' The order matters: BindProductGrid copies whatever Products holds, so loading must come
    ''' first.
    ''' </summary>
    Public Sub Start()
        LoadKitProducts()
        BindProductGrid()
    End Sub

    Private Sub LoadKitProducts()
        'Load KitProducts into Products list
        Dim xPart As KitProducts
        Products.Clear()
        For Each xPart In KitProducts
            ' Parts whose row is marked Deleted are skipped, so they drop out of the grid before
            ' the changes are saved.
            If xPart.DataRow.RowState <> DataRowState.Deleted Then
                ' One lookup per remaining kit part, keyed on that part's PartProductID.
                Products.DBFind(False, ProductList.DBFindEnum.ByProductID, xPart.PartProductID)
            End If
        Next
        ' Sorts by OrderCode ascending and keeps current rows only, and the copy in
        ' BindProductGrid follows this order.
        Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
    End Sub
    Private Function BindProductGrid()
        'Copy the KitPartId list to a New Instance so the layout options remain
        _DisplayProducts = New ProductList
        Products.CopyInto(_DisplayProducts.BaseDataset, "", DataViewRowState.CurrentRows)

        ' With no products, such as after the last part is deleted, the grid is only hidden and
        ' keeps its previous DataSource.
        If _DisplayProducts.Count > 0 Then
            ' BeginUpdate and EndUpdate hold back repainting while the selection is cleared and
            ' the data is rebound.
            Me.gridProducts.BeginUpdate()
            'Clear any Selected Rows
            If Not Me.gridProducts.Selected Is Nothing Then
                If gridProducts.Selected.Rows.Count > 0 Then
                    gridProducts.Selected.Rows.Clear()
                End If
            End If
            Me.gridProducts.Visible = True
            Me.gridProducts.DataSource = _DisplayProducts
            Me.gridProducts.DataBind()
            Me.gridProducts.EndUpdate()
            Me.gridProducts.Refresh()

        Else
            'Hide Grid
            Me.gridProducts.Visible = False
        End If
    End Function

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        'Delete selected Part
        Dim xPart As KitProducts
        If gridProducts.Selected.Rows.Count > 0 Then
            If MessageBox.Show("Are you sure you want to remove " & gridProducts.Selected.Rows(0).Cells("ShortDescription").Text & " from the kit?", _
               "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                ' Only the first selected row is used. Its ProductID cell text is matched against
                ' the parts' PartProductID.
                xPart = KitProducts.Find(libLockdown.KitProductsList.FindEnum.ByPartProductID, gridProducts.Selected.Rows(0).Cells("ProductID").Text)
                If xPart Is Nothing Then
                    MessageBox.Show("The Kit Part cannot be found", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    xPart.Delete()
                End If

                ' Reloads even when the part was not found, so the grid matches the collection
                ' either way.
                LoadKitProducts()
                BindProductGrid()
                Me.gridProducts.Selected.Rows.Clear()
            End If
        Else
            MessageBox.Show("Select a Kit Part to delete first", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim xPart As KitProducts = KitProducts.NewKitProducts
        ' Links the new part to this form's kit before the editor opens.
        xPart.KitProductID = Me.ProductID
        ' The editor gets the whole KitProducts collection. The grid is reloaded however the
        ' dialog closes.
        Dim f As frmINVKitEdit = New frmINVKitEdit(xPart, KitProducts, frmINVKitEdit.KitEditMode.NewEntry)
        f.ShowDialog()
        f.Dispose()
        LoadKitProducts()
        BindProductGrid()
    End Sub
    Private Sub gridProducts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridProducts.DoubleClick
        ' Ignores double-clicks on headers or scroll bars, such as when the user is resizing a
        ' column.
        If GridDoubleClickFlag = True Then
            Exit Sub
        End If
        If gridProducts.Selected.Rows.Count > 0 Then
            ' As in delete, the part is found by the first selected row's ProductID cell text.
            Dim xPart As KitProducts = KitProducts.Find(libLockdown.KitProductsList.FindEnum.ByPartProductID, gridProducts.Selected.Rows(0).Cells("ProductID").Text)
            Dim f As frmINVKitEdit = New frmINVKitEdit(xPart, KitProducts, frmINVKitEdit.KitEditMode.EditEntry)
            f.ShowDialog()
            f.Dispose()
            LoadKitProducts()
            BindProductGrid()
            Me.gridProducts.Selected.Rows.Clear()
        End If
    End Sub

    Private Sub gridProducts_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridProducts.InitializeLayout

    End Sub
End Class
