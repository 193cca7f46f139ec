' Lists the payments that funded a bond transaction, one report row per payment, showing receipt
' number, pay date, depositor, payment type and amount net of banking fees. The caller sets Bond,
' which gathers the child transactions of every linked bond transaction into one list and opens an
' enumerator over it. ReportStart loads the active cash drawers. Each FetchData then advances the
' enumerator, sums that payment's banking fees and loads its transaction detail. Detail_Format
' reads these shared fields to fill the row, so it depends on the values FetchData just stored.
Imports libLockdown

''' <summary>
''' Summary description for srptPayeesForBond.
''' </summary>
Public Class srptPayeesForBond
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    ''' <summary>
    ''' The shape, labels and lines go in GroupHeader1 as column headings; the txt and lbl controls
    ''' go in Detail and are rewritten for every row in Detail_Format.
    ''' </summary>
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
    Private txtTransType As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Only builds the layout; Bond still has to be set before the report runs, because FetchData
    ''' uses the enumerator that the Bond setter creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(srptPayeesForBond))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.txtDepositorName = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtDepositorAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblReceiptNum = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtTransType = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepositorName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepositorAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDepositorName, Me.txtDepositorAddress, Me.lblAmount, Me.lblDate, Me.lblReceiptNum, Me.txtTransType})
        Me.Detail.Height = 0.375!
        Me.Detail.Name = "Detail"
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
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label10, Me.Label9, Me.Label8, Me.Label7, Me.Label6, Me.Line3, Me.Line4})
        Me.GroupHeader1.Height = 0.3020833!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.03125!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Line4.Top = 0.25!
        Me.Line4.Width = 6.3125!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 6.3125!
        Me.Line4.Y1 = 0.25!
        Me.Line4.Y2 = 0.25!
        '
        'txtDepositorName
        '
        Me.txtDepositorName.Height = 0.188!
        Me.txtDepositorName.Left = 1.625!
        Me.txtDepositorName.Name = "txtDepositorName"
        Me.txtDepositorName.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtDepositorName.Text = "Depositor Name"
        Me.txtDepositorName.Top = 0.0!
        Me.txtDepositorName.Width = 1.375!
        '
        'txtDepositorAddress
        '
        Me.txtDepositorAddress.Height = 0.188!
        Me.txtDepositorAddress.Left = 3.0!
        Me.txtDepositorAddress.Name = "txtDepositorAddress"
        Me.txtDepositorAddress.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtDepositorAddress.Text = "Depositor Address"
        Me.txtDepositorAddress.Top = 0.0!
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
        Me.lblAmount.Top = 0.0!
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
        Me.lblReceiptNum.Top = 0.0!
        Me.lblReceiptNum.Width = 0.812!
        '
        'txtTransType
        '
        Me.txtTransType.Height = 0.188!
        Me.txtTransType.Left = 4.5625!
        Me.txtTransType.Name = "txtTransType"
        Me.txtTransType.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.txtTransType.Text = "Transaction Type"
        Me.txtTransType.Top = 0.1875!
        Me.txtTransType.Width = 1.546875!
        '
        'srptPayeesForBond
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.166667!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
                    "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepositorName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepositorAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' When True, the row keeps only depositor name and address: date, amount, receipt and type are
    ''' hidden and the two remaining columns shift left. Detail_Format still writes text into the
    ''' hidden controls, but they are not shown.
    ''' </summary>
    Public Property ShowNameAndAddressOnly() As Boolean
        Get
            Return _ShowNameAndAddressOnly
        End Get
        Set(ByVal value As Boolean)
            _ShowNameAndAddressOnly = value

            If value Then
                lblDate.Visible = False
                lblAmount.Visible = False
                lblReceiptNum.Visible = False

                ' The name moves to the receipt column (0.063) and the address follows it at 0.063
                ' + 1.375 = 1.438. Setting False leaves this layout as it is.
                txtDepositorName.Left = lblReceiptNum.Left
                txtDepositorAddress.Left = txtDepositorName.Left + txtDepositorName.Width

                txtTransType.Visible = False
            End If

        End Set
    End Property
    Private _ShowNameAndAddressOnly As Boolean

    ''' <summary>
    ''' Setting this loads the data the report prints; reading it only returns the stored
    ''' transaction.
    ''' </summary>
    Public Property Bond() As Transaction
        Get
            Return _Bond
        End Get
        Set(ByVal value As Transaction)
            _Bond = value

            Dim tmpTransactions As New TransactionList
            ' Finds the bond transactions linked to this bond's TransactionID; their children
            ' become the report rows.
            tmpTransactions.DBFind(True, TransactionList.DBFindEnum.Find_LinkedBondTransactions, _Bond.TransactionID)

            For Each Trans As Transaction In tmpTransactions
                ' Every linked bond transaction adds its payments to the same list, and the
                ' enumerator then walks that list.
                _AddTransactions.DBFind(False, TransactionList.DBFindEnum.ChildTransactions, Trans.TransactionID)
            Next

            ' Runs once after the loop, so it covers the payments of every linked bond
            ' transaction.
            _AddTransactions.LoadDetailList()
            _AddTransEnumerator = _AddTransactions.GetLockedEnumerator
        End Set
    End Property
    Private _Bond As Transaction
    ''' <summary>
    ''' Reused lookup list; each FetchData reloads it with the detail for the current row.
    ''' </summary>
    Private _TransDetails As New TransactionDetailList
    Private _TransDetail As TransactionDetail
    ''' <summary>
    ''' Reused in Detail_Format to load the resident record for payments that have no parent
    ''' transaction.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _AddTransactions As New TransactionList
    Private _AddTrans As Transaction
    Private _ParentTransactions As New TransactionList
    Private _ParentTrans As Transaction
    Private _AddTransEnumerator As TransactionList.TransactionsEnumerator
    Private _AddChildren As New TransactionList
    Private _CashDrawers As New CashDrawerList
    ''' <summary>
    ''' Sum of the current payment's banking fee WriteAmounts, set in FetchData and subtracted from
    ''' ClrAmount in Detail_Format.
    ''' </summary>
    Private _AddBankingFeeAmount As Integer

    Private _Shade As Boolean = False

    Private _AddType As Transaction.AddTypeEnum

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Rows without a payment or a detail are left unformatted and don't toggle the shading.
        If Not _AddTrans Is Nothing AndAlso Not _TransDetail Is Nothing Then
            ' The amount is shown net of the banking fees summed in FetchData. For example,
            ' ClrAmount 10000 with fees of 150 gives MoneyFormat(9850).
            lblAmount.Text = MoneyFormat(_AddTrans.ClrAmount - _AddBankingFeeAmount)
            ' ToShortDateString uses the current culture, so the date format follows the machine's
            ' regional settings.
            lblDate.Text = _AddTrans.DatePosted.ToShortDateString

            ' A parent ID of 0 means no parent, so the depositor comes from the resident's own
            ' record.
            If _AddTrans.ParentTransactionID = 0 Then
                'No parent transaction - Resident update
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _AddTrans.PrimaryEntityID)
                Dim tmpFinEntity As FinancialEntity = _Residents.Find(_AddTrans.PrimaryEntityID)

                lblReceiptNum.Text = ""
                txtDepositorName.Text = tmpFinEntity.Name
                txtDepositorAddress.Text = "Bond paid with resident funds."
                txtTransType.Text = "Resident Funds"
            Else
                ' The receipt number shown is the parent transaction's ID, converted to text; a
                ' parent ID of 1234 prints as "1234".
                lblReceiptNum.Text = _AddTrans.ParentTransactionID

                ' Depositor fields come from the detail that FetchData loaded by the parent's ID.
                txtDepositorName.Text = _TransDetail.DepositorName
                txtDepositorAddress.Text = _TransDetail.DepositorAddress

                ' The parent is fetched only to label the payment type.
                _ParentTrans = _AddTrans.DBGetParentTransaction()

                If Not _ParentTrans Is Nothing Then
                    txtTransType.Text = _ParentTrans.DisplayAddType
                Else
                    ' With no parent found, the type column is hidden instead of left blank.
                    txtTransType.Visible = False
                End If
            End If

            If _Shade Then
                ' The same grey as the header shape.
                Detail.BackColor = Color.FromArgb(&HF5, &HF5, &HF5)
            Else
                Detail.BackColor = Color.White
            End If

            ' Flips after each formatted row so rows alternate. The first row is white because
            ' _Shade starts False.
            _Shade = Not _Shade
        End If
    End Sub

    ''' <summary>
    ''' Supplies rows to the report by hand: setting EOF to False yields one more Detail row, and
    ''' setting it to True ends the data.
    ''' </summary>
    Private Sub srptPayeesForBond_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each fetch yields one funding payment. The enumerator is created in the Bond setter, so
        ' Bond must be set before the report runs.
        If _AddTransEnumerator.MoveNext Then
            eArgs.EOF = False

            _AddTrans = _AddTransEnumerator.Current

            'Fetch Banking Fee Amount
            _AddChildren.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _AddTrans.TransactionID)

            ' Reset for each row so one payment's fees don't carry into the next.
            _AddBankingFeeAmount = 0

            ' AndAlso means the cash drawer lookup runs only for Bill children. Example: Bill
            ' children of 150 to the drawer's fee fund and 50 to another fund give a fee of 150.
            For Each ChildTrans As Transaction In _AddChildren
                ' Only type 4000 child transactions posted to this cash drawer's banking fee fund
                ' count as fees. The drawer comes from the list loaded in ReportStart.
                If ChildTrans.Type = Transaction.TransactionType.Bill AndAlso ChildTrans.SecEntityID = _CashDrawers.Find(CashDrawerList.FindEnum.ByID, _AddTrans.CashDrawerID).BankingFeeFundID Then
                    _AddBankingFeeAmount += ChildTrans.WriteAmount
                End If
            Next

            ' With no parent, the detail is keyed by the payment's own ID, otherwise by the
            ' parent's. Detail_Format splits rows on the same test.
            If _AddTrans.ParentTransactionID = 0 Then
                ' Passing True here loads only the current payment's detail, which Find then picks
                ' out; if nothing matches, _TransDetail is Nothing and Detail_Format leaves the
                ' row unformatted.
                _TransDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _AddTrans.TransactionID)
                _TransDetail = _TransDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _AddTrans.TransactionID)
            Else
                _TransDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _AddTrans.ParentTransactionID)
                _TransDetail = _TransDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _AddTrans.ParentTransactionID)
            End If
        Else
            eArgs.EOF = True
        End If
    End Sub

    Private Sub srptPayeesForBond_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Active cash drawers are loaded once here, before any FetchData needs them for the fee
        ' lookup.
        _CashDrawers.DBFind(CashDrawerList.DBFindEnum.AllActive, 0)
    End Sub

    ''' <summary>
    ''' Has no body; the page footer is set invisible in InitializeComponent, so it adds nothing to
    ''' the output.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

    End Sub

End Class
