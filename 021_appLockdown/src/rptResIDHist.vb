''' <summary>
''' Prints one resident's history as a report. The caller sets Resident, Users and History, and
''' optionally Title, SubTitle and IsPinReport, before the report runs. Each FetchData call moves an
''' enumerator over the history list and holds the current entry. Detail_Format then writes that
''' entry's date, its ID or PIN, and the name of the user it names. ReportStart resets the page
''' counter and applies shared formatting. The page footer advances that counter, and the page
''' header uses it to decide what to show.
''' </summary>
Public Class rptResIDHist
    Inherits GrapeCity.ActiveReports.SectionReport
    Public _Transactions As New libLockdown.EntityHistoryList
    Private _Transaction As libLockdown.EntityHistory
    ''' <summary>
    ''' Only the History setter creates this, so History must be assigned before the report runs or
    ''' FetchData has no enumerator to read.
    ''' </summary>
    Private _TransactionEnumerator As libLockdown.EntityHistoryList.EntityHistoryEnumerator
    Private _Users As libLockdown.UserList
    Private _IsPinReport As Boolean = False

    Public Property Users() As libLockdown.UserList
        Get
            Return _Users
        End Get
        Set(ByVal value As libLockdown.UserList)
            _Users = value
        End Set
    End Property

    Private _Resident As libLockdown.FinancialEntity

    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As libLockdown.FinancialEntity)
            _Resident = value
        End Set
    End Property

    Public Property History() As libLockdown.EntityHistoryList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As libLockdown.EntityHistoryList)
            _Transactions = Value
            ' Assigning a new list replaces the enumerator, so fetching starts again from the
            ' first entry of the new list.
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

    Public Property IsPinReport() As Boolean
        Get
            Return _IsPinReport
        End Get
        Set(ByVal Value As Boolean)
            _IsPinReport = Value
        End Set
    End Property

    ''' <summary>
    ''' Counts formatted page footers. A page header therefore sees the number of pages before its
    ''' own, which is 0 on the first page.
    ''' </summary>
    Dim _iPageNumber As Long = 0
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""
    Public Property Title() As String

        Get
            Return _sTitle
        End Get

        Set(ByVal Value As String)
            _sTitle = Value
            ' Also sets the report document's name to the title.
            Document.Name = Value
        End Set

    End Property

    Public Property SubTitle() As String

        Get
            Return _sSubTitle
        End Get

        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set

    End Property

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The counter grows here, after the page header has used it, so the first page's footer
        ' reads "Page 1 of ".
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header. Later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' The title is made visible only from the second page on. On the first page it keeps
        ' whatever visibility it had, and nothing here hides it again.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

        ' Keeps the column heading in step with Detail_Format, which prints the PIN or the SSN on
        ' the same flag.
        If _IsPinReport Then
            lblIDHeader.Text = "Pin"
        Else
            lblIDHeader.Text = "ID"
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        ' An empty subtitle hides its label instead of leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        ' With no resident set, the name, location and PIN labels keep their design-time contents.
        If Not _Resident Is Nothing Then
            txtResName.Text = _Resident.DisplayName
            txtResLocation.Text = _Resident.DisplayLocation
            If libLockdown.Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled OrElse libLockdown.Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled Then
                ' Sets the designer text "Telephone PIN # " followed by the PIN, and only when a phone interface
                ' option is on.
                lblTelPin.Text = "Telephone PIN # " & _Resident.PhonePassword
                lblTelPin.Visible = True
            End If


        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' _Transaction is Nothing once FetchData has reported the end of the list, so nothing is
        ' written then.
        If Not _Transaction Is Nothing Then
            lblDate.Text = _Transaction.DatePosted.ToShortDateString
            If _IsPinReport Then
                lblID.Text = _Transaction.Pin
            Else
                lblID.Text = _Transaction.SSN
            End If
            ' Users must be set whenever rows exist. An unknown user ID leaves the user column
            ' blank rather than failing.
            Dim objUser As libLockdown.User = _Users.Find(CInt(_Transaction.UserID))
            If objUser Is Nothing Then
                lblUser.Text = ""
            Else
                lblUser.Text = objUser.DisplayName
            End If
        End If

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each call takes the next entry. For a list of two entries, the third call sets EOF,
        ' which ends the detail rows and clears the current entry.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub
End Class
