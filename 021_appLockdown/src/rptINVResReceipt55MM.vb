' Prints narrow receipts from one invoice's detail lines, one receipt for each resident and
' finalized date, using an unbound ActiveReports section report. ReportStart sorts the resident
' list. FetchData then walks the residents and filters InvoiceDetails to each one's lines,
' publishing the EntityID and DateFinalized fields that drive grouping. GroupHeader1_Format fills
' the name and location from EntityID. Detail_Format prints each line and adds it to the group
' accumulators, which GroupFooter1_Format prints and then zeroes. Those accumulators are shared
' state, so they depend on the engine formatting a group's footer after all of its detail lines.
Imports GrapeCity.ActiveReports
Imports libLockdown

''' <summary>
''' Unbound section report that prints one receipt per resident for one invoice. Set Invoice,
''' InvoiceDetails and Residents before running it, because FetchData and ReportStart use all three.
''' </summary>
Public Class rptINVResReceipt55MM
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' FetchData replaces this list's filter and sort once for each resident and enumerates the
    ''' filtered view it produces.
    ''' </summary>
    Public InvoiceDetails As InvoiceDetailList

    ''' <summary>
    ''' Stays Nothing until the first FetchData call, and that Nothing state is how FetchData
    ''' recognises its first call.
    ''' </summary>
    Private _InvoiceDetailEnumerator As InvoiceDetailList.InvoiceDetailsEnumerator
    Private _InvoiceDetail As InvoiceDetail

    Private _Residents As FinancialEntityList
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Holds the last credit invoice looked up in Detail_Format. Its InvoiceID is compared with
    ''' each line's CreditInvoiceID to decide whether a new lookup is needed.
    ''' </summary>
    Private _CreditInvoice As New Invoice
    Private _CreditInvoiceList As New InvoiceList

    ''' <summary>
    ''' These group accumulators are added to per line in Detail_Format, then read and zeroed in
    ''' GroupFooter1_Format.
    ''' </summary>
    Private _GroupSubtotal As Long            'Subtotal for each customer
    Private _GroupTaxes As Long
    Private _GroupTotal As Long
    Private _GroupBalanceAfter As Long

    Public Invoice As Invoice

    Private _GroupQtyShipped As Integer
    Private _GroupSeparateShip As Boolean

    Private _ResidentSSN As String = ""

    Private _ProcessingResident As Boolean = False
    Private _ProcessingResidentEntityID As Integer = 0

    ''' <summary>
    ''' Reset to zero at ReportStart and at each group header.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Public Property ResidentSSN() As String
        Get
            Return _ResidentSSN
        End Get
        Set(ByVal Value As String)
            _ResidentSSN = Value
        End Set
    End Property

    ''' <summary>
    ''' The values match the Integer held in _Sort, and ReportStart compares them to pick the
    ''' resident order.
    ''' </summary>
    Private Enum SortOrder As Integer
        ByID = 0
        ByName = 1
        ByHousing = 2
    End Enum

    ''' <summary>
    ''' With no Sort assigned, residents are ordered by housing location and then by name.
    ''' </summary>
    Private _Sort As Integer = SortOrder.ByHousing

    ''' <summary>
    ''' Only ReportStart reads this value, so it must be set before the report runs.
    ''' </summary>
    Public Property Sort() As Integer
        Get
            Return _Sort
        End Get
        Set(ByVal value As Integer)
            _Sort = value
        End Set
    End Property

    ''' <summary>
    ''' The designer builds the sections and controls first, and only then is the document given its
    ''' name.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.Document.Name = "Resident Invoice Receipts"
    End Sub

    ''' <summary>
    ''' The setter calls GetEnumerator on the assigned value, so assigning Nothing fails at once.
    ''' </summary>
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' Assigning the list also resets the resident enumerator that FetchData walks.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Fills one invoice line's code, description, quantity, price and backorder message, then adds
    ''' the line's amounts to the current group's accumulators.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim buf As Integer
        ' The detail section can format before FetchData has set a record, so it prints nothing
        ' then.
        If _Resident Is Nothing Then Exit Sub
        If _InvoiceDetail Is Nothing Then Exit Sub

        lblCode.Text = _InvoiceDetail.ProductOrderCode
        ' The product is looked up by ProductID in the global product list and used without a
        ' Nothing check, so every line's product must be in that list.
        Dim SelProduct As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, _InvoiceDetail.ProductID)

        'Description
        'If there is a Spanish description, print it too
        If SelProduct.ShortDescriptionSpanish.Trim.Length > 0 And Not (SelProduct.ShortDescriptionSpanish.Trim.ToUpper = SelProduct.ShortDescription.Trim.ToUpper) Then
            ' For example, "Soap" with a Spanish text of "Jabon" prints "Soap (Jabon)". The
            ' Spanish text is left out when it is empty or matches the English text ignoring case
            ' and outer spaces.
            txtProduct.Text = SelProduct.ShortDescription.Trim & " (" & SelProduct.ShortDescriptionSpanish.Trim & ")"
        Else
            txtProduct.Text = SelProduct.ShortDescription.Trim
        End If

        If _InvoiceDetail.CreditInvoiceID > 0 Then
            ' The last credit invoice is cached, so consecutive lines with the same
            ' CreditInvoiceID hit the database once.
            If Not _CreditInvoice.InvoiceID = _InvoiceDetail.CreditInvoiceID Then
                _CreditInvoiceList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _InvoiceDetail.CreditInvoiceID)
                ' When DBFind returns several rows, only the first one becomes the cached credit
                ' invoice.
                If _CreditInvoiceList.Count > 0 Then
                    _CreditInvoice = _CreditInvoiceList(0)
                Else
                    _CreditInvoice = New Invoice
                End If
            End If
            ' A credit note is printed only when the lookup found an invoice with an ID above
            ' zero.
            If _CreditInvoice.InvoiceID > 0 Then
                txtProduct.Text &= vbCrLf & "Credit from " & _CreditInvoice.DateFinalized.ToShortDateString & " REF: " & _CreditInvoice.Reference
            End If
        End If

        lblQty.Text = _InvoiceDetail.QtyShipped

        ' The extended price is the unit resident price times the quantity shipped, not the
        ' quantity ordered.
        lblExtendedPrice.Text = MoneyFormatShort(_InvoiceDetail.ResidentPrice * _InvoiceDetail.QtyShipped)

        'Figure out the backordered quantity of this product
        buf = _InvoiceDetail.QtyOrdered - _InvoiceDetail.QtyShipped
        ' For example, 5 ordered and 3 shipped prints the line message followed by " : 2 not
        ' filled". Shipping as many as ordered, or more, clears the message.
        If buf > 0 Then
            txtLineMessage.Text = _InvoiceDetail.LineMessage & " : " & buf & " not filled"
        Else
            txtLineMessage.Text = ""
        End If

        _GroupQtyShipped += _InvoiceDetail.QtyShipped
        ' This is overwritten on every line, so the group keeps the BalanceAfter of its last line
        ' in fetch order.
        _GroupBalanceAfter = _InvoiceDetail.BalanceAfter
        _GroupSubtotal += _InvoiceDetail.SubTotalAmount
        ' All four tax amounts of a line are added into the single group tax figure.
        _GroupTaxes += _InvoiceDetail.TaxAmount + _InvoiceDetail.TaxAmount2 + _InvoiceDetail.TaxAmount3 + _InvoiceDetail.TaxAmount4
        ' The group total adds up each line's TotalAmount, not the extended prices printed above.
        _GroupTotal += _InvoiceDetail.TotalAmount
    End Sub

    ''' <summary>
    ''' Returns one invoice line per call, walking residents in the order ReportStart set and each
    ''' resident's lines in the filtered order; setting EOF to True ends the report. Residents and
    ''' Invoice must be set before the run, because both are read here without checks.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As System.Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        ' The first call has no detail enumerator yet, so it starts with the first resident. If
        ' the resident list is empty, the report ends with no records.
        If _InvoiceDetailEnumerator Is Nothing Then
            ' The first resident is taken even if it has no lines. Its empty filtered list then
            ' fails the MoveNext below, and the loop there moves on to the next resident.
            If _ResidentEnumerator.MoveNext Then
                _Resident = _ResidentEnumerator.Current
            Else
                eArgs.EOF = True
                Return
            End If

            ' Invoice is read here without a Nothing check.
            If Invoice.IsHandheld Then
                ' Handheld invoices list lines in handheld receipt order rather than by finalized
                ' date.
                InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID, "HHReceiptNumber ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
            Else
                InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID, "DateFinalized ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
            End If

            _InvoiceDetailEnumerator = InvoiceDetails.GetEnumerator
        End If

        ' When the current resident runs out of lines, the next resident is filtered in and its
        ' first line is returned within the same fetch.
        If _InvoiceDetailEnumerator.MoveNext Then
            _InvoiceDetail = _InvoiceDetailEnumerator.Current
        Else
            'This customer has no more detail lines to show; residents without lines are passed over
            Dim bFound As Boolean = False
            Do While Not bFound AndAlso _ResidentEnumerator.MoveNext
                _Resident = _ResidentEnumerator.Current
                ' Picks the same two sort orders as the first-call branch, inline, so both paths
                ' order lines in the same way.
                InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID, If(Invoice.IsHandheld, "HHReceiptNumber ASC, ProductOrderCode ASC", "DateFinalized ASC, ProductOrderCode ASC"), DataViewRowState.CurrentRows)
                _InvoiceDetailEnumerator = InvoiceDetails.GetEnumerator
                ' The loop stops at the first resident that has at least one line. If the
                ' residents run out first, the report ends.
                bFound = _InvoiceDetailEnumerator.MoveNext()
            Loop
            If bFound Then
                _InvoiceDetail = _InvoiceDetailEnumerator.Current
            Else
                eArgs.EOF = True
                Return
            End If
        End If


        eArgs.EOF = False
        ' GroupHeader1_Format reads this value to look up the resident's name and location.
        Me.Fields("EntityID").Value = _InvoiceDetail.OrderEntityID
        ' GroupHeader1 groups on this field, so a new receipt starts whenever the resident or the
        ' finalized date changes. For example, entity 42 produces keys like "42;<date>", and each
        ' distinct date gets its own header and footer. The footer's NewPage.After then puts each
        ' receipt on its own page.
        Me.Fields("DateFinalized").Value = _InvoiceDetail.OrderEntityID & ";" & _InvoiceDetail.DateFinalized
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' lblTotal and lblTotal1 both show the same group total.
        lblTotal.Text = MoneyFormat(_GroupTotal)
        lblTotalQty.Text = _GroupQtyShipped

        ' The subtotal, tax and total rows are made visible again for every group, whatever state
        ' earlier formatting left them in.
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

        ' Indigent invoices never show a start balance, even when the end balance is shown.
        If Not Invoice.IsIndigent And GlobalSettings.UserOptions.ShowCommissaryReceiptBalance Then
            lblBalanceBefore.Visible = True
            lblStartBalanceLBL.Visible = True
            ' The start balance is worked back from the end balance. For example, an end balance
            ' of 1250 with a purchase total of 375 prints 1625.
            lblBalanceBefore.Text = MoneyFormat(_GroupBalanceAfter + _GroupTotal)
        Else
            lblBalanceBefore.Visible = False
            lblStartBalanceLBL.Visible = False
        End If

        ' The end balance depends only on the user option, so indigent invoices still show it when
        ' the option is on.
        If GlobalSettings.UserOptions.ShowCommissaryReceiptBalance Then
            lblBalanceAfter.Visible = True
            lblEndBalanceLBL.Visible = True
            lblBalanceAfter.Text = MoneyFormat(_GroupBalanceAfter)
        Else
            lblBalanceAfter.Visible = False
            lblEndBalanceLBL.Visible = False
        End If

        ' The totals are cleared only after the labels are filled, so the next group starts from
        ' zero.
        _GroupTotal = 0
        _GroupSubtotal = 0
        _GroupTaxes = 0
        _GroupQtyShipped = 0
        _GroupBalanceAfter = 0

        ' The option is read for its Length without a Nothing check, so it must hold a string,
        ' even an empty one.
        txtDisclaimer.Text = GlobalSettings.UserOptions.TransactionReceiptDisclaimer
        ' An empty disclaimer option hides the box.
        If GlobalSettings.UserOptions.TransactionReceiptDisclaimer.Length > 0 Then
            txtDisclaimer.Visible = True
        Else
            txtDisclaimer.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Registers the two unbound fields before FetchData writes to them. GroupHeader1 groups on
    ''' DateFinalized, and GroupHeader1_Format reads EntityID.
    ''' </summary>
    Private Sub rptINVProductList_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("EntityID")
        Me.Fields.Add("DateFinalized")
    End Sub

    ''' <summary>
    ''' Runs once before the first FetchData call, which is why the resident sort and the page size
    ''' are set here.
    ''' </summary>
    Private Sub rptINVResidentReceipt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        ' The resident order must be set here, before FetchData starts walking the residents. A
        ' Sort value outside 0 to 2 leaves the list in its current order.
        If _Sort = SortOrder.ByID Then
            _Residents.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
        ElseIf _Sort = SortOrder.ByName Then
            _Residents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
        ElseIf _Sort = SortOrder.ByHousing Then
            _Residents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
        End If
        ' Puts the authorization statement from the user options into the footer before any
        ' section formats.
        CustomizeReport()
        ' This overrides the designer paper height of 11 at run time.
        Me.PageSettings.PaperHeight = 7
    End Sub

    Private Sub CustomizeReport()
        txtAuthorize.Text = GlobalSettings.UserOptions.ReceiptAuthorizeStatement
    End Sub

    ''' <summary>
    ''' Runs after the last record is printed.
    ''' </summary>
    Private Sub rptINVResidentReceipt_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' Clears the sort set in ReportStart so the resident list goes back to its caller
        ' unfiltered.
        _Residents.DeactivateFilter()
    End Sub

    ''' <summary>
    ''' Runs each time the EntityID;DateFinalized key changes and fills the receipt heading for that
    ''' group.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        Dim SelResident As FinancialEntity

        _iPageNumber = 0

        _ProcessingResident = True
        _ProcessingResidentEntityID = 0
        ' With no residents, the name and location labels keep their designer text.
        If Residents.Count > 0 Then
            ' EntityID comes from the field FetchData set for the group's first line. The matching
            ' resident is used without a Nothing check, so it must be in Residents.
            SelResident = Residents.Find(CLng(Fields("EntityID").Value))
            _ProcessingResidentEntityID = CInt(SelResident.EntityID)
            ' The four location parts are joined with single spaces, so empty parts leave extra
            ' spaces in the text.
            lblLocation.Text = "Location: " & SelResident.Location1 & " " & SelResident.Location2 & " " & SelResident.Location3 & " " & SelResident.Location4
            lblName.Text = SelResident.ReceiptName
        End If
        ' The date and reference come from the invoice, not from the group's DateFinalized. Every
        ' receipt from one run therefore shows the same heading date.
        lblDate.Text = Invoice.DateFinalized.ToShortDateString
        lblReference.Text = "Invoice #" & Invoice.Reference
    End Sub

    Private Sub GroupFooter1_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.AfterPrint
        ' These fields are cleared only after the footer prints, so they mark the resident being
        ' printed from header through footer.
        _ProcessingResident = False
        _ProcessingResidentEntityID = 0
    End Sub

#Region "ActiveReports Designer generated code"
    ''' <summary>
    ''' These designer-managed sections and controls are written by name in the Format handlers
    ''' above, so renaming one in the designer means changing those handlers too.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' This label sits in the report header, which the designer hides with a height of zero.
    ''' </summary>
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProductHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQtyHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtProduct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExtendedPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtLineMessage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalanceAfter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStartBalanceLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalanceBefore As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEndBalanceLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Shows the group's total quantity shipped, next to the "items" caption in Label40.
    ''' </summary>
    Private lblTotalQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtotalLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal1LBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lineTotal As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its designer text is replaced at ReportStart by the receipt authorization statement from the
    ''' user options.
    ''' </summary>
    Private txtAuthorize As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Filled from the user options in GroupFooter1_Format, which also shows or hides it.
    ''' </summary>
    Private txtDisclaimer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer. 
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVResReceipt55MM))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQtyHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtProduct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtendedPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtLineMessage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceAfter = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStartBalanceLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceBefore = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndBalanceLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtotalLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal1LBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lineTotal = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAuthorize = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDisclaimer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLineMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartBalanceLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceBefore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndBalanceLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotalLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal1LBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuthorize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtProduct, Me.lblQty, Me.lblExtendedPrice, Me.txtLineMessage, Me.Line4, Me.lblCode})
        Me.Detail.Height = 0.65625!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label22})
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblProductHDR, Me.lblDate, Me.lblName, Me.lblLocation, Me.lblReference, Me.lblQtyHDR, Me.Label11, Me.Label6, Me.Line5, Me.Line6})
        Me.GroupHeader1.DataField = "DateFinalized"
        Me.GroupHeader1.Height = 1.134722!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotal, Me.lblTotalLBL, Me.lblBalanceAfter, Me.lblStartBalanceLBL, Me.lblBalanceBefore, Me.lblEndBalanceLBL, Me.Label23, Me.lblTotalQty, Me.Label40, Me.lblSubtotalLBL, Me.lblSubtotal, Me.lblTaxLBL, Me.lblTax, Me.lblTotal1LBL, Me.lblTotal1, Me.lineTotal, Me.Label39, Me.txtAuthorize, Me.txtDisclaimer})
        Me.GroupFooter1.Height = 3.25!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'Label22
        '
        Me.Label22.Height = 0.3125!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.0!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.Label22.Text = "No Resident Receipts for this Invoice"
        Me.Label22.Top = 0.125!
        Me.Label22.Width = 2.4375!
        '
        'lblProductHDR
        '
        Me.lblProductHDR.Height = 0.2!
        Me.lblProductHDR.HyperLink = Nothing
        Me.lblProductHDR.Left = 0.563!
        Me.lblProductHDR.Name = "lblProductHDR"
        Me.lblProductHDR.Style = "font-size: 9pt"
        Me.lblProductHDR.Text = "Product"
        Me.lblProductHDR.Top = 0.9117083!
        Me.lblProductHDR.Width = 0.4995!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.25!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 8.25pt; text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.5625!
        Me.lblDate.Width = 0.625!
        '
        'lblName
        '
        Me.lblName.Height = 0.3125!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.015625!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblName.Text = "Inmate, John Doe"
        Me.lblName.Top = 0.02083331!
        Me.lblName.Width = 1.421875!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.25!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.015625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-size: 8.25pt; text-align: left; white-space: nowrap"
        Me.lblLocation.Text = "Location: UNIT 1 POD A CELL 3"
        Me.lblLocation.Top = 0.3333333!
        Me.lblLocation.Width = 1.421875!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.25!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 0.625!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "font-size: 8.25pt; text-align: right; white-space: nowrap"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 0.5625!
        Me.lblReference.Width = 0.8125!
        '
        'lblQtyHDR
        '
        Me.lblQtyHDR.Height = 0.2!
        Me.lblQtyHDR.HyperLink = Nothing
        Me.lblQtyHDR.Left = 0.3125!
        Me.lblQtyHDR.Name = "lblQtyHDR"
        Me.lblQtyHDR.Style = "font-size: 9pt; text-align: center"
        Me.lblQtyHDR.Text = "Qty"
        Me.lblQtyHDR.Top = 0.9114583!
        Me.lblQtyHDR.Width = 0.25!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 1.0625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9pt; text-align: right"
        Me.Label11.Text = "Price"
        Me.Label11.Top = 0.921875!
        Me.Label11.Width = 0.375!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = -0.03125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9pt; text-align: center"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.9114583!
        Me.Label6.Width = 0.375!
        '
        'Line5
        '
        Me.Line5.Height = 0.01041669!
        Me.Line5.Left = 0.0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.9114583!
        Me.Line5.Width = 1.4375!
        Me.Line5.X1 = 0.0!
        Me.Line5.X2 = 1.4375!
        Me.Line5.Y1 = 0.9114583!
        Me.Line5.Y2 = 0.921875!
        '
        'Line6
        '
        Me.Line6.Height = 0.01041663!
        Me.Line6.Left = 0.0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.125!
        Me.Line6.Width = 1.4375!
        Me.Line6.X1 = 0.0!
        Me.Line6.X2 = 1.4375!
        Me.Line6.Y1 = 1.125!
        Me.Line6.Y2 = 1.135417!
        '
        'txtProduct
        '
        Me.txtProduct.Height = 0.25!
        Me.txtProduct.Left = 0.5625!
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; vertical-align: middle; whi" &
    "te-space: inherit; ddo-char-set: 1"
        Me.txtProduct.Text = "Description (Spanish)"
        Me.txtProduct.Top = 0.0625!
        Me.txtProduct.Width = 0.5625!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.25!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 0.3125!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: center; vertica" &
    "l-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0625!
        Me.lblQty.Width = 0.25!
        '
        'lblExtendedPrice
        '
        Me.lblExtendedPrice.Height = 0.25!
        Me.lblExtendedPrice.HyperLink = Nothing
        Me.lblExtendedPrice.Left = 1.125!
        Me.lblExtendedPrice.Name = "lblExtendedPrice"
        Me.lblExtendedPrice.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; vertical" &
    "-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblExtendedPrice.Text = "999.99"
        Me.lblExtendedPrice.Top = 0.0625!
        Me.lblExtendedPrice.Width = 0.3125!
        '
        'txtLineMessage
        '
        Me.txtLineMessage.CanShrink = True
        Me.txtLineMessage.Height = 0.1875!
        Me.txtLineMessage.Left = 0.0!
        Me.txtLineMessage.Name = "txtLineMessage"
        Me.txtLineMessage.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; vertical" &
    "-align: middle; white-space: inherit; ddo-char-set: 1"
        Me.txtLineMessage.Text = "Line Message"
        Me.txtLineMessage.Top = 0.375!
        Me.txtLineMessage.Width = 1.4375!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.625!
        Me.Line4.Width = 1.4375!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 1.4375!
        Me.Line4.Y1 = 0.625!
        Me.Line4.Y2 = 0.625!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.25!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; font-weight: normal; text-a" &
    "lign: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0625!
        Me.lblCode.Width = 0.375!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 0.875!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; white-sp" &
    "ace: nowrap; ddo-char-set: 1"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 1.3125!
        Me.lblTotal.Width = 0.5625!
        '
        'lblTotalLBL
        '
        Me.lblTotalLBL.Height = 0.1875!
        Me.lblTotalLBL.HyperLink = Nothing
        Me.lblTotalLBL.Left = 0.0625!
        Me.lblTotalLBL.Name = "lblTotalLBL"
        Me.lblTotalLBL.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; ddo-char" &
    "-set: 1"
        Me.lblTotalLBL.Text = "Total Purchase:"
        Me.lblTotalLBL.Top = 1.3125!
        Me.lblTotalLBL.Width = 0.75!
        '
        'lblBalanceAfter
        '
        Me.lblBalanceAfter.Height = 0.2!
        Me.lblBalanceAfter.HyperLink = Nothing
        Me.lblBalanceAfter.Left = 0.875!
        Me.lblBalanceAfter.Name = "lblBalanceAfter"
        Me.lblBalanceAfter.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; white-s" &
    "pace: nowrap; ddo-char-set: 1"
        Me.lblBalanceAfter.Text = "BalAfter"
        Me.lblBalanceAfter.Top = 1.5!
        Me.lblBalanceAfter.Width = 0.5625!
        '
        'lblStartBalanceLBL
        '
        Me.lblStartBalanceLBL.Height = 0.2!
        Me.lblStartBalanceLBL.HyperLink = Nothing
        Me.lblStartBalanceLBL.Left = 0.0625!
        Me.lblStartBalanceLBL.Name = "lblStartBalanceLBL"
        Me.lblStartBalanceLBL.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; white-s" &
    "pace: nowrap; ddo-char-set: 1"
        Me.lblStartBalanceLBL.Text = "Start Balance:"
        Me.lblStartBalanceLBL.Top = 1.125!
        Me.lblStartBalanceLBL.Width = 0.75!
        '
        'lblBalanceBefore
        '
        Me.lblBalanceBefore.Height = 0.2!
        Me.lblBalanceBefore.HyperLink = Nothing
        Me.lblBalanceBefore.Left = 0.875!
        Me.lblBalanceBefore.Name = "lblBalanceBefore"
        Me.lblBalanceBefore.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; white-s" &
    "pace: nowrap; ddo-char-set: 1"
        Me.lblBalanceBefore.Text = "BalAfter"
        Me.lblBalanceBefore.Top = 1.125!
        Me.lblBalanceBefore.Width = 0.5625!
        '
        'lblEndBalanceLBL
        '
        Me.lblEndBalanceLBL.Height = 0.2!
        Me.lblEndBalanceLBL.HyperLink = Nothing
        Me.lblEndBalanceLBL.Left = 0.0625!
        Me.lblEndBalanceLBL.Name = "lblEndBalanceLBL"
        Me.lblEndBalanceLBL.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; white-s" &
    "pace: nowrap; ddo-char-set: 1"
        Me.lblEndBalanceLBL.Text = "End Balance:"
        Me.lblEndBalanceLBL.Top = 1.5!
        Me.lblEndBalanceLBL.Width = 0.75!
        '
        'Label23
        '
        Me.Label23.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label23.Height = 0.375!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.0!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: left; ddo-char-" &
    "set: 1"
        Me.Label23.Text = "Delivered By:"
        Me.Label23.Top = 1.8125!
        Me.Label23.Width = 1.4375!
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Height = 0.25!
        Me.lblTotalQty.HyperLink = Nothing
        Me.lblTotalQty.Left = 0.0!
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; font-weight: normal; text-a" &
    "lign: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblTotalQty.Text = "Code"
        Me.lblTotalQty.Top = 0.0!
        Me.lblTotalQty.Width = 0.4375!
        '
        'Label40
        '
        Me.Label40.Height = 0.25!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 0.9479167!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; font-weight: normal; text-a" &
    "lign: right; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.Label40.Text = "items"
        Me.Label40.Top = 0.0!
        Me.Label40.Width = 0.5!
        '
        'lblSubtotalLBL
        '
        Me.lblSubtotalLBL.Height = 0.2!
        Me.lblSubtotalLBL.HyperLink = Nothing
        Me.lblSubtotalLBL.Left = 0.125!
        Me.lblSubtotalLBL.Name = "lblSubtotalLBL"
        Me.lblSubtotalLBL.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; ddo-cha" &
    "r-set: 1"
        Me.lblSubtotalLBL.Text = "SubTotal:"
        Me.lblSubtotalLBL.Top = 0.375!
        Me.lblSubtotalLBL.Width = 0.6875!
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Height = 0.2!
        Me.lblSubtotal.HyperLink = Nothing
        Me.lblSubtotal.Left = 0.8125!
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; white-sp" &
    "ace: nowrap; ddo-char-set: 1"
        Me.lblSubtotal.Text = "$9999.99"
        Me.lblSubtotal.Top = 0.375!
        Me.lblSubtotal.Width = 0.625!
        '
        'lblTaxLBL
        '
        Me.lblTaxLBL.Height = 0.2!
        Me.lblTaxLBL.HyperLink = Nothing
        Me.lblTaxLBL.Left = 0.5!
        Me.lblTaxLBL.Name = "lblTaxLBL"
        Me.lblTaxLBL.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; ddo-char-" &
    "set: 1"
        Me.lblTaxLBL.Text = "Tax:"
        Me.lblTaxLBL.Top = 0.5625!
        Me.lblTaxLBL.Width = 0.3125!
        '
        'lblTax
        '
        Me.lblTax.Height = 0.2!
        Me.lblTax.HyperLink = Nothing
        Me.lblTax.Left = 0.8125!
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; white-sp" &
    "ace: nowrap; ddo-char-set: 1"
        Me.lblTax.Text = "$9999.99"
        Me.lblTax.Top = 0.5625!
        Me.lblTax.Width = 0.625!
        '
        'lblTotal1LBL
        '
        Me.lblTotal1LBL.Height = 0.2!
        Me.lblTotal1LBL.HyperLink = Nothing
        Me.lblTotal1LBL.Left = 0.4375!
        Me.lblTotal1LBL.Name = "lblTotal1LBL"
        Me.lblTotal1LBL.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; ddo-char" &
    "-set: 1"
        Me.lblTotal1LBL.Text = "Total:"
        Me.lblTotal1LBL.Top = 0.75!
        Me.lblTotal1LBL.Width = 0.375!
        '
        'lblTotal1
        '
        Me.lblTotal1.Height = 0.2!
        Me.lblTotal1.HyperLink = Nothing
        Me.lblTotal1.Left = 0.8125!
        Me.lblTotal1.Name = "lblTotal1"
        Me.lblTotal1.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: right; white-sp" &
    "ace: nowrap; ddo-char-set: 1"
        Me.lblTotal1.Text = "$9999.99"
        Me.lblTotal1.Top = 0.75!
        Me.lblTotal1.Width = 0.625!
        '
        'lineTotal
        '
        Me.lineTotal.Height = 0.0!
        Me.lineTotal.Left = 0.4375!
        Me.lineTotal.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lineTotal.LineWeight = 1.0!
        Me.lineTotal.Name = "lineTotal"
        Me.lineTotal.Top = 0.75!
        Me.lineTotal.Width = 1.0!
        Me.lineTotal.X1 = 0.4375!
        Me.lineTotal.X2 = 1.4375!
        Me.lineTotal.Y1 = 0.75!
        Me.lineTotal.Y2 = 0.75!
        '
        'Label39
        '
        Me.Label39.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Height = 0.3125!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 0.0!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; text-align: left; ddo-char-" &
    "set: 1"
        Me.Label39.Text = "Resident:"
        Me.Label39.Top = 2.3125!
        Me.Label39.Width = 1.4375!
        '
        'txtAuthorize
        '
        Me.txtAuthorize.Height = 0.375!
        Me.txtAuthorize.Left = 0.0!
        Me.txtAuthorize.Name = "txtAuthorize"
        Me.txtAuthorize.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; ddo-char-set: 1"
        Me.txtAuthorize.Text = "By signing, I authorize the deduction of funds from my account."
        Me.txtAuthorize.Top = 2.625!
        Me.txtAuthorize.Width = 1.4375!
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Height = 0.15625!
        Me.txtDisclaimer.Left = 0.0!
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Style = "font-family: Microsoft Sans Serif; font-size: 7.25pt; ddo-char-set: 1"
        Me.txtDisclaimer.Text = "Disclaimer"
        Me.txtDisclaimer.Top = 3.0625!
        Me.txtDisclaimer.Width = 1.4375!
        '
        'rptINVResReceipt55MM
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Left = 0.0!
        Me.PageSettings.Margins.Right = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 1.46875!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLineMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartBalanceLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceBefore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndBalanceLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotalLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal1LBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthorize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
