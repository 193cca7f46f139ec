' Shows one purchase order's detail lines in a grid so received quantities and costs can be
' entered, then posts them as a purchase order receipt. The PurchaseOrderID setter loads the
' order, its vendor and the vendor's price list, and Start binds the order lines to the grid,
' optionally fills them from an import file, and shows the ordered total. Grid cell events check
' each edit and keep UnitCost, SubTotal and UnitsReceived consistent, while _AutoUpdateInProgress
' holds back recalculation and price warnings during bulk loads. Money cells hold display values,
' but the detail objects and vendor prices hold amounts scaled by 100, so values are multiplied or
' divided by 100 as they move between them.
Imports System.IO
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports libLockdown

Public Class ucPurchaseOrderRcv

    ''' <summary>
    ''' Price list for the current vendor, loaded by the PurchaseOrderID setter. It supplies
    ''' auto-filled unit costs, the price mismatch check and the ordered total.
    ''' </summary>
    Private _VendorProducts As New libLockdown.VendorProductList

    ''' <summary>
    ''' Inventory location for the receipt. It returns whatever the caller put in
    ''' PresetInventoryLocation.
    ''' </summary>
    Private ReadOnly Property _Inventory As FinancialEntity
        Get
            Return PresetInventoryLocation
        End Get
    End Property
    Private _PurchaseOrderID As Integer
    Private _PurchaseOrders As New libLockdown.TransactionList
    Private _PurchaseOrder As libLockdown.Transaction

    Private _Vendors As New libLockdown.FinancialEntityList
    Private _Vendor As libLockdown.FinancialEntity
    Private _VendorEntityID As Integer
    ''' <summary>
    ''' Import reader for ImportFile. Its POLineItemRead and ImportComplete events are handled below
    ''' while Start calls Import.
    ''' </summary>
    Private WithEvents _POImport As TFPurchaseOrderIO

    ''' <summary>
    ''' True while rows are filled in bulk, by binding or by import. Cell handlers then skip
    ''' subtotal recalculation, write-back of SubTotal to the detail and the price mismatch message.
    ''' </summary>
    Private _AutoUpdateInProgress As Boolean = False
    Public ImportFile As FileInfo
    Public PresetInventoryLocation As FinancialEntity
    ''' <summary>
    ''' PurchaseOrderID must already name an existing order, because DisplayPurchaseOrder reads
    ''' _PurchaseOrder straight away. The flag is raised before Import and cleared by the
    ''' ImportComplete handler, or here if the import throws before the exception is passed on.
    ''' UpdateDisplay runs last so the total covers the bound rows.
    ''' </summary>
    Public Sub Start()
        gridPO.Focus()
        dtDateReceived.Value = Now()
        DisplayPurchaseOrder()

        If ImportFile IsNot Nothing Then
            _POImport = New TFPurchaseOrderIO
            _POImport.Type = TFPurchaseOrderIO.ExportType.FromMainWarehouse
            _POImport.FileName = ImportFile.FullName
            _POImport.Format = TFPurchaseOrderIO.PurchaseOrderFormatEnum.TFFormat
            _POImport.Inventory = _Inventory
            _POImport.POReceiptDirectImport = False
            Try
                _AutoUpdateInProgress = True
                _POImport.Import()
            Catch ex As Exception
                _AutoUpdateInProgress = False
                Throw
            End Try
        End If
        UpdateDisplay()
    End Sub
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Setting the ID reloads the order, its vendor and the vendor's price list, and fills the
    ''' header controls. An ID that matches no transaction clears the header and shows "?????" in
    ''' place of the vendor name.
    ''' </summary>
    Public Property PurchaseOrderID As Integer
        Get
            Return _PurchaseOrderID
        End Get
        Set(ByVal Value As Integer)
            _PurchaseOrderID = Value
            _PurchaseOrders = New libLockdown.TransactionList
            _PurchaseOrders.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransactionByID, _PurchaseOrderID)
            If _PurchaseOrders.Count > 0 Then
                _PurchaseOrder = _PurchaseOrders(0)
                _VendorEntityID = _PurchaseOrder.PrimaryEntityID
                _VendorProducts.DBFind(libLockdown.VendorProductList.DBFindEnum.ByEntityIDAll, _VendorEntityID)
                txtComment.Text = _PurchaseOrder.CommentOrig
                nmPONumber.Value = _PurchaseOrder.Reference
                nmInvoiceID.Value = _PurchaseOrder.InvoiceID
                ' The vendor is looked up from the order's PrimaryEntityID, and the first match is
                ' used for the label.
                _Vendors.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _PurchaseOrder.PrimaryEntityID)
                _Vendor = _Vendors.Item(0)
                lblVendorName.Text = "PO #" & _PurchaseOrder.Reference & " - " & _Vendor.DisplayName
            Else
                _PurchaseOrder = Nothing
                _VendorEntityID = 0
                txtComment.Text = ""
                nmPONumber.Value = 0
                lblVendorName.Text = "?????"
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reloads PODetails by the order's TransactionID, or empties it when no order ID is set.
    ''' </summary>
    Private Sub LoadPODetails()
        If _PurchaseOrderID > 0 Then
            PODetails.DBFind(True, libLockdown.InventoryDetailList.DBFindEnum.ByTransactionID, _PurchaseOrder.TransactionID)
        Else
            PODetails.Clear()
        End If
    End Sub
    ''' <summary>
    ''' A cleared order shows the closed markers and takes the receipt date from DateCleared. The
    ''' grid is only bound when a vendor was found.
    ''' </summary>
    Private Sub DisplayPurchaseOrder()
        If _PurchaseOrder.IsCleared Then
            picClosed.Visible = True
            lblClosed.Visible = True
            dtDateReceived.Value = _PurchaseOrder.DateCleared
        Else
            dtDateReceived.Value = Now()
        End If
        gridPO.Visible = True
        If _Vendor Is Nothing Then
            Exit Sub
        End If
        ' The flag keeps the InitializeRow and cell update events raised by binding from
        ' recalculating rows or showing price warnings.
        _AutoUpdateInProgress = True
        PODetails = New libLockdown.InventoryDetailList
        PODetails.DBFind(True, libLockdown.InventoryDetailList.DBFindEnum.ByTransactionID, _PurchaseOrderID)
        gridPO.BeginUpdate()
        ' The grid is pointed at an empty list before PODetails so that it rebinds from scratch
        ' instead of keeping the previous binding.
        gridPO.DataSource = New libLockdown.InventoryDetailList
        gridPO.DataSource = PODetails
        gridPO.EndUpdate()
        _AutoUpdateInProgress = False
    End Sub

    ''' <summary>
    ''' Fills the Code cell from the matching detail line. SubTotal is only set on the first
    ''' initialization, so a row refresh after an edit keeps the value the user typed.
    ''' </summary>
    Private Sub gridPO_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPO.InitializeRow
        Dim PODetail As libLockdown.InventoryDetail
        PODetail = PODetails.Find(libLockdown.InventoryDetailList.FindEnum.ByInventoryDetailID, e.Row.Cells("InventoryDetailID").Value)
        If PODetail IsNot Nothing Then
            e.Row.Cells("Code").Value = PODetail.ProductOrderCode
            If e.ReInitialize = False Then
                e.Row.Cells("SubTotal").Value = MoneyFormat(PODetail.UnitRcvTotalAmount)
            End If
        End If
        ' When the user option is on, rows with nothing received yet take their unit cost from the
        ' vendor price list. For example, a VendorPrice of 1250 is passed to MoneyFormat as the
        ' suggested cost.
        If GlobalSettings.UserOptions.AutoFillPOReceiptPrices = True AndAlso e.ReInitialize = False Then
            If e.Row.Cells("UnitsReceived").Value = 0 Then
                e.Row.Cells("UnitCost").Value = MoneyFormat(_VendorProducts.Find(libLockdown.VendorProductList.FindEnum.ByVendorProductID, e.Row.Cells("VendorProductID").Value, False).VendorPrice)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arrow keys and Enter leave the current cell, move one cell and reopen it for editing, so
    ''' entry continues cell to cell. Setting Handled stops the grid from also acting on the key.
    ''' </summary>
    Private Sub gridPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridPO.KeyDown
        Select Case e.KeyValue
            Case 38 'Up Arrow
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.AboveCell, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
            Case 40 'Down Arrow
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.BelowCell, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
            Case 39 'Right Arrow
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.NextCellByTab, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
            Case 37 'Left Arrow
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.PrevCellByTab, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
            Case 13 'Enter
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.NextCellByTab, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
            Case 34  'Page Down
                gridPO.PerformAction(UltraGridAction.NextRowPage, False, False)
                e.Handled = True
            Case 33 'PageUp
                gridPO.PerformAction(UltraGridAction.PrevRowPage, False, False)
                e.Handled = True
            Case 35 'End
            Case 36
            Case Else

        End Select
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' First any non-numeric quantity goes back to its original value, or to 0 if that is not
    ''' numeric either, and a negative one becomes 0. Then the edited column decides what is
    ''' recalculated.
    ''' </summary>
    Private Sub gridPO_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridPO.AfterCellUpdate
        If e.Cell.Column.Key = "UnitsReceived" Or e.Cell.Column.Key = "UnitsOrdered" Then
            If Not IsNumeric(e.Cell.Text) Then
                If e.Cell.Text IsNot Nothing Then
                    If IsNumeric(e.Cell.OriginalValue) Then
                        e.Cell.Value = e.Cell.OriginalValue
                    Else
                        e.Cell.Value = 0
                    End If
                    Beep()
                End If
            Else
                If CDbl(e.Cell.Text) < 0 Then
                    Beep()
                    e.Cell.Value = 0
                End If
            End If
        End If

        Select Case e.Cell.Column.Key

            Case "UnitsReceived"
                Dim UnitsReceived As Double = e.Cell.Text
                Dim UnitsOrdered As Double = 0
                If Not IsNumeric(e.Cell.Row.Cells("UnitsOrdered").Text) Then
                    UnitsOrdered = 0
                Else
                    UnitsOrdered = e.Cell.Row.Cells("UnitsOrdered").Value
                End If

                ' Receiving more than was ordered is capped. For example, entering 12 against 10
                ' ordered beeps and sets the cell back to 10.
                If UnitsReceived > UnitsOrdered Then
                    Beep()
                    e.Cell.Value = UnitsOrdered
                End If

                If Not _AutoUpdateInProgress Then
                    UpdateSubTotal(e.Cell.Row)
                End If
                VerifyExpectedCost(e.Cell.Row)

            Case "UnitCost"
                ' Unit cost is stored on the detail in hundredths, so a UnitCost of 2.50 becomes a
                ' UnitPrice of 250.
                PODetails.Find(InventoryDetailList.FindEnum.ByVendorProductID, e.Cell.Row.Cells("VendorProductID").Value).UnitPrice = e.Cell.Row.Cells("UnitCost").Value * 100
                If Not _AutoUpdateInProgress Then
                    UpdateSubTotal(e.Cell.Row)
                End If
                VerifyExpectedCost(e.Cell.Row)

            ' A typed subtotal is written to the detail in hundredths. The unit cost is then
            ' derived from it, and this runs during imports as well, so imported subtotals set the
            ' unit cost.
            Case "SubTotal"
                If Not _AutoUpdateInProgress Then
                    PODetails.Find(libLockdown.InventoryDetailList.FindEnum.ByVendorProductID, e.Cell.Row.Cells("VendorProductID").Value).UnitRcvTotalAmount = e.Cell.Row.Cells("SubTotal").Value * 100
                End If
                UpdateUnitCost(e.Cell.Row)
                If Not _AutoUpdateInProgress Then
                    VerifyExpectedCost(e.Cell.Row)
                End If

        End Select
        ' Reloads the active row from its bound object so that values changed on the detail
        ' objects appear in the grid.
        If gridPO.ActiveCell IsNot Nothing Then
            gridPO.ActiveCell.Row.Refresh(RefreshRow.ReloadData)
        End If
    End Sub

    ''' <summary>
    ''' Rejects a non-numeric entry in either quantity column before it reaches the cell, and beeps.
    ''' </summary>
    Private Sub gridPO_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles gridPO.BeforeCellUpdate
        Select Case e.Cell.Column.Key
            Case "UnitsReceived", "UnitsOrdered"
                If Not IsNumeric(e.NewValue) Then
                    e.Cell.CancelUpdate()
                    e.Cancel = True
                    Beep()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Pieces received are UnitsReceived times SalePiecesPerUnit, so 2 units of 12 pieces give 24.
    ''' </summary>
    Private Sub UpdateReceivedPieces(ByRef row As UltraGridRow)
        row.Cells("QtyReceived").Value = CLng(CDbl(row.Cells("UnitsReceived").Value) * CLng(row.Cells("SalePiecesPerUnit").Value))
    End Sub
    ''' <summary>
    ''' Warns when the entered unit cost differs from the vendor price by at least 0.0075. The
    ''' vendor price is held in hundredths, so it is divided by 100 first. For example, 1250 means
    ''' 12.50: a cost of 12.49 differs by 0.01 and warns, while 12.495 differs by 0.005 and does
    ''' not.
    ''' </summary>
    Private Sub VerifyExpectedCost(ByRef row As UltraGridRow)
        ' The static pair remembers the last item and cost reported, so the same mismatch is not
        ' shown twice in a row.
        Static sVendorItemMsg As String
        Static dVendorItemCost As Double
        Dim ExpectedCost As Integer

        If _AutoUpdateInProgress Then Exit Sub

        ExpectedCost = _VendorProducts.Find(libLockdown.VendorProductList.FindEnum.ByVendorProductID, row.Cells("VendorProductID").Value, False).VendorPrice
        If IsNumeric(row.Cells("UnitCost").Value) Then
            ' No check is made when either the vendor price or the entered cost is zero or less.
            If (ExpectedCost > 0) And (CDbl(row.Cells("UnitCost").Value) > 0) Then
                If Math.Abs(row.Cells("UnitCost").Value - (ExpectedCost / 100)) >= 0.0075 Then
                    If (sVendorItemMsg <> row.Cells("PurchaseName").Value) Or (dVendorItemCost <> row.Cells("UnitCost").Value) Then
                        MsgBox("The expected unit price for " & row.Cells("PurchaseName").Value & " is " & MoneyFormat(ExpectedCost) & ".", MsgBoxStyle.Information, "Vendor Price Mismatch")
                    End If
                    sVendorItemMsg = row.Cells("PurchaseName").Value
                    dVendorItemCost = row.Cells("UnitCost").Value
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' UnitCost times UnitsReceived times 100, passed to MoneyFormat. For example, 2.50 × 4 × 100 =
    ''' 1000. CLng rounds a fractional received quantity to a whole number first.
    ''' </summary>
    Private Sub UpdateSubTotal(ByRef row As UltraGridRow)
        row.Cells("SubTotal").Value = MoneyFormat(CLng(CDbl(row.Cells("UnitCost").Value) * CLng(row.Cells("UnitsReceived").Value) * 100))
    End Sub
    Private Sub UpdatePieceCost(ByRef row As UltraGridRow)
        row.Cells("DisplayVendorPrice").Value = PODetails.Find(libLockdown.InventoryDetailList.FindEnum.ByVendorProductID, row.Cells("VendorProductID").Value).VendorPrice
    End Sub
    ''' <summary>
    ''' Unit cost is SubTotal × 100 divided by the units received. For example, 10.00 over 4 units
    ''' gives 250. With no units received the cost is set to 0, which avoids dividing by zero.
    ''' </summary>
    Private Sub UpdateUnitCost(ByRef row As UltraGridRow)
        If CLng(row.Cells("UnitsReceived").Value) > 0 Then
            row.Cells("UnitCost").Value = MoneyFormat(CLng(CDbl(row.Cells("SubTotal").Value) * 100 / CLng(row.Cells("UnitsReceived").Value)))
        Else
            row.Cells("UnitCost").Value = MoneyFormat(CLng(0))
        End If
    End Sub
    ''' <summary>
    ''' Builds a receipt line for each grid row whose UnitsReceived is numeric, starting from the
    ''' order's stored detail, and posts them all in a single PurchaseOrderReceipt call. Rows with a
    ''' non-numeric quantity are skipped. If no rows qualify, nothing is posted.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim InvDetails As New libLockdown.InventoryDetailList
        Dim InvDetail As libLockdown.InventoryDetail
        Dim RcvdQty As Double
        Dim DoReloadDetails As Boolean = False
        Dim row As UltraGridRow
        Dim OriginalPODetails As libLockdown.InventoryDetailList

        Cursor.Current = Cursors.WaitCursor

        Try

            ' The details are read fresh from the database, and each receipt line is built from
            ' those stored values rather than from the grid's bound objects.
            OriginalPODetails = New InventoryDetailList
            OriginalPODetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _PurchaseOrderID)

            For Each row In gridPO.Rows
                If IsNumeric(row.Cells("UnitsReceived").Value) Then
                    RcvdQty = row.Cells("UnitsReceived").Value

                    Dim OrigInvDetail As libLockdown.InventoryDetail = OriginalPODetails.Find(libLockdown.InventoryDetailList.FindEnum.ByInventoryDetailID, row.Cells("InventoryDetailID").Value)
                    InvDetail = InvDetails.NewPOReceiptDetail(OrigInvDetail)

                    ' The subtotal goes back into hundredths, so 10.00 is stored as 1000.
                    InvDetail.UnitRcvTotalAmount = row.Cells("SubTotal").Value * 100
                    InvDetail.UnitsReceived = RcvdQty

                End If
            Next

            If InvDetails.Count > 0 Then
                Try
                    ' The picker's date is used only after lblChangeDate has made it visible.
                    ' Otherwise the receipt is dated now.
                    Dim ReceiptDate As Date = Now()
                    If dtDateReceived.Visible = True Then
                        If IsDate(dtDateReceived.Value) Then
                            ReceiptDate = dtDateReceived.Value
                        End If
                    End If
                    ' The header fields edited on screen are copied to the order before the
                    ' receipt is posted.
                    _PurchaseOrder.Reference = nmPONumber.Value
                    _PurchaseOrder.InvoiceID = nmInvoiceID.Value
                    _PurchaseOrder.CommentOrig = txtComment.Text
                    Dim TransactionID As Integer = _PurchaseOrder.PurchaseOrderReceipt(_PurchaseOrder, Nothing, _Inventory, InvDetails, txtComment.Text, Now(), ReceiptDate)

                    ' After posting, the import file is moved into an OldPOReceipts folder beside
                    ' it. If a file of that name is already there, a "_" and a yyyyMMddHHmmssfff
                    ' timestamp are added before the extension.
                    If ImportFile IsNot Nothing Then
                        Dim dirOld As New IO.DirectoryInfo(IO.Path.Combine(ImportFile.Directory.FullName, "OldPOReceipts"))
                        If dirOld.Exists = False Then dirOld.Create()
                        Dim dest As String = IO.Path.Combine(dirOld.FullName, ImportFile.Name)
                        If IO.File.Exists(dest) Then dest = IO.Path.Combine(dirOld.FullName, IO.Path.GetFileNameWithoutExtension(ImportFile.Name) & "_" & Now.ToString("yyyyMMddHHmmssfff") & ImportFile.Extension)
                        System.IO.File.Move(ImportFile.FullName, dest)
                        ImportFile.Delete()
                    End If

                    CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
                    RaiseEvent POSaved()
                Catch Ex As Exception
                    MsgBox(Ex.Message)
                End Try
            Else
                MsgBox("There are no changes to save.")
            End If
        Catch ex As Exception
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' UnitCost and SubTotal are edited in the nmAmount control laid over the cell instead of the
    ''' grid's own editor. The cell rectangle is offset by the grid's location, so the control is
    ''' placed in the grid's parent coordinates, and it is made 2 pixels narrower. The cell value is
    ''' scaled by 100, so 2.50 shows as 250. Cancelling stops the grid from opening its own editor.
    ''' </summary>
    Private Sub gridPO_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridPO.BeforeEnterEditMode
        Dim uCell As UltraGridCell
        Dim uUIElement As Infragistics.Win.UltraWinGrid.CellUIElement
        Dim x As Integer
        Dim y As Integer
        Dim Wide As Integer
        Dim High As Integer

        uCell = gridPO.ActiveCell
        If uCell Is Nothing Then Exit Sub
        uUIElement = uCell.GetUIElement(gridPO.ActiveRowScrollRegion, gridPO.ActiveColScrollRegion)
        If uUIElement Is Nothing Then Exit Sub
        x = uUIElement.RectInsideBorders.Location.X + gridPO.Location.X
        y = uUIElement.RectInsideBorders.Location.Y + gridPO.Location.Y
        Wide = uUIElement.RectInsideBorders.Width - 2
        High = uUIElement.RectInsideBorders.Height

        If uCell.Column.Key = "UnitCost" OrElse uCell.Column.Key = "SubTotal" Then
            nmAmount.SetBounds(x, y, Wide, High)
            nmAmount.Value = CDbl(uCell.Value) * 100
            nmAmount.Visible = True
            nmAmount.Focus()
            nmAmount.BringToFront()
            nmAmount.SelectAll()
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole cell text so that typing replaces the value.
    ''' </summary>
    Private Sub gridPO_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridPO.AfterEnterEditMode
        If gridPO.ActiveCell Is Nothing Then Exit Sub
        If gridPO.ActiveCell.Text.Length > 0 Then
            gridPO.ActiveCell.SelStart = 0
            gridPO.ActiveCell.SelLength = gridPO.ActiveCell.Text.Length
        End If

    End Sub

    ''' <summary>
    ''' Leaving a cell hides the overlay editor so it does not stay over a cell that is no longer
    ''' active.
    ''' </summary>
    Private Sub gridPO_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridPO.BeforeCellDeactivate
        nmAmount.Visible = False
    End Sub

    ''' <summary>
    ''' Mirrors the grid's navigation keys while the overlay has focus. Escape (27) closes editing
    ''' and hides the overlay, F2 (113) reopens editing, and Tab (9) moves to the next cell.
    ''' </summary>
    Private Sub nmAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nmAmount.KeyDown
        If gridPO.ActiveCell Is Nothing Then Exit Sub
        Dim Ctrl As Boolean = e.Control
        Dim shift As Boolean = e.Shift

        Select Case e.KeyValue
            Case 27 'Escape Key
                gridPO.PerformAction(UltraGridAction.ExitEditMode, shift, Ctrl)
                nmAmount.Visible = False
            Case 113
                gridPO.PerformAction(UltraGridAction.EnterEditMode, shift, Ctrl)
            Case 9
                gridPO.PerformAction(UltraGridAction.NextCellByTab, shift, Ctrl)
                e.Handled = True
            Case 38 'Up Arrow
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.AboveCell, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
            Case 40 'Down Arrow
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.BelowCell, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
            Case 39 'Right Arrow
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.NextCellByTab, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
            Case 37 'Left Array
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.PrevCellByTab, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
            Case 13 'Enter
                With gridPO
                    .PerformAction(UltraGridAction.ExitEditMode, False, False)
                    .PerformAction(UltraGridAction.NextCellByTab, False, False)
                    e.Handled = True
                    .PerformAction(UltraGridAction.EnterEditMode, False, False)
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Each change in the overlay is written straight into the active money cell, which triggers
    ''' the AfterCellUpdate recalculation.
    ''' </summary>
    Private Sub nmAmount_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAmount.ValueChanged
        If gridPO.ActiveCell Is Nothing Then Exit Sub

        If gridPO.ActiveCell.Column.Key = "UnitCost" Or gridPO.ActiveCell.Column.Key = "SubTotal" Then
            gridPO.ActiveCell.Value = MoneyFormat(nmAmount.Value)
        End If
    End Sub
    ''' <summary>
    ''' Writes the final value back and returns focus to the grid.
    ''' </summary>
    Private Sub nmAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAmount.Leave
        If gridPO.ActiveCell IsNot Nothing Then
            If gridPO.ActiveCell.Column.Key = "UnitCost" Or gridPO.ActiveCell.Column.Key = "SubTotal" Then
                gridPO.ActiveCell.Value = MoneyFormat(nmAmount.Value)
            End If
        End If
        gridPO.Focus()
    End Sub
    ''' <summary>
    ''' Called after any scroll or resize, because the overlay's position then no longer matches its
    ''' cell.
    ''' </summary>
    Private Sub HideEditControls()
        nmAmount.Visible = False
    End Sub

    Private Sub gridPO_AfterColPosChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterColPosChangedEventArgs) Handles gridPO.AfterColPosChanged
        HideEditControls()
    End Sub

    Private Sub gridPO_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles gridPO.AfterColRegionScroll
        HideEditControls()

    End Sub

    Private Sub gridPO_AfterColRegionSize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles gridPO.AfterColRegionSize
        HideEditControls()
    End Sub

    Private Sub gridPO_AfterRowRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowScrollRegionEventArgs) Handles gridPO.AfterRowRegionScroll
        HideEditControls()
    End Sub

    Private Sub gridPO_AfterRowRegionSize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowScrollRegionEventArgs) Handles gridPO.AfterRowRegionSize
        HideEditControls()
    End Sub

    Private Sub gridPO_AfterRowResize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles gridPO.AfterRowResize
        HideEditControls()
    End Sub

    ''' <summary>
    ''' Writes the overlay's value into a money cell as editing ends, so the last entry is not lost.
    ''' </summary>
    Private Sub gridPO_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles gridPO.BeforeExitEditMode
        If gridPO.ActiveCell Is Nothing Then Exit Sub
        If gridPO.ActiveCell.Column.Key = "UnitCost" OrElse gridPO.ActiveCell.Column.Key = "SubTotal" Then
            gridPO.ActiveCell.Value = MoneyFormat(nmAmount.Value)
        End If
    End Sub

    Public Event POSaved()

    Private Sub lblChangeDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChangeDate.Click
        lblChangeDate.Visible = False
        dtDateReceived.Visible = True
        lblDateReceived.Visible = True
    End Sub

    ''' <summary>
    ''' For each imported line, the detail is found by order code and the matching grid row gets the
    ''' quantity and subtotal. The subtotal change then derives the unit cost. On any error the bulk
    ''' update flag is cleared before the exception is passed on.
    ''' </summary>
    Private Sub _POImport_POLineItemRead(ByVal OrderCode As Integer, ByVal Qty As Integer, ByVal Value As Integer) Handles _POImport.POLineItemRead
        Try
            Dim PODetail As libLockdown.InventoryDetail = _PODetails.Find(InventoryDetailList.FindEnum.ByOrderCode, OrderCode)
            For Each RcvRow As Infragistics.Win.UltraWinGrid.UltraGridRow In gridPO.Rows
                If RcvRow.Cells("InventoryDetailID").Value = PODetail.InventoryDetailID Then
                    RcvRow.Cells("UnitsReceived").Value = Qty
                    RcvRow.Cells("SubTotal").Value = MoneyFormat(Value)
                End If
            Next
        Catch ex As Exception
            _AutoUpdateInProgress = False
            Throw
        End Try

    End Sub

    Private Sub _POImport_ImportComplete() Handles _POImport.ImportComplete
        _AutoUpdateInProgress = False
    End Sub


    ''' <summary>
    ''' The total is the sum of UnitsOrdered times the vendor price over all visible rows, in
    ''' hundredths. For example, 3 × 1250 + 2 × 400 = 4550, which is passed to MoneyFormat. It uses
    ''' ordered quantities and list prices, not the received amounts.
    ''' </summary>
    Private Sub UpdateDisplay()
        Dim TotalCost As Double
        For Each row As UltraGridRow In gridPO.Rows
            If Not row.Hidden Then
                TotalCost += row.Cells("UnitsOrdered").Value * _VendorProducts.Find(VendorProductList.FindEnum.ByVendorProductID, row.Cells("VendorProductID").Value, False).VendorPrice
            End If
        Next
        lblTotalCost.Text = MoneyFormat(CLng(TotalCost))
    End Sub

    ''' <summary>
    ''' Only a Yes answer goes on to ask for a file, and an empty path imports nothing. The grid and
    ''' the "Code" column key are passed to GridImporter.
    ''' </summary>
    Private Sub lblImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblImport.Click
        If MessageBox.Show("Importing may overwrite existing values.  Are you sure?", "", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then
            Dim filespec As String = OpenFileDialogPath("Select a file to Import", "")
            If filespec <> "" Then
                GridImporter.Import(filespec, gridPO, "Code")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the bulk update flag when the control loads.
    ''' </summary>
    Private Sub ucPurchaseOrderRcv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _AutoUpdateInProgress = False
    End Sub
End Class
