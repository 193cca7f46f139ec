' Lets the user choose a purchase order file and an optional customer, then raises OrderSelected
' with both; the form does no import itself. Type is read only in the Load handler, to choose the
' title, so it must be set before the form is first shown.
Imports libLockdown

''' <summary>
''' Picks a purchase order file (and the customer site it belongs to, if any) and hands them to the
''' caller through OrderSelected; the caller does the import.
''' </summary>
Public Class frmINVImportPurchaseOrder
    Inherits System.Windows.Forms.Form

    Public Enum PurchaseOrderType
        PurchaseOrder = 0
        PurchaseOrderReceipt = 1
    End Enum

    Public Event OrderSelected(ByVal File As System.IO.FileInfo, ByVal Customer As FinancialEntity)

    Public Property Type As PurchaseOrderType = PurchaseOrderType.PurchaseOrder

    Public Sub New()
        InitializeComponent()
        Icon = My.Resources.TruckRedIcon
    End Sub

    Private Sub frmINVImportPurchaseOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Type = PurchaseOrderType.PurchaseOrderReceipt Then Text = "Import Purchase Order Receipt" Else Text = "Import Purchase Order"
        Dim customers As New FinancialEntityList
        customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        cmbCustomer.Items.Clear()
        ' The (None) entry carries Nothing as its data value and is selected after loading, so
        ' importing with no customer is the default.
        cmbCustomer.Items.Add(Nothing, "(None)")
        For Each customer As FinancialEntity In customers
            cmbCustomer.Items.Add(customer, customer.DisplayName)
        Next
        cmbCustomer.SelectedIndex = 0
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Using dlg As New OpenFileDialog
            dlg.FileName = txtFile.Text
            If dlg.ShowDialog(Me) = DialogResult.OK Then txtFile.Text = dlg.FileName
        End Using
    End Sub

    Private Sub cmdImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim file As New System.IO.FileInfo(txtFile.Text)
        ' A blank box, or a path with no file behind it, shows a warning and returns without
        ' raising the event.
        If txtFile.Text.Trim.Length = 0 OrElse Not file.Exists Then
            MsgBox("Choose the file to import.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim customer As FinancialEntity = Nothing
        If cmbCustomer.SelectedItem IsNot Nothing Then customer = cmbCustomer.SelectedItem.DataValue
        ' The form hides instead of closing, so the instance stays usable by the caller while it
        ' handles the event.
        Me.Hide()
        RaiseEvent OrderSelected(file, customer)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Hide()
    End Sub
End Class
