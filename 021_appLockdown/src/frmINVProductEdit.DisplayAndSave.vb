' Edits one product together with its record for one inventory location. Setting Product loads the
' product's UPCs, its kit parts and the kits that contain it. Setting Inventory, or Product once
' Inventory is known, loads the location record through LoadInventoryProduct, and both setters
' then refill the controls through UpdateDisplay. Product and Inventory may be set in either
' order, because the location record is only loaded once both exist. Saving copies the controls
' back, writes the product first so its ID can be stamped on the dependent rows, then either
' closes with OK or starts the next product in multiple-entry mode.
Imports libLockdown
Imports Infragistics.Win

Partial Public Class frmINVProductEdit
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.Product2Icon
    End Sub

    ''' <summary>
    ''' Declared WithEvents so DescriptionSaved reaches the handler below;
    ''' lnkEditLongDescription_Click replaces the instance on every click, and assigning through
    ''' this field moves the handler to the new form.
    ''' </summary>
    Private WithEvents frmINVProductDescripEdit As New frmINVProductDescripEdit

    Public Property Inventory() As FinancialEntity
        Get
            Return _Inventory
        End Get
        Set(value As FinancialEntity)
            _Inventory = value
            ' The location record needs both the location and the product IDs, so it is only
            ' loaded when a product is already set; otherwise the Product setter loads it later.
            If _Product Is Nothing = False Then LoadInventoryProduct()
            UpdateDisplay()
        End Set
    End Property
    ''' <summary>
    ''' Reused for both lookup and creation: LoadInventoryProduct either searches it or takes a
    ''' fresh record from it.
    ''' </summary>
    Dim _InvProducts As New InventoryProductList
    ''' <summary>
    ''' Filled by DisplayVendors and then searched by UpdateDisplay for the last purchase vendor, so
    ''' that lookup only sees vendors loaded by an earlier DisplayVendors call.
    ''' </summary>
    Dim _Vendors As New FinancialEntityList
    Dim _ProductGroups As New ProductGroupList
    Dim _MultipleEntry As Boolean = False
    ''' <summary>
    ''' The list is only read by NewMultipleEntryPrep, which takes each next blank product from it
    ''' after a save; it must be supplied before the first save in this mode.
    ''' </summary>
    Public Sub ActivateMultipleEntry(ByRef Products As ProductList)
        _Products = Products
        _MultipleEntry = True
    End Sub

    Public Property Product() As Product
        Get
            Return _Product
        End Get
        Set(ByVal value As Product)
            ' A null product is rejected before any field changes, so the form keeps its previous
            ' product.
            If value Is Nothing Then Throw New ArgumentException("Product is Nothing.")

            _Product = value

            ' A ProductID of zero or less marks an unsaved product, which has no rows to look up,
            ' so its lists start empty.
            If _Product.ProductID > 0 Then
                _UPCs.DBFind(ProductUPCList.DBFindEnum.ByProductID, _Product.ProductID)
            Else
                _UPCs.Clear()
            End If

            If _Product.IsKit = False And _Product.ProductID > 0 Then
                _ParentKits.DBFind(KitProductsList.DBFindEnum.ByPartProductID, _Product.ProductID)
                If _KitProducts.Count > 0 Then

                End If
            End If

            ' Only a product flagged as a kit loads its own parts; any other product gets an empty
            ' part list, so CheckKitStatus reports no parts for it.
            If _Product.ProductID > 0 And _Product.IsKit Then
                _KitProducts.DBFind(KitProductsList.DBFindEnum.ByKitID, _Product.ProductID)
            Else
                _KitProducts.Clear()
            End If

            If _Product.ShortDescription.Trim.Length > 0 Then Text = _Product.ShortDescription Else Me.Text = "Product"
            If _Product.IsNew Then _Product.AssignGroupCode("0")
            ' The sales unit items must exist before UpdateDisplay selects one by SalesUnit
            ' position.
            InitializeSalesUnitCombo()

            If _Inventory Is Nothing = False Then LoadInventoryProduct()
            UpdateDisplay()

        End Set
    End Property
    ''' <summary>
    ''' A new product gets a fresh location record; a saved one must already have a record for the
    ''' chosen location, or the exception leaves the Product or Inventory setter that called this.
    ''' </summary>
    Private Sub LoadInventoryProduct()
        If _Product.IsNew = True Then
            _InvProduct = _InvProducts.NewInventoryProduct
        Else
            _InvProducts.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, _Inventory.EntityID, _Product.ProductID)
            If _InvProducts.Count = 0 Then

                Throw (New Exception("Could not find inventory product record."))
            End If
            ' Only the first match is used if the lookup returns several rows.
            _InvProduct = _InvProducts(0)
        End If
    End Sub
    Private _VendorProducts As New VendorProductList
    Private _tempVendors As New FinancialEntityList
    Private _UPCs As New ProductUPCList
    Private _KitProducts As New KitProductsList
    Private _ParentKits As New KitProductsList


    Private _OnsiteFunds As New FinancialEntityList

    ''' <summary>
    ''' Either the product editing right or the customer prices right is enough to enable this whole
    ''' set of controls. It runs only from the Load handler, so rights are not re-read while the
    ''' form is open.
    ''' </summary>
    Private Sub SecurityDisplay()

        Dim bSecAllowed As Boolean = GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ProductEditing)
        Dim bProdPriceEdit = GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CustomerPrices)

        txtShortDescription.Enabled = bSecAllowed Or bProdPriceEdit
        txtShortDescSpanish.Enabled = bSecAllowed Or bProdPriceEdit
        txtTinyDescription.Enabled = bSecAllowed Or bProdPriceEdit
        txtPhoneticDesc.Enabled = bSecAllowed Or bProdPriceEdit
        nmCode.Enabled = bSecAllowed Or bProdPriceEdit
        cmbSalesUnit.Enabled = bSecAllowed Or bProdPriceEdit
        cmdKitItems.Enabled = bSecAllowed Or bProdPriceEdit
        cmdUPC.Enabled = bSecAllowed Or bProdPriceEdit
        lblActive.Enabled = bSecAllowed Or bProdPriceEdit
        lblInactive.Enabled = bSecAllowed Or bProdPriceEdit
        picActive.Enabled = bSecAllowed Or bProdPriceEdit
        picInactive.Enabled = bSecAllowed Or bProdPriceEdit
        cmbGroup.Enabled = bSecAllowed Or bProdPriceEdit
        lblMassStock.Enabled = bSecAllowed Or bProdPriceEdit

    End Sub
    ''' <summary>
    ''' Assigning Product runs the full setter, which clears the kit list for a new product; the
    ''' list is also replaced so the next product starts with no parts from the one just saved.
    ''' </summary>
    Private Sub NewMultipleEntryPrep()
        Product = _Products.NewProduct
        _KitProducts = New KitProductsList
        CheckKitStatus()
        ' Focus goes to the order code field, the first field a new product needs.
        nmCode.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing until a location record is loaded, so the location fields stay as they are
    ''' before Inventory is set.
    ''' </summary>
    Public Sub UpdateInventorySpecificDisplay()
        If _InvProduct Is Nothing Then Exit Sub

        nmQtyOutofStock.Value = _InvProduct.QtyOutofStock
        nmQtyReorder.Value = _InvProduct.QtyReorder
        chkQtyTracked.Checked = _InvProduct.IsQtyTracked
        nmStockLocation.Value = _InvProduct.StockLocation
        txtBinLocation1.Text = _InvProduct.BinLocation1
        txtBinLocation2.Text = _InvProduct.BinLocation2
        txtBinLocation3.Text = _InvProduct.BinLocation3
        txtBinLocation4.Text = _InvProduct.BinLocation4
        chkOnsiteItem.Checked = _InvProduct.IsOnsiteItem

        Dim invlist As New FinancialEntityList

        invlist.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)

        ' Cost and quantity figures are shown only when exactly one inventory location exists, and
        ' then they are computed for that location as of now; with two or more locations the
        ' labels are hidden.
        If invlist.Count > 1 Then
            lblAvgCost.Visible = False
            lblOnHand.Visible = False
            lblOnOrder.Visible = False

        Else
            Dim theFin As FinancialEntity = invlist(0)
            lblAvgCost.Text = MoneyFormat(_Product.GetAverageCost(Nothing, theFin, Now, True))
            lblOnHand.Text = _Product.GetQtyOnHand(Nothing, theFin, Now, True)
            lblOnOrder.Text = _Product.GetQtyOnOrder(Nothing, theFin, Now, True)
        End If

        ' The vendor, property group and fund combos are rebuilt on every call and take their
        ' selections from the loaded location record, which is why they are refreshed here.
        DisplayVendors()

        DisplayPropertyGroups()
        DisplayOnsiteFunds()
    End Sub

    Public Sub UpdateDisplay()
        ' Nothing can be shown before a product is set, so an early call from the Inventory setter
        ' is a no-op.
        If _Product Is Nothing Then Exit Sub

        txtShortDescription.Text = _Product.ShortDescription
        txtShortDescSpanish.Text = _Product.ShortDescriptionSpanish
        txtTinyDescription.Text = _Product.TinyDescription
        txtPhoneticDesc.Text = _Product.PhoneticDescription
        ' Both code controls are filled, but only one is shown: new products get the editable
        ' field and saved products the read-only label, so a saved product's order code cannot be
        ' changed here.
        nmCode.Value = _Product.OrderCode
        lblOrderCode.Text = _Product.OrderCode

        chkAltExportCodeEnabled.Checked = _Product.OnsiteAltExportCodeEnabled
        nmAltExportCode.Value = _Product.OnSiteAltExportCode

        If _Product.IsNew Then
            nmCode.Visible = True
            lblOrderCode.Visible = False
            chkTaxAllPricelists.Visible = True
            ' The "tax on all price lists" boxes follow the configured tax rate count: with 3
            ' rates boxes 1 to 3 show and box 4 stays as designed. With one rate or none, the
            ' first label is hidden and its box is moved to line up with chkQtyTracked.
            If GlobalSettings.UserOptions.NumberOfTaxRates <= 1 Then
                lblTaxableAll1.Visible = False
                chkTaxAllPricelists.Left = chkQtyTracked.Left

            End If

            If GlobalSettings.UserOptions.NumberOfTaxRates > 1 Then
                lblTaxableAll2.Visible = True : chkTaxAllPriceLists2.Visible = True

            End If
            If GlobalSettings.UserOptions.NumberOfTaxRates > 2 Then
                lblTaxableAll3.Visible = True : chkTaxAllPriceLists3.Visible = True

            End If
            If GlobalSettings.UserOptions.NumberOfTaxRates > 3 Then
                lblTaxableAll4.Visible = True : chkTaxAllPriceLists4.Visible = True

            End If
        Else
            nmCode.Visible = False
            lblOrderCode.Visible = True
            ' A saved product hides all these boxes, because they only set the tax flags on the
            ' price rows created by its first save.
            chkTaxAllPricelists.Visible = False : chkTaxAllPriceLists2.Visible = False : chkTaxAllPriceLists3.Visible = False : chkTaxAllPriceLists4.Visible = False
            lblTaxableAll1.Visible = False : lblTaxableAll2.Visible = False : lblTaxableAll3.Visible = False : lblTaxableAll4.Visible = False

        End If

        UpdateInventorySpecificDisplay()
        DisplayActiveStatus()
        DisplayProductGroups()

        ' A vendor ID of zero or less means the product has never been purchased.
        If _Product.LastPurchaseVendor > 0 Then
            Dim theEnt As FinancialEntity
            theEnt = _Vendors.Find(_Product.LastPurchaseVendor)
            ' UNKNOWN is shown when the vendor ID is set but does not match any entry in the
            ' loaded vendor list.
            If theEnt Is Nothing Then
                lblLastVendor.Text = "UNKNOWN"
                lblLastOrdered.Text = "UNKNOWN"

            Else
                lblLastVendor.Text = theEnt.DisplayName
                lblLastOrdered.Text = _Product.LastPurchaseDate.ToShortDateString

            End If
        Else

            lblLastVendor.Text = "None"
            lblLastOrdered.Text = "Never"

        End If


        cmdKitItems.Visible = True
        ' Relies on InitializeSalesUnitCombo having added the units in position order: SalesUnit 2
        ' selects the third item.
        cmbSalesUnit.SelectedItem = cmbSalesUnit.Items.Item(_Product.SalesUnit)

    End Sub

    ''' <summary>
    ''' Exactly one picture and label pair is visible at a time; clicking any of them runs
    ''' ToggleActive.
    ''' </summary>
    Private Sub DisplayActiveStatus()
        If _Product.IsActive = True Then
            picActive.Visible = True
            lblActive.Visible = True
            picInactive.Visible = False
            lblInactive.Visible = False
        Else
            picActive.Visible = False
            lblActive.Visible = False
            picInactive.Visible = True
            lblInactive.Visible = True
        End If
    End Sub

    Private Sub DisplayOnsiteOptions()

        ' The onsite controls are enabled only for onsite items, and the alternate export code
        ' also needs the onsite inventory export option to be on.
        If chkOnsiteItem.Checked = True Then

            chkQtyTracked.Enabled = True
            lblOutOfStockQty.Enabled = True
            nmQtyOutofStock.Enabled = True
            cmdOnsitePricing.Enabled = True
            cmbCommissaryFundOverride.Enabled = True
            If GlobalSettings.UserOptions.OnsiteInvExportEnabled = True Then
                chkAltExportCodeEnabled.Enabled = True
                nmAltExportCode.Enabled = True
            Else
                chkAltExportCodeEnabled.Enabled = False
                nmAltExportCode.Enabled = False
            End If


        Else
            chkQtyTracked.Enabled = False
            lblOutOfStockQty.Enabled = False
            nmQtyOutofStock.Enabled = False
            cmdOnsitePricing.Enabled = False
            chkAltExportCodeEnabled.Enabled = False
            nmAltExportCode.Enabled = False
            cmbCommissaryFundOverride.Enabled = False
        End If


    End Sub


    ''' <summary>
    ''' "None" sits at position 0 with value 0. The counter is raised before each group is added, so
    ''' it always equals that item's position: the second active group is item 2.
    ''' </summary>
    Private Sub DisplayPropertyGroups()
        Dim index As Long
        Dim theItem As ValueListItem

        cmbPropertyGroup.Items.Clear()

        theItem = New ValueListItem
        theItem.DisplayText = "None"
        theItem.DataValue = 0
        cmbPropertyGroup.Items.Add(theItem)

        Dim thePropGroups As New PropertyGroupList
        thePropGroups.DBFind(PropertyGroupList.DBFindEnum.AllActive, True)

        For Each PG As PropertyGroup In thePropGroups

            index += 1
            theItem = New ValueListItem
            theItem.DisplayText = PG.GroupName
            theItem.DataValue = PG.PropertyGroupID
            cmbPropertyGroup.Items.Add(theItem)



            ' Save writes the selected item's value back, so "None" stores group ID 0.
            If _InvProduct.PropertyGroupID = PG.PropertyGroupID Then
                ' this is the propertygroup for this item, so display it
                cmbPropertyGroup.SelectedIndex = index
            End If
        Next

    End Sub


    ''' <summary>
    ''' All five vendor combos get the same items. A blank item at position 0 with no value is added
    ''' first, and SelectedVendorID turns it into vendor ID 0.
    ''' </summary>
    Private Sub DisplayVendors()
        Dim theEnt As FinancialEntity
        cmbVendor1.Items.Clear()
        cmbVendor2.Items.Clear()
        cmbVendor3.Items.Clear()
        cmbVendor4.Items.Clear()
        cmbVendor5.Items.Clear()
        cmbVendor1.Items.Add(Nothing, "")
        cmbVendor2.Items.Add(Nothing, "")
        cmbVendor3.Items.Add(Nothing, "")
        cmbVendor4.Items.Add(Nothing, "")
        cmbVendor5.Items.Add(Nothing, "")
        Dim Increm As Long
        ' Starting at 1 skips the blank item, so Increm is always the combo position of the vendor
        ' being added.
        Increm += 1
        _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
        ' The items follow the order of the list after this filter and sort, and Increm counts
        ' positions in that same order.
        _Vendors.ActivateFilter("IsActive=1", "Name ASC", DataViewRowState.CurrentRows)
        For Each theEnt In _Vendors
            cmbVendor1.Items.Add(theEnt, theEnt.DisplayName)
            cmbVendor2.Items.Add(theEnt, theEnt.DisplayName)
            cmbVendor3.Items.Add(theEnt, theEnt.DisplayName)
            cmbVendor4.Items.Add(theEnt, theEnt.DisplayName)
            cmbVendor5.Items.Add(theEnt, theEnt.DisplayName)


            If _InvProduct.Vendor1ID = theEnt.EntityID Then
                ' this is the vendor for this item, so display it
                cmbVendor1.SelectedIndex = Increm
            End If
            If _InvProduct.Vendor2ID = theEnt.EntityID Then
                ' this is the vendor for this item, so display it
                cmbVendor2.SelectedIndex = Increm
            End If

            If _InvProduct.Vendor3ID = theEnt.EntityID Then
                ' this is the vendor for this item, so display it
                cmbVendor3.SelectedIndex = Increm
            End If

            If _InvProduct.Vendor4ID = theEnt.EntityID Then
                ' this is the vendor for this item, so display it
                cmbVendor4.SelectedIndex = Increm
            End If

            If _InvProduct.Vendor5ID = theEnt.EntityID Then
                ' this is the vendor for this item, so display it
                cmbVendor5.SelectedIndex = Increm
            End If

            Increm += 1
        Next
    End Sub

    ''' <summary>
    ''' There is no blank item here, so the counter starts at 0. Each item holds the whole
    ''' ProductGroup object, and cmdSave_Click casts it back to read GroupID.
    ''' </summary>
    Private Sub DisplayProductGroups()
        Dim theItem As ValueListItem
        Dim theGroup As ProductGroup
        Dim indexcounter As Long
        cmbGroup.Items.Clear()

        _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)
        _ProductGroups.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each theGroup In _ProductGroups
            theItem = New ValueListItem
            theItem.DisplayText = theGroup.Name
            theItem.DataValue = theGroup
            cmbGroup.Items.Add(theItem)
            If _Product.GroupID = theGroup.GroupID Then
                ' selecting combo item.
                cmbGroup.SelectedIndex = indexcounter
            End If

            indexcounter += 1

        Next

    End Sub


    ''' <summary>
    ''' "Default", with value 0, is selected first and is only replaced when a fund matches the
    ''' record, so value 0 means no override when it is saved.
    ''' </summary>
    Private Sub DisplayOnsiteFunds()
        Dim Increm As Long = 0
        Dim theItem As ValueListItem
        Dim theEnt As FinancialEntity
        cmbCommissaryFundOverride.Items.Clear()
        _OnsiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.ActiveOnsiteFunds, Nothing)

        theItem = New ValueListItem
        theItem.DisplayText = "Default"
        theItem.DataValue = 0
        cmbCommissaryFundOverride.Items.Add(theItem)
        cmbCommissaryFundOverride.SelectedIndex = Increm

        For Each theEnt In _OnsiteFunds
            Increm += 1
            theItem = New ValueListItem
            theItem.DisplayText = theEnt.Name
            theItem.DataValue = theEnt.EntityID
            cmbCommissaryFundOverride.Items.Add(theItem)

            If _InvProduct.OnsiteCommissaryFundID = theEnt.EntityID Then
                cmbCommissaryFundOverride.SelectedIndex = Increm
            End If

        Next

    End Sub

    ''' <summary>
    ''' One flag per tax rate, at indexes 0 to 3. They are set by the four checkboxes and read only
    ''' when a new product's price rows are created.
    ''' </summary>
    Private _TaxAllPriceLists(3) As Boolean

    Private Sub frmINVProductEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Rights are applied first, then the location combo, kit label and onsite enabling, all of
        ' which depend on the values set before the form is shown.
        SecurityDisplay()
        DisplayInventoryLocations()
        CheckKitStatus()
        DisplayOnsiteOptions()
    End Sub

    ''' <summary>
    ''' Lists the inventory locations; the combo is shown only when there is more than one.
    ''' </summary>
    Private Sub DisplayInventoryLocations()
        Dim locations As New FinancialEntityList
        locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        cmbInventoryLocations.Items.Clear()
        For Each loc As FinancialEntity In locations
            cmbInventoryLocations.Items.Add(loc, loc.DisplayName)
            ' Setting SelectedIndex raises SelectionChanged, but that handler only reassigns
            ' Inventory when the location differs, so preselecting the current location does not
            ' reload it.
            If _Inventory IsNot Nothing AndAlso loc.EntityID = _Inventory.EntityID Then cmbInventoryLocations.SelectedIndex = cmbInventoryLocations.Items.Count - 1
        Next
        cmbInventoryLocations.Visible = locations.Count > 1
        lblInventoryLocation.Visible = locations.Count > 1
    End Sub

    ''' <summary>
    ''' The items sit at the positions of ProductUnits.ProductUnitTypes, so SalesUnit indexes them.
    ''' </summary>
    Private Sub InitializeSalesUnitCombo()
        ' Product can be set many times in multiple-entry mode, and this guard stops the units
        ' from being added again each time.
        If cmbSalesUnit.Items.Count > 0 Then Exit Sub
        ' Enum.GetValues returns the values in ascending order, which keeps each item's position
        ' in line with its unit value.
        For Each unit As ProductUnits.ProductUnitTypes In [Enum].GetValues(GetType(ProductUnits.ProductUnitTypes))
            cmbSalesUnit.Items.Add(CInt(unit), ProductUnits.DisplayUnitType(unit))
        Next
    End Sub

    ''' <summary>
    ''' A product with component items is a kit; one component makes it a bulk item (a case of pieces).
    ''' </summary>
    Private Sub CheckKitStatus()
        ' A product's own parts take precedence over its use in other kits. With 3 parts it reads
        ' "Kit (3 items)". With no parts but one or more parent kits it reads "Kit Item", and with
        ' neither the label is hidden.
        If _Product Is Nothing Then Exit Sub
        Dim parts As Integer = KitPartCount()
        If parts = 1 Then
            lblKitStatus.Text = "Bulk"
            lblKitStatus.Visible = True
        ElseIf parts > 1 Then
            lblKitStatus.Text = "Kit (" & parts & " items)"
            lblKitStatus.Visible = True
        ElseIf _ParentKits.Count > 0 Then
            lblKitStatus.Text = "Kit Item"
            lblKitStatus.Visible = True
        Else
            lblKitStatus.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Counts the parts by walking the list, so any list the kit editor returns can be counted.
    ''' </summary>
    Private Function KitPartCount() As Integer
        Dim parts As Integer = 0
        For Each part As KitProducts In _KitProducts
            parts += 1
        Next
        Return parts
    End Function

    ''' <summary>
    ''' All four active and inactive controls share this handler; the flip stays in memory until
    ''' Save writes the product.
    ''' </summary>
    Private Sub ToggleActive(ByVal sender As Object, ByVal e As System.EventArgs) Handles picActive.Click, lblActive.Click, picInactive.Click, lblInactive.Click
        _Product.IsActive = Not _Product.IsActive
        DisplayActiveStatus()
    End Sub

    Private Sub chkOnsiteItem_CheckedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOnsiteItem.CheckedValueChanged
        DisplayOnsiteOptions()
    End Sub

    ''' <summary>
    ''' Any of the four boxes refreshes all four flags, so the array always matches the boxes.
    ''' </summary>
    Private Sub chkTaxAllPricelists_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTaxAllPricelists.CheckedChanged, chkTaxAllPriceLists2.CheckedChanged, chkTaxAllPriceLists3.CheckedChanged, chkTaxAllPriceLists4.CheckedChanged
        _TaxAllPriceLists(0) = chkTaxAllPricelists.Checked
        _TaxAllPriceLists(1) = chkTaxAllPriceLists2.Checked
        _TaxAllPriceLists(2) = chkTaxAllPriceLists3.Checked
        _TaxAllPriceLists(3) = chkTaxAllPriceLists4.Checked
    End Sub

    Private Sub cmbInventoryLocations_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInventoryLocations.SelectionChanged
        If cmbInventoryLocations.SelectedItem Is Nothing Then Exit Sub
        Dim loc As FinancialEntity = cmbInventoryLocations.SelectedItem.DataValue
        ' Choosing another location reloads the location record and runs UpdateDisplay, which
        ' refills every control from the product, so text typed but not saved is replaced.
        If _Inventory Is Nothing OrElse loc.EntityID <> _Inventory.EntityID Then Inventory = loc
    End Sub

    Private Sub nmCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmCode.Leave
        ' Only a new product with a positive code is checked. The warning returns focus to the
        ' field but does not block; cmdSave_Click checks the code again.
        If Not _Product.IsNew OrElse nmCode.Value <= 0 Then Exit Sub
        If OrderCodeInUse(nmCode.Value) Then
            MsgBox("Order code " & nmCode.Value & " is already used by another product.", MsgBoxStyle.Exclamation)
            nmCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rows whose ProductID equals the edited product's ID are skipped, so a saved product never
    ''' clashes with its own code.
    ''' </summary>
    Private Function OrderCodeInUse(ByVal Code As Integer) As Boolean
        Dim same As New ProductList
        same.DBFind(ProductList.DBFindEnum.ByOrderCode, Code)
        For Each other As Product In same
            If other.ProductID <> _Product.ProductID Then Return True
        Next
        Return False
    End Function

    Private Sub txtShortDescription_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShortDescription.AfterEnterEditMode
        txtShortDescription.SelectAll()
    End Sub

    Private Sub lnkEditLongDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkEditLongDescription.Click
        frmINVProductDescripEdit = New frmINVProductDescripEdit
        frmINVProductDescripEdit.Product = _Product
        ' The long description comes back only through DescriptionSaved, and it is written only
        ' when the product is saved.
        frmINVProductDescripEdit.ShowDialog()
    End Sub

    Private Sub frmINVProductDescripEdit_DescriptionSaved(ByVal Description As String) Handles frmINVProductDescripEdit.DescriptionSaved
        _Product.LongDescription = Description
    End Sub

    Private Sub cmdUPC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUPC.Click
        Dim Screen As New frmINVProductUPC
        ' The UPC editor works on this list and hands it back; nothing reaches the database until
        ' cmdSave_Click runs DBUpdate.
        Screen.ProductUPCs = _UPCs
        Screen.Start()
        Screen.ShowDialog()
        _UPCs = Screen.ProductUPCs
    End Sub

    Private Sub cmdKitItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdKitItems.Click
        Dim Screen As New frmINVKitProducts
        Screen.ProductID = _Product.ProductID
        Screen.KitProducts = _KitProducts
        Screen.Start()
        Screen.ShowDialog()
        _KitProducts = Screen.KitProducts
        ' The kit flag is recomputed from the returned parts, so removing every part makes the
        ' product a non-kit.
        _Product.IsKit = KitPartCount() > 0
        CheckKitStatus()
    End Sub

    ''' <summary>
    ''' Prices of an onsite item are kept on the onsite customer's price list.
    ''' </summary>
    Private Sub cmdOnsitePricing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOnsitePricing.Click
        ' Without an onsite customer, or one without a price list, a message is shown and no
        ' editor opens.
        Dim OnsiteCust As FinancialEntity = GlobalSettings.OnsiteCustomer
        Dim OnsitePriceList As PriceList = Nothing
        If OnsiteCust IsNot Nothing Then OnsitePriceList = OnsiteCust.GetPricelist()
        If OnsitePriceList Is Nothing Then
            MsgBox("No onsite customer price list is set up.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Screen As New frmINVPriceListEdit
        Screen.PriceList = OnsitePriceList
        Screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets the out-of-stock flag of this product on every price list.
    ''' </summary>
    Private Sub lblMassStock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMassStock.Click
        ' A new product has no price rows yet, so there is nothing to mark.
        If _Product.IsNew Then Exit Sub
        Dim answer As MsgBoxResult = MsgBox("Mark " & _Product.ShortDescription & " out of stock on all price lists?" & vbCrLf & "(No marks it in stock.)", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Set Stock Status")
        ' Yes marks every row out of stock, No marks every row in stock, and Cancel changes
        ' nothing. The rows are written right away, separately from Save.
        If answer = MsgBoxResult.Cancel Then Exit Sub
        Dim prices As New ProductPriceList
        prices.DBFind(ProductPriceList.DBFindEnum.ByProductID, _Product.ProductID)
        For Each price As ProductPrice In prices
            price.OutOfStock = (answer = MsgBoxResult.Yes)
        Next
        prices.DBUpdate()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Validation runs before any field is copied, so a rejected save leaves the product object
        ' unchanged.
        If txtShortDescription.Text.Trim.Length = 0 Then
            MsgBox("Enter a description.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If _Product.IsNew Then
            If nmCode.Value <= 0 OrElse OrderCodeInUse(nmCode.Value) Then
                MsgBox("Enter an order code that no other product uses.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            _Product.OrderCode = nmCode.Value
        End If

        _Product.ShortDescription = txtShortDescription.Text.Trim
        _Product.ShortDescriptionSpanish = txtShortDescSpanish.Text.Trim
        _Product.TinyDescription = txtTinyDescription.Text.Trim
        _Product.PhoneticDescription = txtPhoneticDesc.Text.Trim
        _Product.OnsiteAltExportCodeEnabled = chkAltExportCodeEnabled.Checked
        _Product.OnSiteAltExportCode = nmAltExportCode.Value
        If cmbSalesUnit.SelectedIndex >= 0 Then _Product.SalesUnit = cmbSalesUnit.SelectedIndex
        If cmbGroup.SelectedItem IsNot Nothing Then _Product.GroupID = CType(cmbGroup.SelectedItem.DataValue, ProductGroup).GroupID

        ' Captured before the product is written, because the price rows below must be created
        ' only on the save that created the product.
        Dim WasNew As Boolean = _Product.IsNew
        If WasNew Then _Product.DBNew() Else _Product.DBUpdate()

        If _InvProduct IsNot Nothing Then
            ' Set after the product is written, so a new product's ID reaches its location record.
            ' _Inventory is always set here, because a location record is only loaded once a
            ' location is known.
            _InvProduct.ProductID = _Product.ProductID
            _InvProduct.InventoryID = _Inventory.EntityID
            _InvProduct.QtyOutofStock = nmQtyOutofStock.Value
            _InvProduct.QtyReorder = nmQtyReorder.Value
            _InvProduct.IsQtyTracked = chkQtyTracked.Checked
            _InvProduct.StockLocation = nmStockLocation.Value
            _InvProduct.BinLocation1 = txtBinLocation1.Text
            _InvProduct.BinLocation2 = txtBinLocation2.Text
            _InvProduct.BinLocation3 = txtBinLocation3.Text
            _InvProduct.BinLocation4 = txtBinLocation4.Text
            _InvProduct.IsOnsiteItem = chkOnsiteItem.Checked
            _InvProduct.Vendor1ID = SelectedVendorID(cmbVendor1)
            _InvProduct.Vendor2ID = SelectedVendorID(cmbVendor2)
            _InvProduct.Vendor3ID = SelectedVendorID(cmbVendor3)
            _InvProduct.Vendor4ID = SelectedVendorID(cmbVendor4)
            _InvProduct.Vendor5ID = SelectedVendorID(cmbVendor5)
            ' The property group and fund combos hold IDs, so "None" and "Default" store 0.
            If cmbPropertyGroup.SelectedItem IsNot Nothing Then _InvProduct.PropertyGroupID = cmbPropertyGroup.SelectedItem.DataValue
            If cmbCommissaryFundOverride.SelectedItem IsNot Nothing Then _InvProduct.OnsiteCommissaryFundID = cmbCommissaryFundOverride.SelectedItem.DataValue
            If _InvProduct.IsNew Then _InvProduct.DBNew() Else _InvProduct.DBUpdate()
        End If

        ' Every UPC and kit part is stamped with the product's ID before writing, so rows added
        ' for a new product point to it.
        For Each upc As ProductUPC In _UPCs
            upc.ProductID = _Product.ProductID
        Next
        _UPCs.DBUpdate()
        For Each part As KitProducts In _KitProducts
            part.KitProductID = _Product.ProductID
        Next
        _KitProducts.DBUpdate()

        ' A new product gets a price row on every price list, taxed as the "all price lists" boxes say.
        If WasNew Then
            Dim lists As New PriceListList
            lists.DBFind(PriceListList.DBFindEnum.All, 0)
            Dim prices As New ProductPriceList
            For Each list As PriceList In lists
                Dim price As ProductPrice = prices.NewProductPrice
                price.PriceListID = list.PriceListID
                price.ProductID = _Product.ProductID
                ' The new price rows start inactive; only their tax flags come from the form.
                price.IsActive = False
                price.IsTaxable = _TaxAllPriceLists(0)
                price.IsTaxable2 = _TaxAllPriceLists(1)
                price.IsTaxable3 = _TaxAllPriceLists(2)
                price.IsTaxable4 = _TaxAllPriceLists(3)
            Next
            prices.DBUpdate()
        End If
        ' The site's product lists (Verify Orders' scans, order imports) hold the saved product at once.
        GlobalSettings.UpdateSiteProducts(_Product.ProductID, _Product.IsActive)

        ' In multiple-entry mode the form stays open with a fresh product instead of closing.
        If _MultipleEntry Then
            NewMultipleEntryPrep()
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Function SelectedVendorID(ByVal Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor) As Integer
        ' The blank first item, and having no selection at all, both give vendor ID 0.
        If Combo.SelectedItem Is Nothing OrElse Combo.SelectedItem.DataValue Is Nothing Then Return 0
        Return CType(Combo.SelectedItem.DataValue, FinancialEntity).EntityID
    End Function

    ''' <summary>
    ''' Closes without saving, and DialogResult is not set to OK here, so the caller does not see
    ''' the OK result that a save returns.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub


End Class
