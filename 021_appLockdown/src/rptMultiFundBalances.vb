' Prints a resident balance listing. FetchData steps through the Residents list one entity per
' Detail pass. Detail_Format filters the Accounts list to that resident and the chosen funds, sums
' the balances by sub-account key, and decides whether the row prints. Options such as a since
' date, a balance range, indigent-only, and the savings and debt layouts are set through
' properties before the run, and several of them also move or hide labels at the moment they are
' set. ReportStart loads the since-date changes once, the page header and footer share a page
' counter, and totals from visible rows are printed in the report footer.
Imports GrapeCity.ActiveReports
Imports clDatabase
Imports libLockdown

''' <summary>
''' Section report listing one row per resident. FetchData drives the rows from Residents, and each
''' row's amounts come from the filtered Accounts and BalanceAccounts lists.
''' </summary>
Public Class rptMultiFundBalances
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Assigning this field directly does not create _ResidentEnumerator. Only the Residents setter
    ''' does, and FetchData calls MoveNext on that enumerator.
    ''' </summary>
    Public _Residents As New FinancialEntityList
    ''' <summary>
    ''' The resident for the current Detail pass. FetchData sets it, and it is Nothing once the list
    ''' is exhausted.
    ''' </summary>
    Private _Resident As FinancialEntity
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _Accounts As New AccountList
    Private _BalanceAccounts As New AccountList
    ''' <summary>
    ''' Running totals are added to only in Detail_Format and only for visible rows.
    ''' ReportFooter_Format prints them.
    ''' </summary>
    Private _TotalAmount As Long
    Private _TotalAmountSecondary As Long
    Private _TotalResidents As Long
    Private _HideAmountCol As Boolean
    Private _Balance As Long
    ''' <summary>
    ''' This is loaded in ReportStart only when UseSinceDate is on, and Detail_Format only reads it
    ''' under the same flag.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges
    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date
    Private _bUseBalanceLimits As Boolean
    Private _iMinBalance As Long
    Private _iMaxBalance As Long
    Private _bUseLedgerReference As Boolean
    Private _iLedgerReference As Long
    Private _bIndigentsOnly As Boolean
    Private _tmpTransactions As New libLockdown.TransactionList
    Private _SavingsRpt As Boolean = False
    Private _ShowLine As Boolean = False
    Private _DebtRpt As Boolean = False
    ''' <summary>
    ''' Stays Nothing until Funds is assigned. Its text is appended unchanged to the EntityID filter
    ''' expression in Detail_Format.
    ''' </summary>
    Private sLedgerRef As String

    ''' <summary>
    ''' Reset to False by each page header and passed to modReports.GetReportRowColor for every row.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Reset in ReportStart and incremented by each page footer. PageHeader_Format reads it to tell
    ''' the first page from later ones.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Each assignment rebuilds sLedgerRef from scratch, so only the last fund list applies. An
    ''' empty list leaves the fragment as " and ()".
    ''' </summary>
    Public WriteOnly Property Funds As FinancialEntityList
        Set(value As FinancialEntityList)
            Dim fund As FinancialEntity
            Dim iCount As Integer = 0
            ' Builds a filter fragment that is appended to the EntityID filter. For funds with
            ' LedgerReference 1 and 2 it gives " and (SubAccountKey=1 or SubAccountKey=2)".
            sLedgerRef = " and ("

            For Each fund In value
                ' iCount counts the clauses already written, so " or " goes only between clauses
                ' and never before the first one.
                If iCount > 0 Then sLedgerRef += " or "
                sLedgerRef += "SubAccountKey=" & fund.LedgerReference
                iCount += 1
            Next

            sLedgerRef += ")"

        End Set
    End Property

    ''' <summary>
    ''' Only a True value changes the layout. Assigning False stores the flag and leaves the labels
    ''' and header texts as they were.
    ''' </summary>
    Public Property DebtRpt As Boolean
        Get
            Return _DebtRpt
        End Get
        Set(value As Boolean)
            _DebtRpt = value
            If _DebtRpt Then
                Me.lblSecondaryAmountHDR.Visible = _DebtRpt
                Me.lblSecondaryAmount.Visible = _DebtRpt
                Me.lblTotalAmountSavings.Visible = _DebtRpt
                lblSecondaryAmountHDR.Text = "Debt"
                lblAmountHeader.Text = "Balance"
                ' 3.4375 + 1.188 ends at about 4.625, the left edge of the secondary amount column
                ' that the debt layout shows.
                lblLocation.Size = New SizeF(1.188F, 0.2F)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This only hides the labels. Unlike HideAmount, amounts are still computed and the row
    ''' filters still apply.
    ''' </summary>
    Public WriteOnly Property DisableAmount As Boolean
        Set(value As Boolean)
            lblAmountHeader.Visible = Not value
            lblAmount.Visible = Not value
            lblTotalAmount.Visible = Not value
        End Set
    End Property

    ''' <summary>
    ''' lblBlankLine is an empty label with a solid bottom border from 4.3125 to 6.375, drawn across
    ''' the amount area of each row.
    ''' </summary>
    Public Property ShowLine As Boolean
        Get
            Return _ShowLine
        End Get
        Set(value As Boolean)
            _ShowLine = value
            If value = True Then
                lblBlankLine.Visible = True
            Else
                lblBlankLine.Visible = False
            End If
        End Set
    End Property


    ''' <summary>
    ''' The location labels start hidden, so the column stays off until this is set True. The getter
    ''' reads the header label's visibility.
    ''' </summary>
    Public Property ShowLocationColumn As Boolean
        Get
            Return lblLocationHeader.Visible
        End Get
        Set(value As Boolean)
            If value Then
                lblLocationHeader.Visible = True
                lblLocation.Visible = True
                ' 1.3125 + 2.125 = 3.4375, where the location column starts. When hidden, the name
                ' spans 1.3125 + 4.167, which reaches the amount column at 5.5.
                lblName.Size = New SizeF(2.125F, 0.2F)
            Else
                lblLocationHeader.Visible = False
                lblLocation.Visible = False
                lblName.Size = New SizeF(4.167F, 0.2F)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Both ID labels are visible by default, so the column shows unless this is set False.
    ''' </summary>
    Public Property ShowIDColumn As Boolean
        Get
            Return lblID.Visible
        End Get
        Set(value As Boolean)
            lblID.Visible = value
            lblIDLabel.Visible = value
        End Set
    End Property

    Public Property UseLedgerReference As Boolean
        Get
            Return _bUseLedgerReference
        End Get
        Set(value As Boolean)
            _bUseLedgerReference = value
        End Set
    End Property

    Public Property LedgerReference As Long
        Get
            Return _iLedgerReference
        End Get
        Set(value As Long)
            _iLedgerReference = value
        End Set
    End Property

    ''' <summary>
    ''' The flag is read only inside the balance-limit branch of Detail_Format, together with
    ''' SinceDate and the row's indigent total.
    ''' </summary>
    Public Property IndigentsOnly As Boolean
        Get
            Return _bIndigentsOnly
        End Get
        Set(value As Boolean)
            _bIndigentsOnly = value
        End Set
    End Property

    Public Property UseBalanceLimits As Boolean
        Get
            Return _bUseBalanceLimits
        End Get
        Set(value As Boolean)
            _bUseBalanceLimits = value
        End Set
    End Property

    ''' <summary>
    ''' MinBalance and MaxBalance are compared with the sum of all of the resident's filtered
    ''' accounts, not with the main or savings amounts alone.
    ''' </summary>
    Public Property MinBalance As Long
        Get
            Return _iMinBalance
        End Get
        Set(value As Long)
            _iMinBalance = value
        End Set
    End Property

    Public Property MaxBalance As Long
        Get
            Return _iMaxBalance
        End Get
        Set(value As Long)
            _iMaxBalance = value
        End Set
    End Property

    ''' <summary>
    ''' SinceDate is passed to IsIndigent even when UseSinceDate is off. Balances are adjusted only
    ''' when UseSinceDate is on.
    ''' </summary>
    Public Property SinceDate As Date
        Get
            Return _SinceDate
        End Get
        Set(value As Date)
            _SinceDate = value
        End Set
    End Property

    ''' <summary>
    ''' Set this before the report starts, because ReportStart reads it once to decide whether to
    ''' load account changes.
    ''' </summary>
    Public Property UseSinceDate As Boolean
        Get
            Return _bUseSinceDate
        End Get
        Set(value As Boolean)
            _bUseSinceDate = value
        End Set
    End Property


    ' This property is used to turn on/off the amount column in the report
    Public Property HideAmount As Boolean
        Get
            Return _HideAmountCol
        End Get
        Set(value As Boolean)
            ' DisableAmount toggles the same three labels. Setting HideAmount to False makes them
            ' visible again even if DisableAmount hid them.
            _HideAmountCol = value
            If _HideAmountCol Then
                lblAmountHeader.Visible = False
                lblAmount.Visible = False
                lblTotalAmount.Visible = False
            Else
                lblAmountHeader.Visible = True
                lblAmount.Visible = True
                lblTotalAmount.Visible = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting this to False hides the secondary column and resets the header to "Amount", even if
    ''' DebtRpt had shown the column. The last setter called decides the layout.
    ''' </summary>
    Public Property EnableSavings As Boolean
        Get
            Return _SavingsRpt
        End Get
        Set(value As Boolean)
            _SavingsRpt = value
            If _SavingsRpt Then
                lblSecondaryAmountHDR.Visible = True
                lblSecondaryAmount.Visible = True
                lblTotalAmountSavings.Visible = True
                lblAmountHeader.Text = "Main"
            Else
                lblSecondaryAmountHDR.Visible = False
                lblSecondaryAmount.Visible = False
                lblTotalAmountSavings.Visible = False
                lblAmountHeader.Text = "Amount"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Detail_Format changes this list's active filter for every resident, so the list ends with
    ''' the last resident's filter in place.
    ''' </summary>
    Public Property Accounts As AccountList
        Get
            Return _Accounts
        End Get
        Set(value As AccountList)
            _Accounts = value
        End Set
    End Property

    ''' <summary>
    ''' This list is filtered per resident only when DebtRpt is on. Otherwise each row sums the
    ''' whole list, and that sum is printed only in the debt layout.
    ''' </summary>
    Public Property BalanceAccounts As AccountList
        Get
            Return _BalanceAccounts
        End Get
        Set(value As AccountList)
            _BalanceAccounts = value
        End Set
    End Property

    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' The enumerator that FetchData walks is created here. It is never reset, so it is
            ' only valid for the list passed in this call.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' The same text also fills the per-page title, which the page header shows from page two on.
    ''' </summary>
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The document name follows the title.
            MyBase.Document.Name = value
        End Set
    End Property

    ''' <summary>
    ''' ReportHeader_Format reads Length on this value, so it must be a string, not Nothing. An
    ''' empty string hides the subtitle label.
    ''' </summary>
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Only builds the layout. Data lists and options are supplied afterwards through the
    ''' properties.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The sections are declared WithEvents so the Format handlers below can bind to them with
    ''' Handles.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptMultiFundBalances))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblClosed = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSecondaryAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBlankLine = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblResidentCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmountSavings = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblIDLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblLocationHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSecondaryAmountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecondaryAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBlankLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmountSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecondaryAmountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblAmount, Me.lblClosed, Me.lblLocation, Me.lblSecondaryAmount, Me.lblBlankLine})
        Me.Detail.Height = 0.2388889!
        Me.Detail.Name = "Detail"
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 1.3125!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0!
        Me.lblName.Width = 4.166667!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0!
        Me.lblID.Width = 1.0!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.5!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.875!
        '
        'lblClosed
        '
        Me.lblClosed.Height = 0.2!
        Me.lblClosed.HyperLink = Nothing
        Me.lblClosed.Left = 1.0625!
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: center; ver" &
    "tical-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.lblClosed.Text = "*"
        Me.lblClosed.Top = 0!
        Me.lblClosed.Width = 0.25!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 3.4375!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "white-space: nowrap"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0!
        Me.lblLocation.Visible = False
        Me.lblLocation.Width = 2.041667!
        '
        'lblSecondaryAmount
        '
        Me.lblSecondaryAmount.Height = 0.2!
        Me.lblSecondaryAmount.HyperLink = Nothing
        Me.lblSecondaryAmount.Left = 4.625!
        Me.lblSecondaryAmount.Name = "lblSecondaryAmount"
        Me.lblSecondaryAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblSecondaryAmount.Text = "Amount"
        Me.lblSecondaryAmount.Top = 0!
        Me.lblSecondaryAmount.Visible = False
        Me.lblSecondaryAmount.Width = 0.875!
        '
        'lblBlankLine
        '
        Me.lblBlankLine.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBlankLine.Height = 0.2!
        Me.lblBlankLine.HyperLink = Nothing
        Me.lblBlankLine.Left = 4.3125!
        Me.lblBlankLine.MultiLine = False
        Me.lblBlankLine.Name = "lblBlankLine"
        Me.lblBlankLine.Style = "text-align: left"
        Me.lblBlankLine.Text = ""
        Me.lblBlankLine.Top = 0!
        Me.lblBlankLine.Visible = False
        Me.lblBlankLine.Width = 2.0625!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8631945!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblResidentCount, Me.lblTotalAmountSavings, Me.Label12})
        Me.ReportFooter.Height = 0.2909722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.5!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.875!
        '
        'lblResidentCount
        '
        Me.lblResidentCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblResidentCount.Height = 0.2!
        Me.lblResidentCount.HyperLink = Nothing
        Me.lblResidentCount.Left = 1.3125!
        Me.lblResidentCount.Name = "lblResidentCount"
        Me.lblResidentCount.Style = "text-align: left"
        Me.lblResidentCount.Text = "Total"
        Me.lblResidentCount.Top = 0.0625!
        Me.lblResidentCount.Width = 4.1875!
        '
        'lblTotalAmountSavings
        '
        Me.lblTotalAmountSavings.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalAmountSavings.Height = 0.2!
        Me.lblTotalAmountSavings.HyperLink = Nothing
        Me.lblTotalAmountSavings.Left = 4.625!
        Me.lblTotalAmountSavings.Name = "lblTotalAmountSavings"
        Me.lblTotalAmountSavings.Style = "text-align: right"
        Me.lblTotalAmountSavings.Text = "Total"
        Me.lblTotalAmountSavings.Top = 0.0625!
        Me.lblTotalAmountSavings.Visible = False
        Me.lblTotalAmountSavings.Width = 0.875!
        '
        'Label12
        '
        Me.Label12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.0!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: left"
        Me.Label12.Text = ""
        Me.Label12.Top = 0.0625!
        Me.Label12.Width = 6.375!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.lblIDLabel, Me.Label8, Me.lblAmountHeader, Me.Line2, Me.Line3, Me.lblLocationHeader, Me.lblSecondaryAmountHDR})
        Me.PageHeader.Height = 0.6041667!
        Me.PageHeader.Name = "PageHeader"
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
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.188!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.479!
        '
        'lblIDLabel
        '
        Me.lblIDLabel.Height = 0.2!
        Me.lblIDLabel.HyperLink = Nothing
        Me.lblIDLabel.Left = 0.3125!
        Me.lblIDLabel.Name = "lblIDLabel"
        Me.lblIDLabel.Style = "font-weight: bold; text-align: center"
        Me.lblIDLabel.Text = "ID"
        Me.lblIDLabel.Top = 0.375!
        Me.lblIDLabel.Width = 0.75!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.3125!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-weight: bold"
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 2.125!
        '
        'lblAmountHeader
        '
        Me.lblAmountHeader.Height = 0.2!
        Me.lblAmountHeader.HyperLink = Nothing
        Me.lblAmountHeader.Left = 5.5!
        Me.lblAmountHeader.Name = "lblAmountHeader"
        Me.lblAmountHeader.Style = "font-weight: bold; text-align: right"
        Me.lblAmountHeader.Text = "Amount"
        Me.lblAmountHeader.Top = 0.375!
        Me.lblAmountHeader.Width = 0.875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.479!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.479!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.479!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 6.479!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblLocationHeader
        '
        Me.lblLocationHeader.Height = 0.2!
        Me.lblLocationHeader.HyperLink = Nothing
        Me.lblLocationHeader.Left = 3.4375!
        Me.lblLocationHeader.Name = "lblLocationHeader"
        Me.lblLocationHeader.Style = "font-weight: bold"
        Me.lblLocationHeader.Text = "Location"
        Me.lblLocationHeader.Top = 0.375!
        Me.lblLocationHeader.Visible = False
        Me.lblLocationHeader.Width = 2.0625!
        '
        'lblSecondaryAmountHDR
        '
        Me.lblSecondaryAmountHDR.Height = 0.2!
        Me.lblSecondaryAmountHDR.HyperLink = Nothing
        Me.lblSecondaryAmountHDR.Left = 4.625!
        Me.lblSecondaryAmountHDR.Name = "lblSecondaryAmountHDR"
        Me.lblSecondaryAmountHDR.Style = "font-weight: bold; text-align: right"
        Me.lblSecondaryAmountHDR.Text = "Savings"
        Me.lblSecondaryAmountHDR.Top = 0.375!
        Me.lblSecondaryAmountHDR.Visible = False
        Me.lblSecondaryAmountHDR.Width = 0.875!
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
        'rptMultiFundBalances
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecondaryAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBlankLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmountSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecondaryAmountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Each footer format counts one page, so _iPageNumber equals the number of the page whose
    ''' footer is being formatted.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        ' The total page count follows this label in txtPageCount, which is a PageCount summary.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The printed date is taken when the footer is formatted, using the short date format of
        ' the current culture.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs once before any data is fetched, so per-report state such as the page counter and the
    ''' account changes must be prepared here.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
        If _bUseSinceDate Then
            ' SinceDate is copied in before loading, so the loaded changes are those after that
            ' date.
            _AccountChanges.SinceDate = _SinceDate
            ' Account changes are loaded once for the whole report. Detail_Format then looks up
            ' each account's change from this set.
            _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)
        End If
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Row shading starts from the same state at the top of every page.
        _Shade = False
        lblTitlePerPage.Text = _sTitle
        ' The header formats before the footer increments _iPageNumber, so 0 means the first page.
        ' The first page always gets a header, and later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' Page one carries the title in the report header. The per-page title appears from page
        ' two on and stays visible after that.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    ''' <summary>
    ''' The subtitle line shows only when a non-empty SubTitle was set.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Works out one resident row. Totals accumulate in Long, while the per-key amounts are Integer
    ''' locals, and each row's amounts are reset before summing.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim balance As Long
        Dim hasAccounts As Boolean
        Dim account As Account
        Dim total As Long
        Dim indigentTotal As Long
        Dim mainAmount As Integer
        Dim savingsAmount As Integer
        Dim debtAmount As Integer

        ' On the pass after the last resident, _Resident is Nothing, so no labels, totals or
        ' colours change.
        If _Resident IsNot Nothing Then
            ' The Detail section is reused for every record, so a row hidden for the previous
            ' resident must be made visible again here.
            Detail.Visible = True
            lblID.Text = _Resident.ResidentIDString
            lblName.Text = _Resident.Name
            lblLocation.Text = _Resident.DisplayLocation
            ' The star in lblClosed marks a resident who is not active.
            lblClosed.Visible = Not _Resident.IsActive
            ' With HideAmount on, no balances are read. The since-date, balance-limit, indigent
            ' and savings filters are all skipped, and every resident row is shown and counted.
            If Not _HideAmountCol Then
                If _DebtRpt Then _BalanceAccounts.ActivateFilter("EntityID = " & _Resident.EntityID, "", DataViewRowState.CurrentRows)
                ' Residents are scoped with EntityID, and sLedgerRef narrows them to the chosen
                ' funds. The Accounts loop below walks only that filtered view, so this must run
                ' before it. If Funds was never set, sLedgerRef is Nothing, which VB joins as an
                ' empty string, so only the EntityID filter applies.
                _Accounts.ActivateFilter("EntityID = " & _Resident.EntityID & sLedgerRef, "", DataViewRowState.CurrentRows)
                ' These per-row sums start at zero for every resident, so nothing carries over
                ' from the previous row.
                total = 0
                indigentTotal = 0
                mainAmount = 0
                savingsAmount = 0
                debtAmount = 0
                hasAccounts = False

                ' BalanceAccounts is filtered to this resident only when _DebtRpt is set.
                ' debtAmount is shown only in that case.
                For Each account In BalanceAccounts
                    If _bUseSinceDate Then
                        ' Subtracting the changes made since SinceDate gives the balance as of
                        ' that date. For example, a balance of 5000 with 1200 of later changes
                        ' reports 3800.
                        balance = account.Balance - _AccountChanges.GetBalanceChangeByID(account.AccountID, account.IsDebitBalance)
                    Else
                        balance = account.Balance
                    End If
                    debtAmount += balance
                Next

                For Each account In Accounts
                    If _bUseSinceDate Then
                        balance = account.Balance - _AccountChanges.GetBalanceChangeByID(account.AccountID, account.IsDebitBalance)
                    Else
                        balance = account.Balance
                    End If
                    ' hasAccounts records whether the filtered view returned any account at all,
                    ' separately from whether the total is zero.
                    total += balance
                    hasAccounts = True
                    ' Every key adds to total. Key 1 always counts toward the indigent total, keys
                    ' 2 and 5 count only when their user option is on, and key 6 never counts.
                    ' Other keys appear only in the overall total.
                    Select Case account.SubAccountKey
                        Case 1
                            mainAmount += balance
                            indigentTotal += balance
                        Case 2
                            savingsAmount += balance
                            If Globals.GlobalSettings.UserOptions.IndigentBalanceIncludeMandatorySavings("") Then indigentTotal += balance
                        Case 5
                            savingsAmount += balance
                            If Globals.GlobalSettings.UserOptions.IndigentBalanceIncludeVoluntarySavings("") Then indigentTotal += balance
                        Case 6
                            savingsAmount += balance
                    End Select
                Next

                ' With a since date, a resident with no accounts or a zero total is hidden. For
                ' example, accounts of 300 and -300 sum to 0 and hide the row.
                If _bUseSinceDate And (Not hasAccounts Or total = 0) Then Detail.Visible = False
                ' This runs after the since-date check and sets Visible either way. When both
                ' options are on, the balance range decides whether the row shows. The range is
                ' inclusive: Min 0 and Max 100 keeps totals of 0 and 100.
                If _bUseBalanceLimits Then
                    If total >= _iMinBalance And total <= _iMaxBalance Then
                        Detail.Visible = True
                        ' IndigentsOnly only takes effect inside the balance-limit branch. Without
                        ' UseBalanceLimits it changes nothing.
                        If _bIndigentsOnly Then Detail.Visible = _Resident.IsIndigent(SinceDate, indigentTotal)
                    Else
                        Detail.Visible = False
                    End If
                End If

                ' This check runs only on rows still visible after the balance filters, so it can
                ' hide a row but never show one again.
                If Detail.Visible Then
                    If _SavingsRpt Then
                        ' A savings report still shows a resident whose savings are disabled, as
                        ' long as that resident has a nonzero savings balance.
                        If Not _Resident.SavingsEnabled And savingsAmount = 0 Then Detail.Visible = False
                    End If
                End If

                If Detail.Visible Then
                    ' If both EnableSavings and DebtRpt are set, the savings layout wins.
                    If _SavingsRpt Then
                        lblAmount.Text = modGeneral.MoneyFormat(mainAmount)
                        lblSecondaryAmount.Text = modGeneral.MoneyFormat(savingsAmount)
                        ' Totals only grow for visible rows, so the footer matches the printed
                        ' lines.
                        _TotalAmount += mainAmount
                        _TotalAmountSecondary += savingsAmount
                    ElseIf _DebtRpt Then
                        lblAmount.Text = modGeneral.MoneyFormat(total)
                        lblSecondaryAmount.Text = modGeneral.MoneyFormat(debtAmount)
                        _TotalAmount += total
                        _TotalAmountSecondary += debtAmount
                    Else
                        lblAmount.Text = modGeneral.MoneyFormat(total)
                        _TotalAmount += total
                    End If
                End If
            End If
            ' When HideAmount is on, Detail.Visible was set True at the start of the pass, so
            ' every resident is counted.
            If Detail.Visible Then
                _TotalResidents += 1
            End If
            ' The row colour is set after visibility is decided, for hidden rows as well.
            Detail.BackColor = modReports.GetReportRowColor(Detail, _Shade)
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        ' When the enumerator runs out, _Resident becomes Nothing, so Detail_Format leaves that
        ' pass alone. Residents must be assigned first, because the enumerator is only created in
        ' its setter.
        If _ResidentEnumerator.MoveNext() Then
            ' EOF False tells the engine to format another Detail for the resident just taken.
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The footer shows totals from visible rows only. The resident count is labelled "Accounts",
    ''' and the secondary total is filled even when its label is hidden.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = modGeneral.MoneyFormat(_TotalAmount)
        lblTotalAmountSavings.Text = modGeneral.MoneyFormat(_TotalAmountSecondary)
        lblResidentCount.Text = _TotalResidents.ToString() & " Accounts"
    End Sub

    ''' <summary>
    ''' Layout controls are created and positioned in InitializeComponent. The property setters and
    ''' Format handlers change their text, size and visibility at run time.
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblIDLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmountHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblLocationHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSecondaryAmountHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblClosed As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSecondaryAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBlankLine As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmountSavings As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
