' Prints a transaction listing from a TransactionList, handing rows to the report engine one at a
' time through FetchData instead of a bound source. Setting Transactions copies the filtered rows
' into the report's own list and loads the referenced financial entities in batches. ReportStart
' then opens either one date-ordered transaction enumerator or a name-ordered enumerator over
' non-resident entities. FetchData and LoadNextTransaction advance the shared fields _Transaction,
' _PrimaryEntity and _TransactionEnumerator, and write the PrimaryEntity field that GroupHeader1
' breaks on. Detail_Format formats each row and adds its signed amount to the group and grand
' totals, which the footers print. Transactions and GroupByPrimaryEntity must be set before the
' report runs.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

''' <summary>
''' Section report that takes its rows from FetchData instead of a bound data source. It can group
''' them by primary entity, and it prints group totals and a grand total.
''' </summary>
Public Class rptTransactions
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The report's own row set. The Transactions setter fills it through CopyInto, and every
    ''' enumerator in ReportStart and FetchData is taken from it after a filter is activated, so the
    ''' active filter decides what each group yields.
    ''' </summary>
    Private _Transactions As New TransactionList()
    ''' <summary>
    ''' The row being formatted. In grouping mode a record with this left as Nothing is the closing
    ''' record of a group, and Detail_Format hides it.
    ''' </summary>
    Private _Transaction As Transaction

    ''' <summary>
    ''' In grouping mode, Nothing tells FetchData that the next group's transaction enumerator still
    ''' has to be opened.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator


    ''' <summary>
    ''' Grand total, cleared in ReportStart, added to in Detail_Format and printed by
    ''' ReportFooter_Format.
    ''' </summary>
    Private _TotalAmount As Long

    ''' <summary>
    ''' Read by both ReportStart and FetchData. Each branch relies on different enumerators that
    ''' ReportStart prepares, so the value must not change while the report runs.
    ''' </summary>
    Public Property GroupByPrimaryEntity As Boolean
        Get
            Return _GroupByPrimaryEntity
        End Get
        Set(value As Boolean)
            _GroupByPrimaryEntity = value
        End Set
    End Property

    Public Property StartDate As DateTime
    Public Property EndDate As DateTime
    Public Property UseVoidDates As Boolean

    ''' <summary>
    ''' Scratch list reused for each voided-check lookup in Detail_Format.
    ''' </summary>
    Private _tempTransactions As New TransactionList

    Public Property Transactions As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As libLockdown.TransactionList)

            Dim acct As libLockdown.Transaction
            Dim count As Integer
            ' Distinct entity IDs seen so far. It keeps an ID from appearing in more than one
            ' batch.
            Dim t As New ArrayList

            ' _PrimaryEntities is created only here, so this property must be set before the
            ' report runs. ReportStart and Detail_Format both read it.
            _PrimaryEntities = New FinancialEntityList
            Dim selectString As String


            ' Each distinct entity ID is added once. IDs go into a parenthesized list that is
            ' looked up in batches. After 500 IDs are collected, the 501st is appended, the list
            ' is closed and looked up, and a new list begins. For example, 1,200 distinct IDs give
            ' batches of 501, 501 and 198.
            For Each acct In value
                ' A repeated ID is skipped entirely, so it neither lengthens the list nor advances
                ' count.
                If Not t.Contains(acct.PrimaryEntityID) Then
                    t.Add(acct.PrimaryEntityID)
                    If count < 500 Then
                        ' An empty builder marks the start of a batch. For example, IDs 3, 7 and 9
                        ' build the string "(3, 7, 9)".
                        If sbEntityIDList.Length = 0 Then
                            sbEntityIDList.Append("(")
                        Else
                            sbEntityIDList.Append(", ")
                        End If

                        sbEntityIDList.Append(acct.PrimaryEntityID)
                        count = count + 1
                    Else

                        sbEntityIDList.Append(", ")
                        sbEntityIDList.Append(acct.PrimaryEntityID)
                        sbEntityIDList.Append(")")


                        ' The whole parenthesized list for this batch is passed as the lookup
                        ' argument.
                        _PrimaryEntities.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, sbEntityIDList.ToString)

                        ' A new empty builder makes the next ID open a new list with "(" through
                        ' the Length check above.
                        sbEntityIDList = New System.Text.StringBuilder
                        count = 0

                    End If
                End If
            Next

            ' Skipped when the last batch was just flushed or no transactions were given, so an
            ' empty "()" list is never looked up.
            If count <> 0 Then

                sbEntityIDList.Append(")")


                _PrimaryEntities.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, sbEntityIDList.ToString)

            End If

            ' selectString gets its value only from GetFilterSettings, and CopyInto then uses it
            ' to choose the rows copied from value.
            value.GetFilterSettings(selectString, "")

            ' After this, the rows live in _Transactions.BaseDataset, and all later filtering and
            ' enumeration reads only that data set.
            value.CopyInto(_Transactions.BaseDataset, selectString)

        End Set
    End Property
    ''' <summary>
    ''' Read by both ReportHeader_Format and PageHeader_Format at format time, so it must be set
    ''' before the report runs.
    ''' </summary>
    Private _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the generated document.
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

    ''' <summary>
    ''' Kept as a field so it accumulates the current batch across iterations of the setter's loop.
    ''' </summary>
    Dim sbEntityIDList As New System.Text.StringBuilder
#Region "Designer Code"
    ''' <summary>
    ''' Counts page footers already formatted. PageHeader_Format treats 0 as the first page.
    ''' </summary>
    Dim _iPageNumber As Long = 0
    '------
    ' Only a routine intended to run under the designer can modify the
    ' contents of an InitializeComponent method.
    '------
    Public Sub New()
        MyBase.New()
        '------
        ' Required for Windows Form Designer support
        '------
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind the Format handlers to these
    ''' sections.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPrimaryEntity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVoid As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGroupTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its PageCount summary supplies the total that follows the "Page n of " text in the footer.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTransactions))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPrimaryEntity = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVoid = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrimaryEntity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNumber, Me.lblAmount, Me.txtComment, Me.lblDate, Me.lblVoid})
        Me.Detail.Height = 0.2291667!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.9881945!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount})
        Me.ReportFooter.Height = 0.25!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Line2, Me.Line3})
        Me.PageHeader.Height = 0.5819445!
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
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPrimaryEntity})
        Me.GroupHeader1.DataField = "PrimaryEntity"
        Me.GroupHeader1.Height = 0.2597222!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupTotal})
        Me.GroupFooter1.Height = 0.2388889!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5625!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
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
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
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
        'lblPrimaryEntity
        '
        Me.lblPrimaryEntity.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPrimaryEntity.Height = 0.2!
        Me.lblPrimaryEntity.HyperLink = Nothing
        Me.lblPrimaryEntity.Left = 0.0625!
        Me.lblPrimaryEntity.Name = "lblPrimaryEntity"
        Me.lblPrimaryEntity.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblPrimaryEntity.Text = "Label1"
        Me.lblPrimaryEntity.Top = 0.0!
        Me.lblPrimaryEntity.Width = 3.125!
        '
        'lblNumber
        '
        Me.lblNumber.Height = 0.2!
        Me.lblNumber.HyperLink = Nothing
        Me.lblNumber.Left = 0.8125!
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Style = "text-align: left; white-space: nowrap"
        Me.lblNumber.Text = "Number"
        Me.lblNumber.Top = 0.0!
        Me.lblNumber.Width = 0.8125!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.5!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.9375!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 1.6875!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.0!
        Me.txtComment.Width = 3.8125!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.75!
        '
        'lblVoid
        '
        Me.lblVoid.Height = 0.2!
        Me.lblVoid.HyperLink = Nothing
        Me.lblVoid.Left = 6.4375!
        Me.lblVoid.Name = "lblVoid"
        Me.lblVoid.Style = "font-size: 8.25pt; font-weight: bold; text-align: right; vertical-align: middle; " &
    "white-space: nowrap; ddo-char-set: 1"
        Me.lblVoid.Text = "VOID"
        Me.lblVoid.Top = 0.0!
        Me.lblVoid.Visible = False
        Me.lblVoid.Width = 0.3125!
        '
        'lblGroupTotal
        '
        Me.lblGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblGroupTotal.Height = 0.2!
        Me.lblGroupTotal.HyperLink = Nothing
        Me.lblGroupTotal.Left = 5.1875!
        Me.lblGroupTotal.Name = "lblGroupTotal"
        Me.lblGroupTotal.Style = "text-align: right"
        Me.lblGroupTotal.Text = "Total"
        Me.lblGroupTotal.Top = 0.015625!
        Me.lblGroupTotal.Width = 1.25!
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
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.1875!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.25!
        '
        'rptTransactions
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.8!
        Me.PageSettings.Margins.Right = 0.8!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.8125!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrimaryEntity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Incremented before the text is built, so the first page footer reads "Page 1 of ".
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The total after "of" comes from txtPageCount, a PageCount summary placed just after this
        ' label.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Resets the page counter so a rerun numbers pages from 1 again.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        ' Cleared here with the resident flag so a second run starts its totals from zero and
        ' processes the resident group again.
        _TotalAmount = 0
        _ResidentGroupProcessed = False
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
        If GroupByPrimaryEntity = True Then
            ' Residents are left out of this walk because FetchData gives them one combined group
            ' after all other entities.
            _PrimaryEntities.ActivateFilter("EntityGroup <> " & FinancialEntity.EntityGroupEnum.Resident, "Name ASC")
            ' The enumerator is taken while the non-resident filter is active, so it yields only
            ' those entities, in name order. The filter is then dropped.
            _PrimaryEntityEnumerator = CType(_PrimaryEntities.GetLockedEnumerator, FinancialEntityList.EntityEnumerator)
            _PrimaryEntities.DeactivateFilter()
        Else
            ' Without grouping, every transaction is listed in one date-ordered run.
            _Transactions.ActivateFilter("", "DatePosted ASC")
            ' _PrimaryEntityEnumerator stays unset on this path. The non-grouping branch of
            ' FetchData uses only this enumerator.
            _TransactionEnumerator = CType(_Transactions.GetLockedEnumerator, TransactionList.TransactionsEnumerator)

        End If
    End Sub

    ''' <summary>
    ''' _iPageNumber is incremented in the page footer, so it is 0 here on the first page and counts
    ''' finished pages after that. The first page always shows this header, and later pages follow
    ''' the user option. The per-page title appears only from page 2 on, where the report header
    ''' with the large title is absent.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' The label starts hidden from the designer and is only ever turned on, so from page 2
        ' onward it stays visible.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label instead of showing the designer placeholder text.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A record with no transaction hides the row. FetchData produces one at the end of each group.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Starts at 0 on each call and holds the signed amount that goes into both totals.
        Dim dAmount As Long

        If _Transaction IsNot Nothing Then
            Me.Detail.Visible = True
            lblDate.Text = _Transaction.DatePosted.ToShortDateString
            Dim pe As libLockdown.FinancialEntity
            ' Taken from the entities loaded by the Transactions setter. It is read only in the
            ' Add and ACHDeposit cases.
            pe = _PrimaryEntities.Find(_Transaction.PrimaryEntityID)
            Select Case _Transaction.Type
                Case Transaction.TransactionType.Check
                    ' Checks print DisplayCheckNumber, but a voided check's description below uses
                    ' the original row's CheckNumber.
                    txtComment.Text = "Check " & _Transaction.DisplayCheckNumber & " " & _Transaction.PayableTo
                Case Transaction.TransactionType.Bill
                    txtComment.Text = _Transaction.CommentOrig
                Case Transaction.TransactionType.CheckVoid
                    ' Looks up the original check through OrigTransactionID. If none is found, the
                    ' row still prints with a placeholder description.
                    _tempTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Transaction.OrigTransactionID)
                    If _tempTransactions.Count < 1 Then
                        txtComment.Text = "UNKNOWN VOIDED CHECK"
                    Else
                        ' Only the first match is used.
                        Dim tTrans As Transaction = _tempTransactions.Item(0)
                        txtComment.Text = "Check " & tTrans.CheckNumber & " " & tTrans.PayableTo
                    End If
                Case Transaction.TransactionType.ACH
                    txtComment.Text = _Transaction.CommentOrig
                    lblNumber.Text = "ACH"
                Case Transaction.TransactionType.Add
                    If pe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                        txtComment.Text = _Transaction.DisplayAddType & " for " & pe.DisplayNameID
                    Else
                        txtComment.Text = _Transaction.CommentOrig
                    End If

                    lblNumber.Text = _Transaction.DisplayType
                Case Transaction.TransactionType.ACHDeposit
                    If pe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                        txtComment.Text = "ACH Deposit for " & pe.DisplayNameID
                    Else
                        txtComment.Text = _Transaction.CommentOrig
                    End If

                    lblNumber.Text = _Transaction.DisplayType
                Case Else
                    lblNumber.Text = _Transaction.DisplayType
                    txtComment.Text = _Transaction.CommentOrig
            End Select

            lblNumber.Text = _Transaction.TransactionID

            ' Void transactions show the amount with its sign reversed. Both the grand total and
            ' the group total add the signed amount.
            If _Transaction.IsVoided Then
                If _Transaction.IsVoidTransaction Then
                    dAmount = _Transaction.WriteAmount * -1
                Else
                    dAmount = _Transaction.WriteAmount()
                End If
                lblVoid.Visible = False
            Else
                lblVoid.Visible = False
                If _Transaction.IsVoidTransaction Then
                    dAmount = _Transaction.WriteAmount * -1
                Else
                    dAmount = _Transaction.WriteAmount()
                End If
            End If
            ' lblVoid is set False above on every row because the control keeps its visibility
            ' from the previous row.
            If _Transaction.IsVoidTransaction Then
                lblVoid.Visible = True
            End If


            ' A void transaction with WriteAmount 2500 adds -2500 to both totals. A group total of
            ' 10000 becomes 7500.
            _TotalAmount += dAmount
            _GroupTotal += dAmount
            lblAmount.Text = MoneyFormat(dAmount)
        Else
            ' The hidden closing record adds nothing to either total.
            Me.Detail.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Set in ReportStart only when grouping. It yields non-resident entities in name order.
    ''' </summary>
    Private _PrimaryEntityEnumerator As libLockdown.FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' Entity of the group in progress. It is Nothing between groups and throughout the resident
    ''' group.
    ''' </summary>
    Private _PrimaryEntity As libLockdown.FinancialEntity

    ''' <summary>
    ''' Makes the resident group run once per report. ReportStart clears it.
    ''' </summary>
    Private _ResidentGroupProcessed As Boolean

    ''' <summary>
    ''' Builds one record per call. With grouping, non-resident entities are walked by name, each
    ''' getting its own group of transactions by date, and then all residents share one final group
    ''' labeled "Resident". When a group's transactions run out, one more record is still returned
    ''' with no transaction. The group field still holds the old name, so that record stays in the
    ''' ending group and Detail_Format hides it.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If GroupByPrimaryEntity = True Then
            ' A Nothing entity means the previous group has ended, so the next entity's name
            ' becomes the grouping value before its transactions are filtered.
            If _PrimaryEntity Is Nothing Then
                ' When no entity is left, _PrimaryEntity stays Nothing, and the code below takes
                ' the resident-group path.
                If _PrimaryEntityEnumerator.MoveNext Then
                    _PrimaryEntity = _PrimaryEntityEnumerator.Current
                    Me.Fields("PrimaryEntity").Value = _PrimaryEntity.Name
                End If
            End If
            If _TransactionEnumerator Is Nothing Then
                If _PrimaryEntity Is Nothing Then
                    ' Reached once the entity enumerator is exhausted. The flag lets the resident
                    ' group run only once, and the next exhausted pass ends the report.
                    If _ResidentGroupProcessed = False Then
                        _ResidentGroupProcessed = True
                        Me.Fields("PrimaryEntity").Value = "Resident"
                        _PrimaryEntities.ActivateFilter("EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident, "")
                        ' The entity filter is applied on the line above so the ID list is built
                        ' while only residents are selected.
                        _Transactions.ActivateFilter("PrimaryEntityID IN " & _PrimaryEntities.BuildEntityIDListString(), "DatePosted ASC")
                        _TransactionEnumerator = _Transactions.GetLockedEnumerator
                        LoadNextTransaction()
                        eArgs.EOF = False
                    Else
                        eArgs.EOF = True
                    End If
                Else
                    ' Selects one entity's rows, for example "PrimaryEntityID = 42", in
                    ' posting-date order.
                    _Transactions.ActivateFilter("PrimaryEntityID = " & _PrimaryEntity.EntityID, "DatePosted ASC")
                    _TransactionEnumerator = _Transactions.GetLockedEnumerator
                    ' If the entity has no transactions, this call clears all three fields at
                    ' once. The record returned then carries no transaction, so the group prints a
                    ' header, a hidden detail and a footer total of zero.
                    LoadNextTransaction()
                    eArgs.EOF = False
                End If
            Else
                ' Still inside a group, so this only advances the current enumerator.
                LoadNextTransaction()
                eArgs.EOF = False
            End If
        Else
            ' Without grouping, the end of the enumerator ends the report. _Transaction is cleared
            ' so Detail_Format would hide a stray record.
            If _TransactionEnumerator.MoveNext Then
                eArgs.EOF = False
                _Transaction = _TransactionEnumerator.Current()
            Else
                eArgs.EOF = True
                _Transaction = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing all three fields when the enumerator is exhausted tells FetchData to start the next
    ''' entity, or the resident group, on its next call.
    ''' </summary>
    Private Function LoadNextTransaction() As Boolean
        If _TransactionEnumerator.MoveNext() Then
            _Transaction = _TransactionEnumerator.Current
        Else
            ' With _PrimaryEntity also cleared, the next FetchData call moves to the next entity,
            ' or to the resident group once the entities run out.
            _TransactionEnumerator = Nothing
            _Transaction = Nothing
            _PrimaryEntity = Nothing
        End If
    End Function

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Report footer formats after every detail row, so this is the full signed sum.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub

    ''' <summary>
    ''' Running total of the current group. Detail_Format adds to it, and GroupFooter1_Format prints
    ''' and clears it.
    ''' </summary>
    Private _GroupTotal As Integer
    ''' <summary>
    ''' Created and filled only by the Transactions setter. ReportStart, FetchData and Detail_Format
    ''' all read it.
    ''' </summary>
    Private _PrimaryEntities As FinancialEntityList
    Private _GroupByPrimaryEntity As Object

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' Shows whatever FetchData last wrote: an entity name, or "Resident" for the final group.
        lblPrimaryEntity.Text = Me.Fields("PrimaryEntity").Value
    End Sub

    ''' <summary>
    ''' The field must exist before FetchData writes the group name into it. GroupHeader1 breaks on
    ''' its value.
    ''' </summary>
    Private Sub rptTransactions_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("PrimaryEntity")
    End Sub

    ''' <summary>
    ''' The group total is cleared after it prints so the next group starts from zero.
    ''' </summary>
    Private Sub GroupFooter1_Format(sender As Object, e As System.EventArgs) Handles GroupFooter1.Format
        lblGroupTotal.Text = modGeneral.MoneyFormat(_GroupTotal)
        _GroupTotal = 0
    End Sub
#End Region

End Class
