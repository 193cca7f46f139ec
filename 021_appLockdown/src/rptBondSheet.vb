' Builds a bond sheet report with one row per transaction and a total at the end. Setting
' Transactions stores the list, takes its enumerator and loads its detail records, so it must be
' set before the report runs. Each FetchData moves the enumerator one step and keeps the current
' transaction. Detail_Format then fills the row from that transaction, its matching detail record
' and its primary entity, and adds the amount to a running total. ReportStart resets the page
' counter and total, and ReportFooter prints the total.
Imports libLockdown

Partial Public Class rptBondSheet
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    ''' <summary>
    ''' The report's data source: FetchData reads only this enumerator, never _Transactions
    ''' directly.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Sum of ClrAmount over every formatted row, set to zero in ReportStart and shown by
    ''' ReportFooter_Format.
    ''' </summary>
    Private _TotalAmount As Int64

    ''' <summary>
    ''' Reused for every row: DBFind refills it by entity ID and item 0 is taken as the row's
    ''' entity.
    ''' </summary>
    Private _tempEntities As New FinancialEntityList
    Private _tempEntity As FinancialEntity

    Private _tempContacts As New ContactList
    Private _tempContact As Contact

    Private _BondPayments As New TransactionList

    Private _AddTransactions As New TransactionList
    Private _AddDetails As New TransactionDetailList

    ''' <summary>
    ''' Number of page footers formatted so far. It drives the page label and whether the per-page
    ''' title is shown.
    ''' </summary>
    Private _iPageNumber As Int64 = 0

    Public Property Transactions() As TransactionList
        Get
            Return Me._Transactions
        End Get
        Set(nValue As TransactionList)
            Me._Transactions = nValue
            ' Since we're going to be using the enumerator through
            ' every possible transaction we want everything we can get
            ' (okay not everything, but all the transaction details)
            Me._TransactionEnumerator = CType(Me._Transactions.GetEnumerator, TransactionList.TransactionsEnumerator)
            Me._Transactions.LoadDetailList()
        End Set
    End Property

    Private _sTitle As String = ""
    Public Property Title() As String
        Get
            Return Me._sTitle
        End Get
        Set(nValue As String)
            Me._sTitle = nValue
            ' The title also names the generated document, not just the header label.
            Me.Document.Name = nValue
        End Set
    End Property
    Private _sSubTitle As String = ""
    Public Property SubTitle() As String
        Get
            Return Me._sSubTitle
        End Get
        Set(nValue As String)
            Me._sSubTitle = nValue
        End Set
    End Property

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter goes up before the label is written, so the first page reads "Page 1 of ".
        Me._iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        Me.lblPage.Text = "Page " & Me._iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Me._iPageNumber = 0
        Me._TotalAmount = 0
    End Sub

    Private Sub PageHeader_Format(sender As System.Object, e As System.EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = Me._sTitle

        ' Page 1's footer has raised the counter to 1 before page 2's header formats, so the
        ' per-page title appears from the second page on. Nothing here sets it back to hidden.
        If Me._iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(sender As System.Object, e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = Me._sTitle
        If Me._sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = Me._sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As System.Object, e As System.EventArgs) Handles Detail.Format
        ' Visibility is reset on every row because the previous row may have hidden the section.
        ' Clearing the labels keeps stale text off a row that has no current transaction.
        Me.Detail.Visible = True

        Me.lblCaseNumber.Text = String.Empty
        Me.lblCourtDate.Text = String.Empty
        Me.lblName.Text = String.Empty

        Me.lblAmount.Text = String.Empty
        Me.txtComment.Text = String.Empty

        If Not Me._Transaction Is Nothing Then

            ' Rows with a zero amount are hidden but still formatted, and they add nothing to the
            ' total.
            If Me._Transaction.ClrAmount = 0 Then
                Me.Detail.Visible = False
            End If

            ' find the detail record,
            Dim oDetail As TransactionDetail = Me._Transactions.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, Me._Transaction.TransactionID)

            Me.lblCaseNumber.Text = oDetail.CaseNumber
            Me.lblCourtroom.Text = oDetail.Courtroom
            Me.lblCourtDate.Text = oDetail.CourtDateTime.ToString("M/d/yyyy h:mm tt")

            Me.txtComment.Text = Me._Transaction.CommentOrig

            Me._tempEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me._Transaction.PrimaryEntityID)
            Me._tempEntity = Me._tempEntities.Item(0)
            Me.lblName.Text = Me._tempEntity.DisplayName

            Me.lblAmount.Text = MoneyFormat(Me._Transaction.ClrAmount)
            ' For example, rows of 100 and 250 leave a total of 350 for the footer.
            Me._TotalAmount += Me._Transaction.ClrAmount
        End If

    End Sub

    Private Sub rptTransactions_FetchData(sender As System.Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Setting EOF to False asks for one more detail row. Once the enumerator is exhausted, EOF
        ' is True and the current transaction is cleared, which ends the data.
        If Me._TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            Me._Transaction = Me._TransactionEnumerator.Current

        Else
            eArgs.EOF = True
            Me._Transaction = Nothing

        End If

    End Sub

    Private Sub ReportFooter_Format(sender As System.Object, e As System.EventArgs) Handles ReportFooter.Format
        ' By the time this runs, every detail row has been formatted, so the total is complete.
        Me.lblTotalAmount.Text = MoneyFormat(Me._TotalAmount)

        Me.lblFTRSiteName.Text = Globals.GlobalSettings.Site.Name
    End Sub

End Class
