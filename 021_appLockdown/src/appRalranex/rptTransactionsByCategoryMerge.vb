' Prints a landscape ActiveReports section report with one row per named transaction, and puts the
' total amount and the number of supplied entries in the report footer. The report runs unbound.
' Setting Data stores the list and starts an enumerator, DataInitialize adds the one
' TransactionName field, and FetchData moves past unnamed entries and leaves the next one in
' _Transaction. Detail_Format prints that entry, adds it to the running totals and alternates the
' shading, and ReportFooter_Format prints the totals. The page header and footer handlers share a
' page counter to number the pages and to decide when the title and column captions repeat.
Imports appLockdown
Imports GrapeCity.ActiveReports
Imports libLockdown
Namespace Global.appRalranex
''' <summary>
''' Per-run state lives in fields: the enumerator, the current entry, the running totals, the
''' shading and the page counter. The ReportStart handler is empty, so none of these is reset when a
''' run begins.
''' </summary>
Public Class rptTransactionsByCategoryMerge
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _TotalCollected As Int64
    Private _SubTotalCollected As Int64
    Private _TotalItems As Int64
    Private _SubTotalItems As Int64

    'We need to create and populate this from NewRecords via the DataInitialize event (not advanced processing via group records)
    Private _TransactionGroup As String
    Private _ShowGroup As Boolean = True
    ''' <summary>
    ''' False means the next printed row is painted white; Detail_Format flips it after each printed
    ''' row.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Backing list for Data; FetchData walks it through _DataEnum and ReportFooter_Format reads
    ''' its Count.
    ''' </summary>
    Private _Data As List(Of TransactionsByCategoryReportData)
    ''' <summary>
    ''' List enumerators are structures, so MoveNext must be called on this field directly; a copy
    ''' would advance without moving the field.
    ''' </summary>
    Private _DataEnum As System.Collections.Generic.List(Of TransactionsByCategoryReportData).Enumerator
    ''' <summary>
    ''' Number of rows Detail_Format has printed since the last reset.
    ''' </summary>
    Private _GroupCount As Int64
    ''' <summary>
    ''' Running sum of Amount over printed rows, held as Int64 and formatted by MoneyFormat in the
    ''' report footer.
    ''' </summary>
    Private _GroupAmount As Int64
    Private _GroupName As String
    ''' <summary>
    ''' The entry for the row being built. FetchData writes it and the following Detail_Format reads
    ''' it, so the two must keep that order.
    ''' </summary>
    Private _Transaction As TransactionsByCategoryReportData

    ''' <summary>
    ''' Must be set before the report runs, since FetchData reads the enumerator the setter creates.
    ''' Assigning Nothing throws NullReferenceException in the setter when it calls GetEnumerator.
    ''' </summary>
    Public Property Data() As System.Collections.Generic.List(Of libLockdown.TransactionsByCategoryReportData)
        Get
            Return _Data
        End Get
        Set(ByVal dataIn As System.Collections.Generic.List(Of libLockdown.TransactionsByCategoryReportData))
            _Data = dataIn
            ' Setting Data restarts reading from the first entry. The list must not change
            ' afterwards, or MoveNext throws InvalidOperationException.
            _DataEnum = _Data.GetEnumerator()
        End Set
    End Property
    ''' <summary>
    ''' Only changes the first column caption in PageHeader_Format; each row still prints ResidentID
    ''' in that column.
    ''' </summary>
    Public Property UseBookingID As Boolean = False

    Public Structure ResidentInfo
        Public ResidentID As String
        Public ResidentName As String
        Public Location As String
        Public BookingID As String
    End Structure
#Region "Report Settings"
    ''' <summary>
    ''' Raised by one in each page footer and never reset, so it counts the pages formatted so far
    ''' by this instance.
    ''' </summary>
    Private _iPageNumber As Int64 = 0
    Private _sTitle As String = ""
    ''' <summary>
    ''' Title and subtitle default to empty strings, so an unset subtitle leaves lblSubTitle hidden.
    ''' </summary>
    Private _sSubTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' This also names the rendered document, so set Title before the report runs.
            Document.Name = Value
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

    Private WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblIDLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblTransDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTransID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtOfficer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtResidentName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTransactionTypeFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label

    Private _isResidentDebtBilling As Boolean = False
    Public Property ResidentDebtBilling() As String
        Get
            Return _isResidentDebtBilling
        End Get
        Set(ByVal Value As String)
            _isResidentDebtBilling = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so the Format handlers below can attach to these sections through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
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
    Private lblTotalCollect As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblItems As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The fields start as Nothing. InitializeComponent then creates every control, lays out the
    ''' sections, adds them in the order report header, page header, detail, page footer, report
    ''' footer, and loads the style sheet.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ReportHeader = Nothing
        PageHeader = Nothing
        Detail = Nothing
        PageFooter = Nothing
        ReportFooter = Nothing
        lblSubTitle = Nothing
        lblTitle = Nothing
        Shape2 = Nothing
        Shape3 = Nothing
        Shape4 = Nothing
        Shape5 = Nothing
        Shape8 = Nothing
        Shape11 = Nothing
        Shape12 = Nothing
        Shape13 = Nothing
        Shape1 = Nothing
        lblTitlePerPage = Nothing
        lblSiteName = Nothing
        Line1 = Nothing
        lblPage = Nothing
        txtPageCount = Nothing
        lblPrintDate = Nothing
        lblTotalCollect = Nothing
        lblItems = Nothing
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTransactionsByCategoryMerge))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblTransDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtOfficer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtResidentName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCollect = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblIDLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransactionTypeFooter = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOfficer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransactionTypeFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTransDate, Me.lblTransID, Me.lblAmount, Me.txtOfficer, Me.txtComment, Me.txtResidentName, Me.txtType})
        Me.Detail.Height = 0.208!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'lblTransDate
        '
        Me.lblTransDate.DataField = "TransactionDate"
        Me.lblTransDate.Height = 0.2!
        Me.lblTransDate.HyperLink = Nothing
        Me.lblTransDate.Left = 2.292!
        Me.lblTransDate.Name = "lblTransDate"
        Me.lblTransDate.Style = "text-align: center"
        Me.lblTransDate.Text = "Date/Time"
        Me.lblTransDate.Top = 0!
        Me.lblTransDate.Width = 1.717!
        '
        'lblTransID
        '
        Me.lblTransID.DataField = "TransactionID"
        Me.lblTransID.Height = 0.2!
        Me.lblTransID.HyperLink = Nothing
        Me.lblTransID.Left = 0.07820845!
        Me.lblTransID.Name = "lblTransID"
        Me.lblTransID.Style = "text-align: right"
        Me.lblTransID.Text = "ID"
        Me.lblTransID.Top = 0.003819436!
        Me.lblTransID.Width = 0.812!
        '
        'lblAmount
        '
        Me.lblAmount.DataField = "Amount"
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 7.812!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "-$9,999,999.99"
        Me.lblAmount.Top = 0.003819436!
        Me.lblAmount.Width = 0.9952087!
        '
        'txtOfficer
        '
        Me.txtOfficer.Height = 0.2!
        Me.txtOfficer.Left = 6.764!
        Me.txtOfficer.Name = "txtOfficer"
        Me.txtOfficer.Text = "txtOfficer"
        Me.txtOfficer.Top = 0.008!
        Me.txtOfficer.Width = 1.048!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 4.009!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Width = 1.624!
        '
        'txtResidentName
        '
        Me.txtResidentName.Height = 0.2!
        Me.txtResidentName.Left = 1.01!
        Me.txtResidentName.Name = "txtResidentName"
        Me.txtResidentName.Text = "Name"
        Me.txtResidentName.Top = 0!
        Me.txtResidentName.Width = 1.282!
        '
        'txtType
        '
        Me.txtType.Height = 0.2!
        Me.txtType.Left = 5.633!
        Me.txtType.Name = "txtType"
        Me.txtType.Text = "Type"
        Me.txtType.Top = 0!
        Me.txtType.Width = 1.048!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.404861!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.8425001!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.692708!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.557292!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.723958!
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
        Me.Shape2.Left = 1.348958!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.286458!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label22, Me.lblTotal, Me.lblTotalCollect, Me.lblItems})
        Me.ReportFooter.Height = 0.3222222!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 6.122!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.Label22.Text = "Total:"
        Me.Label22.Top = 0.062!
        Me.Label22.Width = 1.427!
        '
        'lblTotal
        '
        Me.lblTotal.DataField = "GroupTotal"
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 7.839!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblTotal.Text = "lblTotal"
        Me.lblTotal.Top = 0.062!
        Me.lblTotal.Width = 0.9949999!
        '
        'lblTotalCollect
        '
        Me.lblTotalCollect.Height = 0.2!
        Me.lblTotalCollect.HyperLink = Nothing
        Me.lblTotalCollect.Left = 0.723!
        Me.lblTotalCollect.Name = "lblTotalCollect"
        Me.lblTotalCollect.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollect.Text = "Total"
        Me.lblTotalCollect.Top = 0.062!
        Me.lblTotalCollect.Width = 1.5!
        '
        'lblItems
        '
        Me.lblItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblItems.Height = 0.2!
        Me.lblItems.HyperLink = Nothing
        Me.lblItems.Left = 0!
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Style = "text-align: left; white-space: nowrap"
        Me.lblItems.Text = "Total Items"
        Me.lblItems.Top = 0.062!
        Me.lblItems.Width = 8.885!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label11, Me.lblIDLabel, Me.Label13, Me.Label15, Me.Label17, Me.Label1, Me.Label2, Me.Line2, Me.Line3})
        Me.PageHeader.Height = 0.6562501!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.2!
        Me.Shape14.Left = 0.078!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.456!
        Me.Shape14.Width = 8.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.724!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.292!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.Label11.Text = "Date/Time"
        Me.Label11.Top = 0.456!
        Me.Label11.Width = 1.717!
        '
        'lblIDLabel
        '
        Me.lblIDLabel.Height = 0.2!
        Me.lblIDLabel.HyperLink = Nothing
        Me.lblIDLabel.Left = 0.08400001!
        Me.lblIDLabel.Name = "lblIDLabel"
        Me.lblIDLabel.Style = "font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblIDLabel.Text = "Resident ID"
        Me.lblIDLabel.Top = 0.456!
        Me.lblIDLabel.Width = 0.812!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 1.011!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label13.Text = "Name"
        Me.Label13.Top = 0.456!
        Me.Label13.Width = 1.281!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 6.765!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label15.Text = "Officer"
        Me.Label15.Top = 0.456!
        Me.Label15.Width = 1.048!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 4.009!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label17.Text = "Description"
        Me.Label17.Top = 0.456!
        Me.Label17.Width = 1.624!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 7.833!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label1.Text = "AMT"
        Me.Label1.Top = 0.456!
        Me.Label1.Width = 1.0!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.633!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label2.Text = "Type"
        Me.Label2.Top = 0.456!
        Me.Label2.Width = 1.131!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.08300015!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.656!
        Me.Line2.Width = 8.750001!
        Me.Line2.X1 = 0.08300015!
        Me.Line2.X2 = 8.833001!
        Me.Line2.Y1 = 0.656!
        Me.Line2.Y2 = 0.656!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.08400015!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.456!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.08400015!
        Me.Line3.X2 = 8.834001!
        Me.Line3.Y1 = 0.456!
        Me.Line3.Y2 = 0.456!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.Label16, Me.lblTransactionTypeFooter, Me.Label20, Me.lblCount})
        Me.PageFooter.Height = 0.5!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.244!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.3!
        Me.lblSiteName.Width = 6.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.05650008!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.3!
        Me.Line1.Width = 8.75!
        Me.Line1.X1 = 0.05650008!
        Me.Line1.X2 = 8.8065!
        Me.Line1.Y1 = 0.3!
        Me.Line1.Y2 = 0.3!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8065!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.3!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.494!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.3!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.05650008!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.3!
        Me.lblPrintDate.Width = 1.125!
        '
        'Label16
        '
        Me.Label16.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.06200048!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.Label16.Text = "Transaction Type:"
        Me.Label16.Top = 0!
        Me.Label16.Visible = False
        Me.Label16.Width = 1.474!
        '
        'lblTransactionTypeFooter
        '
        Me.lblTransactionTypeFooter.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTransactionTypeFooter.DataField = "TransactionName"
        Me.lblTransactionTypeFooter.Height = 0.2!
        Me.lblTransactionTypeFooter.HyperLink = Nothing
        Me.lblTransactionTypeFooter.Left = 1.536!
        Me.lblTransactionTypeFooter.Name = "lblTransactionTypeFooter"
        Me.lblTransactionTypeFooter.Style = "font-size: 12pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblTransactionTypeFooter.Text = "Web Deposit"
        Me.lblTransactionTypeFooter.Top = 0!
        Me.lblTransactionTypeFooter.Visible = False
        Me.lblTransactionTypeFooter.Width = 2.625!
        '
        'Label20
        '
        Me.Label20.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 4.166!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.Label20.Text = "Transaction Count:"
        Me.Label20.Top = 0!
        Me.Label20.Visible = False
        Me.Label20.Width = 1.578!
        '
        'lblCount
        '
        Me.lblCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCount.DataField = "GroupCount"
        Me.lblCount.Height = 0.2!
        Me.lblCount.HyperLink = Nothing
        Me.lblCount.Left = 5.744!
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblCount.Text = "9999"
        Me.lblCount.Top = 0!
        Me.lblCount.Visible = False
        Me.lblCount.Width = 0.6410004!
        '
        'rptTransactionsByCategoryMerge
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.885417!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOfficer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransactionTypeFooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts footers to number the pages. The header of the same page is formatted before
        ' this, so PageHeader_Format sees 0 on the first page.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)

        ' The trailing "of " is completed by txtPageCount, whose PageCount summary fills in the
        ' total.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date at format time in the current culture's short date pattern, replacing
        ' the designer's sample text on every page.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Set on every page, but lblTitlePerPage starts hidden in the designer, so the text shows
        ' only once the check below makes it visible.
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows the column header; later pages follow the user's
        ' header/footer option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' When this option returns False, pages after the first carry neither the column
            ' captions nor the repeated title, since both sit in this section.
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' From the second page on, the title repeats here, because the report header carries it
        ' only on the first page.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
        ' With no Else branch, the designer's Resident ID caption stays when UseBookingID is
        ' False.
        If UseBookingID Then
            lblIDLabel.Text = "Booking ID"
        End If
    End Sub

    ''' <summary>
    ''' Formats once at the start of the report, and both labels read fields filled through Title
    ''' and SubTitle. A SubTitle set to Nothing makes the Length check below throw
    ''' NullReferenceException.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label instead of leaving the designer's placeholder text.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Takes the group name from the current entry and zeroes the running amount, count and
    ''' shading, so the next printed row starts white.
    ''' </summary>
    Private Sub GroupHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs)
        _GroupName = _Transaction.TransactionName
        _GroupAmount = 0
        _GroupCount = 0
        _Shade = False
    End Sub

    ''' <summary>
    ''' Writes the entry FetchData has just left in _Transaction into the row controls, replacing
    ''' the designer's sample text.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Repeats the FetchData filter, so a row without a name adds nothing to the totals and
        ' does not flip the shading.
        If Not String.IsNullOrEmpty(_Transaction.TransactionName) Then
            lblTransID.Text = _Transaction.ResidentID
            lblTransDate.Text = _Transaction.TransactionDate
            lblAmount.Text = modGeneral.MoneyFormat(_Transaction.Amount)
            txtComment.Text = _Transaction.TransactionComment
            txtType.Text = _Transaction.TransactionType.ToString
            txtOfficer.Text = _Transaction.OfficerName
            txtResidentName.Text = _Transaction.ResidentName

            ' For example, printed amounts of 500 and 250 bring _GroupAmount to 750 and
            ' _GroupCount to 2.
            _GroupAmount += _Transaction.Amount
            _GroupCount += 1
            If _Shade Then
                Detail.BackColor = System.Drawing.Color.Gainsboro
            Else
                Detail.BackColor = System.Drawing.Color.White
            End If
            ' Toggling after painting makes the first row white and the next one Gainsboro, e.g.
            ' rows 1, 3 and 5 white and rows 2 and 4 shaded.
            _Shade = Not _Shade

        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' The report is unbound, so each fetch must clear EOF itself; if it stayed True, the
        ' report would end before the next row.
        eArgs.EOF = False
        ' Reading TransactionName right after this assignment works only because
        ' TransactionsByCategoryReportData is a structure, so the loop starts from an empty name
        ' and always fetches at least once.
        _Transaction = Nothing
        ' Skips entries with an empty or null TransactionName, so they never reach Detail_Format.
        ' EOF is set only once the enumerator runs out.
        While (String.IsNullOrEmpty(_Transaction.TransactionName) And Not eArgs.EOF)
            ' Take entries named A, unnamed, and B. The first fetch stops at A, and the second
            ' skips the unnamed entry and stops at B. The third finds MoveNext False, sets EOF and
            ' ends the detail rows.
            If _DataEnum.MoveNext Then
                _Transaction = _DataEnum.Current
            Else
                eArgs.EOF = True
            End If
        End While

        ' TransactionName is the only bound field, and it exists only because DataInitialize added
        ' it.
        If Not eArgs.EOF Then Fields("TransactionName").Value = _Transaction.TransactionName

    End Sub

    ''' <summary>
    ''' Formats after the last detail row, so _GroupAmount then holds the sum for the whole run.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Counts every entry in Data, including those skipped for an empty TransactionName, so it
        ' can be higher than the number of printed rows.
        lblTotalCollect.Text = CStr(Data.Count)
        ' Detail_Format is the only handler that changes _GroupAmount, so this is the sum of every
        ' printed amount.
        lblTotal.Text = modGeneral.MoneyFormat(_GroupAmount)
    End Sub

    Private Sub rptCollectionsByFund_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' This must run before FetchData assigns the field.
        Me.Fields.Add("TransactionName")
    End Sub
End Class
End Namespace
