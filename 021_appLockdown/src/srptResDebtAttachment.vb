' Prints one detail row per transaction in an assigned list, followed by a footer of totals.
' Assigning Transactions builds an enumerator. FetchData advances that enumerator and keeps the
' current item in _Transaction. Detail_Format reads _Transaction, fills the row labels and adds to
' three running integer totals, which ReportFooter_Format then prints. The totals start at zero
' with each new instance.
Imports libLockdown

Public Class srptResDebtAttachment
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' This default list never gets an enumerator, because the enumerator is only built in the
    ''' Transactions setter.
    ''' </summary>
    Private _Transactions As New TransactionList

    Private _tmpTransactions As TransactionList
    ''' <summary>
    ''' Holds the row being formatted. It is set by FetchData and becomes Nothing once the list is
    ''' exhausted.
    ''' </summary>
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator

    Private _Resident As FinancialEntity

    ''' <summary>
    ''' Running totals are built up across Detail_Format calls and read once in ReportFooter_Format.
    ''' </summary>
    Private _TotalAmount As Integer

    ''' <summary>
    ''' Sums cleared amounts from bill payments only.
    ''' </summary>
    Private _TotalCollected As Integer


    ''' <summary>
    ''' Adds written minus cleared for bill payments, plus the full written amount for debt-service
    ''' adjustments.
    ''' </summary>
    Private _TotalUnpaid As Integer

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBillAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBillCollected As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblUnpaidDebt As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCollected As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
            ' Assigning a resident loads its accounts at once, so the value must not be Nothing.
            _Resident.LoadAccounts()
        End Set
    End Property

    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
            ' The enumerator is rebuilt on every assignment, so reassigning restarts the row
            ' sequence from the first transaction.
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Builds only the section layout. No data is bound until Transactions is assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(srptResDebtAttachment))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnpaidDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnpaidDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtComment, Me.lblReceipt, Me.lblDate, Me.lblBillAmount, Me.lblBillCollected})
        Me.Detail.Height = 0.2909722!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblUnpaidDebt, Me.lblTotalAmount, Me.lblTotalCollected})
        Me.ReportFooter.Height = 0.2708333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 2.9375!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.0625!
        Me.txtComment.Width = 3.375!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0.0625!
        Me.lblReceipt.Width = 0.813!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0625!
        Me.lblDate.Width = 0.75!
        '
        'lblBillAmount
        '
        Me.lblBillAmount.Height = 0.2!
        Me.lblBillAmount.HyperLink = Nothing
        Me.lblBillAmount.Left = 1.5!
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblBillAmount.Text = "Amount"
        Me.lblBillAmount.Top = 0.0625!
        Me.lblBillAmount.Width = 0.6875!
        '
        'lblBillCollected
        '
        Me.lblBillCollected.Height = 0.2!
        Me.lblBillCollected.HyperLink = Nothing
        Me.lblBillCollected.Left = 2.1875!
        Me.lblBillCollected.Name = "lblBillCollected"
        Me.lblBillCollected.Style = "text-align: right; white-space: nowrap"
        Me.lblBillCollected.Text = "Collected"
        Me.lblBillCollected.Top = 0.0625!
        Me.lblBillCollected.Width = 0.6875!
        '
        'lblUnpaidDebt
        '
        Me.lblUnpaidDebt.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblUnpaidDebt.Height = 0.1875!
        Me.lblUnpaidDebt.HyperLink = Nothing
        Me.lblUnpaidDebt.Left = 0.0625!
        Me.lblUnpaidDebt.Name = "lblUnpaidDebt"
        Me.lblUnpaidDebt.Style = "text-align: right; white-space: nowrap"
        Me.lblUnpaidDebt.Text = "Total"
        Me.lblUnpaidDebt.Top = 0.0625!
        Me.lblUnpaidDebt.Width = 6.25!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 1.5!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Amount"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.6875!
        '
        'lblTotalCollected
        '
        Me.lblTotalCollected.Height = 0.2!
        Me.lblTotalCollected.HyperLink = Nothing
        Me.lblTotalCollected.Left = 2.1875!
        Me.lblTotalCollected.Name = "lblTotalCollected"
        Me.lblTotalCollected.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollected.Text = "Amount"
        Me.lblTotalCollected.Top = 0.0625!
        Me.lblTotalCollected.Width = 0.71875!
        '
        'srptResDebtAttachment
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.375!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" & _
                    "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" & _
                    "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" & _
                    "t-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnpaidDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The enumerator comes from the Transactions setter, so Transactions must be assigned before
    ''' the report runs. Setting EOF ends the detail rows, and clearing _Transaction makes
    ''' Detail_Format skip the row.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If _TransactionEnumerator.MoveNext() Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' A local Integer starts at zero on each call, so rows that match neither type contribute
        ' nothing.
        Dim tmpInt As Integer

        ' When _Transaction is Nothing, the labels keep their previous text and no total changes.
        If _Transaction Is Nothing = False Then
            Detail.Visible = True
            lblReceipt.Text = _Transaction.TransactionID
            ' The Amount column is filled for every type, even when the row is hidden later.
            lblBillAmount.Text = MoneyFormat(_Transaction.WriteAmount)
            ' The amount total takes every transaction, including types whose rows are hidden
            ' below.
            _TotalAmount += _Transaction.WriteAmount

            If _Transaction.Type = libLockdown.Transaction.TransactionType.BillPayment Then
                ' Unpaid share of a payment, e.g. written 100 and cleared 60 leaves 40.
                tmpInt = CInt(_Transaction.WriteAmount - _Transaction.ClrAmount)
                lblBillCollected.Text = MoneyFormat(_Transaction.ClrAmount)
                _TotalCollected += _Transaction.ClrAmount
            ElseIf _Transaction.Type = libLockdown.Transaction.TransactionType.AdjustDebtService Then
                ' A debt-service adjustment counts as fully unpaid and adds nothing to collected.
                tmpInt = _Transaction.WriteAmount
                lblBillCollected.Text = MoneyFormat(0)
                _TotalCollected += 0
            Else
                ' Other types leave tmpInt at zero, so they add nothing to the unpaid total.
                Detail.Visible = False
            End If

            _TotalUnpaid += tmpInt

            ' Comment and date are set even for rows that were just hidden.
            txtComment.Text = _Transaction.DisplayComment()
            lblDate.Text = _Transaction.DateWritten.ToShortDateString
        End If

    End Sub

    ''' <summary>
    ''' Runs after the last detail row, so the totals cover all fetched transactions. For example, a
    ''' bill payment written 100 and cleared 60 plus an adjustment of 25 gives amount 125, collected
    ''' 60 and unpaid 65.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' This label spans the full print width under a double top border, so the unpaid total
        ' sits on its own line below the column totals.
        lblUnpaidDebt.Text = "Total Unpaid Debt: " & MoneyFormat(_TotalUnpaid)
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblTotalCollected.Text = MoneyFormat(_TotalCollected)
    End Sub

End Class
