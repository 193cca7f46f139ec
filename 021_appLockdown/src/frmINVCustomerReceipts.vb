''' <summary>
''' Edits a customer's receipt and report printing options. Setting CustomerDetail copies its flags
''' and texts into the form's controls, then fills the blind-receipt printer list and the receipt
''' sort list, selecting the entries that match the stored values. Nothing is written back until
''' Save is clicked, which copies the controls into that same CustomerDetail object and closes the
''' form; Close leaves it untouched. The property must be set before the form is used, because only
''' its setter builds the two lists.
''' </summary>
Public Class frmINVCustomerReceipts
    ''' <summary>
    ''' The detail object being edited; it is Nothing until the CustomerDetail property is set, and
    ''' every other method reads or writes it.
    ''' </summary>
    Private _CustomerDetail As libLockdown.CustomerDetail

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.Dude3Icon
    End Sub

    Public Property CustomerDetail() As libLockdown.CustomerDetail
        Get
            Return _CustomerDetail
        End Get
        Set(ByVal value As libLockdown.CustomerDetail)
            ' The value is stored before the controls are filled because DisplayPrinters and
            ' LoadReceiptSortCombo read _CustomerDetail rather than value.
            _CustomerDetail = value

            chkInvoice.Checked = _CustomerDetail.ReportInvoice
            chkResidentList.Checked = _CustomerDetail.ReportResidentList
            chkResidentHousing.Checked = _CustomerDetail.ReportResidentHousingList
            chkProductList.Checked = _CustomerDetail.ReportProductList
            chkGroupSales.Checked = _CustomerDetail.ReportGroupSales
            chkResidentReceipts.Checked = _CustomerDetail.ReportResidentReceipts
            nmReceiptCopies.Value = _CustomerDetail.ReportResReceiptCopies
            chkResidentDetails.Checked = _CustomerDetail.ReportResidentDetails
            chkBillofLading.Checked = _CustomerDetail.ReportBillofLading
            chkPullSheet.Checked = _CustomerDetail.ReportPullSheet
            chkOrderVerification.Checked = _CustomerDetail.ReportOrderVerification
            chkSeparatePullReceipts.Checked = _CustomerDetail.ReportPrintSepPullReceipts
            chkResPickList.Checked = _CustomerDetail.ReportResidentPickLists
            chkResidentHousingSubtotals.Checked = _CustomerDetail.ReportResidentTotals
            chkBulkProductList.Checked = _CustomerDetail.ReportBulkProductList
            chkBulkUnits.Checked = _CustomerDetail.BulkProductReportUnits
            chkProductInvoice.Checked = _CustomerDetail.ReportProductInvoice
            chkBlindReceipts.Checked = _CustomerDetail.ReportBlindReceipts

            txtInvoiceComment.Text = _CustomerDetail.InvoiceComment
            txtAuthorizeStatement.Text = _CustomerDetail.ReceiptAuthorizeStatement

            chkZeroItemReceiptPrinting.Checked = _CustomerDetail.PrintZeroItemReceipts
            chkSpanishName.Checked = _CustomerDetail.SpanishNameOnReceipt

            ' The printer and sort lists are built here, after the check boxes, so their
            ' selections can be matched against the stored printer name and sort type.
            DisplayPrinters()

            LoadReceiptSortCombo()
        End Set
    End Property

    Private Sub DisplayPrinters()
        Dim PSettings As New Drawing.Printing.PrinterSettings
        Dim ValueListItem As Infragistics.Win.ValueListItem
        Dim PrinterName As String

        ' Index 0 is always "(Default Printer)" with an empty DataValue, and it stays selected
        ' when no installed printer matches the stored name.
        cmbBlindReceiptPrinter.Clear()
        ValueListItem = New Infragistics.Win.ValueListItem
        ValueListItem.DisplayText = "(Default Printer)"
        ValueListItem.DataValue = ""
        cmbBlindReceiptPrinter.Items.Add(ValueListItem)
        cmbBlindReceiptPrinter.SelectedIndex = 0

        Dim intPrinterLoop As Long

        ' The counter starts at 1 because index 0 is taken by the default entry, so installed
        ' printer n lands at combo index n. For example, with printers A and B and a stored name
        ' of "B", B is added at index 2 and selected.
        intPrinterLoop += 1

        ' If the printer settings are invalid or no printer list is available, only the default
        ' entry is offered.
        If PSettings.IsValid AndAlso (Not Drawing.Printing.PrinterSettings.InstalledPrinters Is Nothing) Then
            For Each PrinterName In Drawing.Printing.PrinterSettings.InstalledPrinters
                ValueListItem = New Infragistics.Win.ValueListItem
                ValueListItem.DisplayText = PrinterName
                ValueListItem.DataValue = PrinterName

                cmbBlindReceiptPrinter.Items.Add(ValueListItem)

                ' The match is an exact string comparison, so a stored printer that is no longer
                ' installed falls back to the default entry.
                If PrinterName = _CustomerDetail.BlindReceiptPrinter Then
                    cmbBlindReceiptPrinter.SelectedIndex = intPrinterLoop
                End If
                intPrinterLoop += 1
            Next
        End If

    End Sub

    Private Sub LoadReceiptSortCombo()
        Dim V As Infragistics.Win.ValueListItem
        Dim iter As Infragistics.Win.ValueListItemEnumerator
        V = New Infragistics.Win.ValueListItem
        V.DataValue = libLockdown.CustomerDetail.ReceiptSortTypes.DefaultSort
        V.DisplayText = "Default"
        cmbReceiptSort.Items.Add(V)
        V = New Infragistics.Win.ValueListItem
        V.DataValue = libLockdown.CustomerDetail.ReceiptSortTypes.Location
        V.DisplayText = "Location"
        cmbReceiptSort.Items.Add(V)
        V = New Infragistics.Win.ValueListItem
        V.DataValue = libLockdown.CustomerDetail.ReceiptSortTypes.Name
        V.DisplayText = "Name"
        cmbReceiptSort.Items.Add(V)
        V = New Infragistics.Win.ValueListItem
        V.DataValue = libLockdown.CustomerDetail.ReceiptSortTypes.ID
        V.DisplayText = "ID"
        cmbReceiptSort.Items.Add(V)
        iter = cmbReceiptSort.Items.GetEnumerator
        ' The loop walks the four entries just added and selects the first whose DataValue equals
        ' the stored ReceiptSort. If none matches, this loop selects nothing.
        Do While iter.MoveNext
            V = iter.Current
            If _CustomerDetail.ReceiptSort = V.DataValue Then
                cmbReceiptSort.SelectedItem = V
                Exit Do
            End If
        Loop
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        _CustomerDetail.ReportInvoice = chkInvoice.Checked
        _CustomerDetail.ReportResidentList = chkResidentList.Checked
        _CustomerDetail.ReportResidentHousingList = chkResidentHousing.Checked
        _CustomerDetail.ReportProductList = chkProductList.Checked
        _CustomerDetail.ReportGroupSales = chkGroupSales.Checked
        _CustomerDetail.ReportResidentReceipts = chkResidentReceipts.Checked
        _CustomerDetail.ReportResReceiptCopies = nmReceiptCopies.Value
        _CustomerDetail.ReportResidentDetails = chkResidentDetails.Checked
        _CustomerDetail.ReportBillofLading = chkBillofLading.Checked
        _CustomerDetail.ReportPullSheet = chkPullSheet.Checked
        _CustomerDetail.ReportOrderVerification = chkOrderVerification.Checked
        _CustomerDetail.ReportPrintSepPullReceipts = chkSeparatePullReceipts.Checked
        _CustomerDetail.ReportResidentPickLists = chkResPickList.Checked
        _CustomerDetail.ReportResidentTotals = chkResidentHousingSubtotals.Checked
        _CustomerDetail.InvoiceComment = txtInvoiceComment.Text
        _CustomerDetail.ReceiptAuthorizeStatement = txtAuthorizeStatement.Text
        _CustomerDetail.ReportBulkProductList = chkBulkProductList.Checked
        _CustomerDetail.BulkProductReportUnits = chkBulkUnits.Checked
        _CustomerDetail.ReportProductInvoice = chkProductInvoice.Checked
        _CustomerDetail.PrintZeroItemReceipts = chkZeroItemReceiptPrinting.Checked
        _CustomerDetail.SpanishNameOnReceipt = chkSpanishName.Checked
        _CustomerDetail.ReportBlindReceipts = chkBlindReceipts.Checked

        ' Each guard keeps the previously stored value when the combo has no selection.
        If cmbBlindReceiptPrinter.SelectedIndex >= 0 Then
            ' Picking "(Default Printer)" stores its empty DataValue as the blind-receipt printer.
            _CustomerDetail.BlindReceiptPrinter = cmbBlindReceiptPrinter.SelectedItem.DataValue
        End If

        If cmbReceiptSort.SelectedIndex >= 0 Then
            _CustomerDetail.ReceiptSort = cmbReceiptSort.SelectedItem.DataValue
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without copying the controls back, so _CustomerDetail keeps its values from before
    ''' the form was opened.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

End Class
