' Configures an ActiveReports section report that lists transactions and totals them by cash,
' checks, money orders and other items, with optional bill and coin breakdowns. Callers use the
' public properties to supply data and switch layout options, and several setters change control
' visibility, text or position straight away. The report's controls must exist before any of those
' setters run, which the constructor guarantees by calling InitializeComponent. Setting
' Transactions loads the detail list and captures an enumerator in one step. Setting
' PettyCashStartDate moves the total rows down by one row height every time it is assigned, so it
' should be set only once per report instance.
Imports libLockdown

Partial Public Class rptCashDrawer
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Starts as an empty list so the getter never returns Nothing before a caller assigns one; the
    ''' Transactions setter replaces this instance rather than filling it.
    ''' </summary>
    Private _Transactions As TransactionList = New TransactionList
    Private _Transactions2 As TransactionList = New TransactionList
    Private _TransactionDetails As TransactionDetailList = New TransactionDetailList
    Private _Residents As FinancialEntityList = New FinancialEntityList
    Private _Users As UserList = New UserList
    Private _AccountChanges As clDatabase.AccountChanges = New clDatabase.AccountChanges
    Private _KioskTransactions As KioskTransactionList = New KioskTransactionList
    ''' <summary>
    ''' These three display flags default to False, so the report shows its plain layout unless a
    ''' caller opts in.
    ''' </summary>
    Private _DisplayAddNumbers As Boolean = False
    Private _DisplayCashDetails As Boolean = False
    Private _MoneyRecepts As Boolean = False
    ''' <summary>
    ''' Running item counts for cash, check, money order and other entries, all starting at zero for
    ''' a fresh report instance.
    ''' </summary>
    Private _CashItems As Integer = 0
    Private _CheckItems As Integer = 0
    Private _MoneyOrderItems As Integer = 0
    Private _OtherItems As Integer = 0
    ''' <summary>
    ''' Drawer totals are held as Long, so they stay whole numbers and are not rounded the way
    ''' Single or Double values would be.
    ''' </summary>
    Private _CDTotalCash As Long = 0
    Private _CDTotalChecks As Long = 0
    Private _CDTotalMoneyOrders As Long = 0
    Private _CDTotalOther As Long = 0
    Private _CDTotalAmount As Long = 0
    ''' <summary>
    ''' The field default skips the layout changes in the property setter, so the beginning balance
    ''' row stays hidden until PettyCashStartDate is assigned explicitly.
    ''' </summary>
    Private _PettyCashStartDate As DateTime = modGeneral.DefaultDate
    Private _StartOldCounts As Boolean = False
    Private _SeperateOldCounts As Boolean = False
    Private _ReplaceHeaders As Boolean = False
    Private _ShowIndividualDenominations As Boolean = False
    Private _DisplayCoinDetails As Boolean = False

    ''' <summary>
    ''' Reading returns only the stored date. Writing also reveals the beginning balance row,
    ''' renames the section total, and pushes every total control below it down by one row.
    ''' </summary>
    Public Property PettyCashStartDate() As DateTime
        Get
            Return _PettyCashStartDate
        End Get
        Set(value As DateTime)
            _PettyCashStartDate = value
            lblBeginningBalance.Visible = True
            lblBeginningBalanceLabel.Visible = True
            ' With a beginning balance shown, the section total becomes a closing figure, so its
            ' caption changes from the designer text to "End Balance".
            lblSectionTotalLabel.Text = "End Balance"
            ' Each total label and value moves down by the height of the beginning balance label
            ' so the new row does not overlap them. The shift is relative, not absolute: with a
            ' height of 0.2, setting the property twice moves every control 0.4 down.
            lblTotalCashLabel.Top += lblBeginningBalance.Height
            lblTotalCash.Top += lblBeginningBalance.Height
            lblTotalMOLabel.Top += lblBeginningBalance.Height
            lblTotalMoneyOrders.Top += lblBeginningBalance.Height
            lblTotalChecksLabel.Top += lblBeginningBalance.Height
            lblTotalChecks.Top += lblBeginningBalance.Height
            lblTotalOther.Top += lblBeginningBalance.Height
            lblTotalOtherLabel.Top += lblBeginningBalance.Height
            lblSectionTotalLabel.Top += lblBeginningBalance.Height
            lblTotalAmount.Top += lblBeginningBalance.Height
            lblCashDrawerTotalLabel.Top += lblBeginningBalance.Height
            lblCDTotalAmount.Top += lblBeginningBalance.Height
        End Set
    End Property

    Public Property PettyCashDrawer() As CashDrawer
        Get
            Return _PettyCashDrawer
        End Get
        Set(value As CashDrawer)
            _PettyCashDrawer = value
        End Set
    End Property

    Public Property DisplayWriteAmount() As Boolean
        Get
            Return _DisplayWriteAmount
        End Get
        Set(value As Boolean)
            _DisplayWriteAmount = value
        End Set
    End Property
    Public Property IsDOCMoneyReceipt() As Boolean
        Get
            Return _IsDOCMoneyReceipt
        End Get
        Set(value As Boolean)
            _IsDOCMoneyReceipt = value
        End Set
    End Property

    ''' <summary>
    ''' Besides storing the flag, this switches the receipt column header between "Add #" (True) and
    ''' "Receipt" (False), so the header always matches the last value assigned.
    ''' </summary>
    Public Property DisplayAddNumbers() As Boolean
        Get
            Return _DisplayAddNumbers
        End Get
        Set(value As Boolean)
            _DisplayAddNumbers = value
            If _DisplayAddNumbers Then
                lblReceiptHeader.Text = "Add #"
            Else
                lblReceiptHeader.Text = "Receipt"
            End If
        End Set
    End Property

    ''' <summary>
    ''' This property has no backing field, so the visibility of the two Add-number controls is the
    ''' only state it leaves; True hides both the column header and its detail field.
    ''' </summary>
    Public WriteOnly Property HideAddNumberColumn As Boolean
        Set(ByVal value As Boolean)
            lblAdd.Visible = Not value
            lblAddHDR.Visible = Not value
        End Set
    End Property

    ''' <summary>
    ''' True hides the ten per-type total labels and values and shows only lblTotalAmountSimple;
    ''' False reverses every one of those eleven settings. The beginning balance and drawer total
    ''' controls are not touched by this setter.
    ''' </summary>
    Public Property SimpleTotal() As Boolean
        Get
            Return _SimpleTotal
        End Get
        Set(value As Boolean)
            _SimpleTotal = value
            If value Then
                lblTotalCashLabel.Visible = False
                lblTotalChecksLabel.Visible = False
                lblTotalOtherLabel.Visible = False
                lblSectionTotalLabel.Visible = False
                lblTotalMOLabel.Visible = False
                lblTotalCash.Visible = False
                lblTotalChecks.Visible = False
                lblTotalOther.Visible = False
                lblTotalAmount.Visible = False
                lblTotalMoneyOrders.Visible = False
                lblTotalAmountSimple.Visible = True
            Else
                lblTotalCashLabel.Visible = True
                lblTotalChecksLabel.Visible = True
                lblTotalOtherLabel.Visible = True
                lblSectionTotalLabel.Visible = True
                lblTotalMOLabel.Visible = True
                lblTotalCash.Visible = True
                lblTotalChecks.Visible = True
                lblTotalOther.Visible = True
                lblTotalAmount.Visible = True
                lblTotalMoneyOrders.Visible = True
                lblTotalAmountSimple.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter runs LoadDetailList on the new list and then captures its enumerator, so detail
    ''' rows are loaded before iteration begins. Assigning Nothing raises a NullReferenceException
    ''' at the LoadDetailList call.
    ''' </summary>
    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
            _Transactions.LoadDetailList()
            ' The enumerator reflects the list as it was when assigned, so reusing the list for
            ' another run requires assigning it again to get a fresh enumerator.
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

    '***********************************************************************
    '* MoneyCountID - Used to determine correct cashdrawer to load from    *
    '*                DayStart report (DCR)                                *
    '***********************************************************************
    Private _MoneyCountID As Integer
    Public Property MoneyCountID() As Integer
        Get
            Return _MoneyCountID
        End Get
        Set(value As Integer)
            _MoneyCountID = value
        End Set
    End Property

    ''' <summary>
    ''' Only the check, money order and other count labels are toggled; lblCashItems keeps its
    ''' designer visibility whatever value is assigned.
    ''' </summary>
    Public Property SeperateTransactionCounts() As Boolean
        Get
            Return _SeperateTransactionCounts
        End Get
        Set(value As Boolean)
            _SeperateTransactionCounts = value
            If _SeperateTransactionCounts Then
                lblCheckItems.Visible = True
                lblMoneyOrderItems.Visible = True
                lblOtherItems.Visible = True
            Else
                lblCheckItems.Visible = False
                lblMoneyOrderItems.Visible = False
                lblOtherItems.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' This setter only stores the flag and changes no controls.
    ''' </summary>
    Public Property SeperateOldCounts() As Boolean
        Get
            Return _SeperateOldCounts
        End Get
        Set(value As Boolean)
            _SeperateOldCounts = value
        End Set
    End Property

    ''' <summary>
    ''' These controls are declared without the "= Nothing" initializer used for the designer fields
    ''' below, but reference fields start as Nothing either way.
    ''' </summary>
    Private WithEvents txt2Bills As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl2Bills As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotal2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotal2Label As GrapeCity.ActiveReports.SectionReportModel.Label

    Private WithEvents txtInvoiceID As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Property CashDrawer() As CashDrawer
        Get
            Return _CashDrawer
        End Get
        Set(value As CashDrawer)
            _CashDrawer = value
        End Set
    End Property

    Public Property KioskTransactions() As KioskTransactionList
        Get
            Return _KioskTransactions
        End Get
        Set(value As KioskTransactionList)
            _KioskTransactions = value
        End Set
    End Property

    Public Property ReplaceHeaders() As Boolean
        Get
            Return _ReplaceHeaders
        End Get
        Set(value As Boolean)
            _ReplaceHeaders = value
        End Set
    End Property


    Public Property ShowIndividualDenominations() As Boolean
        Get
            Return _ShowIndividualDenominations
        End Get
        Set(value As Boolean)
            _ShowIndividualDenominations = value
        End Set
    End Property

    '***********************************************************************
    '* BookingManagerCashDrawerIds - If set, Booking Manager Cash Drawers  *
    '*                               will be added to the report           *
    '***********************************************************************
    Private _BookingManagerCashDrawerIds As New List(Of Long)
    ''' <summary>
    ''' The list is created once with the instance and never replaced, so code inside the class adds
    ''' drawer ids to it directly; outside callers cannot reach it.
    ''' </summary>
    Private ReadOnly Property BookingManagerCashDrawerIds As List(Of Long)
        Get
            Return _BookingManagerCashDrawerIds
        End Get
    End Property

    ''' <summary>
    ''' Two section heights in the report's layout units, for layouts with and without the
    ''' denomination breakdown. The breakdown adds 1.344 − 0.615 = 0.729 units of height.
    ''' </summary>
    Private _HeightWithBreakdown As Single = 1.344F
    Private _HeightWithoutBreakdown As Single = 0.615F
    ''' <summary>
    ''' The page counter starts at zero for each new report instance.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Besides storing the title, the setter copies it to the document name, which names the
    ''' generated document, so it should be set before the report runs.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            MyBase.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent creates and places the section and control objects declared below; every
    ''' setter that touches a label depends on this call having run first.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Section fields start as Nothing and are filled by InitializeComponent. WithEvents lets this
    ''' class handle their format events by name.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
	''' <summary>
	''' Designer control fields; code in this class reads and writes them by these names, so
	''' renaming one requires matching changes wherever it is referenced.
	''' </summary>
	Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Friend WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Friend WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Friend WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Friend WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Friend WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Friend WithEvents Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Friend WithEvents Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Friend WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	''' <summary>
	''' Page header controls that repeat the report title and the column captions on every page.
	''' </summary>
	Friend WithEvents lblPageName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblPageNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblPageUser As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblPageType As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblPageReceipt As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblPageAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblPageLine5 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
	Friend WithEvents lblPageLine6 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
	Friend WithEvents lblPageDOCNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	''' <summary>
	''' Column header captions. lblReceiptHeader's text is rewritten by DisplayAddNumbers, and
	''' lblAddHDR's visibility by HideAddNumberColumn.
	''' </summary>
	Friend WithEvents lblNameHeader As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblDOCName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblAddHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblUserHeader As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblReceiptHeader As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
	Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
	Friend WithEvents lblGroupName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' Detail row fields; lblAmount is a TextBox despite its prefix, like the other total value
	''' controls below.
	''' </summary>
	Friend WithEvents txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
	Friend WithEvents lblAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
	''' <summary>
	''' Count labels for each bill and coin denomination, shown in the cash and coin breakdown.
	''' </summary>
	Friend WithEvents lbl100Bills As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl50Bills As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl20Bills As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl10Bills As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl5Bills As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl1Bills As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl100Coin As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl50Coin As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl25Coin As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl10Coin As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl5Coin As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lbl1Coin As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' lblTotalCash is among the controls moved by the PettyCashStartDate setter and hidden by
	''' SimpleTotal.
	''' </summary>
	Friend WithEvents lblTotalCash As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
	Friend WithEvents lblBeginningBalanceLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' Item count labels. The check, money order and other counts are shown or hidden by
	''' SeperateTransactionCounts.
	''' </summary>
	Friend WithEvents lblCheckItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblCashItems As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblOtherItems As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblOtherItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblMoneyOrderItems As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblMoneyOrderItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblCheckItems As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblCashItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' Per-denomination total labels for bills, followed by the cash detail total.
	''' </summary>
	Friend WithEvents lblTotal100Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotal50Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalCashDetail As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotal20Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotal10Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotal5Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotal1Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' Caption labels for the section totals. All five are shifted down by PettyCashStartDate, and
	''' lblSectionTotalLabel also has its text changed there.
	''' </summary>
	Friend WithEvents lblSectionTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalOtherLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalMOLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalChecksLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalCashLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' lblCashDrawerTotalLabel and lblCDTotalAmount form the drawer-wide total row;
	''' PettyCashStartDate moves them but SimpleTotal does not hide them.
	''' </summary>
	Friend WithEvents lblCashDrawerTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
	''' <summary>
	''' Per-denomination total labels for coins, followed by the coin detail total.
	''' </summary>
	Friend WithEvents lblTotalCoin100Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalCoin50Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalCoinDetail As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalCoin25Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalCoin10Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalCoin5Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalCoin1Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' Label and caption pair for a manual figure, kept separate from the computed totals.
	''' </summary>
	Friend WithEvents lblManual As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblManualLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' Total value controls paired with the caption labels above; all but lblCDTotalAmount are
	''' hidden when SimpleTotal is True.
	''' </summary>
	Friend WithEvents lblTotalChecks As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
	Friend WithEvents lblTotalMoneyOrders As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
	Friend WithEvents lblTotalOther As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
	Friend WithEvents lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
	Friend WithEvents lblCDTotalAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
	Friend WithEvents lblTotalCashDetailLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblTotalCoinDetailLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' Page footer controls for the site name, page numbering, print date and printing user.
	''' </summary>
	Friend WithEvents lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
	Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	''' <summary>
	''' A TextBox rather than a Label, so the page count can be bound to a value computed while the
	''' report runs.
	''' </summary>
	Friend WithEvents txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
	Friend WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Friend WithEvents lblPrintedByUser As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
End Class
