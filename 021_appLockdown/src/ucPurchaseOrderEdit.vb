' Builds a screen for composing a new purchase order for one vendor at one inventory location.
' Start loads products, vendors and inventory accounts, then turns on a timer whose tick loads the
' location's inventory settings and binds the vendor's products to the grid. Each grid row is
' filled in as it is initialized, and edits to the purchase quantity recompute that row and the
' grand total. Save turns rows with a positive quantity into order details, then creates the
' transaction, optionally exports and prints it, closes the screen and raises POSaved. The
' location comes from PresetInventoryLocation when set, or otherwise from the location combo.
#Region " Imports "

Imports System.Data.SqlClient
Imports Infragistics.Win
Imports System.IO

Imports libLockdown
Imports libLockdown.Globals

#End Region

Public Class ucPurchaseOrderEdit

#Region " Properties "

    ''' <summary>
    ''' Zero or less means a new order. Save only builds orders on that path, and loading existing
    ''' details only queries when the value is positive.
    ''' </summary>
    Private _PurchaseOrderID As Int32
    ''' <summary>
    ''' Holds the lines of an existing order. The row initializer reads its first element to show
    ''' quantities already purchased.
    ''' </summary>
    Private _PurchaseOrders As New TransactionList
    Private _PurchaseOrder As Transaction
    Private _Vendors As New FinancialEntityList
    ''' <summary>
    ''' Vendor that must stay selected. LoadVendors lists it even when inactive and locks the vendor
    ''' combo on it.
    ''' </summary>
    Private _VendorEntityID As Integer
    ''' <summary>
    ''' Every product, loaded once in Start. Grid rows and saved details look up order codes and
    ''' product IDs here by product ID.
    ''' </summary>
    Private _Products As New libLockdown.ProductList
    Private _PODetails As New InventoryDetailList
    ''' <summary>
    ''' Inventory accounts of the current location. The available and on-order quantity calculations
    ''' in the row initializer are passed these accounts.
    ''' </summary>
    Private _ProductAccounts As New AccountList
    ''' <summary>
    ''' Per-product settings for the current location: the reorder point and the ranked vendor IDs.
    ''' Reloaded on every timer tick.
    ''' </summary>
    Private _InvProducts As New InventoryProductList
    Private _AutoUpdateInProgress As Boolean = False

    Private _AllInventoryLocations As New FinancialEntityList
    ''' <summary>
    ''' Must be set before Start is called, because Start decides from it whether the location combo
    ''' is shown and filled.
    ''' </summary>
    Private _PresetInventoryLocation As libLockdown.FinancialEntity  'Use this to set inventory before we start.
    Public Property PresetInventoryLocation() As FinancialEntity
        Get
            Return _PresetInventoryLocation
        End Get
        Set(ByVal Value As FinancialEntity)
            _PresetInventoryLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' The preset location wins over the combo. Without a preset, the combo must have a selection,
    ''' or reading SelectedItem fails.
    ''' </summary>
    Private ReadOnly Property Inventory() As FinancialEntity
        Get
            If _PresetInventoryLocation Is Nothing Then
                Return cmbInventoryLocations.SelectedItem.DataValue
            Else
                Return _PresetInventoryLocation
            End If
        End Get
    End Property

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Entry point after construction. The timer defers the slow product load and grid binding
    ''' until the control has finished starting up.
    ''' </summary>
    Public Sub Start()

        'number the next one after the last one used.
        nmPONumber.Value = GlobalSettings.UserOptions.PONumberLast("") + 1
        nmInvoiceID.Text = "0"

        _Products.DBFind(True, ProductList.DBFindEnum.All, 0)
        LoadVendors()
        If _PresetInventoryLocation Is Nothing Then
            LoadInventoryLocationCombo(cmbInventoryLocations, lblInventoryLocation)
            cmbInventoryLocations.SelectedIndex = 0
        Else
            cmbInventoryLocations.Visible = False
            lblInventoryLocation.Visible = False
        End If
        ' Loaded before the timer runs, so quantity calculations in the row initializer already
        ' have the location's accounts.
        _ProductAccounts.DBFindInventoryAccounts(True, 0, Inventory.EntityID)

        'display the order
        timLoadProducts.Enabled = True

        'set initial focus due to additional caption.
        If _PurchaseOrderID > 0 Then
            gridPO.Focus()
        Else
            cmbVendors.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Choosing another vendor rebinds the grid through the timer instead of loading directly.
    ''' </summary>
    Private Sub cmbVendors_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVendors.SelectionChangeCommitted
        timLoadProducts.Enabled = True
    End Sub

    ''' <summary>
    ''' Clearing the details also drops quantities shown from an earlier vendor, because the row
    ''' initializer reads this list.
    ''' </summary>
    Private Sub LoadPODetails()
        If _PurchaseOrderID > 0 Then
            _PODetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _PurchaseOrder.TransactionID)
        Else
            'clear all purchase order details in case of user changing vendors midway through screen.
            _PODetails.Clear()
        End If
    End Sub

    ''' <summary>
    ''' The counter i only advances for items actually added. This keeps it equal to the combo index
    ''' used to preselect the locked vendor.
    ''' </summary>
    Private Sub LoadVendors()

        cmbVendors.Items.Clear()
        cmbVendors.Enabled = True

        _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
        _Vendors.ActivateFilter("IsActive=1", "Name ASC", DataViewRowState.CurrentRows)

        Dim vendor As FinancialEntity
        Dim cmbItem As ValueListItem
        Dim i As Int32
        For Each vendor In _Vendors
            ' An inactive vendor is still listed when it is the locked vendor, so an order for a
            ' deactivated vendor can still show it.
            If vendor.IsActive Or vendor.EntityID = _VendorEntityID Then 'added for when we load someone after we terminate them
                cmbItem = New ValueListItem
                cmbItem.DisplayText = vendor.DisplayName
                cmbItem.DataValue = vendor
                cmbVendors.Items.Add(cmbItem)
                If _VendorEntityID = vendor.EntityID Then
                    cmbVendors.SelectedIndex = i
                    cmbVendors.Enabled = False
                End If
                i += 1
            End If
        Next

        ' With no locked vendor, the first listed vendor is selected. An empty list leaves nothing
        ' selected, and the grid is then hidden.
        If i > 0 And cmbVendors.SelectedIndex < 0 Then
            cmbVendors.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Binding an empty list first clears the old rows before the query runs. Binding the vendor's
    ''' products then fires the row initializer for each row, which fills the computed columns.
    ''' </summary>
    Private Sub DisplayPurchaseOrder()

        If cmbVendors.SelectedIndex >= 0 Then
            gridPO.Visible = True
            Dim Vendor As FinancialEntity = cmbVendors.SelectedItem.DataValue
            If Vendor Is Nothing Then Exit Sub

            'clear screen
            gridPO.BeginUpdate()
            gridPO.DataSource = New VendorProductList
            gridPO.DataBind()
            gridPO.EndUpdate()


            'find vendor product information.
            VendorProducts = New VendorProductList
            VendorProducts.DBFind(VendorProductList.DBFindEnum.ByEntityIDAll, Vendor.EntityID)

            'load gridpo with products.
            gridPO.BeginUpdate()
            gridPO.DataSource = VendorProducts
            gridPO.EndUpdate()
        Else
            gridPO.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Fills the columns that are not stored on the vendor product. Rows whose vendor product,
    ''' product or inventory settings cannot be found are left blank.
    ''' </summary>
    Private Sub gridPO_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPO.InitializeRow

        Dim VendorProductID As Integer = e.Row.Cells("VendorProductID").Value
        Dim VendorProd As VendorProduct = VendorProducts.Find(VendorProductList.FindEnum.ByVendorProductID, VendorProductID, False)
        If VendorProd Is Nothing Then Exit Sub

        Dim prod As Product = _Products.Find(ProductList.FindEnum.ByProductID, VendorProd.ProductID)
        If prod Is Nothing Then Exit Sub

        Dim inv As InventoryProduct = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, prod.ProductID)
        If inv Is Nothing Then Exit Sub


        e.Row.Cells("Code").Value = prod.OrderCode

        'figure qty available
        Dim QtyAvail As Integer = prod.GetQtyAvailable(_ProductAccounts, Inventory, Now, True)

        'figure qty on order
        Dim QtyOnOrder As Integer = prod.GetQtyOnOrder(_ProductAccounts, Inventory, Now, True)
        e.Row.Cells("QtyAvailable").Value = QtyAvail
        e.Row.Cells("QtyReorder").Value = inv.QtyReorder
        e.Row.Cells("QtyOnOrder").Value = QtyOnOrder

        ' The vendor's rank on this product decides the priority cell. The first-ranked vendor
        ' gets the star image, and ranks two to five get the number. Auto-fill only fills rows
        ' that carry the star.
        If VendorProd.EntityID = inv.Vendor1ID Then
            e.Row.Cells("VendorPriority").Appearance.Image = picStar.Image
        ElseIf VendorProd.EntityID = inv.Vendor2ID Then
            e.Row.Cells("VendorPriority").Value = 2
        ElseIf VendorProd.EntityID = inv.Vendor3ID Then
            e.Row.Cells("VendorPriority").Value = 3
        ElseIf VendorProd.EntityID = inv.Vendor4ID Then
            e.Row.Cells("VendorPriority").Value = 4
        ElseIf VendorProd.EntityID = inv.Vendor5ID Then
            e.Row.Cells("VendorPriority").Value = 5
        End If

        'display qty purchased if there are any current PO's.
        _PODetails.Find(InventoryDetailList.FindEnum.ByVendorProductID, VendorProd.VendorProductID)
        ' Only the first detail in the list is read. NewOnHand then counts what is on order and
        ' available, plus what was ordered but not yet received. For example, 10 on order, 5
        ' available, 12 ordered and 2 received gives 25.
        If _PODetails.Count > 0 Then

            Dim PODetail As InventoryDetail = _PODetails(0)
            e.Row.Cells("QtyPurchase").Value = PODetail.UnitsOrdered
            e.Row.Cells("PurchasePieces").Value = PODetail.QtyOrdered
            e.Row.Cells("NewOnHand").Value = QtyOnOrder + prod.GetQtyAvailable(_ProductAccounts, Inventory, Now, True) + PODetail.QtyOrdered - PODetail.QtyReceived

        End If

        ' Rows turn red when the projected stock is below the reorder point. Without a positive
        ' NewOnHand, available plus on order is compared instead. For example, with a reorder
        ' point of 20, 5 available and 10 on order sum to 15, so the row is red. A reorder point
        ' of zero never colors the row.
        If inv.QtyReorder > 0 Then
            If CLng(e.Row.Cells("NewOnHand").Value) > 0 Then
                If CLng(e.Row.Cells("NewOnHand").Value) < inv.QtyReorder Then
                    e.Row.Appearance.ForeColor = Color.Red
                Else
                    e.Row.Appearance.ForeColor = Color.Black
                End If
            Else
                If QtyAvail + QtyOnOrder < inv.QtyReorder Then
                    e.Row.Appearance.ForeColor = Color.Red
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Makes the grid move like a spreadsheet. Each arrow or Enter leaves edit mode, moves, and
    ''' re-enters edit mode so the next keystroke edits the new cell. Left and Right follow tab
    ''' order, so they wrap across rows.
    ''' </summary>
    Private Sub gridPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridPO.KeyDown

        Select Case e.KeyValue
            Case Keys.Up
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.AboveCell, False, False)
                ' Marking the key handled before re-entering edit mode stops the grid from also
                ' applying its own handling of the same key.
                e.Handled = True
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case Keys.Down
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.BelowCell, False, False)
                e.Handled = True
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case Keys.Right
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.NextCellByTab, False, False)
                e.Handled = True
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case Keys.Left
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.PrevCellByTab, False, False)
                e.Handled = True
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case Keys.Enter
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.BelowCell, False, False)
                e.Handled = True
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case Keys.PageDown
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.PageDownCell, False, False)
                e.Handled = True
            Case Keys.PageUp
                gridPO.PerformAction(UltraWinGrid.UltraGridAction.PageUpCell, False, False)
                e.Handled = True
            ' Home and End are left unhandled, so the grid's default behavior applies.
            Case Keys.End
            Case Keys.Home

        End Select


    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' The parent form must be Form1, or the cast throws. The screen is removed through that
        ' form's display stack.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

    End Sub

    ''' <summary>
    ''' Runs after each committed cell change. It repairs bad quantities, caps the received
    ''' quantity, recomputes the edited row, and then refreshes the grand total.
    ''' </summary>
    Private Sub gridPO_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridPO.AfterCellUpdate

        'skip this if in the middle of auto-filling quantities.
        If _AutoUpdateInProgress Then Exit Sub

        'when quantities are changed put a cap on receipt for a product.
        If e.Cell.Column.Key = "QtyReceived" Or e.Cell.Column.Key = "QtyPurchase" Then

            'check if it's a number.
            If Not IsNumeric(e.Cell.Text) Then

                ' Non-numeric text reverts to the cell's original value when that was numeric,
                ' otherwise to zero, with a beep. Negative numbers become zero.
                If Not e.Cell.Text Is Nothing Then
                    If IsNumeric(e.Cell.OriginalValue) Then
                        e.Cell.Value = e.Cell.OriginalValue
                    Else
                        e.Cell.Value = 0
                    End If

                    Beep()
                End If

                'make sure when converted there's a a valid number
            ElseIf CDbl(e.Cell.Text) < 0 Then

                Beep()
                e.Cell.Value = 0

            End If
        End If

        If e.Cell.Column.Key = "QtyReceived" Then

            'qty
            Dim QtyReceived As Double = e.Cell.Text
            Dim QtyPurchased As Double = 0
            If Not IsNumeric(e.Cell.Row.Cells("QtyPurchase").Text) Then
                QtyPurchased = 0
            Else
                QtyPurchased = CDbl(e.Cell.Row.Cells("QtyPurchase").Value)
            End If
            ' The received quantity cannot exceed the purchased quantity, and a blank purchase
            ' counts as zero. For example, receiving 8 against 5 purchased resets the cell to 5.
            If QtyReceived > QtyPurchased Then
                'beyond what can be received.  Reset it.
                Beep()
                e.Cell.Value = QtyPurchased
            End If

        ElseIf e.Cell.Column.Key = "QtyPurchase" Then
            ' Purchase units are converted to pieces. For example, 3 units at 12 pieces per unit
            ' gives 36 pieces. With 12 available and 6 on order, NewOnHand is 54. At a vendor
            ' price of 4.5, the subtotal is CLng(13.5), which rounds to even and gives 14.
            Dim vp As VendorProduct = VendorProducts.Find(VendorProductList.FindEnum.ByVendorProductID, e.Cell.Row.Cells("VendorProductID").Value, False)
            If Not vp Is Nothing Then
                e.Cell.Row.Cells("PurchasePieces").Value = CDbl(e.Cell.Value) * vp.SalePiecesPerUnit
                e.Cell.Row.Cells("NewOnHand").Value = CInt(e.Cell.Row.Cells("QtyAvailable").Value) + CInt(e.Cell.Row.Cells("QtyOnOrder").Value) + CInt(e.Cell.Row.Cells("PurchasePieces").Value)
                e.Cell.Row.Cells("SubTotal").Value = modGeneral.MoneyFormat(CLng(CInt(e.Cell.Row.Cells("QtyPurchase").Value) * CDbl(e.Cell.Row.Cells("VendorPrice").Value)))
            End If
        End If


        'update grand total
        UpdateDisplay()

    End Sub

    ''' <summary>
    ''' Only the new-order branch builds anything. A positive order ID throws ArgumentException,
    ''' which the SQL catch does not handle, so it reaches the caller.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim _Vendor As FinancialEntity
        Dim PODetails As InventoryDetailList
        Dim PODetail As InventoryDetail
        Dim vp As VendorProduct
        Dim p As Product
        Dim TransactionID As Int64
        Dim vdl As New VendorDetailList
        Dim vd As VendorDetail
        vdl.DBFind(VendorDetailList.DBFindEnum.ByEntityID, _VendorEntityID)
        ' The vendor detail is looked up again below for the selected vendor. If that second
        ' lookup finds nothing, vd keeps whatever the first lookup set.
        If vdl.Count > 0 Then vd = vdl(0)
        PODetails = New InventoryDetailList

        Try

            'Get vendor information from combo box.
            If cmbVendors.SelectedIndex >= 0 Then
                _Vendor = CType(cmbVendors.SelectedItem.DataValue, FinancialEntity)
                If _Vendor Is Nothing Then
                    MsgBox("Missing vendor information.", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            Else
                MsgBox("Select a vendor first.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            'get the vendor detail information.
            vdl.DBFind(VendorDetailList.DBFindEnum.ByEntityID, _Vendor.EntityID)
            If vdl.Count > 0 Then vd = vdl(0)

            'warn if the minimum shipping balance is not met.
            Dim OkToSave As Boolean = True
            ' The dollar sign and decimal point are stripped from the displayed total before
            ' comparing it with the vendor's minimum. Any answer but Yes cancels the save.
            If _Vendor.MinimumShippingBalance > CDbl(lblTotalCost.Text.Replace("$", "").Replace(".", "")) Then
                If MsgBox("You do not meet the minimum balance for free or reduced shipping from this vendor.  Are you sure you wish to place this order?", MsgBoxStyle.YesNoCancel, "Shipping Minimum") <> MsgBoxResult.Yes Then
                    OkToSave = False
                End If
            End If
            If OkToSave Then


                'store new order
                If _PurchaseOrderID < 1 Then

                    'gather product information in a detail list.
                    Dim row As UltraWinGrid.UltraGridRow
                    For Each row In gridPO.Rows
                        If IsNumeric(row.Cells("QtyPurchase").Text) Then
                            ' Only rows with a numeric, positive purchase quantity become details.
                            ' Unit, price and SKU are copied from the vendor product, and the
                            ' order code from the product.
                            If CDbl(row.Cells("QtyPurchase").Value) > 0 Then

                                'get from vendorProduct, not Product
                                vp = VendorProducts.Find(VendorProductList.FindEnum.ByVendorProductID, row.Cells("VendorProductID").Value, False)
                                p = _Products.Find(ProductList.FindEnum.ByProductID, vp.ProductID)
                                PODetail = PODetails.NewInventoryDetail
                                PODetail.VendorProductID = vp.VendorProductID
                                PODetail.ProductID = p.ProductID
                                PODetail.ProductOrderCode = p.OrderCode
                                PODetail.PurchaseName = vp.PurchaseName
                                PODetail.PurchaseUnit = vp.PurchaseUnit
                                PODetail.SalePiecesPerUnit = vp.SalePiecesPerUnit
                                PODetail.SKU = vp.SKU
                                PODetail.UnitsOrdered = CDbl(row.Cells("QtyPurchase").Value)
                                PODetail.VendorPrice = vp.VendorPrice

                                ' Blanket award, account numbers and expiry date are filled only
                                ' when the vendor has a detail record.
                                If Not vd Is Nothing Then
                                    PODetail.BlanketAward = vd.BlanketAward
                                    PODetail.AccountNumber = vd.Code
                                    PODetail.SubAccountNumber = vd.SubAccountNumber
                                    PODetail.ExpiryDate = vd.ExpiryDate
                                End If
                            End If
                        End If
                    Next

                    'error if nothing to enter.
                    If PODetails.Count < 1 Then
                        MsgBox("There is nothing to save.", MsgBoxStyle.Exclamation, "No Changes")
                        Exit Sub
                    Else
                        ' The returned transaction ID is loaded back as a Transaction, because the
                        ' export and print steps work from the stored transaction and its
                        ' reference.
                        TransactionID = _Vendor.PurchaseOrder(GlobalSettings.Database, Inventory, Nothing, CInt(nmPONumber.Value), CInt(nmInvoiceID.Value), PODetails, txtComment.Text, Now, Now, "", 0, 0)
                        Dim tl As New TransactionList
                        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
                        Dim trans As Transaction = tl(0)

                        'export to vendor?
                        If GlobalSettings.UserOptions.EnablePOExport("") Then
                            ' Export depends on user options. The standard format exports only for
                            ' the single configured vendor. The two CSV formats write into the
                            ' site folder, and also pass a name with a [SiteFolder] placeholder as
                            ' the shared document name.
                            Select Case GlobalSettings.UserOptions.POExportFormat("")
                                Case TFFileIOBase.POExportFormats.Standard
                                    If _Vendor.EntityID = GlobalSettings.UserOptions.POExportVendorID("") Then
                                        trans.Export()
                                    End If
                                Case TFFileIOBase.POExportFormats.SKUAndQtyOnly
                                    Dim pex As New PetreyPOExport()
                                    pex.FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, _Vendor.Name & trans.Reference & ".csv")
                                    pex.SharedDocumentFileName = Path.Combine("[SiteFolder]", _Vendor.Name & trans.Reference & ".csv")
                                    pex.PurchaseOrderID = trans.TransactionID
                                    pex.ExportPO()
                                Case TFFileIOBase.POExportFormats.Union
                                    Dim pex As New clUnionPOExport()
                                    pex.FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "TX_SO" & trans.Reference & ".csv")
                                    pex.SharedDocumentFileName = Path.Combine("[SiteFolder]", "TX_SO" & trans.Reference & ".csv")
                                    pex.ExportPO(trans)
                            End Select
                        End If

                        'print order
                        If libLockdown.Globals.GlobalSettings.UserOptions.PrintPOReceipts("") Then modReports.RunPurchaseOrderReport(modPrinting.ViewPrintEnum.Print, trans)

                        'exit this form.
                        CType(Me.ParentForm(), Form1).DisplayStack.CloseScreen(Me, False)
                        ' Raised only after a new order is stored and the screen is closed. Empty
                        ' or cancelled saves and SQL errors do not raise it.
                        RaiseEvent POSaved()
                    End If

                Else
                    Throw New ArgumentException("UNHANDLED")
                End If

            End If

            'handle SQL Exception
        Catch SqlException As SqlException
            ' Only SQL errors are caught and shown, with retry advice. Other exceptions pass to
            ' the caller.
            MsgBox("SQL has encountered an exception: " + SqlException.Message + vbCrLf + vbCrLf + "Possible Solutions" + vbCrLf + "1.  Check your network connectivity and retry the transaction." + vbCrLf + "2.  If deadlocked, retry the transaction.")

        End Try

    End Sub


#Region " Events "

    Public Event POSaved()

#End Region

    ''' <summary>
    ''' The timer is disabled first, so each enable produces exactly one reload. It reloads the
    ''' location's inventory settings before binding, because the row initializer needs them.
    ''' </summary>
    Private Sub timLoadProducts_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timLoadProducts.Tick

        timLoadProducts.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        _InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, Inventory.InventoryID)
        DisplayPurchaseOrder()
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Only rows ranked first for this vendor (with the star image) and sold in positive pieces per
    ''' unit are filled. The quantity is the shortfall in whole units, rounded up.
    ''' </summary>
    Private Sub cmdAutoFill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAutoFill.Click
        Dim Result As MsgBoxResult = MsgBox("This will automatically fill the purchase order based on the current reorder points.  All current edits will be lost but you will have a chance to update the purchase order before saving." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel)

        If Result = MsgBoxResult.Yes Then

            Dim Row As UltraWinGrid.UltraGridRow
            Dim NeedQty As Double

            'loop row by row.
            For Each Row In gridPO.Rows

                'check if product can be purchased by the piece.
                If CInt(Row.Cells("SalePiecesPerUnit").Value) > 0 Then

                    ' For example, a reorder point of 50, with 12 available and 6 on order, leaves
                    ' 32 pieces short. At 12 pieces per unit that is about 2.67, so 3 units are
                    ' set and the row turns green. No shortfall leaves the row untouched.
                    NeedQty = (CInt(Row.Cells("QtyReorder").Value) - CInt(Row.Cells("QtyAvailable").Value) - CInt(Row.Cells("QtyOnOrder").Value)) / CInt(Row.Cells("SalePiecesPerUnit").Value)

                    'if in inventory go high enough to purchase enough pieces to have enough in inventory
                    If NeedQty > 0 Then
                        If Not Row.Cells("VendorPriority").Appearance.Image Is Nothing Then
                            Row.Cells("QtyPurchase").Value = System.Math.Ceiling(NeedQty)
                            Row.Appearance.ForeColor = Color.Green
                        End If
                    End If

                End If
            Next

        End If


    End Sub

    ''' <summary>
    ''' Rejects non-numeric entries in the quantity columns before they are committed. The cell is
    ''' restored and the user hears a beep.
    ''' </summary>
    Private Sub gridPO_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles gridPO.BeforeCellUpdate

        Select Case e.Cell.Column.Key
            Case "QtyReceived", "QtyPurchase"

                'make sure new value is numerical
                If Not IsNumeric(e.NewValue) Then
                    e.Cell.CancelUpdate()
                    e.Cancel = True
                    Beep()
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Sums quantity times vendor price over visible rows whose price is numeric. The total is
    ''' rounded to a whole number with CLng before it is formatted for the label that Save reads.
    ''' </summary>
    Private Sub UpdateDisplay()

        Dim GrandTotal As Double
        Dim Row As UltraWinGrid.UltraGridRow

        For Each Row In gridPO.Rows
            If Not Row.Hidden Then
                If IsNumeric(Row.Cells("VendorPrice").Value) Then
                    GrandTotal += Row.Cells("QtyPurchase").Value * Row.Cells("VendorPrice").Value
                End If
            End If
        Next

        'fix the comma and decimals with MoneyFormat
        lblTotalCost.Text = modGeneral.MoneyFormat(CLng(GrandTotal))

    End Sub

    ''' <summary>
    ''' A new location needs that location's accounts, and the grid is rebuilt through the timer.
    ''' </summary>
    Private Sub cmbInventoryLocations_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInventoryLocations.SelectionChanged
        _ProductAccounts.DBFindInventoryAccounts(True, 0, Inventory.EntityID)

        'display the order
        timLoadProducts.Enabled = True
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Opens the help page through the system's default handler for the address.
        Dim Help As New Process()
        Help.StartInfo.FileName = "http://www.vendorhelp.example/help/InventoryPurchase.html"
        Help.Start()
    End Sub

    ''' <summary>
    ''' After confirmation, the chosen file is imported into the grid. The Code column, filled with
    ''' each product's order code, is the column handed to the importer.
    ''' </summary>
    Private Sub lblImportPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblImportPO.Click
        Dim importMessage As DialogResult = System.Windows.Forms.MessageBox.Show("Importing may overwrite existing values.  Are you sure?", "", MessageBoxButtons.YesNoCancel)
        If importMessage = System.Windows.Forms.DialogResult.Yes Then
            Dim FileName As String = modGeneral.OpenFileDialogPath("Select a file to Import", "")
            If FileName <> "" Then
                GridImporter.Import(FileName, gridPO, "Code")
            End If
        End If
    End Sub
End Class
