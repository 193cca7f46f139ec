' Builds a landscape check listing: one detail row per check taken from Data, with a count and a
' total amount in the report footer. The caller sets Data, Title and SubTitle before running the
' report. ReportStart then clears the counters. For each row, FetchData advances the list
' enumerator into _CurrentCheck, and Detail_Format copies that check onto the row and adds it to
' the totals. ReportFooter_Format prints those totals at the end. The page footer counts pages in
' _iPageNumber, and the page header reads that count to decide what to show.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel


Public Class rptCheckListing
    Inherits SectionReport


    ''' <summary>
    ''' Flips after every detail row to alternate the row colour. It is set in the constructor and
    ''' is not cleared by ReportStart.
    ''' </summary>
    Private _Shade As Boolean
    Private _Data As List(Of libLockdown.CheckListingData)
    ''' <summary>
    ''' Taken by the Data setter and advanced only by FetchData, so rows come out in list order.
    ''' </summary>
    Private _DataEnum As List(Of libLockdown.CheckListingData).Enumerator
    ''' <summary>
    ''' Incremented once per formatted detail row and printed by the report footer.
    ''' </summary>
    Private _CheckCount As Long
    ''' <summary>
    ''' Holds the check that FetchData just fetched for Detail_Format to print. It becomes Nothing
    ''' once the list is exhausted.
    ''' </summary>
    Private _CurrentCheck As libLockdown.CheckListingData
    ''' <summary>
    ''' Running sum of every row's Amount. Rows with Void text are added too, since nothing here
    ''' filters them.
    ''' </summary>
    Private _TotalAmount As Long
    Public Property UseBookingID As Boolean = False
    ''' <summary>
    ''' Incremented by each page footer. A page header formats before its own footer, so the header
    ''' sees the number of pages already finished.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Private WithEvents txtDateTime As TextBox
    Private WithEvents Line4 As Line
    Private WithEvents lblIDLabel As Label
    Private WithEvents lblSubTitle As Label
    Private WithEvents txtCheckNo As TextBox
    Private WithEvents lblDateTimeHeader As Label
    Private WithEvents txCheckNumheader As Label
    Private WithEvents lblPayToTitle As Label
    Private WithEvents txtResidentId As TextBox
    Private WithEvents lblCommentTitle As Label
    Private WithEvents lblAmountTitle As Label
    Private WithEvents lblAmount As Label
    Private WithEvents LblVoid As TextBox
    Private WithEvents lblCheckCount As Label
    Private WithEvents lblTotalAmount As Label
    Private WithEvents Label1 As Label
    Private WithEvents txtPayTo As TextBox
    Private WithEvents txtComment As TextBox
    Private WithEvents Shape14 As Shape
    Private _isResidentDebtBilling As Boolean = False

    ''' <summary>
    ''' Setting Data also takes a fresh enumerator that FetchData walks, so assign it before every
    ''' run. A null list throws here, and changing the list afterwards makes the next MoveNext
    ''' throw.
    ''' </summary>
    Public Property Data As List(Of libLockdown.CheckListingData)
        Set(value As List(Of libLockdown.CheckListingData))
            _Data = value
            _DataEnum = _Data.GetEnumerator()
        End Set
        Get
            Return _Data
        End Get
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The document name follows the title. The header handlers read _sTitle only when they
            ' format, so the title must be set before the run.
            Document.Name = value
        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' This is stored as a Boolean but exposed as text. CBool accepts "True", "False" or numeric
    ''' text and throws on anything else.
    ''' </summary>
    Public Property ResidentDebtBilling As String
        Get
            Return CStr(_isResidentDebtBilling)
        End Get
        Set(value As String)
            _isResidentDebtBilling = CBool(value)
        End Set
    End Property

    Public Sub New()
        _Shade = False

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
    End Sub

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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptCheckListing))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.txtDateTime = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtCheckNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtResidentId = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.LblVoid = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtPayTo = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.lblItems = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCheckCount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblIDLabel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDateTimeHeader = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txCheckNumheader = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPayToTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCommentTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAmountTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.txtDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCheckNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResidentId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LblVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateTimeHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txCheckNumheader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayToTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommentTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDateTime, Me.txtCheckNo, Me.txtResidentId, Me.lblAmount, Me.LblVoid, Me.txtPayTo, Me.txtComment})
        Me.Detail.Height = 0.208!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtDateTime
        '
        Me.txtDateTime.Height = 0.2!
        Me.txtDateTime.Left = 0.09299999!
        Me.txtDateTime.Name = "txtDateTime"
        Me.txtDateTime.Style = "color: Black"
        Me.txtDateTime.Text = "Date/Time"
        Me.txtDateTime.Top = 0.008!
        Me.txtDateTime.Width = 1.574!
        '
        'txtCheckNo
        '
        Me.txtCheckNo.Height = 0.2!
        Me.txtCheckNo.Left = 1.75!
        Me.txtCheckNo.Name = "txtCheckNo"
        Me.txtCheckNo.Style = "color: Black"
        Me.txtCheckNo.Text = "Check#"
        Me.txtCheckNo.Top = 0!
        Me.txtCheckNo.Width = 0.5929998!
        '
        'txtResidentId
        '
        Me.txtResidentId.DataField = "ResidentID"
        Me.txtResidentId.Height = 0.2!
        Me.txtResidentId.Left = 2.401!
        Me.txtResidentId.Name = "txtResidentId"
        Me.txtResidentId.Style = "color: Black; text-align: right"
        Me.txtResidentId.Text = "Resident Id"
        Me.txtResidentId.Top = 0!
        Me.txtResidentId.Width = 0.812!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 7.411!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "color: Black; text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 1.089!
        '
        'LblVoid
        '
        Me.LblVoid.Height = 0.2!
        Me.LblVoid.Left = 8.564!
        Me.LblVoid.Name = "LblVoid"
        Me.LblVoid.Style = "color: Black"
        Me.LblVoid.Text = Nothing
        Me.LblVoid.Top = 0!
        Me.LblVoid.Width = 0.31!
        '
        'txtPayTo
        '
        Me.txtPayTo.DataField = "ResidentID"
        Me.txtPayTo.Height = 0.2!
        Me.txtPayTo.Left = 3.296!
        Me.txtPayTo.Name = "txtPayTo"
        Me.txtPayTo.Style = "color: Black"
        Me.txtPayTo.Text = "Pay To"
        Me.txtPayTo.Top = 0!
        Me.txtPayTo.Width = 1.89!
        '
        'txtComment
        '
        Me.txtComment.DataField = "ResidentID"
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 5.249!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "color: Black"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Width = 2.1!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.0005!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.4375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.667!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "color: Black; text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.563!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.557292!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.723958!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "color: Black; font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.348958!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.348958!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.473958!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.348958!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.473958!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.473958!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.348958!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.473958!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.25!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.063!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblItems, Me.lblCheckCount, Me.lblTotalAmount, Me.Label1})
        Me.ReportFooter.Height = 0.291!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblItems
        '
        Me.lblItems.Border.TopStyle = CType(6, GrapeCity.ActiveReports.BorderLineStyle)
        Me.lblItems.Height = 0.2!
        Me.lblItems.HyperLink = Nothing
        Me.lblItems.Left = 0.0625!
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Style = "color: Black; text-align: left; white-space: nowrap"
        Me.lblItems.Text = "Total"
        Me.lblItems.Top = 0.0625!
        Me.lblItems.Width = 0.9995!
        '
        'lblCheckCount
        '
        Me.lblCheckCount.Border.TopStyle = CType(6, GrapeCity.ActiveReports.BorderLineStyle)
        Me.lblCheckCount.Height = 0.2!
        Me.lblCheckCount.HyperLink = Nothing
        Me.lblCheckCount.Left = 1.062!
        Me.lblCheckCount.Name = "lblCheckCount"
        Me.lblCheckCount.Style = "color: Black; text-align: left; white-space: inherit; ddo-wrap-mode: inherit"
        Me.lblCheckCount.Text = "Nummber Of Checks:"
        Me.lblCheckCount.Top = 0.062!
        Me.lblCheckCount.Width = 6.349!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = CType(6, GrapeCity.ActiveReports.BorderLineStyle)
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 7.411!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "color: Black; text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Total Amount"
        Me.lblTotalAmount.Top = 0.062!
        Me.lblTotalAmount.Width = 1.0885!
        '
        'Label1
        '
        Me.Label1.Border.TopStyle = CType(6, GrapeCity.ActiveReports.BorderLineStyle)
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 8.5!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Black; text-align: left; white-space: nowrap"
        Me.Label1.Text = ""
        Me.Label1.Top = 0.062!
        Me.Label1.Width = 0.3740005!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Line4, Me.lblIDLabel, Me.lblDateTimeHeader, Me.txCheckNumheader, Me.lblPayToTitle, Me.lblCommentTitle, Me.lblAmountTitle})
        Me.PageHeader.Height = 0.7083334!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.188!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.4!
        Me.Shape14.Width = 8.957999!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.724!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "color: Black; font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.124!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.187!
        Me.Line4.Width = 8.750001!
        Me.Line4.X1 = 0.124!
        Me.Line4.X2 = 8.874001!
        Me.Line4.Y1 = 0.187!
        Me.Line4.Y2 = 0.187!
        '
        'lblIDLabel
        '
        Me.lblIDLabel.Height = 0.2!
        Me.lblIDLabel.HyperLink = Nothing
        Me.lblIDLabel.Left = 2.401!
        Me.lblIDLabel.Name = "lblIDLabel"
        Me.lblIDLabel.Style = "color: Black; text-align: right"
        Me.lblIDLabel.Text = "ID"
        Me.lblIDLabel.Top = 0.41!
        Me.lblIDLabel.Width = 0.812!
        '
        'lblDateTimeHeader
        '
        Me.lblDateTimeHeader.Height = 0.2!
        Me.lblDateTimeHeader.HyperLink = Nothing
        Me.lblDateTimeHeader.Left = 0.062!
        Me.lblDateTimeHeader.Name = "lblDateTimeHeader"
        Me.lblDateTimeHeader.Style = "color: Black; text-align: left"
        Me.lblDateTimeHeader.Text = "Date/Time"
        Me.lblDateTimeHeader.Top = 0.41!
        Me.lblDateTimeHeader.Width = 1.574!
        '
        'txCheckNumheader
        '
        Me.txCheckNumheader.Height = 0.2!
        Me.txCheckNumheader.HyperLink = Nothing
        Me.txCheckNumheader.Left = 1.75!
        Me.txCheckNumheader.Name = "txCheckNumheader"
        Me.txCheckNumheader.Style = "color: Black; text-align: left"
        Me.txCheckNumheader.Text = "Check #"
        Me.txCheckNumheader.Top = 0.41!
        Me.txCheckNumheader.Width = 0.5929998!
        '
        'lblPayToTitle
        '
        Me.lblPayToTitle.Height = 0.2!
        Me.lblPayToTitle.HyperLink = Nothing
        Me.lblPayToTitle.Left = 3.296!
        Me.lblPayToTitle.Name = "lblPayToTitle"
        Me.lblPayToTitle.Style = "color: Black; text-align: left"
        Me.lblPayToTitle.Text = "Pay To"
        Me.lblPayToTitle.Top = 0.41!
        Me.lblPayToTitle.Width = 1.89!
        '
        'lblCommentTitle
        '
        Me.lblCommentTitle.Height = 0.2!
        Me.lblCommentTitle.HyperLink = Nothing
        Me.lblCommentTitle.Left = 5.249!
        Me.lblCommentTitle.Name = "lblCommentTitle"
        Me.lblCommentTitle.Style = "color: Black; text-align: left"
        Me.lblCommentTitle.Text = "Comment"
        Me.lblCommentTitle.Top = 0.41!
        Me.lblCommentTitle.Width = 2.1!
        '
        'lblAmountTitle
        '
        Me.lblAmountTitle.Height = 0.2!
        Me.lblAmountTitle.HyperLink = Nothing
        Me.lblAmountTitle.Left = 7.411!
        Me.lblAmountTitle.Name = "lblAmountTitle"
        Me.lblAmountTitle.Style = "color: Black; text-align: right"
        Me.lblAmountTitle.Text = "Amount"
        Me.lblAmountTitle.Top = 0.41!
        Me.lblAmountTitle.Width = 1.089!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.271!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.25!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "color: Black; font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.071!
        Me.lblSiteName.Width = 6.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.75!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.8125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "color: Black; font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.5!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "color: Black; font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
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
        Me.lblPrintDate.Style = "color: Black; font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'rptCheckListing
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.958!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.ShowParameterUI = False
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                    "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" & _
                    "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                    "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCheckNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LblVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateTimeHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txCheckNumheader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayToTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommentTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The increment comes before the text is built, so the first page reads "Page 1 of ".
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The total page count follows in txtPageCount, so this text gives, for example, "Page 2
        ' of 5".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the date at format time, replacing the design-time placeholder text.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' This resets the totals so a rerun does not add to the previous run.
    ''' </summary>
    Private Sub rptResidents_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _CheckCount = 0
        _TotalAmount = 0
        _iPageNumber = 0
        ' Hidden at start so the first page shows only the large report-header title.
        ' PageHeader_Format turns it back on from the second page.
        lblTitlePerPage.Visible = False
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' Only the column heading changes. The ID column still shows ResidentID.
        If UseBookingID Then
            lblIDLabel.Text = "Booking ID"
        Else
            lblIDLabel.Text = "Resident ID"
        End If
        ' The page header formats before that page's footer has counted it, so a count of 0 means
        ' the first page. The first page always gets its header, and later pages follow the user
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' From the second page on, the title is repeated here, because the report header with the
        ' big title appears only on the first page.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' SubTitle must not be Nothing, or Length throws. An empty subtitle leaves the label
        ' hidden.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' DateTime.ToString with no format uses the current culture's default date and time
        ' pattern.
        txtDateTime.Text = _CurrentCheck.DateTime.ToString
        txtCheckNo.Text = _CurrentCheck.CheckNumber
        txtResidentId.Text = _CurrentCheck.ResidentID
        txtPayTo.Text = _CurrentCheck.PayTo
        txtComment.Text = _CurrentCheck.Comment
        ' The shown Amount and the footer total go through the same MoneyFormat call, so they
        ' match in style.
        lblAmount.Text = MoneyFormat(_CurrentCheck.Amount)
        LblVoid.Text = _CurrentCheck.Void
        _TotalAmount += _CurrentCheck.Amount
        ' Detail only formats for a row that FetchData took from Data, so this test holds for
        ' every row. The count therefore equals the rows printed: three checks give "Number of
        ' Checks: 3".
        If Data.Count > 0 Then
            _CheckCount += 1
        End If

        ' The first row is white, then rows alternate with Gainsboro.
        If _Shade Then
            Detail.BackColor = Drawing.Color.Gainsboro
        Else
            Detail.BackColor = Drawing.Color.White
        End If
        ' Flips after the colour is chosen, so row 1 uses False, row 2 True, row 3 False, and so
        ' on.
        _Shade = Not _Shade
    End Sub

    ''' <summary>
    ''' Feeds one check per detail row. Setting EOF to True ends the detail section, so an empty
    ''' list prints no rows and the footer shows 0 checks.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' MoveNext returns False once past the last item, which ends the detail rows. If the list
        ' was changed after Data was set, MoveNext throws instead.
        If _DataEnum.MoveNext() Then
            eArgs.EOF = False
            _CurrentCheck = _DataEnum.Current
        Else
            eArgs.EOF = True
            ' Clearing the current check means a stale check cannot be reused. No Detail_Format
            ' runs after EOF.
            _CurrentCheck = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' N0 adds group separators and no decimals, so 1234 prints as "1,234" under a US culture.
        lblCheckCount.Text = "Number of Checks: " + _CheckCount.ToString("N0")
        ' Prints the sum that Detail_Format built up, or 0 for an empty list.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub
End Class
