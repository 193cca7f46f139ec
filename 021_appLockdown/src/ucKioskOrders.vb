' Lets a resident build a kiosk order. A product button or a grid double-click picks a product and
' opens the keypad. The keypad builds a quantity of at most two digits, and Enter passes that
' quantity to the preorder list, then refreshes the grid and totals. Start must run after Resident
' is set: it checks the ordering block, picks the sale entity, loads the product buttons, and
' loads the resident's unposted preorders, prices and inventory. The handlers share _Product,
' txtQty and _PreorderList. Save writes the list and closes the screen, and Close closes it after
' confirmation without saving.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Public Class ucKioskOrders

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Set through the Resident property and used by Start, LoadResidentInfo, cmdEnter and
    ''' UpdateDisplay, so it must be assigned before Start runs.
    ''' </summary>
    Private _Resident As libLockdown.FinancialEntity
    Private _SaleEntity As libLockdown.FinancialEntity
    ''' <summary>
    ''' Replaced in LoadResidentInfo by the resident's unposted preorders from the database, so the
    ''' list created here is used only until Start runs.
    ''' </summary>
    Private _PreorderList As New libLockdown.PreorderList
    ''' <summary>
    ''' The product the keypad quantity applies to. It is set by a product button, a grid
    ''' double-click or the grid remove button, and read by cmdEnter.
    ''' </summary>
    Private _Product As libLockdown.Product
    Private _ResidentPrices As libLockdown.ProductPriceList
    Private _OrderSite As libLockdown.FinancialEntity
    ''' <summary>
    ''' Read when the control is constructed, so GlobalSettings.InventoryLocations must already hold
    ''' at least one entry at that point or index 0 throws.
    ''' </summary>
    Private _Inventory As libLockdown.FinancialEntity = libLockdown.Globals.GlobalSettings.InventoryLocations(0)
    Private _InventoryProducts As libLockdown.InventoryProductList
    ''' <summary>
    ''' True while the pointer is over a grid header or scrollbar, so that a double-click there does
    ''' not open the keypad.
    ''' </summary>
    Private GridDoubleClickFlag As Boolean

    ''' <summary>
    ''' Appends the digit only while the quantity has fewer than two characters, which caps keyed
    ''' quantities at 99. Focus moves to UltraLabel1 so the on-screen keypad does not leave the text
    ''' box focused.
    ''' </summary>
    Private Sub num0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num0.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "0"
        End If
        UltraLabel1.Select()
    End Sub

    ''' <summary>
    ''' The same two-character cap as num0; a press beyond the cap beeps and leaves the quantity
    ''' unchanged.
    ''' </summary>
    Private Sub num1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num1.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "1"
        Else
            Beep()
        End If
        UltraLabel1.Select()
    End Sub

    Private Sub num2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num2.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "2"
        Else
            Beep()
        End If
        UltraLabel1.Select()
    End Sub

    Private Sub num3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num3.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "3"
        Else
            Beep()
        End If
        UltraLabel1.Select()

    End Sub

    Private Sub num4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num4.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "4"
        Else
            Beep()
        End If
        UltraLabel1.Select()

    End Sub

    Private Sub num5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num5.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "5"
        Else
            Beep()
        End If
        UltraLabel1.Select()

    End Sub

    Private Sub num6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num6.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "6"
        Else
            Beep()
        End If
        UltraLabel1.Select()

    End Sub

    Private Sub num7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num7.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "7"
        Else
            Beep()
        End If
        UltraLabel1.Select()

    End Sub

    Private Sub num8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num8.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "8"
        Else
            Beep()
        End If
        UltraLabel1.Select()

    End Sub

    Private Sub num9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num9.Click
        If txtQty.Text.Length < 2 Then
            txtQty.Text += "9"
        Else
            Beep()
        End If
        UltraLabel1.Select()

    End Sub

    ''' <summary>
    ''' Removes the last keyed digit; an empty quantity is left as is.
    ''' </summary>
    Private Sub keyDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles keyDelete.Click
        If txtQty.Text.Length > 0 Then
            txtQty.Text = txtQty.Text.Substring(0, txtQty.Text.Length - 1)
        End If
    End Sub

    ''' <summary>
    ''' With an empty quantity nothing is sent and the keypad is only hidden. Otherwise the product
    ''' is looked up again in SiteProducts by the order code of _Product, so _Product must be set
    ''' before Enter. The keypad appends only digits, so CInt sees 0 to 99.
    ''' </summary>
    Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
        Dim resSetQuantity As libLockdown.SetQuantityResponse
        Dim pid As Long
        ' The same path serves the remove buttons, which put "0" into txtQty before calling this
        ' handler.
        If txtQty.Text.Length > 0 Then
            resSetQuantity = _PreorderList.AddPreorder(libLockdown.Globals.GlobalSettings.SiteProducts.Find(libLockdown.ProductList.FindEnum.ByOrderCode, _Product.OrderCode), _
                                                                    _Resident, _
                                                                    _SaleEntity, _
                                                                    CStr(_Product.OrderCode), _
                                                                    CInt(txtQty.Text), _
                                                                    pid, _
                                                                    False, _
                                                                    _ResidentPrices, _OrderSite, _
                                                                     _InventoryProducts)

            ' NotLimited clears the status error. Any other response type beeps and shows its
            ' message, but the grid and totals are still reloaded below.
            If resSetQuantity.Type = libLockdown.SetQuantityResponse.SetQuantityResponseType.NotLimited Then
                UcInmateStatus1.ClearError()
            Else
                Beep()
                UcInmateStatus1.DisplayError(resSetQuantity.ErrorMessage)
            End If
            ' pid is passed to AddPreorder and afterwards compared with each row's ProductID, so
            ' the affected row becomes active and selected after the reload.
            LoadPreOrderGrid()
            Try
                Dim row As UltraGridRow
                For Each row In UltraGrid1.Rows
                    If row.Cells("ProductID").Value = pid Then
                        UltraGrid1.ActiveRow = row
                        ' Clears earlier selections first so that exactly the matched row is
                        ' selected. Double-click and remove read Selected.Rows(0).
                        If UltraGrid1.Selected IsNot Nothing Then
                            If UltraGrid1.Selected.Rows.Count > 0 Then
                                UltraGrid1.Selected.Rows.Clear()
                            End If
                        End If
                        row.Selected = True
                    End If
                Next
            Catch ex As Exception

            End Try
            ' The quantity is cleared only after a non-empty entry. A cancelled or empty entry is
            ' handled by the keypad hide below or by cmdCancelItem.
            UpdateDisplay()
            txtQty.Text = ""
        End If
        panelKeypad.Visible = False
    End Sub

    ''' <summary>
    ''' When ordering is blocked for this resident, the user is told and the screen closes before
    ''' any product or order data loads. Any exception during loading is logged, shown as a generic
    ''' message and also closes the screen.
    ''' </summary>
    Public Sub Start()
        Dim tFinancialEntity As libLockdown.FinancialEntity
        If libLockdown.modMisc.IsOrderingBlocked(_Resident.ResidentIDString) Then
            MsgBox("Commissary ordering has been temporarily disabled.  Please try again later.")
            ResetForm()
            Dim tFormSwitch As New TFGlobals
            TFGlobals.MainKioskForm.DisplayStack.CloseScreen(Me, False)
            Exit Sub
        End If
        Try
            ' Select a "current" payment entity based on the site settings
            For Each tFinancialEntity In libLockdown.Globals.GlobalSettings.SiteFunds
                If tFinancialEntity.EntityID = libLockdown.Globals.GlobalSettings.UserOptions.DefaultSaleEntityID("") Then
                    _SaleEntity = tFinancialEntity
                End If
            Next

            ProductList1.DBFind(True, libLockdown.ProductList.DBFindEnum.All, 0)

            ' Sorts by group and then by short description before handing the list to the order
            ' buttons, which show the products in that order.
            ProductList1.ActivateFilter("", "GroupID ASC, ShortDescription ASC", DataViewRowState.CurrentRows)
            UcOrderButtons1.Products = ProductList1

            ResetForm()
            ' Must come before the price and inventory calls. It reloads _PreorderList and fills
            ' the status panel from _Resident.
            LoadResidentInfo()

            _ResidentPrices = _Resident.GetResidentPrices(_OrderSite)

            _InventoryProducts = _Inventory.GetInventoryProducts
        Catch ex As Exception
            modGeneral.EventLogEntry(Me.GetType(), "KioskOrder Start: " & ex.Message, libLockdown.EventLogType.Information)
            MessageBox.Show("There was an error with the order screen.")
            TFGlobals.MainKioskForm.DisplayStack.CloseScreen(Me, False)
        End Try
    End Sub

    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As libLockdown.FinancialEntity)
            _Resident = Value
        End Set
    End Property

    ''' <summary>
    ''' Discards any in-memory preorder changes and reloads only this resident's unposted preorders
    ''' from the database, then refreshes the grid, the status panel and the totals.
    ''' </summary>
    Private Function LoadResidentInfo()
        _PreorderList = New libLockdown.PreorderList
        _PreorderList.DBFind(True, libLockdown.PreorderList.DBFindEnum.EntityUnposted, _Resident.EntityID)

        LoadPreOrderGrid()
        UcInmateStatus1.DisplayLocation = True
        UcInmateStatus1.Inmate = _Resident

        UpdateDisplay()
    End Function

    ''' <summary>
    ''' An empty list hides the grid without rebinding it. Otherwise the grid binds to _PreorderList
    ''' and shows five columns, all other columns hidden. Widths are eighths of the grid width: for
    ''' a grid 800 wide, Code, Qty, Price and SubTotal get 100 each and Product gets 400, filling
    ''' the full width. Totals refresh in both branches.
    ''' </summary>
    Public Function LoadPreOrderGrid()
        Dim column As UltraGridColumn
        Try
            If _PreorderList.Count < 1 Then
                UltraGrid1.Visible = False
            Else
                UltraGrid1.Visible = True
                ' BeginUpdate and EndUpdate bracket the layout changes so the grid repaints once
                ' after the rebind.
                UltraGrid1.BeginUpdate()
                UltraGrid1.DataSource = _PreorderList

                For Each column In UltraGrid1.DisplayLayout.Bands(0).Columns
                    column.Header.Appearance.TextHAlign = HAlign.Center

                    Select Case column.Key.Trim.ToUpper
                        Case "PRODUCTORDERCODE"
                            column.Width = UltraGrid1.Width / 8
                            column.Header.VisiblePosition = 0
                            column.Header.Caption = "Code"
                            column.CellAppearance.TextHAlign = HAlign.Center

                        Case "QUANTITY"
                            column.Width = UltraGrid1.Width / 8
                            column.Header.VisiblePosition = 1
                            column.Header.Caption = "Qty"
                            column.CellAppearance.TextHAlign = HAlign.Center

                        Case "PRODUCTSHORTDESCRIPTION"
                            column.Width = UltraGrid1.Width / 8 * 4
                            column.Header.VisiblePosition = 2
                            column.Header.Caption = "Product"

                        Case "DISPLAYSALESUBTOTAL"
                            column.Width = UltraGrid1.Width / 8
                            column.Header.VisiblePosition = 4
                            column.Header.Caption = "SubTotal"
                            column.CellAppearance.TextHAlign = HAlign.Right
                            column.Format = "$ ######.00"

                        Case "DISPLAYSALEPRICE"
                            column.Width = UltraGrid1.Width / 8
                            column.Header.VisiblePosition = 3
                            column.Header.Caption = "Price"
                            column.CellAppearance.TextHAlign = HAlign.Right
                            column.Format = "$ ######.00"

                        Case Else
                            column.Hidden = True
                    End Select
                Next

                'Rebind the grid to the updated datasource
                UltraGrid1.DataBind()
                UltraGrid1.EndUpdate()
            End If
            UpdateDisplay()
        Catch ex As Exception
            modGeneral.EventLogEntry(Me.GetType(), "LoadPreOrderGrid: " & ex.Message, libLockdown.EventLogType.Information)
            MessageBox.Show("There was a problem displaying your order.")
            TFGlobals.MainKioskForm.DisplayStack.CloseScreen(Me, False)
        End Try

    End Function

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Only Yes closes the screen. No and Cancel keep the order screen open with its current
        ' state.
        If (MessageBox.Show("This will cancel any changes you have made to your order.  Are you sure?", "Confirm Cancel", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes) Then
            ResetForm()
            Dim tFormSwitch As New TFGlobals
            TFGlobals.MainKioskForm.DisplayStack.CloseScreen(Me, False)
        End If
    End Sub

    ''' <summary>
    ''' GetTotals fills the subtotal, taxes, total and unit count for the whole preorder list. The
    ''' remaining balance is the resident's spending limit for the default sale entity minus the
    ''' order total. For example, a limit of 5000 and a total of 1200 show MoneyFormat(3800); an
    ''' order above the limit gives a negative value.
    ''' </summary>
    Private Sub UpdateDisplay()
        Dim nSubtotal As Integer
        Dim nTotal As Integer
        Dim nTaxes As Integer
        Dim nSpendingLimit As Integer
        Dim nTotalUnits As Integer
        Try
            Dim tProductList As libLockdown.PreorderList = _PreorderList
            tProductList.GetTotals("", 0, nSubtotal, nTaxes, nTotal, nTotalUnits, True, False)
            lblSubtotal.Text = MoneyFormat(nSubtotal)
            lblTaxes.Text = MoneyFormat(nTaxes)
            lblTotal.Text = MoneyFormat(nTotal)
            If _Resident IsNot Nothing Then
                nSpendingLimit = _Resident.GetSpendingLimit(libLockdown.Globals.GlobalSettings.UserOptions.DefaultSaleEntityID("")) - nTotal
                lblRemainingBalance.Text = MoneyFormat(nSpendingLimit)
            End If
        Catch ex As Exception
            modGeneral.EventLogEntry(Me.GetType(), "UpdateDisplay: " & ex.Message, libLockdown.EventLogType.Information)
        End Try
    End Sub
    Private Sub ResetForm()
        UcInmateStatus1.ClearError()
    End Sub

    ''' <summary>
    ''' The grid is rebound to an empty list before DBUpdate, so it no longer shows _PreorderList
    ''' while the list is written. The Finally block closes the screen whether the save succeeded or
    ''' failed.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            UltraGrid1.DataSource = New libLockdown.PreorderList
            UltraGrid1.DataBind()
            _PreorderList.DBUpdate()

        Catch ex As Exception
            Call modGeneral.EventLogEntry(Me.GetType(), "Order Save: " & ex.Message, libLockdown.EventLogType.Information)
            MessageBox.Show("There was a problem saving your order.")
        Finally
            Dim tFormSwitch As New TFGlobals
            TFGlobals.MainKioskForm.DisplayStack.CloseScreen(Me, False)
        End Try

    End Sub

    ''' <summary>
    ''' Cancels the grid's own error handling for grid errors.
    ''' </summary>
    Private Sub UltraGrid1_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles UltraGrid1.Error
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Only records the product and switches from the product buttons to the keypad. Nothing
    ''' reaches the order until Enter is pressed.
    ''' </summary>
    Private Sub UcOrderButtons1_ProductClicked(ByVal Product As libLockdown.Product) Handles UcOrderButtons1.ProductClicked
        _Product = Product
        UcOrderButtons1.Visible = False
        panelKeypad.Visible = True
        panelKeypad.BringToFront()
    End Sub

    Private Sub cmbAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAddItem.Click
        UcOrderButtons1.Visible = True
        UcOrderButtons1.BringToFront()
    End Sub

    ''' <summary>
    ''' Sets the quantity of the current _Product to zero and sends it through the same Enter path
    ''' as a keyed quantity.
    ''' </summary>
    Private Sub cmdRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveItem.Click
        txtQty.Text = 0
        cmdEnter_Click(New Object, New EventArgs)
    End Sub

    ''' <summary>
    ''' Ignored while the pointer is over a header or scrollbar. Otherwise the first selected row's
    ''' order code is looked up in AllProducts, and the keypad opens only if a product is found.
    ''' cmdEnter then looks the code up again in SiteProducts.
    ''' </summary>
    Private Sub UltraGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid1.DoubleClick
        If GridDoubleClickFlag Then Return
        Dim tProduct As libLockdown.Product
        Try
            If UltraGrid1.Selected.Rows.Count > 0 Then
                tProduct = libLockdown.Globals.GlobalSettings.AllProducts.Find(libLockdown.ProductList.FindEnum.ByOrderCode, UltraGrid1.Selected.Rows(0).Cells("ProductOrderCode").Value)

                If tProduct IsNot Nothing Then
                    _Product = tProduct
                    panelKeypad.Visible = True
                    panelKeypad.BringToFront()
                End If
            End If
        Catch ex As Exception
            modGeneral.EventLogEntry(Me.GetType(), "Grid DoubleClick: " & ex.Message, libLockdown.EventLogType.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Header and scrollbar elements set the flag on enter and clear it on leave. Other elements
    ''' leave it unchanged.
    ''' </summary>
    Private Sub UltraGrid1_MouseEnterElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) Handles UltraGrid1.MouseEnterElement
        If TypeOf e.Element Is HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = True
        End If
    End Sub

    Private Sub UltraGrid1_MouseLeaveElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) Handles UltraGrid1.MouseLeaveElement
        If TypeOf e.Element Is HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = False
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without a selected row. Otherwise it takes the product of the first selected
    ''' row and sends a zero quantity for it through cmdEnter.
    ''' </summary>
    Private Sub cmdRemoveGridItem_Click(sender As Object, e As EventArgs) Handles cmdRemoveGridItem.Click
        If UltraGrid1.Selected.Rows.Count > 0 Then
            Dim tProduct = libLockdown.Globals.GlobalSettings.AllProducts.Find(libLockdown.ProductList.FindEnum.ByOrderCode, UltraGrid1.Selected.Rows(0).Cells("ProductOrderCode").Value)
            If tProduct IsNot Nothing Then
                _Product = tProduct
            End If
            txtQty.Text = 0
            cmdEnter_Click(New Object, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Discards the keyed quantity and hides the keypad without touching the order. _Product keeps
    ''' its value until another product is picked.
    ''' </summary>
    Private Sub cmdCancelItem_Click(sender As Object, e As EventArgs) Handles cmdCancelItem.Click
        txtQty.Text = ""
        panelKeypad.Visible = False
    End Sub
End Class
