' Drives a scanning screen where a worker scans a receipt barcode to load an order's lines into a
' grid, then scans product UPCs to count each line up to its ordered quantity until the order can
' be marked complete. LoadInventoryDetailsGrid fetches the order and its lines, CheckGrid matches
' each scan and recolors rows, and CompleteVerification writes the counts and verified state back
' and clears the screen for the next receipt. CurrentFocus, set as each stage finishes, decides
' which text box the Leave handlers, the refocus timer and grid key presses send input to. Start
' must run before the first scan because it fills the blink list, the product caches and the grid
' sort.
Imports libLockdown
Imports clDatabase
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolTip

''' <summary>
''' Holds one open order at a time in _CustomerEntity; a new receipt scan, a completion or a start
''' over replaces it, and OfficerVerify must be set before Start, which reads it to hide the
''' scanning controls.
''' </summary>
Public Class ucOrderVerify

    ''' <summary>
    ''' Names the input that should own the keyboard; the Leave handlers, timRefocus and
    ''' gridOrder_KeyPress all send focus back to the box that CurrentFocus names.
    ''' </summary>
    Private Enum FocusEnum
        UPC = 0
        Receipt = 1
        SuperVisor = 2
    End Enum
#Region "Class Variables"
    ''' <summary>
    ''' The grid's data source: a copy of InventoryDetails holding only rows with QtyOrdered above
    ''' zero, and only non-pick-list rows when pick-list verification is off.
    ''' </summary>
    Private _DisplayInventoryDetails As InventoryDetailList
    Private _Products As New ProductList
    Private _ProductUPCs As New ProductUPCList
    ''' <summary>
    ''' Set by CheckGrid: True only when the grid has rows and every row has QtyShipped at or above
    ''' QtyOrdered; cmdDone and the UPC box pass it on to CompleteVerification.
    ''' </summary>
    Private _Verified As Boolean = False
    ''' <summary>
    ''' When True, cmdDone does nothing and Start Over reports that no order is selected;
    ''' LoadInventoryDetailsGrid resets it on every call.
    ''' </summary>
    Private _ReceiptMaxAgeReached As Boolean = False
    ''' <summary>
    ''' True from a grid mouse click until timRefocus fires, so the Leave handlers let the grid keep
    ''' focus for that time.
    ''' </summary>
    Private _GridClicked As Boolean = False
    Private WithEvents timRefocus As New Timer
    Private _CustomerEntities As New CustomerEntityList
    Private _CustomerEntity As CustomerEntity
    ''' <summary>
    ''' Second step of the Done confirmation: cmdDone sets it after warning about an unverified
    ''' order, and the next click completes anyway; each receipt load clears it.
    ''' </summary>
    Private _ConfirmComplete As Boolean = False
    ''' <summary>
    ''' Box barcode scanned with the "BC" prefix, saved onto the order by CompleteVerification and
    ''' then cleared.
    ''' </summary>
    Private _BoxCode As String = ""
    ''' <summary>
    ''' Customer site of the first order scanned, and again of each order completed as verified; a
    ''' later receipt from another site raises a warning but still loads.
    ''' </summary>
    Private _FirstSiteID As String = ""
    Private _SecondSiteID As String = ""
    Private _IsOfficerVerify As Boolean = False
    Private _Invoices As New TransactionList
    Private _Customers As New FinancialEntityList
    Private _CustomerDetails As New CustomerDetailList
    Private _BlinkControls As New ArrayList
    Private Supervisors As New UserList
    Private Supervisor As New User
    ''' <summary>
    ''' Taken from the first configured inventory location when the control is built; stock
    ''' locations shown in the grid come from this inventory only.
    ''' </summary>
    Private _Inventory As FinancialEntity = Globals.GlobalSettings.InventoryLocations(0)
    Private _InventoryProducts As New InventoryProductList
    Private CurrentFocus As FocusEnum
    Private PreviousFocus As FocusEnum
#End Region

#Region "Properties"
    Public Property OfficerVerify As Boolean
        Get
            Return _IsOfficerVerify
        End Get
        Set(value As Boolean)
            _IsOfficerVerify = value
        End Set
    End Property
#End Region

#Region "Load Inventory Details Grid"
    ''' <summary>
    ''' Returns True when the receipt's lines were bound to the grid, which tells the key handler to
    ''' move focus to the UPC box. Passing -1 clears the grid: it still parses, and the "-1" check
    ''' below skips the empty-order warning.
    ''' </summary>
    Private Function LoadInventoryDetailsGrid(ByVal CustomerEntityID As String) As Boolean


        _ConfirmComplete = False
        _ReceiptMaxAgeReached = False
        Dim GoodScan As Boolean = False
        Dim err As Boolean
        Dim ex As Exception

        ' Only checks that the text parses as an Integer; the parsed value is discarded and the
        ' text itself is used for the lookups.
        Try
            Integer.Parse(CustomerEntityID)
        Catch ex
            err = True
        End Try

        If err Then 'not a valid receipt number
            GoodScan = False
            lblPopup.Text = "Receipt number not valid."
            lblPopup.Visible = True
            timPopup.Enabled = True

            If IO.File.Exists(IO.Path.Combine(Application.StartupPath, "alarm.wav")) Then
                modSound.Play(IO.Path.Combine(Application.StartupPath, "alarm.wav"))
            Else
                UltraControlBase.PlaySound(SoundEvents.Error)
            End If

        Else

            lblPopup.Visible = False

            ' Only the first match is used, and a receipt with no match leaves _CustomerEntity
            ' Nothing, so the status branch below is skipped.
            _CustomerEntities.DBFind(True, CustomerEntityList.DBFindEnum.ByID, CustomerEntityID)

            If _CustomerEntities.Count > 0 Then
                _CustomerEntity = _CustomerEntities(0)

                ' An empty _FirstSiteID means no site has been recorded yet, so this scan records
                ' it instead of comparing.
                If _FirstSiteID <> "" Then
                    If _FirstSiteID <> _CustomerEntity.CustomerSiteID Then
                        lblPopup.Text = "The Customer Site for this Order is different than the first scan."
                        lblPopup.Visible = True
                        timPopup.Enabled = True
                    End If
                Else
                    _FirstSiteID = _CustomerEntity.CustomerSiteID
                End If
                lblCustomerEntity.Text = _CustomerEntity.DisplayName & " " & _CustomerEntity.DisplayLocation
            Else
                _CustomerEntity = Nothing
            End If

            If _CustomerEntity IsNot Nothing Then

                Dim Transactions As New TransactionList
                Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _CustomerEntity.TransactionID)

                Dim tran As Transaction = Transactions(0)

                ' Age is measured in days since the transaction was posted; with a limit of 3, a
                ' receipt posted 4 days ago gives 4 < 3 False and is refused, while one posted 2.5
                ' days ago loads.
                If (Date.Now - tran.DatePosted).TotalDays < Globals.GlobalSettings.UserOptions.MaxOrderVerifyReceiptAge Then

                    ' In normal mode the current user claims the order by writing their UserID to
                    ' it at once, replacing any earlier user with a warning; officer mode only
                    ' reads the verified state and may print.
                    If Not _IsOfficerVerify Then
                        If Not _CustomerEntity.IsVerified Then
                            If _CustomerEntity.UserID <> 0 Then
                                ' Skips the takeover message while another popup is still
                                ' blinking, so the earlier message is not replaced.
                                If Not timPopup.Enabled Then
                                    lblPopup.Text = "Order previously attempted.  Current user taking over."
                                    UltraControlBase.PlaySound(SoundEvents.Warning)
                                    timPopup.Enabled = True
                                End If


                            End If
                            _CustomerEntity.UserID = Globals.GlobalSettings.CurrentUser.UserID
                            _CustomerEntity.DBUpdate(Nothing)
                        Else
                            lblPopup.Text = "Order has already been verified"
                            UltraControlBase.PlaySound(SoundEvents.Warning)
                            timPopup.Enabled = True
                        End If
                    Else
                        If _CustomerEntity.IsVerified Then
                            lblVerified.Text = "COMPLETE"
                            lblVerified.Appearance.ForeColor = Color.Green
                            If Globals.GlobalSettings.UserOptions.PrintReceiptOnOrderVerify Then
                                PrintReceipt()
                            End If
                        Else
                            lblVerified.Text = "INCOMPLETE"
                            lblVerified.Appearance.ForeColor = Color.Crimson
                        End If
                    End If
                Else
                    _ReceiptMaxAgeReached = True
                    lblPopup.Text = "Max Age of Receipt Reached. Please Try Again"
                    UltraControlBase.PlaySound(SoundEvents.Warning)
                    timPopup.Enabled = True
                End If
            End If


            ' A refused receipt leaves the grid and the current lines as they were.
            If Not _ReceiptMaxAgeReached Then
                If IsInteger(CustomerEntityID) Or CustomerEntityID = "-1" Then
                    lblPopup.Visible = False
                    InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByCustomerEntityID, CustomerEntityID)
                    ' Must run before the copy below, because the SKU values it writes are what
                    ' the filter strings select on.
                    PickListFilter(InventoryDetails)
                    If InventoryDetails.Count = 0 And CustomerEntityID <> "-1" Then
                        lblPopup.Text = "No items on receipt number " & CustomerEntityID & "."
                        lblPopup.Visible = True
                        timPopup.Enabled = True
                        UltraControlBase.PlaySound(Infragistics.Win.SoundEvents.Warning)
                        GoodScan = False
                    Else
                        _DisplayInventoryDetails = New InventoryDetailList
                        ' With pick-list verification off, only lines whose product is not on a
                        ' pick list (SKU = 0) are shown; either way, lines with nothing ordered
                        ' are dropped.
                        If Not Globals.GlobalSettings.UserOptions.EnablePickListsOrderVerification Then
                            InventoryDetails.CopyInto(_DisplayInventoryDetails.BaseDataset, "SKU = 0 AND QtyOrdered > 0", DataViewRowState.CurrentRows)
                        Else
                            InventoryDetails.CopyInto(_DisplayInventoryDetails.BaseDataset, "QtyOrdered > 0", DataViewRowState.CurrentRows)
                        End If

                        ' Selection is cleared and the data source swapped inside
                        ' BeginUpdate/EndUpdate so the grid redraws once, after rebinding.
                        gridOrder.BeginUpdate()

                        If gridOrder.Selected IsNot Nothing Then
                            If gridOrder.Selected.Rows.Count > 0 Then
                                gridOrder.Selected.Rows.Clear()
                            End If
                        End If

                        gridOrder.Visible = True
                        For Each inv As InventoryDetail In _DisplayInventoryDetails
                            Dim ID = inv.ProductID
                        Next

                        gridOrder.DataSource = _DisplayInventoryDetails.ToList
                        gridOrder.DataBind()
                        gridOrder.EndUpdate()
                        gridOrder.Refresh()
                        ' The grid now shows the copy, while CheckGrid and CompleteVerification
                        ' update and save this reloaded InventoryDetails, matched by
                        ' InventoryDetailID.
                        InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByCustomerEntityID, CustomerEntityID)
                        GoodScan = True

                        ' "null" is the no-scan value: CheckGrid then only recolors rows and
                        ' recomputes _Verified, and raises no unknown-item popup.
                        CheckGrid("null")
                    End If
                Else
                    lblPopup.Text = "Invalid Receipt Barcode.  Try again, or key in manually"
                    lblPopup.Visible = True
                    If IO.File.Exists(IO.Path.Combine(Application.StartupPath, "alarm.wav")) Then
                        modSound.Play(IO.Path.Combine(Application.StartupPath, "alarm.wav"))
                    Else
                        UltraControlBase.PlaySound(SoundEvents.Error)
                    End If

                    timPopup.Enabled = True

                    UltraControlBase.PlaySound(Infragistics.Win.SoundEvents.Warning)
                    GoodScan = False
                End If
            End If
        End If

        Return GoodScan
    End Function

    ''' <summary>
    ''' Writes each line's PickList value from the customer site's price list into its SKU field,
    ''' which the callers then filter on as SKU = 0.
    ''' </summary>
    Private Sub PickListFilter(ByVal InventoryDetails As InventoryDetailList)
        Dim pp As ProductPrice
        Dim prices As ProductPriceList
        If InventoryDetails.Count > 0 Then
            ' The price list is picked from the first line's customer site, so every line is
            ' priced from that one list.
            prices = CType(Globals.GlobalSettings.CustomerSitePrices(Globals.GlobalSettings.CustomerSiteDetails.Find(InventoryDetails(0).CustomerSiteID).PriceListID), ProductPriceList)
        End If
        For Each inv As InventoryDetail In InventoryDetails
            pp = prices.Find(ProductPriceList.FindEnum.ByProductID, inv.ProductID)
            inv.SKU = pp.PickList
        Next

        If Not Globals.GlobalSettings.UserOptions.EnablePickListsOrderVerification Then
            InventoryDetails.ActivateFilter("SKU = 0", "", DataViewRowState.CurrentRows)
        End If
    End Sub

#End Region

#Region "Enable/Disable Blink Controls"

    ''' <summary>
    ''' Fixes the set of controls that flash during a popup; Start calls it once, and a second call
    ''' would add each control again.
    ''' </summary>
    Private Sub LoadBlinkControls()
        _BlinkControls.Add(lblBackground)
        _BlinkControls.Add(gridOrder)
        _BlinkControls.Add(lblReceiptNumber)
        _BlinkControls.Add(lblUPC)
        _BlinkControls.Add(lblTitle)
        _BlinkControls.Add(lblVerified)
    End Sub

    ''' <summary>
    ''' Labels take the color on Appearance, and the other entry, the grid, on
    ''' DisplayLayout.Appearance; the loop variable is untyped, so both properties are resolved at
    ''' run time.
    ''' </summary>
    Private Sub BlinkControls(ByVal Color As Color)
        Me.SuspendLayout()
        For Each obj In _BlinkControls
            If obj.GetType Is GetType(UltraLabel) Then
                obj.Appearance.BackColor = Color
            Else
                obj.DisplayLayout.Appearance.BackColor = Color
            End If
        Next
        Me.ResumeLayout()
    End Sub
#End Region

#Region "Initialize"
    ''' <summary>
    ''' Sets up the screen for one session and must run before scanning: blink list, product caches,
    ''' focus on the receipt box, and the grid sorted by stock location and then verified state.
    ''' </summary>
    Public Sub Start()
        LoadBlinkControls()
        LoadProducts()
        CurrentFocus = FocusEnum.Receipt
        txtCustomerEntityID.Focus()

        lblCustomerEntity.Text = ""

        gridOrder.Rows.Band.SortedColumns.Add(gridOrder.Rows.Band.Columns("Stock Location"), False)
        gridOrder.Rows.Band.SortedColumns.Add(gridOrder.Rows.Band.Columns("Is Verified"), False)
        gridOrder.Rows.Band.Columns("Stock Location").SortIndicator = UltraWinGrid.SortIndicator.Ascending
        gridOrder.Rows.Band.Columns("Is Verified").SortIndicator = UltraWinGrid.SortIndicator.Ascending

        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CustomerOrders) Then
            lblCustomerEntity.Visible = False
        End If

        ' Officer mode only views and prints, so Done, Start Over and the UPC input are hidden and
        ' the Print button shown.
        If _IsOfficerVerify Then
            cmdDone.Visible = False
            lblStartOver.Visible = False
            txtUPC.Visible = False
            lblUPC.Visible = False
            cmdPrint.Visible = True
        Else
            cmdPrint.Visible = False
        End If

        ' timRefocus is only enabled by a grid mouse click, so focus returns to the active box 15
        ' seconds after that click.
        timRefocus.Interval = 15000
    End Sub

    ''' <summary>
    ''' Loads products, UPCs and this inventory's stock locations into memory so per-row and
    ''' per-scan lookups need no query.
    ''' </summary>
    Private Sub LoadProducts()
        _Products.DBFind(True, ProductList.DBFindEnum.All, 0)
        _ProductUPCs.DBFind(ProductUPCList.DBFindEnum.All, 0)
        _InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)

    End Sub

#End Region

#Region "Grid Events"
    ''' <summary>
    ''' Fills each bound row's description, order code and stock location from the cached lists; on
    ''' a cache miss the list is reloaded once before the screen is closed with an error.
    ''' </summary>
    Private Sub gridOrder_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridOrder.InitializeRow
        Dim pr As Product
        Dim invprod As InventoryProduct

        If IsNumeric(e.Row.Cells("ProductID").Value) Then
            pr = _Products.Find(ProductList.FindEnum.ByProductID, e.Row.Cells("ProductID").Value)

            If pr Is Nothing Then
                _Products.DBFind(True, ProductList.DBFindEnum.All, 0)
                pr = _Products.Find(ProductList.FindEnum.ByProductID, e.Row.Cells("ProductID").Value)

                If pr Is Nothing Then
                    MsgBox("A referenced product cannot be found.", MsgBoxStyle.Critical)
                    CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
                End If

            End If
            If pr IsNot Nothing Then
                invprod = _InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, pr.ProductID)
                If invprod Is Nothing Then
                    _InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
                    invprod = _InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, pr.ProductID)

                    If invprod Is Nothing Then
                        MsgBox("A referenced inventory product cannot be found.", MsgBoxStyle.Critical)
                        CType(ParentForm, Form1).DisplayStack.CloseScreen(DisplayStack.DisplayScreenEnum.MenuPrint, False)
                    End If


                End If

                e.Row.Cells("Short Description").Value = pr.ShortDescription
                e.Row.Cells("Order Code").Value = pr.OrderCode
                If invprod IsNot Nothing Then e.Row.Cells("Stock Location").Value = invprod.StockLocation

                ' A row with no shipped count starts at 0 and not verified, so CheckGrid's
                ' comparisons have a number to work with.
                If e.Row.Cells("QtyShipped").Text = "" Then
                    e.Row.Cells("Is Verified").Value = False
                    e.Row.Cells("QtyShipped").Value = 0
                End If
            End If

        End If

    End Sub

#End Region

#Region "Grid Checking"

    ''' <summary>
    ''' Counts one scan against the grid and recolors every row. With ordered 3 and shipped 1, a
    ''' matching scan makes shipped 2, still short, so the row turns OrangeRed; at shipped 3 the row
    ''' turns white and Is Verified becomes True, and a further scan only raises the "Too many
    ''' scanned" popup without counting.
    ''' </summary>
    Private Sub CheckGrid(ByVal UPCString As String)
        Dim i As Integer = 0
        Dim pu As ProductUPC
        Dim ItemIsOnOrder As Boolean = False
        Dim PopupOrBeep As Boolean = False
        _Verified = True

        ' The UPC is resolved to a product once; every row is then compared by ProductID, and the
        ' loop also runs when no product matched so all rows are still recolored.
        pu = _ProductUPCs.Find(ProductUPCList.FindEnum.ByUPC, UPCString)

        gridOrder.Selected.Rows.Clear()

        For i = 0 To gridOrder.Rows.Count - 1
            If pu IsNot Nothing Then
                If gridOrder.Rows(i).Cells("ProductID").Text = pu.ProductID Then

                    If gridOrder.Rows(i).Cells("QtyShipped").Value < gridOrder.Rows(i).Cells("QtyOrdered").Value Then

                        gridOrder.Rows(i).Cells("QtyShipped").Value += 1
                        ' The same increment is made on InventoryDetails, the list that
                        ' CompleteVerification saves; the grid rows alone are not written back.
                        InventoryDetails.Find(InventoryDetailList.FindEnum.ByInventoryDetailID, gridOrder.Rows(i).Cells("InventoryDetailID").Value).QtyShipped += 1

                    ElseIf gridOrder.Rows(i).Cells("QtyShipped").Value = gridOrder.Rows(i).Cells("QtyOrdered").Value Then
                        lblPopup.Text = gridOrder.Rows(i).Cells("Short Description").Text & ":  Too many scanned.  Verify amount."
                        lblPopup.Visible = True
                        timPopup.Enabled = True
                        PopupOrBeep = True
                    End If

                    ItemIsOnOrder = True
                End If
            End If


            ' Short rows keep _Verified False: rows with some items scanned turn OrangeRed and
            ' rows with none turn Crimson.
            If gridOrder.Rows(i).Cells("QtyShipped").Value < gridOrder.Rows(i).Cells("QtyOrdered").Value Then
                If gridOrder.Rows(i).Cells("QtyShipped").Value > gridOrder.Rows(i).Cells("QtyOrdered").Value Then
                ElseIf gridOrder.Rows(i).Cells("QtyShipped").Value > 0 Then
                    gridOrder.Rows(i).Appearance.BackColor = Color.OrangeRed
                    gridOrder.Rows(i).Appearance.ForeColor = Color.White
                Else
                    gridOrder.Rows(i).Appearance.BackColor = Color.Crimson
                    gridOrder.Rows(i).Appearance.ForeColor = Color.White
                End If
                _Verified = False
            Else
                gridOrder.Rows(i).Appearance.BackColor = Color.White
                gridOrder.Rows(i).Appearance.ForeColor = Color.Black
                gridOrder.Rows(i).Selected = False
                gridOrder.Rows(i).Cells("Is Verified").Value = True
            End If
        Next i

        ' An empty grid never counts as complete.
        If gridOrder.Rows.Count = 0 Then
            _Verified = False
        End If

        If _Verified Then
            lblVerified.Text = "COMPLETE"
            lblVerified.Appearance.ForeColor = Color.Green
        Else
            lblVerified.Text = "INCOMPLETE"
            lblVerified.Appearance.ForeColor = Color.Crimson
        End If

        ' Skipped for the "null" value, so a rescan without a UPC never raises the not-on-order
        ' popup.
        If Not ItemIsOnOrder And UPCString <> "null" Then

            If pu IsNot Nothing Then

                Dim p As Product = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, pu.ProductID)
                If p IsNot Nothing Then
                    lblPopup.Text = "Item not on order: " & p.ShortDescription
                End If

            Else
                lblPopup.Text = "Unknown Item with UPC " & UPCString
            End If


            lblPopup.Visible = True
            timPopup.Enabled = True
            PopupOrBeep = True

        End If

        If PopupOrBeep And IO.File.Exists(IO.Path.Combine(Application.StartupPath, "alarm.wav")) Then
            modSound.Play(IO.Path.Combine(Application.StartupPath, "alarm.wav"))
        Else
            UltraControlBase.PlaySound(SoundEvents.Error)
        End If

        ' Re-sorting on Is Verified ascending puts unfinished rows above finished ones after every
        ' scan.
        gridOrder.Rows.Band.SortedColumns.Clear()
        gridOrder.Rows.Band.SortedColumns.Add(gridOrder.Rows.Band.Columns("Is Verified"), False)
        gridOrder.Rows.Band.Columns("Is Verified").SortIndicator = UltraWinGrid.SortIndicator.Ascending

    End Sub


#End Region

#Region "TextBox Events"
    ''' <summary>
    ''' Enter submits the receipt box. Text of two or more characters starting with "RC", in any
    ''' case, is a receipt barcode with the prefix removed, "BC" sets the box code, and anything
    ''' else is tried as a bare receipt number; the length check keeps Substring(0, 2) from failing
    ''' on one character.
    ''' </summary>
    Private Sub txtCustomerEntityID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustomerEntityID.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            Dim GoodScan As Boolean

            If txtCustomerEntityID.Text.Length > 1 AndAlso txtCustomerEntityID.Text.Substring(0, 2).ToUpper = "RC" Then
                GoodScan = LoadInventoryDetailsGrid(txtCustomerEntityID.Text.Substring(2))
                ' The box is left showing the receipt number without its prefix.
                txtCustomerEntityID.Text = txtCustomerEntityID.Text.Substring(2)
            ElseIf txtCustomerEntityID.Text.Length > 1 AndAlso txtCustomerEntityID.Text.Substring(0, 2).ToUpper = "BC" Then
                _BoxCode = txtCustomerEntityID.Text.Substring(2)
                lblTitle.Text = "Box " & _BoxCode
                GoodScan = True
            Else
                GoodScan = LoadInventoryDetailsGrid(txtCustomerEntityID.Text)
            End If


            ' A good load moves focus to the UPC box; a failed load, or officer mode, clears the
            ' receipt box and keeps focus on it.
            If GoodScan And Not _IsOfficerVerify Then
                CurrentFocus = FocusEnum.UPC
                txtUPC.Focus()
                txtUPC.SelectAll()
            Else
                CurrentFocus = FocusEnum.Receipt
                txtCustomerEntityID.Text = ""
                txtCustomerEntityID.Focus()
            End If


            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter submits a scan. Order of tests: "RC" closes the current order with its present state
    ''' and loads the new one, "BC" sets the box code, the word COMPLETE completes the order, an
    ''' order already complete or verified only shows a message, and anything else is counted by
    ''' CheckGrid.
    ''' </summary>
    Private Sub txtUPC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUPC.KeyPress
        Dim CompleteCheck As Boolean = False

        If e.KeyChar = ControlChars.Cr Then
            txtUPC.SelectAll()

            If txtUPC.Text.Length > 1 AndAlso txtUPC.Text.Substring(0, 2).ToUpper = "RC" Then
                Dim ID As String = txtUPC.Text.Substring(2)
                _ConfirmComplete = False
                ' The open order is saved and closed before the new receipt loads, so scanning the
                ' next receipt also completes the current one.
                CompleteVerification(_Verified)
                LoadInventoryDetailsGrid(ID)
                txtCustomerEntityID.Text = ID
                CurrentFocus = FocusEnum.UPC
                txtUPC.Focus()
                txtUPC.SelectAll()

            ElseIf txtUPC.Text.Length > 1 AndAlso txtUPC.Text.Substring(0, 2).ToUpper = "BC" Then
                _BoxCode = txtUPC.Text.Substring(2)
                lblTitle.Text = "Box " & _BoxCode

            ElseIf txtUPC.Text.ToUpper = "COMPLETE" Then
                CompleteVerification(_Verified)
            ElseIf lblVerified.Text = "COMPLETE" OrElse (_CustomerEntity IsNot Nothing AndAlso _CustomerEntity.IsVerified AndAlso Not Globals.GlobalSettings.UserOptions.EnablePickListsOrderVerification) Then
                CompleteCheck = True
                If lblVerified.Text = "COMPLETE" Then
                    lblPopup.Text = "THE ORDER HAS ALREADY BEEN COMPLETED"
                    timPopup.Enabled = True
                Else
                    lblPopup.Text = "THE ORDER HAS ALREADY BEEN VERIFIED"
                    timPopup.Enabled = True
                End If

            ElseIf Not CompleteCheck Then
                CheckGrid(txtUPC.Text)
            Else

                If Globals.GlobalSettings.UserOptions.EnablePickListsOrderVerification Then
                    CheckGrid(txtUPC.Text)
                End If
            End If

            e.Handled = True
        End If
    End Sub

#End Region

#Region "Popup Timers"
    ''' <summary>
    ''' Tick counter for timMessage: ticks 1 to 5 toggle the message, tick 10 hides it, resets the
    ''' counter, stops the timer and rechecks the grid.
    ''' </summary>
    Dim cx As Integer
    Private Sub timMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timMessage.Tick
        cx = cx + 1

        If cx <= 5 Then
            lblMessage.Visible = Not lblMessage.Visible
        End If

        If cx = 10 Then
            lblMessage.Visible = False
            cx = 0

            timMessage.Enabled = False
            CheckGrid("null")
        End If
    End Sub

    ''' <summary>
    ''' Tick counter for timPopup: ticks 1 to 7 toggle the popup and flash the blink controls
    ''' between Crimson and White; tick 8 restores white, resets the counter, stops the timer and
    ''' leaves the popup shown.
    ''' </summary>
    Dim cy As Integer
    Private Sub timPopup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPopup.Tick
        cy = cy + 1

        If cy <= 7 Then
            lblPopup.Visible = Not lblPopup.Visible

            ' The grid's current back color decides the next flash color, so each tick flips
            ' between the two.
            If gridOrder.DisplayLayout.Appearance.BackColor = Color.White Then
                BlinkControls(Color.Crimson)
            Else
                BlinkControls(Color.White)
            End If
        Else
            BlinkControls(Color.White)
            cy = 0
            timPopup.Enabled = False
            lblPopup.Visible = True
        End If
    End Sub

#End Region

#Region "Done Button Click"
    ''' <summary>
    ''' Done needs two clicks when the order is incomplete: the first warns and sets
    ''' _ConfirmComplete, the second completes the order anyway, saved as verified.
    ''' </summary>
    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        If _CustomerEntity IsNot Nothing Then
            If _ReceiptMaxAgeReached = False Then
                If _Verified = False And _ConfirmComplete = True Then
                    CompleteVerification(True)
                ElseIf _Verified = False And _ConfirmComplete = False Then
                    lblPopup.Text = "Order Not Verified.  If you still want to complete, click Done again."
                    UltraControlBase.PlaySound(SoundEvents.Error)
                    timPopup.Enabled = True
                    _ConfirmComplete = True
                ElseIf _Verified = True Then
                    CompleteVerification(True)

                End If
            End If
        End If
    End Sub

#End Region

#Region "Leave UPC and Receipt TextBoxes"
    ''' <summary>
    ''' Keeps the cursor in the UPC box while scanning, so a scanner's input always lands there
    ''' unless the grid was just clicked.
    ''' </summary>
    Private Sub txtUPC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUPC.Leave
        If CurrentFocus = FocusEnum.UPC And Not _GridClicked Then
            txtUPC.Focus()
            txtUPC.SelectAll()
        End If
    End Sub

    Private Sub txtCustomerEntityID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustomerEntityID.Leave
        If CurrentFocus = FocusEnum.Receipt And Not _GridClicked Then
            txtCustomerEntityID.Focus()
            txtCustomerEntityID.SelectAll()
        End If
    End Sub

#End Region

#Region "CompleteVerification"
    ''' <summary>
    ''' Completes without the start-over marker.
    ''' </summary>
    Private Sub CompleteVerification(ByVal IsVerified As Boolean)
        CompleteVerification(IsVerified, False)
    End Sub


    ''' <summary>
    ''' Saves the scanned counts and the order's state, prints if enabled, then clears the screen
    ''' for the next receipt. An unverified order gets the date 1/1/1900, and a start over also
    ''' records the supervisor who allowed it.
    ''' </summary>
    Private Sub CompleteVerification(ByVal IsVerified As Boolean, ByVal IsStartOver As Boolean)

        ' Saves the counts held in InventoryDetails before the grid is cleared below.
        InventoryDetails.DBUpdate()

        If _CustomerEntity IsNot Nothing Then
            _CustomerEntity.UserID = Globals.GlobalSettings.CurrentUser.UserID
            _CustomerEntity.IsVerified = IsVerified
            If IsVerified Then
                _CustomerEntity.DateVerified = Date.Now
            Else
                _CustomerEntity.DateVerified = #1/1/1900#
            End If

            _CustomerEntity.BoxCode = _BoxCode

            If IsStartOver Then
                _CustomerEntity.StartOverUserID = Supervisor.UserIDString
            End If
            _CustomerEntity.DBUpdate(Nothing)


            ' A forced completion through Done's second click also prints, because
            ' _ConfirmComplete is still True at this point.
            If (IsVerified OrElse _ConfirmComplete) And Globals.GlobalSettings.UserOptions.PrintReceiptOnOrderVerify Then
                PrintReceipt()
            End If

            If IsVerified Then
                _FirstSiteID = _CustomerEntity.CustomerSiteID
            End If

            ' Passing -1 empties the grid through the normal load path; focus then returns to the
            ' receipt box.
            LoadInventoryDetailsGrid(-1)
            txtUPC.Text = ""
            txtCustomerEntityID.Text = ""
            lblCustomerEntity.Text = ""
            _BoxCode = ""
            lblTitle.Text = "Order Verification"
            CurrentFocus = FocusEnum.Receipt
            txtCustomerEntityID.Focus()
        End If

    End Sub

#End Region

#Region "Print Receipt"

    ''' <summary>
    ''' Looks up the invoice, its customer and that customer's details in turn, reusing each cached
    ''' list while its first item still matches, and prints only when all three are found; the copy
    ''' count comes from the customer's details.
    ''' </summary>
    Private Sub PrintReceipt()
        If _CustomerEntity Is Nothing Then Return

        If _Invoices.Count < 1 OrElse _Invoices(0).TransactionID <> _CustomerEntity.TransactionID Then
            _Invoices.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _CustomerEntity.TransactionID)
        End If

        If _Invoices.Count > 0 Then
            If _Customers.Count < 1 OrElse _Customers(0).EntityID <> _Invoices(0).PrimaryEntityID Then
                _Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Invoices(0).PrimaryEntityID)
            End If

            If _Customers.Count > 0 Then
                If _CustomerDetails.Count < 1 OrElse _CustomerDetails(0).EntityID <> _Customers(0).EntityID Then
                    _CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, _Customers(0).EntityID)
                End If

                If _CustomerDetails.Count > 0 Then
                    RunINVCustResReceipt("", ViewPrintEnum.Print, _Invoices(0), "", _CustomerDetails(0).ReportResReceiptCopies, 0, False, "", _CustomerEntity.CustomerEntityID)
                End If
            End If
        End If

    End Sub

#End Region

#Region "ReFocus to Panel Timer"

    ''' <summary>
    ''' One-shot: the timer disables itself, ends the grid-click grace period and returns focus to
    ''' whichever box CurrentFocus names.
    ''' </summary>
    Private Sub timrefocus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timRefocus.Tick
        timRefocus.Enabled = False
        _GridClicked = False

        If CurrentFocus = FocusEnum.Receipt Then
            txtCustomerEntityID.Focus()
        ElseIf CurrentFocus = FocusEnum.UPC Then
            txtUPC.Focus()
        ElseIf CurrentFocus = FocusEnum.SuperVisor Then
            txtUserIDCode.Focus()
        End If

    End Sub

#End Region

#Region "Grid KeyPress and MouseDown"
    ''' <summary>
    ''' Forwards a key typed while the grid has focus to the active box, replacing its text with
    ''' that one character. Codes 48 to 90 ('0' to 'Z') are taken for UPCs, and 48 to 122 ('0' to
    ''' 'z') for receipts, which lets the lowercase "rc"/"bc" prefixes through.
    ''' </summary>
    Private Sub gridOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridOrder.KeyPress
        _GridClicked = False
        If CurrentFocus = FocusEnum.UPC Then
            If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 90 Then
                txtUPC.Text = e.KeyChar
            End If
            txtUPC.Focus()
            ' Select(1, 0) puts the caret after the forwarded character so typing continues from
            ' there.
            txtUPC.Select(1, 0)
        ElseIf CurrentFocus = FocusEnum.Receipt Then
            If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 122 Then
                txtCustomerEntityID.Text = e.KeyChar
            End If
            txtCustomerEntityID.Focus()
            txtCustomerEntityID.Select(1, 0)
        End If
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Clicking the grid lets it keep focus until timRefocus fires 15 seconds later.
    ''' </summary>
    Private Sub gridOrder_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridOrder.MouseDown
        _GridClicked = True
        timRefocus.Enabled = True
    End Sub

#End Region

#Region "Start Over"

    ''' <summary>
    ''' With pick-list verification on, start over runs at once; otherwise a supervisor must scan an
    ''' ID first, and PreviousFocus is saved so Cancel can restore the active box.
    ''' </summary>
    Private Sub lblStartOver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStartOver.Click
        Dim Msg As MsgBoxResult
        If _ReceiptMaxAgeReached = True Then
            MsgBox("There is no order selected")
        Else
            Msg = MsgBox("This will erase all verification and start over on this order." & ControlChars.NewLine & ControlChars.NewLine & "Are you sure?", MsgBoxStyle.YesNoCancel, "Erase and start over?")

            If Msg = MsgBoxResult.Yes Then
                If Globals.GlobalSettings.UserOptions.EnablePickListsOrderVerification Then
                    startOver()
                Else
                    pnlScanSuperVisorID.Visible = True
                    pnlScanSuperVisorID.BringToFront()
                    PreviousFocus = CurrentFocus
                    CurrentFocus = FocusEnum.SuperVisor
                    txtUserIDCode.Focus()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Zeroes the shipped counts, saves the order as unverified with the start-over marker, then
    ''' reloads the same receipt for rescanning. With pick-list verification off, only lines whose
    ''' product has PickList = 0 are reset.
    ''' </summary>
    Private Sub startOver()
        Dim CustomerEntityID As Integer = -1


        Dim Pp As ProductPrice
        Dim PriceList As ProductPriceList
        Dim CurrentInventoryDetail As InventoryDetail
        If InventoryDetails.Count > 0 Then
            PriceList = CType(Globals.GlobalSettings.CustomerSitePrices(Globals.GlobalSettings.CustomerSiteDetails.Find(InventoryDetails(0).CustomerSiteID).PriceListID), ProductPriceList)
        End If

        ' The order number is taken from the lines that get reset; when none are reset it stays
        ' -1, and focus then returns to the receipt box instead.
        For Each CurrentInventoryDetail In InventoryDetails
            Pp = PriceList.Find(ProductPriceList.FindEnum.ByProductID, CurrentInventoryDetail.ProductID)
            If Pp.PickList = 0 OrElse Globals.GlobalSettings.UserOptions.EnablePickListsOrderVerification Then
                CurrentInventoryDetail.QtyShipped = 0
                CustomerEntityID = CurrentInventoryDetail.CustomerEntityID
            End If
        Next

        ' This save writes the zeroed counts and clears the screen, which is why the order is
        ' loaded again right after.
        CompleteVerification(False, True)
        LoadInventoryDetailsGrid(CustomerEntityID)
        If CustomerEntityID > 0 Then
            txtCustomerEntityID.Text = CustomerEntityID
            CurrentFocus = FocusEnum.UPC
            txtUPC.Focus()
            txtUPC.SelectAll()
        Else
            txtCustomerEntityID.Focus()
            CurrentFocus = FocusEnum.Receipt
        End If
        txtUserIDCode.Text = ""

    End Sub

#End Region

#Region "PrintReceipt"

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        PrintReceipt()
    End Sub

#End Region

#Region "UserID TextBox KeyPress"
    ''' <summary>
    ''' Enter looks up the scanned supervisor barcode; the first matching user is kept in Supervisor
    ''' for CompleteVerification's start-over marker, and blank or unknown codes clear the box for
    ''' another scan.
    ''' </summary>
    Private Sub txtUserIDCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUserIDCode.KeyPress
        If e.KeyChar = ControlChars.Cr Then


            If txtUserIDCode.Text.Trim.Length = 0 Then
                txtUserIDCode.Text = ""
                MsgBox("No SupervisorCode entered.  Please scan ID again.")
            Else
                Supervisors.DBFind(True, UserList.DBFindEnum.ByBarcode, txtUserIDCode.Text)

                If Supervisors IsNot Nothing AndAlso Supervisors.Count > 0 Then
                    Supervisor = Supervisors(0)
                Else
                    Supervisor = Nothing

                End If

                If Supervisor IsNot Nothing Then
                    pnlScanSuperVisorID.Visible = False
                    startOver()
                Else
                    txtUserIDCode.Text = ""
                    MsgBox("Invalid SupervisorCode.  Please scan ID again.")
                End If
            End If
        End If
    End Sub

#End Region

#Region "Cancel Start Over"

    ''' <summary>
    ''' Closes the supervisor panel without starting over and hands focus tracking back to the box
    ''' that was active before.
    ''' </summary>
    Private Sub lblCancelStartOver_Click(sender As Object, e As EventArgs) Handles lblCancelStartOver.Click
        pnlScanSuperVisorID.Visible = False
        CurrentFocus = PreviousFocus
        txtUserIDCode.Text = ""
    End Sub
#End Region
End Class
