' Builds a printed summary of transactions in two groups, funds received by residents and then
' funds disbursed from them, as an unbound ActiveReports section report. The caller sets Data, the
' two balances, Title and SubTitle before running the report. ReportStart resets the page counter,
' the category and the name enumerator. Each FetchData call then hands out the next distinct
' transaction name, first for ToInmate and then for FromInmate. Detail_Format sums debits, credits
' and net for that name and category straight from Data. GroupFooter_Format sums per category and
' ReportFooter_Format sums across all rows. Category is state shared by FetchData and every Format
' handler, and the group break comes from the "Recieved" field that FetchData sets.
Imports libLockdown

Public Class rptTransactionsByCategorySummary
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The sums in this report filter only by name, sign and category. None of them filter by these
    ''' type lists.
    ''' </summary>
    Public Shared CashTransactionTypes As New List(Of Transaction.TransactionType) From {
        Transaction.TransactionType.Deposit_Cash,
        Transaction.TransactionType.Deposit_Check,
        Transaction.TransactionType.Deposit_Fund7,
        Transaction.TransactionType.Deposit_Money_Order,
        Transaction.TransactionType.Deposit_Other,
        Transaction.TransactionType.DisburseFundIssued,
        Transaction.TransactionType.DisburseFundVoidLastCheck,
        Transaction.TransactionType.Release_Debit_Check_Issued,
        Transaction.TransactionType.Release_Debit_Check_Issued_VOID,
        Transaction.TransactionType.TransferInmateToInmate,
        Transaction.TransactionType.TransferInmateToInmateReversed
    }
    Public Shared StatusTransactionTypes As New List(Of Transaction.TransactionType) From {
                    Transaction.TransactionType.Status_Change_Status_7_MDOC,
                    Transaction.TransactionType.Status_Change_Status_7_MDOC_Reversed,
                    Transaction.TransactionType.Status_Change_Status_1_Accredited_Agent_Release,
                    Transaction.TransactionType.Status_Change_Status_1_Accredited_Agent_Release_VOID,
                    Transaction.TransactionType.Status_Change_Released,
                    Transaction.TransactionType.Status_Change_Released_VOID
                    }
    Public Shared FundTransactions As New List(Of Transaction.TransactionType) From {
        Transaction.TransactionType.FundTransfer,
        Transaction.TransactionType.FundTransferReversed
    }
    Structure ResidentInfo
        Public ResidentID As String
        Public ResidentName As String
        Public Location As String
        Public BookingID As String
    End Structure
    Private _TotalCollected As Long
    Private _SubTotalCollected As Long
    Private _TotalItems As Long
    Private _SubTotalItems As Long
    Private _TransactionGroup As String
    Private _ShowGroup As Boolean = True
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Holds the transaction name FetchData produced last. Detail_Format prints it and uses it as
    ''' the key for that row's sums.
    ''' </summary>
    Private _CurrentGroup As String
    ''' <summary>
    ''' Rebuilt by StartNames for each category. FetchData advances the enumerator by one name per
    ''' detail row.
    ''' </summary>
    Private TransactionNames As List(Of String)
    Private TransactionNamesEnumerator As List(Of String).Enumerator
    ''' <summary>
    ''' Selects which category FetchData walks and Detail_Format sums. It starts at ToInmate,
    ''' switches once to FromInmate during a run, and ReportStart resets it for the next run.
    ''' </summary>
    Private Category As TransactionsByCategoryType = TransactionsByCategoryType.ToInmate
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents GroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As Global.GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents GroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblGrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblItems As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private _Data As List(Of TransactionsByCategoryReportData)
    Public Property Data As List(Of TransactionsByCategoryReportData)
        Get
            Return _Data
        End Get
        Set
            _Data = Value
            ' Distinct and sorted, so each name prints once per category in alphabetical order.
            ' The same name can still appear under both categories. Setting Data resets the
            ' enumerator, as ReportStart does again, so Data must be set before the report runs. A
            ' Nothing value throws here.
            StartNames(TransactionsByCategoryType.ToInmate)
        End Set
    End Property
    ''' <summary>
    ''' The names of one category, distinct and sorted, with the enumerator set before the first.
    ''' </summary>
    Private Sub StartNames(ByVal Type As TransactionsByCategoryType)
        ' For example, ToInmate rows named Deposit, Canteen and Deposit give the list Canteen,
        ' Deposit. Rows of the other category are ignored.
        TransactionNames = (From F As TransactionsByCategoryReportData In _Data Where F.ToInmate = Type Select F.TransactionName).Distinct().OrderBy(Function(f) f).ToList()
        ' List(Of T).Enumerator is a structure, so it is kept in a field and MoveNext is called on
        ' that field directly. A copy in a local would advance only the copy. Changing
        ' TransactionNames after this point would make the next MoveNext throw.
        TransactionNamesEnumerator = TransactionNames.GetEnumerator
    End Sub
    Private _GroupCount As Long
    Private _GroupAmount As Long
    Private _Transaction As TransactionsByCategoryReportData
    Public Property UseBookingID As Boolean = False
    ''' <summary>
    ''' Shown in the report header through MoneyFormat. This class never computes it from Data.
    ''' </summary>
    Public Property StartingBalance As Long
    Public Property EndingBalance As Long
    Private WithEvents Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents lblGroupTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblTransactionName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDebits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblEndingFundBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalDebits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGroupDebits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGroupCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGroupSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblStartingFundBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape

    ''' <summary>
    ''' Counts footers formatted so far. PageHeader_Format reads it to tell the first page from
    ''' later ones.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(Value As String)
            _sTitle = Value
            ' The title also becomes the document name.
            Me.Document.Name = Value
        End Set
    End Property

    Private _sSubTitle As String = ""
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Private _isResidentDebtBilling As Boolean = False
    Public Property ResidentDebtBilling As String
        Get

            Return _isResidentDebtBilling
        End Get
        Set(ByVal Value As String)

            _isResidentDebtBilling = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds every section and control. Assigning the WithEvents fields is what attaches the
    ''' Format handlers below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTransactionsByCategorySummary))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblTransactionName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStartingFundBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblGrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndingFundBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDebits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblGroupTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupDebits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblTransactionName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartingFundBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndingFundBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDebits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupDebits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTransactionName, Me.lblDebits, Me.lblCredits, Me.lblTotal})
        Me.Detail.Height = 0.2388889!
        Me.Detail.Name = "Detail"
        '
        'lblTransactionName
        '
        Me.lblTransactionName.Height = 0.2!
        Me.lblTransactionName.HyperLink = Nothing
        Me.lblTransactionName.Left = 0.06900001!
        Me.lblTransactionName.Name = "lblTransactionName"
        Me.lblTransactionName.Style = "text-align: left; white-space: nowrap"
        Me.lblTransactionName.Text = "Funds Received by Residents"
        Me.lblTransactionName.Top = 0.004!
        Me.lblTransactionName.Width = 2.802!
        '
        'lblDebits
        '
        Me.lblDebits.Height = 0.2!
        Me.lblDebits.HyperLink = Nothing
        Me.lblDebits.Left = 2.870708!
        Me.lblDebits.Name = "lblDebits"
        Me.lblDebits.Style = "text-align: right; white-space: nowrap"
        Me.lblDebits.Text = "Debits"
        Me.lblDebits.Top = 0.004!
        Me.lblDebits.Width = 1.203!
        '
        'lblCredits
        '
        Me.lblCredits.Height = 0.2!
        Me.lblCredits.HyperLink = Nothing
        Me.lblCredits.Left = 4.073709!
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Style = "text-align: right; white-space: nowrap"
        Me.lblCredits.Text = "Credits"
        Me.lblCredits.Top = 0.004!
        Me.lblCredits.Width = 1.024999!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 5.249!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTotal.Text = "Total" & Global.Microsoft.VisualBasic.vbCrLf
        Me.lblTotal.Top = 0.004!
        Me.lblTotal.Width = 1.209!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label7, Me.lblStartingFundBalance, Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.7385!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 3.488!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: right; white-space: nowrap"
        Me.Label7.Text = "Starting Fund Balance"
        Me.Label7.Top = 1.538!
        Me.Label7.Width = 1.753999!
        '
        'lblStartingFundBalance
        '
        Me.lblStartingFundBalance.Height = 0.2!
        Me.lblStartingFundBalance.HyperLink = Nothing
        Me.lblStartingFundBalance.Left = 5.242001!
        Me.lblStartingFundBalance.Name = "lblStartingFundBalance"
        Me.lblStartingFundBalance.Style = "text-align: right; white-space: nowrap"
        Me.lblStartingFundBalance.Text = "Total" & Global.Microsoft.VisualBasic.vbCrLf
        Me.lblStartingFundBalance.Top = 1.538!
        Me.lblStartingFundBalance.Width = 1.209!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.9790001!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.4742501!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.557292!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5055001!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.1305001!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.1305001!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.2555001!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.1305001!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.2555!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.2555!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.1305!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.2555!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.06800008!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGrandTotal, Me.lblItems, Me.Label6, Me.lblEndingFundBalance, Me.lblTotalCredits, Me.lblTotalDebits})
        Me.ReportFooter.Height = 0.7284722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblGrandTotal.Height = 0.2!
        Me.lblGrandTotal.HyperLink = Nothing
        Me.lblGrandTotal.Left = 5.098!
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblGrandTotal.Text = "Total"
        Me.lblGrandTotal.Top = 0.0!
        Me.lblGrandTotal.Width = 1.353!
        '
        'lblItems
        '
        Me.lblItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblItems.Height = 0.2!
        Me.lblItems.HyperLink = Nothing
        Me.lblItems.Left = 0.0!
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Style = "text-align: left; white-space: nowrap"
        Me.lblItems.Text = "Total Items"
        Me.lblItems.Top = 0.0!
        Me.lblItems.Width = 2.871!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 3.488!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right; white-space: nowrap"
        Me.Label6.Text = "Ending Fund Balance"
        Me.Label6.Top = 0.4!
        Me.Label6.Width = 1.753999!
        '
        'lblEndingFundBalance
        '
        Me.lblEndingFundBalance.Height = 0.2!
        Me.lblEndingFundBalance.HyperLink = Nothing
        Me.lblEndingFundBalance.Left = 5.242!
        Me.lblEndingFundBalance.Name = "lblEndingFundBalance"
        Me.lblEndingFundBalance.Style = "text-align: right; white-space: nowrap"
        Me.lblEndingFundBalance.Text = "Total" & Global.Microsoft.VisualBasic.vbCrLf
        Me.lblEndingFundBalance.Top = 0.4!
        Me.lblEndingFundBalance.Width = 1.209!
        '
        'lblTotalCredits
        '
        Me.lblTotalCredits.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCredits.Height = 0.2!
        Me.lblTotalCredits.HyperLink = Nothing
        Me.lblTotalCredits.Left = 4.073!
        Me.lblTotalCredits.Name = "lblTotalCredits"
        Me.lblTotalCredits.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCredits.Text = "Total"
        Me.lblTotalCredits.Top = 0.0!
        Me.lblTotalCredits.Width = 1.025!
        '
        'lblTotalDebits
        '
        Me.lblTotalDebits.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalDebits.Height = 0.2!
        Me.lblTotalDebits.HyperLink = Nothing
        Me.lblTotalDebits.Left = 2.871!
        Me.lblTotalDebits.Name = "lblTotalDebits"
        Me.lblTotalDebits.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalDebits.Text = "Total"
        Me.lblTotalDebits.Top = 0.0!
        Me.lblTotalDebits.Width = 1.203!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.375!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5052921!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.271!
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
        Me.lblSiteName.Width = 4.068!
        '
        'Line1
        '
        Me.Line1.Height = 0.000500001!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.062!
        Me.Line1.Width = 6.458!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 6.458!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.062!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.318!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.071!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.067!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.071!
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
        'GroupHeader
        '
        Me.GroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape6, Me.lblGroupTitle, Me.Label2, Me.Label3, Me.Label4, Me.Line7, Me.Line4})
        Me.GroupHeader.DataField = "Recieved"
        Me.GroupHeader.Height = 0.21875!
        Me.GroupHeader.Name = "GroupHeader"
        '
        'Shape6
        '
        Me.Shape6.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape6.Height = 0.2!
        Me.Shape6.Left = 0.0!
        Me.Shape6.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape6.Top = 0.0!
        Me.Shape6.Width = 6.458!
        '
        'lblGroupTitle
        '
        Me.lblGroupTitle.Height = 0.2!
        Me.lblGroupTitle.HyperLink = Nothing
        Me.lblGroupTitle.Left = 0.06829159!
        Me.lblGroupTitle.Name = "lblGroupTitle"
        Me.lblGroupTitle.Style = "text-align: left; white-space: nowrap"
        Me.lblGroupTitle.Text = "Funds Received by Residents"
        Me.lblGroupTitle.Top = 0.0!
        Me.lblGroupTitle.Width = 2.802!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.87!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right; white-space: nowrap"
        Me.Label2.Text = "Debits"
        Me.Label2.Top = 0.0!
        Me.Label2.Width = 1.203!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.073!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: right; white-space: nowrap"
        Me.Label3.Text = "Credits"
        Me.Label3.Top = 0.0!
        Me.Label3.Width = 1.024999!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.249!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: right; white-space: nowrap"
        Me.Label4.Text = "Total" & Global.Microsoft.VisualBasic.vbCrLf
        Me.Label4.Top = 0.0!
        Me.Label4.Width = 1.209!
        '
        'Line7
        '
        Me.Line7.Height = 0.0002501011!
        Me.Line7.Left = 0.0!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.1997499!
        Me.Line7.Width = 6.458!
        Me.Line7.X1 = 0.0!
        Me.Line7.X2 = 6.458!
        Me.Line7.Y1 = 0.1997499!
        Me.Line7.Y2 = 0.2!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0!
        Me.Line4.Width = 6.458!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 6.458!
        Me.Line4.Y1 = 0.0!
        Me.Line4.Y2 = 0.0!
        '
        'GroupFooter
        '
        Me.GroupFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label5, Me.lblGroupDebits, Me.lblGroupCredits, Me.lblGroupSubtotal, Me.Line5})
        Me.GroupFooter.Height = 0.4472222!
        Me.GroupFooter.Name = "GroupFooter"
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.06900001!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: right; white-space: nowrap"
        Me.Label5.Text = "SubTotal"
        Me.Label5.Top = 0.0!
        Me.Label5.Width = 2.802!
        '
        'lblGroupDebits
        '
        Me.lblGroupDebits.Height = 0.2!
        Me.lblGroupDebits.HyperLink = Nothing
        Me.lblGroupDebits.Left = 2.870708!
        Me.lblGroupDebits.Name = "lblGroupDebits"
        Me.lblGroupDebits.Style = "text-align: right; white-space: nowrap"
        Me.lblGroupDebits.Text = "Debits"
        Me.lblGroupDebits.Top = 0.0!
        Me.lblGroupDebits.Width = 1.203!
        '
        'lblGroupCredits
        '
        Me.lblGroupCredits.Height = 0.2!
        Me.lblGroupCredits.HyperLink = Nothing
        Me.lblGroupCredits.Left = 4.073709!
        Me.lblGroupCredits.Name = "lblGroupCredits"
        Me.lblGroupCredits.Style = "text-align: right; white-space: nowrap"
        Me.lblGroupCredits.Text = "Credits"
        Me.lblGroupCredits.Top = 0.0!
        Me.lblGroupCredits.Width = 1.024999!
        '
        'lblGroupSubtotal
        '
        Me.lblGroupSubtotal.Height = 0.2!
        Me.lblGroupSubtotal.HyperLink = Nothing
        Me.lblGroupSubtotal.Left = 5.249!
        Me.lblGroupSubtotal.Name = "lblGroupSubtotal"
        Me.lblGroupSubtotal.Style = "text-align: right; white-space: nowrap"
        Me.lblGroupSubtotal.Text = "Total" & Global.Microsoft.VisualBasic.vbCrLf
        Me.lblGroupSubtotal.Top = 0.0!
        Me.lblGroupSubtotal.Width = 1.209!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.0!
        Me.Line5.Width = 6.458!
        Me.Line5.X1 = 0.0!
        Me.Line5.X2 = 6.458!
        Me.Line5.Y1 = 0.0!
        Me.Line5.Y2 = 0.0!
        '
        'rptTransactionsByCategorySummary
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTransactionName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartingFundBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndingFundBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDebits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupDebits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        ' This counts pages as their footers are formatted. txtPageCount is a PageCount summary
        ' and fills in the number after "of".
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The printed date is today's date in the current culture's short format, not a date taken
        ' from the data.
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Reset here so that running the report again numbers its pages from 1 and starts with the
        ' ToInmate group.
        _iPageNumber = 0
        Category = TransactionsByCategoryType.ToInmate
        ' Clearing the flag makes the first footer of a rerun total the ToInmate rows again.
        _GroupFooterRan = False
        ' Skipping StartNames when Data is Nothing avoids the throw that the Data setter would
        ' raise.
        If _Data IsNot Nothing Then
            StartNames(TransactionsByCategoryType.ToInmate)
        End If

        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' _iPageNumber is still 0 until the first page footer, so the header always shows on page
        ' 1. Later pages follow the user option.
        If (_iPageNumber = 0) Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' The report header already shows the title on page 1, so the per-page title appears only
        ' from page 2 on. Once shown, it stays visible.
        If (_iPageNumber > 0) Then
            lblTitlePerPage.Visible = True
        End If
        _Shade = False
    End Sub
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label, so the placeholder text never prints.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        ' The starting balance prints exactly as the caller supplied it.
        lblStartingFundBalance.Text = MoneyFormat(StartingBalance)
    End Sub

    Private Sub GroupHeader_Format(sender As Object, e As EventArgs) Handles GroupHeader.Format
        _Shade = False
        ' Category is already switched by FetchData when the second group header formats, so the
        ' title follows the rows beneath it.
        If (Category = TransactionsByCategoryType.ToInmate) Then
            lblGroupTitle.Text = "Funds Received By Residents"
        Else
            lblGroupTitle.Text = "Funds Disbursed From Residents"
        End If
    End Sub

    ''' <summary>
    ''' The first group footer is formatted after FetchData has already moved past the last ToInmate
    ''' name and switched Category to FromInmate. This flag lets that first footer pin ToInmate
    ''' instead of reading Category.
    ''' </summary>
    Private _GroupFooterRan As Boolean = False

    Private Sub GroupFooter_Format(sender As Object, e As EventArgs) Handles GroupFooter.Format
        ' Each branch scans all of _Data three times, once each for the subtotal, credits and
        ' debits.
        If _GroupFooterRan = True OrElse Not _Data.Any(Function(F) F.ToInmate = TransactionsByCategoryType.ToInmate) Then
            ' Later footers, or the only footer when there is no ToInmate group, use the current
            ' Category, which is FromInmate by then.
            lblGroupSubtotal.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.ToInmate = Category Select F.Amount).Sum)
            ' For example, FromInmate amounts 100, -30 and 0 give a subtotal of 70, credits of 100
            ' and debits of -30.
            lblGroupCredits.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.Amount > 0 AndAlso F.ToInmate = Category Select F.Amount).Sum)
            lblGroupDebits.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.Amount < 0 AndAlso F.ToInmate = Category Select F.Amount).Sum)
        Else
            ' This is the first footer only, so the totals are for the ToInmate group regardless
            ' of the current Category.
            lblGroupSubtotal.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.ToInmate = TransactionsByCategoryType.ToInmate Select F.Amount).Sum)
            lblGroupCredits.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.Amount > 0 AndAlso F.ToInmate = TransactionsByCategoryType.ToInmate Select F.Amount).Sum)
            lblGroupDebits.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.Amount < 0 AndAlso F.ToInmate = TransactionsByCategoryType.ToInmate Select F.Amount).Sum)
        End If
        ' The flag is set only after the totals, so just the very first footer of a run can take
        ' the ToInmate branch.
        _GroupFooterRan = True
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If _Shade Then
            Detail.BackColor = Color.Gainsboro
        Else
            Detail.BackColor = Color.White
        End If
        lblTransactionName.Text = _CurrentGroup
        ' Negative amounts are debits and positive amounts are credits; the total is their net.
        ' For example, amounts -20, 50 and 30 under one name give debits -20, credits 80 and total
        ' 60. Zero amounts count only toward the total.
        lblDebits.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.TransactionName = _CurrentGroup And F.Amount < 0 And F.ToInmate = Category Select F.Amount).Sum)
        lblCredits.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.TransactionName = _CurrentGroup And F.Amount > 0 And F.ToInmate = Category Select F.Amount).Sum)
        lblTotal.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.TransactionName = _CurrentGroup And F.ToInmate = Category Select F.Amount).Sum)
        ' This alternates row shading. GroupHeader and PageHeader reset it, so each group and each
        ' page starts on a white row.
        _Shade = Not _Shade
    End Sub
    ''' <summary>
    ''' Unbound data source: each fetch yields one transaction name, not one data row. The ToInmate
    ''' names come first; when they run out, Category switches to FromInmate and the FromInmate
    ''' names follow. If both lists are empty, the first fetch sets EOF and no detail rows print.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' MoveNext returns False once the current category's names are used up, or at once if that
        ' category has none.
        If TransactionNamesEnumerator.MoveNext Then
            _CurrentGroup = TransactionNamesEnumerator.Current
            eArgs.EOF = False
        Else
            ' Only the first time the names run out under ToInmate switches the category. Running
            ' out again under FromInmate ends the report.
            If (Category = TransactionsByCategoryType.ToInmate) Then
                Me.Fields("Recieved").Value = "From"
                Category = TransactionsByCategoryType.FromInmate
                StartNames(TransactionsByCategoryType.FromInmate)
                ' If FromInmate has no names, EOF follows straight after the ToInmate rows, so
                ' only one group prints.
                If TransactionNamesEnumerator.MoveNext Then
                    _CurrentGroup = TransactionNamesEnumerator.Current
                    eArgs.EOF = False
                Else
                    eArgs.EOF = True
                End If
            Else
                eArgs.EOF = True
            End If
        End If
        ' GroupHeader breaks on the "Recieved" field, so this value changing from "From" to "To"
        ' is what starts the second group. The value is set after Category may have switched, so
        ' it always matches the category of the row just fetched.
        With Me.Fields
            If (Category = TransactionsByCategoryType.ToInmate) Then
                .Item("Recieved").Value = "From"
            Else
                .Item("Recieved").Value = "To"
            End If
        End With
    End Sub
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' These totals cover both categories together, so the grand total equals the two group
        ' subtotals added up.
        Me.lblGrandTotal.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Select F.Amount).Sum)
        Me.lblTotalCredits.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.Amount > 0 Select F.Amount).Sum)
        Me.lblTotalDebits.Text = MoneyFormat((From F As TransactionsByCategoryReportData In _Data Where F.Amount < 0 Select F.Amount).Sum)
        ' The ending balance is supplied by the caller and is not derived from the amounts above.
        lblEndingFundBalance.Text = MoneyFormat(EndingBalance)
    End Sub
    ''' <summary>
    ''' DataInitialize runs before the first FetchData, so the field already exists when FetchData
    ''' assigns its value.
    ''' </summary>
    Private Sub rptCollectionsByFund_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
        With Me.Fields
            ' This name must match GroupHeader.DataField and the Fields lookups in FetchData,
            ' including its spelling.
            .Add("Recieved")
        End With
    End Sub
End Class
