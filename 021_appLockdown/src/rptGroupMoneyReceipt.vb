' Prints a list of residents and their receipt amounts, one detail row per ReportModel in
' ReportData, with a title, a dated payment-type subtitle and a caller-supplied total. The caller
' sets ReportData, Title, ReportDate, TransType, CheckNumber and Total before running. During the
' run, FetchData moves the enumerator to the next item and stores it in _Customer, and
' Detail_Format then prints that row. The page footer increments the page counter, and the page
' header reads that counter to decide whether to show, so the two must keep their order.
' ReportStart passes the header and footer sections to shared modReports routines before any
' section is formatted.
Imports libLockdown
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class rptGroupMoneyReceipt
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Property ReportData As ArrayList
        Set(value As ArrayList)
            ' The enumerator is captured here, so ReportData must be set before the report runs.
            ' Adding to or removing from the ArrayList afterwards makes MoveNext throw. Once the
            ' enumerator reaches the end, a second run of this instance fetches no rows unless
            ' ReportData is assigned again.
            _ReportData = value
            ' If Nothing is assigned, _ReportData is already set to Nothing on the line above, and
            ' GetEnumerator then throws NullReferenceException, leaving the previous enumerator in
            ' place.
            _ReportDataEnumerator = value.GetEnumerator
        End Set
        Get
            Return _ReportData
        End Get
    End Property
    ''' <summary>
    ''' Holds one detail row. FetchData casts each ReportData item to this type, and Detail_Format
    ''' joins the three name parts into one text.
    ''' </summary>
    Public Class ReportModel
        Public Property ResidentID As String
        Public Property ResidentFirstName As String
        Public Property ResidentMiddleName As String
        Public Property ResidentLastName As String
        ''' <summary>
        ''' Held as text and printed exactly as given. It plays no part in Total.
        ''' </summary>
        Public Property ReceiptAmount As String
    End Class
    ''' <summary>
    ''' Detail_Format flips this after each row it draws. Nothing resets it, so a second run of the
    ''' same instance starts with whatever parity the last run left.
    ''' </summary>
    Private _Shade As Boolean = False
    Private _ReportData As ArrayList
    Private _ReportDataEnumerator As IEnumerator
    ''' <summary>
    ''' Holds the row that FetchData fetched most recently and that Detail_Format reads. It is
    ''' Nothing until the first successful MoveNext.
    ''' </summary>
    Private _Customer As ReportModel
    Private _TransType As Transaction.AddTypeEnum
    Private _Total As Long = 0
    ''' <summary>
    ''' Counts formatted page footers and drives both the page text and whether the page header is
    ''' shown. Nothing resets it between runs, so a rerun continues the count and would show the
    ''' page header on page 1.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _Date As Date
    Public Property TransType As Transaction.AddTypeEnum
        Get
            Return _TransType
        End Get
        Set(value As Transaction.AddTypeEnum)
            _TransType = value
        End Set
    End Property
    ''' <summary>
    ''' Printed as the footer total. It is never summed from the rows, so the caller must keep it in
    ''' step with ReportData.
    ''' </summary>
    Public Property Total As Long
        Get
            Return _Total
        End Get
        Set(value As Long)
            _Total = value
        End Set
    End Property
    ''' <summary>
    ''' Starts hidden in the designer. ReportHeader_Format fills it and makes it visible.
    ''' </summary>
    Private WithEvents lblSubtitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Also names the generated document, not only the on-page title.
            Document.Name = value
        End Set
    End Property
    Public Property ReportDate As Date
        Get
            Return _Date
        End Get
        Set(value As Date)
            _Date = value
        End Set
    End Property
    Private _CheckNo As String
    Public Property CheckNumber As String
        Get
            Return _CheckNo
        End Get
        Set(value As String)
            _CheckNo = value

        End Set
    End Property
    ''' <summary>
    ''' Builds all sections and controls. Every property setter here may be called after this,
    ''' because none of them touches a control before formatting.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Active Report designer.
        InitializeComponent()

    End Sub

#Region "ActiveReport Designer generated code"
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblReportHeaderBack As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape25 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape26 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape27 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape28 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape29 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape30 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape31 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape32 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape33 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPageHeaderBack As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPageHeaderTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblResidentID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblReceiptAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtResidentName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPrintedBy As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtSiteName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private shpKeepItTogether As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptGroupMoneyReceipt))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtResidentName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.lblReportHeaderBack = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape25 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape26 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape27 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape28 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape29 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape30 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape31 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape32 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape33 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.shpKeepItTogether = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblPageHeaderBack = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageHeaderTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedBy = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSiteName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSubtitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportHeaderBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageHeaderBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageHeaderTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentID, Me.lblReceiptAmount, Me.txtResidentName})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'lblResidentID
        '
        Me.lblResidentID.Height = 0.1875!
        Me.lblResidentID.HyperLink = Nothing
        Me.lblResidentID.Left = 0.0!
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Style = "text-align: right; vertical-align: middle"
        Me.lblResidentID.Text = "ResidentID"
        Me.lblResidentID.Top = 0.0!
        Me.lblResidentID.Width = 1.312!
        '
        'lblReceiptAmount
        '
        Me.lblReceiptAmount.Height = 0.1875!
        Me.lblReceiptAmount.HyperLink = Nothing
        Me.lblReceiptAmount.Left = 5.3125!
        Me.lblReceiptAmount.Name = "lblReceiptAmount"
        Me.lblReceiptAmount.Style = "text-align: right; vertical-align: middle"
        Me.lblReceiptAmount.Text = "Receipt Amount"
        Me.lblReceiptAmount.Top = 0.0!
        Me.lblReceiptAmount.Width = 1.0625!
        '
        'txtResidentName
        '
        Me.txtResidentName.Height = 0.1875!
        Me.txtResidentName.Left = 1.625!
        Me.txtResidentName.Name = "txtResidentName"
        Me.txtResidentName.Style = "vertical-align: middle; white-space: inherit"
        Me.txtResidentName.Text = "Resident Name"
        Me.txtResidentName.Top = 0.0!
        Me.txtResidentName.Width = 3.5!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReportHeaderBack, Me.Label12, Me.Label13, Me.Label14, Me.Shape25, Me.lblSubtitle, Me.lblTitle, Me.Shape26, Me.Shape27, Me.Shape28, Me.Shape29, Me.Shape30, Me.Shape31, Me.Shape32, Me.Shape33, Me.Line5, Me.Line4})
        Me.ReportHeader.Height = 1.322222!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblReportHeaderBack
        '
        Me.lblReportHeaderBack.Height = 0.1875!
        Me.lblReportHeaderBack.HyperLink = Nothing
        Me.lblReportHeaderBack.Left = 0.0!
        Me.lblReportHeaderBack.Name = "lblReportHeaderBack"
        Me.lblReportHeaderBack.Style = "background-color: Gainsboro"
        Me.lblReportHeaderBack.Text = ""
        Me.lblReportHeaderBack.Top = 1.125!
        Me.lblReportHeaderBack.Width = 6.5!
        '
        'Label12
        '
        Me.Label12.Height = 0.1875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.25!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "background-color: Gainsboro; font-weight: bold; text-align: right"
        Me.Label12.Text = "Receipt Amount"
        Me.Label12.Top = 1.125!
        Me.Label12.Width = 1.125!
        '
        'Label13
        '
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 1.625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "background-color: Gainsboro; font-weight: bold"
        Me.Label13.Text = "Resident Name"
        Me.Label13.Top = 1.125!
        Me.Label13.Width = 3.25!
        '
        'Label14
        '
        Me.Label14.Height = 0.1875!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.125!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "background-color: Gainsboro; font-weight: bold; text-align: right"
        Me.Label14.Text = "Resident ID"
        Me.Label14.Top = 1.125!
        Me.Label14.Width = 1.1875!
        '
        'Shape25
        '
        Me.Shape25.Height = 0.5!
        Me.Shape25.Left = 0.0625!
        Me.Shape25.Name = "Shape25"
        Me.Shape25.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape25.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape25.Top = 0.0625!
        Me.Shape25.Width = 6.3125!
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
        'Shape26
        '
        Me.Shape26.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape26.Height = 0.075!
        Me.Shape26.Left = 0.125!
        Me.Shape26.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape26.Name = "Shape26"
        Me.Shape26.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape26.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape26.Top = 0.125!
        Me.Shape26.Width = 0.0625!
        '
        'Shape27
        '
        Me.Shape27.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape27.Height = 0.075!
        Me.Shape27.Left = 0.125!
        Me.Shape27.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape27.Name = "Shape27"
        Me.Shape27.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape27.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape27.Top = 0.25!
        Me.Shape27.Width = 0.0625!
        '
        'Shape28
        '
        Me.Shape28.Height = 0.075!
        Me.Shape28.Left = 0.25!
        Me.Shape28.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape28.Name = "Shape28"
        Me.Shape28.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape28.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape28.Top = 0.25!
        Me.Shape28.Width = 0.0625!
        '
        'Shape29
        '
        Me.Shape29.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape29.Height = 0.075!
        Me.Shape29.Left = 0.125!
        Me.Shape29.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape29.Name = "Shape29"
        Me.Shape29.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape29.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape29.Top = 0.375!
        Me.Shape29.Width = 0.0625!
        '
        'Shape30
        '
        Me.Shape30.Height = 0.075!
        Me.Shape30.Left = 6.125!
        Me.Shape30.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape30.Name = "Shape30"
        Me.Shape30.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape30.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape30.Top = 0.25!
        Me.Shape30.Width = 0.0625!
        '
        'Shape31
        '
        Me.Shape31.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape31.Height = 0.075!
        Me.Shape31.Left = 6.25!
        Me.Shape31.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape31.Name = "Shape31"
        Me.Shape31.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape31.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape31.Top = 0.375!
        Me.Shape31.Width = 0.0625!
        '
        'Shape32
        '
        Me.Shape32.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape32.Height = 0.075!
        Me.Shape32.Left = 6.25!
        Me.Shape32.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape32.Name = "Shape32"
        Me.Shape32.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape32.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape32.Top = 0.25!
        Me.Shape32.Width = 0.0625!
        '
        'Shape33
        '
        Me.Shape33.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape33.Height = 0.075!
        Me.Shape33.Left = 6.25!
        Me.Shape33.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape33.Name = "Shape33"
        Me.Shape33.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape33.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape33.Top = 0.125!
        Me.Shape33.Width = 0.0625!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.3125!
        Me.Line5.Width = 6.5!
        Me.Line5.X1 = 0.0!
        Me.Line5.X2 = 6.5!
        Me.Line5.Y1 = 1.3125!
        Me.Line5.Y2 = 1.3125!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.125!
        Me.Line4.Width = 6.5!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 6.5!
        Me.Line4.Y1 = 1.125!
        Me.Line4.Y2 = 1.125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line2, Me.lblTotal, Me.Line3, Me.shpKeepItTogether})
        Me.ReportFooter.Height = 0.3222222!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 4.5!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0625!
        Me.Line2.Width = 2.0!
        Me.Line2.X1 = 4.5!
        Me.Line2.X2 = 6.5!
        Me.Line2.Y1 = 0.0625!
        Me.Line2.Y2 = 0.0625!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.1875!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 4.0625!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right"
        Me.lblTotal.Text = "Total Receipt: "
        Me.lblTotal.Top = 0.125!
        Me.lblTotal.Width = 2.4375!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 4.5!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.09!
        Me.Line3.Width = 2.0!
        Me.Line3.X1 = 4.5!
        Me.Line3.X2 = 6.5!
        Me.Line3.Y1 = 0.09!
        Me.Line3.Y2 = 0.09!
        '
        'shpKeepItTogether
        '
        Me.shpKeepItTogether.Height = 0.3125!
        Me.shpKeepItTogether.Left = 4.0!
        Me.shpKeepItTogether.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpKeepItTogether.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Transparent
        Me.shpKeepItTogether.Name = "shpKeepItTogether"
        Me.shpKeepItTogether.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.shpKeepItTogether.Top = 0.0!
        Me.shpKeepItTogether.Width = 2.5!
        '
        'PageHeader
        '
        Me.PageHeader.CanShrink = True
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPageHeaderBack, Me.Label7, Me.Label8, Me.Label9, Me.lblPageHeaderTitle, Me.Line6, Me.Line7})
        Me.PageHeader.Height = 0.7604167!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblPageHeaderBack
        '
        Me.lblPageHeaderBack.Height = 0.1875!
        Me.lblPageHeaderBack.HyperLink = Nothing
        Me.lblPageHeaderBack.Left = 0.0!
        Me.lblPageHeaderBack.Name = "lblPageHeaderBack"
        Me.lblPageHeaderBack.Style = "background-color: Gainsboro"
        Me.lblPageHeaderBack.Text = ""
        Me.lblPageHeaderBack.Top = 0.5729166!
        Me.lblPageHeaderBack.Width = 6.5!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 5.25!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "background-color: Gainsboro; font-weight: bold; text-align: right"
        Me.Label7.Text = "Receipt Amount"
        Me.Label7.Top = 0.5729166!
        Me.Label7.Width = 1.125!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "background-color: Gainsboro; font-weight: bold"
        Me.Label8.Text = "Resident Name"
        Me.Label8.Top = 0.5729166!
        Me.Label8.Width = 3.25!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.125!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "background-color: Gainsboro; font-weight: bold; text-align: right"
        Me.Label9.Text = "Resident ID"
        Me.Label9.Top = 0.5729166!
        Me.Label9.Width = 1.1875!
        '
        'lblPageHeaderTitle
        '
        Me.lblPageHeaderTitle.Height = 0.5!
        Me.lblPageHeaderTitle.HyperLink = Nothing
        Me.lblPageHeaderTitle.Left = 0.5!
        Me.lblPageHeaderTitle.Name = "lblPageHeaderTitle"
        Me.lblPageHeaderTitle.Style = "font-size: 16pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblPageHeaderTitle.Text = "Title"
        Me.lblPageHeaderTitle.Top = 0.0625!
        Me.lblPageHeaderTitle.Width = 5.5!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.5625!
        Me.Line6.Width = 6.5!
        Me.Line6.X1 = 0.0!
        Me.Line6.X2 = 6.5!
        Me.Line6.Y1 = 0.5625!
        Me.Line6.Y2 = 0.5625!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.0!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.75!
        Me.Line7.Width = 6.5!
        Me.Line7.X1 = 0.0!
        Me.Line7.X2 = 6.5!
        Me.Line7.Y1 = 0.75!
        Me.Line7.Y2 = 0.75!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedBy, Me.txtSiteName})
        Me.PageFooter.Height = 0.4472222!
        Me.PageFooter.Name = "PageFooter"
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.125!
        Me.Line1.Width = 6.4375!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.5!
        Me.Line1.Y1 = 0.125!
        Me.Line1.Y2 = 0.125!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.625!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.125!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.3125!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.125!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 11/11/1111 11:11 AM "
        Me.lblPrintDate.Top = 0.125!
        Me.lblPrintDate.Width = 1.625!
        '
        'lblPrintedBy
        '
        Me.lblPrintedBy.Height = 0.2!
        Me.lblPrintedBy.HyperLink = Nothing
        Me.lblPrintedBy.Left = 0.0625!
        Me.lblPrintedBy.Name = "lblPrintedBy"
        Me.lblPrintedBy.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedBy.Text = "Printed By: "
        Me.lblPrintedBy.Top = 0.25!
        Me.lblPrintedBy.Width = 2.0625!
        '
        'txtSiteName
        '
        Me.txtSiteName.Height = 0.16875!
        Me.txtSiteName.Left = 2.0625!
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 1"
        Me.txtSiteName.Text = "Confidential Property of Site Name Here"
        Me.txtSiteName.Top = 0.125!
        Me.txtSiteName.Width = 3.1875!
        '
        'lblSubtitle
        '
        Me.lblSubtitle.Height = 0.2!
        Me.lblSubtitle.HyperLink = Nothing
        Me.lblSubtitle.Left = 1.63025!
        Me.lblSubtitle.Name = "lblSubtitle"
        Me.lblSubtitle.Style = "text-align: center; text-justify: auto; white-space: nowrap; ddo-wrap-mode: nowra" &
    "p"
        Me.lblSubtitle.Text = "Subtitle"
        Me.lblSubtitle.Top = 0.562!
        Me.lblSubtitle.Visible = False
        Me.lblSubtitle.Width = 3.2395!
        '
        'rptGroupMoneyReceipt
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
            "e: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
            "e: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportHeaderBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageHeaderBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageHeaderTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region

    ''' <summary>
    ''' Runs once, before the first detail row. It builds the subtitle from the date, then appends a
    ''' payment label chosen by TransType. For example, MoneyOrder with CheckNumber "123" ends with
    ''' two tabs and "Money Order #123".
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' Concatenating a Date uses the current culture's conversion.
        lblSubtitle.Text = "Date: " & _Date & vbTab & vbTab
        lblSubtitle.Visible = True
        ' Reads the TransType property, so the value must be set before the report runs. An unset
        ' field is the enum's zero value and takes whichever case matches it.
        Select Case TransType
            Case libLockdown.Transaction.AddTypeEnum.Cash
                lblSubtitle.Text = lblSubtitle.Text + "CASH"
            Case libLockdown.Transaction.AddTypeEnum.ACH
                lblSubtitle.Text = lblSubtitle.Text + "ACH"
            Case libLockdown.Transaction.AddTypeEnum.MoneyOrder
                ' A Nothing _CheckNo joins as empty, so this ends with "Money Order #".
                lblSubtitle.Text = lblSubtitle.Text + "Money Order #" + _CheckNo
            Case libLockdown.Transaction.AddTypeEnum.CreditCard
                lblSubtitle.Text = lblSubtitle.Text + "Credit Card"
            Case libLockdown.Transaction.AddTypeEnum.SettlementCheck
                lblSubtitle.Text = lblSubtitle.Text + "Settlement Check"
            Case libLockdown.Transaction.AddTypeEnum.Payroll
                lblSubtitle.Text = lblSubtitle.Text + "Payroll"
            ' Any other type shows "Check #" only when a number is set. Otherwise the subtitle is
            ' reset to the date alone, dropping the trailing tabs.
            Case Else
                If _CheckNo <> "" Then
                    lblSubtitle.Text = lblSubtitle.Text + "Check #" + _CheckNo
                Else
                    lblSubtitle.Text = "Date: " & _Date
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Formats on every page. Page 1 is the only page where the counter is still 0, because the
    ''' footer has not run yet.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblPageHeaderTitle.Text = _sTitle
        ' _iPageNumber is only incremented in PageFooter_Format, which runs after this header on
        ' each page. It is therefore 0 only on page 1. There the header is hidden because the
        ' report header already shows the title and column headings.
        If _iPageNumber = 0 Then
            PageHeader.Visible = False
        Else
            PageHeader.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the row controls from _Customer. If _Customer is Nothing, no control is changed and
    ''' the designer placeholder text stays in the row.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If Not _Customer Is Nothing Then
            lblResidentID.Text = _Customer.ResidentID
            lblReceiptAmount.Text = _Customer.ReceiptAmount
            Dim s As String = ""
            ' Nothing <> "" is False in VB, so missing parts are skipped like empty ones. For
            ' example, "Smith", "Ann", "Lee" gives "Smith, Ann L". With no last name the text
            ' starts with ", ".
            If _Customer.ResidentLastName <> "" Then s = s + _Customer.ResidentLastName
            If _Customer.ResidentFirstName <> "" Then s = s + ", " + _Customer.ResidentFirstName
            ' Only the initial is kept. The <> "" test above guarantees at least one character, so
            ' Substring(0, 1) is in range.
            If _Customer.ResidentMiddleName <> "" Then s = s + " " + _Customer.ResidentMiddleName.Substring(0, 1)
            txtResidentName.Text = s
            ' _Shade flips only when a row is drawn, so the first row is white and rows then
            ' alternate with Gainsboro.
            If _Shade Then
                Detail.BackColor = Color.Gainsboro
            Else
                Detail.BackColor = Color.White
            End If
            _Shade = Not _Shade
        End If
    End Sub

    ''' <summary>
    ''' Formats once per page, after that page's header and detail rows. The site name and user are
    ''' read from Globals each time, so a change during the run would show on later pages.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ' The total page count follows this text in txtPageCount, a PageCount summary.
        lblPage.Text = "Page " & _iPageNumber & " of "
        txtSiteName.Text = "Confidential Property of " & Globals.GlobalSettings.ReceiptNameForSite()
        ' Uses a 12-hour clock with an AM/PM designator. Month and day come first regardless of
        ' culture, but the designator text follows the current culture.
        lblPrintDate.Text = "Printed " & Date.Now.ToString("MM/dd/yyyy hh:mm tt")
        lblPrintedBy.Text = "Printed By: " & Globals.GlobalSettings.CurrentUser.UserName
    End Sub

    ''' <summary>
    ''' Runs once, after all detail rows. The amount comes only from the Total property, and
    ''' MoneyFormat turns it into text.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' This appends to the designer text "Total Receipt: " rather than replacing it.
        lblTotal.Text = lblTotal.Text & MoneyFormat(_Total)
    End Sub

    ''' <summary>
    ''' Pulls one ReportModel per detail row from the enumerator made in the ReportData setter.
    ''' Every item must be a ReportModel or CType throws InvalidCastException. If ReportData was
    ''' never set, the enumerator is Nothing and this throws.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' With an empty ReportData, the first call sets EOF, so no detail row is formatted and the
        ' report prints only its headers, footers and the total.
        If _ReportDataEnumerator.MoveNext Then
            ' _Customer is replaced only on success. After EOF it still holds the last row.
            _Customer = CType(_ReportDataEnumerator.Current, ReportModel)
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub

    ''' <summary>
    ''' ReportStart fires before any section is formatted, so styling applied here is in place when
    ''' the header, page header and page footer first render.
    ''' </summary>
    Private Sub rptGroupMoneyReceipt_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub

End Class
