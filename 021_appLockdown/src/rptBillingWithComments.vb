' Prints a transaction report with comments as an ActiveReports report, one detail row per
' transaction, with billed and cleared totals in the report footer. The caller must set
' Transactions before the report runs, because that setter creates the enumerator FetchData walks
' and loads the user list. ReportStart resets the counters and loads the residents that pass any
' restrictions. Each FetchData call then moves to the next transaction, and Detail_Format fills
' the row, looks up its entity, may hide the row, and adds visible rows to the totals that
' ReportFooter_Format prints.
Imports libLockdown
Imports clDatabase
Imports GrapeCity.ActiveReports

Public Class rptBillingWithComments


    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    ''' <summary>
    ''' Created only in the Transactions setter and advanced by FetchData, so it is Nothing until
    ''' Transactions has been assigned.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Reloaded for every detail row, and only its first item is read.
    ''' </summary>
    Private _tempResidents As New FinancialEntityList
    Private _Entity As FinancialEntity
    ''' <summary>
    ''' Flips only after a visible row, so hidden rows do not break the alternating white and gray
    ''' pattern.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' These three totals are reset in ReportStart and grow only for rows that stay visible.
    ''' </summary>
    Private _TotalBilled As Long
    Private _TotalCollected As Long
    Private _TotalItems As Long
    Private _IsCreditReport As Boolean
    Private _IsResidentOnly As Boolean
    Private _Users As New UserList
    ''' <summary>
    ''' Holds the entities from the transactions that also pass Restrictions, and serves as the
    ''' membership test for resident-only reports.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Restrictions As RestrictionList
    Private _RestrictionOperator As SearchParameterGroup.LogicalOperationEnum

    Public Property RestrictionOperator() As SearchParameterGroup.LogicalOperationEnum
        Get
            Return _RestrictionOperator
        End Get
        Set(ByVal Value As SearchParameterGroup.LogicalOperationEnum)
            _RestrictionOperator = Value
        End Set
    End Property

    Public Property Restrictions() As RestrictionList
        Get
            Return _Restrictions
        End Get
        Set(ByVal Value As RestrictionList)
            _Restrictions = Value
        End Set
    End Property

    Public Property IsCreditReport() As Boolean
        Get
            Return _IsCreditReport
        End Get
        Set(ByVal Value As Boolean)
            _IsCreditReport = Value
        End Set
    End Property

    Public Property IsResidentOnlyReport() As Boolean
        Get
            Return _IsResidentOnly
        End Get
        Set(ByVal Value As Boolean)
            _IsResidentOnly = Value
        End Set
    End Property

    Public Property Entity() As FinancialEntity
        Get
            Return _Entity
        End Get
        Set(ByVal Value As FinancialEntity)
            _Entity = Value
        End Set
    End Property

    Public WriteOnly Property ShowSSN() As Object
        Set(ByVal value As Object)
            lblSSNHead.Visible = value
            lblSSN.Visible = value
        End Set
    End Property

    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' Replacing the list also replaces the enumerator, so iteration starts again at the
            ' first transaction of the new list.
            _TransactionEnumerator = _Transactions.GetEnumerator()
            _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        End Set
    End Property

    ''' <summary>
    ''' Builds an ID list of every entity the transactions involve. When restrictions exist, the
    ''' lookup also applies them, combined by RestrictionOperator.
    ''' </summary>
    Private Sub LoadResidents()
        Dim sIDList As String = _Transactions.BuildInvolvedEntityIDList
        If _Restrictions IsNot Nothing AndAlso _Restrictions.Count > 0 Then
            _Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityIDList, sIDList, Nothing, Nothing, _Restrictions, _RestrictionOperator)
        Else
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, sIDList)
        End If
    End Sub

    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""
    Dim _iPageNumber As Long = 0
    Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The title also becomes the document name.
            Me.Document.Name = Value
        End Set
    End Property
    Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        ReportHeader = Nothing
        PageHeader = Nothing
        Detail = Nothing
        PageFooter = Nothing
        ReportFooter = Nothing
        lblSubTitle = Nothing
        lblTitle = Nothing
        Shape2 = Nothing
        Shape3 = Nothing
        Shape4 = Nothing
        Shape5 = Nothing
        Shape8 = Nothing
        Shape11 = Nothing
        Shape12 = Nothing
        Shape13 = Nothing
        Shape1 = Nothing
        Shape14 = Nothing
        lblTitlePerPage = Nothing
        Label6 = Nothing
        Label8 = Nothing
        Label13 = Nothing
        Label14 = Nothing
        Label15 = Nothing
        Line3 = Nothing
        Line2 = Nothing
        Label17 = Nothing
        lblSSNHead = Nothing
        txtAccountName = Nothing
        lblReceipt = Nothing
        lblDate = Nothing
        lblBillAmount = Nothing
        lblBillClrAmount = Nothing
        lblID = Nothing
        lblSSN = Nothing
        lblSiteName = Nothing
        Line1 = Nothing
        lblPage = Nothing
        txtPageCount = Nothing
        lblPrintDate = Nothing
        lblTotalCollect = Nothing
        lblTotalBilled = Nothing
        lblItems = Nothing

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        ' The counter goes up in the page footer, so it is still 0 while the first page header is
        ' formatted.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' The counters are reset here so that running the report again does not add onto earlier
    ''' totals. LoadResidents reads _Transactions, so the list must already be set.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        _TotalBilled = 0
        _TotalCollected = 0
        _TotalItems = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        If Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport() Then
            lblSSNHead.Text = "Location"
        End If
        LoadResidents()
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header. Later pages follow the user option for report
        ' headers and footers.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' _Transaction is Nothing once FetchData has signalled EOF, and then nothing is formatted.
        If _Transaction IsNot Nothing Then

            If _Shade Then
                Detail.BackColor = Color.Gainsboro
            Else
                Detail.BackColor = Color.White
            End If

            lblReceipt.Text = _Transaction.TransactionID
            lblBillAmount.Text = MoneyFormat(_Transaction.WriteAmount)
            lblBillClrAmount.Text = MoneyFormat(_Transaction.ClrAmount)

            txtComment.Text = _Transaction.CommentOrig

            ' A credit report shows the secondary entity of each transaction. Other reports show
            ' the primary entity.
            If _IsCreditReport Then
                _tempResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)
            Else
                _tempResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
            End If
            ' Only residents get an ID and an SSN or location column. Other entity groups leave
            ' both blank but still show the name.
            If _tempResidents(0).EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                lblID.Text = _tempResidents(0).ResidentIDString
                If Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport() Then
                    lblSSN.Text = _tempResidents(0).Location1
                Else
                    lblSSN.Text = _tempResidents(0).SocialSecurityID
                End If
            Else
                lblID.Text = ""
                lblSSN.Text = ""
            End If

            txtAccountName.Text = _tempResidents(0).Name
            If _IsResidentOnly Then
                ' A resident-only report hides a row whose entity is not a resident or is missing
                ' from _Residents. Such a row has been filtered out by the restrictions.
                If Not _tempResidents(0).EntityGroup = FinancialEntity.EntityGroupEnum.Resident OrElse _Residents.Find(_tempResidents(0).EntityID) Is Nothing Then
                    Detail.Visible = False
                Else
                    Detail.Visible = True
                End If

            Else
                Detail.Visible = True
            End If


            ' _Users is loaded when Transactions is set; a user not in it prints a blank name.
            txtUser.Text = If(_Users.Find(_Transaction.UserID)?.DisplayName, "")
            lblDate.Text = _Transaction.DatePosted.ToShortDateString

            ' Only visible rows count. For example, rows of 10, 20 and 30 with the middle one
            ' hidden give a billed total of 40 and "2 item(s)". The first row is white and the
            ' third gray, because the hidden row did not flip _Shade.
            If Detail.Visible Then
                _TotalBilled += _Transaction.WriteAmount
                _TotalCollected += _Transaction.ClrAmount
                _TotalItems += 1
                _Shade = Not _Shade
            End If

        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As System.Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        ' Setting EOF to False tells the report a row follows. The current transaction is kept for
        ' Detail_Format.
        If _TransactionEnumerator.MoveNext() Then

            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else

            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The totals cover only the rows that were shown, so hidden resident-only rows are excluded.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        lblTotalBilled.Text = MoneyFormat(_TotalBilled)
        lblTotalCollect.Text = MoneyFormat(_TotalCollected)
        lblItems.Text = _TotalItems & " item(s)"
    End Sub
End Class
