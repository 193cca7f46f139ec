' Builds a housing subtotal report from a set of invoices. The Invoices setter gathers each
' invoice's detail lines and the order entities they name, then keeps one copy of each entity as a
' resident list sorted by the location field that PickedLocation chooses. At report start,
' consecutive residents that share that location value are merged into rows of summed Credit and
' distinct invoice counts, and grand totals are kept alongside. FetchData then hands the rows to
' the Detail section one at a time, and the report footer prints the totals. _SubTotal is shared:
' it is the row being built during ReportStart and the row being printed afterwards.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Controls
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

Public Class rptCustomerResHousingSubtotals
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' One entity per EntityID, sorted by the Invoices setter. ReportStart walks this list in that
    ''' order, so the sort decides which rows merge.
    ''' </summary>
    Dim _Residents As New libLockdown.FinancialEntityList
    Dim _Resident As libLockdown.FinancialEntity
    ''' <summary>
    ''' Filled by DBFind for each invoice in the Invoices setter. ReportStart narrows it to one
    ''' resident at a time and removes the filter after each resident.
    ''' </summary>
    Dim _InvoiceDetails As New libLockdown.InvoiceDetailList
    Dim _Invoices As libLockdown.TransactionList

    ''' <summary>
    ''' Grand total of Credit over all residents. It is reset in ReportStart and printed by
    ''' ReportFooter_Format.
    ''' </summary>
    Dim _TotalAmount As Long
    ''' <summary>
    ''' Sum of each resident's distinct invoice count. An invoice shared by two residents therefore
    ''' adds 2 here.
    ''' </summary>
    Dim _NumOrders As Long
    ''' <summary>
    ''' Selects which of Location1 to Location4 labels and groups the rows. With any value other
    ''' than the four strings, no merge branch in ReportStart can match, so each resident gets its
    ''' own row labelled with Location4.
    ''' </summary>
    Dim _PickedLocation As String

    ''' <summary>
    ''' One printed row: a location value, its summed Credit and its distinct order count.
    ''' </summary>
    Structure _LocationSums
        Dim location As String
        Dim [Sum] As Long
        Dim Orders As Integer
    End Structure

    ''' <summary>
    ''' Holds boxed _LocationSums values in print order. ReportStart fills it and FetchData reads
    ''' it.
    ''' </summary>
    Dim _SubTotals As New ArrayList
    ''' <summary>
    ''' During ReportStart this holds the most recently added or merged row, and its location is
    ''' compared with the next resident's. After that, FetchData overwrites it with the row being
    ''' printed.
    ''' </summary>
    Dim _SubTotal As _LocationSums
    ''' <summary>
    ''' Created at the end of ReportStart and advanced by FetchData. It is Nothing until the report
    ''' starts.
    ''' </summary>
    Dim _SubTotalEnumerator As System.Collections.IEnumerator

    ''' <summary>
    ''' May hold several rows for one entity. ReportStart filters it by EntityID to build each
    ''' resident's OrderEntityID expression.
    ''' </summary>
    Public _CustomerEntities As New libLockdown.FinancialEntityList
    Dim _CustomerName As String

    Public Property PickColumnEnabled As Boolean
        Get
            Return Me.linePick.Visible
        End Get
        Set(value As Boolean)
            Me.linePick.Visible = value

            ' The pick line spans 0.125 to 0.375, so the location label starts just past it. Its
            ' right edge stays at about 2.125 in both cases: 0.438 + 1.688 = 2.126, and 0.125 +
            ' 2.0 = 2.125.
            If Me.linePick.Visible Then
                Me.lblLocation.Left = 0.438!
                Me.lblLocation.Width = 1.688!
            Else
                Me.lblLocation.Left = 0.125!
                Me.lblLocation.Width = 2.0!
            End If

            ' This keeps the column heading aligned with the location text in the detail rows.
            Me.lblLocationHDR.Left = Me.lblLocation.Left
        End Set
    End Property

    ''' <summary>
    ''' Printed in the report header by ReportHeader_Format.
    ''' </summary>
    Public Property CustomerName As String
        Get
            Return _CustomerName
        End Get
        Set(value As String)
            _CustomerName = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a list does all the data loading. ReportStart later only reads the lists built
    ''' here.
    ''' </summary>
    Public Property Invoices As libLockdown.TransactionList
        Get
            Return _Invoices
        End Get
        Set(value As libLockdown.TransactionList)
            _Invoices = value
            ' Setting Invoices again rebuilds all three lists from scratch instead of adding to
            ' the earlier data.
            _Residents.Clear()
            _InvoiceDetails.Clear()
            _CustomerEntities.Clear()
            For Each invoice As libLockdown.Transaction In _Invoices

                ' Details for each invoice are looked up by InvoiceID. The inner loop then finds
                ' the entity for each detail's OrderEntityID.
                _InvoiceDetails.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceID, invoice.InvoiceID)

                For Each Inv As InvoiceDetail In _InvoiceDetails
                    _CustomerEntities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Inv.OrderEntityID)
                Next
            Next


            For Each CustEntity As FinancialEntity In _CustomerEntities
                ' Find skips entities already copied, because one entity appears once for each
                ' invoice detail that found it.
                If _Residents.Find(CustEntity.EntityID) Is Nothing Then
                    _CustomerEntities.CopyInto(_Residents.BaseDataset, "EntityID = " & CustEntity.EntityID)
                End If
            Next
            ' The sort key depends on PickedLocation, so PickedLocation must be set before
            ' Invoices. Otherwise residents keep their copy order. If the value matches none of
            ' the four strings, no sort is applied.
            If _PickedLocation = "Location 1" Then
                ' The chosen field sorts first, then the other three, then last and first name.
                ' This puts residents with equal chosen values next to each other.
                _Residents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC")
            ElseIf _PickedLocation = "Location 2" Then
                _Residents.ActivateFilter("", "Location2 ASC, Location1 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC")
            ElseIf _PickedLocation = "Location 3" Then
                _Residents.ActivateFilter("", "Location3 ASC, Location1 ASC, Location2 ASC, Location4 ASC, LastName ASC, FirstName ASC")
            ElseIf _PickedLocation = "Location 4" Then
                _Residents.ActivateFilter("", "Location4 ASC, Location1 ASC, Location2 ASC, Location3 ASC, LastName ASC, FirstName ASC")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Incremented once per page in PageFooter_Format and reset in ReportStart.
    ''' </summary>
    Dim _iPageNumber As Long = 0

    Dim _sTitle As String = ""
    ''' <summary>
    ''' Shown in the report header and, from page two on, in the page header.
    ''' </summary>
    Public Property Title() As String
        Get
            Return Me._sTitle
        End Get
        Set(ByVal value As String)
            Me._sTitle = value

            ' This also names the generated document after the title.
            Me.Document.Name = value
        End Set
    End Property

    Dim _sSubTitle As String = ""
    ''' <summary>
    ''' Left empty, the subtitle label stays hidden.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            Return Me._sSubTitle
        End Get
        Set(ByVal value As String)
            Me._sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Read by both the Invoices setter and ReportStart, so changing it after Invoices changes the
    ''' grouping labels but not the sort.
    ''' </summary>
    Public Property PickedLocation As String
        Get
            Return _PickedLocation
        End Get
        Set(ByVal value As String)
            _PickedLocation = value
        End Set
    End Property

    ''' <summary>
    ''' The sections are declared WithEvents so that the Format handlers below can bind to them with
    ''' Handles.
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
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocationHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Hidden by design. Only PickColumnEnabled shows it and moves the location label to make room.
    ''' </summary>
    Private linePick As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblOrders As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its PageCount summary supplies the total number of pages that follows the "of " in lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' InitializeComponent must run before any property that touches a control, such as
    ''' PickColumnEnabled or Title.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCustomerResHousingSubtotals))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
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
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblLocationHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.linePick = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblOrders = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblLocation, Me.linePick, Me.lblOrders})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblCustomerName})
        Me.ReportHeader.Height = 1.09375!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblNumResidents})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label9, Me.lblLocationHDR, Me.Line3, Me.Line2, Me.Label10})
        Me.PageHeader.Height = 0.5625!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.875!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.25!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.5!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 14.25pt; text-align: center"
        Me.lblCustomerName.Text = "CustomerName"
        Me.lblCustomerName.Top = 0.625!
        Me.lblCustomerName.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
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
        Me.Label9.Left = 5.614583!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Amount"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.75!
        '
        'lblLocationHDR
        '
        Me.lblLocationHDR.Height = 0.2!
        Me.lblLocationHDR.HyperLink = Nothing
        Me.lblLocationHDR.Left = 0.125!
        Me.lblLocationHDR.Name = "lblLocationHDR"
        Me.lblLocationHDR.Style = "text-align: left"
        Me.lblLocationHDR.Text = "Housing"
        Me.lblLocationHDR.Top = 0.375!
        Me.lblLocationHDR.Width = 1.5!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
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
        'Line2
        '
        Me.Line2.Height = 0.0!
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
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 2.1875!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: left"
        Me.Label10.Text = "Orders"
        Me.Label10.Top = 0.375!
        Me.Label10.Width = 1.5!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.614583!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.75!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.125!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0.0!
        Me.lblLocation.Width = 2.0!
        '
        'linePick
        '
        Me.linePick.Height = 0.0!
        Me.linePick.Left = 0.125!
        Me.linePick.LineWeight = 1.0!
        Me.linePick.Name = "linePick"
        Me.linePick.Top = 0.1875!
        Me.linePick.Visible = False
        Me.linePick.Width = 0.25!
        Me.linePick.X1 = 0.125!
        Me.linePick.X2 = 0.375!
        Me.linePick.Y1 = 0.1875!
        Me.linePick.Y2 = 0.1875!
        '
        'lblOrders
        '
        Me.lblOrders.Height = 0.2!
        Me.lblOrders.HyperLink = Nothing
        Me.lblOrders.Left = 2.145833!
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblOrders.Text = "Orders"
        Me.lblOrders.Top = 0.0!
        Me.lblOrders.Width = 2.0!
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
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 4.8125!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.5625!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 0.0625!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: center"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.75!
        '
        'rptCustomerResHousingSubtotals
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
                        "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight" &
                        ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
                        "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counting happens in the footer, so _iPageNumber is still 0 while the first page header
        ' is formatted.
        _iPageNumber += 1

        ReportFooterSettings(Me.lblSiteName)

        ' The total page count follows "of " in txtPageCount, whose PageCount summary is filled in
        ' by the report engine.
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        ' Replaces the design-time placeholder with the current date on every page.
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Builds every subtotal row and both grand totals before the first FetchData call. Detail
    ''' formatting only replays the finished list.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' The page counter resets here, so running the report again numbers its pages from 1.
        _iPageNumber = 0
        _TotalAmount = 0
        _NumOrders = 0
        _SubTotals.Clear()
        ' ReportFooter_Format appends to this text, so resetting it keeps a second run from
        ' stacking another total onto the first.
        Me.lblTotalAmount.Text = "Total"

        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)


        Dim amount As Long
        Dim ApprovedAmount As Long
        Dim Credit As Long
        Dim ApprovedCredit As Long

        ' Distinct invoices for the current resident. It is reset before each resident is counted.
        Dim NumOrders As Integer

        ' Index in _SubTotals of the row currently being accumulated. It is set each time a row is
        ' added and read when the next resident merges into it.
        Static arraylist As Integer

        ' Holds the chosen location value for a new row.
        Dim line As String


        For Each CustEntity As libLockdown.FinancialEntity In Me._Residents

            ' The branches below read the resident's location through this field.
            _Resident = CustEntity

            ' Keyed by InvoiceID, so Contains detects an invoice already counted for this
            ' resident.
            Dim InvDetHistStorage As New System.Collections.Hashtable

            ' Leaves only this resident's rows, which repeat the same EntityID once per detail
            ' that found them.
            _CustomerEntities.ActivateFilter("EntityID = '" & CustEntity.EntityID & "'", "")
            Dim strIN As String = ""


            ' Builds one OR term per remaining row. For example, two rows with EntityID 42 give
            ' "OrderEntityID = 42 OR OrderEntityID = 42", which still matches only entity 42.
            For Each itm As libLockdown.FinancialEntity In _CustomerEntities
                If strIN.Trim.Length < 1 Then
                    strIN = "OrderEntityID = " & itm.EntityID
                Else
                    strIN = strIN & " OR OrderEntityID = " & itm.EntityID
                End If
            Next


            ' Totals the details that match strIN. Only the Credit output is used further on.
            _InvoiceDetails.GetTotals(strIN, 0,
                                     amount, ApprovedAmount, Credit, ApprovedCredit, True, False)

            ' Sorting by InvoiceID groups each invoice's lines together while they are counted
            ' below.
            _InvoiceDetails.ActivateFilter(strIN, "InvoiceID ASC")

            NumOrders = 0
            ' An invoice with several detail lines for this resident counts as one order.
            ' InvDetHistStorage is new for each resident, so an invoice that covers two residents
            ' counts once for each of them.
            For Each orderdetailsitm As InvoiceDetail In _InvoiceDetails
                If Not InvDetHistStorage.Contains(orderdetailsitm.InvoiceID) Then
                    NumOrders = NumOrders + 1
                    InvDetHistStorage.Add(orderdetailsitm.InvoiceID, orderdetailsitm)
                End If
            Next

            ' _SubTotals was cleared at the start, so the first resident always takes the add path
            ' below. That sets arraylist before any merge reads it, even though Static keeps its
            ' value from an earlier run.
            If _SubTotals.Count > 0 Then
                ' Rows merge only while residents with the same location arrive one after another,
                ' so this relies on the sort that the Invoices setter applies. For example,
                ' residents sorted A, A, B with Credit 10, 5 and 7 give rows A = 15 and B = 7. An
                ' unsorted A, B, A would give three rows.
                If Me._SubTotal.location = _Resident.Location1 AndAlso Me._PickedLocation = "Location 1" Then
                    ' _LocationSums is a structure, so the row is copied out of the ArrayList,
                    ' changed, and written back at the same index. Changing only the copy would
                    ' leave the stored row unchanged.
                    Me._SubTotal = _SubTotals(arraylist)
                    ' Rows and the grand total accumulate Credit from GetTotals. Amount and the
                    ' approved values are fetched but never summed.
                    _SubTotal.Sum = _SubTotal.Sum + Credit
                    _SubTotal.Orders = _SubTotal.Orders + NumOrders
                    _SubTotals(arraylist) = Me._SubTotal
                ElseIf Me._SubTotal.location = _Resident.Location2 AndAlso Me._PickedLocation = "Location 2" Then
                    Me._SubTotal = _SubTotals(arraylist)
                    _SubTotal.Sum = _SubTotal.Sum + Credit
                    _SubTotal.Orders = _SubTotal.Orders + NumOrders
                    _SubTotals(arraylist) = Me._SubTotal
                ElseIf Me._SubTotal.location = _Resident.Location3 AndAlso Me._PickedLocation = "Location 3" Then
                    Me._SubTotal = _SubTotals(arraylist)
                    _SubTotal.Sum = _SubTotal.Sum + Credit
                    _SubTotal.Orders = _SubTotal.Orders + NumOrders
                    _SubTotals(arraylist) = Me._SubTotal
                ElseIf Me._SubTotal.location = _Resident.Location4 AndAlso Me._PickedLocation = "Location 4" Then
                    Me._SubTotal = _SubTotals(arraylist)
                    _SubTotal.Sum = _SubTotal.Sum + Credit
                    _SubTotal.Orders = _SubTotal.Orders + NumOrders
                    _SubTotals(arraylist) = Me._SubTotal
                Else
                    ' A location different from the previous row's starts a new row. The index is
                    ' taken before Add, so with 2 rows present the new row is at index 2.
                    If Me._PickedLocation = "Location 1" Then
                        line = Me._Resident.Location1
                        Me._SubTotal.location = line
                        Me._SubTotal.Sum = Credit
                        Me._SubTotal.Orders = NumOrders
                        arraylist = _SubTotals.Count

                        _SubTotals.Add(Me._SubTotal)
                    ElseIf Me._PickedLocation = "Location 2" Then
                        line = Me._Resident.Location2
                        Me._SubTotal.location = line
                        Me._SubTotal.Sum = Credit
                        Me._SubTotal.Orders = NumOrders
                        arraylist = _SubTotals.Count

                        _SubTotals.Add(Me._SubTotal)
                    ElseIf Me._PickedLocation = "Location 3" Then
                        line = Me._Resident.Location3
                        Me._SubTotal.location = line
                        Me._SubTotal.Sum = Credit
                        Me._SubTotal.Orders = NumOrders
                        arraylist = _SubTotals.Count

                        _SubTotals.Add(Me._SubTotal)
                    Else
                        line = Me._Resident.Location4
                        Me._SubTotal.location = line
                        Me._SubTotal.Sum = Credit
                        Me._SubTotal.Orders = NumOrders
                        arraylist = _SubTotals.Count

                        _SubTotals.Add(Me._SubTotal)
                    End If
                End If
            Else
                ' The very first resident always opens the first row.
                If Me._PickedLocation = "Location 1" Then
                    line = Me._Resident.Location1
                    Me._SubTotal.location = line
                    Me._SubTotal.Sum = Credit
                    Me._SubTotal.Orders = NumOrders
                    arraylist = _SubTotals.Count

                    _SubTotals.Add(Me._SubTotal)
                ElseIf Me._PickedLocation = "Location 2" Then
                    line = Me._Resident.Location2
                    Me._SubTotal.location = line
                    Me._SubTotal.Sum = Credit
                    Me._SubTotal.Orders = NumOrders
                    arraylist = _SubTotals.Count

                    _SubTotals.Add(Me._SubTotal)
                ElseIf Me._PickedLocation = "Location 3" Then
                    line = Me._Resident.Location3
                    Me._SubTotal.location = line
                    Me._SubTotal.Sum = Credit
                    Me._SubTotal.Orders = NumOrders
                    arraylist = _SubTotals.Count

                    _SubTotals.Add(Me._SubTotal)
                Else
                    line = Me._Resident.Location4
                    Me._SubTotal.location = line
                    Me._SubTotal.Sum = Credit
                    Me._SubTotal.Orders = NumOrders
                    arraylist = _SubTotals.Count

                    _SubTotals.Add(Me._SubTotal)
                End If
            End If
            ' Removing the filter leaves _InvoiceDetails unfiltered once the loop ends.
            _InvoiceDetails.DeactivateFilter()
            ' Grand totals grow for every resident, whether the resident merged into a row or
            ' started a new one.
            _TotalAmount += Credit
            _NumOrders += NumOrders


        Next

        ' FetchData reads rows from this enumerator, so the list must be complete before the first
        ' record is fetched.
        Me._SubTotalEnumerator = _SubTotals.GetEnumerator()


    End Sub

    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Set on every page, although the label becomes visible only from page two on.
        Me.lblTitlePerPage.Text = Me._sTitle

        ' The first page always shows the column header. Later pages follow the user's
        ' header/footer option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' On page one the report header already shows the title, so the per-page title appears
        ' only from page two on.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs once, at the top of the first page.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = Me._sTitle

        Me.lblCustomerName.Text = _CustomerName

        ' The subtitle label shows only when a non-empty subtitle was set.
        If Me._sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = Me._sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' A real row always has Orders >= 0. Only the end-of-data marker of -1 hides the section.
        If _SubTotal.Orders <> -1 Then
            Me.lblLocation.Text = Me._SubTotal.location
            ' Orders is an Integer, converted to text by the assignment.
            Me.lblOrders.Text = Me._SubTotal.Orders
            Me.lblAmount.Text = MoneyFormat(Me._SubTotal.Sum)
            Me.Detail.Visible = True
        Else
            Me.Detail.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The engine calls this until EOF is True, and each call with EOF False produces one Detail
    ''' section. If _SubTotals is empty, the first call ends the data, and the footer shows a total
    ''' of 0 and 0 orders.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        If _SubTotalEnumerator.MoveNext Then
            eArgs.EOF = False
            ' Current returns the boxed row, which is copied into _SubTotal for Detail_Format to
            ' read.
            Me._SubTotal = _SubTotalEnumerator.Current
        Else
            eArgs.EOF = True

            ' Orders = -1 marks that no row is left. Detail_Format tests for it and hides the
            ' detail section.
            Me._SubTotal.Orders = -1
        End If

    End Sub

    ''' <summary>
    ''' For example, a total of 1500 prints "Total Retail:  " followed by MoneyFormat(1500).
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' This appends to the label's existing text, so the design-time "Total" becomes the prefix
        ' of the line.
        Me.lblTotalAmount.Text = Me.lblTotalAmount.Text & " Retail:  " & MoneyFormat(_TotalAmount)
        ' For example, 7 orders print "7 Resident Order(s)".
        Me.lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"
    End Sub
End Class
