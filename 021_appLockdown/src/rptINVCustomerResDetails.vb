' Builds a report of invoice detail lines grouped by resident. Setting Invoices loads the entity
' rows and detail lines for each transaction, keeps one row per SSNString, and sorts those
' residents by name. While the report runs, FetchData steps through those residents. For each one,
' Detail_Format narrows the shared lists to every entity row with that SSNString, fills the item
' columns, and adds the figures to running totals. ReportStart resets the totals and the page
' counter, PageFooter_Format counts pages, and ReportFooter_Format prints the grand totals, so
' Invoices must be set before the report runs.
Imports libLockdown

Public Class rptINVCustomerResDetails
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Member Variables"
    ''' <summary>
    ''' One CustomerEntity row per distinct SSNString, filled by the Invoices setter and sorted by
    ''' last then first name; FetchData enumerates it as the report's records.
    ''' </summary>
    Dim _Residents As New CustomerEntityList

    ''' <summary>
    ''' Set by FetchData for each record and cleared to Nothing at the end of data, which
    ''' Detail_Format checks before formatting.
    ''' </summary>
    Dim _Resident As CustomerEntity
    ''' <summary>
    ''' Created only at the end of the Invoices setter, so it stays Nothing until Invoices has been
    ''' assigned.
    ''' </summary>
    Dim _ResidentEnumerator As CustomerEntityList.CustomerEntitiesEnumerator

    ''' <summary>
    ''' Shared by all residents: Detail_Format switches filters on it several times per record and
    ''' deactivates them again before the next resident.
    ''' </summary>
    Dim _InvoiceDetails As New InventoryDetailList
    ''' <summary>
    ''' Reset in ReportStart, added to in Detail_Format and printed by ReportFooter_Format.
    ''' </summary>
    Dim _TotalAmount As Long ' total for all residents
    ''' <summary>
    ''' Follows the same life cycle as _TotalAmount, but ReportFooter_Format prints it only when
    ''' _WholesaleVisible is True.
    ''' </summary>
    Dim _TotalWholesaleAmount As Integer
    ''' <summary>
    ''' Reset in ReportStart and raised by one at the end of each Detail_Format that reaches the
    ''' totals step.
    ''' </summary>
    Dim _NumOrders As Long ' number of resident orders
    ''' <summary>
    ''' A value above zero limits each resident's lines and totals to that code, and residents with
    ''' no such lines are hidden.
    ''' </summary>
    Dim _ProductOrderCode As Integer ' if reporting on a singel product this contains the product order code

    Dim _Invoices As TransactionList

    ''' <summary>
    ''' Holds every entity row found for the invoices, including several rows for one SSNString.
    ''' Detail_Format leaves a per-resident SSN filter active on it after each record.
    ''' </summary>
    Public _CustomerEntities As New CustomerEntityList

    ''' <summary>
    ''' Printed under the title in the report header.
    ''' </summary>
    Dim _CustomerName As String ' Name of vendor 
    Dim _WholesaleVisible As Boolean = True
    ''' <summary>
    ''' Counts page footers formatted so far. PageHeader_Format reads it before the current page's
    ''' footer adds one, so there it holds the previous page number.
    ''' </summary>
    Dim _iPageNumber As Long = 0

    Dim _sTitle As String = ""
    ''' <summary>
    ''' Empty by default, so ReportHeader_Format hides the subtitle label unless SubTitle is given
    ''' text.
    ''' </summary>
    Dim _sSubTitle As String = ""
#End Region

#Region "Properties"
    Public Property WholesaleVisible As Boolean
        Get
            Return _WholesaleVisible
        End Get
        Set(value As Boolean)
            _WholesaleVisible = value
            ' Hides the wholesale headers and detail figures. The footer total is blanked
            ' separately in ReportFooter_Format.
            lblWholesaleHDR1.Visible = value
            lblWholesaleHDR2.Visible = value
            lblWholesaleAmount.Visible = value
            txtWholesaleAmount.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Detail_Format reads this value again for every resident, so it must be set before the detail
    ''' records format.
    ''' </summary>
    Public Property ProductOrderCode As Integer
        Get
            Return _ProductOrderCode
        End Get
        Set(value As Integer)
            _ProductOrderCode = value
        End Set
    End Property
    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(vName As String)
            _CustomerName = vName
        End Set
    End Property

    ''' <summary>
    ''' Does all the data loading for the report. It clears the three lists, queries entities and
    ''' detail lines for each invoice, builds the list of distinct residents, and creates a fresh
    ''' enumerator. Setting it again replaces the earlier data instead of adding to it.
    ''' </summary>
    Public Property Invoices As TransactionList
        Get
            Return _Invoices
        End Get
        Set(value As TransactionList)
            _Invoices = value

            ' find customers of the invoices
            Dim iNumLast As Integer = 0
            Dim invoice As Transaction
            Dim resident As CustomerEntity

            _Residents.Clear()
            _InvoiceDetails.Clear()
            _CustomerEntities.Clear()

            ' If the TransactionID lookup added no rows for this invoice, a second lookup by
            ' OnlyTransactionID is tried. iNumLast holds the detail count after the previous
            ' invoice, so each invoice is judged only on what it added.
            For Each invoice In _Invoices
                ' The lists are not cleared between invoices, so rows accumulate. If two invoices
                ' add 3 and 2 detail lines, _InvoiceDetails.Count reads 3 and then 5.
                _CustomerEntities.DBFind(False, CustomerEntityList.DBFindEnum.ByTransactionID, invoice.TransactionID)
                _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, invoice.TransactionID)

                If _InvoiceDetails.Count = iNumLast Then
                    _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, invoice.TransactionID)
                End If

                iNumLast = _InvoiceDetails.Count
            Next

            ' A resident can appear as several CustomerEntity rows across invoices. Only the first
            ' row per SSNString is copied into _Residents, so each person prints once.
            For Each resident In _CustomerEntities
                ' The check is made against _Residents as it grows inside this loop, so a second
                ' row with the same SSNString finds the first copy and is skipped.
                If _Residents.Find(CustomerEntityList.FindEnum.BySSNString, resident.SSNString) Is Nothing Then _CustomerEntities.CopyInto(_Residents.BaseDataset, "CustomerEntityID = " & resident.CustomerEntityID, DataViewRowState.CurrentRows)
            Next

            ' Residents print in last name, then first name order.
            _Residents.ActivateFilter("", "LastName ASC, FirstName ASC")
            ' FetchData walks this enumerator, so Invoices must be set before the report runs.
            _ResidentEnumerator = _Residents.GetEnumerator()
        End Set
    End Property

    ''' <summary>
    ''' Shown in the report header and, from page two on, in the page header as well.
    ''' </summary>
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The document name follows the title.
            Me.Document.Name = value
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
#End Region
#Region "Design Methods"
    ''' <summary>
    ''' InitializeComponent builds the sections and their controls; the report's data comes from the
    ''' Invoices setter.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustomerResDetails))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleHDR2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleHDR1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtItemCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtWholesaleAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblResidentAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtResidentAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleHDR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleHDR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWholesaleAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResidentAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblWholesaleAmount, Me.txtComment, Me.txtItemCode, Me.Line4, Me.txtDescription, Me.txtQty, Me.txtWholesaleAmount, Me.lblResidentAmount, Me.txtResidentAmount})
        Me.Detail.Height = 0.5819445!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblCustomerName})
        Me.ReportHeader.Height = 1.103472!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblWholesaleTotal, Me.lblNumResidents, Me.lblResidentTotal})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Label6, Me.Label8, Me.lblWholesaleHDR2, Me.Line2, Me.Line3, Me.Label10, Me.lblWholesaleHDR1, Me.Label12})
        Me.PageHeader.Height = 0.7694445!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center"
        Me.Label6.Text = "ID"
        Me.Label6.Top = 0.5625!
        Me.Label6.Width = 0.75!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 2.5!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.5625!
        Me.Label8.Width = 2.625!
        '
        'lblWholesaleHDR2
        '
        Me.lblWholesaleHDR2.Height = 0.2!
        Me.lblWholesaleHDR2.HyperLink = Nothing
        Me.lblWholesaleHDR2.Left = 0.875!
        Me.lblWholesaleHDR2.Name = "lblWholesaleHDR2"
        Me.lblWholesaleHDR2.Style = "text-align: right"
        Me.lblWholesaleHDR2.Text = "Amount"
        Me.lblWholesaleHDR2.Top = 0.5625!
        Me.lblWholesaleHDR2.Width = 0.75!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.75!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.75!
        Me.Line2.Y2 = 0.75!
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
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 1.625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: right"
        Me.Label10.Text = "Amount"
        Me.Label10.Top = 0.5625!
        Me.Label10.Width = 0.75!
        '
        'lblWholesaleHDR1
        '
        Me.lblWholesaleHDR1.Height = 0.2!
        Me.lblWholesaleHDR1.HyperLink = Nothing
        Me.lblWholesaleHDR1.Left = 0.875!
        Me.lblWholesaleHDR1.Name = "lblWholesaleHDR1"
        Me.lblWholesaleHDR1.Style = "text-align: right"
        Me.lblWholesaleHDR1.Text = "Wholesale"
        Me.lblWholesaleHDR1.Top = 0.375!
        Me.lblWholesaleHDR1.Width = 0.75!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 1.625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right"
        Me.Label12.Text = "Resident"
        Me.Label12.Top = 0.375!
        Me.Label12.Width = 0.75!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 2.5!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "vertical-align: top; white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0!
        Me.lblName.Width = 2.625!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0!
        Me.lblID.Width = 0.8125!
        '
        'lblWholesaleAmount
        '
        Me.lblWholesaleAmount.Height = 0.2!
        Me.lblWholesaleAmount.HyperLink = Nothing
        Me.lblWholesaleAmount.Left = 0.875!
        Me.lblWholesaleAmount.Name = "lblWholesaleAmount"
        Me.lblWholesaleAmount.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblWholesaleAmount.Text = "Amount"
        Me.lblWholesaleAmount.Top = 0!
        Me.lblWholesaleAmount.Width = 0.75!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 4.4375!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 8.25pt; vertical-align: top"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Visible = False
        Me.txtComment.Width = 1.9375!
        '
        'txtItemCode
        '
        Me.txtItemCode.Height = 0.15!
        Me.txtItemCode.Left = 1.6875!
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Style = "font-size: 8.5pt; ddo-char-set: 1"
        Me.txtItemCode.Text = "Code"
        Me.txtItemCode.Top = 0.3125!
        Me.txtItemCode.Width = 0.375!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 1.3125!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.25!
        Me.Line4.Width = 5.0625!
        Me.Line4.X1 = 1.3125!
        Me.Line4.X2 = 6.375!
        Me.Line4.Y1 = 0.25!
        Me.Line4.Y2 = 0.25!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.15!
        Me.txtDescription.Left = 3.125!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-size: 8.5pt; ddo-char-set: 1"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0.3125!
        Me.txtDescription.Width = 3.25!
        '
        'txtQty
        '
        Me.txtQty.Height = 0.15!
        Me.txtQty.Left = 1.3125!
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Style = "font-size: 8.5pt; text-align: left; ddo-char-set: 1"
        Me.txtQty.Text = "Qty"
        Me.txtQty.Top = 0.3125!
        Me.txtQty.Width = 0.3125!
        '
        'txtWholesaleAmount
        '
        Me.txtWholesaleAmount.Height = 0.15!
        Me.txtWholesaleAmount.Left = 2.0625!
        Me.txtWholesaleAmount.Name = "txtWholesaleAmount"
        Me.txtWholesaleAmount.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 1"
        Me.txtWholesaleAmount.Text = "Amount"
        Me.txtWholesaleAmount.Top = 0.3125!
        Me.txtWholesaleAmount.Width = 0.5!
        '
        'lblResidentAmount
        '
        Me.lblResidentAmount.Height = 0.2!
        Me.lblResidentAmount.HyperLink = Nothing
        Me.lblResidentAmount.Left = 1.625!
        Me.lblResidentAmount.Name = "lblResidentAmount"
        Me.lblResidentAmount.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblResidentAmount.Text = "Amount"
        Me.lblResidentAmount.Top = 0!
        Me.lblResidentAmount.Width = 0.75!
        '
        'txtResidentAmount
        '
        Me.txtResidentAmount.Height = 0.15!
        Me.txtResidentAmount.Left = 2.5625!
        Me.txtResidentAmount.Name = "txtResidentAmount"
        Me.txtResidentAmount.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 1"
        Me.txtResidentAmount.Text = "Amount"
        Me.txtResidentAmount.Top = 0.3125!
        Me.txtResidentAmount.Width = 0.5!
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
        Me.lblSiteName.Width = 4!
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
        'lblWholesaleTotal
        '
        Me.lblWholesaleTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblWholesaleTotal.Height = 0.2!
        Me.lblWholesaleTotal.HyperLink = Nothing
        Me.lblWholesaleTotal.Left = 0.0625!
        Me.lblWholesaleTotal.Name = "lblWholesaleTotal"
        Me.lblWholesaleTotal.Style = "text-align: right"
        Me.lblWholesaleTotal.Text = "Total"
        Me.lblWholesaleTotal.Top = 0.0625!
        Me.lblWholesaleTotal.Width = 1.5625!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 2.375!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: center"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4!
        '
        'lblResidentTotal
        '
        Me.lblResidentTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblResidentTotal.Height = 0.2!
        Me.lblResidentTotal.HyperLink = Nothing
        Me.lblResidentTotal.Left = 1.625!
        Me.lblResidentTotal.Name = "lblResidentTotal"
        Me.lblResidentTotal.Style = "text-align: right"
        Me.lblResidentTotal.Text = "Total"
        Me.lblResidentTotal.Top = 0.0625!
        Me.lblResidentTotal.Width = 0.75!
        '
        'rptINVCustomerResDetails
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
            "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleHDR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleHDR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWholesaleAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Report Section Controls"

    ''' <summary>
    ''' WithEvents lets the Handles clauses in the event routines attach to each section's Format
    ''' event.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

    ''' <summary>
    ''' Created and placed in InitializeComponent; the event routines change their Text and Visible
    ''' at run time.
    ''' </summary>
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWholesaleHDR2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWholesaleHDR1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWholesaleAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtItemCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtWholesaleAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblResidentAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtResidentAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWholesaleTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentTotal As GrapeCity.ActiveReports.SectionReportModel.Label

#End Region
#End Region
#Region "Report Event Routines"
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The page number is counted here because the page footer formats once per page. It reads
        ' zero during the first page's header.
        _iPageNumber += 1

        ReportFooterSettings(Me.lblSiteName)
        ' txtPageCount, a PageCount summary, follows this text to finish "Page n of m".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The date is taken when each footer is formatted and uses the current culture's short
        ' date format.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    ''' <summary>
    ''' Runs before any section formats, so the totals and page count start at zero for each run of
    ''' the report.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _NumOrders = 0
        _TotalAmount = 0
        _TotalWholesaleAmount = 0
        _iPageNumber = 0

        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' The per-page title is filled on every page but stays hidden until the counter shows that
        ' page one is finished.
        lblTitlePerPage.Text = _sTitle

        ' The first page always gets its column header. Later pages follow the user's header and
        ' footer option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            'Don't print report headers if turned off
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' From page two on, the title repeats in the page header because the report header is only
        ' on page one.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        lblCustomerName.Text = _CustomerName

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Formats one resident per record. It collects the IDs of every entity row that shares the
    ''' resident's SSNString, turns them into a filter on the detail lines, and lists and totals
    ''' those lines before adding them to the report sums.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim iOtherNumItems As Integer, iOtherQty As Integer, iOtherResidentAmount As Integer, iOtherWholeSaleAmount As Integer
        Dim iNumItems As Integer, iQty As Integer, iResidentAmount As Integer, iWholeSaleAmount As Integer
        ' Starts empty so that the loop below writes the first ID without a leading OR.
        Dim sFilter As String = ""

        ' _Resident is Nothing once FetchData reports EOF, and then nothing is formatted.
        If _Resident Is Nothing = False Then
            lblID.Text = _Resident.SSNString
            lblName.Text = _Resident.Name

            ' Filter on this resident, by SSN
            _CustomerEntities.ActivateFilter("SSNString = '" & _Resident.SSNString & "'", "")

            ' Builds an OR list of entity IDs, e.g. IDs 4 and 9 give "CustomerEntityID = 4 OR
            ' CustomerEntityID = 9".
            For Each resident As CustomerEntity In _CustomerEntities
                If sFilter.Trim.Length < 1 Then
                    sFilter = "CustomerEntityID = " & resident.CustomerEntityID
                Else
                    sFilter = sFilter & " OR CustomerEntityID = " & resident.CustomerEntityID
                End If
            Next

            ' A ProductOrderCode of zero or less reports all products.
            If Me._ProductOrderCode > 0 Then
                ' The parentheses make the product test apply to every ID in the OR list, not just
                ' the first.
                sFilter = "ProductOrderCode = " & Me._ProductOrderCode & " AND (" & sFilter & ")"

                ' Both totals use the same sFilter that later selects the listed lines, so the
                ' resident and wholesale amounts match the items shown.
                _InvoiceDetails.GetResidentTotals(sFilter, iOtherNumItems, iOtherQty, iOtherResidentAmount, iResidentAmount, True)
                _InvoiceDetails.GetWholesaleTotals(sFilter, iOtherNumItems, iOtherQty, iOtherWholeSaleAmount, iWholeSaleAmount, True)

                ' This filter serves the emptiness check and the comment pass below; the item
                ' listing applies it again with another sort.
                _InvoiceDetails.ActivateFilter(sFilter, "LineMessage ASC")
                ' A resident with no lines for the chosen product is hidden, and the early exit
                ' leaves the grand totals untouched.
                If _InvoiceDetails.Count < 1 Then
                    Detail.Visible = False
                    ' Visibility carries over between records, so it is turned back on here for
                    ' the next resident who has lines.
                    Exit Sub
                Else : Me.Detail.Visible = True
                End If
            Else
                _InvoiceDetails.GetResidentTotals(sFilter, iOtherNumItems, iOtherQty, iOtherResidentAmount, iResidentAmount, True)
                _InvoiceDetails.GetWholesaleTotals(sFilter, iOtherNumItems, iOtherQty, iOtherWholeSaleAmount, iWholeSaleAmount, True)

                _InvoiceDetails.ActivateFilter(sFilter, "LineMessage ASC")
            End If

            ' Gather comments for all invoice details
            Dim sComment As String = ""
            Dim sLastComment As String = ""
            ' Lines are sorted by LineMessage here, so identical messages sit next to each other,
            ' and comparing with the last one prints each distinct message once. Blank messages
            ' are skipped and do not reset the comparison.
            For Each invDetail As InventoryDetail In _InvoiceDetails
                If invDetail.LineMessage.Trim.Length > 0 Then
                    If invDetail.LineMessage.Trim <> sLastComment Then
                        If sComment.Length > 0 Then sComment = sComment & vbNewLine
                        sComment = sComment & invDetail.LineMessage.Trim
                    End If
                    sLastComment = invDetail.LineMessage.Trim
                End If

            Next
            ' For example, sorted messages "", "A", "A", "B" skip the blank, add A once, skip the
            ' repeat, and give "A" and "B" on two lines.
            Me.txtComment.Text = sComment

            ' The filter is dropped and applied again with a different sort for the item listing.
            _InvoiceDetails.DeactivateFilter()

            ' The item columns are built by appending, so they are cleared for each resident. Each
            ' column adds one line per item, which keeps the rows lined up.
            txtItemCode.Text = ""
            txtQty.Text = ""
            txtDescription.Text = ""
            txtResidentAmount.Text = ""
            txtWholesaleAmount.Text = ""

            _InvoiceDetails.ActivateFilter(sFilter, "ProductOrderCode ASC")
            For Each invDetail As InventoryDetail In _InvoiceDetails
                Me.txtDescription.Text &= invDetail.PurchaseName & vbNewLine
                Me.txtItemCode.Text &= invDetail.ProductOrderCode & vbNewLine
                Me.txtQty.Text &= CStr(invDetail.QtyOrdered) & vbNewLine
                ' Each line shows its own ResidentPrice and VendorPrice through MoneyFormat, while
                ' the labels below show the totals returned by the two total methods.
                Me.txtResidentAmount.Text &= MoneyFormat(invDetail.ResidentPrice) & vbNewLine
                Me.txtWholesaleAmount.Text &= MoneyFormat(invDetail.VendorPrice) & vbNewLine
            Next
            _InvoiceDetails.DeactivateFilter()

            lblResidentAmount.Text = MoneyFormat(iResidentAmount)
            lblWholesaleAmount.Text = MoneyFormat(iWholeSaleAmount)

            ' Increment the totals
            If Me.Detail.Visible Then
                _TotalAmount += iResidentAmount
                _TotalWholesaleAmount += iWholeSaleAmount
                ' For example, two counted residents with resident amounts 1250 and 800 leave
                ' _TotalAmount at 2050 and _NumOrders at 2.
                _NumOrders += 1
            End If
        End If


    End Sub
    ''' <summary>
    ''' Supplies the unbound records: each call moves to the next resident in last-name, first-name
    ''' order.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' With no residents, the first call sets EOF, no detail record is formatted, and the
        ' footer prints zero totals and 0 Resident Order(s).
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            ' Setting EOF ends the detail records. Clearing _Resident makes any further
            ' Detail_Format do nothing.
            eArgs.EOF = True
            _Resident = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Formats after the last detail record, when the running totals are complete.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblResidentTotal.Text = MoneyFormat(_TotalAmount)
        If _WholesaleVisible Then
            lblWholesaleTotal.Text = MoneyFormat(_TotalWholesaleAmount)
        Else
            lblWholesaleTotal.Text = ""
        End If

        ' Counts residents with a visible detail, not invoices.
        lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"
    End Sub

#End Region
End Class
