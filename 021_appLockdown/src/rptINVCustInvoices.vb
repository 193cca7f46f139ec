' Prints one row per customer invoice (date, reference, customer name, amount and a VOID marker)
' with a total amount and a count of active invoices at the end. The caller sets Transactions,
' which prepares the enumerator and loads the customer list, and sets Title before the report
' runs. ReportStart resets the counters, and then FetchData advances the enumerator once per
' detail row, leaving the current item in _Transaction for Detail_Format to print and add to the
' running totals. ReportFooter_Format prints those totals, while _iPageNumber is shared by the
' page footer, which raises it, and the page header, which reads it to decide what to show.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown
Imports libLockdown.Globals.GlobalSettings

''' <summary>
''' Section report of customer invoices. Rows come one at a time from the enumerator over
''' Transactions, and the totals build up in Detail_Format.
''' </summary>
Public Class rptINVCustInvoices
  Inherits GrapeCity.ActiveReports.SectionReport

#Region "Private Member Variables"
  ''' <summary>
  ''' Writing this public field directly skips the Transactions setter, so the enumerator and the
  ''' customer list are not prepared by it.
  ''' </summary>
  Public _Transactions As New TransactionList
  ''' <summary>
  ''' Set by FetchData and read by the next Detail_Format, and Nothing once the enumerator has no
  ''' more items.
  ''' </summary>
  Private _Transaction As Transaction
  Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
  ''' <summary>
  ''' Filled by the Transactions setter with every customer-group entity, then searched by
  ''' PrimaryEntityID for each row.
  ''' </summary>
  Private _Customers As New libLockdown.FinancialEntityList
  Private _tempTransactions As New TransactionList
  ''' <summary>
  ''' Reset in ReportStart, raised in Detail_Format and printed in ReportFooter_Format. For rows of
  ''' 100, 50 (voided) and 25, the amount ends at 175 and the invoice count at 2.
  ''' </summary>
  Private _TotalAmount As Integer
  Private _TotalInvoices As Integer
  ''' <summary>
  ''' Raised only in PageFooter_Format, so it stays 0 while the first page header formats.
  ''' </summary>
  Private _iPageNumber As Int64 = 0

  Private _sTitle As String = ""
  Private _sSubTitle As String = ""
#End Region

#Region "Properties"
  Public Property Transactions() As TransactionList
    Get
      Return _Transactions
    End Get
    Set(ByVal Value As TransactionList)
      _Transactions = Value
      ' FetchData reads this enumerator, so Transactions must be assigned before the report runs.
      ' Assigning it again restarts the enumeration.
      _TransactionEnumerator = _Transactions.GetEnumerator
      ' Customers are loaded once here, so that each detail row can find its name without its own
      ' lookup.
      _Customers.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Customer)
    End Set
  End Property

  Public Property Title() As String
    Get
      Title = _sTitle
    End Get
    Set(ByVal Value As String)
      _sTitle = Value
      ' The generated document takes the title as its name.
      Me.Document.Name = Value
    End Set
  End Property

  Public Property SubTitle() As String
    Get
      Return _sSubTitle
    End Get
    Set(ByVal Value As String)
      _sSubTitle = Value
    End Set
  End Property
#End Region

  Public Sub New()

    ' Creates the sections and controls that every event handler below writes to.
    Me.InitializeComponent()

  End Sub
#Region "Page Footer and Header events"
  Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
    ' Raised before the label is set, so the first page's footer reads "Page 1 of ".
    _iPageNumber += 1
    ReportFooterSettings(lblSiteName)
    ' The total page count comes from txtPageCount, which sits right after this label.
    lblPage.Text = "Page " & _iPageNumber & " of "
    ' Replaces the designer's placeholder text with today's date in the current culture's short
    ' format.
    lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
  End Sub

  Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
    ' Restarts numbering at page 1 each time the report runs.
    _iPageNumber = 0
    _TotalAmount = 0
    _TotalInvoices = 0
    ' The shared formatting helpers are applied once per run, before any section formats.
    FormatHeader(ReportHeader)
    FormatPageFooter(PageFooter)
    FormatPageHeader(PageHeader)
  End Sub

  Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

    lblTitlePerPage.Text = _sTitle
    ' The page number is still 0 for the first page header, because the footer raises it
    ' afterwards. The first header always shows, and later headers follow the user option.
    If _iPageNumber = 0 Then
      PageHeader.Visible = True
    Else
      PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
    End If

    ' The report header already shows the title on page 1, so the per-page title only appears from
    ' page 2 on.
    If _iPageNumber > 0 Then
      lblTitlePerPage.Visible = True
    End If

  End Sub

  Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
    lblTitle.Text = _sTitle
    ' Hiding an empty subtitle keeps the designer's "Subtitle" placeholder off the page. This
    ' relies on _sSubTitle not being Nothing, and it starts as an empty string.
    If _sSubTitle.Length > 0 Then
      lblSubTitle.Text = _sSubTitle
      lblSubTitle.Visible = True
    Else
      lblSubTitle.Visible = False
    End If
  End Sub
#End Region

  Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
    If Not _Transaction Is Nothing Then
      lblDate.Text = _Transaction.DatePosted.ToShortDateString
      lblAmount.Text = _Transaction.DisplayClrAmount
      ' Keeps only the text after the first hyphen, so "INV-1042" prints "1042" and "A-B-C" prints
      ' "B-C". With no hyphen, IndexOf gives -1 and the whole reference is kept.
      lblReference.Text = _Transaction.CustomerInvoiceReference.Substring(_Transaction.CustomerInvoiceReference.IndexOf("-") + 1, _Transaction.CustomerInvoiceReference.Length - _Transaction.CustomerInvoiceReference.IndexOf("-") - 1)
      ' The one lblVoid control is reused for every detail row, so its visibility is set in both
      ' branches. Otherwise a VOID mark would carry over to the rows after it.
      If _Transaction.IsVoided Then
        lblVoid.Visible = True
      Else
        lblVoid.Visible = False
        _TotalInvoices += 1
      End If
      Dim oVendor As FinancialEntity = _Customers.Find(_Transaction.PrimaryEntityID)
      If Not oVendor Is Nothing Then
        lblCustomer.Text = oVendor.Name
      Else
        ' Shown when PrimaryEntityID matches no loaded customer.
        lblCustomer.Text = "UNKNOWN"
      End If
      ' The amount is added for every row, voided or not. The active count above only counts rows
      ' that are not voided.
      _TotalAmount += _Transaction.ClrAmount
    End If
  End Sub

  Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
    ' EOF = False tells ActiveReports to format one more Detail section for the current
    ' transaction.
    If _TransactionEnumerator.MoveNext Then
      eArgs.EOF = False
      ' Detail_Format formats after this handler returns, so it reads the item stored here. With
      ' an empty list the first MoveNext fails, no rows print and the footer shows 0 and "0 Active
      ' Invoices".
      _Transaction = _TransactionEnumerator.Current
    Else
      eArgs.EOF = True
      ' Clearing the transaction makes Detail_Format skip any section formatted after the data
      ' ends.
      _Transaction = Nothing
    End If
  End Sub

  ''' <summary>
  ''' This runs after all detail rows, so the totals are complete here.
  ''' </summary>
  Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
    ' Runs once, after the last detail row has added its amount.
    lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    ' With two non-voided rows this prints "2 Active Invoices". Voided rows are left out of the
    ' count but are still in the amount above.
    lblTotalCount.Text = _TotalInvoices & " Active Invoices"
  End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustInvoices))
      Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
      Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
      Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
      Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
      Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
      Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblCustomer = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblVoid = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblTotalCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
      CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTotalCount, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
      '
      'Detail
      '
      Me.Detail.ColumnSpacing = 0!
      Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblCustomer, Me.lblDate, Me.lblReference, Me.lblVoid})
      Me.Detail.Height = 0.2076389!
      Me.Detail.Name = "Detail"
      '
      'ReportHeader
      '
      Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
      Me.ReportHeader.Height = 0.7916667!
      Me.ReportHeader.Name = "ReportHeader"
      '
      'ReportFooter
      '
      Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblTotalCount})
      Me.ReportFooter.Height = 0.28125!
      Me.ReportFooter.Name = "ReportFooter"
      '
      'PageHeader
      '
      Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label11, Me.lblTitlePerPage, Me.Label9, Me.Line2, Me.Line3, Me.Label13, Me.Label17})
      Me.PageHeader.Height = 0.5729167!
      Me.PageHeader.Name = "PageHeader"
      '
      'PageFooter
      '
      Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
      Me.PageFooter.Height = 0.2708333!
      Me.PageFooter.Name = "PageFooter"
      '
      'lblTitle
      '
      Me.lblTitle.Height = 0.5!
      Me.lblTitle.HyperLink = Nothing
      Me.lblTitle.Left = 0.5!
      Me.lblTitle.Name = "lblTitle"
      Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
      Me.lblTitle.Text = "Title"
      Me.lblTitle.Top = 0.0625!
      Me.lblTitle.Width = 5.5!
      '
      'Shape2
      '
      Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape2.Height = 0.075!
      Me.Shape2.Left = 0.125!
      Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape2.Name = "Shape2"
      Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape2.Top = 0.125!
      Me.Shape2.Width = 0.0625!
      '
      'Shape3
      '
      Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape3.Height = 0.075!
      Me.Shape3.Left = 0.125!
      Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape3.Name = "Shape3"
      Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape3.Top = 0.25!
      Me.Shape3.Width = 0.0625!
      '
      'Shape4
      '
      Me.Shape4.Height = 0.075!
      Me.Shape4.Left = 0.25!
      Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape4.Name = "Shape4"
      Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape4.Top = 0.25!
      Me.Shape4.Width = 0.0625!
      '
      'Shape5
      '
      Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape5.Height = 0.075!
      Me.Shape5.Left = 0.125!
      Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape5.Name = "Shape5"
      Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape5.Top = 0.375!
      Me.Shape5.Width = 0.0625!
      '
      'Shape8
      '
      Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape8.Height = 0.075!
      Me.Shape8.Left = 6.25!
      Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape8.Name = "Shape8"
      Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape8.Top = 0.375!
      Me.Shape8.Width = 0.075!
      '
      'Shape11
      '
      Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape11.Height = 0.075!
      Me.Shape11.Left = 6.25!
      Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape11.Name = "Shape11"
      Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape11.Top = 0.25!
      Me.Shape11.Width = 0.0625!
      '
      'Shape12
      '
      Me.Shape12.Height = 0.075!
      Me.Shape12.Left = 6.125!
      Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape12.Name = "Shape12"
      Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape12.Top = 0.25!
      Me.Shape12.Width = 0.0625!
      '
      'Shape13
      '
      Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape13.Height = 0.075!
      Me.Shape13.Left = 6.25!
      Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.Shape13.Name = "Shape13"
      Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape13.Top = 0.125!
      Me.Shape13.Width = 0.0625!
      '
      'Shape1
      '
      Me.Shape1.Height = 0.5!
      Me.Shape1.Left = 0.0625!
      Me.Shape1.Name = "Shape1"
      Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape1.Top = 0.0625!
      Me.Shape1.Width = 6.3125!
      '
      'lblSubTitle
      '
      Me.lblSubTitle.Height = 0.2!
      Me.lblSubTitle.Left = 0.5!
      Me.lblSubTitle.Name = "lblSubTitle"
      Me.lblSubTitle.Style = "text-align: center"
      Me.lblSubTitle.Text = "Subtitle"
      Me.lblSubTitle.Top = 0.563!
      Me.lblSubTitle.Width = 5.5!
      '
      'Shape14
      '
      Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
      Me.Shape14.Height = 0.1875!
      Me.Shape14.Left = 0.0625!
      Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
      Me.Shape14.Name = "Shape14"
      Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
      Me.Shape14.Top = 0.375!
      Me.Shape14.Width = 6.3125!
      '
      'Label11
      '
      Me.Label11.Height = 0.2!
      Me.Label11.HyperLink = Nothing
      Me.Label11.Left = 1.625!
      Me.Label11.Name = "Label11"
      Me.Label11.Style = "text-align: left"
      Me.Label11.Text = "Customer"
      Me.Label11.Top = 0.375!
      Me.Label11.Width = 3.0625!
      '
      'lblTitlePerPage
      '
      Me.lblTitlePerPage.Height = 0.25!
      Me.lblTitlePerPage.HyperLink = Nothing
      Me.lblTitlePerPage.Left = 0.5!
      Me.lblTitlePerPage.Name = "lblTitlePerPage"
      Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
      Me.lblTitlePerPage.Text = "Title"
      Me.lblTitlePerPage.Top = 0!
      Me.lblTitlePerPage.Visible = False
      Me.lblTitlePerPage.Width = 5.5!
      '
      'Label9
      '
      Me.Label9.Height = 0.2!
      Me.Label9.HyperLink = Nothing
      Me.Label9.Left = 5.4375!
      Me.Label9.Name = "Label9"
      Me.Label9.Style = "text-align: right"
      Me.Label9.Text = "Amount"
      Me.Label9.Top = 0.375!
      Me.Label9.Width = 0.5625!
      '
      'Line2
      '
      Me.Line2.Height = 0!
      Me.Line2.Left = 0.0625!
      Me.Line2.LineWeight = 1.0!
      Me.Line2.Name = "Line2"
      Me.Line2.Top = 0.5625!
      Me.Line2.Width = 6.3125!
      Me.Line2.X1 = 0.0625!
      Me.Line2.X2 = 6.375!
      Me.Line2.Y1 = 0.5625!
      Me.Line2.Y2 = 0.5625!
      '
      'Line3
      '
      Me.Line3.Height = 0!
      Me.Line3.Left = 0.0625!
      Me.Line3.LineWeight = 1.0!
      Me.Line3.Name = "Line3"
      Me.Line3.Top = 0.375!
      Me.Line3.Width = 6.3125!
      Me.Line3.X1 = 0.0625!
      Me.Line3.X2 = 6.375!
      Me.Line3.Y1 = 0.375!
      Me.Line3.Y2 = 0.375!
      '
      'Label13
      '
      Me.Label13.Height = 0.2!
      Me.Label13.HyperLink = Nothing
      Me.Label13.Left = 0.09375!
      Me.Label13.Name = "Label13"
      Me.Label13.Style = "text-align: center"
      Me.Label13.Text = "Date"
      Me.Label13.Top = 0.375!
      Me.Label13.Width = 0.75!
      '
      'Label17
      '
      Me.Label17.Height = 0.2!
      Me.Label17.HyperLink = Nothing
      Me.Label17.Left = 0.875!
      Me.Label17.Name = "Label17"
      Me.Label17.Style = "text-align: center"
      Me.Label17.Text = "Ref"
      Me.Label17.Top = 0.375!
      Me.Label17.Width = 0.6875!
      '
      'lblAmount
      '
      Me.lblAmount.Height = 0.2!
      Me.lblAmount.HyperLink = Nothing
      Me.lblAmount.Left = 5.1875!
      Me.lblAmount.Name = "lblAmount"
      Me.lblAmount.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; dd"& _
    "o-char-set: 1"
      Me.lblAmount.Text = "Amount"
      Me.lblAmount.Top = 0!
      Me.lblAmount.Width = 0.8125!
      '
      'lblCustomer
      '
      Me.lblCustomer.Height = 0.2!
      Me.lblCustomer.HyperLink = Nothing
      Me.lblCustomer.Left = 1.625!
      Me.lblCustomer.Name = "lblCustomer"
      Me.lblCustomer.Style = "text-align: left; vertical-align: top; white-space: nowrap"
      Me.lblCustomer.Text = "Customer"
      Me.lblCustomer.Top = 0!
      Me.lblCustomer.Width = 3.0625!
      '
      'lblDate
      '
      Me.lblDate.Height = 0.2!
      Me.lblDate.HyperLink = Nothing
      Me.lblDate.Left = 0.09375!
      Me.lblDate.Name = "lblDate"
      Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
      Me.lblDate.Text = "Date"
      Me.lblDate.Top = 0!
      Me.lblDate.Width = 0.75!
      '
      'lblReference
      '
      Me.lblReference.Height = 0.2!
      Me.lblReference.HyperLink = Nothing
      Me.lblReference.Left = 0.875!
      Me.lblReference.Name = "lblReference"
      Me.lblReference.Style = "text-align: center; vertical-align: top; white-space: nowrap"
      Me.lblReference.Text = "Ref"
      Me.lblReference.Top = 0!
      Me.lblReference.Width = 0.6875!
      '
      'lblVoid
      '
      Me.lblVoid.Height = 0.2!
      Me.lblVoid.HyperLink = Nothing
      Me.lblVoid.Left = 6!
      Me.lblVoid.Name = "lblVoid"
      Me.lblVoid.Style = "font-size: 8.25pt; font-weight: bold; text-align: right; vertical-align: top; whi"& _
    "te-space: nowrap; ddo-char-set: 0"
      Me.lblVoid.Text = "VOID"
      Me.lblVoid.Top = 0!
      Me.lblVoid.Visible = False
      Me.lblVoid.Width = 0.375!
      '
      'lblSiteName
      '
      Me.lblSiteName.Height = 0.2!
      Me.lblSiteName.HyperLink = Nothing
      Me.lblSiteName.Left = 1.25!
      Me.lblSiteName.Name = "lblSiteName"
      Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
      Me.lblSiteName.Text = "Site Name"
      Me.lblSiteName.Top = 0.0625!
      Me.lblSiteName.Width = 4.0!
      '
      'Line1
      '
      Me.Line1.Height = 0!
      Me.Line1.Left = 0.0625!
      Me.Line1.LineWeight = 1.0!
      Me.Line1.Name = "Line1"
      Me.Line1.Top = 0.0625!
      Me.Line1.Width = 6.3125!
      Me.Line1.X1 = 0.0625!
      Me.Line1.X2 = 6.375!
      Me.Line1.Y1 = 0.0625!
      Me.Line1.Y2 = 0.0625!
      '
      'lblPage
      '
      Me.lblPage.Height = 0.2!
      Me.lblPage.HyperLink = Nothing
      Me.lblPage.Left = 5.375!
      Me.lblPage.Name = "lblPage"
      Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
      Me.lblPage.Text = "1"
      Me.lblPage.Top = 0.0625!
      Me.lblPage.Width = 0.6875!
      '
      'txtPageCount
      '
      Me.txtPageCount.Height = 0.2!
      Me.txtPageCount.Left = 6.0625!
      Me.txtPageCount.Name = "txtPageCount"
      Me.txtPageCount.Style = "font-size: 8.25pt"
      Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
      Me.txtPageCount.Top = 0.0625!
      Me.txtPageCount.Width = 0.3125!
      '
      'lblPrintDate
      '
      Me.lblPrintDate.Height = 0.2!
      Me.lblPrintDate.HyperLink = Nothing
      Me.lblPrintDate.Left = 0.0625!
      Me.lblPrintDate.Name = "lblPrintDate"
      Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
      Me.lblPrintDate.Text = "Printed 12/31/2018"
      Me.lblPrintDate.Top = 0.0625!
      Me.lblPrintDate.Width = 1.125!
      '
      'lblTotalAmount
      '
      Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
      Me.lblTotalAmount.Height = 0.2!
      Me.lblTotalAmount.HyperLink = Nothing
      Me.lblTotalAmount.Left = 5.1875!
      Me.lblTotalAmount.Name = "lblTotalAmount"
      Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
      Me.lblTotalAmount.Text = "Total"
      Me.lblTotalAmount.Top = 0.0625!
      Me.lblTotalAmount.Width = 1.1875!
      '
      'lblTotalCount
      '
      Me.lblTotalCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
      Me.lblTotalCount.Height = 0.2!
      Me.lblTotalCount.HyperLink = Nothing
      Me.lblTotalCount.Left = 0.125!
      Me.lblTotalCount.Name = "lblTotalCount"
      Me.lblTotalCount.Style = "text-align: right; white-space: nowrap"
      Me.lblTotalCount.Text = "Total"
      Me.lblTotalCount.Top = 0.0625!
      Me.lblTotalCount.Width = 5.0625!
      '
      'rptINVCustInvoices
      '
      Me.MasterReport = False
      Me.PageSettings.PaperHeight = 11.0!
      Me.PageSettings.PaperWidth = 8.5!
      Me.PrintWidth = 6.458333!
      Me.Sections.Add(Me.ReportHeader)
      Me.Sections.Add(Me.PageHeader)
      Me.Sections.Add(Me.Detail)
      Me.Sections.Add(Me.PageFooter)
      Me.Sections.Add(Me.ReportFooter)
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
              "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" & _
              "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
              "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
      CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTotalCount, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses on the Format handlers can bind to these
    ''' sections.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Hidden by the designer settings, and PageHeader_Format only ever makes it visible, from page
    ''' 2 on.
    ''' </summary>
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomer As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Starts hidden, and Detail_Format sets it for each row from IsVoided.
    ''' </summary>
    Private lblVoid As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its PageCount summary fills in the total number of pages, completing the "Page n of " text
    ''' in lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCount As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
