Imports libLockdown
Public Class rptTransactionVoids
    ''' <summary>
    ''' The report's rows come from this list, and its enumerator is taken in ReportStart, so the
    ''' list must be filled before the report runs.
    ''' </summary>
    Public Property Transactions As New libLockdown.TransactionList
    ''' <summary>
    ''' Holds the row most recently fetched by FetchData, which Detail_Format then reads to fill
    ''' that row's labels.
    ''' </summary>
    Private _Transaction As New Transaction
    Public Property Users As New libLockdown.UserList
    Public Property Residents As New libLockdown.FinancialEntityList

    ''' <summary>
    ''' Running sum of WriteAmount, built up row by row in Detail_Format and printed by
    ''' ReportFooter_Format.
    ''' </summary>
    Private _Total As Integer = 0
    Public Property SingleTransactionType As Boolean = False
    ''' <summary>
    ''' Flips after each detail row to band the rows in alternating colours.
    ''' </summary>
    Private Property _Shade As Boolean = False
    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Counts page footers formatted so far, so it stays 0 until the first page's footer runs.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""

    Public Property Title As String
        Get
            Title = _sTitle
        End Get

        Set(value As String)
            _sTitle = value
            ' Setting the title also names the report document.
            Document.Name = value
        End Set
    End Property

    Private _sSubTitle As String = ""
    Public Property SubTitle As String
        Get
            SubTitle = _sSubTitle
        End Get

        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToString("MM/dd/yyyy") & " at " & Now.ToShortTimeString

    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' FetchData advances this enumerator once per detail row.
        _TransactionEnumerator = _Transactions.GetEnumerator

        ' The grand-total footer is forced visible only for mixed types; otherwise its visibility
        ' is left as it already stands.
        If SingleTransactionType = False Then
            Me.ReportFooter.Visible = True
        End If
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' The first page header is formatted before any footer, so the counter is 0 there and gets
        ' the fixed caption, while later pages show the title.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
            Me.lblTitlePerPage.Text = _sTitle
        Else
            Me.lblTitlePerPage.Text = "Transactions Covered by Check"
        End If

    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Because _Shade starts False, row 1 is white, row 2 is Gainsboro, row 3 is white, and so
        ' on.
        If _Shade = True Then
            Detail.BackColor = Color.Gainsboro
        Else
            Detail.BackColor = Color.White
        End If
        _Shade = Not _Shade
        If Not _Transaction Is Nothing Then
            lblReceipt.Text = _Transaction.TransactionID
            txtComment.Text = _Transaction.CommentOrig
            lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
            lblDate.Text = _Transaction.DateWritten.ToString("MM/dd/yyyy")
            ' A user ID that matches no user gives an empty label.
            lblUser.Text = If(_Users.Find(_Transaction.UserID)?.DisplayName, "")
            Dim someResident As FinancialEntity = _Residents.Find(_Transaction.PrimaryEntityID)
            If Not someResident Is Nothing Then
                txtResident.Text = someResident.DisplayNameID
            Else
                txtResident.Text = ""
            End If
            lblTransactionType.Text = _Transaction.DisplayType
            _Total += _Transaction.WriteAmount
        End If

    End Sub

    Private Sub rptTransactionVoids_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each successful MoveNext yields one detail row, and setting EOF to True ends the detail
        ' section.
        If _TransactionEnumerator.MoveNext Then
            _Transaction = _TransactionEnumerator.Current
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_Total)
    End Sub
End Class
