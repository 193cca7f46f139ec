' Builds a paged collections listing from a TransactionList, using the report's unbound FetchData
' mode. ReportStart filters the transactions and fixes the row count. FetchData then hands over
' one transaction per call, or one whole day with daily subtotals, and Detail_Format turns that
' transaction into a row. Counterpart names and IDs come from _Residents, which is loaded once in
' ReportStart and can be narrowed by group restrictions. Running totals collected during the rows
' are printed by ReportFooter_Format, which also feeds per-fund totals to an srptCollections
' subreport when there is more than one fund. Transactions and the option flags must be set before
' the report runs, since ReportStart reads them once.
Imports libLockdown

Public Class rptCollections
	Inherits GrapeCity.ActiveReports.SectionReport
    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Entity As FinancialEntity
    Private _Entities As FinancialEntityList
    ''' <summary>
    ''' Accumulates each counted row's amount scaled by 100 and is printed through MoneyFormat in
    ''' the report footer. The daily path adds DisplayAdjustAmount times 100 and the per-row path
    ''' adds MoneyFormat of the amount times 100.
    ''' </summary>
    Private _TotalCollected As Long
    ''' <summary>
    ''' Sum for the day currently being gathered by FetchData in daily-subtotal mode. Detail_Format
    ''' prints it and sets it back to zero.
    ''' </summary>
    Private _DailyTotal As Long
    Private _TotalItems As Long
    Private _IsCreditReport As Boolean
    Private _IsResidentOnly As Boolean
    Private _IsNetCollections As Boolean
    Private _ParentDetails As New TransactionDetailList
    Private _Users As New UserList
    ''' <summary>
    ''' Maps a fund entity ID to the sum of that fund's row amounts. For example, rows of 500 and
    ''' -200 under fund 7 leave key 7 holding 300.
    ''' </summary>
    Private _FundTotalsHash As New Collections.Hashtable
    Private _bDailySubtotals As Boolean
    Private _ShowReceiptNumber As Boolean
    Private _KeepGivenTitle As Boolean
    Private _CurrentDay As String = ""
    Private _NextDay As String = ""
    ''' <summary>
    ''' Next position in _Transactions that FetchData will read. It only moves forward and is never
    ''' reset, so it keeps its value if the same instance is run again.
    ''' </summary>
    Private _TransIndex As Integer = 0
    ''' <summary>
    ''' Upper bound for _TransIndex, set in ReportStart to either the filtered count or the full
    ''' count.
    ''' </summary>
    Private _TransCount As Integer = 0
    Private _ShowComments As Boolean = False
    Private _MoneyReceipts As Boolean = False
    Private _DebitTimeReport As Boolean = False
    ''' <summary>
    ''' Counterpart entities for the rows, filled by LoadResidents. A row whose counterpart ID is
    ''' not found here is hidden.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Restrictions As RestrictionList
    Private _RestrictionOperator As clDatabase.SearchParameterGroup.LogicalOperationEnum
    Private WithEvents srptSummary As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents pgBrkCollectionsSummary As GrapeCity.ActiveReports.SectionReportModel.PageBreak

    Public Property RestrictionOperator As clDatabase.SearchParameterGroup.LogicalOperationEnum
        Get
            Return _RestrictionOperator
        End Get
        Set(ByVal value As clDatabase.SearchParameterGroup.LogicalOperationEnum)
            _RestrictionOperator = value
        End Set
    End Property

    Public Property Restrictions As RestrictionList
        Get
            Return _Restrictions
        End Get
        Set(ByVal value As RestrictionList)
            _Restrictions = value
        End Set
    End Property

    Public Property IsResidentOnlyReport() As Boolean
		Get
			Return _IsResidentOnly
		End Get
		Set(ByVal Value As Boolean)
			_IsResidentOnly = Value
		End Set
	End Property
	Public Property IsNetCollections() As Boolean
		Get
			Return _IsNetCollections
		End Get
		Set(ByVal Value As Boolean)
			_IsNetCollections = Value
		End Set
	End Property
	Public WriteOnly Property ShowComments()
		Set(ByVal Value)
			_ShowComments = Value
			lblComment.Visible = Value
			If Value = True Then
				' The comment box sits at Top 0.188 under the 0.2-high row fields, so the row
				' grows to make room. 0.208 is the single-line height.
				Detail.Height = 0.38
			Else
				Detail.Height = 0.208
			End If
		End Set
	End Property
	''' <summary>
	''' Sets the SSN header and cell together. ReportStart and Detail_Format can change both again
	''' from the user options.
	''' </summary>
	Public WriteOnly Property ShowSSN()
		Set(ByVal Value)
			lblSSNHead.Visible = Value
			lblSSN.Visible = Value
		End Set
	End Property
	Public Property Entity() As FinancialEntity
		Get
			Return _Entity
		End Get
		Set(ByVal Value As FinancialEntity)
			_Entity = Value
		End Set
	End Property
	Public Property Entities() As FinancialEntityList
		Get
			Return _Entities
		End Get
		Set(ByVal Value As FinancialEntityList)
			_Entities = Value
		End Set
	End Property
	Public Property Transactions() As TransactionList
		Get
			Return _Transactions
		End Get
		Set(ByVal Value As TransactionList)
			_Transactions = Value
			' Setting Transactions also loads all users. Detail_Format looks up each row's user
			' name from that list, so this property must be assigned before the report runs.
			_TransactionEnumerator = _Transactions.GetEnumerator

			' Looks up every user, not only those on the transactions, so any UserID a row carries
			' can be resolved in Detail_Format.
			_Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
		End Set
	End Property
	Public Property bDailySubtotals() As Boolean
		Get
			Return _bDailySubtotals
		End Get
		Set(ByVal Value As Boolean)
			_bDailySubtotals = Value
		End Set
	End Property
    Public Property ShowReceiptNumber() As Boolean
		Get
			Return _ShowReceiptNumber
		End Get
		Set(ByVal Value As Boolean)
			_ShowReceiptNumber = Value
		End Set
	End Property
	Public Property KeepGivenTitle() As Boolean
		Get
			Return _KeepGivenTitle
		End Get
		Set(ByVal Value As Boolean)
			_KeepGivenTitle = Value
		End Set
	End Property
	''' <summary>
	''' This loads the counterpart entities involved in the current transactions, narrowed by the
	''' group restrictions when any are set.
	''' </summary>
	Private Sub LoadResidents()
		' The involved-entity ID list built from the transactions is passed as an EntityIDList
		' search, so only entities that appear on transactions are read.
		Dim ResidentID As String = _Transactions.BuildInvolvedEntityIDList()

		' A null or empty restriction list takes the plain search. Otherwise the same ID list is
		' also limited by the groups, which are combined with _RestrictionOperator.
		If _Restrictions Is Nothing OrElse _Restrictions.Count <= 0 Then
			_Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, ResidentID)
		Else
			_Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityIDList, ResidentID, Nothing, Nothing, _Restrictions, _RestrictionOperator)
		End If
	End Sub
	Public Property MoneyReceipts() As Boolean
		Get
			Return _MoneyReceipts
		End Get
		Set(ByVal Value As Boolean)
			_MoneyReceipts = Value
		End Set
	End Property

	Public Property DebitTimeReport() As Boolean
		Get
			Return _DebitTimeReport
		End Get
		Set(ByVal value As Boolean)
			_DebitTimeReport = value
		End Set
	End Property

	Public Property ParentDetails() As TransactionDetailList
		Get
			Return _ParentDetails
		End Get
		Set(ByVal Value As TransactionDetailList)
			_ParentDetails = Value
		End Set
	End Property
	''' <summary>
	''' Set back to False at every page header before it is passed to GetReportRowColor for each
	''' visible row.
	''' </summary>
	Private _Shade As Boolean = False
	''' <summary>
	''' Counts page footers formatted so far. PageHeader_Format uses it to tell the first page from
	''' later ones.
	''' </summary>
	Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
	Private _sSubTitle As String = ""
	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal Value As String)
			_sTitle = Value
			' The document name follows the title, as well as the label text used in the headers.
			Me.Document.Name = Value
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

	Public Sub New()
		MyBase.New()

		InitializeComponent()
	End Sub

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCollections))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtAccountName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillClrAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.lblSelectedGroups = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalCollect = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblUserHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMainHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSNHead = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedBy = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.srptSummary = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.pgBrkCollectionsSummary = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSelectedGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMainHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSNHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtAccountName, Me.lblReceipt, Me.lblUser, Me.lblDate, Me.lblBillClrAmount, Me.lblID, Me.lblType, Me.lblSSN, Me.lblComment})
        Me.Detail.Height = 0.2076389!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtAccountName
        '
        Me.txtAccountName.Height = 0.2!
        Me.txtAccountName.Left = 4.75!
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.Text = "Account Name"
        Me.txtAccountName.Top = 0!
        Me.txtAccountName.Width = 2.376001!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: right; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.2!
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 2.447917!
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = "text-align: left; white-space: nowrap"
        Me.lblUser.Text = "User"
        Me.lblUser.Top = 0!
        Me.lblUser.Width = 1.4!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.8854167!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.8125!
        '
        'lblBillClrAmount
        '
        Me.lblBillClrAmount.Height = 0.2!
        Me.lblBillClrAmount.HyperLink = Nothing
        Me.lblBillClrAmount.Left = 7.875!
        Me.lblBillClrAmount.Name = "lblBillClrAmount"
        Me.lblBillClrAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblBillClrAmount.Text = "Amount"
        Me.lblBillClrAmount.Top = 0!
        Me.lblBillClrAmount.Width = 0.9375!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 3.84375!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; white-space: nowrap"
        Me.lblID.Text = "9898989898"
        Me.lblID.Top = 0!
        Me.lblID.Width = 0.875!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.6875!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 0.75!
        '
        'lblSSN
        '
        Me.lblSSN.Height = 0.2!
        Me.lblSSN.HyperLink = Nothing
        Me.lblSSN.Left = 7!
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Style = "text-align: right; white-space: nowrap"
        Me.lblSSN.Text = "123456789"
        Me.lblSSN.Top = 0!
        Me.lblSSN.Visible = False
        Me.lblSSN.Width = 0.874!
        '
        'lblComment
        '
        Me.lblComment.Height = 0.2!
        Me.lblComment.Left = 1.063!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Style = "font-size: 9pt; font-style: italic"
        Me.lblComment.Text = "Comment"
        Me.lblComment.Top = 0.188!
        Me.lblComment.Visible = False
        Me.lblComment.Width = 6.062!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSelectedGroups})
        Me.ReportHeader.Height = 1.488889!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.4265!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.286458!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSelectedGroups
        '
        Me.lblSelectedGroups.Height = 0.5!
        Me.lblSelectedGroups.HyperLink = Nothing
        Me.lblSelectedGroups.Left = 1.687!
        Me.lblSelectedGroups.Name = "lblSelectedGroups"
        Me.lblSelectedGroups.Style = "font-size: 10pt; font-weight: normal; text-align: center"
        Me.lblSelectedGroups.Text = "SelectedGroups"
        Me.lblSelectedGroups.Top = 0.989!
        Me.lblSelectedGroups.Width = 5.557292!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalCollect, Me.lblItems, Me.pgBrkCollectionsSummary, Me.srptSummary})
        Me.ReportFooter.Height = 1.312!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalCollect
        '
        Me.lblTotalCollect.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCollect.Height = 0.2!
        Me.lblTotalCollect.HyperLink = Nothing
        Me.lblTotalCollect.Left = 7.3125!
        Me.lblTotalCollect.Name = "lblTotalCollect"
        Me.lblTotalCollect.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollect.Text = "Total"
        Me.lblTotalCollect.Top = 0.0625!
        Me.lblTotalCollect.Width = 1.5!
        '
        'lblItems
        '
        Me.lblItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblItems.Height = 0.2!
        Me.lblItems.HyperLink = Nothing
        Me.lblItems.Left = 0.0625!
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Style = "text-align: left; white-space: nowrap"
        Me.lblItems.Text = "Total Items"
        Me.lblItems.Top = 0.0625!
        Me.lblItems.Width = 7.25!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblUserHDR, Me.lblTitlePerPage, Me.lblMainHDR, Me.Label8, Me.Label13, Me.lblCollectHDR, Me.Line3, Me.Line2, Me.Label17, Me.lblReceiptHDR, Me.Label19, Me.lblSSNHead})
        Me.PageHeader.Height = 0.7604167!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.885!
        '
        'lblUserHDR
        '
        Me.lblUserHDR.Height = 0.2!
        Me.lblUserHDR.HyperLink = Nothing
        Me.lblUserHDR.Left = 2.4375!
        Me.lblUserHDR.Name = "lblUserHDR"
        Me.lblUserHDR.Style = "font-weight: bold; text-align: left"
        Me.lblUserHDR.Text = "User"
        Me.lblUserHDR.Top = 0.375!
        Me.lblUserHDR.Width = 1.4!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.6875!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5625!
        '
        'lblMainHDR
        '
        Me.lblMainHDR.Height = 0.2!
        Me.lblMainHDR.HyperLink = Nothing
        Me.lblMainHDR.Left = 0.0625!
        Me.lblMainHDR.Name = "lblMainHDR"
        Me.lblMainHDR.Style = "font-weight: bold; text-align: right"
        Me.lblMainHDR.Text = "Main"
        Me.lblMainHDR.Top = 0.375!
        Me.lblMainHDR.Width = 0.8125001!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 4.75!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-weight: bold"
        Me.Label8.Text = "Account"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 1.4375!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.875!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 0.8125!
        '
        'lblCollectHDR
        '
        Me.lblCollectHDR.Height = 0.375!
        Me.lblCollectHDR.HyperLink = Nothing
        Me.lblCollectHDR.Left = 7.875!
        Me.lblCollectHDR.Name = "lblCollectHDR"
        Me.lblCollectHDR.Style = "font-weight: bold; text-align: right"
        Me.lblCollectHDR.Text = "Collect"
        Me.lblCollectHDR.Top = 0.375!
        Me.lblCollectHDR.Width = 0.9374995!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 8.885!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 8.885!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.75!
        Me.Line2.Width = 8.885!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 8.885!
        Me.Line2.Y1 = 0.75!
        Me.Line2.Y2 = 0.75!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 3.969!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-weight: bold; text-align: right"
        Me.Label17.Text = "ID"
        Me.Label17.Top = 0.362!
        Me.Label17.Width = 0.75!
        '
        'lblReceiptHDR
        '
        Me.lblReceiptHDR.Height = 0.2!
        Me.lblReceiptHDR.HyperLink = Nothing
        Me.lblReceiptHDR.Left = 0.0625!
        Me.lblReceiptHDR.Name = "lblReceiptHDR"
        Me.lblReceiptHDR.Style = "font-weight: bold; text-align: right"
        Me.lblReceiptHDR.Text = "Receipt"
        Me.lblReceiptHDR.Top = 0.5625!
        Me.lblReceiptHDR.Width = 0.8125001!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 1.6875!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-weight: bold; text-align: left"
        Me.Label19.Text = "Type"
        Me.Label19.Top = 0.375!
        Me.Label19.Width = 0.75!
        '
        'lblSSNHead
        '
        Me.lblSSNHead.Height = 0.2!
        Me.lblSSNHead.HyperLink = Nothing
        Me.lblSSNHead.Left = 7.125375!
        Me.lblSSNHead.Name = "lblSSNHead"
        Me.lblSSNHead.Style = "font-weight: bold; text-align: right"
        Me.lblSSNHead.Text = "SSN"
        Me.lblSSNHead.Top = 0.375!
        Me.lblSSNHead.Visible = False
        Me.lblSSNHead.Width = 0.7486257!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedBy})
        Me.PageFooter.Height = 0.5111111!
        Me.PageFooter.Name = "PageFooter"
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
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.5!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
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
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.9375!
        '
        'lblPrintedBy
        '
        Me.lblPrintedBy.Height = 0.2!
        Me.lblPrintedBy.HyperLink = Nothing
        Me.lblPrintedBy.Left = 0.0625!
        Me.lblPrintedBy.Name = "lblPrintedBy"
        Me.lblPrintedBy.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedBy.Text = "Printed By: ?????"
        Me.lblPrintedBy.Top = 0.3125!
        Me.lblPrintedBy.Width = 1.125!
        '
        'srptSummary
        '
        Me.srptSummary.CloseBorder = False
        Me.srptSummary.Height = 1.0!
        Me.srptSummary.Left = 5.313!
        Me.srptSummary.Name = "srptSummary"
        Me.srptSummary.Report = Nothing
        Me.srptSummary.ReportName = "SubReport1"
        Me.srptSummary.Top = 0.312!
        Me.srptSummary.Width = 3.5!
        '
        'pgBrkCollectionsSummary
        '
        Me.pgBrkCollectionsSummary.Enabled = False
        Me.pgBrkCollectionsSummary.Height = 0.05555556!
        Me.pgBrkCollectionsSummary.Left = 0!
        Me.pgBrkCollectionsSummary.Name = "pgBrkCollectionsSummary"
        Me.pgBrkCollectionsSummary.Size = New System.Drawing.SizeF(8.885417!, 0.05555556!)
        Me.pgBrkCollectionsSummary.Top = 0.3125!
        Me.pgBrkCollectionsSummary.Width = 8.885417!
        '
        'rptCollections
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
            " font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
            " font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSelectedGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMainHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSNHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
		_iPageNumber += 1
		' ReportFooterSettings receives the site-name label before the page, date and user texts
		' are filled in.
		ReportFooterSettings(lblSiteName)

		' The text ends with "of " so that txtPageCount, a PageCount summary, supplies the total,
		' for example "Page 3 of " followed by 5.
		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString & " " & DateTime.Now.ToShortTimeString
		lblPrintedBy.Text = "Printed By: " & libLockdown.Globals.GlobalSettings.CurrentUser.UserName
	End Sub

	''' <summary>
	''' Only the page counter is reset here. The running totals, _TransIndex and _FundTotalsHash
	''' keep their values from any earlier run.
	''' </summary>
	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles MyBase.ReportStart
		_iPageNumber = 0

		FormatHeader(ReportHeader)
		FormatPageFooter(PageFooter)
		FormatPageHeader(PageHeader)

		' Each branch sets _TransCount, the bound FetchData walks. In the filtered branches it is
		' the filtered row count, so the filter must be active before the first FetchData.
		If _IsResidentOnly = False AndAlso Not _Entity Is Nothing AndAlso _IsNetCollections = False AndAlso _MoneyReceipts = True Then 'Money Going Out filtered for a particular Entity
			' This keeps every row whose type is not 4500, and keeps rows of that type only when
			' SecEntityID is this entity.
			_Transactions.ActivateFilter("TransactionType <> 4500 or SecEntityID = " & _Entity.EntityID, "DatePosted Desc", DataViewRowState.CurrentRows)
			_TransCount = _Transactions.FilteredRows.Count
		ElseIf _IsResidentOnly = False AndAlso Not _Entity Is Nothing AndAlso _IsNetCollections = False AndAlso _MoneyReceipts = False Then 'filtered for a particular Entity
			_Transactions.ActivateFilter("SecEntityID = " & _Entity.EntityID, "", DataViewRowState.CurrentRows)
			_TransCount = _Transactions.FilteredRows.Count
		ElseIf _Entity Is Nothing AndAlso _IsResidentOnly = False AndAlso _Entities.Count > 0 AndAlso _IsNetCollections = False Then
            _Transactions.ActivateFilter("SecEntityID IN " & _Entities.BuildEntityIDListString, "", DataViewRowState.CurrentRows)
            _TransCount = _Transactions.FilteredRows.Count
        ElseIf _IsNetCollections = True Then
			_TransCount = _Transactions.Count
		Else
			_TransCount = _Transactions.Count
		End If

		' When the location option is on, the SSN column is relabelled Location, and Detail_Format
		' prints Location1 there in place of the SSN.
		If Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport("") Then
			lblSSNHead.Text = "Location"
			lblSSNHead.Visible = True
		End If

		' With both options on, the header stays visible and keeps the Location text from the
		' block above.
		If Globals.GlobalSettings.UserOptions.ShowSSNOnReports("") Then
			lblSSNHead.Visible = True
		End If

		' Only the debit-time report needs the transaction details loaded up front.
		If _DebitTimeReport Then
			_Transactions.LoadDetailList()
		End If

		' This runs after the filter. With Restrictions set, only entities in the selected groups
		' are loaded. Rows whose counterpart is not found in _Residents are hidden in
		' Detail_Format, and that is how the group filter reaches the rows.
		LoadResidents()
	End Sub
	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		_Shade = False
		lblTitlePerPage.Text = _sTitle


        ' _iPageNumber is only incremented in the page footer, so it is still 0 while the first
        ' page header formats. The first header therefore always shows, and later headers depend
        ' on the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If


		' The per-page title appears from the second page on, since the report header carries the
		' title on page one.
		If _iPageNumber > 0 Then
			lblTitlePerPage.Visible = True
		End If
		' Daily-subtotal mode hides every per-transaction header, leaving only Date and the amount
		' column.
		lblUserHDR.Visible = Not _bDailySubtotals
		lblMainHDR.Visible = Not _bDailySubtotals
		Label8.Visible = Not _bDailySubtotals
		If _bDailySubtotals = True Then
			' In daily mode the Date header moves to the receipt column, to match the detail rows.
			Label13.Left = lblReceiptHDR.Left
		End If
		Label13.Visible = True
		lblCollectHDR.Visible = True
		Label17.Visible = Not _bDailySubtotals
		lblReceiptHDR.Visible = Not _bDailySubtotals
		Label19.Visible = Not _bDailySubtotals
	End Sub
	Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
		Dim rstRestriction As Restriction

		lblTitle.Text = _sTitle
        lblSelectedGroups.Text = ""

		' A non-empty Entities list switches the report to debt-payment mode.
		If Not _Entities Is Nothing AndAlso _Entities.Count > 0 Then
			lblCollectHDR.Text = "Paid"
			lblMainHDR.Visible = False
			lblReceiptHDR.Visible = False
			lblReceipt.Visible = False
			If _KeepGivenTitle = False Then
				lblTitle.Text = "Debt Payment History"
			End If
		End If

		' This check comes after the debt-payment block, so ShowReceiptNumber can show the receipt
		' column again after that block hid it.
		If _ShowReceiptNumber = True Then
			lblReceiptHDR.Visible = True
			lblReceipt.Visible = True
		End If

		' An empty subtitle hides the label instead of printing a blank line.
		If _sSubTitle.Length > 0 Then
			lblSubTitle.Text = _sSubTitle
			lblSubTitle.Visible = True
		Else
			lblSubTitle.Visible = False
		End If

        ' An empty, non-null Restrictions list still prints the prefix with no names after it.
        If Not _Restrictions Is Nothing Then
            ' Any operator other than AndOperation prints the ANY wording.
            If _RestrictionOperator = clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation Then
                lblSelectedGroups.Text = "Residents in ALL selected Groups: "
            Else
                lblSelectedGroups.Text = "Residents in ANY of the selected Groups: "
            End If
            For Each rstRestriction In _Restrictions
                ' A comma is added before every name except names equal to the first restriction's
                ' name.
                If rstRestriction.Name = _Restrictions(0).Name Then
                    lblSelectedGroups.Text &= rstRestriction.Name
                Else
                    lblSelectedGroups.Text &= "," & rstRestriction.Name
                End If
            Next
        End If

    End Sub
	Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
		Dim sType As String
        Dim rstFundTotal As TransactionDetail
		Dim rstEntity As FinancialEntity
		Dim lAmount As Long
		Dim rstNewEntity As FinancialEntity

		' Both the fetched transaction and a current entity are required. The daily path also
		' reads _Transaction, so it relies on this check too.
		If Not _Transaction Is Nothing AndAlso Not _Entity Is Nothing Then
			' Receipt numbers are written in per-row mode, and in daily mode only when
			' ShowReceiptNumber is set.
			If Not _bDailySubtotals OrElse _ShowReceiptNumber Then
				' Rows with a parent show the parent's receipt number, so every part of one
				' receipt prints the same number.
				If _Transaction.ParentTransactionID > 0 Then
					lblReceipt.Text = _Transaction.ParentTransactionID
				Else
					lblReceipt.Text = _Transaction.TransactionID
				End If
			End If
			If _bDailySubtotals = False Then
                ' DisplayTypeString receives the report entity and sType, so the type text is
                ' worked out relative to the entity being reported.
                lblType.Text = _Transaction.DisplayTypeString(_Entity, sType)
                ' When the report entity is the primary side, the counterpart is usually the
                ' secondary side. Otherwise the counterpart is the primary side.
                If _Transaction.PrimaryEntityID = _Entity.EntityID Then
                    ' The counterpart is the other side of the transaction. For Void or Reversal
                    ' rows in money-receipts mode, the primary entity is looked up instead.
                    If (_Transaction.IsVoidTransaction() Or _Transaction.Type = Transaction.TransactionType.Reversal) And _MoneyReceipts = True Then
                        rstEntity = _Residents.Find(_Transaction.PrimaryEntityID)
                    Else
                        rstEntity = _Residents.Find(_Transaction.SecEntityID)
                    End If
                Else
					rstEntity = _Residents.Find(_Transaction.PrimaryEntityID)
				End If

				' A counterpart missing from _Residents hides the row in the Else branch, and the
				' row then adds nothing to the totals or the fund summary.
				If Not rstEntity Is Nothing Then
					Detail.Visible = True
					If rstEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
						' This user option chooses DOCNumber over ResidentIDString for the ID
						' column of resident rows.
						If Globals.GlobalSettings.UserOptions.DOCNumberOnCollectionsReport("") Then
							lblID.Text = rstEntity.DOCNumber
						Else
							lblID.Text = rstEntity.ResidentIDString
						End If

						' This is set on every resident row, so the column follows the current
						' user options rather than the ShowSSN property.
						lblSSN.Visible = Globals.GlobalSettings.UserOptions.ShowSSNOnReports("") Or Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport("")

						If Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport("") Then
							lblSSN.Text = rstEntity.Location1
						Else
							If Globals.GlobalSettings.UserOptions.ShowSSNOnReports("") Then
								lblSSN.Visible = True
								lblSSN.Text = rstEntity.SocialSecurityID
							End If
						End If
                    Else
                        ' Non-resident counterparts have no ID or SSN value, so both cells are
                        ' blanked to avoid showing the previous row's text.
                        lblID.Text = ""
                        lblSSN.Text = ""
                    End If
                    txtAccountName.Text = rstEntity.Name
                    ' In resident-only mode without money receipts, rows whose counterpart is not
                    ' a resident are hidden.
                    If _IsResidentOnly = True And _MoneyReceipts = False Then
                        If Not rstEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                            Detail.Visible = False
                        Else
                            Detail.Visible = True
                        End If
                    Else
                        Detail.Visible = True
                    End If

                    ' In debt-payment mode the User column shows the secondary entity's name
                    ' instead of the posting user.
                    If Not _Entities Is Nothing AndAlso _Entities.Count > 0 Then
                        Dim rsttmp As New FinancialEntityList

                        ' rsttmp is created empty just above, so the database lookup by
                        ' SecEntityID runs for every row.
                        If rsttmp.Find(_Transaction.SecEntityID) Is Nothing Then
                            rsttmp.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)
                            rstNewEntity = rsttmp.Find(_Transaction.SecEntityID)
                        End If

                        If Not rstNewEntity Is Nothing Then
                            lblUser.Text = rstNewEntity.Name
                            ' Changing the header text here affects the page headers printed after
                            ' this row.
                            lblUserHDR.Text = "Debt From"
                        End If
                    Else
                        ' An unknown UserID leaves the User column empty instead of failing.
                        lblUser.Text = If(_Users.Find(_Transaction.UserID)?.DisplayName, "")
                    End If

                    ' AdjustAmount receives the report entity, so the signed amount is worked out
                    ' relative to that entity.
                    lAmount = _Transaction.AdjustAmount(_Entity)
                    If _DebitTimeReport = True Then
                        ' The banking fee moves the amount toward zero. For example, 5000 with a
                        ' fee of 150 becomes 4850, and -5000 becomes -4850.
                        rstFundTotal = _ParentDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.OrigTransactionID)
                        ' Rows with no matching parent detail keep the unadjusted amount.
                        If Not rstFundTotal Is Nothing Then
                            If lAmount > 0 Then
                                lAmount -= rstFundTotal.BankingFee
                            Else
                                lAmount += rstFundTotal.BankingFee
                            End If
                        End If
                    End If

                    ' Fund totals are keyed by the report entity and include rows hidden by the
                    ' resident-only check. _TotalCollected and _TotalItems below count only
                    ' visible rows.
                    If Not _FundTotalsHash.Contains(_Entity.EntityID) Then
                        _FundTotalsHash.Add(_Entity.EntityID, lAmount)
                    Else
                        _FundTotalsHash(_Entity.EntityID) += lAmount
                    End If

                    lblDate.Text = _Transaction.DatePosted.ToShortDateString
                    lblBillClrAmount.Text = MoneyFormat(lAmount)

                    ' Visibility is decided before this point, so hidden rows are left out of the
                    ' footer totals and the item count.
                    If Detail.Visible = True Then
                        _TotalCollected += MoneyFormat(lAmount) * 100
                        _TotalItems += 1
                    End If
                Else
                    Detail.Visible = False
                End If
            Else
                ' Daily rows blank every per-transaction column and move the date into the receipt
                ' column, matching the header layout set in PageHeader_Format.
                lblReceipt.Text = ""
                lblType.Text = ""
				lblID.Text = ""
				lblSSN.Text = ""
				txtAccountName.Text = ""
				lblUser.Text = ""

				' Moving lblDate affects all later rows, and nothing in Detail_Format moves it
				' back.
				lblDate.Left = lblReceipt.Left
				lblDate.Text = _Transaction.DatePosted.ToShortDateString
				lblBillClrAmount.Text = MoneyFormat(_DailyTotal)

                ' Clearing the total after printing it lets FetchData start the next day from
                ' zero.
                _DailyTotal = 0
            End If

            If Detail.Visible = True Then
                ' The short date is parsed back and reformatted as MM/dd/yyyy. This relies on
                ' ToShortDateString output parsing in the current culture.
                lblDate.Text = Date.Parse(lblDate.Text).ToString("MM/dd/yyyy")
                Detail.BackColor = GetReportRowColor(Detail, _Shade)
            End If

            ' Without this option, lblComment was hidden by the ShowComments property and its text
            ' is left as it was.
            If _ShowComments = True Then
                lblComment.Text = _Transaction.CommentOrig
            End If
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Dim rstEntity As FinancialEntity

        ' In per-row mode each call consumes one row. For example, with _TransCount 3 the fetches
        ' return rows 0, 1 and 2, and the fourth call sets EOF.
        If _TransIndex < _TransCount Then
            eArgs.EOF = False
            If bDailySubtotals = True Then
                ' In daily-subtotal mode one fetch consumes a whole day. For example, with rows
                ' dated 1st, 1st, 2nd, the first fetch adds rows 0 and 1 into _DailyTotal and
                ' leaves _TransIndex at 2. Detail_Format then prints that total and resets it to
                ' zero, so the two events must stay paired in this order.
                Do While _TransIndex < _TransCount
                    _Transaction = _Transactions(_TransIndex)

                    ' _Entity must already be set before the first fetch, because the Entities
                    ' lookup below only runs after this loop.
                    If _Transaction.PrimaryEntityID = _Entity.EntityID Then
                        rstEntity = _Residents.Find(_Transaction.SecEntityID)
                    Else
                        rstEntity = _Residents.Find(_Transaction.PrimaryEntityID)
                    End If

                    ' In this loop a counterpart missing from _Residents adds nothing, and
                    ' resident-only mode counts only Resident counterparts. For example, two rows
                    ' of 10 and 20 on the same day add 3000 to both totals.
                    If Not rstEntity Is Nothing Then
                        If _IsResidentOnly = True Then
                            If rstEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                                _TotalCollected += _Transaction.DisplayAdjustAmount(_Entity) * 100
                                _DailyTotal += _Transaction.DisplayAdjustAmount(_Entity) * 100
                            End If
                        Else
                            _TotalCollected += _Transaction.DisplayAdjustAmount(_Entity) * 100
                            _DailyTotal += _Transaction.DisplayAdjustAmount(_Entity) * 100
                        End If
                    End If

                    _CurrentDay = _Transaction.DatePosted.ToShortDateString
                    ' On the last row no next day exists, so the index step below brings
                    ' _TransIndex to _TransCount and the loop ends.
                    If _TransIndex + 1 <> _TransCount Then 'Not the last transaction
                        _NextDay = _Transactions(_TransIndex + 1).DatePosted.ToShortDateString
                        If _NextDay <> _CurrentDay Then
                            ' The index is advanced before leaving the loop, so the next fetch
                            ' starts on the first row of the new day.
                            _TransIndex += 1
                            Exit Do
                        End If
                    Else
                        'leave it alone, this is the last transaction
                    End If

                    _TransIndex += 1
                Loop
            Else
                _Transaction = _Transactions(_TransIndex)
                _TransIndex += 1
            End If
            ' _Entity follows each transaction's fund when Entities is set. SecEntityID is tried
            ' first, then PrimaryEntityID.
            If Not Entities Is Nothing Then
                _Entity = Entities.Find(_Transaction.SecEntityID)
                If _Entity Is Nothing Then
                    _Entity = Entities.Find(_Transaction.PrimaryEntityID)
                End If
            End If
        Else
            eArgs.EOF = True
			' Clearing the transaction makes Detail_Format skip any format call after EOF.
			_Transaction = Nothing
		End If
	End Sub
	Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        Dim lFundID As Long
        Dim iCounter As Integer = 0
        Dim rptDataModel As srptCollections.ReportModel
        ' The total is printed the same way in both modes, but only per-row mode prints an item
        ' count.
        lblTotalCollect.Text = MoneyFormat(_TotalCollected)

		If _bDailySubtotals = False Then
			lblItems.Text = _TotalItems & " item(s)"
		Else
			lblItems.Text = ""
        End If

        ' The fund summary and its page break appear only when more than one fund has a total.
        ' Each fund ID must exist in Entities, because its name is taken from there.
        If _FundTotalsHash.Keys.Count > 1 Then
            pgBrkCollectionsSummary.Enabled = True
            Dim srptFund As New srptCollections
            Dim lstFund As New List(Of srptCollections.ReportModel)
            For Each lFundID In _FundTotalsHash.Keys
                rptDataModel = New srptCollections.ReportModel
                ' Keys are the _Entity IDs used in Detail_Format, which FetchData takes from
                ' Entities when there is more than one fund, so this lookup reads those same
                ' entities.
                rptDataModel.FundName = _Entities.Find(lFundID).Name
                rptDataModel.Amount = MoneyFormat(_FundTotalsHash(lFundID))
                lstFund.Add(rptDataModel)
            Next
            srptFund.DataSource = lstFund
            srptSummary.Report = srptFund
        Else
            srptSummary.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Controls created and positioned in InitializeComponent. The Detail controls are rewritten
    ''' for each row by Detail_Format, and the header labels are changed by the ReportHeader and
    ''' PageHeader handlers.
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
    Private lblSelectedGroups As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblUserHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMainHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCollectHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReceiptHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSSNHead As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtAccountName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBillClrAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSSN As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintedBy As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCollect As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblItems As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
