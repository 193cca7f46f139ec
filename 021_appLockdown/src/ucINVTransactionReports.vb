' A user control that runs inventory transaction detail reports for one product at one inventory
' location over a date range, either on screen or to print. Start must run before use: it sets
' both date pickers to today, loads the active product list once, and fills the product and
' location combos. RunReports reads the current selections into the shared period fields, which
' PeriodSubTitle also reads. It then runs one report for each of up to three checked account
' types.
Imports libLockdown

Public Class ucINVTransactionReports
    Private Enum ResidentListType
        AllResidents = 1
        CurrentResidents = 2
        FormerResidents = 3
    End Enum
    ''' <summary>
    ''' Read from the location combo on each access, so every report uses the location selected when
    ''' it runs.
    ''' </summary>
    Private ReadOnly Property _Inventory() As libLockdown.FinancialEntity
        Get
            Return cmbInventoryLocations.SelectedItem.DataValue
        End Get
    End Property

    Private _Products As ProductList
    Private _Product As Product
    Private _StartDate, _EndDate As DateTime

    Public Sub Start()
        dtStartDate.Value = Date.Today()
        dtEndDate.Value = Date.Today()

        LoadProducts()
        LoadProductCombo()
        LoadInventoryLocationCombo(cmbInventoryLocations, lblInventoryLocation)
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub LoadProducts()
        ' The product list is loaded once and cached, so later calls to Start reuse the same
        ' products.
        If _Products Is Nothing Then
            _Products = New ProductList
            _Products.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
            ' Products are sorted by OrderCode ascending before the combo is filled from this
            ' list.
            _Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
        End If
    End Sub

    Private Sub LoadProductCombo()
        Dim oItem As Infragistics.Win.ValueListItem
        Dim oProduct As Product

        cmbProduct.Items.Clear()
        For Each oProduct In _Products
            oItem = New Infragistics.Win.ValueListItem()
            oItem.DisplayText = oProduct.OrderCode & "  " & oProduct.ShortDescription
            ' The Product object itself is stored as the item value, so RunReports can read it
            ' back without a lookup.
            oItem.DataValue = oProduct
            cmbProduct.Items.Add(oItem)
        Next

        ' Preselects the first product; an empty list leaves the index at -1, which RunReports
        ' rejects with a message.
        If cmbProduct.Items.Count > 0 Then
            cmbProduct.SelectedIndex = 0
        End If
    End Sub


    Private Function PeriodSubTitle() As String
        ' Uses the fields set by RunReports, so it only reflects the period of the last run.
        Return "Period " & _StartDate.ToShortDateString & " to " & _EndDate.ToShortDateString
    End Function

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim frm = New frmHelpDisplay
        frm.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        frm.Show()

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        Dim oInventoryList As New FinancialEntityList
        ' This list holds just the selected location's row and goes to every report in this run.
        oInventoryList.AddRow(CType(cmbInventoryLocations.SelectedItem.DataValue, FinancialEntity).DataRow)

        If cmbProduct.SelectedIndex < 0 Then
            MsgBox("Please select a product first.")
            Return
        Else
            _Product = cmbProduct.SelectedItem.DataValue
        End If

        If IsDate(dtStartDate.Text) Then
            _StartDate = CDate(dtStartDate.Text)
        Else
            ' An unreadable start date falls back to 1/1/1990; an unreadable end date falls back
            ' to the current time.
            _StartDate = CDate("1/1/1990")
        End If

        If IsDate(dtEndDate.Text) Then
            _EndDate = MaxDayDate(CDate(dtEndDate.Text))
        Else
            _EndDate = Now()
        End If

        ' Each checked box runs its own report, with the same product, location and period and a
        ' different account type; if none are checked, nothing runs and no message is shown.
        If chkOnHand.Checked = True Then
            RunInventoryTransDetailReport(Destination, _Product, _Inventory, AccountList.AccountType.INVENTORY_QTY_ONHAND,
                                          _StartDate, _EndDate, oInventoryList)
        End If

        If chkAvgCost.Checked = True Then
            RunInventoryTransDetailReport(Destination, _Product, _Inventory, AccountList.AccountType.INVENTORY_AVERAGE_COST,
                                          _StartDate, _EndDate, oInventoryList)
        End If

        If chkInventoryValue.Checked = True Then
            RunInventoryTransDetailReport(Destination, _Product, _Inventory, AccountList.AccountType.ASSET_INVENTORY,
                                          _StartDate, _EndDate, oInventoryList)
        End If
    End Sub
End Class
