' Prints one thermal receipt per resident for a single invoice, feeding the report by hand instead
' of from a bound data source. ReportStart sorts Residents by location and name. FetchData then
' walks the residents, filters InvoiceDetails to each one's lines and skips residents with no
' lines. Each fetched row sets the EntityID and DateFinalized fields that the group sections read.
' Detail_Format fills each line and adds it to the group totals, which GroupFooter1_Format prints
' and then zeroes. Residents, InvoiceDetails and Invoice must all be set before the report runs.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Imports libLockdown
Public Class rptINVResReceiptTherm

#Region "Member Variables"

    Public InvoiceDetails As InvoiceDetailList
    ''' <summary>
    ''' Stays Nothing until the first FetchData call, which uses that state to start on the first
    ''' resident.
    ''' </summary>
    Private _InvoiceDetailEnumerator As InvoiceDetailList.InvoiceDetailsEnumerator
    Private _InvoiceDetail As InvoiceDetail
    Private _Residents As FinancialEntityList
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Caches the last credit invoice loaded, so consecutive lines that point at the same credit
    ''' invoice cost only one database lookup.
    ''' </summary>
    Private _CreditInvoice As New Invoice
    Private _CreditInvoiceList As New InvoiceList
    ''' <summary>
    ''' The group accumulators are added to per detail line and cleared in the group footer;
    ''' _GroupBalanceAfter is overwritten by each line rather than summed.
    ''' </summary>
    Private _GroupSubtotal As Long
    Private _GroupTaxes As Long
    Private _GroupTotal As Long
    Private _GroupBalanceAfter As Long
    Public Invoice As Invoice
    Private _GroupQtyShipped As Integer
    Private _GroupSeparateShip As Boolean
    Property ResidentSSN As String = ""
    Private _ProcessingResident As Boolean = False
    Private _ProcessingResidentEntityID As Integer = 0
    Private _iPageNumber As Long = 0

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call on the Form
        Me.Document.Name = "Resident Invoice Receipts"
    End Sub

#End Region

#Region "Properties"

    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value
            ' The setter also creates the resident enumerator FetchData advances, so assigning
            ' Nothing here fails when GetEnumerator is called on it.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim iQtyNotFilled As Integer
        Dim oProduct As Product

        ' Nothing is printed until FetchData has supplied both a resident and a detail line.
        If _Resident Is Nothing Then Exit Sub
        If _InvoiceDetail Is Nothing Then Exit Sub

        lblCode.Text = _InvoiceDetail.ProductOrderCode
        oProduct = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, _InvoiceDetail.ProductID)
        ' The Spanish description is appended only when it is non-blank and differs ignoring case,
        ' so "Soap" and "SOAP" print just "Soap".
        If oProduct.ShortDescriptionSpanish.Trim.Length > 0 And oProduct.ShortDescriptionSpanish.Trim.ToUpper <> oProduct.ShortDescription.Trim.ToUpper Then
            txtProduct.Text = oProduct.ShortDescription.Trim & " (" & oProduct.ShortDescriptionSpanish.Trim & ")"
        Else
            txtProduct.Text = oProduct.ShortDescription.Trim
        End If
        If _InvoiceDetail.CreditInvoiceID > 0 Then

            'has credit invoice
            If _CreditInvoice.InvoiceID = _InvoiceDetail.CreditInvoiceID Then
                'no need to read the table again
            Else
                ' Reached only on a cache miss; when the lookup finds nothing the cache is
                ' replaced with a new Invoice, and the credit note below is added only if the
                ' cached invoice has a positive ID.
                _CreditInvoiceList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _InvoiceDetail.CreditInvoiceID)
                If _CreditInvoiceList.Count > 0 Then
                    _CreditInvoice = _CreditInvoiceList(0)
                Else
                    _CreditInvoice = New Invoice
                End If
            End If

            'do we have a credit invoice
            If _CreditInvoice.InvoiceID > 0 Then
                txtProduct.Text &= vbCrLf & "Credit from " & _CreditInvoice.DateFinalized.ToShortDateString _
                    & " REF: " & _CreditInvoice.Reference
            End If

        End If

        lblQty.Text = _InvoiceDetail.QtyShipped
        ' Extended price is ResidentPrice times QtyShipped, e.g. 1.25 × 3 = 3.75; a line with
        ' nothing shipped shows zero and is flagged with asterisks.
        lblExtendedPrice.Text = MoneyFormatShort(_InvoiceDetail.ResidentPrice * _InvoiceDetail.QtyShipped)

        If _InvoiceDetail.QtyShipped = 0 Then
            lblPicked.Text = "*****"
        Else
            lblPicked.Text = ""
        End If

        ' Ordered 5 and shipped 3 gives "message : 2 not filled"; when shipped equals or exceeds
        ' ordered the message is blank.
        iQtyNotFilled = _InvoiceDetail.QtyOrdered - _InvoiceDetail.QtyShipped
        If iQtyNotFilled > 0 Then
            txtLineMessage.Text = _InvoiceDetail.LineMessage & " : " & iQtyNotFilled.ToString & " not filled"
        Else
            txtLineMessage.Text = ""
        End If

        _GroupQtyShipped += _InvoiceDetail.QtyShipped

        ' Takes the latest line's balance, so the footer shows the balance after the group's last
        ' printed line.
        _GroupBalanceAfter = _InvoiceDetail.BalanceAfter
        _GroupSubtotal += _InvoiceDetail.SubTotalAmount
        ' All four tax amounts on the line go into one group tax total.
        _GroupTaxes += _InvoiceDetail.TaxAmount + _InvoiceDetail.TaxAmount2 + _InvoiceDetail.TaxAmount3 + _InvoiceDetail.TaxAmount4
        _GroupTotal += _InvoiceDetail.TotalAmount

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' On the first fetch, start on the first resident; an empty resident list ends the report
        ' at once.
        If _InvoiceDetailEnumerator Is Nothing Then
            If _ResidentEnumerator.MoveNext Then
                _Resident = _ResidentEnumerator.Current
            Else
                eArgs.EOF = True
                Exit Sub
            End If
            ' Handheld invoices list lines by handheld receipt number, others by finalized date,
            ' with product code as the tiebreaker in both cases.
            If Invoice.IsHandheld Then
                InvoiceDetails.ActivateFilter(String.Format("OrderEntityID = {0}", _Resident.EntityID), "HHReceiptNumber ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
            Else
                InvoiceDetails.ActivateFilter(String.Format("OrderEntityID = {0}", _Resident.EntityID), "DateFinalized ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
            End If
            _InvoiceDetailEnumerator = InvoiceDetails.GetEnumerator
        End If
        ' Keeps reading the current resident's lines; once they run out, the loop below moves on
        ' through residents until one has a matching line.
        If _InvoiceDetailEnumerator.MoveNext Then
            _InvoiceDetail = _InvoiceDetailEnumerator.Current
        Else
            Dim bFound As Boolean = False
            ' Residents with no matching lines produce no rows, so they get no empty receipt.
            Do While Not bFound AndAlso _ResidentEnumerator.MoveNext
                _Resident = _ResidentEnumerator.Current
                If Invoice.IsHandheld Then
                    InvoiceDetails.ActivateFilter(String.Format("OrderEntityID = {0}", _Resident.EntityID), "HHReceiptNumber ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
                Else
                    InvoiceDetails.ActivateFilter(String.Format("OrderEntityID = {0}", _Resident.EntityID), "DateFinalized ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
                End If
                _InvoiceDetailEnumerator = InvoiceDetails.GetEnumerator
                bFound = _InvoiceDetailEnumerator.MoveNext()
            Loop
            If bFound Then
                _InvoiceDetail = _InvoiceDetailEnumerator.Current
            Else
                eArgs.EOF = True
                Exit Sub
            End If
        End If
        eArgs.EOF = False

        Me.Fields("EntityID").Value = _InvoiceDetail.OrderEntityID
        ' Prefixing the entity ID keeps this value distinct between residents even when their
        ' finalized dates match, e.g. "42;" plus the date.
        Me.Fields("DateFinalized").Value = _InvoiceDetail.OrderEntityID & ";" & _InvoiceDetail.DateFinalized

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        lblTotal.Text = MoneyFormat(_GroupTotal)
        lblTotalQty.Text = _GroupQtyShipped
        lblSubtotal.Visible = True
        lblTax.Visible = True
        lblTotal1.Visible = True
        lineTotal.Visible = True
        lblTaxLBL.Visible = True
        lblTotal1LBL.Visible = True
        lblSubtotalLBL.Visible = True
        lblSubtotal.Text = MoneyFormat(_GroupSubtotal)
        lblTax.Text = MoneyFormat(_GroupTaxes)
        lblTotal1.Text = MoneyFormat(_GroupTotal)

        If (Not Invoice.IsIndigent) And Globals.GlobalSettings.UserOptions.ShowCommissaryReceiptBalance Then
            lblBalanceBefore.Visible = True
            lblStartBalanceLBL.Visible = True
            ' The starting balance is rebuilt as the ending balance plus the group total, e.g.
            ' 20.00 + 5.50 = 25.50; it is hidden for indigent invoices.
            lblBalanceBefore.Text = MoneyFormat(_GroupBalanceAfter + _GroupTotal)
        Else
            lblBalanceBefore.Visible = False
            lblStartBalanceLBL.Visible = False
        End If
        If Globals.GlobalSettings.UserOptions.ShowCommissaryReceiptBalance Then
            lblBalanceAfter.Visible = True
            lblEndBalanceLBL.Visible = True
            lblBalanceAfter.Text = MoneyFormat(_GroupBalanceAfter)
        Else
            lblBalanceAfter.Visible = False
            lblEndBalanceLBL.Visible = False
        End If

        ' Zeroed after printing so the next resident's receipt starts from nothing; moving this
        ' above the label assignments would print zeros.
        _GroupTotal = 0
        _GroupSubtotal = 0
        _GroupTaxes = 0
        _GroupQtyShipped = 0
        _GroupBalanceAfter = 0

        txtDisclaimer.Text = Globals.GlobalSettings.UserOptions.TransactionReceiptDisclaimer
        ' The disclaimer shows only when the option holds text.
        If Globals.GlobalSettings.UserOptions.TransactionReceiptDisclaimer.Length > 0 Then
            txtDisclaimer.Visible = True
        Else
            txtDisclaimer.Visible = False
        End If


    End Sub

    Private Sub rptINVProductList_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        'This code is needed to add to the things 
        'that you will be able to assign to in the
        '...FetchData event.
        Me.Fields.Add("EntityID")
        ' Fields must be added here, before any FetchData call, because FetchData assigns them by
        ' name.
        Me.Fields.Add("DateFinalized")
    End Sub

#End Region

    Private Sub rptINVResidentReceipt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        ' The empty filter keeps all residents but sorts them by location and then by name;
        ' ReportEnd removes it.
        Residents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
        CustomizeReport()
    End Sub
    Private Sub CustomizeReport()


        ' The picked column is hidden when the option is off; nothing in this class shows it
        ' again.
        If Not Globals.GlobalSettings.UserOptions.ReceiptOrdersShowPicked Then
            lblPickedHDR.Visible = False
            lblPicked.Visible = False
        End If
        txtAuthorize.Text = Globals.GlobalSettings.UserOptions.ReceiptAuthorizeStatement
    End Sub

    Private Sub rptINVResidentReceipt_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        _Residents.DeactivateFilter()
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        Dim oEntity As FinancialEntity
        _iPageNumber = 0
        ' These flags are set when a resident's group starts and cleared after its footer prints,
        ' so they mark a receipt in progress.
        _ProcessingResident = True
        _ProcessingResidentEntityID = 0

        If Residents.Count > 0 Then
            ' Looks up the resident by the EntityID field of the row just fetched.
            oEntity = Residents.Find(Fields("EntityID").Value)
            _ProcessingResidentEntityID = oEntity.EntityID
            lblLocation.Text = "Location: " & oEntity.Location1 & " " & oEntity.Location2 & " " & oEntity.Location3 & " " & oEntity.Location4
            lblName.Text = oEntity.ReceiptName
            ' The barcode joins the invoice ID and the resident ID string with no separator, e.g.
            ' 1234 and "A56" give "1234A56".
            barOrderIdentifier.Text = Invoice.InvoiceID.ToString & oEntity.ResidentIDString

        End If


        lblSiteName.Text = Globals.GlobalSettings.Site.Name
        lblDate.Text = Invoice.DateFinalized.ToShortDateString
        lblReference.Text = "Invoice #" & Invoice.Reference

    End Sub

    Private Sub GroupFooter1_AfterPrint(sender As Object, e As EventArgs) Handles GroupFooter1.AfterPrint
        ' Clears the in-progress markers once this resident's footer has printed.
        _ProcessingResident = False
        _ProcessingResidentEntityID = 0
    End Sub
End Class
