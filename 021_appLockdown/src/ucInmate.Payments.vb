Imports libLockdown

''' <summary>
''' The per diem customer of the resident, the Payments tab and the reopen prompt.
''' </summary>
Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' With per diem invoicing on, the resident's per diem customer is chosen from the customers.
    ''' </summary>
    Private Sub LoadPayForStayCombo()
        Dim Enabled As Boolean = GlobalSettings.UserOptions.PerDiemInvoicingEnabled
        lblPayForStay.Visible = Enabled
        cmbPayForStay.Visible = Enabled
        picPerDiemEdit.Visible = Enabled
        If Not Enabled Then Exit Sub

        cmbPayForStay.Items.Clear()
        cmbPayForStay.Items.Add(New Infragistics.Win.ValueListItem With {.DisplayText = "(None)", .DataValue = 0})
        Dim Customers As New FinancialEntityList
        Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        For Each Customer As FinancialEntity In Customers
            cmbPayForStay.Items.Add(New Infragistics.Win.ValueListItem With {.DisplayText = Customer.DisplayName, .DataValue = CInt(Customer.EntityID)})
        Next
        DisplayPayForStay()
    End Sub

    Private Sub DisplayPayForStay()
        If _Inmate Is Nothing Then Exit Sub
        For i As Integer = 0 To cmbPayForStay.Items.Count - 1
            If CInt(cmbPayForStay.Items(i).DataValue) = _Inmate.PerDiemCustomerID Then cmbPayForStay.SelectedIndex = i
        Next
    End Sub

    Private Sub cmbPayForStay_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPayForStay.SelectionChanged
        If _Inmate Is Nothing OrElse cmbPayForStay.SelectedItem Is Nothing Then Exit Sub
        _Inmate.PerDiemCustomerID = CInt(cmbPayForStay.SelectedItem.DataValue)
    End Sub

    Private Sub picPerDiemEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPerDiemEdit.Click
        If _Inmate Is Nothing OrElse _Inmate.EntityID < 1 Then Exit Sub
        Dim frm As New frmPerDiemEntry
        frm.Resident = _Inmate
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub

    ''' <summary>Opens the Payments tab with the resident's recurring payments.</summary>
    Private Sub ShowPayments()
        UltraTabControl1.SelectedTab = UltraTabControl1.Tabs("Payments")
        DisplayPayments()
    End Sub

    ''' <summary>Offers to reopen a closed resident who was just looked up.</summary>
    Private Sub PromptReopen()
        Dim Reopen As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = UltraExplorerBar1.Groups("Transactions").Items("Reopen")
        If Reopen.Visible Then
            UltraExplorerBar1_ItemClick(UltraExplorerBar1, New Infragistics.Win.UltraWinExplorerBar.ItemEventArgs(Reopen))
        End If
    End Sub

End Class
