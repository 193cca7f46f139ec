' Builds a paged report of resident transactions that is fed row by row through the report
' engine's events, not a bound data source. ReportStart resets the per-run state, takes a fresh
' enumerator over the assigned TransactionList and loads the financial entities for the primary
' and secondary ID lists. FetchData then supplies one transaction per Detail row, and supplies a
' transfer twice when its secondary entity is also a resident. The Detail format handler fills the
' row and adds its amount to a running total, which the report footer prints. The page header and
' footer share a page counter that the footer increments.
Imports libLockdown

Public Class rptInmateTransactions
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Transactions As TransactionList
    ''' <summary>
    ''' The setter dereferences the new value to take an enumerator, so a non-Nothing list is
    ''' required.
    ''' </summary>
    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
            ' The enumerator is taken when the list is assigned, and again each time the report starts.
            _TransactionEnumerator = _Transactions.GetLockedEnumerator()
        End Set
    End Property
    ''' <summary>
    ''' Set only by FetchData after a successful MoveNext and read by the Detail handler; it stays
    ''' Nothing until the first fetch.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Filled once per run in ReportStart and then searched by ID for every row and every transfer
    ''' probe.
    ''' </summary>
    Private _Entities As New FinancialEntityList
    ''' <summary>
    ''' Shared by FetchData and the Detail handler. FetchData overwrites it when probing a
    ''' transfer's secondary side, so the Detail handler looks the entity up again instead of
    ''' reusing it.
    ''' </summary>
    Private _Entity As FinancialEntity
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Running total in the units AdjustAmount returns, which MoneyFormat turns into text in the
    ''' report footer.
    ''' </summary>
    Private _TTLAmount As Long = 0
    ''' <summary>
    ''' True while the current transaction is being formatted a second time for its secondary
    ''' entity; only FetchData sets or clears it.
    ''' </summary>
    Private _SecEntityPrinting As Boolean
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The document also takes the title as its name, so it follows every title change.
            Me.Document.Name = value
        End Set
    End Property
    Private _sSubTitle As String = ""
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The total page count comes from txtPageCount, placed after this label.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Date.Now is read once per page, so pages formatted on either side of a minute boundary
        ' can show different times.
        lblPrintDate.Text = "Printed " & Date.Now

    End Sub

    Private Sub InmateTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' The count is reset so a rerun numbers pages from 1 again. PageFooter_Format increments
        ' it once per page.
        _iPageNumber = 0
        ' These resets make a second run start with a zero total and no current row. The
        ' enumerator is taken again because the earlier one has already been moved past its items.
        _TTLAmount = 0
        _Transaction = Nothing
        _SecEntityPrinting = False
        _TransactionEnumerator = _Transactions.GetLockedEnumerator()
        ' The shared formatting helpers are applied before any section formats.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        ' Entities for both primary and secondary IDs are loaded here, so Find can resolve either
        ' side of a transfer. Transactions must be assigned before the report runs, because
        ' _Transactions is read here.
        _Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, _Transactions.BuildPrimaryEntityIDList())
        _Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, _Transactions.BuildSecEntityIDList())
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' Page headers format before their footer, so the count is 0 only on the first page. That
        ' header is always shown, while later ones follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' From the second page on, the header repeats the title, since the report header carries
        ' it on page 1. Once it is shown, it is never hidden again.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label, so the designer placeholder text "Subtitle" is never
        ' printed.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' This runs after the last detail row, so the total includes both printed sides of each
        ' transfer.
        lblTotal.Text = MoneyFormat(_TTLAmount)

    End Sub


    Private Sub InmateTrans_Detail(sender As Object, e As EventArgs) Handles Detail.Format
        ' On the very first format, before any fetch, visibility is left as designed.
        If Not _Transaction Is Nothing Then
            ' These two types never print a row. They also add nothing to the total.
            If _Transaction.Type <> Transaction.TransactionType.inInmateDeposit AndAlso _Transaction.Type <> Transaction.TransactionType.outInmateCashStoreDeposit Then

                ' Visibility is set on every pass because the same Detail section formats each
                ' row. A row hidden earlier would otherwise leave later rows hidden.
                Detail.Visible = True

                ' On the repeat pass of a transfer, the row shows the secondary entity instead of
                ' the primary one.
                If Not _SecEntityPrinting Then
                    _Entity = _Entities.Find(_Transaction.PrimaryEntityID)
                Else
                    _Entity = _Entities.Find(_Transaction.SecEntityID)
                End If

                ' A row prints only when the looked-up entity is a resident. A missing or
                ' non-resident entity hides the row and skips the total.
                If Not _Entity Is Nothing AndAlso _Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    If _Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                        lblInmateID.Text = _Entity.ResidentIDString
                    Else
                        lblInmateID.Text = ""
                    End If
                    lblInmateName.Text = _Entity.Name
                    ' ToShortDateString follows the current culture's short date pattern.
                    lblDate.Text = _Transaction.DatePosted.ToShortDateString
                    lblType.Text = _Transaction.DisplayType
                    ' Cash adjustments and arrest fees show "CASH". Other rows show the check
                    ' number when it is positive, and blank otherwise.
                    If (_Transaction.Type = Transaction.TransactionType.Add AndAlso _Transaction.AddType = Transaction.AddTypeEnum.ManualAdjustment) OrElse _Transaction.Type = Transaction.TransactionType.inArrestFee Then
                        lblNumCash.Text = "CASH"
                    Else
                        If _Transaction.CheckNumber > 0 Then
                            ' Trim removes any padding from the check number's string form before
                            ' it is shown.
                            lblNumCash.Text = _Transaction.CheckNumber.ToString.Trim
                        Else
                            lblNumCash.Text = ""
                        End If
                    End If
                    ' The displayed amount is taken relative to the printed entity, the same
                    ' entity used for the total below, so the two sides of a transfer can show
                    ' different amounts.
                    lblAmount.Text = _Transaction.DisplayAdjustAmount(_Entity)

                    ' Only visible rows add to the total. AdjustAmount is taken relative to the
                    ' entity printed, so each side of a transfer is added for its own entity.
                    _TTLAmount += _Transaction.AdjustAmount(_Entity)
                Else
                    Detail.Visible = False
                End If


            Else
                Detail.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each transfer between residents is emitted twice. When the current row is a transfer and its
    ''' secondary entity is a resident, the flag is set and EOF is cleared without advancing, so the
    ''' same transaction is formatted again for the secondary side. The next call goes to the Else
    ''' branch, which resets the flag, and then the enumerator advances. EOF is cleared only when a
    ''' row is supplied, so a failed MoveNext ends the detail rows.
    ''' </summary>
    Private Sub InmateTrans_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Trace for a transfer T whose two entities are both residents. Fetch 1 advances to T, and
        ' the primary side prints. Fetch 2 finds T is a transfer with the flag False, sets the
        ' flag and returns without advancing, and the secondary side prints. Fetch 3 enters Else,
        ' clears the flag and advances past T.
        If Not _Transaction Is Nothing AndAlso (_Transaction.Type = Transaction.TransactionType.inInmateFinTrans OrElse _Transaction.Type = Transaction.TransactionType.outInmateFinTrans) AndAlso Not _SecEntityPrinting Then
            _Entity = _Entities.Find(_Transaction.SecEntityID)
            ' When the secondary entity is not found or is not a resident, control falls through
            ' with the flag still False, and the enumerator advances as for any other type.
            If Not _Entity Is Nothing Then
                If _Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    _SecEntityPrinting = True
                    eArgs.EOF = False
                    Exit Sub
                End If
            End If
        Else
            _SecEntityPrinting = False
        End If

        If Not _SecEntityPrinting Then
            ' When MoveNext fails, EOF is left untouched and _Transaction keeps the last row. The
            ' Detail handler never sees that row again because no further row is supplied.
            If _TransactionEnumerator.MoveNext Then
                _Transaction = _TransactionEnumerator.Current
                eArgs.EOF = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The sections are declared WithEvents so the Handles clauses above can attach their Format
    ''' handlers.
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
    ''' <summary>
    ''' Shown or hidden per run in ReportHeader_Format, depending on whether a subtitle was given.
    ''' </summary>
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    ''' <summary>
    ''' Hidden in the designer and made visible from the second page on. It stays visible for the
    ''' rest of the run.
    ''' </summary>
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblAgencyHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumCash As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInmateID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInmateName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Its text is filled by ReportFooterSettings each time a page footer formats.
    ''' </summary>
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The engine fills this with the total page count, set by SummaryType PageCount in
    ''' InitializeComponent, to complete lblPage's "Page n of" text.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Left empty in the designer and filled only when the report footer formats.
    ''' </summary>
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTotalFTR As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInmateTransactions))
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblAgencyHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumCash = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInmateID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInmateName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAgencyHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInmateID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInmateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblNumCash, Me.lblType, Me.lblInmateID, Me.lblDate, Me.lblInmateName})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.7694445!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotal, Me.Line4, Me.lblTotalFTR})
        Me.ReportFooter.Height = 0.2291667!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label9, Me.Line2, Me.Line3, Me.lblAgencyHDR, Me.Label10, Me.Label11, Me.Label14, Me.Label13})
        Me.PageHeader.Height = 0.5729167!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.lblSiteName, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2909722!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.75!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.5!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.5!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.5!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.5!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.3125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.75!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5005!
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.875!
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
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 6.1875!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: normal; text-align: right"
        Me.Label9.Text = "Amount"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.75!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.9375!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.875!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.9375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblAgencyHDR
        '
        Me.lblAgencyHDR.Height = 0.2!
        Me.lblAgencyHDR.HyperLink = Nothing
        Me.lblAgencyHDR.Left = 5.375!
        Me.lblAgencyHDR.Name = "lblAgencyHDR"
        Me.lblAgencyHDR.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.lblAgencyHDR.Text = "Num/Cash"
        Me.lblAgencyHDR.Top = 0.375!
        Me.lblAgencyHDR.Width = 0.75!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 4.5625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Label10.Text = "Trans Type"
        Me.Label10.Top = 0.375!
        Me.Label10.Width = 0.75!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.0625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Label11.Text = "Inmate Name"
        Me.Label11.Top = 0.375!
        Me.Label11.Width = 2.4375!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 1.125!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Label14.Text = "Inmate ID"
        Me.Label14.Top = 0.375!
        Me.Label14.Width = 0.875!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 1.0!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 6.1875!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 9.75pt; font-weight: normal; text-align: right"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.75!
        '
        'lblNumCash
        '
        Me.lblNumCash.Height = 0.2!
        Me.lblNumCash.HyperLink = Nothing
        Me.lblNumCash.Left = 5.375!
        Me.lblNumCash.Name = "lblNumCash"
        Me.lblNumCash.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.lblNumCash.Text = "Num/Cash"
        Me.lblNumCash.Top = 0.0!
        Me.lblNumCash.Width = 0.75!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 4.5625!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.lblType.Text = "Trans Type"
        Me.lblType.Top = 0.0!
        Me.lblType.Width = 0.75!
        '
        'lblInmateID
        '
        Me.lblInmateID.Height = 0.2!
        Me.lblInmateID.HyperLink = Nothing
        Me.lblInmateID.Left = 1.125!
        Me.lblInmateID.Name = "lblInmateID"
        Me.lblInmateID.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.lblInmateID.Text = "Inmate ID"
        Me.lblInmateID.Top = 0.0!
        Me.lblInmateID.Width = 0.875!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 1.0!
        '
        'lblInmateName
        '
        Me.lblInmateName.Height = 0.1875!
        Me.lblInmateName.Left = 2.0625!
        Me.lblInmateName.Name = "lblInmateName"
        Me.lblInmateName.Text = "Jonathan Alexander Samplesworth III"
        Me.lblInmateName.Top = 0.0!
        Me.lblInmateName.Width = 2.4375!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.25!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.25!
        Me.Line1.X2 = 6.5625!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.9375!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0!
        Me.lblSiteName.Width = 3.1875!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.5625!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.25!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.0!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.25!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0!
        Me.lblPrintDate.Width = 1.625!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 5.875!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblTotal.Text = ""
        Me.lblTotal.Top = 0.0!
        Me.lblTotal.Width = 1.0625!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0!
        Me.Line4.Width = 6.875!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 6.9375!
        Me.Line4.Y1 = 0.0!
        Me.Line4.Y2 = 0.0!
        '
        'lblTotalFTR
        '
        Me.lblTotalFTR.Height = 0.2!
        Me.lblTotalFTR.HyperLink = Nothing
        Me.lblTotalFTR.Left = 5.0!
        Me.lblTotalFTR.Name = "lblTotalFTR"
        Me.lblTotalFTR.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblTotalFTR.Text = "TOTAL:"
        Me.lblTotalFTR.Top = 0.0!
        Me.lblTotalFTR.Width = 0.875!
        '
        'rptInmateTransactions
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.0!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " & _
                    "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " & _
                    "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " & _
                    "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAgencyHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInmateID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInmateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
