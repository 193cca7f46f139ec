' Builds a sub-report with one detail row for each add transaction filed under a given bond.
' Setting Bond loads those adds with their details and creates the enumerator that FetchData
' walks. ReportStart loads every cash drawer once. Each FetchData call then moves to the next add,
' totals its banking-fee children and loads its transaction detail. Detail_Format reads that state
' to fill the row and alternate the shading, so Bond must be set before the report runs, and each
' FetchData must precede the Format of its row.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Document
Imports System.Drawing.Printing
Imports libLockdown

''' <summary>
''' A sub-report listing each payment toward one bond, one row per add transaction, shaded
''' alternately.
''' </summary>
Public Class srptPayeesForBondNew
    Inherits GrapeCity.ActiveReports.SectionReport
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtDepositorName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDepositorAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReceiptNum As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtDL As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPhoneNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDOB As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTransType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The bond being listed. Its TransactionID is the parent ID used to find the adds.
    ''' </summary>
    Private _Bond As Transaction
    ''' <summary>
    ''' Reloaded for every row in FetchData. _TransDetail is the match for the current add and may
    ''' be Nothing if no detail exists.
    ''' </summary>
    Private _TransDetails As New TransactionDetailList
    Private _TransDetail As TransactionDetail
    ''' <summary>
    ''' Reloaded in Detail_Format, only for adds paid from resident funds.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Filled by the Bond setter and enumerated by FetchData, so its order is the row order.
    ''' </summary>
    Private _AddTransactions As New TransactionList
    ''' <summary>
    ''' The add for the current row, set by FetchData and read by Detail_Format.
    ''' </summary>
    Private _AddTrans As Transaction
    Private _ParentTransactions As New TransactionList
    Private _ParentTrans As Transaction
    ''' <summary>
    ''' Each FetchData call advances this by one, and running out of items ends the detail rows.
    ''' </summary>
    Private _AddTransEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Child transactions of the current add, reloaded per row to find banking fees.
    ''' </summary>
    Private _AddChildren As New TransactionList
    ''' <summary>
    ''' Filled once in ReportStart and searched per row by the add's cash drawer ID.
    ''' </summary>
    Private _CashDrawers As New CashDrawerList
    ''' <summary>
    ''' The banking-fee total for the current add, subtracted from its cleared amount when the row
    ''' prints.
    ''' </summary>
    Private _AddBankingFeeAmount As Integer
    Private _ShowNameAndAddressOnly As Boolean
    ''' <summary>
    ''' Starts False, so the first formatted row is white and the second is grey.
    ''' </summary>
    Private _Shade As Boolean = False
    Private _AddType As Transaction.AddTypeEnum

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(srptPayeesForBond))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDepositorName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDepositorAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptNum = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTransType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDL = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPhoneNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDOB = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txtDepositorName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepositorAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDepositorName, Me.txtDepositorAddress, Me.lblAmount, Me.lblDate, Me.lblReceiptNum, Me.txtTransType, Me.txtDL, Me.txtPhoneNumber, Me.txtDOB})
        Me.Detail.Height = 0.4699167!
        Me.Detail.Name = "Detail"
        '
        'txtDepositorName
        '
        Me.txtDepositorName.Height = 0.188!
        Me.txtDepositorName.Left = 1.625!
        Me.txtDepositorName.Name = "txtDepositorName"
        Me.txtDepositorName.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtDepositorName.Text = "Depositor Name"
        Me.txtDepositorName.Top = 0!
        Me.txtDepositorName.Width = 1.375!
        '
        'txtDepositorAddress
        '
        Me.txtDepositorAddress.Height = 0.188!
        Me.txtDepositorAddress.Left = 3.0!
        Me.txtDepositorAddress.Name = "txtDepositorAddress"
        Me.txtDepositorAddress.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtDepositorAddress.Text = "Depositor Address"
        Me.txtDepositorAddress.Top = 0!
        Me.txtDepositorAddress.Width = 2.0625!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.1875!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.0625!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 1.0625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = ""
        Me.lblDate.Text = "10/10/2008"
        Me.lblDate.Top = -0.0002500005!
        Me.lblDate.Width = 0.7505!
        '
        'lblReceiptNum
        '
        Me.lblReceiptNum.Height = 0.18725!
        Me.lblReceiptNum.HyperLink = Nothing
        Me.lblReceiptNum.Left = 0.063!
        Me.lblReceiptNum.Name = "lblReceiptNum"
        Me.lblReceiptNum.Style = ""
        Me.lblReceiptNum.Text = "Receipt #"
        Me.lblReceiptNum.Top = 0!
        Me.lblReceiptNum.Width = 0.812!
        '
        'txtTransType
        '
        Me.txtTransType.Height = 0.188!
        Me.txtTransType.Left = 4.579!
        Me.txtTransType.Name = "txtTransType"
        Me.txtTransType.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.txtTransType.Text = "Transaction Type"
        Me.txtTransType.Top = 0.261!
        Me.txtTransType.Width = 1.546875!
        '
        'txtDL
        '
        Me.txtDL.Height = 0.188!
        Me.txtDL.Left = 3.458!
        Me.txtDL.Name = "txtDL"
        Me.txtDL.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.txtDL.Text = "DL#"
        Me.txtDL.Top = 0.261!
        Me.txtDL.Width = 1.375!
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.Height = 0.188!
        Me.txtPhoneNumber.Left = 1.906!
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.txtPhoneNumber.Text = "Phone Number"
        Me.txtPhoneNumber.Top = 0.261!
        Me.txtPhoneNumber.Width = 1.375!
        '
        'txtDOB
        '
        Me.txtDOB.Height = 0.188!
        Me.txtDOB.Left = 0.364!
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtDOB.Text = "DOB"
        Me.txtDOB.Top = 0.261!
        Me.txtDOB.Width = 1.375!
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.05138889!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.07222223!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label10, Me.Label9, Me.Label8, Me.Label7, Me.Label6, Me.Line3, Me.Line4, Me.Label1, Me.Label2, Me.Label3})
        Me.GroupHeader1.Height = 0.49!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.427!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.063!
        Me.Shape14.Width = 6.3125!
        '
        'Label10
        '
        Me.Label10.Height = 0.188!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.0625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label10.Text = "Amount Paid"
        Me.Label10.Top = 0.0625!
        Me.Label10.Width = 1.063!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 3.0!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label9.Text = "Depositor Address"
        Me.Label9.Top = 0.0625!
        Me.Label9.Width = 2.0625!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label8.Text = "Depositor Name"
        Me.Label8.Top = 0.0625!
        Me.Label8.Width = 1.375!
        '
        'Label7
        '
        Me.Label7.Height = 0.188!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.875!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label7.Text = "Pay Date"
        Me.Label7.Top = 0.0625!
        Me.Label7.Width = 0.751!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label6.Text = "Receipt #"
        Me.Label6.Top = 0.0625!
        Me.Label6.Width = 0.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0625!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 6.3125!
        Me.Line3.Y1 = 0.0625!
        Me.Line3.Y2 = 0.0625!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.49!
        Me.Line4.Width = 6.3125!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 6.3125!
        Me.Line4.Y1 = 0.49!
        Me.Line4.Y2 = 0.49!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.458!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "Depositor DL #"
        Me.Label1.Top = 0.25!
        Me.Label1.Width = 1.375!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.906!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label2.Text = "Depositor Phone #"
        Me.Label2.Top = 0.25!
        Me.Label2.Width = 1.375!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.364!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label3.Text = "Depositor Birthday"
        Me.Label3.Top = 0.25!
        Me.Label3.Width = 1.375!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.03125!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'srptPayeesForBondNew
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.3125!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDepositorName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepositorAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Public Property ShowNameAndAddressOnly() As Boolean
        Get
            Return _ShowNameAndAddressOnly
        End Get
        Set(ByVal value As Boolean)
            _ShowNameAndAddressOnly = value
            ' The fields are only hidden and shifted when the value is True. Setting False later
            ' does not restore them.
            If value Then
                lblDate.Visible = False
                lblAmount.Visible = False
                lblReceiptNum.Visible = False
                ' The name moves into the receipt column and the address follows straight after
                ' it.
                txtDepositorName.Left = lblReceiptNum.Left
                txtDepositorAddress.Left = txtDepositorName.Left + txtDepositorName.Width
                txtTransType.Visible = False
                txtDOB.Visible = False
                txtDL.Visible = False
                txtPhoneNumber.Visible = False
            End If
        End Set

    End Property


    ''' <summary>
    ''' The value must not be Nothing, because its TransactionID is read right away to find the
    ''' adds.
    ''' </summary>
    Public Property Bond() As libLockdown.Transaction
        Get
            Return _Bond
        End Get
        Set(ByVal value As libLockdown.Transaction)
            _Bond = value
            Dim TempTransactions As New TransactionList
            'get all the main bond transactions for parentTransAIctionID
            TempTransactions.DBFind(True, TransactionList.DBFindEnum.FindBondAddsByParentTransactionID, _Bond.TransactionID)
            ' Each bond add is reloaded by its own ID into the list the report prints.
            For Each tempAdd As Transaction In TempTransactions
                ' Each reload uses False for the first argument, unlike the other searches in this
                ' class, so one list collects every add found.
                _AddTransactions.DBFind(False, TransactionList.DBFindEnum.TransactionByID, tempAdd.TransactionID)
            Next
            ' Loads the details of the collected adds before the enumerator over them is taken.
            _AddTransactions.LoadDetailList()
            ' FetchData walks this enumerator, so Bond must be set before the report runs.
            _AddTransEnumerator = _AddTransactions.GetLockedEnumerator
        End Set
    End Property
    ''' <summary>
    ''' Fills one row from _AddTrans, _TransDetail and _AddBankingFeeAmount, all of which the
    ''' preceding FetchData left in place.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' FetchData may leave no detail for an add with a parent. Such a row keeps whatever text
        ' the controls already hold.
        If _AddTrans Is Nothing OrElse (_TransDetail Is Nothing AndAlso _AddTrans.ParentTransactionID <> 0) Then
            Exit Sub
        End If

        ' Shows the amount net of banking fees, for example a cleared amount of 100.00 with 3 in
        ' fees prints 97.00.
        lblAmount.Text = modGeneral.MoneyFormat(_AddTrans.ClrAmount - _AddBankingFeeAmount)

        ' Uses the posting date in the short date format of the current culture.
        lblDate.Text = _AddTrans.DatePosted.ToShortDateString
        ' A parent ID of zero marks a bond paid from the resident's own funds, so there is no
        ' receipt or depositor to show.
        If _AddTrans.ParentTransactionID = 0 Then

            ' The resident is loaded by the add's primary entity and then picked from the list by
            ' the same ID before its name is read.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _AddTrans.PrimaryEntityID)
            Dim ResidentEntity As FinancialEntity
            ResidentEntity = _Residents.Find(_AddTrans.PrimaryEntityID)

            lblReceiptNum.Text = ""
            'name is primary entity name
            txtDepositorName.Text = ResidentEntity.Name
            'address is "Bond paid with resident funds"
            txtDepositorAddress.Text = "Bond paid with resident funds."
            ' Resident-funded rows use a fixed type label rather than the parent's add type.
            txtTransType.Text = "Resident Funds"
            ' The type stays hidden when only the name and address are wanted, matching what the
            ' ShowNameAndAddressOnly setter hid.
            txtTransType.Visible = Not _ShowNameAndAddressOnly
            ' Clear these so the previous row's depositor values are not printed again on this
            ' row.
            txtDOB.Text = String.Empty
            txtDL.Text = String.Empty
            txtPhoneNumber.Text = String.Empty
        Else

            ' The parent ID is written as the receipt number, the same ID FetchData used to load
            ' this row's detail.
            lblReceiptNum.Text = _AddTrans.ParentTransactionID
            'name is depositor name
            txtDepositorName.Text = _TransDetail.DepositorName
            'address is depositor address
            txtDepositorAddress.Text = _TransDetail.DepositorAddress

            ' "1900/01/01" stands for an unknown birthday and prints as blank.
            If _TransDetail.DepositorDOB = "1900/01/01" Then
                txtDOB.Text = String.Empty
            Else
                txtDOB.Text = _TransDetail.DepositorDOB
            End If
            ' The state ID fills the driver's licence column.
            txtDL.Text = _TransDetail.StateID
            txtPhoneNumber.Text = _TransDetail.DepositorPhone

            ' The parent is looked up again for every row to get its add type.
            _ParentTrans = _AddTrans.DBGetParentTransaction
            'only show parent trans
            If Not _ParentTrans Is Nothing Then
                txtTransType.Text = _ParentTrans.DisplayAddType
                txtTransType.Visible = Not _ShowNameAndAddressOnly
            Else
                ' With no parent found, the type column is hidden rather than left with an earlier
                ' row's text.
                txtTransType.Visible = False
            End If
        End If

        'Shade alternating rows
        If _Shade = True Then
            Detail.BackColor = Color.FromArgb(245, 245, 245)
        Else
            Detail.BackColor = Color.White
        End If
        ' Flip only after a row is formatted. Rows skipped by the early exit do not change the
        ' shading.
        _Shade = Not _Shade

    End Sub
    ''' <summary>
    ''' Each call advances one add. Setting EOF to False asks for another detail row, and True ends
    ''' the detail section.
    ''' </summary>
    Private Sub srptPayeesForBond_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If (_AddTransEnumerator.MoveNext) Then
            eArgs.EOF = False
            _AddTrans = _AddTransEnumerator.Current
            'get children banking fees trans for each add trans
            _AddChildren.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _AddTrans.TransactionID)
            ' Reset for each add so one row's fees never carry into the next row's net amount.
            _AddBankingFeeAmount = 0
            For Each Child As Transaction In _AddChildren
                ' Only one-time expense children are considered as possible fees.
                If Child.Type = libLockdown.Transaction.TransactionType.OneTimeExp Then
                    ' A child counts as a banking fee only if it is a one-time expense posted to
                    ' the banking-fee fund of the cash drawer the add went through. This relies on
                    ' the drawers loaded in ReportStart, which runs before any FetchData.
                    If Child.SecEntityID = _CashDrawers.Find(CashDrawerList.FindEnum.ByID, _AddTrans.CashDrawerID).BankingFeeFundID Then
                        ' For example, two matching children of 2 and 1 give a fee total of 3, and
                        ' the row then shows the cleared amount minus 3.
                        _AddBankingFeeAmount += Child.WriteAmount
                    End If

                End If
            Next
            ' An add with no parent has its details stored under its own ID. Otherwise the details
            ' sit on the parent, whose ID is also the receipt number.
            If _AddTrans.ParentTransactionID = 0 Then
                ' A resident-funded add is keyed by its own ID.
                _TransDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _AddTrans.TransactionID)
                _TransDetail = _TransDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _AddTrans.TransactionID)
            Else
                ' A deposited add is keyed by its parent, so the row shows the depositor recorded
                ' on that parent.
                _TransDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _AddTrans.ParentTransactionID)
                _TransDetail = _TransDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _AddTrans.ParentTransactionID)
            End If
        Else
            eArgs.EOF = True
        End If
    End Sub


    Private Sub srptPayeesForBond_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Loads every cash drawer once per run, so the fee check in FetchData can look up any
        ' add's drawer.
        _CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, 0)
    End Sub

    ''' <summary>
    ''' The page footer is set to invisible in InitializeComponent, and this handler adds nothing to
    ''' it.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format

    End Sub

End Class
