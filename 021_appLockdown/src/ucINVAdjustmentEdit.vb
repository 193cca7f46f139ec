Imports libLockdown
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

Public Class ucINVAdjustmentEdit

    Dim _AutoUpdateInProgress As Boolean = False
    Dim _ProductAccounts As New AccountList
    Dim _OnsitePrices As New ProductPriceList
    Dim _VendorProducts As New VendorProductList
    Dim _Vendors As New FinancialEntityList
    Private _ShowBulkItems As Boolean = False
    Private _KitProducts As New KitProductsList
    Private _InventoryProducts As New InventoryProductList
    Private _Columns As String() = {"OrderCode", "ShortDescription"}
    Private _Searcher As GridSearcher

    Public Sub New()
        InitializeComponent()
        _Searcher = New GridSearcher(gridDetails, _Columns)
    End Sub

    Private ReadOnly Property _Inventory As FinancialEntity
        Get
            Return CType(CmbInventoryLocations.SelectedItem.DataValue, FinancialEntity)
        End Get
    End Property

    Public Sub Start()
        nmReference.Value = GlobalSettings.UserOptions.InvAdjustNumberLast() + 1

        ' load inventory location comboboxes 
        Call LoadInventoryLocationCombo(cmbInventoryLocations, lblInventoryLocation)

        DisplayAdjustmentReasonCodes()
        DisplayReasons()
        _KitProducts.DBFind(KitProductsList.DBFindEnum.All, Nothing)
        txtSearch.Focus()
    End Sub

    Private Sub DisplayReasons()
        Dim Reason As ValueListItem

        'alter reasons here, causes issues with current datavalues
        cmbReason.Clear()
        Reason = New ValueListItem
        Reason.DisplayText = "Incoming Inventory"
        Reason.DataValue = Transaction.InventoryAdjustType.iatIncBeg
        cmbReason.Items.Add(Reason)
        If Reason.DataValue = GlobalSettings.UserOptions.InvAdjustDefaultType Then
            cmbReason.SelectedIndex = 0
        End If

        Reason = New ValueListItem
        Reason.DisplayText = "Inventory Count"
        Reason.DataValue = Transaction.InventoryAdjustType.InventoryCount
        cmbReason.Items.Add(Reason)
        If Reason.DataValue = GlobalSettings.UserOptions.InvAdjustDefaultType Then
            cmbReason.SelectedIndex = 1
        End If

        Reason = New ValueListItem
        Reason.DisplayText = "Vendor Returns"
        Reason.DataValue = Transaction.InventoryAdjustType.iatShrinkage
        cmbReason.Items.Add(Reason)
        If Reason.DataValue = GlobalSettings.UserOptions.InvAdjustDefaultType Then
            cmbReason.SelectedIndex = 2
        End If
    End Sub

    Private Sub DisplayAdjustmentReasonCodes()
        Dim Reason As ValueListItem
        Dim GridIndex As Long = 0

        '       Element(AdjustmentReasonCode)
        '           <xs:annotation> <xs:documentation>0 = Undefined, 1 = Cycle Count, 2 = Damage, 3 = Date Code, 4 = Theft, 5 = Returned to Vendor, 6 = Receipt to Stock</xs:documentation> </xs:annotation>

        cmbAdjustmentReasonCode.Items.Clear()

        Reason = New ValueListItem
        Reason.DisplayText = " "
        Reason.DataValue = Transaction.InventoryAdjustReasonCodeEnum.UNKNOWN
        cmbAdjustmentReasonCode.Items.Add(Reason)

        Reason = New ValueListItem
        Reason.DisplayText = "Cycle Count"
        Reason.DataValue = Transaction.InventoryAdjustReasonCodeEnum.CycleCount
        cmbAdjustmentReasonCode.Items.Add(Reason)

        Reason = New ValueListItem
        Reason.DisplayText = "Damage"
        Reason.DataValue = Transaction.InventoryAdjustReasonCodeEnum.Damage
        cmbAdjustmentReasonCode.Items.Add(Reason)

        Reason = New ValueListItem
        Reason.DisplayText = "Date Code"
        Reason.DataValue = Transaction.InventoryAdjustReasonCodeEnum.DateCode
        cmbAdjustmentReasonCode.Items.Add(Reason)

        Reason = New ValueListItem
        Reason.DisplayText = "Theft"
        Reason.DataValue = Transaction.InventoryAdjustReasonCodeEnum.Theft
        cmbAdjustmentReasonCode.Items.Add(Reason)

        Reason = New ValueListItem
        Reason.DisplayText = "Returned to Vendor"
        Reason.DataValue = Transaction.InventoryAdjustReasonCodeEnum.ReturnedToVendor
        cmbAdjustmentReasonCode.Items.Add(Reason)

        Reason = New ValueListItem
        Reason.DisplayText = "Receipt to Stock"
        Reason.DataValue = Transaction.InventoryAdjustReasonCodeEnum.ReceiptToStock
        cmbAdjustmentReasonCode.Items.Add(Reason)

        ' set to default value
        cmbAdjustmentReasonCode.SelectedIndex = 0

    End Sub

    Private Sub DisplayProducts()

        _AutoUpdateInProgress = True
        gridDetails.BeginUpdate()

        gridDetails.DataSource = New ProductList
        gridDetails.DataBind()

        gridDetails.EndUpdate()

        Products = New ProductList

        Products.DBFind(True, ProductList.DBFindEnum.dbfAllActiveNotManagerItem, 0)
        If _ShowBulkItems Then
            Products.DBFind(False, ProductList.DBFindEnum.dbfAllActiveBulk, 0)
        End If
        _ProductAccounts.DBFindInventoryAccounts(True, 0, 0)
        gridDetails.BeginUpdate()
        gridDetails.DataSource = Products
        gridDetails.UpdateData()
        gridDetails.EndUpdate()
        _AutoUpdateInProgress = False
    End Sub

    Private Sub gridDetails_InitializeRow(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridDetails.InitializeRow
        Dim Prd As Product
        Dim Vend As FinancialEntity
        Dim VndPrd As VendorProduct
        Dim Onsite As ProductPrice
        Dim ivp As InventoryProduct

        Prd = Products.Find(ProductList.FindEnum.ByProductID, e.Row.Cells("ProductID").Value)
        ivp = _InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, e.Row.Cells("ProductID").Value)

        If Prd IsNot Nothing And ivp IsNot Nothing Then
            e.Row.Cells("QtyAvailable").Value = Prd.GetQtyAvailable(_ProductAccounts, _Inventory, Now, True)
            e.Row.Cells("StockLocation").Value = ivp.StockLocation

            If _AutoUpdateInProgress Then
                e.Row.Cells("PieceCost").Value = MoneyFormat(CLng(Prd.GetAverageCost(_ProductAccounts, _Inventory, Now, True)))
            End If
            If ivp.IsOnsiteItem And GlobalSettings.InventoryLocations.Count = 1 Then
                If _OnsitePrices IsNot Nothing Then
                    Onsite = _OnsitePrices.Find(ProductPriceList.FindEnum.ByProductID, Prd.ProductID)
                    If Onsite IsNot Nothing Then
                        If Onsite.IsActive = False Then
                            e.Row.Hidden = True
                        End If
                    End If
                End If
            End If

            If IsNumeric(e.Row.Cells("CaseQty").Value) = False Then
                If ivp.Vendor1ID > 0 Then
                    Vend = _Vendors.Find(ivp.Vendor1ID)
                    If Vend IsNot Nothing Then
                        VndPrd = _VendorProducts.Find(VendorProductList.FindByTwoEnum.ByVendorIDProductID, ivp.Vendor1ID, Prd.ProductID, True)
                        If VndPrd Is Nothing Then
                            e.Row.Cells("CaseQty").Value = 0
                        Else
                            e.Row.Cells("CaseQty").Value = VndPrd.SalePiecesPerUnit
                        End If
                    Else
                        e.Row.Cells("CaseQty").Value = 0
                    End If
                Else
                    e.Row.Cells("CaseQty").Value = 0
                End If
            End If
        End If
    End Sub

    Private Sub gridDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridDetails.KeyDown
        Select Case e.KeyValue
            Case 38 ' up arrow
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell, False, False)
                e.Handled = True
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            Case 40 ' down arrow
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell, False, False)
                e.Handled = True
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case 13, 39       'Right Arrow and Enter
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab, False, False)
                e.Handled = True
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case 37       'Left arrow
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab, False, False)
                e.Handled = True
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case 33       'Page Up
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PageUpCell, False, False)
                e.Handled = True
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case 34       'Page Down
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PageDownCell, False, False)
                e.Handled = True
                gridDetails.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

            Case 35       'End
            Case 36       'Home
        End Select
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub gridDetails_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridDetails.AfterCellUpdate
        Dim QtyChange As Boolean = False
        Dim OnHandChange As Boolean = False
        If e.Cell.Column.Key = "QtyAdjust" Or e.Cell.Column.Key = "NewOnHand" Or e.Cell.Column.Key = "PieceCost" Or e.Cell.Column.Key = "Total Cost" Or _
                    e.Cell.Column.Key = "CaseQty" Or e.Cell.Column.Key = "CaseAdjustQty" Or e.Cell.Column.Key = "PieceAdjustQty" Then
            If IsNumeric(e.Cell.Text) = False Then
                If e.Cell.Text IsNot Nothing Then
                    If IsNumeric(e.Cell.OriginalValue) Then e.Cell.Value = e.Cell.OriginalValue Else e.Cell.Value = 0
                    Beep()
                End If
            End If
        End If
        If _AutoUpdateInProgress = False Then
            _AutoUpdateInProgress = True
            Try
                Select Case e.Cell.Column.Key

                    Case "QtyAdjust"
                        QtyChange = True

                    Case "NewOnHand"
                        OnHandChange = True

                    Case "Total Cost"
                        If IsNumeric(e.Cell.Row.Cells("Total Cost").Value) And IsNumeric(e.Cell.Row.Cells("QtyAdjust").Value) Then
                            If (CLng(e.Cell.Row.Cells("QtyAdjust").Value) <> 0) Then
                                e.Cell.Row.Cells("PieceCost").Value = MoneyFormat(CLng(Math.Abs(CDbl(e.Cell.Row.Cells("Total Cost").Value) * 100 / CLng(e.Cell.Row.Cells("QtyAdjust").Value))))
                            End If
                        End If

                    Case "PieceCost"
                        If IsNumeric(e.Cell.Row.Cells("PieceCost").Value) Then
                            If CDbl(e.Cell.Row.Cells("PieceCost").Value) < 0 Then
                                e.Cell.Row.Cells("PieceCost").Value = 0
                                Beep()
                            End If
                        End If

                        If IsNumeric(e.Cell.Row.Cells("PieceCost").Value) And IsNumeric(e.Cell.Row.Cells("QtyAdjust").Value) Then
                            e.Cell.Row.Cells("Total Cost").Value = MoneyFormat(CLng(CDbl(e.Cell.Row.Cells("PieceCost").Value) * 100 * CLng((e.Cell.Row.Cells("QtyAdjust").Value))))
                        End If

                    Case "CaseQty", "CaseAdjustQty", "PieceAdjustQty"
                        Dim ReasonType As Transaction.InventoryAdjustType
                        Dim PcCount As Long
                        Dim CsCount As Long

                        If cmbReason.SelectedIndex >= 0 Then
                            ReasonType = CType(cmbReason.SelectedItem.DataValue, Transaction.InventoryAdjustType)
                        Else
                            ReasonType = Transaction.InventoryAdjustType.iatIncBeg
                        End If

                        PcCount = 0
                        If IsNumeric(e.Cell.Row.Cells("PieceAdjustQty").Value) Then
                            PcCount = CLng(e.Cell.Row.Cells("PieceAdjustQty").Value)
                        End If
                        CsCount = 0
                        If IsNumeric(e.Cell.Row.Cells("CaseAdjustQty").Value) And IsNumeric(e.Cell.Row.Cells("CaseQty").Value) Then
                            CsCount = CLng(e.Cell.Row.Cells("CaseQty").Value) * CLng(e.Cell.Row.Cells("CaseAdjustQty").Value)
                        End If

                        If ReasonType <> Transaction.InventoryAdjustType.InventoryCount Then
                            e.Cell.Row.Cells("QtyAdjust").Value = CsCount + PcCount
                            QtyChange = True
                        Else
                            e.Cell.Row.Cells("NewOnHand").Value = CsCount + PcCount
                            OnHandChange = True
                        End If

                End Select

                If QtyChange Then
                    e.Cell.Row.Cells("NewOnHand").Value = CLng(e.Cell.Row.Cells("QtyAvailable").Value) + CLng(e.Cell.Row.Cells("QtyAdjust").Value)

                    If IsNumeric(e.Cell.Row.Cells("PieceCost").Value) And IsNumeric(e.Cell.Row.Cells("QtyAdjust").Value) Then
                        e.Cell.Row.Cells("Total Cost").Value = MoneyFormat(CLng(CDbl(e.Cell.Row.Cells("PieceCost").Value) * 100 * CLng(e.Cell.Row.Cells("QtyAdjust").Value)))
                    End If
                End If
                If OnHandChange Then
                    e.Cell.Row.Cells("QtyAdjust").Value = CLng(e.Cell.Row.Cells("NewOnHand").Value) - CLng(e.Cell.Row.Cells("QtyAvailable").Value)
                    If IsNumeric(e.Cell.Row.Cells("PieceCost").Value) And IsNumeric(e.Cell.Row.Cells("QtyAdjust").Value) Then
                        e.Cell.Row.Cells("Total Cost").Value = MoneyFormat(CLng(CDbl(e.Cell.Row.Cells("PieceCost").Value) * 100 * CLng(e.Cell.Row.Cells("QtyAdjust").Value)))
                    End If
                End If

            Catch ex As Exception
                Beep()
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
            _AutoUpdateInProgress = False
            If gridDetails.ActiveCell IsNot Nothing Then gridDetails.ActiveCell.Row.Refresh(RefreshRow.RefreshDisplay)
        End If

    End Sub

    Private Sub gridDetails_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles gridDetails.BeforeCellUpdate
        Select Case e.Cell.Column.Key

            Case "QtyAdjust", "NewOnHand", "PieceCost", "Total Cost", _
                "CaseQty", "CaseAdjustQty", "PieceAdjustQty"
                If Not IsNumeric(e.NewValue) Then
                    e.Cell.CancelUpdate()
                    e.Cancel = True
                    Beep()
                End If
        End Select
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Details As New InventoryDetailList
        Dim Detail As InventoryDetail
        Dim DoAdjust As Boolean = False
        Dim Prd As Product
        Dim Kit As KitProducts
        Dim Bulk As Product
        Dim Row As UltraGridRow
        Dim AdjQty As Double
        Dim AdjCost As Long
        Dim Reason As Transaction.InventoryAdjustType
        Dim AdjReasonCode As Transaction.InventoryAdjustReasonCodeEnum
        Dim ID As Integer

        If cmbReason.SelectedIndex >= 0 Then
            Reason = CType(cmbReason.SelectedItem.DataValue, Transaction.InventoryAdjustType)
        Else
            Reason = Transaction.InventoryAdjustType.InventoryCount
        End If

        If cmbAdjustmentReasonCode.SelectedIndex <= 0 AndAlso cmbAdjustmentReasonCode.Visible Then
            MsgBox("You need to select an adjustment type.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' load in Details
        Try
        For Each Row In gridDetails.Rows
            If IsNumeric(Row.Cells("QtyAdjust").Value) Then
                Kit = Nothing
                Bulk = Nothing
                Prd = Products.Find(ProductList.FindEnum.ByProductID, Row.Cells("ProductID").Value)
                AdjQty = CLng(Row.Cells("QtyAdjust").Value)
                If Prd.IsKit Then
                    Kit = _KitProducts.Find(KitProductsList.FindEnum.ByKitProductID, Prd.ProductID)
                    If Kit IsNot Nothing Then
                        Bulk = Products.Find(ProductList.FindEnum.ByProductID, Kit.PartProductID)
                        If Bulk IsNot Nothing Then
                            AdjQty = AdjQty * Kit.Qty
                        Else
                            Throw New Exception("Error loading subitem for bulk item " & Prd.OrderCode & " " & Prd.ShortDescription)
                        End If
                    Else
                        Throw New Exception("Error loading Kit Product for bulk item " & Prd.OrderCode & " " & Prd.ShortDescription)
                    End If
                End If

                If Reason = Transaction.InventoryAdjustType.iatIncBeg And IsNumeric(Row.Cells("Total Cost").Value) Then
                    AdjCost = CDbl(Row.Cells("Total Cost").Value) * 100
                Else
                    If Prd.IsKit = True Then
                        AdjCost = Bulk.GetAverageCost(_ProductAccounts, _Inventory, Now, True) * AdjQty
                    Else
                        AdjCost = Prd.GetAverageCost(_ProductAccounts, _Inventory, Now, True) * AdjQty
                    End If
                End If

                If AdjQty = 0 Then GoTo NextIteration
                Detail = Details.NewInventoryDetail
                Detail.DateReceived = Now
                Detail.DateOrdered = Now
                If Prd.IsKit Then
                    Detail.ProductID = Bulk.ProductID
                    Detail.ProductOrderCode = Bulk.OrderCode
                Else
                    Detail.ProductID = Prd.ProductID
                    Detail.ProductOrderCode = Prd.OrderCode
                End If
                Detail.SalePiecesPerUnit = 1
                If Reason = Transaction.InventoryAdjustType.iatShrinkage Then
                    If AdjQty > 0 Then AdjQty = -AdjQty
                    If AdjCost > 0 Then AdjCost = -AdjCost
                End If
                Detail.UnitsReceived = AdjQty
                Detail.UnitRcvTotalAmount = AdjCost
            End If
NextIteration:
        Next
        Catch exLoad As Exception
            MsgBox(exLoad.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        Try
            ' write out Details
            If Details.Count > 0 Then
                ID = Details.InventoryAdjustment(Reason, GlobalSettings.Database, Nothing, _Inventory, nmReference.Value, _
                                                 txtComment.Text, Now, Now, "", 0, 0, CType(cmbAdjustmentReasonCode.SelectedItem.DataValue, Transaction.InventoryAdjustReasonCodeEnum))
            Else
                MsgBox("There are no changes to save.")
            End If
            Try
                If ID > 0 Then
                    CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
                    RaiseEvent AdjustmentSaved()
                End If
            Catch eNotify As Exception
                MsgBox(eNotify.Message, MsgBoxStyle.Exclamation)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub gridDetails_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridDetails.BeforeEnterEditMode
        Dim rect As System.Drawing.Rectangle
        Dim uiex As UIElement
        Dim cell As UltraGridCell
        Dim cellelement As CellUIElement
        Dim x As Integer
        Dim y As Integer
        Dim w As Integer
        Dim h As Integer

        cell = gridDetails.ActiveCell
        If cell Is Nothing Then
            Exit Sub
        End If

        cellelement = cell.GetUIElement(gridDetails.ActiveRowScrollRegion, gridDetails.ActiveColScrollRegion)

        If cellelement Is Nothing Then
            Exit Sub
        End If

        uiex = cellelement
        rect = uiex.RectInsideBorders

        x = rect.Location.X + gridDetails.Location.X
        y = rect.Location.Y + gridDetails.Location.Y
        w = rect.Width - 2
        h = rect.Height

        If cell.Column.Key = "PieceCost" Then
            nmAmount.SetBounds(x, y, w, h)
            nmAmount.Value = CLng(CDbl(cell.Value) * 100)
            nmAmount.Visible = True
            nmAmount.Focus()
            nmAmount.BringToFront()
            nmAmount.SelectAll()
            e.Cancel = True
        End If
    End Sub

    Private Sub gridDetails_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridDetails.AfterEnterEditMode
        If gridDetails.ActiveCell Is Nothing Then
            Exit Sub
        End If
        If gridDetails.ActiveCell.Text.Length > 0 Then
            gridDetails.ActiveCell.SelStart = 0
            gridDetails.ActiveCell.SelLength = gridDetails.ActiveCell.Text.Length
        End If
    End Sub
    Private Sub gridDetails_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridDetails.BeforeCellDeactivate
        nmAmount.Visible = False
    End Sub

    Private Sub nmAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nmAmount.KeyDown
        Dim blnCtrl As Boolean
        Dim blnShift As Boolean

        If gridDetails.ActiveCell Is Nothing Then
            Exit Sub
        End If

        blnCtrl = e.Control
        blnShift = e.Shift

        Select Case e.KeyValue
            Case 27
                gridDetails.PerformAction(UltraGridAction.ExitEditMode, blnShift, blnCtrl)
                nmAmount.Visible = False
            Case 113
                gridDetails.PerformAction(UltraGridAction.EnterEditMode, blnShift, blnCtrl)
            Case 13, 9
                gridDetails.PerformAction(UltraGridAction.NextCellByTab, blnShift, blnCtrl)
                e.Handled = True
            Case 38 ' up arrow
                gridDetails.PerformAction(UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(UltraGridAction.AboveCell, False, False)
                e.Handled = True
                gridDetails.PerformAction(UltraGridAction.EnterEditMode, False, False)
            Case 40 ' down arrow
                gridDetails.PerformAction(UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(UltraGridAction.BelowCell, False, False)
                e.Handled = True
                gridDetails.PerformAction(UltraGridAction.EnterEditMode, False, False)
            Case 39 ' right arrow
                gridDetails.PerformAction(UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(UltraGridAction.NextCellByTab, False, False)
                e.Handled = True
                gridDetails.PerformAction(UltraGridAction.EnterEditMode, False, False)
            Case 37 ' left arrow
                gridDetails.PerformAction(UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(UltraGridAction.PrevCellByTab, False, False)
                e.Handled = True
                gridDetails.PerformAction(UltraGridAction.EnterEditMode, False, False)
            Case 33 ' page up
                gridDetails.PerformAction(UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(UltraGridAction.PageUpCell, False, False)
                e.Handled = True
                gridDetails.PerformAction(UltraGridAction.EnterEditMode, False, False)
            Case 34 ' page down
                gridDetails.PerformAction(UltraGridAction.ExitEditMode, False, False)
                gridDetails.PerformAction(UltraGridAction.PageDownCell, False, False)
                e.Handled = True
                gridDetails.PerformAction(UltraGridAction.EnterEditMode, False, False)
        End Select
    End Sub

    Private Sub nmAmount_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAmount.ValueChanged
        If gridDetails.ActiveCell Is Nothing Then
            Exit Sub
        End If

        gridDetails.ActiveCell.Value = MoneyFormat(nmAmount.Value)
    End Sub

    Private Sub nmAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAmount.Leave
        If gridDetails.ActiveCell IsNot Nothing Then
            gridDetails.ActiveCell.Value = MoneyFormat(nmAmount.Value)
        End If
        gridDetails.Focus()
    End Sub

    Private Sub HideEditControls()
        nmAmount.Visible = False
    End Sub

    Private Sub gridDetails_AfterColPosChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterColPosChangedEventArgs) Handles gridDetails.AfterColPosChanged
        HideEditControls()
    End Sub

    Private Sub gridDetails_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles gridDetails.AfterColRegionScroll
        HideEditControls()
    End Sub

    Private Sub gridDetails_AfterColRegionSize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles gridDetails.AfterColRegionSize
        HideEditControls()
    End Sub

    Private Sub gridDetails_AfterRowRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowScrollRegionEventArgs) Handles gridDetails.AfterRowRegionScroll
        HideEditControls()
    End Sub


    Private Sub gridDetails_AfterRowRegionSize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowScrollRegionEventArgs) Handles gridDetails.AfterRowRegionSize
        HideEditControls()
    End Sub

    Private Sub gridDetails_AfterRowResize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles gridDetails.AfterRowResize
        HideEditControls()
    End Sub

    Private Sub gridDetails_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles gridDetails.BeforeExitEditMode
        If gridDetails.ActiveCell Is Nothing Then
            Exit Sub
        End If
        If gridDetails.ActiveCell.Column.Key = "PieceCost" Then
            gridDetails.ActiveCell.Value = MoneyFormat(nmAmount.Value)
        End If
    End Sub

    Public Event AdjustmentSaved()

    Private Sub cmbReason_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReason.SelectionChanged
        Dim ReasonType As Transaction.InventoryAdjustType
        cmbAdjustmentReasonCode.SelectedIndex = 0
        cmbAdjustmentReasonCode.Visible = False
        lblAdjustmentReasonCode.Visible = False

        If cmbReason.SelectedIndex >= 0 Then
            ReasonType = CType(cmbReason.SelectedItem.DataValue, Transaction.InventoryAdjustType)

            If ReasonType = Transaction.InventoryAdjustType.InventoryCount Then
                gridDetails.DisplayLayout.Bands(0).Columns("StockLocation").Hidden = False
                gridDetails.DisplayLayout.Bands(0).Columns("Total Cost").Hidden = True
                gridDetails.DisplayLayout.Bands(0).Columns("PieceCost").Hidden = True
                gridDetails.DisplayLayout.Bands(0).Columns("CaseAdjustQty").Header.Caption = "Case" & vbCrLf & "Count"
                gridDetails.DisplayLayout.Bands(0).Columns("PieceAdjustQty").Header.Caption = "Piece" & vbCrLf & "Count"
                ' show adjustment reason codes if enabled in usersettings
                If GlobalSettings.UserOptions.EnableINVAdjustmentReasonCodes Then
                    cmbAdjustmentReasonCode.Visible = True
                    lblAdjustmentReasonCode.Visible = True
                End If
            Else
                gridDetails.DisplayLayout.Bands(0).Columns("StockLocation").Hidden = True
                gridDetails.DisplayLayout.Bands(0).Columns("Total Cost").Hidden = False
                gridDetails.DisplayLayout.Bands(0).Columns("PieceCost").Hidden = False
                gridDetails.DisplayLayout.Bands(0).Columns("CaseAdjustQty").Header.Caption = "Case Adj" & vbCrLf & "Qty"
                gridDetails.DisplayLayout.Bands(0).Columns("PieceAdjustQty").Header.Caption = "Piece Adj" & vbCrLf & "Qty"
            End If
        End If

        Call HideEditControls()
    End Sub

    Private Sub timLoadGrid_Tick(sender As System.Object, e As System.EventArgs) Handles timLoadGrid.Tick
        Dim DialogWin As frmWait
        Dim OnsiteCust As FinancialEntity
        Dim OnsitePriceList As PriceList

        timLoadGrid.Enabled = False
        DialogWin = New frmWait()

        DialogWin.Message = "Loading Product Information"
        DialogWin.Show()
        DialogWin.Refresh()

        Try
            Cursor.Current = Cursors.WaitCursor

            Try
                _OnsitePrices.Clear()
                OnsiteCust = GlobalSettings.OnsiteCustomer
                If OnsiteCust IsNot Nothing Then
                    OnsitePriceList = OnsiteCust.GetPricelist()
                    If OnsitePriceList IsNot Nothing Then
                        _OnsitePrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, OnsitePriceList.PriceListID)
                    End If
                End If
            Catch ex As Exception
                ' probably table doesn't exist
            End Try

            _VendorProducts.DBFind(VendorProductList.DBFindEnum.All, 0)
            _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)

            _InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.InventoryID)
            Call DisplayProducts()

            Cursor.Current = Cursors.Default
        Finally
            DialogWin.Close()
        End Try
    End Sub

    Private Sub lblShowBulk_Click(sender As System.Object, e As System.EventArgs) Handles lblShowBulk.Click
        If MessageBox.Show("This will reload the items.  Any data already entered will be lost.  Continue?", "Confirm Reload", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            _ShowBulkItems = Not _ShowBulkItems
            If _ShowBulkItems Then
                lblShowBulk.Text = "Hide Bulk Items"
            Else
                lblShowBulk.Text = "Show Bulk Items"
            End If
            timLoadGrid.Enabled = True
        End If
    End Sub

    Private Sub cmbInventoryLocations_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles cmbInventoryLocations.SelectionChanged
        _ProductAccounts.DBFindInventoryAccounts(True, 0, CInt(_Inventory.EntityID))
        timLoadGrid.Enabled = True
    End Sub

    Private Sub lblImport_Click(sender As System.Object, e As System.EventArgs) Handles lblImport.Click

        Dim Path As String

        Path = OpenFileDialogPath("Select a File to Import", "")

        Dim io As New InventoryAdjustIO

        io.DoAdjustment = False
        io.Inventory = _Inventory

        If Path <> "" Then
            io.FileName = Path
            Try
                Cursor.Current = Cursors.WaitCursor
                io.Import()
                LoadGrid(io.RcptDetails)
            Catch ex As Exception
                MessageBox.Show("There was a problem importing the file: " & ex.Message)
            Finally
                Cursor.Current = Cursors.Arrow
            End Try
        End If
    End Sub

    Private Sub LoadGrid(ByVal Details As InventoryDetailList)
        Dim Row As UltraGridRow
        Dim Detail As InventoryDetail

        For Each Row In gridDetails.Rows
            Detail = Details.Find(InventoryDetailList.FindEnum.ByOrderCode, Row.Cells("OrderCode").Value)
            If Detail Is Nothing = False Then
                Row.Cells("QtyAdjust").Value = Detail.UnitsReceived
                If cmbReason.SelectedItem.DataValue = Transaction.InventoryAdjustType.iatIncBeg Then
                    Row.Cells("Total Cost").Value = FormatNumber(Detail.UnitRcvTotalAmount / 100, 2, TriState.True)
                End If
            End If
        Next
    End Sub

    Private Sub txtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearch.TextChanged
        _Searcher.Search(txtSearch.Text)
    End Sub

    Private Sub txtSearch_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            _Searcher.Search(txtSearch.Text)
        End If
    End Sub

End Class
