' Runs a screen for entering a resident's commissary order, or, in credit mode, for picking one of
' the resident's finalized orders and adding credit items. Resident and IsCredit must be set
' before Start is called. Start resolves the sale fund, customer site, inventory and optional
' period spending limit, then loads the resident's unposted preorders into the grid. Codes typed
' or scanned into nmCode go through SavePreorder into _PreorderList, and each change redraws the
' grid and the total labels. Saving checks the minimum and the blocking flag, writes the list,
' closes the screen and raises OrderPosted, OrderSaved or OrderCancel.
Imports appLockdown.LockdownGlobals
Imports libLockdown
Public Class ucOrders
    Private _Resident As FinancialEntity
    Private _SaleEntity As FinancialEntity
    ''' <summary>
    ''' Holds the resident's unposted preorder lines. LoadResidentInfo replaces it, AddPreorder
    ''' changes it in memory, and only cmdSave_Click writes it back with DBUpdate.
    ''' </summary>
    Private _PreorderList As New PreorderList

    Private _IsCredit As Boolean
    Public Property IsCredit() As Boolean
        Get
            Return _IsCredit
        End Get
        Set(value As Boolean)
            ' The setter only changes labels and whether the invoice picker shows.
            ' DisplayResidentOrders and Start read _IsCredit, so it must be set before Start for
            ' credit mode to load invoices.
            _IsCredit = value
            If _IsCredit = False Then
                lblPickInmate.Text = "Add Items to Order"
                lblOrderTitle.Text = "Current Order"
                cmbInvoices.Visible = False
                lblOrderSelect.Visible = False
            Else
                lblPickInmate.Text = "Add Items to Credit"
                lblOrderTitle.Text = "Original Order"
                cmbInvoices.Visible = True
                lblOrderSelect.Visible = True
            End If
        End Set
    End Property

    Private _Invoices As New InvoiceList
    Private _Invoice As New Invoice
    Private _InvDetails As New InvoiceDetailList

    Private _UPCs As New ProductUPCList
    Private _ResidentPrices As New ProductPriceList
    Private _CustomerSite As FinancialEntity
    Private _RestrictionDetails As New InvoiceDetailList

    Private _AmountRestriction As New Restriction
    Private _AmountLimits As New RestrictionLimitList
    ''' <summary>
    ''' _LimitedTotal is what the resident has already spent against the amount restriction since
    ''' the period start. _Limit is the amount allowed for the period. UpdateDisplay subtracts both,
    ''' plus the current order, to show the amount left.
    ''' </summary>
    Private _LimitedTotal As Long
    Private _Limit As Long
    Private _Inventory As FinancialEntity
    Private _InventoryProducts As InventoryProductList

    ''' <summary>
    ''' Credit mode only. It fills the picker with the resident's finalized orders, newest first.
    ''' Each item shows the short date, " : " and the reference, and carries the InvoiceID as its
    ''' value. The newest order is preselected so DisplayOriginalOrder has an invoice to load.
    ''' </summary>
    Private Sub DisplayResidentOrders()
        If _IsCredit Then
            cmbInvoices.Clear()
            Dim Inv As Invoice
            _Invoices.DBFind(InvoiceList.DBFindEnum.OrdersWithEntity, _Resident.EntityID)
            _Invoices.ActivateFilter("", "DateFinalized DESC", DataViewRowState.CurrentRows)
            For Each Inv In _Invoices
                Dim vli As New Infragistics.Win.ValueListItem
                vli.DisplayText = Inv.DateFinalized.ToShortDateString & " : " & Inv.Reference
                vli.DataValue = Inv.InvoiceID
                cmbInvoices.Items.Add(vli)
            Next
            If _Invoices.Count > 0 Then
                cmbInvoices.SelectedIndex = 0
            End If
        End If
    End Sub

    Public Sub Start()
        ' The blocking check runs before anything is loaded, so a blocked resident's screen is
        ' closed without touching the database.
        If IsOrderingBlocked(_Resident.ResidentIDString) Then
            MsgBox("Commissary ordering has been temporarily disabled.  Please try again later.")
            Dim tfg As New TFGlobals
            TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
            Return
        End If
        Dim Fund As FinancialEntity
        ' The loop does not stop at the first match, so if two funds share the default sale ID,
        ' the later one is used.
        For Each Fund In GlobalSettings.SiteFunds
            If Fund.EntityID = GlobalSettings.UserOptions.DefaultSaleEntityID Then
                _SaleEntity = Fund
            End If
        Next
        If GlobalSettings.UserOptions.PreorderRestrictionOverride = True Then
            ' Attached before the sale-fund check, so product restrictions raised during
            ' AddPreorder can prompt for an override. CmdClose_Click and cmdSave_Click detach it
            ' under the same option.
            AddHandler RestrictionCheck.RestrictionApplied, AddressOf Me.RestrictionAppliedHandler
        End If
        If _SaleEntity Is Nothing Then
            MsgBox("The commissary fund has not been setup in Program->Options->Accounts.  Contact technical support for assistance.", MsgBoxStyle.Exclamation)
            Return
        End If

        Dim sCustomer As New FinancialEntityList
        If GlobalSettings.UserOptions.FilterOrderPostByOnsiteCustomer Then
            _CustomerSite = GlobalSettings.OnsiteCustomer
        Else
            ' Indexing the first result throws when the lookup finds nothing, and the Catch turns
            ' that into the setup message.
            sCustomer.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _SaleEntity.CustomerID)
            Try
                _CustomerSite = sCustomer(0)
            Catch ex As Exception
                MessageBox.Show("No customer site has been defined for ordering.  Please contact technical support.")
                Exit Sub
            End Try
        End If

        Dim sInventory As New FinancialEntityList
        sInventory.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _SaleEntity.InventoryID)
        Try
            _Inventory = sInventory(0)
        Catch ex As Exception
            MessageBox.Show("No inventory has been defined for ordering.  Please contact technical support.")
            Exit Sub
        End Try

        ' This must run before ResetForm and LoadResidentInfo, because LoadResidentInfo ends in
        ' UpdateDisplay, which reads _AmountRestriction, _AmountLimits and _Limit.
        If GlobalSettings.UserOptions.WeeklyLimitRestrictionID <> 0 Then
            RestrictionTotalSetup()
        End If

        ResetForm()

        LoadResidentInfo()
        DisplayResidentOrders()

        If _IsCredit Then
            DisplayOriginalOrder()
        End If
        nmCode.MaxValue = 9999999999999
        nmCode.Focus()
        ' Loads the UPC list that nmCode_KeyPress searches when a code above ProductOrderCodeMax
        ' is entered.
        _UPCs.DBFind(ProductUPCList.DBFindEnum.ByUPC, 0)
        ' Resident prices and inventory products are passed to every AddPreorder call, so they
        ' must be loaded before the first code is entered.
        _ResidentPrices = _Resident.GetResidentPrices(_CustomerSite)
        _InventoryProducts = _Inventory.GetInventoryProducts

        If _CustomerSite Is Nothing Then
            MsgBox("No customer site has been defined for ordering.  Please contact technical support.", MsgBoxStyle.Critical)
        End If
        If _ResidentPrices Is Nothing Then
            MsgBox("No pricelist has been set on the customer site.  Please contact technical support.", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' Loads the restriction chosen in options and its TotalAllProducts limit. It then sums the
    ''' resident's invoice details from the start of that limit's period until now into
    ''' _LimitedTotal.
    ''' </summary>
    Private Sub RestrictionTotalSetup()

        lblLimitAmount.Visible = True
        lblLimitDescription.Visible = True
        Dim srs As New RestrictionList
        srs.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.WeeklyLimitRestrictionID)
        _AmountRestriction = srs.Item(0)


        _AmountLimits.DBFind(RestrictionLimitList.DBFindEnum.ByRestrictionID, _AmountRestriction.RestrictionID)
        Dim Member As RestrictionLimit
        Member = _AmountLimits.Find(RestrictionLimitList.FindEnum.ByType, RestrictionLimit.RestrictionLimitType.TotalAllProducts)
        ' The period start comes from the limit's Period, so the window moves with the
        ' restriction's period type.
        _RestrictionDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByOrderingEntity, _Resident.EntityID, 0, _AmountRestriction.PeriodDate(Member.Period), Date.Now)

        _RestrictionDetails.GetLimitedTotals("", 0, _AmountRestriction, _AmountLimits, 0, 0, 0, 0, 0, 0, _LimitedTotal)

        ' A negative total is clamped to zero. A total of -300 therefore counts as 0 and cannot
        ' push the remaining amount above _Limit.
        If _LimitedTotal < 0 Then
            _LimitedTotal = 0
        End If
        _Limit = Member.AmountPeriod
    End Sub


    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property

    Private Function LoadResidentInfo()
        _PreorderList = New PreorderList
        ' Only unposted preorders for this resident are loaded, so earlier saved but unposted
        ' items show up again when the screen reopens.
        _PreorderList.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, _Resident.EntityID)
        LoadPreOrderGrid()

        UcInmateStatus1.DisplayLocation = True
        UcInmateStatus1.Inmate = _Resident
        nmCode.Focus()
        UpdateDisplay()
    End Function

    ''' <summary>
    ''' An empty list hides the grid instead of binding it. Any other list is bound, its columns are
    ''' laid out, and then UpdateDisplay refreshes the totals.
    ''' </summary>
    Public Function LoadPreOrderGrid() As Object
        Try
            If _PreorderList.Count < 1 Then
                UltraGrid1.Visible = False
            Else
                UltraGrid1.Visible = True

                UltraGrid1.BeginUpdate()
                UltraGrid1.DataSource = _PreorderList
                With UltraGrid1.DisplayLayout.Bands(0)

                    Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn
                    ' Five columns stay visible and every other column is hidden. Product takes
                    ' 4/8 of the grid width and the other four take 1/8 each, which fills the
                    ' width. On an 800-wide grid that gives 100 each and 400 for Product. The
                    ' order is Code, Qty, Product, Price, SubTotal.
                    For Each col In .Columns
                        col.Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                        Select Case col.Key.Trim.ToUpper
                            Case "PRODUCTORDERCODE"
                                With col
                                    .Width = UltraGrid1.Width / 8
                                    .Header.VisiblePosition = 0
                                    .Header.Caption = "Code"
                                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                                End With
                            Case "QUANTITY"
                                With col
                                    .Width = UltraGrid1.Width / 8
                                    .Header.VisiblePosition = 1
                                    .Header.Caption = "Qty"
                                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                                End With
                            Case "PRODUCTSHORTDESCRIPTION"
                                With col
                                    .Width = (UltraGrid1.Width / 8) * 4
                                    .Header.VisiblePosition = 2
                                    .Header.Caption = "Product"
                                End With
                            Case "DISPLAYSALESUBTOTAL"
                                With col
                                    .Width = UltraGrid1.Width / 8
                                    .Header.VisiblePosition = 4
                                    .Header.Caption = "SubTotal"
                                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                                    .Format = "$ ######.00"
                                End With
                            Case "DISPLAYSALEPRICE"
                                With col
                                    .Width = UltraGrid1.Width / 8
                                    .Header.VisiblePosition = 3
                                    .Header.Caption = "Price"
                                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                                    .Format = "$ ######.00"
                                End With
                            Case Else
                                col.Hidden = True
                        End Select
                    Next
                End With
                UltraGrid1.DataBind()

                Dim uRow As Infragistics.Win.UltraWinGrid.UltraGridRow
                ' Lines with quantity 0 are hidden instead of removed. cmdDelete_Click deletes by
                ' setting a quantity of 0, so those lines stay in the list.
                For Each uRow In UltraGrid1.Rows
                    If uRow.Cells("Quantity").Value = 0 Then
                        uRow.Hidden = True
                    End If
                Next


                UltraGrid1.EndUpdate()
            End If
            UpdateDisplay()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Lockdown")
        End Try
    End Function

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ResetForm()
        If GlobalSettings.UserOptions.PreorderRestrictionOverride = True Then
            RemoveHandler RestrictionCheck.RestrictionApplied, AddressOf Me.RestrictionAppliedHandler
        End If
        Dim tfg As New TFGlobals
        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
        RaiseEvent OrderCancel(_Resident)
    End Sub

    Private Sub UltraGrid1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid1.KeyPress
        ' Enter toggles cell selection in the grid instead of the grid's default handling of the
        ' key.
        If e.KeyChar = Chr(13) Then
            UltraGrid1.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ToggleCellSel, False, False)
        End If
    End Sub

    Private Sub nmQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nmQty.KeyPress
        ' Enter saves only when both boxes hold numbers. It then resets the code to 0 and the
        ' quantity to 1 for the next entry. Unlike the scan path in nmCode_KeyPress, it passes
        ' False for AddToExisting.
        If e.KeyChar = Chr(13) And IsNumeric(nmCode.Text) And IsNumeric(nmQty.Text) Then
            Try
                SavePreorder(nmCode.Text, False)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            e.Handled = True
            nmCode.Value = 0
            nmQty.Value = 1
            nmCode.Focus()
        ElseIf e.KeyChar = Chr(13) Then
            nmCode.Focus()
        End If

    End Sub

    Private Sub RestrictionAppliedHandler(ByVal e As RestrictionCheck.RestrictionAppliedEventArgs)
        ' The answer is written back to e.Override, which the code that raised RestrictionApplied
        ' reads after the handler returns.
        If MessageBox.Show(e.Resident.ResidentIDString & " " & e.Resident.Name & Chr(13) & Chr(10) & "Product: " & e.Product.ShortDescription & " Requested: " & e.QtyOrdered & " Allowed: " & e.QtyAllowed & Chr(13) & Chr(10) & "Restricted By: " & e.Restriction.Name & Chr(13) & Chr(10) & "Would you like to override this restriction? ", "Override?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            e.Override = True
        Else
            e.Override = False
        End If
    End Sub

    Private Sub SavePreorder(ByVal Code As String, ByVal AddToExisting As Boolean)
        Dim Result As SetQuantityResponse
        Dim PreorderedProdID As Long
        ' The product is looked up by order code. An unknown code gives Nothing, and AddPreorder's
        ' Result reports what happened. PreorderedProdID comes back ByRef and is used below to
        ' select the affected row.
        Result = _PreorderList.AddPreorder(GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, Code), _
                                           _Resident, _SaleEntity, Code, CInt(nmQty.Text), PreorderedProdID, 0, AddToExisting, _
                                           _ResidentPrices, _CustomerSite, True, _InventoryProducts)
        ' The grid is rebound before the result is checked, so it shows the list's state even when
        ' the request was limited.
        LoadPreOrderGrid()
        ' When the request was not limited, the row for the product just added is made active and
        ' becomes the only selected row. Any other result beeps, shows the response's message and
        ' clears the selection.
        If Result.Type = SetQuantityResponse.SetQuantityResponseType.NotLimited Then
            UcInmateStatus1.ClearError()

            Dim uRow As Infragistics.Win.UltraWinGrid.UltraGridRow
            Try
                For Each uRow In UltraGrid1.Rows
                    If uRow.Cells("ProductID").Value = PreorderedProdID Then
                        UltraGrid1.ActiveRow = uRow
                        If Not UltraGrid1.Selected Is Nothing Then
                            If UltraGrid1.Selected.Rows.Count > 0 Then
                                UltraGrid1.Selected.Rows.Clear()
                            End If
                        End If
                        uRow.Selected = True
                    End If
                Next
            Catch ex As Exception

            End Try
        Else
            Beep()
            UcInmateStatus1.DisplayError(Result.ErrorMessage)
            UltraGrid1.Selected.Rows.Clear()
        End If
        UpdateDisplay()
    End Sub

    Private Sub UpdateDisplay()

        Dim SubTotal, Total, Taxes, Items As Integer
        ' The final True argument is passed the same way in every call here.
        ' CheckMinimumRequirement adds an extra False.
        _PreorderList.GetTotals("", 0, SubTotal, Taxes, Total, Items, True)

        lblSubtotal.Text = MoneyFormat(SubTotal)
        lblTaxes.Text = MoneyFormat(Taxes)
        lblTotal.Text = MoneyFormat(Total)

        lblItems.Text = Items & " Items"
        lblLines.Text = _PreorderList.Count() & " Lines"

        If GlobalSettings.UserOptions.WeeklyLimitRestrictionID <> 0 Then
            Dim LimitedItems As Integer
            ' Only the current order's limited amount is computed here. The earlier spending in
            ' _LimitedTotal is fixed when Start runs. For example, a limit of 5000, earlier
            ' spending of 1200 and this order's 800 show 3000 remaining.
            _PreorderList.GetLimitedTotals("", 0, _AmountRestriction, _AmountLimits, 0, 0, 0, 0, 0, 0, LimitedItems)
            lblLimitAmount.Text = MoneyFormat(_Limit - _LimitedTotal - LimitedItems)
        End If

    End Sub

    Private Sub ResetForm()
        nmCode.Value = 0
        nmQty.Value = 0
        UcInmateStatus1.ClearError()
    End Sub

    Private Sub nmCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nmCode.KeyPress
        If e.KeyChar = Chr(13) Then
            If nmCode.Text.Trim.Length > 0 Then
                Dim Obj As Object
                ' The UPC lookup runs on every Enter. It only matters when the code is above
                ' ProductOrderCodeMax.
                Obj = _UPCs.Find(ProductUPCList.FindEnum.ByUPC, nmCode.Text.Trim)

                ' There are three cases. A code above the maximum that matches a UPC is a scan and
                ' is added right away with AddToExisting True. A code at or below the maximum is
                ' an order code, so focus moves to the quantity box. A code above the maximum with
                ' no UPC match is rejected. With a maximum of 9999, typing 42 moves to quantity,
                ' and a matching 12-digit scan adds one unit at once.
                If nmCode.Text > GlobalSettings.UserOptions.ProductOrderCodeMax AndAlso Not Obj Is Nothing Then
                    Dim prod As Product
                    prod = GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByProductID, DirectCast(Obj, ProductUPC).ProductID)
                    ' A scan with an empty quantity box counts as one unit.
                    If nmQty.Text = "" Then
                        nmQty.Text = "1"
                    End If

                    If Not prod Is Nothing Then
                        SavePreorder(prod.OrderCode, True)
                    Else
                        ' When the UPC's product is not among the site products, code 0 is sent,
                        ' so AddPreorder's result supplies the error message.
                        SavePreorder(0, True)
                    End If
                    nmCode.Value = 0
                    nmQty.Value = 1
                    nmCode.Focus()
                ElseIf nmCode.Text <= GlobalSettings.UserOptions.ProductOrderCodeMax Then
                    nmQty.Value = 1
                    nmQty.Focus()
                Else
                    UcInmateStatus1.DisplayError("Bad Item Code")
                    Beep()
                    nmCode.Value = 0
                    nmCode.Focus()
                End If
            End If
        End If

    End Sub

    Private Sub ucOrders_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        nmCode.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' CheckMinimumRequirement returns True when the order is below the minimum, so True here
        ' stops the save. A minimum of 0 or less skips the check.
        Dim CheckMinimum As Boolean = False
        If GlobalSettings.UserOptions.MinimumOrder > 0 Then
            CheckMinimum = CheckMinimumRequirement(GlobalSettings.UserOptions.MinimumOrder)
        Else
            CheckMinimum = False
        End If

        If CheckMinimum Then
            Exit Sub
        End If


        ' Blocking is checked again at save time, because it may have turned on after Start. The
        ' list is kept so the user can retry.
        If IsOrderingBlocked(_Resident.ResidentIDString) Then
            MsgBox("Commissary ordering has been temporarily disabled.  Please try again later.  If you close the form " & _
                   "now, you will have to start over.", MsgBoxStyle.OkOnly)
            Return

        End If
        ' The grid is pointed at an empty list before the update, so it is no longer bound to
        ' _PreorderList while that list is written.
        UltraGrid1.DataSource = New PreorderList
        _PreorderList.DBUpdate()


        Dim tfg As New TFGlobals
        ' The screen closes before any event is raised, so event handlers run with this control
        ' already removed from the display stack.
        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)

        ' An order with no items raises OrderCancel instead of saving or posting. When the posting prompt
        ' is off, the order is always saved, never posted. No and Cancel at the prompt both save.
        Dim SubTotal, Total, Taxes, Items As Integer
        _PreorderList.GetTotals("", 0, SubTotal, Taxes, Total, Items, True)
        If Items > 0 Then
            Dim res As MsgBoxResult
            If GlobalSettings.UserOptions.CommissaryPostingPrompt = True Then
                res = MsgBox("Post this order and bill the resident now?" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                             "Select No if you aren't sure.", MsgBoxStyle.YesNoCancel, "Post or Save")
            Else
                res = MsgBoxResult.No
            End If

            If res = MsgBoxResult.Yes Then
                RaiseEvent OrderPosted(_Resident)
            Else
                RaiseEvent OrderSaved(Me, _Resident)

            End If
        Else
            RaiseEvent OrderCancel(_Resident)
        End If

        If GlobalSettings.UserOptions.PreorderRestrictionOverride = True Then
            RemoveHandler RestrictionCheck.RestrictionApplied, AddressOf Me.RestrictionAppliedHandler
        End If

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        ' Only the first selected row is deleted, even when several are selected.
        If UltraGrid1.Selected.Rows.Count > 0 Then
            Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow
            r = UltraGrid1.Selected.Rows(0)


            Dim res As Integer
            res = MessageBox.Show("Do you want to delete this item?" & Chr(13) & Chr(10) & _
                                   r.Cells("ProductOrderCode").Value & " " & r.Cells("ProductShortDescription").Value, _
                                   "Delete Preorder Item", MessageBoxButtons.YesNoCancel)
            If res = DialogResult.Cancel Or res = DialogResult.No Then
                Exit Sub
            End If

            If res = DialogResult.Yes Then
                Dim PreorderedProdID As Long

                ' Deleting means setting the product's quantity to 0 through AddPreorder. The row
                ' is then hidden locally instead of reloading the grid, which matches how
                ' LoadPreOrderGrid hides zero-quantity lines.
                _PreorderList.AddPreorder(GlobalSettings.GetSiteProduct(r.Cells("ProductOrderCode").Value), _
                                          _Resident, _SaleEntity, r.Cells("ProductOrderCode").Value, 0, _
                                          PreorderedProdID, False, _ResidentPrices, _CustomerSite, _InventoryProducts)

                UltraGrid1.Selected.Rows(0).Hidden = True
                UltraGrid1.Selected.Rows.Clear()
                UpdateDisplay()
            End If
        Else
            MessageBox.Show("There are no rows selected. Select rows first.")
        End If

    End Sub

    Private Sub CmdClose_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.GotFocus
        ' This works together with nmCode_Enter: the code box's tab index moves to 4 while Close
        ' has focus and goes back to 0 once the code box is entered.
        nmCode.TabIndex = 4
    End Sub

    Private Sub nmCode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmCode.Enter
        nmCode.TabIndex = 0
    End Sub
    ''' <summary>
    ''' The return value is inverted: True means the subtotal is below MinimumOrder and an error was
    ''' shown. With a minimum of 500 and a subtotal of 450, it returns True and the save is stopped.
    ''' </summary>
    Private Function CheckMinimumRequirement(ByVal MinimumOrder As Integer) As Boolean
        Dim SubTotal, Total, Taxes, Items As Integer
        Dim bReturn As Boolean = False

        _PreorderList.GetTotals("", 0, SubTotal, Taxes, Total, Items, True, False)
        If SubTotal < MinimumOrder Then
            bReturn = True
            UcInmateStatus1.DisplayError("Below Minimum Order Requirement")
            Beep()
        End If

        Return bReturn

    End Function

    Public Event OrderSaved(ByVal Sender As Object, ByVal Entity As FinancialEntity)
    Public Event OrderCancel(ByVal Entity As FinancialEntity)
    Public Event OrderPosted(ByVal Entity As FinancialEntity)

    Private Sub UltraGrid1_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles UltraGrid1.Error
        ' Setting Cancel suppresses the grid's own handling of data errors raised while binding or
        ' editing.
        e.Cancel = True
    End Sub

    Private Sub cmbInvoices_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvoices.SelectionChangeCommitted
        DisplayOriginalOrder()
        nmCode.Focus()
    End Sub

    Private Sub DisplayOriginalOrder()
        Dim OrigInvoiceID As Long
        ' With no invoice selected, or an ID no longer in _Invoices, the previously loaded
        ' _Invoice and _InvDetails stay unchanged.
        If cmbInvoices.SelectedIndex >= 0 Then
            OrigInvoiceID = cmbInvoices.SelectedItem.DataValue
            _Invoice = _Invoices.Find(OrigInvoiceID)
        Else
            Exit Sub
        End If


        If _Invoice Is Nothing Then
            Exit Sub
        End If

        ' InvoiceID is set on the list before DBFind, and DBFind itself receives only the
        ' resident's entity ID.
        _InvDetails.InvoiceID = OrigInvoiceID
        _InvDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByOrderingEntity, _Resident.EntityID)

    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        ' Starting a process with a web address as FileName opens the help page in the system's
        ' default handler.
        Dim p As New Process

        p.StartInfo.FileName = "http://www.help-portal.example/help/ResidentOrder.html"
        p.Start()
    End Sub
End Class
