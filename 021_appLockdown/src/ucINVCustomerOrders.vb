' Shows one active customer's orders in one grid and the product lines of the selected order in a
' second grid. Start fills the customer box, and any change of customer or of the finalized toggle
' reloads the orders through LoadOrders. Selecting an order loads its lines. The three lists are
' fields reused on each load.
Imports libLockdown

''' <summary>
''' Customer > Orders: the orders and credits of one customer site, open ones first, with the
''' product lines of the selected order.
''' </summary>
Public Class ucINVCustomerOrders
    Private _Customers As New FinancialEntityList
    Private _Orders As New InvoiceList
    Private _Lines As New InvoiceDetailList
    ''' <summary>
    ''' False shows only orders not yet finalized; clicking the label flips it.
    ''' </summary>
    Private _ShowFinalized As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Start()
        ' Each Start goes back to open orders only, whatever the toggle was before.
        _ShowFinalized = False
        lblShowFinalized.Text = "Show Finalized"
        _Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        ' Only active customers are listed, sorted by name.
        _Customers.ActivateFilter("IsActive=1", "Name ASC", DataViewRowState.CurrentRows)
        cmbCustomer.Items.Clear()
        For Each customer As FinancialEntity In _Customers
            cmbCustomer.Items.Add(customer, customer.DisplayName)
        Next
        ' With no active customers nothing is selected, and the grids keep what they showed.
        If cmbCustomer.Items.Count > 0 Then cmbCustomer.SelectedIndex = 0
    End Sub

    Private Sub cmbCustomer_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectionChanged
        LoadOrders()
    End Sub

    ''' <summary>
    ''' Open orders only, unless finalized ones are asked for too; newest first.
    ''' </summary>
    Private Sub LoadOrders()
        ' Clears the lines grid first so the previous order's lines don't remain under a new order
        ' list.
        gridLines.DataSource = Nothing
        If cmbCustomer.SelectedItem Is Nothing Then Exit Sub
        Dim customer As FinancialEntity = cmbCustomer.SelectedItem.DataValue
        If _ShowFinalized Then
            _Orders.DBFind(InvoiceList.DBFindEnum.AllByCustomerSiteID, customer.EntityID)
        Else
            _Orders.DBFind(InvoiceList.DBFindEnum.AllNotFinalizedWithCustomerSiteID, customer.EntityID)
        End If
        ' No row filter is applied, and the highest InvoiceID comes first.
        _Orders.ActivateFilter("", "InvoiceID DESC", DataViewRowState.CurrentRows)
        gridOrders.DataSource = _Orders
        gridOrders.DataBind()
    End Sub

    Private Sub gridOrders_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles gridOrders.AfterSelectChange
        If gridOrders.Selected.Rows.Count = 0 Then Exit Sub
        ' Loads the lines of the first selected order, by the value of its InvoiceID cell.
        _Lines.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, gridOrders.Selected.Rows(0).Cells("InvoiceID").Value)
        gridLines.DataSource = _Lines
        gridLines.DataBind()
    End Sub

    Private Sub lblShowFinalized_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowFinalized.Click
        _ShowFinalized = Not _ShowFinalized
        ' The label names what the next click will do.
        If _ShowFinalized Then lblShowFinalized.Text = "Hide Finalized" Else lblShowFinalized.Text = "Show Finalized"
        LoadOrders()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub
End Class
