' Prints one resident's transaction history as a landscape section report with no bound data
' source. The caller assigns Resident, Transactions, Journal and the display flags before the run.
' FetchData then hands the transactions to Detail_Format one at a time. The report header fills in
' the title, the resident's name, location, account balances and optional photo, and the page
' header repeats the column headings and, depending on user options, the resident block on later
' pages. For each transaction, Detail_Format decides whether the row shows, which amount column it
' fills and what comment it carries, and asks BalanceAfter for the balance as rebuilt from the
' journal. Page number, row shading and running total live in fields shared by the format events,
' so they rely on the engine's header, detail, footer order.
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports System.Text

Public Class rptResTransextra
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The list whose order is the print order. Each row's balance is computed on its own from
    ''' dates and IDs, so reordering the list does not change any row's balance.
    ''' </summary>
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' Journal entries that BalanceAfter scans to back out postings made after each row. It starts
    ''' empty, and with no entries every row shows the accounts' current balance totals.
    ''' </summary>
    Private _Journal As New JournalList
    ''' <summary>
    ''' The row that FetchData hands to Detail_Format. It becomes Nothing once the enumerator runs
    ''' out.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Created only in the Transactions setter and advanced only by FetchData.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Holds the detail records of every listed transaction. Detail_Format reads a row's depositor
    ''' name and address from here.
    ''' </summary>
    Private _TransactionDetails As New TransactionDetailList
    Private _Resident As FinancialEntity
    Private _tempTransactions As New TransactionList
    ''' <summary>
    ''' Running sum of WriteAmount. ReportFooter_Format writes it into lblTotalAmount.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Chooses BalanceAfter's formula and the balance column heading. True gives the spending
    ''' balance, and the default False also subtracts the debt to give the release balance.
    ''' </summary>
    Private _DisplaySpendingBalance As Boolean = False
    ''' <summary>
    ''' When False, the Bill Amount and Bill Collect columns are hidden in both the heading and the
    ''' rows, and the comment column moves left into their place.
    ''' </summary>
    Private _ShowDebtColumn As Boolean = True
    Private _BankAccounts As New BankAccountList
    Private _BankAccountIDs As New ArrayList
    ''' <summary>
    ''' Flips after each visible row so backgrounds alternate between Gainsboro and white.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Page counter shared by the page header and page footer events. It is 0 only while the first
    ''' page is being laid out.
    ''' </summary>
    Private _iPageNumber As Long = 0
    ''' <summary>
    ''' Shown large in the report header and again in lblTitlePerPage on pages after the first.
    ''' </summary>
    Private _sTitle As String = ""
    ''' <summary>
    ''' While this stays empty, lblSubTitle remains hidden.
    ''' </summary>
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to each section's Format event.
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHDRComment As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHDRBillAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalanceHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHDRBillCollect As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtResName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtResLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private picResident As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBillAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblBillClrAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A PageCount summary field, so it prints the total page count right after the footer's "Page
    ''' n of " text.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Designed hidden, inside a report footer that is itself designed hidden.
    ''' </summary>
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Read on every row by BalanceAfter and Detail_Format, so it must be set before the report
    ''' runs.
    ''' </summary>
    Public Property ShowSpendingBalance() As Boolean
        Get
            Return _DisplaySpendingBalance
        End Get
        Set(ByVal value As Boolean)
            _DisplaySpendingBalance = value
        End Set
    End Property
    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
            ' Accounts are loaded when the resident is assigned because BalanceAfter reads them
            ' through GetAccounts on every row. Detail_Format uses _Resident without a Nothing
            ' check, so a resident must be set whenever there are transactions.
            _Resident.LoadAccounts()
        End Set
    End Property

    ''' <summary>
    ''' BalanceAfter matches these entries to the resident's accounts by AccountID. Entries for
    ''' other accounts are ignored.
    ''' </summary>
    Public Property Journal() As JournalList
        Get
            Return _Journal
        End Get
        Set(ByVal value As JournalList)
            _Journal = value
        End Set
    End Property
    ''' <summary>
    ''' Assign this after Resident, because every row's formatting reads the resident's accounts and
    ''' EntityID.
    ''' </summary>
    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
            ' The enumerator and detail list are built here, so changing the list after assignment
            ' is not seen by FetchData. The details are fetched in one query for the whole list,
            ' and Detail_Format looks them up by transaction ID.
            _TransactionEnumerator = _Transactions.GetEnumerator
            _TransactionDetails.DBFind(_Transactions, TransactionDetailList.DBFindListEnum.ByTransactionID)
        End Set
    End Property
    Public Property ShowDebtColumn() As Boolean
        Get
            Return _ShowDebtColumn
        End Get
        Set(ByVal value As Boolean)
            _ShowDebtColumn = value
        End Set
    End Property
    Public Property BankAccounts() As BankAccountList
        Get
            Return _BankAccounts
        End Get
        Set(ByVal value As BankAccountList)
            _BankAccounts = value
            ' IDs are appended to the existing list, so setting this property twice keeps the
            ' first set's IDs as well.
            Dim ba As BankAccount
            ' Loops over the property, which now returns the list just stored.
            For Each ba In BankAccounts
                _BankAccountIDs.Add(ba.BankAccountID)
            Next
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The document name follows the title, so exports and print jobs carry the same name.
            Document.Name = value
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the sections and controls only. No data is read until Resident and Transactions are
    ''' assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResTransextra))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBillClrAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRComment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRBillCollect = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtResName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtResLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picResident = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDRComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDRBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDRBillCollect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtComment, Me.lblReceipt, Me.lblType, Me.lblDate, Me.lblBillAmount, Me.lblBillClrAmount, Me.lblAmount, Me.lblBalance})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        Me.Detail.RepeatToFill = True
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 4.0!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "vertical-align: top"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.0!
        Me.txtComment.Width = 3.375!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0.0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.625!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "CredPay"
        Me.lblType.Top = 0.0!
        Me.lblType.Width = 0.75!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "12/22/2016"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.75!
        '
        'lblBillAmount
        '
        Me.lblBillAmount.Height = 0.2!
        Me.lblBillAmount.Left = 2.4375!
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.Style = "text-align: right"
        Me.lblBillAmount.Text = "$99999.99"
        Me.lblBillAmount.Top = 0.0!
        Me.lblBillAmount.Width = 0.6875!
        '
        'lblBillClrAmount
        '
        Me.lblBillClrAmount.Height = 0.2!
        Me.lblBillClrAmount.Left = 3.1875!
        Me.lblBillClrAmount.Name = "lblBillClrAmount"
        Me.lblBillClrAmount.Style = "text-align: right"
        Me.lblBillClrAmount.Text = "$99999.99"
        Me.lblBillClrAmount.Top = 0.0!
        Me.lblBillClrAmount.Width = 0.7291667!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.Left = 7.4375!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "$99999.99"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.6875!
        '
        'lblBalance
        '
        Me.lblBalance.Height = 0.2!
        Me.lblBalance.Left = 8.1875!
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Style = "text-align: right"
        Me.lblBalance.Text = "$99999.99"
        Me.lblBalance.Top = 0.0!
        Me.lblBalance.Width = 0.688!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.9256945!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.3125!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.70425!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.552!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5625!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.7355!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.052!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.3605!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.1145!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.3605!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.2395!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.4855!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.2395!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.3605!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3645!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.4855!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3645!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.4855!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.2395!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.3605!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.2395!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.4855!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.1145!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.298!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.052!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount})
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.5!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Visible = False
        Me.lblTotalAmount.Width = 0.875!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label11, Me.lblTitlePerPage, Me.Label6, Me.lblHDRComment, Me.Label9, Me.Label13, Me.lblHDRBillAmount, Me.lblBalanceHdr, Me.lblHDRBillCollect, Me.Line3, Me.Line2, Me.txtResName, Me.txtResLocation, Me.txtBalance, Me.txtAcct, Me.picResident})
        Me.PageHeader.Height = 1.853472!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 1.4375!
        Me.Shape14.Width = 9.0!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 1.625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-weight: bold; text-align: center"
        Me.Label11.Text = "Type"
        Me.Label11.Top = 1.4375!
        Me.Label11.Width = 0.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.0!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 1.062!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 8.906!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: left"
        Me.Label6.Text = "Receipt"
        Me.Label6.Top = 1.4375!
        Me.Label6.Width = 0.6355!
        '
        'lblHDRComment
        '
        Me.lblHDRComment.Height = 0.2!
        Me.lblHDRComment.HyperLink = Nothing
        Me.lblHDRComment.Left = 4.0!
        Me.lblHDRComment.Name = "lblHDRComment"
        Me.lblHDRComment.Style = "font-weight: bold"
        Me.lblHDRComment.Text = "Comment"
        Me.lblHDRComment.Top = 1.4375!
        Me.lblHDRComment.Width = 1.4375!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 7.4375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-weight: bold; text-align: right"
        Me.Label9.Text = "Adjust"
        Me.Label9.Top = 1.4375!
        Me.Label9.Width = 0.6875!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.875!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 1.4375!
        Me.Label13.Width = 0.75!
        '
        'lblHDRBillAmount
        '
        Me.lblHDRBillAmount.Height = 0.375!
        Me.lblHDRBillAmount.HyperLink = Nothing
        Me.lblHDRBillAmount.Left = 2.5625!
        Me.lblHDRBillAmount.Name = "lblHDRBillAmount"
        Me.lblHDRBillAmount.Style = "font-weight: bold; text-align: right"
        Me.lblHDRBillAmount.Text = "Bill Amount"
        Me.lblHDRBillAmount.Top = 1.4375!
        Me.lblHDRBillAmount.Width = 0.5625!
        '
        'lblBalanceHdr
        '
        Me.lblBalanceHdr.Height = 0.375!
        Me.lblBalanceHdr.HyperLink = Nothing
        Me.lblBalanceHdr.Left = 8.3125!
        Me.lblBalanceHdr.Name = "lblBalanceHdr"
        Me.lblBalanceHdr.Style = "font-weight: bold; text-align: right"
        Me.lblBalanceHdr.Text = "Spend Balance"
        Me.lblBalanceHdr.Top = 1.4375!
        Me.lblBalanceHdr.Width = 0.5625!
        '
        'lblHDRBillCollect
        '
        Me.lblHDRBillCollect.Height = 0.375!
        Me.lblHDRBillCollect.HyperLink = Nothing
        Me.lblHDRBillCollect.Left = 3.4375!
        Me.lblHDRBillCollect.Name = "lblHDRBillCollect"
        Me.lblHDRBillCollect.Style = "font-weight: bold; text-align: right"
        Me.lblHDRBillCollect.Text = "Bill Collect"
        Me.lblHDRBillCollect.Top = 1.4375!
        Me.lblHDRBillCollect.Width = 0.5!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.4375!
        Me.Line3.Width = 9.0!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 9.0!
        Me.Line3.Y1 = 1.4375!
        Me.Line3.Y2 = 1.4375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.8125!
        Me.Line2.Width = 9.0!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 9.0!
        Me.Line2.Y1 = 1.8125!
        Me.Line2.Y2 = 1.8125!
        '
        'txtResName
        '
        Me.txtResName.Height = 0.3125!
        Me.txtResName.Left = 1.361!
        Me.txtResName.Name = "txtResName"
        Me.txtResName.Style = "font-size: 16pt; text-align: center; ddo-char-set: 1"
        Me.txtResName.Text = "198712312:  JOHN DOE"
        Me.txtResName.Top = 0.062!
        Me.txtResName.Width = 6.1875!
        '
        'txtResLocation
        '
        Me.txtResLocation.Height = 0.25!
        Me.txtResLocation.Left = 1.361!
        Me.txtResLocation.Name = "txtResLocation"
        Me.txtResLocation.Style = "font-size: 12pt; text-align: center; ddo-char-set: 1"
        Me.txtResLocation.Text = "BLDG A  WING B ROOM C BUNK 3"
        Me.txtResLocation.Top = 0.3745!
        Me.txtResLocation.Width = 6.1875!
        '
        'txtBalance
        '
        Me.txtBalance.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBalance.Height = 0.25!
        Me.txtBalance.Left = 5.535959!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtBalance.Text = "Balance"
        Me.txtBalance.Top = 0.729!
        Me.txtBalance.Width = 0.875!
        '
        'txtAcct
        '
        Me.txtAcct.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAcct.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAcct.Height = 0.25!
        Me.txtAcct.Left = 2.562!
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtAcct.Text = "Account Name"
        Me.txtAcct.Top = 0.729!
        Me.txtAcct.Width = 2.973958!
        '
        'picResident
        '
        Me.picResident.Height = 0.8125!
        Me.picResident.ImageData = Nothing
        Me.picResident.Left = 7.812!
        Me.picResident.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picResident.Name = "picResident"
        Me.picResident.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picResident.Top = 0.166!
        Me.picResident.Width = 0.90625!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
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
        Me.Line1.Height = 0.0!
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
        Me.lblPrintDate.Width = 1.125!
        '
        'rptResTransextra
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.90625!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
                " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
                "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDRComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDRBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDRBillCollect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The footer formats after the page header on the same page. PageHeader_Format therefore
        ' sees 0 on the first page and the count of finished pages after that. txtPageCount adds
        ' the total after "of ".
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date at format time, in the current culture's short date pattern.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' This is reset so a second run of the same instance numbers pages from 1 and treats its
        ' first page as the first page again.
        _iPageNumber = 0
        ' Runs once per report run, before any section formats.
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Shading restarts with white at the top of every page.
        _Shade = False
        lblTitlePerPage.Text = _sTitle
        ' On the first page neither branch runs, so the resident block keeps its designed
        ' visibility. On later pages the ShowSubheaderOnPage2PlusOfReports option decides whether
        ' that block repeats or is dropped.
        If _iPageNumber > 0 AndAlso Globals.GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports("") Then
            lblTitlePerPage.Visible = True
            txtResName.Visible = True
            txtResLocation.Visible = True
            txtAcct.Visible = True
            txtBalance.Visible = True
            picResident.Visible = True
        ElseIf _iPageNumber > 0 AndAlso Not Globals.GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports("") Then
            lblTitlePerPage.Visible = True
            txtResName.Visible = False
            txtResLocation.Visible = False
            txtAcct.Visible = False
            txtBalance.Visible = False
            picResident.Visible = False
            ' This collapses the header when the resident block is hidden on later pages. It is
            ' not restored for the rest of the run.
            PageHeader.Height = 0.03F
        End If
        ' The first page header always prints. Later page headers print only when the
        ' ShowReportHeaderFooter option is on.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        If Not _ShowDebtColumn Then
            lblHDRBillCollect.Visible = False
            lblHDRBillAmount.Visible = False
            ' With the debt columns hidden, the comment column moves into their place.
            ' Detail_Format moves txtComment the same way so rows stay under their heading.
            lblHDRComment.Location = lblHDRBillAmount.Location
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label, so only a non-empty SubTitle appears under the title.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
        ' The resident fields sit in the page header but are filled only here, once per run, and
        ' their text carries over to every later page header. With no resident they keep their
        ' design-time placeholder text.
        If _Resident IsNot Nothing Then
            txtResName.Text = _Resident.DisplayName
            ' The four location parts are joined with single spaces, so empty parts leave extra
            ' spaces.
            txtResLocation.Text = _Resident.Location1 & " " & _Resident.Location2 & " " & _Resident.Location3 & " " & _Resident.Location4
            Dim sbBalances As New StringBuilder
            Dim sbAccounts As New StringBuilder
            ' The two builders are filled in step so account names and balances line up in their
            ' side-by-side boxes.
            ReportFunctions.BuildAccountBalanceList(_Resident, sbAccounts, sbBalances, Nothing)
            txtAcct.Text = sbAccounts.ToString
            txtBalance.Text = sbBalances.ToString
            ' A missing or unreadable photo is ignored and leaves the picture empty rather than
            ' stopping the report.
            Try
                ' With shared folders allowed, the photo is read from the configured photo folder
                ' on disk. Otherwise the same file name is fetched through SharedDocument.
                If Globals.GlobalSettings.UserOptions.ResidentPhotosEnabled("") Then
                    If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                        If _Resident.PhotoFile.Length > 0 Then
                            Using bmp As New Bitmap(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.PhotoFolder(""), _Resident.PhotoFile))
                                ' The image is copied into a new Bitmap so the picture still holds
                                ' an image after the Using block disposes the one loaded from the
                                ' file.
                                picResident.Image = New Bitmap(bmp)
                            End Using
                        Else
                            ' With no photo file on record, the photo is looked up as the booking
                            ' ID plus ".jpg".
                            Using bmp As New Bitmap(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.PhotoFolder(""), _Resident.BookingID & ".jpg"))
                                picResident.Image = New Bitmap(bmp)
                            End Using
                        End If
                    Else
                        If _Resident.PhotoFile.Length > 0 Then
                            picResident.Image = New Bitmap(SharedDocument.GetDataByNameAndType(_Resident.PhotoFile, SharedDocument.FileTypes.PhotoFolder))
                        Else
                            picResident.Image = New Bitmap(SharedDocument.GetDataByNameAndType(_Resident.BookingID & ".jpg", SharedDocument.FileTypes.PhotoFolder))
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' After the last row FetchData leaves _Transaction as Nothing, so that final call changes
        ' no control.
        If _Transaction IsNot Nothing Then
            ' The controls are reused for every row, so visibility, colour and the bill fields are
            ' reset before each transaction is shown.
            Detail.Visible = True
            lblReceipt.Text = CStr(_Transaction.TransactionID)
            lblAmount.ForeColor = Color.Black
            lblBillAmount.Text = ""
            lblBillClrAmount.Text = ""
            lblType.Text = _Transaction.DisplayType(_Resident)
            ' Every row first gets its adjust amount here. The second Select below blanks it for
            ' bill, transfer, encumbrance, lien, release and write-off kinds.
            lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)
            ' This Select only decides whether the row shows. The Invoice check further down can
            ' still hide a row shown here.
            Select Case _Transaction.Type
                Case Transaction.TransactionType.Bill
                    ' And binds tighter than Or here. A bill row is hidden when it is a standard
                    ' or recurring bill whose primary entity is not this resident, or when it is
                    ' any court cost, fine, bond or restitution bill.
                    If Not (_Transaction.PrimaryEntityID = _Resident.EntityID) And (_Transaction.Type = Transaction.TransactionType.Bill And (_Transaction.BillType = Transaction.BillTypeEnum.SalesFees Or _Transaction.BillType = Transaction.BillTypeEnum.Recurring)) Or (_Transaction.Type = Transaction.TransactionType.Bill AndAlso (_Transaction.BillType = Transaction.BillTypeEnum.CourtCost Or _Transaction.BillType = Transaction.BillTypeEnum.Fine Or _Transaction.BillType = Transaction.BillTypeEnum.Bond Or _Transaction.BillType = Transaction.BillTypeEnum.Restitution)) Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                ' Held-funds transfers never show.
                Case Transaction.TransactionType.HeldFundsXFER
                    Detail.Visible = False
                ' Deposits, and their voids below, are hidden only when their AddType is Transfer.
                Case Transaction.TransactionType.Deposit
                    If _Transaction.AddType = Transaction.AddTypeEnum.Transfer Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                Case Transaction.TransactionType.DepositVoid
                    If _Transaction.AddType = Transaction.AddTypeEnum.Transfer Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                ' Bill payment voids and bill voids are hidden for the same four bill types as in
                ' the Bill case: court cost, fine, bond and restitution.
                Case Transaction.TransactionType.BillPaymentVoid
                    If _Transaction.BillType = Transaction.BillTypeEnum.CourtCost Or _Transaction.BillType = Transaction.BillTypeEnum.Fine Or _Transaction.BillType = Transaction.BillTypeEnum.Bond Or _Transaction.BillType = Transaction.BillTypeEnum.Restitution Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                Case Transaction.TransactionType.BillVoid
                    If _Transaction.BillType = Transaction.BillTypeEnum.CourtCost Or _Transaction.BillType = Transaction.BillTypeEnum.Fine Or _Transaction.BillType = Transaction.BillTypeEnum.Bond Or _Transaction.BillType = Transaction.BillTypeEnum.Restitution Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                ' BillPayment is the only type tested here, and any other type not listed above is
                ' always shown.
                Case Else
                    If _Transaction.Type = Transaction.TransactionType.BillPayment AndAlso (_Transaction.BillType = Transaction.BillTypeEnum.CourtCost Or _Transaction.BillType = Transaction.BillTypeEnum.Fine Or _Transaction.BillType = Transaction.BillTypeEnum.Bond Or _Transaction.BillType = Transaction.BillTypeEnum.Restitution) Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
            End Select
            ' Chooses the amount column. For example, a Bill row blanks Adjust and puts
            ' WriteAmount under Bill Amount and ClrAmount under Bill Collect, while a Fee row
            ' keeps its adjust amount but in red.
            Select Case _Transaction.Type
                Case Transaction.TransactionType.Fee
                    lblAmount.ForeColor = Color.Red
                Case Transaction.TransactionType.Bill, Transaction.TransactionType.BillVoid, Transaction.TransactionType.DebtCollect, Transaction.TransactionType.DebtCollectReversal, Transaction.TransactionType.ResidentDebtTransfer, Transaction.TransactionType.ResidentDebtTransferVoid
                    lblAmount.Text = ""
                    lblBillAmount.Text = modGeneral.MoneyFormat(_Transaction.WriteAmount)
                    lblBillClrAmount.Text = modGeneral.MoneyFormat(_Transaction.ClrAmount)
                Case Transaction.TransactionType.Transfer, Transaction.TransactionType.ComboTransactionVoid, Transaction.TransactionType.Encumbrance, Transaction.TransactionType.EncumbranceReversal, Transaction.TransactionType.Lien, Transaction.TransactionType.LienReversal
                    lblAmount.Text = ""
                Case Transaction.TransactionType.ResidentRelease
                    lblAmount.Text = ""
                Case Transaction.TransactionType.BillWriteOff
                    lblAmount.Text = ""
            End Select
            ' A row with no detail record keeps only its own comment text.
            Dim transDetail As TransactionDetail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)
            txtComment.Text = _Transaction.DisplayComment(_Resident.EntityID)
            lblDate.Text = _Transaction.DatePosted.ToShortDateString
            If transDetail IsNot Nothing Then
                ' The depositor address is added only with a non-empty depositor name, so an
                ' address with no name never prints.
                If transDetail.DepositorName <> "" Then
                    txtComment.Text &= vbCrLf & "Paid By: " & transDetail.DepositorName & vbCrLf & transDetail.DepositorAddress
                End If
            End If
            ' Invoice rows never show a balance. Every other row gets one from BalanceAfter.
            Select Case _Transaction.Type
                Case Transaction.TransactionType.Invoice
                    lblBalance.Text = ""
                    ' Invoices with a zero amount are hidden. Invoices that are collect invoices
                    ' get a "*" before the receipt number.
                    If _Transaction.WriteAmount = 0 Then
                        Detail.Visible = False
                    Else
                        Dim invoices As New InvoiceList
                        ' This lookup runs once for each invoice row with a non-zero WriteAmount.
                        invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _Transaction.InvoiceID)
                        If invoices.Count > 0 AndAlso invoices(0).IsCollect Then
                            lblReceipt.Text = "*" & lblReceipt.Text
                        End If
                    End If
                Case Else
                    ' For adjustments, the resident's adjust amount is added back on top of the
                    ' rebuilt balance.
                    If _Transaction.Type = Transaction.TransactionType.ComboAdjustment OrElse (_Transaction.Type = Transaction.TransactionType.ComboTransaction AndAlso _Transaction.ComboType = Transaction.ComboTypeEnum.Adjustment) Then
                        lblBalance.Text = modGeneral.MoneyFormat(BalanceAfter(_Transaction) + _Transaction.AdjustAmount(_Resident))
                    Else
                        lblBalance.Text = modGeneral.MoneyFormat(BalanceAfter(_Transaction))
                    End If
            End Select
            If _DisplaySpendingBalance Then
                lblBalanceHdr.Text = "Spend Balance"
            Else
                lblBalanceHdr.Text = "Release Balance"
            End If
            If Not _ShowDebtColumn Then
                lblBillAmount.Visible = False
                lblBillClrAmount.Visible = False
                txtComment.Location = lblBillAmount.Location
            End If
            ' WriteAmount is added for every transaction, including rows hidden above.
            _TotalAmount += _Transaction.WriteAmount
            ' Shading flips only on visible rows, so hidden rows do not break the alternating
            ' bands.
            If Detail.Visible Then
                If _Shade Then
                    Detail.BackColor = Color.Gainsboro
                Else
                    Detail.BackColor = Color.White
                End If
                _Shade = Not _Shade
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the balance as it stood just after the given transaction. It starts from the
    ''' accounts' current balances and backs out every journal entry posted later. The result is in
    ''' the same Long units as the account balances and is passed to MoneyFormat.
    ''' </summary>
    Private Function BalanceAfter(ByVal Transaction As Transaction) As Long
        Dim lngSpendChange As Long
        Dim lngDebtChange As Long
        Dim lngBalance As Long
        Dim lngDebt As Long
        Dim entry As JournalEntry
        Dim acct As Account
        Dim accounts As AccountList = _Resident.GetAccounts
        For Each acct In accounts
            ' Only account numbers 2000, 1200 and 2100 take part. 2000 and 2100 add to lngBalance,
            ' and 1200 adds to lngDebt.
            If acct.AccountNumber = 2000 Or acct.AccountNumber = 1200 Or acct.AccountNumber = 2100 Then
                If acct.AccountNumber = 2000 Or acct.AccountNumber = 2100 Then
                    lngBalance += acct.Balance
                Else
                    lngDebt += acct.Balance
                End If
                ' The whole journal is scanned once for each matching account, so each row's cost
                ' grows with accounts times entries. A transaction's own entries are never backed
                ' out. For example, for transaction 50, a same-day entry from transaction 51 is
                ' removed while entries from 50 and 49 stay, so the row's balance includes its own
                ' postings.
                For Each entry In _Journal
                    ' An entry counts as later than the transaction when it has a later posting
                    ' date and a different ID, or the same date and a higher ID. Within one day,
                    ' ID order stands in for posting order.
                    If entry.AccountID = acct.AccountID And (entry.DatePosted > Transaction.DatePosted And Not (entry.TransactionID = Transaction.TransactionID) Or entry.DatePosted = Transaction.DatePosted And entry.TransactionID > Transaction.TransactionID) Then
                        ' For 2000 and 2100, a later credit raised the balance and a later debit lowered
                        ' it, so lngSpendChange holds the net rise since the transaction. Example:
                        ' balance 5000, one later credit of 1000 and debit of 0 gives a change of
                        ' 1000 and a spending balance of 4000.
                        If acct.AccountNumber = 2000 Or acct.AccountNumber = 2100 Then
                            lngSpendChange -= entry.DBAmount
                            lngSpendChange += entry.CRAmount
                        Else
                            ' For account 1200 the signs are reversed: a later debit raised the
                            ' debt and a later credit lowered it, so lngDebtChange holds the net
                            ' rise in debt since the transaction.
                            lngDebtChange -= entry.CRAmount
                            lngDebtChange += entry.DBAmount
                        End If
                    End If
                Next
            End If
        Next
        ' The spending balance backs out later changes only. The release balance also subtracts
        ' the debt as it stood then. Example: balance 5000, change 1000, debt 300, debt change 100
        ' gives 5000 - 1000 - (300 - 100) = 3800.
        If _DisplaySpendingBalance Then
            Return lngBalance - lngSpendChange
        Else
            Return lngBalance - lngSpendChange - (lngDebt - lngDebtChange)
        End If
    End Function

    ''' <summary>
    ''' This report has no data source and is driven from the enumerator set in the Transactions
    ''' setter. Transactions must be assigned before the run, or MoveNext is called on Nothing. At
    ''' the end, _Transaction is cleared so Detail_Format draws nothing.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            ' With EOF set, the detail loop ends. An empty list reaches this branch on the first
            ' call, so no detail rows print.
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' The total is in the same units MoneyFormat takes for the row amounts. Because the footer
        ' and label are designed hidden, the text shows only if they are made visible.
        lblTotalAmount.Text = modGeneral.MoneyFormat(_TotalAmount)
    End Sub

End Class
