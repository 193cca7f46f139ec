' Edits one customer site together with its customer detail row and contacts, and saves all three.
' The caller assigns Customer before showing the form: the setter loads the detail row and
' contacts, and Load fills the price list and import format combos before UpdateDisplay copies the
' entity and detail into the controls. Change handlers raise flags: price list and rate edits on a
' saved customer set _WarnOnSave, which asks for confirmation on save, and a web pack code edit
' triggers a uniqueness check. Save copies the controls back, writes the entity first, then the
' detail row and contacts, and reloads the shared customer site list.
Imports libLockdown

Partial Public Class frmINVCustomerEdit
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.Dude3Icon
    End Sub

    ''' <summary>
    ''' The customer site being edited. Its first detail row holds the pricing, tax and report
    ''' settings; a customer without one gets a new row on save.
    ''' </summary>
    Public Property Customer() As FinancialEntity
        Get
            Return _Customer
        End Get
        Set(ByVal value As FinancialEntity)
            ' Handlers such as ToggleActive and cmdSave_Click use _Customer without checking it,
            ' so a missing customer is refused here.
            If value Is Nothing Then Throw New ArgumentException("Customer is Nothing.")
            _Customer = value
            _Details = New CustomerDetailList
            ' A new customer skips the lookup, so it always gets a new detail row.
            If Not _Customer.IsNew Then _Details.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, _Customer.EntityID)
            If _Details.Count > 0 Then _Detail = _Details.Item(0) Else _Detail = _Details.NewCustomerDetail
            ' Pending-change flags are cleared so a newly assigned customer starts with nothing to
            ' warn about or re-check.
            _BulkPriceListChanged = False
            _PriceListChanged = False
            _WebPackEmailCodeChanged = False

            ' For a name of "Main St" the title becomes "Main St-Customer"; a blank or
            ' whitespace-only name gives just "Customer".
            If _Customer.Name.Trim.Length > 0 Then Text = _Customer.Name + "-Customer" Else Text = "Customer"
            UcContactList1.IsNewEntity = _Customer.IsNew
            If Not _Customer.IsNew Then UcContactList1.LoadContacts(_Customer.EntityID)
        End Set
    End Property

    Private Sub frmINVCustomerEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim lists As New PriceListList
        lists.DBFind(PriceListList.DBFindEnum.All, 0)
        cmbPricelist.Items.Clear()
        cmbBulkPriceList.Items.Clear()
        ' Item value 0 stands for no bulk price list; the main price list combo has no such entry,
        ' so it offers only real lists.
        cmbBulkPriceList.Items.Add(0, "None")
        For Each list As PriceList In lists
            cmbPricelist.Items.Add(list.PriceListID, list.Name)
            cmbBulkPriceList.Items.Add(list.PriceListID, list.Name)
        Next
        cmbImportFormat.Items.Clear()
        ' Each value of OrderFormatEnum becomes an item whose text is the enum name.
        For Each fmt As TFOrderIO.OrderFormatEnum In [Enum].GetValues(GetType(TFOrderIO.OrderFormatEnum))
            cmbImportFormat.Items.Add(fmt, fmt.ToString)
        Next
        UpdateDisplay()
        ' Filling the rate boxes in UpdateDisplay can raise RatesChanged and set this flag, so it
        ' is cleared to avoid a warning when nothing was edited.
        _WarnOnSave = False
    End Sub

    Public Sub UpdateDisplay()
        ' Nothing is shown until a customer has been assigned.
        If _Customer Is Nothing Then Exit Sub
        txtName.Text = _Customer.Name
        txtChecksPaidTo.Text = _Customer.CheckPayTo
        txtComment.Text = _Customer.Comment
        txtCode.Text = _Detail.Code
        txtShipMethod.Text = _Detail.ShipMethod
        txtSalesRep.Text = _Detail.SalesRep
        cmbPricelist.Value = _Detail.PriceListID
        cmbBulkPriceList.Value = _Detail.BulkPricelistID
        cmbImportFormat.Value = _Detail.ImportFormat
        txtImportFolder.Text = _Detail.ImportFolder
        chkTaxOnInvoice.Checked = _Detail.IsTaxRemit
        chkBalanceOnReceipts.Checked = _Detail.IsBalanceOnResReceipt
        chkWholesaleOnInvoice.Checked = _Detail.IsWholesaleOnInvoice
        chkTaxColumnOnInvoice.Checked = _Detail.IsTaxColumnOnInvoice
        chkForeignReceipt.Checked = _Detail.UseForeignReceiptData
        chkWebPackCustomer.Checked = _Detail.IsWebPackCustomer
        chkWebserviceFileTransfer.Checked = _Detail.WebserviceFileTransfer
        txtWebPackEmailCode.Text = _Detail.WebPackEmailCode
        ' Rates are kept as fractions and shown as percentages.
        txtTaxRate.Text = (_Detail.TaxRatePercent * 100).ToString
        txtTaxRate2.Text = (_Detail.TaxRate2Percent * 100).ToString
        txtTaxRate3.Text = (_Detail.TaxRate3Percent * 100).ToString
        txtTaxRate4.Text = (_Detail.TaxRate4Percent * 100).ToString
        txtWebTaxRate.Text = (_Detail.WebTaxRatePercent * 100).ToString
        txtWebTaxRate2.Text = (_Detail.WebTaxRate2Percent * 100).ToString
        txtWebTaxRate3.Text = (_Detail.WebTaxRate3Percent * 100).ToString
        txtWebTaxRate4.Text = (_Detail.WebTaxRate4Percent * 100).ToString
        txtCommissionRate.Text = (_Detail.CommissionRatePercent * 100).ToString
        nmPerDiemRate.Value = _Detail.PerDiemRate
        DisplayActiveStatus()
        ' Setting txtWebPackEmailCode above can raise its ValueChanged handler; clearing the flag
        ' keeps the uniqueness check for real edits only.
        _WebPackEmailCodeChanged = False
    End Sub

    Private Sub DisplayActiveStatus()
        picActive.Visible = _Customer.IsActive
        lblActive.Visible = _Customer.IsActive
        picInactive.Visible = Not _Customer.IsActive
        lblInactive.Visible = Not _Customer.IsActive
    End Sub

    Private Sub ToggleActive(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInactive.Click, lblInactive.Click, picActive.Click, lblActive.Click
        ' Only the in-memory IsActive flips here; Save later reads the active state back from the
        ' visible indicator.
        _Customer.IsActive = Not _Customer.IsActive
        DisplayActiveStatus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmbPricelist_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPricelist.SelectionChangeCommitted
        _PriceListChanged = True
        ' Changing the main price list of a saved customer arms the save warning; new customers
        ' never get it.
        _WarnOnSave = Not _Customer.IsNew
    End Sub

    Private Sub cmbBulkPriceList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBulkPriceList.SelectionChangeCommitted
        ' A bulk price list change is recorded but does not arm the save warning.
        _BulkPriceListChanged = True
    End Sub

    ''' <summary>
    ''' The import folder is used only when an import format is chosen.
    ''' </summary>
    Private Sub cmbImportFormat_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbImportFormat.SelectionChangeCommitted
        txtImportFolder.Enabled = cmbImportFormat.SelectedItem IsNot Nothing
        cmdImportFolderBrowse.Enabled = txtImportFolder.Enabled
    End Sub

    Private Sub cmdImportFolderBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImportFolderBrowse.Click
        Using dlg As New FolderBrowserDialog
            dlg.SelectedPath = txtImportFolder.Text
            If dlg.ShowDialog(Me) = DialogResult.OK Then txtImportFolder.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub RatesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxRate.ValueChanged, txtTaxRate2.ValueChanged, txtTaxRate3.ValueChanged, txtTaxRate4.ValueChanged, txtCommissionRate.ValueChanged
        ' Rate edits warn only for saved customers; the null check skips events raised before a
        ' customer is assigned.
        If _Customer IsNot Nothing Then _WarnOnSave = Not _Customer.IsNew
    End Sub

    Private Sub txtWebPackEmailCode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWebPackEmailCode.ValueChanged
        _WebPackEmailCodeChanged = True
    End Sub

    Private Sub lblCreditReasons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCreditReasons.Click
        Dim Screen As New frmCreditReasons
        Screen.ShowDialog()
    End Sub

    Private Sub lblReportSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReportSettings.Click
        Dim Screen As New frmINVCustomerReceipts
        ' The report settings screen works on the detail row being edited here.
        Screen.CustomerDetail = _Detail
        Screen.ShowDialog()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If txtName.Text.Trim.Length = 0 Then
            MsgBox("Enter a customer name.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The confirmation appears only when a price list or rate was changed on a saved customer;
        ' answering No leaves the form open with its edits intact.
        If _WarnOnSave AndAlso MessageBox.Show("Historical reports may be inaccurate if tax rates, commission rate, or pricelist were changed during the reporting period. " &
                "Are you sure you want to save the changes?", "Lockdown", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If
        ' Only an edited, non-blank code is checked: any stored detail row with the same trimmed
        ' code but another EntityID blocks the save.
        If _WebPackEmailCodeChanged AndAlso txtWebPackEmailCode.Text.Trim.Length > 0 Then
            Dim same As New CustomerDetailList
            same.DBFind(CustomerDetailList.DBFindEnum.ByWebPackEmailCode, txtWebPackEmailCode.Text.Trim)
            For Each other As CustomerDetail In same
                If other.EntityID <> _Customer.EntityID Then
                    MsgBox("Another customer already uses this web pack code.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next
        End If

        Dim customerList As New FinancialEntityList
        Dim entity As FinancialEntity
        ' A new customer is saved through a fresh entity created by a FinancialEntityList and put
        ' in the customer group; an existing one is updated in place.
        If _Customer.IsNew Then
            entity = customerList.NewEntity
            entity.EntityGroup = FinancialEntity.EntityGroupEnum.Customer
        Else
            entity = _Customer
        End If
        entity.Name = txtName.Text.Trim
        entity.CheckPayTo = txtChecksPaidTo.Text
        entity.Comment = txtComment.Text
        ' Active state is taken from the indicator, which ToggleActive keeps in step with
        ' _Customer.IsActive.
        entity.IsActive = picActive.Visible

        _Detail.Code = txtCode.Text
        _Detail.ShipMethod = txtShipMethod.Text
        _Detail.SalesRep = txtSalesRep.Text
        ' A combo with no value leaves the stored ID unchanged rather than clearing it.
        If cmbPricelist.Value IsNot Nothing Then _Detail.PriceListID = cmbPricelist.Value
        If cmbBulkPriceList.Value IsNot Nothing Then _Detail.BulkPricelistID = cmbBulkPriceList.Value
        If cmbImportFormat.Value IsNot Nothing Then _Detail.ImportFormat = cmbImportFormat.Value
        _Detail.ImportFolder = txtImportFolder.Text
        _Detail.IsTaxRemit = chkTaxOnInvoice.Checked
        _Detail.IsBalanceOnResReceipt = chkBalanceOnReceipts.Checked
        _Detail.IsWholesaleOnInvoice = chkWholesaleOnInvoice.Checked
        _Detail.IsTaxColumnOnInvoice = chkTaxColumnOnInvoice.Checked
        _Detail.UseForeignReceiptData = chkForeignReceipt.Checked
        _Detail.IsWebPackCustomer = chkWebPackCustomer.Checked
        _Detail.WebserviceFileTransfer = chkWebserviceFileTransfer.Checked
        _Detail.WebPackEmailCode = txtWebPackEmailCode.Text.Trim
        ' Val reads the leading number, so "8.25" saves as 0.0825, and text that does not start
        ' with a number saves as 0.
        _Detail.TaxRatePercent = Val(txtTaxRate.Text) / 100
        _Detail.TaxRate2Percent = Val(txtTaxRate2.Text) / 100
        _Detail.TaxRate3Percent = Val(txtTaxRate3.Text) / 100
        _Detail.TaxRate4Percent = Val(txtTaxRate4.Text) / 100
        _Detail.WebTaxRatePercent = Val(txtWebTaxRate.Text) / 100
        _Detail.WebTaxRate2Percent = Val(txtWebTaxRate2.Text) / 100
        _Detail.WebTaxRate3Percent = Val(txtWebTaxRate3.Text) / 100
        _Detail.WebTaxRate4Percent = Val(txtWebTaxRate4.Text) / 100
        _Detail.CommissionRatePercent = Val(txtCommissionRate.Text) / 100
        _Detail.PerDiemRate = nmPerDiemRate.Value

        If entity.IsNew Then
            entity.OpenEntity(libLockdown.Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Else
            entity.DBUpdate(Nothing)
        End If
        ' The detail row is linked once the entity has its EntityID.
        _Detail.EntityID = entity.EntityID
        ' The detail row is inserted the first time and updated after that, chosen by its IsNew
        ' state.
        If _Detail.IsNew Then _Detail.DBNew(Nothing) Else _Detail.DBUpdate(Nothing)
        ' Contacts are saved under the same EntityID, so this also has to run after the entity is
        ' written.
        UcContactList1.SaveContacts(entity.EntityID)
        ' The shared list of customer sites is reloaded so other screens see the change.
        libLockdown.Globals.GlobalSettings.LoadCustomerSites()

        ' DialogResult OK tells the caller the customer was saved; closing through CmdClose leaves
        ' it unset, which a modal caller sees as Cancel.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
