' Prints a resident's outstanding charges as a list of rows, with a total beneath them. The caller
' assigns Transactions before the report runs. On each fetch, the report engine advances that
' list's enumerator and keeps the current item in _Transaction. Detail_Format fills the row from
' it, shows only charge rows and adds their outstanding amounts to _TotalAmount.
' ReportFooter_Format prints that sum once all rows are done.
Imports libLockdown
Imports GrapeCity.ActiveReports
Public Class rptResDebtMailMerge
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Starts at zero for each report instance and only grows, by one outstanding amount per charge
    ''' row.
    ''' </summary>
    Private _TotalAmount As Integer

    ''' <summary>
    ''' Lays out the sections and controls first, so the report is built before Transactions or
    ''' Resident is set.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(value As FinancialEntity)
            _Resident = value
            ' Every assignment reloads the resident's accounts.
            _Resident.LoadAccounts()
        End Set
    End Property

    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
            ' Assigning a new list replaces the enumerator, so fetching starts again from the
            ' first transaction of that list.
            _TransactionEnumerator = _Transactions.GetEnumerator()
        End Set
    End Property

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResDebtMailMerge))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblUnpaidDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnpaidDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtComment, Me.lblReceipt, Me.lblDate, Me.lblAmount})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1})
        Me.ReportHeader.Height = 0.03125!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblUnpaidDebt})
        Me.ReportFooter.Height = 0.2909722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 6.27!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.3325!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 1.625!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.0!
        Me.txtComment.Width = 3.9375!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0.0!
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
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.75!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.625!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.6875!
        '
        'lblUnpaidDebt
        '
        Me.lblUnpaidDebt.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblUnpaidDebt.Height = 0.2!
        Me.lblUnpaidDebt.HyperLink = Nothing
        Me.lblUnpaidDebt.Left = 0.0625!
        Me.lblUnpaidDebt.Name = "lblUnpaidDebt"
        Me.lblUnpaidDebt.Style = "text-align: right; white-space: nowrap"
        Me.lblUnpaidDebt.Text = "Total"
        Me.lblUnpaidDebt.Top = 0.0625!
        Me.lblUnpaidDebt.Width = 6.27!
        '
        'rptResDebtMailMerge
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " & _
                        "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " & _
                        "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " & _
                        "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnpaidDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach to the Format events of Detail and
    ''' ReportFooter.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnpaidDebt As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If _Transaction IsNot Nothing Then
            lblReceipt.Text = _Transaction.TransactionID

            ' Only resident charges are shown and counted. Other kinds of transaction are still
            ' fetched, but their rows are hidden.
            If _Transaction.Type = Transaction.TransactionType.Bill Then
                ' The one Detail section is reused for every row, so a charge must make it visible
                ' again after a hidden row has come before it.
                Detail.Visible = True
                Dim IAmount As Integer
                ' The outstanding part is what was written minus what has been cleared. For
                ' example, 5000 written and 2000 cleared leaves 3000.
                IAmount = _Transaction.WriteAmount - _Transaction.ClrAmount
                lblAmount.Text = MoneyFormat(IAmount)
                ' The footer total is this running sum, so it includes only the visible charge
                ' rows.
                _TotalAmount += IAmount
            Else
                Detail.Visible = False
            End If

            ' These fields are filled for hidden rows too; only the section's visibility decides
            ' whether they print.
            txtComment.Text = _Transaction.DisplayComment
            lblDate.Text = _Transaction.DateWritten.ToShortDateString()

        End If
    End Sub

    ''' <summary>
    ''' Transactions must be assigned before the report runs, because only its setter creates the
    ''' enumerator read here. Each fetch moves one transaction forward.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

            If _TransactionEnumerator.MoveNext Then
                ' EOF False asks the engine for one more Detail row, which is formatted from the
                ' transaction stored on the next line.
                eArgs.EOF = False
                _Transaction = _TransactionEnumerator.Current
            Else
                eArgs.EOF = True
                ' Clearing the current transaction at the end makes Detail_Format skip any format
                ' pass that comes after the last row.
                _Transaction = Nothing
            End If

    End Sub

    ''' <summary>
    ''' The footer formats after the last row, so the total is complete by then; for example,
    ''' charges with 3000 and 1500 outstanding plus one payment give 4500.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblUnpaidDebt.Text = "Total Unpaid Debt: " & MoneyFormat(_TotalAmount)
    End Sub
End Class
