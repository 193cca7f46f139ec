' Prints one report row per transaction in an assigned TransactionList, with a grand total of the
' amounts it shows. ActiveReports calls FetchData to advance the enumerator into _Transaction,
' then Detail_Format fills the row. Detail_Format also looks up the entity and runs a fund check
' that decides whether the row is shown and counted. The page header and page footer share
' _iPageNumber, which only the footer increments, and ReportFooter_Format prints and then clears
' _TotalAmount. Transactions must be assigned before the report runs, because that setter creates
' the enumerator FetchData reads.
Imports GrapeCity.[ActiveReports]
Imports libLockdown
Public Class rptResDebtWriteoff
    Inherits SectionReport

    Private _Transactions As New TransactionList
    ''' <summary>
    ''' Holds the row being printed: FetchData writes it and Detail_Format reads it, and it becomes
    ''' Nothing once the enumerator is exhausted.
    ''' </summary>
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator

    ''' <summary>
    ''' Detail_Format refills this list with DBFind for every row, then reads only its Count and its
    ''' first entry.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Running total of WriteAmount over the visible rows, kept in the same sign as the printed
    ''' amounts; Detail_Format adds to it and ReportFooter_Format prints it.
    ''' </summary>
    Private _TotalAmount As Integer
    ''' <summary>
    ''' Refilled for each row; only its Count is used, to decide whether the row prints.
    ''' </summary>
    Private _FundCheck As New FinancialEntityList
    ''' <summary>
    ''' Passed with Detail to GetReportRowColor for each row and reset to False in every page
    ''' header.
    ''' </summary>
    Private _Shade As Boolean

    ''' <summary>
    ''' Only PageFooter_Format increments this, so while page N's header is formatted it still holds
    ''' N-1.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Transactions() As TransactionList
        Get
            Return (_Transactions)
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
            ' The enumerator is taken when the list is assigned, and FetchData reads from it, so
            ' the list must be set before the report runs. Assigning a new list starts again from
            ' its first item.
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return (_sTitle)
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The title is also copied to the document name, so the generated document carries the
            ' same text.
            Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return (_sSubTitle)
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' On page 1 the footer raises the counter from 0 to 1, so the page 2 header sees 1 and
        ' shows its per-page title.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        ' The total page count comes from txtPageCount, a PageCount summary field placed after
        ' this label.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the date at the time the footer is formatted, not a date stored with the data.
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        ' The counter is reset so that a second run numbers its pages from 1 again.
        _iPageNumber = 0
        ' These helpers run once per run, before any section is formatted.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        ' Row shading restarts at the top of every page.
        _Shade = False
        lblTitlePerPage.Text = _sTitle
        ' The page counter only goes up in the page footer, so it is still 0 while the first page
        ' header is formatted. The first page header is therefore always shown, and later ones
        ' follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' The report header already shows the title on page one, so the per-page title appears
        ' only from page two onward.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' Reads Length directly, so SubTitle is expected to stay a string; the empty default hides
        ' the subtitle label.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' FetchData sets _Transaction to Nothing at end of data, so nothing is filled in then.
        If _Transaction IsNot Nothing Then
            lblReceipt.Text = _Transaction.TransactionID
            lblDate.Text = _Transaction.DatePosted.ToShortDateString
            txtComment.Text = _Transaction.DisplayComment

            ' The primary entity lookup supplies the ID and name columns, and its group decides
            ' which ID the fund check uses.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
            If _Residents.Count > 0 AndAlso _Residents(0).EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                ' If the primary entity is a resident, the fund check looks up that same ID.
                ' Otherwise it uses the secondary entity ID. A row is printed only when this
                ' lookup returns at least one entry.
                _FundCheck.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID, True)
            Else
                _FundCheck.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID, True)
            End If

            ' Rows that fail the fund check are hidden and left out of the grand total, so the
            ' total always matches the visible rows.
            If _FundCheck.Count > 0 Then
                Detail.Visible = True

                ' The fund check can pass through the secondary ID even when no resident was
                ' found, so the row prints with UNKNOWN in the ID and name columns.
                If _Residents.Count > 0 Then
                    lblID.Text = _Residents(0).ResidentIDString
                    lblName.Text = _Residents(0).Name
                Else
                    lblID.Text = "UNKNOWN"
                    lblName.Text = "UNKNOWN"
                End If

                ' The original transaction ID goes in the right-hand column, under the "Bill" and
                ' "Receipt" header labels.
                lblBillReceipt.Text = _Transaction.OrigTransactionID


                ' Write-off adjustments are negated on the row and in the total alike. For
                ' example, a WriteAmount of 40 shows as MoneyFormat(-40) and lowers the total by
                ' 40.
                If _Transaction.Type = Transaction.TransactionType.ResidentDebtWriteoffVoid Then
                    lblAmount.Text = MoneyFormat(-_Transaction.WriteAmount)
                    ' For example, a row of 100 followed by a void row of 40 leaves the total at
                    ' 60.
                    _TotalAmount -= _Transaction.WriteAmount
                Else
                    lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
                    ' Every type other than the void type adds its amount unchanged.
                    _TotalAmount += _Transaction.WriteAmount
                End If

            Else
                ' A hidden row leaves _TotalAmount unchanged.
                Detail.Visible = False
            End If

            ' The row colour is set whether or not the row is visible.
            Detail.BackColor = GetReportRowColor(Detail, _Shade)

        End If

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' The engine calls this before each detail band. Setting EOF to True ends the detail rows
        ' and lets the report footer print.
        If _TransactionEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' The total is formatted with the same MoneyFormat as each row amount.
        lblTotal.Text = MoneyFormat(_TotalAmount)
        ' The total is cleared after printing so that running the report again starts from zero.
        _TotalAmount = 0
    End Sub

    Private lblSubTitle As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private lblTitle As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private Shape2 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private Shape3 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private Shape4 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private Shape5 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private Shape8 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private Shape11 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private Shape12 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private Shape13 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private Shape1 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private Shape14 As GrapeCity.[ActiveReports].SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private Label6 As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private Label13 As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private Line3 As GrapeCity.[ActiveReports].SectionReportModel.Line
    Private Line2 As GrapeCity.[ActiveReports].SectionReportModel.Line
    Private Label18 As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private Label19 As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private Label26 As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private Label27 As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private Label28 As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private lblReceipt As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private lblDate As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private lblID As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private lblAmount As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private lblName As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private lblBillReceipt As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private txtComment As GrapeCity.[ActiveReports].SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private lblPage As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private txtPageCount As GrapeCity.[ActiveReports].SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.[ActiveReports].SectionReportModel.Label
    Private Line1 As GrapeCity.[ActiveReports].SectionReportModel.Line
    ''' <summary>
    ''' lblTotal runs from 0.0625 to 5.75 and is right-aligned, so the total ends where the Amount
    ''' column ends (5.0625 + 0.6875 = 5.75).
    ''' </summary>
    Private lblTotal As GrapeCity.[ActiveReports].SectionReportModel.Label
    ''' <summary>
    ''' Blank label under the bill column, so the double top border runs the full width of the total
    ''' line.
    ''' </summary>
    Private lblTotalCollected As GrapeCity.[ActiveReports].SectionReportModel.Label
#Region "ActiveReports Designer generated code"
    ''' <summary>
    ''' These sections are declared WithEvents so that the Handles clauses above can attach to their
    ''' Format events.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.[ActiveReports].SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.[ActiveReports].SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.[ActiveReports].SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.[ActiveReports].SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.[ActiveReports].SectionReportModel.ReportFooter
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResDebtWriteoff))
        Me.Detail = New GrapeCity.[ActiveReports].SectionReportModel.Detail()
        Me.lblReceipt = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.lblDate = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.lblID = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.lblName = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.lblBillReceipt = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.txtComment = New GrapeCity.[ActiveReports].SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.[ActiveReports].SectionReportModel.ReportHeader()
        Me.lblSubTitle = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.ReportFooter = New GrapeCity.[ActiveReports].SectionReportModel.ReportFooter()
        Me.lblTotal = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.lblTotalCollected = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.[ActiveReports].SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.[ActiveReports].SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.Label6 = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.Label13 = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.Line3 = New GrapeCity.[ActiveReports].SectionReportModel.Line()
        Me.Line2 = New GrapeCity.[ActiveReports].SectionReportModel.Line()
        Me.Label18 = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.Label19 = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.Label26 = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.Label27 = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.Label28 = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.[ActiveReports].SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.lblPage = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.[ActiveReports].SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.[ActiveReports].SectionReportModel.Label()
        Me.Line1 = New GrapeCity.[ActiveReports].SectionReportModel.Line()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.[ActiveReports].SectionReportModel.ARControl() {Me.lblReceipt, Me.lblDate, Me.lblID, Me.lblAmount, Me.lblName, Me.lblBillReceipt, Me.txtComment})
        Me.Detail.Height = 0.4270833!
        Me.Detail.Name = "Detail"
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0.0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "12/31/2005"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.75!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 1.625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 1.104!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.0625!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.6875!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 2.8125!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "text-align: left"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0!
        Me.lblName.Width = 2.25!
        '
        'lblBillReceipt
        '
        Me.lblBillReceipt.Height = 0.2!
        Me.lblBillReceipt.HyperLink = Nothing
        Me.lblBillReceipt.Left = 5.75!
        Me.lblBillReceipt.Name = "lblBillReceipt"
        Me.lblBillReceipt.Style = "text-align: right; white-space: nowrap"
        Me.lblBillReceipt.Text = "BillID"
        Me.lblBillReceipt.Top = 0.0!
        Me.lblBillReceipt.Width = 0.625!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 0.375!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 9pt; font-style: italic"
        Me.txtComment.Text = Nothing
        Me.txtComment.Top = 0.1875!
        Me.txtComment.Width = 6!
        '
        'ReportHeader
        '
        Me.ReportHeader.CanShrink = True
        Me.ReportHeader.Controls.AddRange(New GrapeCity.[ActiveReports].SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.9750001!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.423!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.1875!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.ShrinkToFit = True
        Me.lblSubTitle.Style = "text-align: center; ddo-shrink-to-fit: true"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.563!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 6.0625!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5052083!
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
        Me.Shape2.Left = 0.1302083!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.[ActiveReports].SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.1302083!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.[ActiveReports].SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.2552083!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.[ActiveReports].SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.1302083!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.[ActiveReports].SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.255208!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.[ActiveReports].SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.255208!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.[ActiveReports].SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.130208!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.[ActiveReports].SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.255208!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.[ActiveReports].SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.06770826!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.[ActiveReports].SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.[ActiveReports].SectionReportModel.ARControl() {Me.lblTotal, Me.lblTotalCollected})
        Me.ReportFooter.Height = 0.2909722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotal
        '
        Me.lblTotal.Border.TopStyle = GrapeCity.[ActiveReports].BorderLineStyle.Double
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 0.0625!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0.0625!
        Me.lblTotal.Width = 5.6875!
        '
        'lblTotalCollected
        '
        Me.lblTotalCollected.Border.TopStyle = GrapeCity.[ActiveReports].BorderLineStyle.Double
        Me.lblTotalCollected.Height = 0.2!
        Me.lblTotalCollected.HyperLink = Nothing
        Me.lblTotalCollected.Left = 5.75!
        Me.lblTotalCollected.Name = "lblTotalCollected"
        Me.lblTotalCollected.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollected.Text = ""
        Me.lblTotalCollected.Top = 0.0625!
        Me.lblTotalCollected.Width = 0.625!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.[ActiveReports].SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label6, Me.Label13, Me.Line3, Me.Line2, Me.Label18, Me.Label19, Me.Label26, Me.Label27, Me.Label28})
        Me.PageHeader.Height = 0.7916667!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.[ActiveReports].Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.438!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: left"
        Me.Label6.Text = "Receipt"
        Me.Label6.Top = 0.5625!
        Me.Label6.Width = 0.6245!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.875!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.5625!
        Me.Label13.Width = 0.75!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.438!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 6.438!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.75!
        Me.Line2.Width = 6.438!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.438!
        Me.Line2.Y1 = 0.75!
        Me.Line2.Y2 = 0.75!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 5.0625!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-weight: bold; text-align: right"
        Me.Label18.Text = "Amount"
        Me.Label18.Top = 0.5625!
        Me.Label18.Width = 0.6875!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 5.875!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-weight: bold; text-align: right"
        Me.Label19.Text = "Bill"
        Me.Label19.Top = 0.375!
        Me.Label19.Width = 0.5!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 2.8125!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-weight: bold; text-align: left"
        Me.Label26.Text = "Name"
        Me.Label26.Top = 0.5625!
        Me.Label26.Width = 2.25!
        '
        'Label27
        '
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 5.75!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-weight: bold; text-align: right"
        Me.Label27.Text = "Receipt"
        Me.Label27.Top = 0.5625!
        Me.Label27.Width = 0.6249995!
        '
        'Label28
        '
        Me.Label28.Height = 0.2!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 1.625!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-weight: bold; text-align: right"
        Me.Label28.Text = "ID"
        Me.Label28.Top = 0.5625!
        Me.Label28.Width = 1.104!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.[ActiveReports].SectionReportModel.ARControl() {Me.lblSiteName, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.Line1})
        Me.PageFooter.Height = 0.3020833!
        Me.PageFooter.Name = "PageFooter"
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
        Me.lblSiteName.Width = 4.0625!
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
        Me.txtPageCount.SummaryType = GrapeCity.[ActiveReports].SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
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
        'Line1
        '
        Me.Line1.Height = 0.0!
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
        'rptResDebtWriteoff
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.4375!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" & _
                    " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region
End Class
