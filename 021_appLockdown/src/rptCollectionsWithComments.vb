' Prints a collections report from a transaction list supplied by the caller, using the unbound
' ActiveReports model rather than a data source. FetchData hands out one transaction per call, or
' one per posting day in daily-subtotal mode, and records it in _Transaction. Detail_Format then
' finds the counterpart entity in _Residents, fills the row, and adds to the running totals and
' the per-fund hashtable. ReportFooter_Format prints those totals at the end. Callers must set
' Transactions, then Entity or Entities and the mode flags, before running; ReportStart resets the
' counters, sets the row count through a filter and loads residents.
Option Explicit On                                ' A.) Require explicit declarations

Imports System.Collections.Generic

Imports libLockdown
Imports GrapeCity.ActiveReports

Public Class rptCollectionsWithComments
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Private Member Variables"

    ' -------------------------------------------------------------------------
    ' object member variables
    ' -------------------------------------------------------------------------
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' Current row, set by FetchData and read by Detail_Format. It is set to Nothing at end of
    ''' data, and Detail_Format skips all work when it is Nothing.
    ''' </summary>
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator

    ''' <summary>
    ''' Entity whose side of each transaction supplies the amount, through AdjustAmount or
    ''' DisplayAdjustAmount, and whose ID keys _FundTotalsHash. When Entities is set, FetchData
    ''' replaces it on every row.
    ''' </summary>
    Private _Entity As FinancialEntity
    ''' <summary>
    ''' A non-empty list switches the report to the debt payment layout, restricts ReportStart's
    ''' count to rows whose SecEntityID is in the list, and supplies the fund names for the footer
    ''' breakdown.
    ''' </summary>
    Private _Entities As FinancialEntityList

    ''' <summary>
    ''' Hundredths. Summed from visible detail rows, or per day in subtotal mode.
    ''' </summary>
    Private _TotalCollected As Long

    ''' <summary>
    ''' Hundredths for the current day. Filled by FetchData and cleared by Detail_Format once
    ''' printed.
    ''' </summary>
    Private _DailyTotal As Long
    ''' <summary>
    ''' Counts visible detail rows in normal mode only. Subtotal mode never increments it, and the
    ''' footer then shows no item count.
    ''' </summary>
    Private _TotalItems As Long

    Private _IsCreditReport As Boolean
    Private _IsResidentOnly As Boolean
    Private _IsNetCollections As Boolean


    ' -------------------------------------------------------------------------
    ' primitive member variables
    ' -------------------------------------------------------------------------
    Private _ParentDetails As New TransactionDetailList

    ''' <summary>
    ''' Lookup for the User column. It is filled with every user when Transactions is assigned.
    ''' </summary>
    Private _Users As New UserList

    ''' <summary>
    ''' Fund entity ID mapped to its summed adjust amount, for the footer breakdown.
    ''' </summary>
    Private _FundTotalsHash As New Hashtable

    ''' <summary>
    ''' When set, each printed detail row stands for one posting day, not one transaction.
    ''' </summary>
    Private _bDailySubtotals As Boolean
    ''' <summary>
    ''' Short-date strings that FetchData compares to find where a posting day ends. Because the
    ''' comparison is on text, two postings on the same date at different times count as one day.
    ''' </summary>
    Private _CurrentDay As String = ""
    Private _NextDay As String = ""
    ''' <summary>
    ''' Next row FetchData will read. It runs up to _TransCount, which ReportStart sets.
    ''' </summary>
    Private _TransIndex As Integer = 0
    ''' <summary>
    ''' Row limit for FetchData. ReportStart sets it to the filtered count or the full count,
    ''' depending on the mode flags.
    ''' </summary>
    Private _TransCount As Integer = 0
    Private _ShowComments As Boolean = False
    ''' <summary>
    ''' Changes which side of an accounting adjustment counts as the resident in Detail_Format, and
    ''' exempts rows from the resident-only hiding rule.
    ''' </summary>
    Private _MoneyReceipts As Boolean = False
    ''' <summary>
    ''' Makes ReportStart load the transaction detail list and Detail_Format subtract the parent's
    ''' banking fee from each amount.
    ''' </summary>
    Private _DebitTimeReport As Boolean = False
    ''' <summary>
    ''' Entities involved in the transactions, after any group restrictions are applied. A row whose
    ''' counterpart is missing here is not printed.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Group restrictions. When non-null, ReportHeader_Format lists their names, and when
    ''' non-empty, LoadResidents filters by them.
    ''' </summary>
    Private _Restrictions As RestrictionList
    Private _RestrictionOperator As clDatabase.SearchParameterGroup.LogicalOperationEnum

    ''' <summary>
    ''' Toggles between 0 and 1 to alternate row shading.
    ''' </summary>
    Private _ShadeCounter As Integer = 0
    ''' <summary>
    ''' Incremented in PageFooter_Format, so while page N's header is formatted it still holds N -
    ''' 1.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

#End Region


#Region "Public Properties"

    ''' <summary>
    ''' Chooses whether a resident must be in all of the restriction groups or in any one of them.
    ''' It is used both for the resident query and for the header wording.
    ''' </summary>
    Public Property RestrictionOperator() As clDatabase.SearchParameterGroup.LogicalOperationEnum
        Get
            Return _RestrictionOperator
        End Get
        Set(ByVal value As clDatabase.SearchParameterGroup.LogicalOperationEnum)
            _RestrictionOperator = value
        End Set
    End Property


    Public Property Restrictions() As RestrictionList
        Get
            Return _Restrictions
        End Get
        Set(ByVal value As RestrictionList)
            _Restrictions = value
        End Set
    End Property

    ' Identifies whether this report will display only resident information.  Default is NO.
    Public Property IsResidentOnlyReport() As Boolean
        Get
            Return _IsResidentOnly
        End Get
        Set(ByVal Value As Boolean)
            _IsResidentOnly = Value
        End Set
    End Property

    ' Identifies whether this report will display (-) corrections.  Currently only known
    ' use is Customer Service Activity Summary Report
    Public Property IsNetCollections() As Boolean
        Get
            Return _IsNetCollections
        End Get
        Set(ByVal Value As Boolean)
            _IsNetCollections = Value
        End Set
    End Property

    ''' <summary>
    ''' The value is untyped and goes through CBool, so any Boolean-convertible value works, such as
    ''' True or "True". A value that cannot be converted raises InvalidCastException.
    ''' </summary>
    Public WriteOnly Property ShowComments()
        Set(ByVal Value)
            _ShowComments = CBool(Value)
            ' The comment text is filled only while this is set, and the label is hidden
            ' otherwise.
            lblComment.Visible = CBool(Value)
        End Set
    End Property

    ''' <summary>
    ''' Sets only the starting visibility. PageHeader_Format rewrites lblSSNHead.Visible on every
    ''' page from the subtotal flag and the location option, and ReportStart hides lblSSN in
    ''' subtotal mode.
    ''' </summary>
    Public WriteOnly Property ShowSSN()
        Set(ByVal Value)
            Me.lblSSNHead.Visible = CBool(Value)
            Me.lblSSN.Visible = CBool(Value)
        End Set
    End Property


    ''' <summary>
    ''' Must be non-null for any detail row to be filled. In subtotal mode, FetchData also reads
    ''' _Entity.EntityID before any per-row lookup from Entities.
    ''' </summary>
    Public Property Entity() As FinancialEntity
        Get
            Entity = _Entity
        End Get
        Set(ByVal Value As FinancialEntity)
            _Entity = Value
        End Set
    End Property

    Public Property Entities() As FinancialEntityList
        Get
            Entities = _Entities
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Entities = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the list held by the report, so filters that ReportStart activates are
    ''' visible through it.
    ''' </summary>
    Public Property Transactions() As TransactionList
        Get
            Transactions = _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' Detail_Format looks users up in _Users, which is filled only here. Transactions must
            ' be assigned before the report runs.
            _TransactionEnumerator = _Transactions.GetEnumerator()
            _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        End Set
    End Property

    ''' <summary>
    ''' Read by ReportStart, PageHeader_Format, Detail_Format, FetchData and ReportFooter_Format. It
    ''' must not change while the report is running.
    ''' </summary>
    Public Property bDailySubtotals() As Boolean
        Get
            bDailySubtotals = _bDailySubtotals
        End Get
        Set(ByVal Value As Boolean)
            _bDailySubtotals = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads only the entities involved in the transactions. When restrictions exist, those are
    ''' narrowed to the selected groups with the chosen AND/OR operator.
    ''' </summary>
    Private Sub LoadResidents()
        ' Only entities named in the transactions are queried, so _Residents stays limited to this
        ' report's rows.
        Dim sEntityIDList As String = _Transactions.BuildInvolvedEntityIDList()

        ' A null or empty restriction list falls back to the plain ID-list query, with no group
        ' filtering.
        If _Restrictions IsNot Nothing AndAlso _Restrictions.Count > 0 Then
            _Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityIDList, sEntityIDList, Nothing, Nothing,
                                       _Restrictions, _RestrictionOperator)
        Else
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, sEntityIDList)
        End If
    End Sub

    Public Property MoneyReceipts() As Boolean
        Get
            MoneyReceipts = _MoneyReceipts
        End Get
        Set(ByVal Value As Boolean)
            _MoneyReceipts = Value
        End Set
    End Property

    Public Property DebitTimeReport() As Boolean
        Get
            DebitTimeReport = _DebitTimeReport
        End Get
        Set(ByVal Value As Boolean)
            _DebitTimeReport = Value
        End Set
    End Property

    ''' <summary>
    ''' Looked up in Detail_Format by each row's OrigTransactionID when DebitTimeReport is set. It
    ''' starts as an empty list, so no fee is subtracted unless the caller fills it.
    ''' </summary>
    Public Property ParentDetails() As TransactionDetailList
        Get
            ParentDetails = _ParentDetails
        End Get
        Set(ByVal Value As TransactionDetailList)
            _ParentDetails = Value
        End Set
    End Property

    ' -------------------------------------------------------------------------
    ' special property procedure created to cross load the title for the report
    ' to the various reports used in this project.
    ' -------------------------------------------------------------------------
    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The title also becomes the document name.
            Me.Document.Name = Value
        End Set
    End Property

    ''' <summary>
    ''' ReportHeader_Format shows the subtitle label only when this text is non-empty.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' InitializeComponent creates the controls that setters such as ShowComments and ShowSSN write
    ''' to, so those setters may only be used after construction.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        InitializeComponent()
    End Sub

#Region "ActiveReports Designer generated code"

    ''' <summary>
    ''' The sections are declared WithEvents so that the Handles clauses below can attach their
    ''' Format events.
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
    Private lblFundNamesHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCollectionsHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCollections As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFundNames As GrapeCity.ActiveReports.SectionReportModel.Label
    Private pgBrkCollectionsSummary As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents txtUser As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblCommentHDR As GrapeCity.ActiveReports.SectionReportModel.Label

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCollectionsWithComments))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtAccountName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillClrAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUser = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.lblFundNamesHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectionsHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollections = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFundNames = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.pgBrkCollectionsSummary = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblUserHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMainHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSNHead = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommentHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedBy = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSelectedGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFundNamesHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectionsHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFundNames, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lblCommentHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtUser, Me.lblType, Me.lblDate, Me.lblReceipt, Me.lblID, Me.txtAccountName, Me.lblSSN, Me.lblComment, Me.lblBillClrAmount})
        Me.Detail.Height = 0.2!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtAccountName
        '
        Me.txtAccountName.Height = 0.2!
        Me.txtAccountName.Left = 4.199!
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.Text = "Account Name"
        Me.txtAccountName.Top = 0!
        Me.txtAccountName.Width = 1.07!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0!
        Me.lblReceipt.Width = 0.73!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.7550001!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.802!
        '
        'lblBillClrAmount
        '
        Me.lblBillClrAmount.Height = 0.2!
        Me.lblBillClrAmount.HyperLink = Nothing
        Me.lblBillClrAmount.Left = 8.123!
        Me.lblBillClrAmount.Name = "lblBillClrAmount"
        Me.lblBillClrAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblBillClrAmount.Text = "$100888.00"
        Me.lblBillClrAmount.Top = 0!
        Me.lblBillClrAmount.Width = 0.7615004!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 3.417!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: center; white-space: nowrap"
        Me.lblID.Text = "989898989"
        Me.lblID.Top = 0!
        Me.lblID.Width = 0.7610002!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.577!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 0.75!
        '
        'lblSSN
        '
        Me.lblSSN.Height = 0.2!
        Me.lblSSN.HyperLink = Nothing
        Me.lblSSN.Left = 5.3!
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Style = "text-align: right; white-space: nowrap"
        Me.lblSSN.Text = "123456789"
        Me.lblSSN.Top = 0!
        Me.lblSSN.Visible = False
        Me.lblSSN.Width = 0.7179995!
        '
        'lblComment
        '
        Me.lblComment.Height = 0.2!
        Me.lblComment.Left = 6.049!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Style = "font-size: 10pt; font-style: normal; white-space: inherit; ddo-char-set: 1; ddo-w" &
    "rap-mode: inherit"
        Me.lblComment.Text = "Comment"
        Me.lblComment.Top = 0!
        Me.lblComment.Visible = False
        Me.lblComment.Width = 2.049!
        '
        'txtUser
        '
        Me.txtUser.Height = 0.2!
        Me.txtUser.Left = 2.347!
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Text = "User"
        Me.txtUser.Top = 0!
        Me.txtUser.Width = 1.05!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSelectedGroups})
        Me.ReportHeader.Height = 1.322222!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.25!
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
        Me.Shape1.Left = 1.286458!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSelectedGroups
        '
        Me.lblSelectedGroups.Height = 0.5!
        Me.lblSelectedGroups.HyperLink = Nothing
        Me.lblSelectedGroups.Left = 1.6875!
        Me.lblSelectedGroups.Name = "lblSelectedGroups"
        Me.lblSelectedGroups.Style = "font-size: 10pt; font-weight: normal; text-align: center"
        Me.lblSelectedGroups.Text = "SelectedGroups"
        Me.lblSelectedGroups.Top = 0.8125!
        Me.lblSelectedGroups.Width = 5.557292!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalCollect, Me.lblItems, Me.lblFundNamesHDR, Me.lblCollectionsHDR, Me.lblCollections, Me.lblFundNames, Me.pgBrkCollectionsSummary})
        Me.ReportFooter.Height = 0.6979167!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalCollect
        '
        Me.lblTotalCollect.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCollect.Height = 0.2!
        Me.lblTotalCollect.HyperLink = Nothing
        Me.lblTotalCollect.Left = 7.349!
        Me.lblTotalCollect.Name = "lblTotalCollect"
        Me.lblTotalCollect.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollect.Text = "Total"
        Me.lblTotalCollect.Top = 0.062!
        Me.lblTotalCollect.Width = 1.533!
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
        Me.lblItems.Width = 7.2765!
        '
        'lblFundNamesHDR
        '
        Me.lblFundNamesHDR.Height = 0.1875!
        Me.lblFundNamesHDR.HyperLink = Nothing
        Me.lblFundNamesHDR.Left = 0.0625!
        Me.lblFundNamesHDR.Name = "lblFundNamesHDR"
        Me.lblFundNamesHDR.Style = "font-weight: bold; text-align: left; text-decoration: underline; white-space: no" &
    "wrap"
        Me.lblFundNamesHDR.Text = "Fund Name:"
        Me.lblFundNamesHDR.Top = 0.3125!
        Me.lblFundNamesHDR.Width = 0.9375!
        '
        'lblCollectionsHDR
        '
        Me.lblCollectionsHDR.Height = 0.1875!
        Me.lblCollectionsHDR.HyperLink = Nothing
        Me.lblCollectionsHDR.Left = 1.0!
        Me.lblCollectionsHDR.Name = "lblCollectionsHDR"
        Me.lblCollectionsHDR.Style = "font-weight: bold; text-align: right; text-decoration: underline; white-space: n" &
    "owrap"
        Me.lblCollectionsHDR.Text = "Collections:"
        Me.lblCollectionsHDR.Top = 0.3125!
        Me.lblCollectionsHDR.Width = 0.9375!
        '
        'lblCollections
        '
        Me.lblCollections.Height = 0.1875!
        Me.lblCollections.HyperLink = Nothing
        Me.lblCollections.Left = 1.0!
        Me.lblCollections.Name = "lblCollections"
        Me.lblCollections.Style = "font-weight: normal; text-align: right; text-decoration: none; white-space: nowr" &
    "ap"
        Me.lblCollections.Text = ""
        Me.lblCollections.Top = 0.5!
        Me.lblCollections.Width = 0.9375!
        '
        'lblFundNames
        '
        Me.lblFundNames.Height = 0.1875!
        Me.lblFundNames.HyperLink = Nothing
        Me.lblFundNames.Left = 0.0625!
        Me.lblFundNames.Name = "lblFundNames"
        Me.lblFundNames.Style = "font-weight: normal; text-align: left; text-decoration: none; white-space: inher" &
    "it"
        Me.lblFundNames.Text = ""
        Me.lblFundNames.Top = 0.5!
        Me.lblFundNames.Width = 0.9375!
        '
        'pgBrkCollectionsSummary
        '
        Me.pgBrkCollectionsSummary.Enabled = False
        Me.pgBrkCollectionsSummary.Height = 0.05555556!
        Me.pgBrkCollectionsSummary.Left = 0!
        Me.pgBrkCollectionsSummary.Name = "pgBrkCollectionsSummary"
        Me.pgBrkCollectionsSummary.Size = New System.Drawing.SizeF(6.5!, 0.05555556!)
        Me.pgBrkCollectionsSummary.Top = 0.3125!
        Me.pgBrkCollectionsSummary.Width = 6.5!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblUserHDR, Me.lblTitlePerPage, Me.lblMainHDR, Me.Label8, Me.Label13, Me.lblCollectHDR, Me.Label17, Me.lblReceiptHDR, Me.Label19, Me.lblSSNHead, Me.lblCommentHDR, Me.Line3, Me.Line2})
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
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.885!
        '
        'lblUserHDR
        '
        Me.lblUserHDR.Height = 0.2!
        Me.lblUserHDR.HyperLink = Nothing
        Me.lblUserHDR.Left = 2.347!
        Me.lblUserHDR.Name = "lblUserHDR"
        Me.lblUserHDR.Style = "font-weight: bold; text-align: left"
        Me.lblUserHDR.Text = "User"
        Me.lblUserHDR.Top = 0.375!
        Me.lblUserHDR.Width = 1.0495!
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
        Me.lblMainHDR.Left = 0!
        Me.lblMainHDR.Name = "lblMainHDR"
        Me.lblMainHDR.Style = "font-weight: bold; text-align: left"
        Me.lblMainHDR.Text = "Main"
        Me.lblMainHDR.Top = 0.375!
        Me.lblMainHDR.Width = 0.73!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 4.199!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-weight: bold"
        Me.Label8.Text = "Account"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 1.07!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.7550001!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 0.8019999!
        '
        'lblCollectHDR
        '
        Me.lblCollectHDR.Height = 0.375!
        Me.lblCollectHDR.HyperLink = Nothing
        Me.lblCollectHDR.Left = 8.123!
        Me.lblCollectHDR.Name = "lblCollectHDR"
        Me.lblCollectHDR.Style = "font-weight: bold; text-align: right"
        Me.lblCollectHDR.Text = "Collect"
        Me.lblCollectHDR.Top = 0.375!
        Me.lblCollectHDR.Width = 0.7620001!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 3.417!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-weight: bold; text-align: center"
        Me.Label17.Text = "ID"
        Me.Label17.Top = 0.375!
        Me.Label17.Width = 0.7610002!
        '
        'lblReceiptHDR
        '
        Me.lblReceiptHDR.Height = 0.188!
        Me.lblReceiptHDR.HyperLink = Nothing
        Me.lblReceiptHDR.Left = 0!
        Me.lblReceiptHDR.Name = "lblReceiptHDR"
        Me.lblReceiptHDR.Style = "font-weight: bold; text-align: left"
        Me.lblReceiptHDR.Text = "Receipt"
        Me.lblReceiptHDR.Top = 0.562!
        Me.lblReceiptHDR.Width = 0.73!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 1.577!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-weight: bold; text-align: center"
        Me.Label19.Text = "Type"
        Me.Label19.Top = 0.375!
        Me.Label19.Width = 0.75!
        '
        'lblSSNHead
        '
        Me.lblSSNHead.Height = 0.2!
        Me.lblSSNHead.HyperLink = Nothing
        Me.lblSSNHead.Left = 5.3!
        Me.lblSSNHead.Name = "lblSSNHead"
        Me.lblSSNHead.Style = "font-weight: bold; text-align: center"
        Me.lblSSNHead.Text = "SSN"
        Me.lblSSNHead.Top = 0.375!
        Me.lblSSNHead.Visible = False
        Me.lblSSNHead.Width = 0.7180004!
        '
        'lblCommentHDR
        '
        Me.lblCommentHDR.Height = 0.2!
        Me.lblCommentHDR.HyperLink = Nothing
        Me.lblCommentHDR.Left = 6.049!
        Me.lblCommentHDR.Name = "lblCommentHDR"
        Me.lblCommentHDR.Style = "font-weight: bold"
        Me.lblCommentHDR.Text = "Comment"
        Me.lblCommentHDR.Top = 0.375!
        Me.lblCommentHDR.Width = 2.049001!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 8.885!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 8.885!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.7500001!
        Me.Line2.Width = 8.885!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 8.885!
        Me.Line2.Y1 = 0.7500001!
        Me.Line2.Y2 = 0.7500001!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedBy, Me.Line1})
        Me.PageFooter.Height = 0.3548611!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.2495!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0004999973!
        Me.lblSiteName.Width = 6.5415!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2005!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.801001!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0!
        Me.lblPage.Width = 0.7495003!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.570001!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.06200027!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0004999973!
        Me.lblPrintDate.Width = 1.9375!
        '
        'lblPrintedBy
        '
        Me.lblPrintedBy.Height = 0.2!
        Me.lblPrintedBy.HyperLink = Nothing
        Me.lblPrintedBy.Left = 0.06150028!
        Me.lblPrintedBy.Name = "lblPrintedBy"
        Me.lblPrintedBy.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedBy.Text = "Printed By: ?????"
        Me.lblPrintedBy.Top = 0.15!
        Me.lblPrintedBy.Width = 2.813!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.009500276!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 8.907001!
        Me.Line1.X1 = 0.009500276!
        Me.Line1.X2 = 8.916501!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'rptCollectionsWithComments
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size" &
                    ": 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
                    "e: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSelectedGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFundNamesHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectionsHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFundNames, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.lblCommentHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    ''' <summary>
    ''' Runs once per page. Its counter is the only source of the page number, and PageHeader_Format
    ''' reads it.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' #### Purpose: Put values into the simple report's basic textboxes.
        ' #### Returns: nothing

        _iPageNumber += 1

        modPrinting.ReportFooterSettings(Me.lblSiteName)
        ' The total page count is supplied by txtPageCount's PageCount summary. ReportStart resets
        ' the counter so a second run starts again at 1.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The print stamp uses the current culture's short date and short time formats.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString & " " & Date.Now.ToShortTimeString
        ' CurrentUser must be set before printing, since UserName is read without a check.
        lblPrintedBy.Text = "Printed By: " & Globals.GlobalSettings.CurrentUser.UserName

    End Sub

    ''' <summary>
    ''' Resets every running value, so the same report instance can be run again without carrying
    ''' over totals, shading or page numbers.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        lblTitlePerPage.Visible = False
        _TransIndex = 0
        _TotalCollected = 0
        _DailyTotal = 0
        _TotalItems = 0
        _ShadeCounter = 0
        ' Fund totals build up across Detail_Format calls, so leftovers from an earlier run would
        ' inflate the footer breakdown.
        _FundTotalsHash.Clear()
        ' format headers and footers on report
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

        ' _TransCount caps how many rows FetchData hands out. If Entity is Nothing and the report
        ' is neither resident-only nor net, Entities must be non-null here. Net collections and
        ' the fallback case use the unfiltered count.
        If Not _IsResidentOnly AndAlso Me._Entity IsNot Nothing AndAlso Not _IsNetCollections Then
            ' The filter keeps rows whose secondary entity is the chosen fund entity. _TransCount
            ' then takes the filtered count.
            _Transactions.ActivateFilter("SecEntityID = " & Me._Entity.EntityID, , DataViewRowState.CurrentRows)
            _TransCount = _Transactions.FilteredRows.Count
        ElseIf Me._Entity Is Nothing AndAlso Not _IsResidentOnly AndAlso _Entities.Count > 0 AndAlso Not _IsNetCollections Then
            _Transactions.ActivateFilter("SecEntityID IN " & _Entities.BuildEntityIDListString, , DataViewRowState.CurrentRows)
            _TransCount = _Transactions.FilteredRows.Count
        ElseIf Me._IsNetCollections Then
            _TransCount = _Transactions.Count
        Else
            _TransCount = _Transactions.Count
        End If

        ' With this option the column shows the resident's Location1, which Detail_Format writes
        ' into lblSSN.
        If Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport Then
            Me.lblSSNHead.Text = "Location"
        End If

        ' Loaded here so the list's details exist before the first FetchData.
        If Me._DebitTimeReport Then _Transactions.LoadDetailList()

        If Me._bDailySubtotals Then
            ' In subtotal mode the comment spans from just after the date column to just before
            ' the amount. With the designer values, Left = 0.755 + 0.1 = 0.855 and Width = 8.123 -
            ' 0.755 - 0.2 = 7.168, ending 0.1 in short of the amount.
            Me.lblComment.Left = Me.lblDate.Left + 0.1
            Me.lblComment.Width = Me.lblBillClrAmount.Left - Me.lblDate.Left - 0.2
            Me.lblCommentHDR.Left = Me.lblDate.Left + 0.1
            ' A subtotal row sums a whole day, so the per-transaction columns are hidden. The
            ' comment column can still show, and it holds the comment of the day's last
            ' transaction.
            Me.lblReceipt.Visible = False
            Me.lblType.Visible = False
            Me.lblID.Visible = False
            Me.lblSSN.Visible = False
            Me.txtAccountName.Visible = False
            Me.txtUser.Visible = False
        End If

        ' LoadResidents runs last, after the filter is activated. Rows whose counterpart is not
        ' returned are hidden in Detail_Format and skipped in subtotals, so Restrictions work as a
        ' group filter.
        LoadResidents()
    End Sub

    ''' <summary>
    ''' Runs before this page's footer, so _iPageNumber is 0 on page one and N - 1 on page N.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' On the first page the footer has not yet incremented _iPageNumber, so it is still 0
        ' here. The first header is always shown, and later ones follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' The report header already shows the title on page one, so the per-page title appears
        ' only from page two on.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

        ' Handle Daily Subtotal needs
        lblUserHDR.Visible = Not _bDailySubtotals
        ' The Main and Receipt headers are also hidden in the debt payment layout, matching
        ' ReportHeader_Format.
        lblMainHDR.Visible = Not _bDailySubtotals AndAlso (_Entities Is Nothing OrElse _Entities.Count = 0)
        Label8.Visible = Not _bDailySubtotals
        If _bDailySubtotals Then
            ' Moves the date header into the receipt column, matching Detail_Format, which moves
            ' lblDate to lblReceipt.Left in subtotal mode.
            Label13.Left = lblReceiptHDR.Left
        End If
        Label13.Visible = True
        lblCollectHDR.Visible = True
        Label17.Visible = Not _bDailySubtotals
        lblReceiptHDR.Visible = Not _bDailySubtotals AndAlso (_Entities Is Nothing OrElse _Entities.Count = 0)
        Label19.Visible = Not _bDailySubtotals
        lblSSNHead.Visible = Not _bDailySubtotals

        ' With the location option off, this header stays hidden whatever ShowSSN set.
        If Not (Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport) Then
            Me.lblSSNHead.Visible = False
        End If


    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Dim oRestriction As Restriction

        ' Overwritten with a fixed title below when Entities is non-empty.
        lblTitle.Text = _sTitle

        lblSelectedGroups.Text = ""
        ' A non-empty Entities switches the report to the debt payment layout: a Paid column and
        ' no receipt column.
        If _Entities IsNot Nothing AndAlso _Entities.Count > 0 Then
            lblCollectHDR.Text = "Paid"
            lblMainHDR.Visible = False
            lblReceiptHDR.Visible = False
            lblReceipt.Visible = False
            lblTitle.Text = "Debt Payment History"
        End If

        ' SubTitle must not be Nothing, because Length is read directly. Its default is an empty
        ' string.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        ' A non-null but empty list still prints the heading with no group names.
        If _Restrictions IsNot Nothing Then
            If _RestrictionOperator = clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation Then
                Me.lblSelectedGroups.Text = "Residents in ALL selected Groups: "
            Else
                Me.lblSelectedGroups.Text = "Residents in ANY of the selected Groups: "
            End If

            ' Names are compared rather than positions, so a later restriction with the same name
            ' as the first is appended with no comma. For example, names A, B, A give "A,BA".
            For Each oRestriction In _Restrictions
                ' The first restriction's name is written without a leading comma, and later ones
                ' are joined with ",".
                If oRestriction.Name = _Restrictions(0).Name Then
                    Me.lblSelectedGroups.Text = Me.lblSelectedGroups.Text & oRestriction.Name
                Else
                    Me.lblSelectedGroups.Text = Me.lblSelectedGroups.Text & "," & oRestriction.Name
                End If
            Next
        End If

    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim sStatus As String
        Dim oResidentEntity As libLockdown.FinancialEntity
        Dim lAdjust As Long
        Dim oParentDetail As TransactionDetail
        Dim oUserEntity As FinancialEntity

        ' When either the transaction or the fund entity is missing, no control or total is
        ' changed for this row.
        If Me._Transaction IsNot Nothing AndAlso _Entity IsNot Nothing Then
            If Not Me._bDailySubtotals Then
                If Me._Transaction.ParentTransactionID > 0 Then
                    ' Child transactions are shown under their parent's receipt number.
                    lblReceipt.Text = CStr(Me._Transaction.ParentTransactionID)
                Else
                    lblReceipt.Text = CStr(Me._Transaction.TransactionID)
                End If

                ' display status text
                lblType.Text = Me._Transaction.DisplayTypeString(Me._Entity, sStatus)

                ' The counterpart is the other party from the fund entity's point of view, except
                ' for the types listed below, where the primary entity is used.
                If _Transaction.PrimaryEntityID = _Entity.EntityID Then
                    ' AndAlso binds tighter than OrElse, so this reads as AssessMoney OrElse
                    ' (Adjustment AndAlso _MoneyReceipts). For those types the resident is the
                    ' primary entity itself. Otherwise it is the secondary entity.
                    If _Transaction.Type = Transaction.TransactionType.AssessMoney OrElse _
                         _Transaction.Type = Transaction.TransactionType.AccountingAdjustment AndAlso _MoneyReceipts Then
                        oResidentEntity = _Residents.Find(_Transaction.PrimaryEntityID)
                    Else
                        oResidentEntity = _Residents.Find(_Transaction.SecEntityID)
                    End If
                Else
                    ' When the fund entity is not the primary side, the primary entity is taken as
                    ' the counterpart, whatever the transaction type.
                    oResidentEntity = _Residents.Find(_Transaction.PrimaryEntityID)
                End If

                ' Counterparts that LoadResidents did not return, for example those outside the
                ' selected groups, leave the row hidden. Such rows are not added to any total,
                ' including the fund totals.
                If oResidentEntity IsNot Nothing Then
                    Me.Detail.Visible = True

                    ' set shading 
                    If _ShadeCounter = 0 Then
                        Me.Detail.BackColor = System.Drawing.Color.Gainsboro
                        _ShadeCounter = 1
                    Else
                        Me.Detail.BackColor = System.Drawing.Color.White
                        _ShadeCounter = 0
                    End If
                    ' Only residents get an ID and an SSN or Location value. Other entity groups
                    ' print blanks in both columns.
                    If oResidentEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                        If Globals.GlobalSettings.UserOptions.DOCNumberOnCollectionsReport Then
                            Me.lblID.Text = oResidentEntity.DOCNumber
                        Else
                            Me.lblID.Text = oResidentEntity.ResidentIDString
                        End If
                        ' Only the location branch sets lblSSN visible. Otherwise the label keeps
                        ' the visibility that ShowSSN set.
                        If Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport Then
                            Me.lblSSN.Text = oResidentEntity.Location1
                            Me.lblSSN.Visible = True
                        Else
                            Me.lblSSN.Text = oResidentEntity.SocialSecurityID
                        End If
                    Else
                        Me.lblID.Text = ""
                        Me.lblSSN.Text = ""
                    End If
                    txtAccountName.Text = oResidentEntity.Name
                    ' In resident-only mode, rows whose counterpart is not a resident are hidden,
                    ' unless MoneyReceipts is set.
                    If _IsResidentOnly And Not _MoneyReceipts Then
                        If Not (oResidentEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident) Then
                            Me.Detail.Visible = False
                        Else
                            Me.Detail.Visible = True
                        End If
                    Else
                        Me.Detail.Visible = True
                    End If

                    ' PET Asmnt Debt Payment History report
                    If Me._Entities IsNot Nothing AndAlso _Entities.Count > 0 Then
                        Dim oEntityList As New FinancialEntityList()
                        ' A new list is empty, so this Find is always Nothing and the database is
                        ' queried once per row.
                        If oEntityList.Find(_Transaction.SecEntityID) Is Nothing Then
                            oEntityList.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)
                            oUserEntity = oEntityList.Find(_Transaction.SecEntityID)
                        End If

                        ' oUserEntity is reset to Nothing on each call. When the lookup finds
                        ' nothing, txtUser keeps the previous row's text. lblUserHDR is a page
                        ' header control, so its new text shows from the next header on.
                        If oUserEntity IsNot Nothing Then
                            Me.txtUser.Text = oUserEntity.Name
                            Me.lblUserHDR.Text = "Debt From"
                        End If
                    Else
                        ' Every transaction's UserID must be present in _Users, since DisplayName
                        ' is read from the Find result without a check.
                        Me.txtUser.Text = _Users.Find(CInt(_Transaction.UserID)).DisplayName
                    End If


                    ' the display adjust amount needs to be used to account for
                    ' the situation where a zero amount is allowed for a given
                    ' restriction.  in this case the correct amount is displayed by default
                    ' in the transaction object but the fund total displayed at the bottom
                    ' of the report ties directly to the display adjust amount extended by
                    ' a restricted entity
                    ' changed the behavior to use Transaction->AdjustAmount
                    ' so that we are showing the actual amount they paid rather than the
                    ' rest bill amount that they paid.
                    lAdjust = _Transaction.AdjustAmount(_Entity)

                    If _DebitTimeReport Then
                        ' The parent detail is matched on the row's OrigTransactionID.
                        oParentDetail = _ParentDetails.Find(1, _Transaction.OrigTransactionID)
                        If oParentDetail IsNot Nothing Then
                            ' The banking fee is taken off the magnitude, whatever the sign. For
                            ' example, 5000 with a fee of 150 becomes 4850, and -5000 becomes
                            ' -4850. ParentDetails must be filled by the caller for this to have
                            ' any effect.
                            If lAdjust > 0 Then
                                lAdjust = lAdjust - oParentDetail.BankingFee
                            Else
                                lAdjust = lAdjust + oParentDetail.BankingFee
                            End If
                        End If
                    End If

                    ' Fund totals are added before the visibility check. Rows hidden by the
                    ' resident-only rule therefore still count in the per-fund breakdown, but not
                    ' in _TotalCollected or _TotalItems.
                    If Not _FundTotalsHash.Contains(_Entity.EntityID) Then
                        ' The key is the current fund entity's ID. With a single fixed Entity
                        ' there is only one key, so the footer breakdown stays hidden.
                        _FundTotalsHash.Add(_Entity.EntityID, lAdjust)
                    Else
                        _FundTotalsHash(_Entity.EntityID) += lAdjust
                    End If

                    ' This short date is replaced below with the MM/dd/yyyy form, but only when
                    ' the row is visible.
                    lblDate.Text = _Transaction.DatePosted.ToShortDateString
                    lblBillClrAmount.Text = MoneyFormat(lAdjust)

                    ' for now just assume that the detail section will print
                    ' in the total collected figure
                    If Me.Detail.Visible Then
                        ' _TotalCollected is kept in hundredths. The formatted amount is read back
                        ' as a number and multiplied by 100, so a formatted 12.34 adds 1234. This
                        ' only counts rows that stay visible after the resident-only check.
                        _TotalCollected += CLng(MoneyFormat(lAdjust) * 100)
                        ' Counts printed rows only, so rows hidden by the resident-only check are
                        ' not included in the footer's item count.
                        _TotalItems += 1
                    End If

                Else
                    ' otherwise do not print the current detail
                    Me.Detail.Visible = False
                End If
            Else
                ' Repeated for each row, so the date sits in the hidden receipt column for every
                ' subtotal line.
                lblDate.Left = lblReceipt.Left
                lblDate.Text = _Transaction.DatePosted.ToShortDateString
                ' The sum was built by FetchData for this day and is cleared right after printing.
                ' FetchData must always run before this Format for each row.
                lblBillClrAmount.Text = MoneyFormat(_DailyTotal)
                _DailyTotal = 0
            End If

            ' The short date is parsed back with the same current culture that produced it. In a
            ' custom format the "/" is replaced by the culture's date separator, so the output is
            ' not fixed to slashes.
            If Me.Detail.Visible Then lblDate.Text = DateTime.Parse(Me.lblDate.Text).ToString("MM/dd/yyyy")

            ' When comments are off, the text is not filled and the label stays hidden through the
            ' ShowComments setter.
            If _ShowComments Then
                lblComment.Text = _Transaction.CommentOrig
            End If
        End If
    End Sub

    ''' <summary>
    ''' ActiveReports calls this before each Detail_Format. Setting EOF to True ends the detail
    ''' band.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As System.Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData

        ' see if there is any more data
        If _TransIndex < _TransCount Then
            eArgs.EOF = False

            ' In daily-subtotal mode one FetchData call covers a whole posting day. Every
            ' transaction of that day is added to _DailyTotal and _TotalCollected, and the loop
            ' stops just after the day's last row. _Transaction is left on that last row, so
            ' Detail_Format prints that row's date beside the day's sum.
            If bDailySubtotals Then
                Do While _TransIndex < _TransCount
                    _Transaction = _Transactions.Item(_TransIndex)

                    Dim oEntity As FinancialEntity
                    ' Unlike Detail_Format, this choice does not depend on transaction type. A row
                    ' whose counterpart is missing from _Residents adds nothing but still takes
                    ' part in the day boundary.
                    If _Transaction.PrimaryEntityID = _Entity.EntityID Then
                        oEntity = _Residents.Find(_Transaction.SecEntityID)
                    Else
                        oEntity = _Residents.Find(_Transaction.PrimaryEntityID)
                    End If

                    If oEntity IsNot Nothing Then
                        ' There is no MoneyReceipts exemption here, so in resident-only mode
                        ' non-resident rows are left out of the sums even when MoneyReceipts is
                        ' set. Subtotals use DisplayAdjustAmount and subtract no banking fee,
                        ' unlike the normal path.
                        If _IsResidentOnly Then
                            If (oEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident) Then
                                ' CLng rounds to nearest (ties to even) instead of truncating. So
                                ' a value like 12.34 that becomes 1233.9999… after * 100 is still
                                ' stored as 1234 hundredths.
                                _TotalCollected += CLng(CDbl(_Transaction.DisplayAdjustAmount(_Entity)) * 100)
                                _DailyTotal += CLng(_Transaction.DisplayAdjustAmount(_Entity) * 100)
                            End If
                        Else
                            _TotalCollected += CLng(CDbl(_Transaction.DisplayAdjustAmount(_Entity)) * 100)
                            _DailyTotal += CLng(_Transaction.DisplayAdjustAmount(_Entity) * 100)
                        End If
                    End If

                    _CurrentDay = _Transaction.DatePosted.ToShortDateString
                    ' A day ends when the next row's short date differs from this one's. The
                    ' index is moved past the current row before Exit Do because the increment
                    ' at the bottom of the loop is skipped. On the last row no look-ahead is
                    ' done, and the loop ends when _TransIndex reaches _TransCount.
                    If _TransIndex + 1 <> _TransCount Then
                        ' Grouping uses only adjacent rows, so the list must be in date order to
                        ' get one line per day. For rows dated A, A, B: the first call adds rows 0
                        ' and 1 and exits at index 2; the next call adds row 2 and ends at the
                        ' count.
                        _NextDay = _Transactions.Item(_TransIndex + 1).DatePosted.ToShortDateString
                        If _NextDay <> _CurrentDay Then
                            _TransIndex += 1
                            Exit Do
                        End If
                    Else
                    End If

                    _TransIndex += 1
                Loop
            Else
                ' In normal mode each call returns exactly one row and moves the index forward by
                ' one.
                _Transaction = CType(_Transactions.Item(_TransIndex), Transaction)
                _TransIndex += 1
            End If

            ' When Entities is set, the fund entity is chosen per row: first by the secondary ID,
            ' then by the primary ID. If neither is found, _Entity is Nothing and Detail_Format
            ' changes no controls for that row.
            If Entities IsNot Nothing Then
                _Entity = Entities.Find(_Transaction.SecEntityID)
                If _Entity Is Nothing Then _Entity = Entities.Find(_Transaction.PrimaryEntityID)
            End If
        Else
            ' Clearing _Transaction makes any further Detail_Format call do nothing.
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' In normal mode this sum comes from visible rows after fee deduction. In subtotal mode it
        ' comes from DisplayAdjustAmount for each counted row, in hundredths in both cases.
        lblTotalCollect.Text = MoneyFormat(_TotalCollected)

        If Not _bDailySubtotals Then
            ' Subtotal rows stand for days, not items, so no count is shown in that mode.
            lblItems.Text = CStr(_TotalItems) & " item(s)"
        Else
            lblItems.Text = ""
        End If

        ' The fund breakdown and its page break appear only when more than one fund key was
        ' collected. Several keys can only arise when Entities is set, because FetchData then
        ' takes _Entity from Entities. That is why each key's name is looked up there. Hashtable
        ' key order is not sorted.
        If _FundTotalsHash.Keys.Count > 1 Then
            Me.pgBrkCollectionsSummary.Enabled = True
            Dim lkey As Long
            Dim iIndex As Integer = 0
            For Each lkey In _FundTotalsHash.Keys
                If iIndex > 0 Then
                    lblCollections.Text &= vbCrLf
                    lblFundNames.Text &= vbCrLf
                    lblCollections.Text &= MoneyFormat(CLng(_FundTotalsHash(lkey)))
                    lblFundNames.Text &= _Entities.Find(lkey).Name
                    ' Each extra fund adds one text line, so both labels grow by 0.188 in per
                    ' line. For example, three funds make them 0.1875 + 2 × 0.188 = 0.5635 in
                    ' tall.
                    Me.lblCollections.Size = New System.Drawing.SizeF(Me.lblCollections.Size.Width, Me.lblCollections.Size.Height + 0.188)
                    Me.lblFundNames.Size = New System.Drawing.SizeF(Me.lblFundNames.Size.Width, Me.lblFundNames.Size.Height + 0.188)
                Else
                    ' The first fund replaces the label text instead of appending, which clears
                    ' any earlier text.
                    lblCollections.Text = MoneyFormat(CLng(_FundTotalsHash(lkey)))
                    lblFundNames.Text = _Entities.Find(lkey).Name
                End If
                iIndex += 1
            Next
        Else
            ' With zero or one fund key, the breakdown headers and values are hidden and the page
            ' break stays disabled, as the designer left it.
            Me.lblCollectionsHDR.Visible = False
            Me.lblCollections.Visible = False
            Me.lblFundNamesHDR.Visible = False
            Me.lblFundNames.Visible = False
        End If

    End Sub
End Class
