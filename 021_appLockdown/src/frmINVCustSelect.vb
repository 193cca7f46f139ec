' Shows the active customer-group entities sorted by name and returns the one picked. Load queries
' the entities, then filters and binds them. Select or a double-click maps the chosen row's
' EntityID back to the loaded list, sets Customer and closes with OK, while Close clears Customer
' and returns Cancel.
Imports libLockdown

''' <summary>
''' Picks one active customer site. Customer stays Nothing when the dialog is cancelled.
''' </summary>
Public Class frmINVCustSelect
    Inherits System.Windows.Forms.Form

    Private _Customers As New FinancialEntityList

    Public Property Customer As FinancialEntity

    Public Sub New()
        InitializeComponent()
        Icon = My.Resources.Dude3Icon
    End Sub

    Private Sub frmINVCustSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Cleared on each load so a reused form holds no earlier pick.
        Customer = Nothing
        _Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        _Customers.ActivateFilter("IsActive=1", "Name ASC", DataViewRowState.CurrentRows)
        gridCustomers.DataSource = _Customers
        gridCustomers.DataBind()
    End Sub

    Private Sub SelectCustomer(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click, gridCustomers.DoubleClick
        ' With no row selected the dialog simply stays open.
        If gridCustomers.Selected.Rows.Count = 0 Then Exit Sub
        Customer = _Customers.Find(CLng(gridCustomers.Selected.Rows(0).Cells("EntityID").Value))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Customer = Nothing
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
