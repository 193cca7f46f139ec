' A user control that lists purchase orders for one inventory location in a grid and starts the
' actions on them: new, receive, complete, void, toggle hold status, reports, receipt import and
' export. Start must run first: it loads the user and vendor lists that gridPOs_InitializeRow uses
' to fill the name cells, and it selects a location so that _Inventory has a value.
' LoadPurchaseOrders refetches the PurchaseOrders list, and BindPurchaseOrderGrid filters it to
' the chosen location. Screens opened through the parent form's DisplayStack call back through
' POSaved, which reloads the list. Receipt imports pass from the _POIO dialog to a
' TFPurchaseOrderIO, which either imports directly and archives the file, or raises a header event
' that opens the receive screen for review.
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown

Public Class ucPurchaseOrder

    ''' <summary>
    ''' Reads the location from the combo's current selection on every access rather than caching
    ''' it, so it always follows the combo; it needs an item to be selected, which Start sets up
    ''' with SelectedIndex 0.
    ''' </summary>
    Private ReadOnly Property _Inventory As libLockdown.FinancialEntity
        Get
            Return DirectCast(cmbInventoryLocations.SelectedItem.DataValue, libLockdown.FinancialEntity)
        End Get
    End Property


    Friend WithEvents _ucPOEdit As ucPurchaseOrderEdit
    Friend WithEvents _ucPORcv As ucPurchaseOrderRcv
    Private _Users As New libLockdown.UserList
    Private _Vendors As New libLockdown.FinancialEntityList
    ''' <summary>
    ''' True while the pointer is over a grid header or scrollbar, so that double-clicks used to
    ''' sort or scroll do not open the receive screen.
    ''' </summary>
    Private GridDoubleClickFlag As Boolean
    Private _ShowAll As Boolean = False
    ''' <summary>
    ''' Created once with the control and reused for every import; Start sets its Type before it is
    ''' first shown.
    ''' </summary>
    Private WithEvents _POIO As New frmINVImportPurchaseOrder
    Private WithEvents _POImport As libLockdown.TFPurchaseOrderIO
    ''' <summary>
    ''' Holds the chosen file between _POIO_OrderSelected and POReceiptHeaderRead on the review
    ''' path, because the header event does not carry the file.
    ''' </summary>
    Private _ImportFile As System.IO.FileInfo


    Private Sub gridPOS_MouseEnterElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) Handles gridPOS.MouseEnterElement
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement _
            Or TypeOf (e.Element) Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = True
        End If
    End Sub

    Private Sub gridPOS_MouseLeaveElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) Handles gridPOS.MouseLeaveElement
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement _
        Or TypeOf (e.Element) Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = False
        End If
    End Sub

    ''' <summary>
    ''' Users and vendors are loaded before LoadPurchaseOrders binds the grid, because InitializeRow
    ''' looks up their display names as each row is bound.
    ''' </summary>
    Public Sub Start()
        _Users.DBFind(libLockdown.UserList.DBFindEnum.AllUsers, 0)
        _Vendors.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Vendor)
        LoadInventoryLocationCombo(cmbInventoryLocations, lblInventoryLocation)
        cmbInventoryLocations.SelectedIndex = 0
        LoadPurchaseOrders()
        _POIO.Type = frmINVImportPurchaseOrder.PurchaseOrderType.PurchaseOrderReceipt


        ' The export link appears only when the export option is on; lblExport_Click checks the
        ' option again before exporting.
        If Globals.GlobalSettings.UserOptions.EnablePOExport("") Then
            lblExport.Visible = True
        Else
            lblExport.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Builds a new list on every call, so rows from the previous query never remain; _ShowAll
    ''' picks the query and sets the label to name the other mode. With _ShowAll False, only active
    ''' orders load and the label reads "Show All". On an error the grid keeps its previous binding.
    ''' </summary>
    Public Function LoadPurchaseOrders()
        Try
            PurchaseOrders = New libLockdown.TransactionList
            If _ShowAll Then
                PurchaseOrders.DBFind(True, libLockdown.TransactionList.DBFindEnum.ByTransactionType, 0)
                lblShowAll.Text = "Show Active"
            Else
                PurchaseOrders.DBFind(True, libLockdown.TransactionList.DBFindEnum.PurchaseOrdersActive, 0)
                lblShowAll.Text = "Show All"
            End If

            BindPurchaseOrderGrid()
        Catch ex As Exception
            MessageBox.Show("There was a problem loading the purchase orders: " & ex.Message, "Lockdown")
        End Try

    End Function

    ''' <summary>
    ''' Count is read after the location filter, so the grid is hidden when the chosen location has
    ''' no orders, even if other locations have some. The hidden branch does not rebind, so the grid
    ''' keeps its old rows while hidden.
    ''' </summary>
    Private Function BindPurchaseOrderGrid()

        ' For a location whose InventoryID is 5, the filter becomes "InventoryID = 5".
        PurchaseOrders.ActivateFilter("InventoryID = " & _Inventory.InventoryID, "", System.Data.DataViewRowState.CurrentRows)
        If PurchaseOrders.Count > 0 Then
            gridPOS.BeginUpdate()
            ' The selection is cleared before rebinding, so actions that read Selected.Rows(0)
            ' cannot act on a row from the previous binding.
            If Not gridPOS.Selected Is Nothing Then
                If gridPOS.Selected.Rows.Count > 0 Then
                    gridPOS.Selected.Rows.Clear()
                End If
            End If
            gridPOS.Visible = True
            lblDoubleClick.Visible = True
            gridPOS.DataSource = PurchaseOrders
            gridPOS.DataBind()
            gridPOS.EndUpdate()
        Else
            gridPOS.Visible = False
            lblDoubleClick.Visible = False
        End If
    End Function

    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        ' The new-order screen gets the current location, and its POSaved event reloads this list
        ' when the order is saved.
        _ucPOEdit = DirectCast(Me.ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PurchaseOrderEdit, False)
        _ucPOEdit.PresetInventoryLocation = DirectCast(cmbInventoryLocations.SelectedItem.DataValue, libLockdown.FinancialEntity)
        AddHandler _ucPOEdit.POSaved, AddressOf POSaved
        _ucPOEdit.Start()
    End Sub

    ''' <summary>
    ''' Reloading also reapplies the location filter through BindPurchaseOrderGrid.
    ''' </summary>
    Private Sub cmbInventoryLocations_Changed(sender As Object, e As System.EventArgs) Handles cmbInventoryLocations.SelectionChangeCommitted

        LoadPurchaseOrders()

    End Sub

    Private Sub POSaved()
        LoadPurchaseOrders()
    End Sub


    ''' <summary>
    ''' Opens the receive screen for the first selected row. It does nothing when the double-click
    ''' landed on a header or scrollbar, or when no row is selected.
    ''' </summary>
    Private Sub gridPriceLists_DoubleClick(sender As Object, e As System.EventArgs) Handles gridPOS.DoubleClick

        If GridDoubleClickFlag Then Exit Sub

        If gridPOS.Selected.Rows.Count > 0 Then
            _ucPORcv = DirectCast(Me.ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PurchaseOrderReceive, False)
            AddHandler _ucPORcv.POSaved, AddressOf POSaved
            _ucPORcv.PurchaseOrderID = CInt(gridPOS.Selected.Rows(0).Cells("TransactionID").Value)
            _ucPORcv.PresetInventoryLocation = DirectCast(cmbInventoryLocations.SelectedItem.DataValue, libLockdown.FinancialEntity)
            _ucPORcv.Start()
        End If

    End Sub


    ''' <summary>
    ''' Fills the display cells for each bound row: the creator's name from _Users, the vendor name
    ''' from _Vendors, a status text and an invoice number. Status checks run in this order: voided,
    ''' then Tag &gt; 0 (shows DisplayStatus), then cleared ("Closed"), otherwise "Active". For
    ''' example, a row that is not voided, has Tag 0 and IsCleared True shows "Closed" in plain
    ''' black.
    ''' </summary>
    Private Sub gridPOs_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPOS.InitializeRow
        If IsNumeric(e.Row.Cells("UserID").Value) Then
            Dim U As libLockdown.User = _Users.Find(CInt(e.Row.Cells("UserID").Value))
            e.Row.Cells("CreatedBy").Value = U.DisplayName
        End If

        If IsNumeric(e.Row.Cells("PrimaryEntityID").Value) Then
            Dim v As libLockdown.FinancialEntity = _Vendors.Find(CLng(e.Row.Cells("PrimaryEntityID").Value))
            e.Row.Cells("Vendor").Value = v.DisplayName
        End If

        If e.Row.Cells("IsVoided").Value = True Then
            e.Row.Cells("CustomStatus").Value = "Voided"
        Else
            ' Every row that is not voided starts green and bold; the block after the status
            ' checks turns cleared rows back to plain black.
            e.Row.Cells("CustomStatus").Appearance.ForeColor = Color.Green
            e.Row.Cells("CustomStatus").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            If e.Row.Cells("Tag").Value > 0 Then
                'row marked as on hold
                e.Row.Cells("CustomStatus").Value = e.Row.Cells("DisplayStatus").Value
            Else
                If e.Row.Cells("IsCleared").Value = True Then
                    e.Row.Cells("CustomStatus").Value = "Closed"
                Else
                    e.Row.Cells("CustomStatus").Value = "Active"
                End If
            End If
        End If
        If e.Row.Cells("IsVoided").Value = True Or e.Row.Cells("IsCleared").Value = True Then
            e.Row.Cells("CustomStatus").Appearance.ForeColor = Color.Black
            e.Row.Cells("CustomStatus").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
        End If

        ' An InvoiceID of "0" means no invoice, so a single space is shown instead of the zero.
        If e.Row.Cells("InvoiceID").Value = "0" Then
            e.Row.Cells("Invoice").Value = " "
        Else
            e.Row.Cells("Invoice").Value = e.Row.Cells("InvoiceID").Value
        End If

    End Sub

    ''' <summary>
    ''' Completing cancels the quantities still on order through PurchaseOrderCancel. The list
    ''' reloads only when the cancel succeeds. Only Yes goes ahead; No and Cancel both leave the
    ''' order unchanged.
    ''' </summary>
    Private Sub cmdComplete_Click(sender As System.Object, e As System.EventArgs) Handles cmdComplete.Click

        If Not gridPOS.Selected Is Nothing Then
            If gridPOS.Selected.Rows.Count > 0 Then
                Dim r As MsgBoxResult = MsgBox("This will mark the selected purchase order as complete.  Any amounts on order will be cancelled.  Items already received will be unaffected." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm Complete")
                If r = MsgBoxResult.Yes Then
                    ' The transaction comes from the in-memory PurchaseOrders list, found by the
                    ' TransactionID of the first selected row.
                    Dim t As libLockdown.Transaction = PurchaseOrders.Find(CLng(gridPOS.Selected.Rows(0).Cells("TransactionID").Value))
                    Try
                        t.PurchaseOrderCancel(t, Nothing, "Cancel PO", Now, Now)
                        LoadPurchaseOrders()
                        MsgBox("PO Completed.", MsgBoxStyle.Information)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End Try
                End If
            Else
                MsgBox("Select a purchase order first.", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Select a purchase order first.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Voiding also pulls received items back out of stock. The Finally block reloads the list
    ''' whether or not Void threw, so the grid shows the stored state either way.
    ''' </summary>
    Private Sub cmdVoidPO_Click(sender As System.Object, e As System.EventArgs) Handles cmdVoidPO.Click

        If Not gridPOS.Selected Is Nothing Then
            If gridPOS.Selected.Rows.Count > 0 Then
                Dim r As MsgBoxResult = MsgBox("This will void the selected purchase order.  Any amounts on order will be cancelled.  Items already received will be taken out of available inventory." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm Complete")
                If r = MsgBoxResult.Yes Then
                    Dim t As libLockdown.Transaction = PurchaseOrders.Find(CLng(gridPOS.Selected.Rows(0).Cells("TransactionID").Value))
                    Try
                        Try
                            t.Void(Nothing, "Cancel PO", True, Now, Now, "", False, Nothing)
                            MsgBox("PO Voided.", MsgBoxStyle.Information)
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        End Try
                    Finally
                        LoadPurchaseOrders()
                    End Try
                End If
            Else
                MsgBox("Select a purchase order first.", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Select a purchase order first.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Runs the order report or the received report for the selected order, to screen or to
    ''' printer, depending on the item key; other keys do nothing. Any item click with no selection
    ''' shows the select message.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(sender As Object, e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick

        If Not gridPOS.Selected Is Nothing Then
            If gridPOS.Selected.Rows.Count > 0 Then
                Select Case e.Item.Key
                    Case "ViewPO"
                        Dim t As libLockdown.Transaction = PurchaseOrders.Find(CLng(gridPOS.Selected.Rows(0).Cells("TransactionID").Value))
                        RunPurchaseOrderReport(ViewPrintEnum.View, t)
                    Case "PrintPO"
                        Dim t As libLockdown.Transaction = PurchaseOrders.Find(CLng(gridPOS.Selected.Rows(0).Cells("TransactionID").Value))
                        RunPurchaseOrderReport(ViewPrintEnum.Print, t)
                    Case "ViewReceived"
                        Dim t As libLockdown.Transaction = PurchaseOrders.Find(CLng(gridPOS.Selected.Rows(0).Cells("TransactionID").Value))
                        RunPurchaseOrderReceivedReport(ViewPrintEnum.View, t)
                    Case "PrintReceived"
                        Dim t As libLockdown.Transaction = PurchaseOrders.Find(CLng(gridPOS.Selected.Rows(0).Cells("TransactionID").Value))
                        RunPurchaseOrderReceivedReport(ViewPrintEnum.Print, t)
                End Select
            Else
                MsgBox("Select a purchase order first.", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Select a purchase order first.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub lblShowAll_Click(sender As System.Object, e As System.EventArgs) Handles lblShowAll.Click
        _ShowAll = Not _ShowAll
        LoadPurchaseOrders()
    End Sub

    ''' <summary>
    ''' Switches the selected order between the on-hold and owing tags. The transaction is read
    ''' fresh from the database by ID rather than from the cached list. Voided orders are refused. A
    ''' tag that is neither value is saved unchanged.
    ''' </summary>
    Private Sub lblStatus_Click(sender As System.Object, e As System.EventArgs) Handles lblStatus.Click

        If gridPOS.Selected.Rows.Count > 0 Then
            Dim tl As New libLockdown.TransactionList
            tl.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransactionByID, CLng(gridPOS.Selected.Rows(0).Cells("TransactionID").Text))
            If tl.Count > 0 Then
                Dim t As libLockdown.Transaction = tl.Item(0)
                If t.IsVoided Then
                    MsgBox("The status on this item cannot be changed.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                Select Case t.Tag
                    Case libLockdown.Transaction.TagEnum.POTaggedOnHold
                        t.Tag = libLockdown.Transaction.TagEnum.POTaggedOwing
                    Case libLockdown.Transaction.TagEnum.POTaggedOwing
                        t.Tag = libLockdown.Transaction.TagEnum.POTaggedOnHold
                End Select
                t.DBUpdate(Nothing)
                ' Updates the one cell in place, using the same rules as InitializeRow, rather
                ' than reloading the whole list.
                If t.Tag = 0 Then
                    If t.IsCleared Then
                        gridPOS.Selected.Rows(0).Cells("CustomStatus").Value = "Closed"
                    Else
                        gridPOS.Selected.Rows(0).Cells("CustomStatus").Value = "Active"
                    End If
                Else
                    gridPOS.Selected.Rows(0).Cells("CustomStatus").Value = t.DisplayStatus
                End If
            Else
                MsgBox("Can't update original PO.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Else
            MsgBox("Highlight a Purchase Order before updating status.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

    End Sub

    Private Sub cmdImport_Click(sender As System.Object, e As System.EventArgs) Handles cmdImport.Click

        ' The dialog raises OrderSelected when the user picks a file, which _POIO_OrderSelected
        ' handles.
        _POIO.ShowDialog()

    End Sub


    ''' <summary>
    ''' Sets up a TF-format import into the selected location. With import review on, the importer
    ''' raises POHeaderRead and the receive screen handles the receipt. Otherwise the receipt is
    ''' imported directly and the file is moved into an "OldPOReceipts" folder next to it.
    ''' </summary>
    Private Sub _POIO_OrderSelected(File As System.IO.FileInfo, Customer As libLockdown.FinancialEntity) Handles _POIO.OrderSelected

        _POImport = New libLockdown.TFPurchaseOrderIO
        _POImport.Type = libLockdown.TFPurchaseOrderIO.ExportType.ToMainWarehouse
        _POImport.FileName = File.FullName
        _POImport.Format = libLockdown.TFPurchaseOrderIO.PurchaseOrderFormatEnum.TFFormat

        If Globals.GlobalSettings.UserOptions.POReceiptImportReview("") Then

            _ImportFile = File

            _POImport.POReceiptDirectImport = False
            ' The handler is attached to the importer created just above, so handlers do not pile
            ' up across imports.
            AddHandler _POImport.POHeaderRead, AddressOf POReceiptHeaderRead

            _POImport.POReceiptDirectImport = False
            _POImport.Inventory = _Inventory
            _POImport.Import()

        Else
            Try

                _POImport.POReceiptDirectImport = True
                _POImport.Inventory = _Inventory
                _POImport.Import()

                'completed successfully
                Dim dir As New System.IO.DirectoryInfo(System.IO.Path.Combine(File.Directory.FullName, "OldPOReceipts"))
                ' The archive folder is created on first use.
                If Not dir.Exists Then
                    dir.Create()
                End If

                Dim dest As String = System.IO.Path.Combine(dir.FullName, File.Name)
                ' A name clash gets a 17-digit timestamp suffix, so "PO12.txt" becomes "PO12_"
                ' plus the timestamp plus ".txt".
                If System.IO.File.Exists(dest) Then
                    dest = System.IO.Path.Combine(dir.FullName, System.IO.Path.GetFileNameWithoutExtension(File.Name) & "_" & Now.ToString("yyyyMMddHHmmssfff") & File.Extension)
                End If
                System.IO.File.Move(File.FullName, dest)
                File.Delete()


                LoadPurchaseOrders()

            Catch ex As Exception
                MessageBox.Show("There has been an error importing the PO Receipt. " & vbNewLine & ex.ToString(), "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Opens the receive screen for the order ID read from the file header and passes it the import
    ''' file and location. When that screen saves, POSaved reloads this list.
    ''' </summary>
    Private Sub POReceiptHeaderRead(ID As Integer, Reference As Integer, DateOrdered As Date)

        Dim t As libLockdown.Transaction = PurchaseOrders.Find(ID)
        _ucPORcv = DirectCast(Me.ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PurchaseOrderReceive, False)
        AddHandler _ucPORcv.POSaved, AddressOf POSaved
        _ucPORcv.PurchaseOrderID = ID
        _ucPORcv.ImportFile = _ImportFile
        _ucPORcv.PresetInventoryLocation = _Inventory
        _ucPORcv.Start()

    End Sub

    ''' <summary>
    ''' Looks up the vendor by PrimaryEntityID, because two formats use its name or the order
    ''' reference in the file name. The export format comes from user options. For vendor "Acme" and
    ''' reference 1042, the SKU-and-quantity format writes "Acme1042.csv" to the site folder.
    ''' </summary>
    Private Sub lblExport_Click(sender As Object, e As EventArgs) Handles lblExport.Click

        Dim t As libLockdown.Transaction
        Try
            If gridPOS.Selected.Rows.Count = 0 Then
                MessageBox.Show("You must select a Purchase Order to Export.", "Select a PO")
                Exit Sub
            End If

            Dim FEL As New libLockdown.FinancialEntityList

            t = PurchaseOrders.Find(CLng(gridPOS.Selected.Rows(0).Cells("TransactionID").Value))
            FEL.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, t.PrimaryEntityID)
            ' Item(0) needs the vendor lookup to return at least one entity; if it returns none,
            ' the Catch block reports the error.
            Dim FE As libLockdown.FinancialEntity = FEL.Item(0)

            If Globals.GlobalSettings.UserOptions.EnablePOExport("") Then

                Select Case Globals.GlobalSettings.UserOptions.POExportFormat("")

                    Case libLockdown.TFFileIOBase.POExportFormats.Standard

                        t.Export()

                    Case libLockdown.TFFileIOBase.POExportFormats.SKUAndQtyOnly

                        Dim po As New libLockdown.PetreyPOExport
                        po.FileName = System.IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, FE.Name & CStr(t.Reference) & ".csv")
                        ' The shared document name uses the literal "[SiteFolder]" token in place
                        ' of the station's actual folder path.
                        po.SharedDocumentFileName = System.IO.Path.Combine("[SiteFolder]", FE.Name & CStr(t.Reference) & ".csv")
                        po.PurchaseOrderID = t.TransactionID
                        po.ExportPO()

                    Case libLockdown.TFFileIOBase.POExportFormats.Union

                        Dim uni As New libLockdown.clUnionPOExport
                        uni.FileName = System.IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "TX_SO" & CStr(t.Reference) & ".csv")
                        uni.SharedDocumentFileName = System.IO.Path.Combine("[SiteFolder]", "TX_SO" & CStr(t.Reference) & ".csv")
                        uni.ExportPO(t)

                End Select
            End If

            ' This message is shown whenever no exception was thrown, including when the export
            ' option is off or no format case matched.
            MessageBox.Show("Purchase Order Exported", "Lockdown")

        Catch ex As Exception
            MessageBox.Show("There was an error exporting: " & ex.Message, "Export Error")
        End Try


    End Sub
End Class
