' Prints a list of PRITANIX transactions as an ActiveReports section report, one detail row per
' transaction. Assigning the transaction list takes a locked enumerator from it. FetchData
' advances that enumerator and keeps the current transaction, which the Detail handler then writes
' to labels, looking up its display type by transaction ID. ReportStart resets the page counter
' and applies shared formatting. The footer increments the counter, and the page header reads it
' to decide its visibility.
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.PRITANIXTransactionList

Public Class rptPRITANIXViewDump
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _PRITANIXTransactions As PRITANIXTransactionList
    Private _PRITANIXTransaction As PRITANIXTransaction
    ''' <summary>
    ''' Set only when the list property is assigned; while it is Nothing, FetchData reports end of
    ''' data at once and the report has no rows.
    ''' </summary>
    Private _PRITANIXEnumerator As PRITANIXTransactionEnumerator
    ''' <summary>
    ''' Counts page footers formatted so far, so it stays zero until the first page's footer runs.
    ''' </summary>
    Private _iPageNumber As Long
    Private _sTitle As String
    Private _sSubTitle As String

    Public Property PRITANIXTransactions() As PRITANIXTransactionList
        Get
            Return _PRITANIXTransactions
        End Get
        Set(ByVal value As PRITANIXTransactionList)
            _PRITANIXTransactions = value
            ' The value must not be Nothing, because the enumerator is taken from it directly.
            _PRITANIXEnumerator = _PRITANIXTransactions.GetLockedEnumerator()
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the generated document after the title.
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
    Public Sub New()
        MyBase.New()

        'This call is required for the designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        _iPageNumber = 0
        _sTitle = ""
        _sSubTitle = ""
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' Incremented before the text is built, so the first footer reads "Page 1 of ".
        _iPageNumber += 1

        Call ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Now
    End Sub
    Private Sub InmateTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Resetting here makes numbering start again if the report is run more than once.
        _iPageNumber = 0
        Call FormatHeader(ReportHeader)
        Call FormatPageFooter(PageFooter)
        Call FormatPageHeader(PageHeader)

    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle
        ' The first page's header always shows; later headers follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = (GlobalSettings.UserOptions.ShowReportHeaderFooter(""))
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub PRITANIXViewDumpDetail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        If _PRITANIXTransaction IsNot Nothing Then

            Dim o As New TransactionList()
            ' Looks up the matching general transaction to get its display type; Item(0) requires
            ' at least one match.
            o.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CType(_PRITANIXTransaction.TransactionID, Object))
            lblTransID.Text = CStr(_PRITANIXTransaction.TransactionID)
            lblType.Text = o.Item(0).DisplayType
            lblCRAccount.Text = _PRITANIXTransaction.CreditAccount
            lblDBAccount.Text = _PRITANIXTransaction.DebitAccount
            lblDate.Text = CStr(_PRITANIXTransaction.DatePosted)
            lblAmount.Text = MoneyFormatShort(_PRITANIXTransaction.WriteAmount)


        End If


    End Sub
    Private Sub PRITANIXView_FetchData(ByVal sender As Object, ByVal e As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Each call moves one transaction forward; once MoveNext returns False, EOF stops the
        ' detail loop.
        If _PRITANIXEnumerator IsNot Nothing AndAlso _PRITANIXEnumerator.MoveNext() Then

            _PRITANIXTransaction = _PRITANIXEnumerator.Current
            e.EOF = False
        Else
            e.EOF = True
        End If
    End Sub

End Class
