' Builds a landscape collections report in which each fund is a group showing its resident
' transactions, with a subtotal per fund and a grand total at the end. ReportStart first works out
' a fund for each transaction and stores it in ThirdEntityID. It does this by following
' OrigTransactionID and ParentTransactionID lookups in the database. It then loads the fund list,
' leaving out the report's own entity. FetchData makes one pass over the transactions for each
' fund and returns only those whose ThirdEntityID equals the current fund, and it sets the
' FundFinalized field so that the group header breaks on each fund. Detail_Format fills each row
' and adds to the running totals, GroupFooter_Format prints the subtotals and resets them, and
' ReportFooter_Format prints the grand totals. Callers must set Entity and Transactions before the
' report runs.
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Data.DataView
Imports System.Math
Imports libLockdown
Imports clDatabase

Public Class rptCollectionsByFund
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " Member Variables "
    ''' <summary>
    ''' The list that FetchData walks once per fund; the Transactions setter replaces it.
    ''' </summary>
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' The current row, set by FetchData and read by Detail_Format. Nothing means FetchData found
    ''' no matching transaction.
    ''' </summary>
    Private _Transaction As Transaction

    ''' <summary>
    ''' FetchData restarts this enumerator each time it moves to the next fund.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator

    ''' <summary>
    ''' Filled and filtered in ReportStart. _Fund is the fund whose group is being printed, and
    ''' FetchData sets it to Nothing once the funds run out.
    ''' </summary>
    Private _Funds As New FinancialEntityList
    Private _Fund As FinancialEntity
    Private _FundEnumerator As FinancialEntityList.EntityEnumerator

    ''' <summary>
    ''' Detail_Format reloads this list for every row to look up the account on the other side of
    ''' the transaction.
    ''' </summary>
    Private _tempResidents As New FinancialEntityList
    Private _Entity As FinancialEntity

    ''' <summary>
    ''' All four counters are filled only by Detail_Format. The two amounts are kept in hundredths,
    ''' and the Sub values are reset by GroupFooter_Format after each group prints.
    ''' </summary>
    Private _TotalCollected As Long
    Private _SubTotalCollected As Long
    Private _TotalItems As Long
    Private _SubTotalItems As Long
    ''' <summary>
    ''' Cleared by GroupHeader_Format when no fund is current, after which group footers are hidden.
    ''' </summary>
    Private _ShowGroup As Boolean = True

    Private _Shade As Boolean = False

    ''' <summary>
    ''' Loaded by the Transactions setter. Detail_Format looks up each row's UserID here to fill the
    ''' User column.
    ''' </summary>
    Private _Users As New UserList

    ''' <summary>
    ''' PageFooter_Format increments this counter and ReportStart resets it. PageHeader_Format reads
    ''' it to tell the first page from later ones.
    ''' </summary>
    Private _iPageNumber As Long = 0


    ' the Page Number to print on footer
    Private _sTitle As String = ""
    ''' <summary>
    ''' An empty subtitle keeps lblSubTitle hidden in the report header.
    ''' </summary>
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Decides which chain of original transactions ReportStart follows to find each fund. It also
    ''' changes the Type and Collect columns in Detail_Format.
    ''' </summary>
    Private _isResidentDebtBilling As Boolean = False

#End Region

#Region " Properties "

    ''' <summary>
    ''' The report's own entity. It is left out of the fund list, passed to the display methods for
    ''' amount and type, and used to pick which side of a transaction is the account.
    ''' </summary>
    Public Property Entity() As FinancialEntity
        Get
            Return _Entity
        End Get

        Set(ByVal value As FinancialEntity)
            _Entity = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning the list creates the enumerator that FetchData depends on. It also loads the users
    ''' shown in the User column, so this property must be set before the report runs.
    ''' </summary>
    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get

        Set(ByVal value As TransactionList)
            _Transactions = value

            _TransactionEnumerator = _Transactions.GetEnumerator()
            _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get

        Set(ByVal Value As String)
            _sTitle = Value

            ' The title is also used as the document name.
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

    ''' <summary>
    ''' The property is exposed as a String but stored as a Boolean. An assigned value must convert
    ''' to Boolean, such as "True" or "False".
    ''' </summary>
    Public Property ResidentDebtBilling() As String
        Get
            ' The stored Boolean is converted back to a String, so the getter returns "True" or
            ' "False".
            Return _isResidentDebtBilling
        End Get

        Set(ByVal value As String)
            _isResidentDebtBilling = value
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Only builds the layout. The data comes from the properties, which must be set before the
    ''' report runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#End Region

#Region "ActiveReports Designer generated code"

    ''' <summary>
    ''' InitializeComponent adds these sections in the order report header, page header, group
    ''' header, detail, group footer, page footer, report footer.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Filled with the current fund's name in GroupHeader_Format.
    ''' </summary>
    Private lblFund As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtAccountName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBillClrAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Shows the resident ID string. It is blank when the account is not a resident, but such rows
    ''' are hidden anyway.
    ''' </summary>
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A PageCount summary, so it prints the total number of pages after the "Page n of " text in
    ''' lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCollect As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblItems As GrapeCity.ActiveReports.SectionReportModel.Label


    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCollectionsByFund))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtAccountName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillClrAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblTotalCollect = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblFund = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        ' 
        ' Detail
        ' 
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtAccountName, Me.lblReceipt, Me.lblUser, Me.lblDate, Me.lblBillClrAmount, Me.lblID, Me.lblType})
        Me.Detail.Height = 0.2076389R
        Me.Detail.Name = "Detail"
        ' 
        ' txtAccountName
        ' 
        Me.txtAccountName.Height = 0.2R
        Me.txtAccountName.Left = 5.1875R
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.Text = "Account Name"
        Me.txtAccountName.Top = 0R
        Me.txtAccountName.Width = 2.8125R
        ' 
        ' lblReceipt
        ' 
        Me.lblReceipt.Height = 0.2R
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625R
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: right; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0R
        Me.lblReceipt.Width = 0.813R
        ' 
        ' lblUser
        ' 
        Me.lblUser.Height = 0.2R
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 2.4375R
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = "text-align: left; white-space: nowrap"
        Me.lblUser.Text = "User"
        Me.lblUser.Top = 0R
        Me.lblUser.Width = 1.8125R
        ' 
        ' lblDate
        ' 
        Me.lblDate.Height = 0.2R
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.875R
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0R
        Me.lblDate.Width = 0.8125R
        ' 
        ' lblBillClrAmount
        ' 
        Me.lblBillClrAmount.Height = 0.2R
        Me.lblBillClrAmount.HyperLink = Nothing
        Me.lblBillClrAmount.Left = 8R
        Me.lblBillClrAmount.Name = "lblBillClrAmount"
        Me.lblBillClrAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblBillClrAmount.Text = "Amount"
        Me.lblBillClrAmount.Top = 0R
        Me.lblBillClrAmount.Width = 0.8125R
        ' 
        ' lblID
        ' 
        Me.lblID.Height = 0.2R
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 4.270833R
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; white-space: nowrap"
        Me.lblID.Text = "9898989898"
        Me.lblID.Top = 0R
        Me.lblID.Width = 0.875R
        ' 
        ' lblType
        ' 
        Me.lblType.Height = 0.2R
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.697917R
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: justify; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0R
        Me.lblType.Width = 0.75R
        ' 
        ' ReportHeader
        ' 
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.9881945R
        Me.ReportHeader.Name = "ReportHeader"
        ' 
        ' lblSubTitle
        ' 
        Me.lblSubTitle.Height = 0.4375R
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.692708R
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625R
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.557292R
        ' 
        ' lblTitle
        ' 
        Me.lblTitle.Height = 0.5R
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.723958R
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625R
        Me.lblTitle.Width = 5.5R
        ' 
        ' Shape2
        ' 
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075R
        Me.Shape2.Left = 1.348958R
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125R
        Me.Shape2.Width = 0.0625R
        ' 
        ' Shape3
        ' 
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075R
        Me.Shape3.Left = 1.348958R
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25R
        Me.Shape3.Width = 0.0625R
        ' 
        ' Shape4
        ' 
        Me.Shape4.Height = 0.075R
        Me.Shape4.Left = 1.473958R
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25R
        Me.Shape4.Width = 0.0625R
        ' 
        ' Shape5
        ' 
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075R
        Me.Shape5.Left = 1.348958R
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375R
        Me.Shape5.Width = 0.0625R
        ' 
        ' Shape8
        ' 
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075R
        Me.Shape8.Left = 7.473958R
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375R
        Me.Shape8.Width = 0.075R
        ' 
        ' Shape11
        ' 
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075R
        Me.Shape11.Left = 7.473958R
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25R
        Me.Shape11.Width = 0.0625R
        ' 
        ' Shape12
        ' 
        Me.Shape12.Height = 0.075R
        Me.Shape12.Left = 7.348958R
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25R
        Me.Shape12.Width = 0.0625R
        ' 
        ' Shape13
        ' 
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075R
        Me.Shape13.Left = 7.473958R
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125R
        Me.Shape13.Width = 0.0625R
        ' 
        ' Shape1
        ' 
        Me.Shape1.Height = 0.5R
        Me.Shape1.Left = 1.286458R
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625R
        Me.Shape1.Width = 6.3125R
        ' 
        ' ReportFooter
        ' 
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalCollect, Me.lblItems})
        Me.ReportFooter.Height = 0.3222222R
        Me.ReportFooter.Name = "ReportFooter"
        ' 
        ' lblTotalCollect
        ' 
        Me.lblTotalCollect.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCollect.Height = 0.2R
        Me.lblTotalCollect.HyperLink = Nothing
        Me.lblTotalCollect.Left = 7.3125R
        Me.lblTotalCollect.Name = "lblTotalCollect"
        Me.lblTotalCollect.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollect.Text = "Total"
        Me.lblTotalCollect.Top = 0.0625R
        Me.lblTotalCollect.Width = 1.5R
        ' 
        ' lblItems
        ' 
        Me.lblItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblItems.Height = 0.2R
        Me.lblItems.HyperLink = Nothing
        Me.lblItems.Left = 0.0625R
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Style = "text-align: left; white-space: nowrap"
        Me.lblItems.Text = "Total Items"
        Me.lblItems.Top = 0.0625R
        Me.lblItems.Width = 7.25R
        ' 
        ' PageHeader
        ' 
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label11, Me.lblTitlePerPage, Me.Label6, Me.Label8, Me.Label13, Me.Label15, Me.Line3, Me.Line2, Me.Label17, Me.Label18, Me.Label19})
        Me.PageHeader.Height = 0.7604167R
        Me.PageHeader.Name = "PageHeader"
        ' 
        ' Shape14
        ' 
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.375R
        Me.Shape14.Left = 0R
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999R, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375R
        Me.Shape14.Width = 8.885R
        ' 
        ' Label11
        ' 
        Me.Label11.Height = 0.2R
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.4375R
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-weight: bold; text-align: left"
        Me.Label11.Text = "User"
        Me.Label11.Top = 0.375R
        Me.Label11.Width = 1.8125R
        ' 
        ' lblTitlePerPage
        ' 
        Me.lblTitlePerPage.Height = 0.25R
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.687R
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0R
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5R
        ' 
        ' Label6
        ' 
        Me.Label6.Height = 0.2R
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625R
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: right"
        Me.Label6.Text = "Main"
        Me.Label6.Top = 0.375R
        Me.Label6.Width = 0.8125001R
        ' 
        ' Label8
        ' 
        Me.Label8.Height = 0.2R
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 5.1875R
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-weight: bold"
        Me.Label8.Text = "Account"
        Me.Label8.Top = 0.375R
        Me.Label8.Width = 1.4375R
        ' 
        ' Label13
        ' 
        Me.Label13.Height = 0.2R
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.875R
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.375R
        Me.Label13.Width = 0.8125R
        ' 
        ' Label15
        ' 
        Me.Label15.Height = 0.375R
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 8.3125R
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-weight: bold; text-align: center"
        Me.Label15.Text = "Collect"
        Me.Label15.Top = 0.375R
        Me.Label15.Width = 0.5R
        ' 
        ' Line3
        ' 
        Me.Line3.Height = 0R
        Me.Line3.Left = 0R
        Me.Line3.LineWeight = 1R
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375R
        Me.Line3.Width = 8.885R
        Me.Line3.X1 = 0R
        Me.Line3.X2 = 8.885R
        Me.Line3.Y1 = 0.375R
        Me.Line3.Y2 = 0.375R
        ' 
        ' Line2
        ' 
        Me.Line2.Height = 0R
        Me.Line2.Left = 0R
        Me.Line2.LineWeight = 1R
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.75R
        Me.Line2.Width = 8.885R
        Me.Line2.X1 = 0R
        Me.Line2.X2 = 8.885R
        Me.Line2.Y1 = 0.75R
        Me.Line2.Y2 = 0.75R
        ' 
        ' Label17
        ' 
        Me.Label17.Height = 0.2R
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 4.375R
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-weight: bold; text-align: right"
        Me.Label17.Text = "ID"
        Me.Label17.Top = 0.375R
        Me.Label17.Width = 0.75R
        ' 
        ' Label18
        ' 
        Me.Label18.Height = 0.2R
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0.0625R
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-weight: bold; text-align: right"
        Me.Label18.Text = "Receipt"
        Me.Label18.Top = 0.5625R
        Me.Label18.Width = 0.8125001R
        ' 
        ' Label19
        ' 
        Me.Label19.Height = 0.2R
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 1.6875R
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-weight: bold; text-align: justify"
        Me.Label19.Text = "Type"
        Me.Label19.Top = 0.375R
        Me.Label19.Width = 0.75R
        ' 
        ' PageFooter
        ' 
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333R
        Me.PageFooter.Name = "PageFooter"
        ' 
        ' lblSiteName
        ' 
        Me.lblSiteName.Height = 0.2R
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.25R
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625R
        Me.lblSiteName.Width = 6.5625R
        ' 
        ' Line1
        ' 
        Me.Line1.Height = 0R
        Me.Line1.Left = 0.0625R
        Me.Line1.LineWeight = 1R
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625R
        Me.Line1.Width = 8.75R
        Me.Line1.X1 = 0.0625R
        Me.Line1.X2 = 8.8125R
        Me.Line1.Y1 = 0.0625R
        Me.Line1.Y2 = 0.0625R
        ' 
        ' lblPage
        ' 
        Me.lblPage.Height = 0.2R
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8125R
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625R
        Me.lblPage.Width = 0.6875R
        ' 
        ' txtPageCount
        ' 
        Me.txtPageCount.Height = 0.2R
        Me.txtPageCount.Left = 8.5R
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.0625R
        Me.txtPageCount.Width = 0.3125R
        ' 
        ' lblPrintDate
        ' 
        Me.lblPrintDate.Height = 0.2R
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625R
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625R
        Me.lblPrintDate.Width = 1.125R
        ' 
        ' GroupHeader
        ' 
        Me.GroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblFund, Me.Line4})
        Me.GroupHeader.DataField = "FundFinalized"
        Me.GroupHeader.Height = 0.1979167R
        Me.GroupHeader.Name = "GroupHeader"
        ' 
        ' lblFund
        ' 
        Me.lblFund.Height = 0.2R
        Me.lblFund.HyperLink = Nothing
        Me.lblFund.Left = 3.09375R
        Me.lblFund.Name = "lblFund"
        Me.lblFund.Style = "font-size: 12pt; text-align: center; white-space: nowrap; ddo-char-set: 1"
        Me.lblFund.Text = "Original Fund"
        Me.lblFund.Top = 0R
        Me.lblFund.Width = 2.8125R
        ' 
        ' Line4
        ' 
        Me.Line4.Height = 0R
        Me.Line4.Left = 0.0625R
        Me.Line4.LineWeight = 1R
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.1875R
        Me.Line4.Width = 8.75R
        Me.Line4.X1 = 0.0625R
        Me.Line4.X2 = 8.8125R
        Me.Line4.Y1 = 0.1875R
        Me.Line4.Y2 = 0.1875R
        ' 
        ' GroupFooter
        ' 
        Me.GroupFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label20, Me.lblSubTotal, Me.Line5, Me.Line6, Me.Label21, Me.lblSubItems})
        Me.GroupFooter.Height = 0.3847222R
        Me.GroupFooter.Name = "GroupFooter"
        ' 
        ' Label20
        ' 
        Me.Label20.Height = 0.2R
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 8.1875R
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: right"
        Me.Label20.Text = "Sub Total"
        Me.Label20.Top = 0R
        Me.Label20.Width = 0.625R
        ' 
        ' lblSubTotal
        ' 
        Me.lblSubTotal.Height = 0.2R
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 8R
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblSubTotal.Text = "Amount"
        Me.lblSubTotal.Top = 0.1875R
        Me.lblSubTotal.Width = 0.8125R
        ' 
        ' Line5
        ' 
        Me.Line5.Height = 0R
        Me.Line5.Left = 0.0625R
        Me.Line5.LineWeight = 1R
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0R
        Me.Line5.Width = 8.75R
        Me.Line5.X1 = 0.0625R
        Me.Line5.X2 = 8.8125R
        Me.Line5.Y1 = 0R
        Me.Line5.Y2 = 0R
        ' 
        ' Line6
        ' 
        Me.Line6.Height = 0R
        Me.Line6.Left = 0.0625R
        Me.Line6.LineWeight = 1R
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.375R
        Me.Line6.Width = 8.75R
        Me.Line6.X1 = 0.0625R
        Me.Line6.X2 = 8.8125R
        Me.Line6.Y1 = 0.375R
        Me.Line6.Y2 = 0.375R
        ' 
        ' Label21
        ' 
        Me.Label21.Height = 0.2R
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.0625R
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: left"
        Me.Label21.Text = "Count"
        Me.Label21.Top = 0R
        Me.Label21.Width = 0.625R
        ' 
        ' lblSubItems
        ' 
        Me.lblSubItems.Height = 0.2R
        Me.lblSubItems.HyperLink = Nothing
        Me.lblSubItems.Left = 0.0625R
        Me.lblSubItems.Name = "lblSubItems"
        Me.lblSubItems.Style = "text-align: left; white-space: nowrap"
        Me.lblSubItems.Text = "Items"
        Me.lblSubItems.Top = 0.1875R
        Me.lblSubItems.Width = 1R
        ' 
        ' rptCollectionsByFund
        ' 
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11R
        Me.PageSettings.PaperWidth = 8.5R
        Me.PrintWidth = 8.885417R
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" & "e: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" & "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" & "e: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

#End Region

#Region " Private events "

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The footer is formatted once per page, so this counter gives the current page.
        ' txtPageCount supplies the total after "of".
        _iPageNumber += 1
        ' append the running total page count to the text, ex:  Page 1 of 5
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date when the footer is formatted, in the current culture's short date
        ' format.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs once before any data is fetched. For each transaction it finds an original transaction
    ''' and copies a SecEntityID into ThirdEntityID. Tracing the non-RDB case for a BillPaymentVoid
    ''' V: OrigTransactionID of V gives A, then OrigTransactionID of A gives B, then
    ''' ParentTransactionID of B gives C, and ThirdEntityID = C.SecEntityID. For any other
    ''' transaction T, the first hop is skipped and the chain starts from T.OrigTransactionID.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Dim tempTransListByOrig As New TransactionList()
        Dim OriginalTA As Transaction
        Dim OrigTrans As Transaction
        Dim curTransaction As Transaction
        Dim curConvience As Transaction
        ' Resetting here makes a rerun of the report number its pages from 1 again.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)


        ' This loop sets ThirdEntityID on the transactions in the list, and that value is what
        ' FetchData and Detail_Format match against the fund. A transaction whose original cannot
        ' be found keeps its existing ThirdEntityID.
        For Each curTransaction In _Transactions
            curConvience = curTransaction

            ' find the Monthly or Late Fee transactions
            If (curTransaction.Type = Transaction.TransactionType.BillPaymentVoid) Then
                tempTransListByOrig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, curTransaction.OrigTransactionID)

                ' If the voided original is not found, OriginalTA stays Nothing, and the next
                ' lookup uses the current transaction's own IDs instead.
                If (tempTransListByOrig.Count > 0) Then
                    OriginalTA = tempTransListByOrig.Item(0)
                Else
                    OriginalTA = Nothing
                End If
            Else
                OriginalTA = Nothing
            End If

            ' if this is RDB, find the original by better way
            If (_isResidentDebtBilling) Then
                If OriginalTA Is Nothing Then
                    tempTransListByOrig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, curTransaction.ParentTransactionID)
                Else
                    tempTransListByOrig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OriginalTA.ParentTransactionID)
                End If
            Else
                If OriginalTA Is Nothing Then
                    tempTransListByOrig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, curTransaction.OrigTransactionID)
                Else
                    tempTransListByOrig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OriginalTA.OrigTransactionID)
                End If
            End If

            If (tempTransListByOrig.Count > 0) Then
                OrigTrans = tempTransListByOrig.Item(0)
            Else
                OrigTrans = Nothing
            End If

            If OrigTrans Is Nothing Then
                Continue For
            End If

            ' if this is not RDB use the LF's parent's TE's
            If (Not _isResidentDebtBilling) Then
                tempTransListByOrig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTrans.ParentTransactionID)

                If (tempTransListByOrig.Count > 0) Then
                    OriginalTA = tempTransListByOrig.Item(0)
                Else
                    OriginalTA = Nothing
                End If

                If Not (OriginalTA Is Nothing) Then
                    curTransaction.ThirdEntityID = OriginalTA.SecEntityID
                End If
            ElseIf (_isResidentDebtBilling) Then
                curTransaction.ThirdEntityID = OrigTrans.SecEntityID
            End If
        Next

        ' Loads every financial entity as the candidate funds.
        _Funds.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)

        ' The report's own entity is excluded from the funds, and the funds are ordered by name.
        ' _Entity must be set before the report runs, or this line fails.
        _Funds.ActivateFilter("EntityId <> " & _Entity.EntityID, "Name ASC", DataViewRowState.CurrentRows)

        ' This positions on the first fund before FetchData runs, so FetchData moves to the next
        ' fund only after a full pass over the transactions.
        _FundEnumerator = _Funds.GetEnumerator
        _FundEnumerator.MoveNext()
        _Fund = _FundEnumerator.Current
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

        ' The shading state passed to GetReportRowColor starts from False on every page.
        _Shade = False
        lblTitlePerPage.Text = _sTitle

        'Handles initial page start nonsense.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True

        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        ' The per-page title is shown only after the first page, where the report header already
        ' shows the title.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' The title is always copied; the subtitle label is shown only when the subtitle is non-empty.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' _Fund is Nothing only after FetchData has run out of funds. In that case the header and the
    ''' matching footer are suppressed.
    ''' </summary>
    Private Sub GroupHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader.Format

        If (_Fund IsNot Nothing) Then
            lblFund.Text = _Fund.Name
        Else
            ' _ShowGroup is never set back to True, so every later group footer is also hidden.
            GroupHeader.Visible = False
            _ShowGroup = False
        End If
    End Sub

    ''' <summary>
    ''' The subtotals arrive in hundredths from Detail_Format and are passed to MoneyFormat.
    ''' </summary>
    Private Sub GroupFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter.Format

        If _ShowGroup Then
            lblSubTotal.Value = MoneyFormat(_SubTotalCollected)
            lblSubItems.Value = _SubTotalItems & " item(s)"
            ' Subtotals are cleared after printing so that each fund group starts from zero.
            _SubTotalCollected = 0
            _SubTotalItems = 0
        Else
            GroupFooter.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs for each record FetchData returns. It fills the row, shows it only for a resident
    ''' account under the current fund, and adds that row's amount and count to both the group and
    ''' grand totals.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim lngTransID As Long
        Dim sType As String

        ' Rows start hidden, so a fetched transaction that does not match the fund produces no
        ' output.
        Detail.Visible = False

        If (_Transaction IsNot Nothing) Then
            ' A parent transaction ID, when present, is printed as the receipt number instead of
            ' the transaction's own ID.
            If (_Transaction.ParentTransactionID > 0) Then
                lngTransID = _Transaction.ParentTransactionID
            Else
                lngTransID = _Transaction.TransactionID
            End If

            ' Repeats FetchData's fund check, so only a transaction resolved to this fund fills
            ' the row.
            If _Transaction.ThirdEntityID = _Fund.EntityID Then
                ' this line actually populates the data into the Detail section. If it is not called the layout shows, but not data.
                Detail.Visible = True
                lblReceipt.Text = lngTransID

                ' The amount is displayed relative to the report's entity. The same value, times
                ' 100, feeds the totals below.
                lblBillClrAmount.Text = _Transaction.DisplayAdjustAmount(_Entity)

                ' In resident debt billing the type column and its heading are hidden, and the
                ' amount heading reads "Billed".
                If Not _isResidentDebtBilling Then
                    lblType.Text = _Transaction.DisplayTypeString(_Entity, sType)
                Else
                    lblType.Visible = False
                    Label19.Visible = False
                    Label15.Text = "Billed"
                End If

                ' The account shown is whichever side of the transaction is not the report's
                ' entity. The lookup is expected to return at least one row.
                If (_Transaction.PrimaryEntityID = _Entity.EntityID) Then
                    _tempResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)
                Else
                    _tempResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
                End If


                If _tempResidents(0).EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    lblID.Text = _tempResidents(0).ResidentIDString
                Else
                    lblID.Text = ""
                End If

                txtAccountName.Text = _tempResidents(0).Name

                ' Rows whose account is not a resident stay hidden and are left out of every total
                ' and count.
                If _tempResidents(0).EntityGroup <> FinancialEntity.EntityGroupEnum.Resident Then
                    Detail.Visible = False
                Else
                    ' Totals are kept in hundredths as Long. For example, an amount of 12.34 adds
                    ' 1234.
                    _TotalCollected += _Transaction.DisplayAdjustAmount(_Entity) * 100
                    _SubTotalCollected += _Transaction.DisplayAdjustAmount(_Entity) * 100

                    _TotalItems += 1
                    _SubTotalItems += 1
                End If


                ' When the user is not in _Users, the null-conditional yields Nothing and the User
                ' column is left blank.
                lblUser.Text = If(_Users.Find(_Transaction.UserID)?.DisplayName, "")
                ' Shows the posting date in the current culture's short date format.
                lblDate.Text = _Transaction.DatePosted.ToShortDateString
            End If

            ' The row colour comes from GetReportRowColor with the page's shading state, which
            ' PageHeader_Format resets on each page.
            Detail.BackColor = GetReportRowColor(Detail, _Shade)
        End If
    End Sub

    ''' <summary>
    ''' Each fund is one pass over the whole transaction list. When the transactions run out, the
    ''' next fund is taken and the transaction enumerator restarts. Transactions whose ThirdEntityID
    ''' is not the current fund are skipped, so a transaction prints only under the fund it was
    ''' resolved to. EOF is raised only when the funds run out.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' EOF starts False on every call, so the report keeps asking for rows until the loop below
        ' runs out of funds.
        eArgs.EOF = False

        _Transaction = Nothing

        ' Worked case with funds F1 and F2 and transactions T1 (resolved to F2) and T2 (resolved
        ' to F1). Call 1 skips T1 and returns T2 under F1. Call 2 finds the transactions
        ' exhausted, moves to F2, restarts the enumerator and returns T1. Call 3 skips T2, finds
        ' both lists exhausted and sets EOF.
        Do While _Transaction Is Nothing And eArgs.EOF = False
            If _TransactionEnumerator.MoveNext() Then
                _Transaction = _TransactionEnumerator.Current
            ElseIf _FundEnumerator.MoveNext() Then
                _Fund = _FundEnumerator.Current
                _TransactionEnumerator = _Transactions.GetEnumerator()
            Else
                ' Clearing _Fund here is what GroupHeader_Format checks to hide a group with no
                ' fund.
                _Fund = Nothing
                eArgs.EOF = True
            End If

            If (_Transaction IsNot Nothing) Then
                If Not (_Transaction.ThirdEntityID = _Fund.EntityID) Then
                    _Transaction = Nothing
                End If
            End If
        Loop

        If Not eArgs.EOF Then
            ' The group header breaks on this field, so setting it to the fund ID starts a new
            ' group whenever the fund changes.
            Fields("FundFinalized").Value = _Fund.EntityID
        End If
    End Sub

    ''' <summary>
    ''' The grand totals cover every fund, but only the resident rows that Detail_Format counted.
    ''' The amount is still in hundredths when it is passed to MoneyFormat.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        lblTotalCollect.Text = MoneyFormat(_TotalCollected)
        lblItems.Text = _TotalItems & " item(s)"
    End Sub

    Private Sub rptCollectionsByFund_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize

        ' The field must exist before FetchData assigns to it.
        Fields.Add("FundFinalized")

    End Sub

#End Region

End Class
