' A Windows form for editing one vendor product record. Assigning VendorProduct loads the product
' list once, fills the fields and combos, and sets whether the product can be changed. cmdSave
' copies the field values onto a new record, or onto a fresh copy read by ID, and then inserts or
' updates it. ProductID must be set before VendorProduct is assigned, because the preselection is
' read only while the product combo is filled. After ActivateMultipleEntry, each successful save
' starts a new record instead of closing the form.
Imports libLockdown.Globals

Public Class frmINVVendorProductEdit

    Private _VendorProduct As libLockdown.VendorProduct
    Private _VendorProducts As libLockdown.VendorProductList

    Private _Products As libLockdown.ProductList
    Private _EntityID As Integer
    ''' <summary>
    ''' Holds the last product description copied into the purchase name, so AttemptNameCopy can
    ''' tell whether the user has typed their own name.
    ''' </summary>
    Private _PriorProductDesc As String = ""

    Private _MultipleEntry As Boolean = False
    ''' <summary>
    ''' Read only by LoadProductCombo, so it has no effect once VendorProduct has been assigned.
    ''' </summary>
    Private _PreselectProductID As Integer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.ProductIcon
    End Sub

    ''' <summary>
    ''' From now on, a successful save replaces the edited record with a new one from this list and
    ''' keeps the form open.
    ''' </summary>
    Public Sub ActivateMultipleEntry(ByRef VendorProducts As libLockdown.VendorProductList)
        _VendorProducts = VendorProducts
        _MultipleEntry = True
    End Sub

    Public Property VendorProduct() As libLockdown.VendorProduct
        Get
            VendorProduct = _VendorProduct
        End Get
        Set(ByVal VendorProduct As libLockdown.VendorProduct)
            If VendorProduct Is Nothing Then
                Throw New ArgumentException("VendorProduct is Nothing.")
            End If

            _VendorProduct = VendorProduct

            ' An EntityID of zero or less keeps the previous _EntityID, so a new record made in
            ' multiple entry inherits the entity of the one before it.
            If _VendorProduct.EntityID > 0 Then
                _EntityID = _VendorProduct.EntityID
            End If

            If _VendorProduct.PurchaseName.Trim.Length > 0 Then
                Me.Text = _VendorProduct.PurchaseName
            Else
                Me.Text = "Vendor Product"
            End If

            ' Only a new record may choose its product; an existing record keeps its link.
            If _VendorProduct.IsNew Then
                cmbProduct.Enabled = True
            Else
                cmbProduct.Enabled = False
            End If

            ' LoadProducts must run before UpdateDisplay, because LoadProductCombo walks
            ' _Products.
            LoadProducts()

            UpdateDisplay()
        End Set
    End Property

    Public Property ProductID() As Integer
        Get
            ProductID = _PreselectProductID
        End Get
        Set(ByVal value As Integer)
            _PreselectProductID = value
        End Set
    End Property


    Private Sub LoadProductCombo()
        Dim oEntry As Infragistics.Win.ValueListItem
        Dim intEntryIndex As Long
        Dim oProduct As libLockdown.Product

        cmbProduct.Items.Clear()

        intEntryIndex = 0
        For Each oProduct In _Products
            ' Inactive products are left out unless this record already links to them or they are
            ' preselected, so an existing link still appears.
            If oProduct.IsActive Or oProduct.ProductID = _VendorProduct.ProductID Or (_PreselectProductID > 0 And _PreselectProductID = oProduct.ProductID) Then
                oEntry = New Infragistics.Win.ValueListItem
                oEntry.DisplayText = oProduct.OrderCode & "  " & oProduct.ShortDescription
                oEntry.DataValue = oProduct

                cmbProduct.Items.Add(oEntry)

                ' If the linked and preselected products differ, whichever comes later in the list
                ' wins, since SelectedIndex is overwritten.
                If _VendorProduct.ProductID = oProduct.ProductID Or (_PreselectProductID > 0 And _PreselectProductID = oProduct.ProductID) Then
                    cmbProduct.SelectedIndex = intEntryIndex
                End If
                intEntryIndex = intEntryIndex + 1
            End If
        Next

        ' This text includes the order code, so it seldom equals a purchase name; AttemptNameCopy
        ' replaces it right away when an item is selected.
        _PriorProductDesc = cmbProduct.Text
    End Sub

    Private Sub LoadPurchaseUnits()
        Dim oEntry As Infragistics.Win.ValueListItem
        Dim intEntryIndex As Long

        cmbPurchaseUnit.Items.Clear()
        ' Sorting is off while the items are added and is switched to ascending afterwards; the
        ' selection is then applied again by the loop below.
        cmbPurchaseUnit.SortStyle = Infragistics.Win.ValueListSortStyle.None

        intEntryIndex = 0
        ' Adds thirteen units, with DataValue 0 through 12 and their text taken from
        ' DisplayUnitType.
        Do
            oEntry = New Infragistics.Win.ValueListItem
            oEntry.DataValue = intEntryIndex
            oEntry.DisplayText = libLockdown.ProductUnits.DisplayUnitType(intEntryIndex)

            cmbPurchaseUnit.Items.Add(oEntry)

            If _VendorProduct.PurchaseUnit = oEntry.DataValue Then
                cmbPurchaseUnit.SelectedItem = oEntry
            End If

            intEntryIndex = intEntryIndex + 1
        Loop While intEntryIndex <= 12

        cmbPurchaseUnit.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending

        For Each oEntry In cmbPurchaseUnit.Items
            If oEntry.DataValue = _VendorProduct.PurchaseUnit Then
                cmbPurchaseUnit.SelectedItem = oEntry
            End If
        Next
    End Sub

    Public Sub UpdateDisplay()
        If Not _VendorProduct Is Nothing Then

            txtSKU.Text = _VendorProduct.SKU
            txtPurchaseName.Text = _VendorProduct.PurchaseName

            nmPiecesPerUnit.Value = _VendorProduct.SalePiecesPerUnit

            nmVendorPrice.Value = _VendorProduct.VendorPrice

            chkOutofStock.Checked = _VendorProduct.IsOutofStock
            chkOverrideImportQty.Checked = _VendorProduct.OverrideImportQty

            DisplayActiveStatus()

            ' The text boxes are filled before the combos, so AttemptNameCopy compares against the
            ' stored purchase name.
            LoadPurchaseUnits()
            LoadProductCombo()

            AttemptNameCopy()
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim blnHasError As Boolean

        If Not _VendorProduct Is Nothing Then
            Dim oVendorProducts As New libLockdown.VendorProductList
            Dim oVendorProduct As libLockdown.VendorProduct

            ' An existing record is read again by ID, and the form's values are written onto that
            ' copy rather than onto the form's own object.
            If _VendorProduct.IsNew Then
                oVendorProduct = oVendorProducts.NewVendorProduct
            Else
                oVendorProducts.DBFind(libLockdown.VendorProductList.DBFindEnum.ByID, _VendorProduct.VendorProductID)

                If oVendorProducts.Count > 0 Then
                    oVendorProduct = oVendorProducts(0)
                Else
                    MsgBox("Can't find vendor product record for updating.", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If

            oVendorProduct.EntityID = _EntityID

            oVendorProduct.PurchaseName = txtPurchaseName.Text
            oVendorProduct.SKU = txtSKU.Text

            oVendorProduct.SalePiecesPerUnit = nmPiecesPerUnit.Value
            oVendorProduct.VendorPrice = nmVendorPrice.Value
            oVendorProduct.IsOutofStock = chkOutofStock.Checked
            oVendorProduct.OverrideImportQty = chkOverrideImportQty.Checked
            ' Taken from the edited object because ToggleActive changes that flag there directly.
            oVendorProduct.IsActive = _VendorProduct.IsActive

            If cmbPurchaseUnit.SelectedIndex >= 0 Then
                oVendorProduct.PurchaseUnit = CInt(cmbPurchaseUnit.SelectedItem.DataValue)
            Else
                ' With no unit chosen, the unit falls back to each.
                oVendorProduct.PurchaseUnit = libLockdown.ProductUnits.ProductUnitTypes.Unit_Each
            End If

            If cmbProduct.SelectedIndex >= 0 Then
                oVendorProduct.ProductID = CType(cmbProduct.SelectedItem.DataValue, libLockdown.Product).ProductID
            Else
                ' A missing product stops the save before anything is written.
                MsgBox("Select a product first.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Only validation exceptions are caught; blnHasError then keeps the form open for
            ' correction, and other exceptions pass to the caller.
            Try
                If oVendorProduct.IsNew Then
                    oVendorProduct.DBNew(Nothing)
                Else
                    oVendorProduct.DBUpdate(Nothing)
                End If
            Catch ex As libLockdown.TFValidationException
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                blnHasError = True
            End Try


        Else
            MsgBox("Missing Vendor Product information.", MsgBoxStyle.Critical)
        End If
        If blnHasError = False Then
            If _MultipleEntry Then
                ' Assigning the property reloads the form for the new record and keeps the cached
                ' _Products and _EntityID.
                Me.VendorProduct = _VendorProducts.NewVendorProduct
                cmbProduct.Focus()
            Else
                Me.Close()
            End If
        End If
    End Sub

    Private Sub LoadProducts()
        If _Products Is Nothing Then
            _Products = New libLockdown.ProductList
            ' The product list is loaded once per form instance and sorted by order code; later
            ' assignments reuse it.
            _Products.DBFind(True, libLockdown.ProductList.DBFindEnum.All, 0)
            _Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
        End If

    End Sub

    Private Sub cmbProduct_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProduct.SelectionChangeCommitted
        AttemptNameCopy()
    End Sub

    Private Sub AttemptNameCopy()
        Dim oProduct As libLockdown.Product

        If cmbProduct.SelectedIndex >= 0 Then

            ' DataValue holds the Product object that LoadProductCombo stored.
            oProduct = cmbProduct.SelectedItem.DataValue

            ' Example: prior description "Widget" and name box " widget " match after trimming and
            ' upper-casing, so the name becomes the new product's description, while a name the
            ' user has typed is kept.
            If txtPurchaseName.Text.Trim.Length < 1 Or txtPurchaseName.Text.Trim.ToUpper = _PriorProductDesc.Trim.ToUpper Then
                txtPurchaseName.Text = oProduct.ShortDescription
            End If
            ' Updated even when the name is kept, so the next change compares against the current
            ' product.
            _PriorProductDesc = oProduct.ShortDescription


        End If
    End Sub


    Private Sub frmINVVendorProductEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only hides the check box; its Checked value is still saved.
        If GlobalSettings.UserOptions.VendorProductImport = False Then
            chkOverrideImportQty.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Clicking any of the four controls flips the flag on the edited object; it reaches the
    ''' database only on save.
    ''' </summary>
    Private Sub ToggleActive(sender As Object, e As EventArgs) Handles lblActive.Click, lblInactive.Click, picActive.Click, picInactive.Click
        _VendorProduct.IsActive = Not _VendorProduct.IsActive
        DisplayActiveStatus()
    End Sub

    Private Sub DisplayActiveStatus()
        If _VendorProduct.IsActive Then
            lblActive.Visible = True
            picActive.Visible = True
            lblInactive.Visible = False
            picInactive.Visible = False
        Else
            lblActive.Visible = False
            picActive.Visible = False
            lblInactive.Visible = True
            picInactive.Visible = True
        End If
    End Sub

End Class
