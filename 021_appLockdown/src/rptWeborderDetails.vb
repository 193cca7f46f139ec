' Builds an ActiveReports section report over an array of web order rows in one of three layouts
' chosen by ReportType: per-order detail with a subreport, batch summaries, or resident totals
' within each batch. The caller sets Batches, Title, SubTitle and ReportType before the run.
' FetchData walks the array one row at a time, publishes ResidentID and BatchID as fields, and
' leaves the current row in _Batch for the Format handlers. Group handlers rebuild per-batch and
' per-resident sums by rescanning the whole array, Detail_Format keeps running grand totals, and
' ReportFooter_Format prints them. In every layout except batch summaries, the TF Shipping and
' Commission columns are hidden and the labels to their left are moved right by those columns'
' widths.
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports libLockdown.Globals

Public Class rptWeborderDetails

    Public Property ReportType As Integer
        Get
            Return _ReportType
        End Get
        Set
            ' CType from Integer does not check the value against the enum, so an unmatched number
            ' is stored as is and takes the non-matching branches in every handler.
            _ReportType = CType(Value, WebOrderBatchReportsEnum)
        End Set
    End Property

    Public Property Batches() As LockdownTransactionsWeb.wsOrder()
        Get
            Return _Batches
        End Get
        Set(ByVal NewBatches As LockdownTransactionsWeb.wsOrder())
            _Batches = NewBatches
            ' Batches must be set to an array before the run because FetchData reads only
            ' _BatchesEnum. Setting it to Nothing throws here, and setting it again restarts the
            ' enumeration from the first row.
            _BatchesEnum = Me.Batches.GetEnumerator()
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal NewTitle As String)
            _sTitle = NewTitle
            ' Keeps the document name in step with the title shown in the headers.
            Me.Document.Name = NewTitle
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal NewSubTitle As String)
            _sSubTitle = NewSubTitle
        End Set
    End Property


    Private _Batches() As LockdownTransactionsWeb.wsOrder
    ''' <summary>
    ''' Flips on each shaded group row so rows alternate grey and white. InvoiceGroup and
    ''' ResidentBatchGroup share it, but only one of them toggles it in any layout.
    ''' </summary>
    Private _Shade As Boolean = False
    Private _ReportType As WebOrderBatchReportsEnum
    Private _BatchDetails() As LockdownTransactionsWeb.wsOrderReceiptItem
    Private _BatchesEnum As IEnumerator
    Private _Batch As New LockdownTransactionsWeb.wsOrder

    ''' <summary>
    ''' Sums for one resident within the current batch, rebuilt from zero by
    ''' CalculateResidentTotals.
    ''' </summary>
    Private _ResidentOrders As Integer = 0
    Private _ResidentSubtotal As Long = 0
    Private _ResidentTax As Long = 0
    Private _ResidentShipping As Long = 0
    Private _ResidentTotal As Long = 0

    ''' <summary>
    ''' Sums for the current batch, rebuilt by CalculateInvoiceTotals. _BatchTFShipping and
    ''' _BatchCommission are assigned there rather than summed.
    ''' </summary>
    Private _BatchOrders As Integer = 0
    Private _BatchSubtotal As Long = 0
    Private _BatchTax As Long = 0
    Private _BatchShipping As Long = 0
    Private _BatchTotal As Long = 0
    Private _BatchTFShipping As Long = 0
    Private _BatchCommission As Long = 0

    ''' <summary>
    ''' Running totals for the whole run. Detail_Format and InvoiceGroup_Format add to them, and
    ''' ReportFooter_Format prints them once.
    ''' </summary>
    Private _BatchOrdersTotal As Integer = 0
    Private _BatchSubtotalTotal As Long = 0
    Private _BatchTaxTotal As Long = 0
    Private _BatchShippingTotal As Long = 0
    Private _BatchGrandTotal As Long = 0
    Private _BatchTFShippingTotal As Long = 0
    ''' <summary>
    ''' Width of the TF Shipping header label, used as the rightward shift for hidden columns. It
    ''' has no initializer, so it stays 0 until ReportHeader_Format or PageHeader_Format reads the
    ''' width.
    ''' </summary>
    Private _TFShippingOffSet As Long
    Private _BatchCommissionTotal As Long = 0

    ''' <summary>
    ''' BatchID of the previous detail row, so each batch's commission is added once. It starts at
    ''' 0, so a first row whose BatchID is 0 adds no commission.
    ''' </summary>
    Private _LastBatchID As Long = 0

    ''' <summary>
    ''' Counted up in PageFooter_Format. The page header formats before the footer on each page, so
    ''' the header sees 0 only on page one.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Location changes persist across later Format calls, so these flags keep each section's
    ''' column shift from being applied more than once.
    ''' </summary>
    Private _PageHeaderShifted As Boolean = False
    Private _InvoiceShifted As Boolean = False
    Private _ResidentBatchShifted As Boolean = False

    ''' <summary>
    ''' Every designer control is cleared first, and InitializeComponent then builds the section and
    ''' control tree again.
    ''' </summary>
    Public Sub New()
        Me.ReportHeader = Nothing
        Me.PageHeader = Nothing
        Me.InvoiceGroup = Nothing
        Me.ResidentGroup = Nothing
        Me.ResidentBatchGroup = Nothing
        Me.Detail = Nothing
        Me.GroupFooter2 = Nothing
        Me.GroupFooter1 = Nothing
        Me.GroupFooter3 = Nothing
        Me.PageFooter = Nothing
        Me.ReportFooter = Nothing
        Me.lblSubTitle = Nothing
        Me.lblTitle = Nothing
        Me.Shape6 = Nothing
        Me.Shape7 = Nothing
        Me.Shape4 = Nothing
        Me.Shape8 = Nothing
        Me.Shape9 = Nothing
        Me.Shape11 = Nothing
        Me.Shape12 = Nothing
        Me.Shape13 = Nothing
        Me.Shape1 = Nothing
        Me.lblTitlePerPage = Nothing
        Me.Shape14 = Nothing
        Me.Line2 = Nothing
        Me.lblNameHDR = Nothing
        Me.lblOrdersHDR = Nothing
        Me.Label15 = Nothing
        Me.lblSubtotalHDR = Nothing
        Me.lblTaxHDR = Nothing
        Me.lblShippingHDR = Nothing
        Me.lblFacilityHDR = Nothing
        Me.lblLockdownRefHDR = Nothing
        Me.lblDateHDR = Nothing
        Me.lblTFShippingHDR = Nothing
        Me.lblCommissionHDR = Nothing
        Me.Line3 = Nothing
        Me.lblBatchTotal = Nothing
        Me.lblBatchShipping = Nothing
        Me.lblBatchTax = Nothing
        Me.lblBatchSubtotal = Nothing
        Me.lblBatchOrders = Nothing
        Me.lblFacility = Nothing
        Me.lblLockdownRef = Nothing
        Me.lblDate = Nothing
        Me.Line4 = Nothing
        Me.lblBatchTFShipping = Nothing
        Me.lblBatchCommission = Nothing
        Me.lblResidentIDName = Nothing
        Me.lblResidentOrders = Nothing
        Me.lblResidentSubtotal = Nothing
        Me.lblResidentTax = Nothing
        Me.lblResidentShipping = Nothing
        Me.lblResidentTotal = Nothing
        Me.Label23 = Nothing
        Me.lblResidentBatchIDName = Nothing
        Me.lblResidentBatchOrders = Nothing
        Me.lblResidentBatchSubtotal = Nothing
        Me.lblResidentBatchTax = Nothing
        Me.lblResidentBatchShipping = Nothing
        Me.lblResidentBatchTotal = Nothing
        Me.OrderDetails = Nothing
        Me.lblFamilyName = Nothing
        Me.lblSiteName = Nothing
        Me.Line1 = Nothing
        Me.lblPage = Nothing
        Me.txtPageCount = Nothing
        Me.lblPrintDate = Nothing
        Me.lblPrintedByUser = Nothing
        Me.lblTotalOrders = Nothing
        Me.lblGrandSubtotal = Nothing
        Me.lblTaxTotal = Nothing
        Me.lblShippingTotal = Nothing
        Me.lblGrandTotal = Nothing
        Me.lblTFShippingTotal = Nothing
        Me.lblCommissionTotal = Nothing
        Me.InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The text ends with "of " so that the page total can follow it.
        lblPage.Text = "Page " & CStr(_iPageNumber) & " of "
        lblPrintDate.Text = "Printed " & Date.Now.ToString
        lblPrintedByUser.Text = "Printed By: " & GlobalSettings.CurrentUser.UserName
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Reset so that running the same instance again counts pages from 1.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The header always shows on page one. Later pages follow the user's header/footer option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' Only ever set True, so on page one the per-page title keeps its designed visibility
        ' while the report header carries the title.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
        _TFShippingOffSet = lblTFShippingHDR.Width

        ' The detail layout shows the resident name column. The batch layouts show facility, date
        ' and reference columns instead.
        If _ReportType = WebOrderBatchReportsEnum.WebOrderDetails Then
            lblFacilityHDR.Visible = False
            lblDateHDR.Visible = False
            lblLockdownRefHDR.Visible = False
        Else
            lblNameHDR.Visible = False
        End If

        If _ReportType <> WebOrderBatchReportsEnum.WebOrderBatches AndAlso Not _PageHeaderShifted Then
            Dim oPoint As PointF = Nothing
            _PageHeaderShifted = True

            oPoint = lblOrdersHDR.Location
            ' Hiding the TF Shipping and Commission columns closes the gap by shifting the columns
            ' to their left rightward. Both header widths are 0.8125, so Orders moves by 1.625
            ' (3.75 to 5.375) and Subtotal moves from 4.25 to 5.875. Tax moves by 0.8125 (5.875 to
            ' 6.6875) and Shipping moves from 6.5 to 7.3125, so Shipping ends at Total's left edge
            ' of 8.0. The shift is applied to the Location only the first time this handler runs.
            oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
            lblOrdersHDR.Location = oPoint

            oPoint = lblSubtotalHDR.Location
            oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
            lblSubtotalHDR.Location = oPoint

            oPoint = lblShippingHDR.Location
            oPoint.X = oPoint.X + _TFShippingOffSet
            lblShippingHDR.Location = oPoint

            oPoint = lblTaxHDR.Location
            oPoint.X = oPoint.X + _TFShippingOffSet
            lblTaxHDR.Location = oPoint

            lblTFShippingHDR.Visible = False
            lblCommissionHDR.Visible = False

        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' Also read here because the report header formats first, so the offset is known before
        ' any group or footer handler shifts labels.
        _TFShippingOffSet = lblTFShippingHDR.Width

        ' An empty subtitle hides the label instead of printing a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' _Batch becomes Nothing once FetchData passes the last row, so the section hides itself.
        If _Batch IsNot Nothing Then
            If _ReportType = WebOrderBatchReportsEnum.WebOrderDetails Then
                ' A new subreport is built for each row and bound to that row's line items.
                Dim Report As New rptWebOrderDetail
                Report.BatchDetails = _Batch.Details

                lblFamilyName.Text = "Order Funded By " & _Batch.FamilyName & ":"

                Me.OrderDetails.Report = Report
            Else
                Me.Detail.Visible = False
            End If
            ' These additions sit outside the layout check, so grand totals gather from every row
            ' even when Detail is hidden.
            _BatchOrdersTotal += _Batch.OrderCount
            _BatchSubtotalTotal += _Batch.TotalCharged
            _BatchTaxTotal += _Batch.TaxTotal
            _BatchShippingTotal += _Batch.ShippingTotal
            _BatchGrandTotal += _Batch.Total

            ' For rows with BatchIDs 5, 5, 7, the commission for batch 5 is added once and batch 7
            ' once. If the order were 5, 7, 5, batch 5 would be added twice, so rows of one batch
            ' must be adjacent.
            If _Batch.BatchID <> _LastBatchID Then
                _BatchCommissionTotal += _Batch.BatchCommissionTotal
            End If

            _LastBatchID = _Batch.BatchID

        Else
            Me.Detail.Visible = False
        End If
    End Sub

    Private Sub rptWeborderDetails_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        ' Each call advances one element. At the end it sets EOF and clears _Batch so that the
        ' Format handlers hide their sections.
        If _BatchesEnum.MoveNext Then
            _Batch = _BatchesEnum.Current
            ' Values published for the report's sections to bind to, taken from the current row.
            Me.Fields("ResidentID").Value = _Batch.ResidentID
            Me.Fields("BatchID").Value = _Batch.BatchID
        Else
            eArgs.EOF = True
            _Batch = Nothing
        End If
    End Sub

    Private Sub rptWeborderDetails_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' The fields must exist before FetchData assigns their values.
        Me.Fields.Add("ResidentID")
        Me.Fields.Add("BatchID")
    End Sub

    Private Sub ResidentGroup_Format(sender As Object, e As EventArgs) Handles ResidentGroup.Format
        ' This group carries resident totals only in the detail layout. Otherwise it is hidden.
        If _Batch IsNot Nothing AndAlso _ReportType = WebOrderBatchReportsEnum.WebOrderDetails Then
            CalculateResidentTotals()

            lblResidentIDName.Text = _Batch.ResidentNameID

            lblResidentShipping.Text = MoneyFormat(_ResidentShipping)
            lblResidentTax.Text = MoneyFormat(_ResidentTax)
            lblResidentSubtotal.Text = MoneyFormat(_ResidentSubtotal)
            lblResidentTotal.Text = MoneyFormat(_ResidentTotal)
            lblResidentOrders.Text = CStr(_ResidentOrders)
        Else
            Me.ResidentGroup.Visible = False
        End If
        ' Moves the resident labels right to match the header columns in the detail and
        ' batch-resident layouts.
        If _ReportType <> WebOrderBatchReportsEnum.WebOrderBatches Then
            Dim oPoint As PointF = Nothing

            oPoint = lblResidentOrders.Location
            oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
            lblResidentOrders.Location = oPoint

            oPoint = lblResidentSubtotal.Location
            oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
            lblResidentSubtotal.Location = oPoint

            oPoint = lblResidentShipping.Location
            oPoint.X = oPoint.X + _TFShippingOffSet
            lblResidentShipping.Location = oPoint

            oPoint = lblResidentTax.Location
            oPoint.X = oPoint.X + _TFShippingOffSet
            lblResidentTax.Location = oPoint

        End If
    End Sub

    Private Sub InvoiceGroup_Format(sender As Object, e As EventArgs) Handles InvoiceGroup.Format
        If _Batch IsNot Nothing Then
            Select Case _ReportType
                Case WebOrderBatchReportsEnum.WebOrderBatches
                    Line4.Visible = False
                    ' Shading alternates per batch row: the first formatted row turns white, the
                    ' next grey, and so on.
                    If _Shade = True Then
                        Me.InvoiceGroup.BackColor = Color.FromArgb(220, 220, 220)
                        _Shade = False
                    Else
                        Me.InvoiceGroup.BackColor = Color.White
                        _Shade = True
                    End If
                    CalculateInvoiceTotals()
                Case WebOrderBatchReportsEnum.WebOrderBatchResidents
                    CalculateInvoiceTotals()
                Case Else
                    Me.InvoiceGroup.Visible = False
            End Select
            ' Worked example for the batch layout: row Totals sum to 10000,
            ' TFShippingCommissionTotal is 500 and commission is 300. That gives _BatchTFShipping
            ' -500 and a batch total of 10000 - 500 + 300 = 9800. In the resident layout,
            ' _BatchTFShipping is never assigned and stays 0.
            _BatchTotal += _BatchTFShipping
            If _ReportType = WebOrderBatchReportsEnum.WebOrderBatches Then _BatchTotal += _BatchCommission
            _BatchTFShippingTotal += _BatchTFShipping

            ' Shows only the month and day of the batch date.
            lblDate.Text = _Batch.BatchDate.ToString("MM/dd")
            lblLockdownRef.Text = _Batch.LockdownReference
            lblFacility.Text = _Batch.FacilityName

            lblBatchShipping.Text = MoneyFormat(_BatchShipping)
            lblBatchTax.Text = MoneyFormat(_BatchTax)
            lblBatchSubtotal.Text = MoneyFormat(_BatchSubtotal)
            lblBatchTotal.Text = MoneyFormat(_BatchTotal)
            lblBatchOrders.Text = CStr(_BatchOrders)
            lblBatchTFShipping.Text = MoneyFormat(_BatchTFShipping)
            lblBatchCommission.Text = MoneyFormat(_BatchCommission)


            ' The batch labels get the same shift as the page header. The Commission label is
            ' moved and then hidden along with TF Shipping.
            If _ReportType <> WebOrderBatchReportsEnum.WebOrderBatches AndAlso Not _InvoiceShifted Then
                Dim oPoint As PointF = Nothing
                _InvoiceShifted = True
                oPoint = lblBatchOrders.Location
                oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
                lblBatchOrders.Location = oPoint

                oPoint = lblBatchSubtotal.Location
                oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
                lblBatchSubtotal.Location = oPoint

                oPoint = lblBatchCommission.Location
                oPoint.X = oPoint.X + _TFShippingOffSet
                lblBatchCommission.Location = oPoint

                oPoint = lblBatchShipping.Location
                oPoint.X = oPoint.X + _TFShippingOffSet
                lblBatchShipping.Location = oPoint


                oPoint = lblBatchTax.Location
                oPoint.X = oPoint.X + _TFShippingOffSet
                lblBatchTax.Location = oPoint

                lblBatchTFShipping.Visible = False
                lblBatchCommission.Visible = False

            End If
        Else
            Me.InvoiceGroup.Visible = False
        End If

    End Sub

    Private Sub ResidentBatchGroup_Format(sender As Object, e As EventArgs) Handles ResidentBatchGroup.Format
        ' Used only in the batch-resident layout. It gives one shaded row per resident within the
        ' batch.
        If _Batch IsNot Nothing AndAlso _ReportType = WebOrderBatchReportsEnum.WebOrderBatchResidents Then
            CalculateResidentTotals()

            If _Shade = True Then
                Me.ResidentBatchGroup.BackColor = Color.FromArgb(220, 220, 220)
                _Shade = False
            Else
                Me.ResidentBatchGroup.BackColor = Color.White
                _Shade = True
            End If

            lblResidentBatchIDName.Text = _Batch.ResidentNameID

            lblResidentBatchShipping.Text = MoneyFormat(_ResidentShipping)
            lblResidentBatchTax.Text = MoneyFormat(_ResidentTax)
            lblResidentBatchSubtotal.Text = MoneyFormat(_ResidentSubtotal)
            lblResidentBatchTotal.Text = MoneyFormat(_ResidentTotal)
            lblResidentBatchOrders.Text = CStr(_ResidentOrders)

        Else
            Me.ResidentBatchGroup.Visible = False
        End If
        ' Shifted once, guarded by _ResidentBatchShifted, so the resident-batch labels line up
        ' under the moved headers.
        If _ReportType <> WebOrderBatchReportsEnum.WebOrderBatches AndAlso Not _ResidentBatchShifted Then
            Dim oPoint As PointF = Nothing
            _ResidentBatchShifted = True

            oPoint = lblResidentBatchOrders.Location
            oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
            lblResidentBatchOrders.Location = oPoint

            oPoint = lblResidentBatchSubtotal.Location
            oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
            lblResidentBatchSubtotal.Location = oPoint

            oPoint = lblResidentBatchShipping.Location
            oPoint.X = oPoint.X + _TFShippingOffSet
            lblResidentBatchShipping.Location = oPoint

            oPoint = lblResidentBatchTax.Location
            oPoint.X = oPoint.X + _TFShippingOffSet
            lblResidentBatchTax.Location = oPoint
        End If
    End Sub

    ''' <summary>
    ''' Scans the whole array for rows that share the current BatchID, so the cost grows with the
    ''' row count for each batch printed. Counts and money are summed across the matching rows.
    ''' </summary>
    Private Sub CalculateInvoiceTotals()
        _BatchOrders = 0
        _BatchSubtotal = 0
        _BatchTax = 0
        _BatchShipping = 0
        _BatchTotal = 0
        _BatchCommission = 0

        For Each oItem As LockdownTransactionsWeb.wsOrder In _Batches

            If oItem.BatchID = _Batch.BatchID Then
                If _ReportType = WebOrderBatchReportsEnum.WebOrderBatches Then
                    ' Negated so the TF shipping commission lowers the batch total. It is set only
                    ' in the batch layout.
                    _BatchTFShipping = oItem.TFShippingCommissionTotal * -1
                End If
                _BatchOrders += oItem.OrderCount
                _BatchSubtotal += oItem.TotalCharged
                _BatchTax += oItem.TaxTotal
                _BatchShipping += oItem.ShippingTotal
                _BatchTotal += oItem.Total
                ' Assigned, not added, so the last matching row's value wins.
                _BatchCommission = oItem.BatchCommissionTotal
            End If

        Next
    End Sub

    ''' <summary>
    ''' Sums only rows that match both the current resident and the current batch, so a resident
    ''' with orders in two batches gets separate totals in each.
    ''' </summary>
    Private Sub CalculateResidentTotals()
        _ResidentOrders = 0
        _ResidentSubtotal = 0
        _ResidentTax = 0
        _ResidentShipping = 0
        _ResidentTotal = 0

        For Each oItem As LockdownTransactionsWeb.wsOrder In _Batches
            If oItem.ResidentID = _Batch.ResidentID AndAlso oItem.BatchID = _Batch.BatchID Then
                _ResidentOrders += oItem.OrderCount
                _ResidentSubtotal += oItem.TotalCharged
                _ResidentTax += oItem.TaxTotal
                _ResidentShipping += oItem.ShippingTotal
                _ResidentTotal += oItem.Total
            End If
        Next
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

        ' In the batch layout, the grand total is the sum of row Totals plus the negative TF
        ' shipping total plus commissions. For example, 20000 - 800 + 600 = 19800. In the
        ' batch-resident layout the TF shipping total is 0, and in the detail layout the footer is
        ' hidden.
        If _ReportType <> WebOrderBatchReportsEnum.WebOrderDetails Then
            _BatchGrandTotal += _BatchTFShippingTotal
            If _ReportType = WebOrderBatchReportsEnum.WebOrderBatches Then
                _BatchGrandTotal += _BatchCommissionTotal
            End If

            lblGrandSubtotal.Text = MoneyFormat(_BatchSubtotalTotal)
            lblGrandTotal.Text = MoneyFormat(_BatchGrandTotal)
            lblShippingTotal.Text = MoneyFormat(_BatchShippingTotal)
            lblTaxTotal.Text = MoneyFormat(_BatchTaxTotal)
            lblTotalOrders.Text = CStr(_BatchOrdersTotal)
            lblTFShippingTotal.Text = MoneyFormat(_BatchTFShippingTotal)
            lblCommissionTotal.Text = MoneyFormat(_BatchCommissionTotal)
        Else
            Me.ReportFooter.Visible = False
        End If

        ' Moves the footer totals under the shifted header columns and hides the TF Shipping and
        ' Commission totals outside the batch layout.
        If _ReportType <> WebOrderBatchReportsEnum.WebOrderBatches Then
            Dim oPoint As PointF = Nothing

            oPoint = lblTotalOrders.Location
            oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
            lblTotalOrders.Location = oPoint

            oPoint = lblGrandSubtotal.Location
            oPoint.X = oPoint.X + (_TFShippingOffSet + (lblCommissionHDR.Width))
            lblGrandSubtotal.Location = oPoint

            oPoint = lblCommissionTotal.Location
            oPoint.X = oPoint.X + _TFShippingOffSet
            lblCommissionTotal.Location = oPoint

            oPoint = lblShippingTotal.Location
            oPoint.X = oPoint.X + _TFShippingOffSet
            lblShippingTotal.Location = oPoint

            oPoint = lblTaxTotal.Location
            oPoint.X = oPoint.X + _TFShippingOffSet
            lblTaxTotal.Location = oPoint

            lblTFShippingTotal.Visible = False
            lblCommissionTotal.Visible = False
        End If
    End Sub

End Class
