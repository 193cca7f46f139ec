' Builds a per-resident quantity report from a list of transactions. A caller sets ReportType,
' Title, SubTitle and CustomerName, then assigns Invoices, which loads the detail lines and the
' residents, fills in name, ID, housing and rejected counts, filters and sorts the lines, and
' binds them as DataSource. When the report runs, ReportStart resets the counters and applies
' shared formatting, and each section's Format event fills its labels. Two counters link the
' events: the page footer raises _iPageNumber, which the page header reads, and each group header
' raises _NumOrders, which the report footer prints.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports libLockdown

''' <summary>
''' Printable report listing each resident's order lines with requested, rejected and shipped
''' quantities, grouped by resident ID.
''' </summary>
Public Class rptINVResQtyDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Chooses which detail lines the Invoices setter keeps. Only lines with a positive count in
    ''' the matching column pass.
    ''' </summary>
    Enum ReportTypes
        ''' <summary>
        ''' All sets an empty filter, so lines with zero in every quantity column are kept as well.
        ''' </summary>
        All
        RejectedOnly
        AcceptedOnly
        DeliveredOnly
    End Enum
    Dim _Residents As New CustomerEntityList
    Dim _Resident As CustomerEntity
    Dim _ResidentEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
    Dim _InventoryDetails As New InventoryDetailList

    Dim _TotalAmount As Long
    Dim _TotalWholesaleAmount As Integer

    Dim _NumOrders As Long
    Dim _ProductOrderCode As Integer
    Dim _Invoices As TransactionList
    ''' <summary>
    ''' Holds the residents found for every assigned transaction, so the detail loop can look up
    ''' each line's resident by ID whichever invoice it came from.
    ''' </summary>
    Public _CustomerEntities As New CustomerEntityList

    Dim _CustomerName As String
    Dim _WholesaleVisible As Boolean = True

    ''' <summary>
    ''' If this is never set it keeps the enum's first member, All, so nothing is filtered out.
    ''' </summary>
    Public Property ReportType As ReportTypes

    ''' <summary>
    ''' ReportHeader_Format reads this value, so it must be set before the report runs.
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
    ''' Setting this loads the details, adds the computed columns, filters and sorts them, and binds
    ''' the result as DataSource. ReportType must be set first, because it is read here and not
    ''' again.
    ''' </summary>
    Public Property Invoices() As TransactionList
        Get
            Return _Invoices
        End Get
        Set(value As TransactionList)
            _Invoices = value

            Dim Trans As Transaction
            Dim InventoryDetail As InventoryDetail
            Dim NumDetails As Integer = 0

            ' The lists are cleared once, so the loop below gathers lines for every invoice into
            ' the same lists.
            _Residents.Clear()
            _InventoryDetails.Clear()
            _CustomerEntities.Clear()

            For Each Trans In _Invoices
                _CustomerEntities.DBFind(False, CustomerEntityList.DBFindEnum.ByTransactionID, Trans.TransactionID)
                _InventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Trans.TransactionID)
                NumDetails = _InventoryDetails.Count
            Next

            ' These columns exist only in the dataset, so the report fields and the filter can
            ' bind to them by name.
            With _InventoryDetails.BaseDataset
                ' These columns are added before the loop that writes them, because indexing a
                ' DataRow by a column name the table lacks throws.
                .Tables(0).Columns.Add("Name", GetType(String))
                .Tables(0).Columns.Add("ID", GetType(String))
                .Tables(0).Columns.Add("SortID", GetType(String))
                .Tables(0).Columns.Add("Location", GetType(String))
                .Tables(0).Columns.Add("QtyRejected", GetType(Integer))
            End With


            Dim Entity As CustomerEntity
            For Each InventoryDetail In _InventoryDetails
                ' The match uses the line's CustomerEntityID against the residents gathered from
                ' all the transactions, not only the line's own transaction.
                Entity = _CustomerEntities.Find(CustomerEntityList.FindEnum.ByID, InventoryDetail.CustomerEntityID)
                ' A line with no matching resident keeps these added columns unset and prints
                ' without name, ID or housing.
                If Entity IsNot Nothing Then
                    InventoryDetail.DataRow("Name") = Entity.Name
                    InventoryDetail.DataRow("Location") = Entity.DisplayLocation
                    ' This value is also the group key, because GroupHeader1 breaks on "ID" and
                    ' lblID prints it.
                    InventoryDetail.DataRow("ID") = Entity.SSNString
                    ' Numeric IDs are zero-padded to 20 characters so they sort as numbers, e.g.
                    ' "42" sorts before "137" as "000…042". Other IDs sort as plain text.
                    InventoryDetail.DataRow("SortID") = IIf(modGeneral.IsInteger(Entity.SSNString), Entity.SSNString.PadLeft(20, "0"c), Entity.SSNString)
                    ' Rejected is what was asked for minus what was accepted, e.g. 5 requested and
                    ' 3 ordered gives 2.
                    InventoryDetail.DataRow("QtyRejected") = InventoryDetail.ResidentQtyRequested - InventoryDetail.QtyOrdered
                End If
            Next

            Dim Filter As String
            Select Case _ReportType
                Case ReportTypes.All
                    ' An empty filter keeps every current row.
                    Filter = String.Empty
                Case ReportTypes.AcceptedOnly
                    ' Accepted means QtyOrdered is above zero, but the "Ordered" column prints
                    ' ResidentQtyRequested, so a kept line can show a different number from the
                    ' one it was filtered on.
                    Filter = "QtyOrdered > 0"
                Case ReportTypes.RejectedOnly
                    ' Lines left without a resident have no QtyRejected value, and a null
                    ' comparison does not pass a DataView filter, so this report type leaves them
                    ' out.
                    Filter = "QtyRejected > 0"
                Case ReportTypes.DeliveredOnly
                    Filter = "QtyShipped > 0"
            End Select
            ' Sorting by SortID keeps each resident's lines contiguous, which GroupHeader1 needs
            ' because it breaks on every change of "ID". Within a resident, lines follow product
            ' code.
            _InventoryDetails.ActivateFilter(Filter, "SortID ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
            ' The data source is bound last, after the added columns have been filled, so the
            ' bound fields and the group key read the final values.
            DataSource = _InventoryDetails.FilteredRows.ToArray

        End Set
    End Property

    Dim _iPageNumber As Long = 0
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""

    Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The rendered document takes the same name, so the title also labels the output.
            Document.Name = Value
        End Set
    End Property

    Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property


    ''' <summary>
    ''' The constructor only builds the layout, so the data and the labels must be set afterwards
    ''' through the properties.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    ''' <summary>
    ''' Breaks on "ID" and uses GroupKeepTogether.FirstDetail, so a resident's header row is never
    ''' left alone at the bottom of a page, apart from its first line.
    ''' </summary>
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    ''' <summary>
    ''' Hidden in the designer, so the groups have a header but no footer.
    ''' </summary>
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblQtyOrdered As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblQtyRejected As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblQtyDelivered As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtHousing As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtItemCode As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtQtyOrdered As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtQtyRejected As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtQtyDelivered As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Its PageCount summary gives the total page count, which fills the gap left by "Page n of "
    ''' in lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    ''' <summary>
    ''' The designer text is only a placeholder, because each page footer writes the current date
    ''' into this label.
    ''' </summary>
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblWholesaleTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' The design text is a placeholder that ReportFooter_Format replaces with the counted number
    ''' of groups.
    ''' </summary>
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblResidentTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(rptINVResQtyDetails))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQtyOrdered = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQtyRejected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQtyDelivered = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHousing = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtItemCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQtyOrdered = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQtyRejected = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQtyDelivered = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyOrdered, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyRejected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyDelivered, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHousing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQtyOrdered, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQtyRejected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQtyDelivered, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtItemCode, Me.txtDescription, Me.txtQtyOrdered, Me.txtQtyRejected, Me.txtQtyDelivered})
        Me.Detail.Height = 0.1875!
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
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.Label9, Me.Label10, Me.lblQtyOrdered, Me.lblQtyRejected, Me.lblQtyDelivered, Me.lblDescription})
        Me.PageHeader.Height = 0.78125!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblID, Me.txtName, Me.txtHousing, Me.Line4})
        Me.GroupHeader1.DataField = "ID"
        Me.GroupHeader1.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
        Me.GroupHeader1.Height = 0.2597222!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.25!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.Visible = False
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
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.4375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.3125!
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
        Me.Label6.Top = 0.3125!
        Me.Label6.Width = 0.75!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.9375!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.3125!
        Me.Label8.Width = 2.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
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
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 3.375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "Housing"
        Me.Label9.Top = 0.3125!
        Me.Label9.Width = 2.625!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 1.1875!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.Label10.Text = "Code"
        Me.Label10.Top = 0.5625!
        Me.Label10.Width = 0.4375!
        '
        'lblQtyOrdered
        '
        Me.lblQtyOrdered.Height = 0.2!
        Me.lblQtyOrdered.HyperLink = Nothing
        Me.lblQtyOrdered.Left = 1.75!
        Me.lblQtyOrdered.Name = "lblQtyOrdered"
        Me.lblQtyOrdered.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblQtyOrdered.Text = "Ordered"
        Me.lblQtyOrdered.Top = 0.5625!
        Me.lblQtyOrdered.Width = 0.5625!
        '
        'lblQtyRejected
        '
        Me.lblQtyRejected.Height = 0.2!
        Me.lblQtyRejected.HyperLink = Nothing
        Me.lblQtyRejected.Left = 2.375!
        Me.lblQtyRejected.Name = "lblQtyRejected"
        Me.lblQtyRejected.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblQtyRejected.Text = "Rejected"
        Me.lblQtyRejected.Top = 0.5625!
        Me.lblQtyRejected.Width = 0.5625!
        '
        'lblQtyDelivered
        '
        Me.lblQtyDelivered.Height = 0.2!
        Me.lblQtyDelivered.HyperLink = Nothing
        Me.lblQtyDelivered.Left = 3.0!
        Me.lblQtyDelivered.Name = "lblQtyDelivered"
        Me.lblQtyDelivered.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblQtyDelivered.Text = "Shipped"
        Me.lblQtyDelivered.Top = 0.5625!
        Me.lblQtyDelivered.Width = 0.5!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 3.5625!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblDescription.Text = "Reason"
        Me.lblDescription.Top = 0.5625!
        Me.lblDescription.Width = 0.5!
        '
        'lblID
        '
        Me.lblID.DataField = "ID"
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 0.8125!
        '
        'txtName
        '
        Me.txtName.DataField = "Name"
        Me.txtName.Height = 0.2!
        Me.txtName.Left = 0.9375!
        Me.txtName.Name = "txtName"
        Me.txtName.Text = "Name"
        Me.txtName.Top = 0.0!
        Me.txtName.Width = 2.375!
        '
        'txtHousing
        '
        Me.txtHousing.DataField = "Location"
        Me.txtHousing.Height = 0.2!
        Me.txtHousing.Left = 3.375!
        Me.txtHousing.Name = "txtHousing"
        Me.txtHousing.Text = "Housing"
        Me.txtHousing.Top = 0.0!
        Me.txtHousing.Width = 2.375!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.75!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.234375!
        Me.Line4.Width = 5.0625!
        Me.Line4.X1 = 0.75!
        Me.Line4.X2 = 5.8125!
        Me.Line4.Y1 = 0.234375!
        Me.Line4.Y2 = 0.234375!
        '
        'txtItemCode
        '
        Me.txtItemCode.DataField = "ProductOrderCode"
        Me.txtItemCode.Height = 0.15!
        Me.txtItemCode.Left = 1.1875!
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtItemCode.Text = "Code"
        Me.txtItemCode.Top = 0.015625!
        Me.txtItemCode.Width = 0.375!
        '
        'txtDescription
        '
        Me.txtDescription.DataField = "LineMessage"
        Me.txtDescription.Height = 0.15!
        Me.txtDescription.Left = 3.5625!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0.015625!
        Me.txtDescription.Width = 2.875!
        '
        'txtQtyOrdered
        '
        Me.txtQtyOrdered.DataField = "ResidentQtyRequested"
        Me.txtQtyOrdered.Height = 0.15!
        Me.txtQtyOrdered.Left = 1.765625!
        Me.txtQtyOrdered.Name = "txtQtyOrdered"
        Me.txtQtyOrdered.Style = "font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.txtQtyOrdered.Text = "Qty"
        Me.txtQtyOrdered.Top = 0.015625!
        Me.txtQtyOrdered.Width = 0.3125!
        '
        'txtQtyRejected
        '
        Me.txtQtyRejected.DataField = "QtyRejected"
        Me.txtQtyRejected.Height = 0.15!
        Me.txtQtyRejected.Left = 2.375!
        Me.txtQtyRejected.Name = "txtQtyRejected"
        Me.txtQtyRejected.Style = "font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.txtQtyRejected.Text = "Qty"
        Me.txtQtyRejected.Top = 0.015625!
        Me.txtQtyRejected.Width = 0.3125!
        '
        'txtQtyDelivered
        '
        Me.txtQtyDelivered.DataField = "QtyShipped"
        Me.txtQtyDelivered.Height = 0.15!
        Me.txtQtyDelivered.Left = 3.0625!
        Me.txtQtyDelivered.Name = "txtQtyDelivered"
        Me.txtQtyDelivered.Style = "font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.txtQtyDelivered.Text = "Qty"
        Me.txtQtyDelivered.Top = 0.015625!
        Me.txtQtyDelivered.Width = 0.3125!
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
        'lblWholesaleTotal
        '
        Me.lblWholesaleTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblWholesaleTotal.Height = 0.2!
        Me.lblWholesaleTotal.HyperLink = Nothing
        Me.lblWholesaleTotal.Left = 0.0625!
        Me.lblWholesaleTotal.Name = "lblWholesaleTotal"
        Me.lblWholesaleTotal.Style = "text-align: right"
        Me.lblWholesaleTotal.Text = ""
        Me.lblWholesaleTotal.Top = 0.0625!
        Me.lblWholesaleTotal.Width = 1.5625!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 2.375!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: center"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.0!
        '
        'lblResidentTotal
        '
        Me.lblResidentTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblResidentTotal.Height = 0.2!
        Me.lblResidentTotal.HyperLink = Nothing
        Me.lblResidentTotal.Left = 1.625!
        Me.lblResidentTotal.Name = "lblResidentTotal"
        Me.lblResidentTotal.Style = "text-align: right"
        Me.lblResidentTotal.Text = ""
        Me.lblResidentTotal.Top = 0.0625!
        Me.lblResidentTotal.Width = 0.75!
        '
        'rptINVResQtyDetails
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyOrdered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyRejected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyDelivered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHousing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQtyOrdered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQtyRejected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQtyDelivered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The count rises in the footer, so headers on the first page still see 0.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        ' The total page count is printed next to this by txtPageCount's PageCount summary.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Date.Today has no time part, and ToShortDateString formats it in the current culture's
        ' short date pattern.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    ''' <summary>
    ''' Runs once per run, before any section formats, so the resets below are in place before the
    ''' first page header reads _iPageNumber.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' Reset on each run so a regenerated report does not keep counting from the previous run.
        _NumOrders = 0

        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        ' The text is refreshed on every page, even while the label is hidden, so it always
        ' matches the current Title.
        lblTitlePerPage.Text = _sTitle 'Title

        ' The first page always shows the column headings. Later pages follow the user's
        ' header/footer option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' The user option is read again on each page rather than cached, so the current
            ' setting decides each later page.
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' From the second page on, the title is repeated because the report header appears only on
        ' page one.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        lblCustomerName.Text = _CustomerName

        ' Expects a non-Nothing subtitle. An empty one hides the label.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
    End Sub


    ''' <summary>
    ''' With three distinct IDs in the data source this prints "3 Resident Order(s)", replacing the
    ''' design-time text.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The report footer formats after every group, so the count is final here.
        lblNumResidents.Text = _NumOrders.ToString() + " Resident Order(s)"
    End Sub
    ''' <summary>
    ''' Groups follow each change of "ID" in the sorted rows, so two residents with the same ID text
    ''' count as one order.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' One group header per resident ID, so this counts resident orders, not lines.
        _NumOrders += 1
    End Sub
End Class
