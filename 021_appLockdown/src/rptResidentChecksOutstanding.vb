' Prints a landscape list of uncleared, unvoided transactions with a positive amount, one detail
' row each, showing the resident's name, dates and home address, with a grand total in the report
' footer. The caller must set the Transactions property before running the report. Its setter
' filters and sorts the list, takes the enumerator that FetchData walks, and loads the resident
' and contact lookups that Detail_Format reads. For each row, FetchData advances the enumerator
' and stores the current transaction, then Detail_Format fills the labels and adds the amount to a
' running total kept in hundredths. ReportStart resets the page counter and the total, so the same
' instance can be run again.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptResidentChecksOutstanding
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Assigning this public field directly skips the setter, which leaves the enumerator and the
    ''' resident and contact lookups unbuilt.
    ''' </summary>
    Public _Transactions As New TransactionList

    ''' <summary>
    ''' The row being printed. FetchData sets it before each detail pass and clears it at end of
    ''' data, and Detail_Format reads it.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Walks the filtered, sorted list, moving one row per FetchData call.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' The resident and contact lookups are rebuilt from empty on every Transactions assignment and
    ''' searched by Detail_Format for each row.
    ''' </summary>
    Private _Residents As FinancialEntityList
    Private _Contacts As ContactList

    ''' <summary>
    ''' This is the running sum of WriteAmount in hundredths. It is divided by 100 only for display.
    ''' </summary>
    Private _TotalAmount As Long
    Public Property StartDate As Date
    Public Property EndDate As Date

    ''' <summary>
    ''' Counts the page footers formatted in the current run, so it equals the page being printed.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' The getter returns the same list object the caller passed in, and the report filter stays
    ''' active on it until FetchData reaches the end.
    ''' </summary>
    Public Property Transactions As TransactionList
        Set(value As TransactionList)
            Dim tResident As Transaction
            Dim i As Integer
            Dim list As ArrayList
            Dim sIDs As System.Text.StringBuilder

            _Transactions = value

            ' Only checks that are neither voided nor cleared, with TransactionType 2000 and a
            ' positive WriteAmount, are printed. The sort keys here set the print order.
            _Transactions.ActivateFilter("(IsVoided = 0 And IsCleared = 0) AND TransactionType = 2000 AND WriteAmount > 0", "CheckNumber ASC, DatePosted ASC, ReissueNumber ASC", DataViewRowState.CurrentRows)
            ' The enumerator is taken after the filter is applied. FetchData depends on it, so the
            ' report must not run until this property has been set.
            _TransactionEnumerator = _Transactions.GetEnumerator

            list = New ArrayList
            sIDs = New System.Text.StringBuilder
            _Residents = New FinancialEntityList
            _Contacts = New ContactList

            ' This collects each distinct PrimaryEntityID once and builds a list such as "(12, 40,
            ' 77)". Residents and contacts are then loaded in batches of 500 IDs. For example,
            ' 1,203 distinct IDs give lookups of 500, 500 and 203.
            For Each tResident In value
                ' ArrayList.Contains scans the whole list, so collecting the IDs takes time that
                ' grows with the square of the number of distinct residents.
                If list.Contains(tResident.PrimaryEntityID) = False Then
                    list.Add(tResident.PrimaryEntityID)
                    If sIDs.Length = 0 Then
                        sIDs.Append("(")
                    Else
                        sIDs.Append(", ")
                    End If
                    sIDs.Append(tResident.PrimaryEntityID)
                    ' i counts the IDs in the current batch only, not all distinct IDs.
                    i = i + 1
                    ' At 500 IDs the list is closed and both lookups are loaded with it. The
                    ' builder and the counter then start over, so the next ID opens a new list
                    ' with "(".
                    If i = 500 Then
                        sIDs.Append(")")
                        _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, sIDs.ToString)
                        _Contacts.DBFind(False, ContactList.DBFindEnum.EntityIDList, sIDs.ToString)
                        sIDs = New System.Text.StringBuilder
                        i = 0
                    End If
                End If
            Next

            ' This loads the last partial batch. When the count is an exact multiple of 500, or
            ' the list is empty, no extra lookup is made.
            If i <> 0 Then
                sIDs.Append(")")
                _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, sIDs.ToString)
                _Contacts.DBFind(False, ContactList.DBFindEnum.EntityIDList, sIDs.ToString)
            End If
        End Set
        Get
            Return _Transactions
        End Get
    End Property


    ''' <summary>
    ''' ReportHeader_Format copies the stored title into lblTitle, so the title must be set before
    ''' the report runs.
    ''' </summary>
    Public Property Title As String
        Set(value As String)
            _sTitle = value
            ' The document name follows the title.
            Me.Document.Name = value
        End Set
        Get
            Return _sTitle
        End Get
    End Property

    ''' <summary>
    ''' An empty subtitle, which is the default, hides the subtitle line in the report header.
    ''' </summary>
    Public Property SubTitle As String
        Set(value As String)
            _sSubTitle = value
        End Set
        Get
            Return _sSubTitle
        End Get
    End Property


#Region " ActiveReports Designer generated code "


    ''' <summary>
    ''' Only builds the designed layout; no data is loaded here.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()
        'Add any initialization after the InitializeReport() call.

    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLastName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFirstName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMiddleName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayTo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAddress As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblState As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblZIP As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBookingDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBirthday As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResidentChecksOutstanding))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLastName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFirstName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMiddleName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayTo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCity = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblState = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblZIP = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBookingDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBirthday = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBookingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBirthday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNumber, Me.lblAmount, Me.lblDate, Me.lblID, Me.lblLastName, Me.lblFirstName, Me.lblMiddleName, Me.lblPayTo, Me.lblAddress, Me.lblCity, Me.lblState, Me.lblZIP, Me.lblBookingDate, Me.lblBirthday})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14})
        Me.ReportHeader.Height = 1.072222!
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
        Me.PageHeader.Height = 0.25!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5625!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.75!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.75!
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
        Me.Shape2.Left = 1.375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 1.3125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.125!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right; white-space: nowrap"
        Me.Label1.Text = "ID"
        Me.Label1.Top = 0.875!
        Me.Label1.Width = 0.8125!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.9375!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right; white-space: nowrap"
        Me.Label2.Text = "Check#"
        Me.Label2.Top = 0.875!
        Me.Label2.Width = 0.8125!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.75!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: right; white-space: nowrap"
        Me.Label3.Text = "Amount"
        Me.Label3.Top = 0.875!
        Me.Label3.Width = 0.875!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.635417!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: center; white-space: nowrap"
        Me.Label4.Text = "Check Date"
        Me.Label4.Top = 0.875!
        Me.Label4.Width = 0.8020833!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.4375!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: left; white-space: nowrap"
        Me.Label5.Text = "DOB"
        Me.Label5.Top = 0.875!
        Me.Label5.Width = 1.0625!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.5625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left; white-space: nowrap"
        Me.Label6.Text = "Last Name"
        Me.Label6.Top = 0.875!
        Me.Label6.Width = 0.9375!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 5.5!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: left; white-space: nowrap"
        Me.Label7.Text = "First Name"
        Me.Label7.Top = 0.875!
        Me.Label7.Width = 0.75!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 6.25!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: left; white-space: nowrap"
        Me.Label8.Text = "Middle Name"
        Me.Label8.Top = 0.875!
        Me.Label8.Width = 0.9375!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 7.1875!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: left; white-space: nowrap"
        Me.Label9.Text = "PayTo"
        Me.Label9.Top = 0.875!
        Me.Label9.Width = 1.4375!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 8.625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: left; white-space: nowrap"
        Me.Label10.Text = "Address"
        Me.Label10.Top = 0.875!
        Me.Label10.Width = 1.6875!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 10.3125!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: left; white-space: nowrap"
        Me.Label11.Text = "City"
        Me.Label11.Top = 0.875!
        Me.Label11.Width = 1.125!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 11.4375!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: left; white-space: nowrap"
        Me.Label12.Text = "State"
        Me.Label12.Top = 0.875!
        Me.Label12.Width = 1.125!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 12.5625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: left; white-space: nowrap"
        Me.Label13.Text = "ZIP"
        Me.Label13.Top = 0.875!
        Me.Label13.Width = 1.125!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 13.6875!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: center; white-space: nowrap"
        Me.Label14.Text = "Date Booked"
        Me.Label14.Top = 0.875!
        Me.Label14.Width = 1.0!
        '
        'lblNumber
        '
        Me.lblNumber.Height = 0.2!
        Me.lblNumber.HyperLink = Nothing
        Me.lblNumber.Left = 0.9375!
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
        Me.lblAmount.Left = 1.75!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.875!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 2.635417!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.8020833!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.125!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 0.8125!
        '
        'lblLastName
        '
        Me.lblLastName.Height = 0.2!
        Me.lblLastName.HyperLink = Nothing
        Me.lblLastName.Left = 4.5625!
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Style = "text-align: left; white-space: nowrap"
        Me.lblLastName.Text = "LName"
        Me.lblLastName.Top = 0.0!
        Me.lblLastName.Width = 0.9375!
        '
        'lblFirstName
        '
        Me.lblFirstName.Height = 0.2!
        Me.lblFirstName.HyperLink = Nothing
        Me.lblFirstName.Left = 5.5!
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Style = "text-align: left; white-space: nowrap"
        Me.lblFirstName.Text = "FName"
        Me.lblFirstName.Top = 0.0!
        Me.lblFirstName.Width = 0.75!
        '
        'lblMiddleName
        '
        Me.lblMiddleName.Height = 0.2!
        Me.lblMiddleName.HyperLink = Nothing
        Me.lblMiddleName.Left = 6.25!
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Style = "text-align: left; white-space: nowrap"
        Me.lblMiddleName.Text = "MName"
        Me.lblMiddleName.Top = 0.0!
        Me.lblMiddleName.Width = 0.9375!
        '
        'lblPayTo
        '
        Me.lblPayTo.Height = 0.2!
        Me.lblPayTo.HyperLink = Nothing
        Me.lblPayTo.Left = 7.1875!
        Me.lblPayTo.Name = "lblPayTo"
        Me.lblPayTo.Style = "text-align: left; white-space: nowrap"
        Me.lblPayTo.Text = "PayTo1"
        Me.lblPayTo.Top = 0.0!
        Me.lblPayTo.Width = 1.4375!
        '
        'lblAddress
        '
        Me.lblAddress.Height = 0.2!
        Me.lblAddress.HyperLink = Nothing
        Me.lblAddress.Left = 8.625!
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Style = "text-align: left; white-space: nowrap"
        Me.lblAddress.Text = "Address"
        Me.lblAddress.Top = 0.0!
        Me.lblAddress.Width = 1.6875!
        '
        'lblCity
        '
        Me.lblCity.Height = 0.2!
        Me.lblCity.HyperLink = Nothing
        Me.lblCity.Left = 10.3125!
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Style = "text-align: left; white-space: nowrap"
        Me.lblCity.Text = "City"
        Me.lblCity.Top = 0.0!
        Me.lblCity.Width = 1.125!
        '
        'lblState
        '
        Me.lblState.Height = 0.2!
        Me.lblState.HyperLink = Nothing
        Me.lblState.Left = 11.4375!
        Me.lblState.Name = "lblState"
        Me.lblState.Style = "text-align: left; white-space: nowrap"
        Me.lblState.Text = "State"
        Me.lblState.Top = 0.0!
        Me.lblState.Width = 1.125!
        '
        'lblZIP
        '
        Me.lblZIP.Height = 0.2!
        Me.lblZIP.HyperLink = Nothing
        Me.lblZIP.Left = 12.5625!
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Style = "text-align: left; white-space: nowrap"
        Me.lblZIP.Text = "ZIP"
        Me.lblZIP.Top = 0.0!
        Me.lblZIP.Width = 1.125!
        '
        'lblBookingDate
        '
        Me.lblBookingDate.Height = 0.2!
        Me.lblBookingDate.HyperLink = Nothing
        Me.lblBookingDate.Left = 13.6875!
        Me.lblBookingDate.Name = "lblBookingDate"
        Me.lblBookingDate.Style = "text-align: center; white-space: nowrap"
        Me.lblBookingDate.Text = "DateBooked"
        Me.lblBookingDate.Top = 0.0!
        Me.lblBookingDate.Width = 1.0!
        '
        'lblBirthday
        '
        Me.lblBirthday.Height = 0.2!
        Me.lblBirthday.HyperLink = Nothing
        Me.lblBirthday.Left = 3.4375!
        Me.lblBirthday.Name = "lblBirthday"
        Me.lblBirthday.Style = "text-align: left; white-space: nowrap"
        Me.lblBirthday.Text = "Birthday"
        Me.lblBirthday.Top = 0.0!
        Me.lblBirthday.Width = 1.0625!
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
        Me.lblTotalAmount.Left = 1.75!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.03125!
        Me.lblTotalAmount.Width = 0.875!
        '
        'rptResidentChecksOutstanding
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 15.51042!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBookingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBirthday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    'This method is by ActiveReports to provide access to a Label to display the page number.
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        ' The counter rises once for each page footer, so the first footer prints page 1.
        _iPageNumber += 1


        ' This is called for every page, so the site name label is set again for each footer.
        ReportFooterSettings(lblSiteName)


        ' txtPageCount follows this label and fills in the total page count, giving text such as
        ' "Page 2 of 5".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The designer's placeholder date is replaced with today's date at the time each footer is
        ' formatted.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' The page counter is reset so that a rerun numbers its pages from 1 again.
        _iPageNumber = 0
        ' The total is cleared here rather than in the setter, so running the report twice does
        ' not double the footer total.
        _TotalAmount = 0

        ' The section styling helpers run once per run, before any section is formatted.
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

    End Sub

    ''' <summary>
    ''' Nothing is done here, and the layout starts this section hidden.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        ' With no title set, the label shows an empty string in place of the designer's
        ' placeholder text.
        lblTitle.Text = _sTitle
        ' The subtitle line is shown only when a subtitle has been given.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs once per detail row, after FetchData has stored the row in _Transaction. It looks up
    ''' the row's resident and contact, fills every column, and adds the amount to _TotalAmount.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim lAmount As Long
        Dim fe As FinancialEntity
        Dim tContact As Contact

        ' FetchData sets the transaction to Nothing at end of data, so no row is formatted then.
        If _Transaction Is Nothing Then
            Exit Sub
        End If

        ' Every printed transaction's PrimaryEntityID must be among the residents loaded by the
        ' Transactions setter.
        fe = _Residents.Find(_Transaction.PrimaryEntityID)
        ' The contact is found through the resident's EntityID, so this lookup depends on the
        ' resident lookup succeeding first.
        tContact = _Contacts.Find(ContactList.FindEnum.ByEntityID, fe.EntityID)

        lblDate.Text = _Transaction.DatePosted.ToShortDateString

        lblNumber.Visible = True

        lblNumber.Text = _Transaction.DisplayCheckNumber

        ' Years of 1900 or earlier are treated as no date and printed blank.
        If fe.Birthday.Year > 1900 Then
            ' The M/d/yyyy format drops leading zeros, so month 3 and day 5 print as 3/5, followed
            ' by the four-digit year.
            lblBirthday.Text = fe.Birthday.ToString("M/d/yyyy")
        Else
            lblBirthday.Text = ""
        End If

        ' An ID is shown only for a resident whose subgroup is Head.
        If fe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident And fe.ResidentSubGroup = FinancialEntity.ResidentSubGroups.None Then
            lblID.Text = fe.ResidentIDString
        Else
            lblID.Text = ""
        End If
        lblFirstName.Text = fe.FirstName
        lblLastName.Text = fe.LastName
        lblMiddleName.Text = fe.MiddleName

        ' Book-in dates use the same 1900 cutoff and the same format as the birthday column.
        If fe.BookInDate.Year > 1900 Then
            lblBookingDate.Text = fe.BookInDate.ToString("M/d/yyyy")
        Else
            lblBookingDate.Text = ""
        End If

        ' The payee comes from the transaction, so it can differ from the resident's own name.
        lblPayTo.Text = _Transaction.PayableTo

        ' A resident with no contact record gets blank address columns, so values from the
        ' previous row are not carried over.
        If tContact IsNot Nothing Then
            lblAddress.Text = tContact.HomeStreet
            lblCity.Text = tContact.HomeCity
            lblState.Text = tContact.HomeState
            lblZIP.Text = tContact.HomeZIP
        Else
            lblAddress.Text = ""
            lblCity.Text = ""
            lblState.Text = ""
            lblZIP.Text = ""
        End If

        ' WriteAmount is in hundredths, and the filter admits only positive values, so the running
        ' total only grows.
        lAmount = _Transaction.WriteAmount
        _TotalAmount += lAmount


        ' The third argument of FormatNumber adds a leading zero. For example, 12345 prints as
        ' 123.45 and 50 prints as 0.50.
        lblAmount.Text = FormatNumber(lAmount / 100, 2, TriState.True)


    End Sub

    ''' <summary>
    ''' ActiveReports raises this before each detail row. It advances the enumerator taken in the
    ''' Transactions setter and passes the row to Detail_Format through _Transaction.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        ' Setting EOF to False asks the report for another detail row.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
            ' The filter is removed once all rows are fetched, so the caller gets the list back
            ' unfiltered.
            _Transactions.DeactivateFilter()
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The total is converted from hundredths only here. For example, rows of 12345 and 50 give
        ' 12395, which prints as 123.95, and a run with no rows prints 0.00.
        lblTotalAmount.Text = FormatNumber(_TotalAmount / 100, 2, TriState.True)
    End Sub
End Class
