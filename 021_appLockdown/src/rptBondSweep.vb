' Builds an unbound ActiveReports section report that prints one detail block per bond
' transaction, a footer total and page numbering. FetchData walks an enumerator over the
' Transactions list and sets the current transaction; Detail_Format then fills that block from the
' transaction's detail record, its primary entity and that entity's primary contact, and adds the
' amount to a running total. ReportFooter_Format prints that total. Transactions must be assigned
' before the report runs, because its setter loads the detail list that Detail_Format searches;
' ReportStart resets the enumerator and counters so each run starts clean.
Option Strict Off
Option Explicit On

Imports System.Math
Imports libLockdown

Partial Public Class rptBondSweep
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Until the Transactions setter replaces it, this empty list has no loaded details and yields
    ''' no rows.
    ''' </summary>
    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Running sum of ClrAmount over the rows shown, reset in ReportStart and printed by the report
    ''' footer.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Reused for every row, so each lookup reloads it rather than allocating a new list.
    ''' </summary>
    Private _tempEntities As New FinancialEntityList
    Private _tempEntity As FinancialEntity
    Private _tempContacts As New ContactList
    Private _tempContact As Contact
    Private _BondPayments As New TransactionList
    Private _AddTransactions As New TransactionList
    Private _AddDetails As New TransactionDetailList
    Private _CommentOrig As String = String.Empty

    Public Property CommentOrig() As String
        Get
            Return _CommentOrig
        End Get
        Set(value As String)
            _CommentOrig = value
        End Set
    End Property


    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
            ' The enumerator is taken here and again in ReportStart, so the report can be run more
            ' than once over the same list.
            _TransactionEnumerator = _Transactions.GetEnumerator
            _Transactions.LoadDetailList()
        End Set
    End Property

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Setting Document.Name as well makes the report document carry the title, not only
            ' the header label.
            Me.Document.Name = value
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


#Disable Warning IDE0006 ' Null-Suchmuster
    Public Sub New()
        ReportHeader = Nothing
        PageHeader = Nothing
        Detail = Nothing
        PageFooter = Nothing
        ReportFooter = Nothing
        lblTitle = Nothing
        lblSubTitle = Nothing
        Shape2 = Nothing
        Shape3 = Nothing
        Shape4 = Nothing
        Shape5 = Nothing
        Shape8 = Nothing
        Shape11 = Nothing
        Shape12 = Nothing
        Shape13 = Nothing
        Shape1 = Nothing
        txtCommentOrig = Nothing
        lblTitlePerPage = Nothing
        lblAmount = Nothing
        txtAddress = Nothing
        lblCaseNumber = Nothing
        lblCitationNumber = Nothing
        lblWarrantNumber = Nothing
        lblArrestNumber = Nothing
        lblPayees = Nothing
        subBondPayees = Nothing
        txtComment = Nothing
        Label1 = Nothing
        Label2 = Nothing
        Label3 = Nothing
        Label5 = Nothing
        lblCauseNumberHDR = Nothing
        lblCauseNumber = Nothing
        Label9 = Nothing
        lblCourtDate = Nothing
        Label11 = Nothing
        txtCourtRoom = Nothing
        lblComment = Nothing
        Label14 = Nothing
        Shape14 = Nothing
        Line2 = Nothing
        Line3 = Nothing
        txtName = Nothing
        lblSiteName = Nothing
        Line1 = Nothing
        lblPage = Nothing
        txtPageCount = Nothing
        lblPrintDate = Nothing
        lblPrintTime = Nothing
        lblTotalAmount = Nothing
        Label8 = Nothing
        Line4 = Nothing
        ' The controls set to Nothing above are created by InitializeComponent.
        Me.InitializeComponent()
    End Sub
#Enable Warning IDE0006 ' Null-Suchmuster
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The count is raised only when a footer is formatted, so the header of page one sees 0
        ' and page two sees 1.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)

        ' The label ends with "of " and no total is written here.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
        lblPrintTime.Text = DateTime.Now.ToShortTimeString()
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        _TotalAmount = 0
        _TransactionEnumerator = _Transactions.GetEnumerator

        If GlobalSettings.UserOptions.EnableSelfBondAgencyOptions("") = True Then
            lblCauseNumberHDR.Text = "Charge: "
        End If

        ' With NewPage.After, each transaction's detail block ends its page, giving one
        ' transaction per page.
        If GlobalSettings.UserOptions.BondPaymentReportPerPage("") = True Then
            Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        Else
            Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
        End If
    End Sub


    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' On the first page the report header already shows the title, so the repeated per-page
        ' title is shown only from page two on.
        If _iPageNumber > 0 Then
            PageHeader.Visible = True
            lblTitlePerPage.Visible = True
        Else
            PageHeader.Visible = False
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        If Not _CommentOrig.Length = 0 Then
            txtCommentOrig.Text = _CommentOrig
            txtCommentOrig.Visible = True
        Else
            txtCommentOrig.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' Every field is cleared first so that values from the previous transaction never carry
        ' over, including on the final pass where _Transaction is Nothing.
        lblCaseNumber.Text = String.Empty
        lblCitationNumber.Text = String.Empty
        lblCourtDate.Text = String.Empty
        txtCourtRoom.Text = String.Empty
        lblCauseNumber.Text = String.Empty
        lblWarrantNumber.Text = String.Empty
        lblArrestNumber.Text = String.Empty
        txtAddress.Text = String.Empty
        txtName.Text = String.Empty
        lblAmount.Text = String.Empty
        txtComment.Text = String.Empty

        If _Transaction IsNot Nothing Then

            If GlobalSettings.UserOptions.ShowCancelledBondsOnReports("") = False Then
                ' A zero cleared amount is treated as cancelled; the hidden row is also left out
                ' of _TotalAmount because the method exits before the sum.
                If _Transaction.ClrAmount = 0 Then
                    Me.Detail.Visible = False
                    Exit Sub
                End If
            End If

            Me.Detail.Visible = True
            ' The lookup runs against the detail list loaded when Transactions was set.
            Dim tempDetail As TransactionDetail = _Transactions.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)

            lblCaseNumber.Text = tempDetail.CaseNumber

            ' A court date of 1/1/1900 midnight counts as no date, and the field
            ' stays blank.
            If tempDetail.CourtDateTime <> New DateTime(1900, 1, 1) Then
                lblCourtDate.Text = tempDetail.CourtDateTime.ToString("M/d/yyyy h:mm tt")
            End If

            txtCourtRoom.Text = tempDetail.Courtroom
            lblCitationNumber.Text = tempDetail.CitationNumber
            lblWarrantNumber.Text = tempDetail.WarrantNumber
            lblArrestNumber.Text = tempDetail.ArrestNumber

            lblCauseNumber.Text = tempDetail.CauseNumber

            txtComment.Text = _Transaction.CommentOrig

            _tempEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
            ' Only the first entity returned by the ID search is used.
            _tempEntity = _tempEntities(0)

            txtName.Text = _tempEntity.DisplayName

            _tempContacts.DBFind(ContactList.DBFindEnum.ByEntityID, _tempEntity.EntityID)

            ' If no contact is Primary, the loop runs to the end and the variable keeps the last
            ' contact, so that address is printed; only an empty list leaves it Nothing and the
            ' address blank.
            _tempContact = Nothing
            For Each _tempContact In _tempContacts
                If _tempContact.Type = Contact.ContactType.Primary Then Exit For
            Next

            If _tempContact IsNot Nothing Then
                Dim sTemp As String
                sTemp = _tempContact.HomeStreet & vbCrLf & _tempContact.HomeCity
                ' Trim also strips the CR/LF, so the comma is added only when street or city has
                ' text; for example street "1 Elm" and city "Ames" give "1 Elm", a new line, then
                ' "Ames, " followed by state, two spaces and ZIP.
                If sTemp.Trim.Length > 0 Then sTemp &= ", "
                txtAddress.Text = sTemp & _tempContact.HomeState & "  " & _tempContact.HomeZIP
            End If

            lblAmount.Text = MoneyFormat(_Transaction.ClrAmount)

            ' A new payee subreport is built for every row so that it lists only this bond's
            ' payees.
            Dim srptPayees As New srptPayeesForBondNew
            srptPayees.Bond = _Transaction

            subBondPayees.Report = srptPayees

            ' Only rows that reach this point add to the total, which stays in step with the
            ' amounts printed.
            _TotalAmount += _Transaction.ClrAmount
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Setting EOF to False tells the report that another row exists; at the end _Transaction
        ' is cleared so a last Detail_Format leaves its fields blank.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' The total is the Long sum built in Detail_Format, formatted the same way as each row's
        ' amount.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub

End Class
