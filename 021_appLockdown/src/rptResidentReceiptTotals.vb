' Builds a report listing each resident whose combined receipts for the date range reach a
' threshold, with a footer count and grand total. Residents must be assigned before the report
' runs, because FetchData walks the enumerator that only that setter creates. Each FetchData call
' takes one entity and computes its amount. Detail_Format then decides whether to show the row,
' adds to the running totals and alternates the shading. ReportFooter_Format prints the count and
' total accumulated by the visible rows.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptResidentReceiptTotals
    Inherits SectionReport

    Private _TransactionsInRange As TransactionList = New TransactionList()
    Public Property TransactionsInRange As TransactionList
        Get
            Return _TransactionsInRange
        End Get
        Set(value As TransactionList)
            _TransactionsInRange = value
        End Set
    End Property
    Private _Residents As FinancialEntityList = New FinancialEntityList()
    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value

            ' The enumerator is created only here. Assigning Residents again restarts enumeration
            ' from the first entity.
            _ResidentEnumerator = CType(_Residents.GetEnumerator(), FinancialEntityList.EntityEnumerator)
        End Set
    End Property
    Dim _Resident As FinancialEntity
    Dim _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _StartDate As DateTime
    Public Property StartDate As DateTime
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As DateTime)
            _StartDate = Value
        End Set
    End Property
    Private _EndDate As DateTime
    Public Property EndDate As DateTime
        Get
            Return _EndDate
        End Get
        Set(ByVal Value As DateTime)
            _EndDate = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the minimum computed amount for a row to appear. With 0, residents whose amount is
    ''' zero still appear because 0 &gt;= 0, but a resident with a net negative amount does not.
    ''' </summary>
    Private _ReportAmount As Integer
    Public Property ReportAmount As Integer
        Get
            Return _ReportAmount
        End Get
        Set(value As Integer)
            _ReportAmount = value
        End Set
    End Property
    Private _IncludeFunds As Boolean = False
    Public Property IncludeFunds As Boolean
        Get
            Return _IncludeFunds
        End Get
        Set(value As Boolean)
            _IncludeFunds = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the amount for the entity just fetched. FetchData resets it on every call before
    ''' summing.
    ''' </summary>
    Private _ResidentReceiptAmount As Integer
    Private _TotalDebtAmount As Integer
    Private _ResidentCount As Integer
    ''' <summary>
    ''' Alternates per visible row, so hidden entities do not break the striping.
    ''' </summary>
    Private _Shade As Boolean = False

    Private _HoldReleases As TransactionList = New TransactionList()
    Public Property HoldReleases As TransactionList
        Get
            Return _HoldReleases
        End Get
        Set(value As TransactionList)
            _HoldReleases = value
        End Set
    End Property
    Private _Adds As TransactionList = New TransactionList()
    Public Property Adds As TransactionList
        Get
            Return _Adds
        End Get
        Set(value As TransactionList)
            _Adds = value
        End Set
    End Property
    Private _FundCredits As TransactionList = New TransactionList()
    Public Property FundCredits As TransactionList
        Get
            Return _FundCredits
        End Get
        Set(ByVal Value As TransactionList)
            _FundCredits = Value
        End Set
    End Property

    ''' <summary>
    ''' Accumulates only the amounts of rows that pass both Detail_Format tests.
    ''' </summary>
    Private _TotalReceipts As Long
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the rendered document.
            Document.Name = value
        End Set
    End Property
    Private _sSubTitle As String = ""
    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter is incremented before the label is written, so the first page footer reads
        ' "Page 1 of ".
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
        lblPrintTime.Text = Date.Now.ToShortTimeString()
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Resetting here makes a rerun of the same report instance number its pages from 1 again.
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The page header formats before the footer increments the counter. It therefore sees 0
        ' only on the first page, which always shows the header; later pages follow the user
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' From the second page on, the per-page title is forced visible, and nothing here hides it
        ' again.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            txtSubtitle.Text = _sSubTitle
            txtSubtitle.Visible = True
        Else
            txtSubtitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' The row starts hidden so that entities failing either test below, or a call with no
        ' current entity, print nothing.
        Detail.Visible = False
        If _Resident Is Nothing Then Exit Sub

        If _ResidentReceiptAmount >= _ReportAmount Then

            ' Entities of any other group are fetched and summed but never shown or counted.
            If _Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                Detail.Visible = True
                lblID.Text = _Resident.ResidentIDString
                lblName.Text = _Resident.Name
                lblResidentReceipts.Text = MoneyFormat(_ResidentReceiptAmount)
                _TotalReceipts += _ResidentReceiptAmount
                _ResidentCount += 1

                If _Shade Then
                    Detail.BackColor = Color.FromArgb(245, 245, 245)
                Else
                    Detail.BackColor = Color.White
                End If
                _Shade = Not _Shade
            End If
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblResidentCount.Text = CStr(_ResidentCount)
        lblReceiptTotal.Text = MoneyFormat(_TotalReceipts)
    End Sub


    Private Sub rptResidentReceiptTotals_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        _ResidentReceiptAmount = 0
        ' Each call advances one entity; the detail section formats once per entity fetched.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = CType(_ResidentEnumerator.Current, FinancialEntity)


            ' Net receipts are money receipts from Adds minus held adds found in the in-range
            ' transactions. For example, receipts 5000, held 1000, releases 500, gift cards 200
            ' and fund credits 300 with IncludeFunds give 5000 - 1000 + 500 + 200 + 300 = 5000.
            _ResidentReceiptAmount = _Adds.SumClearAmountByEntityID(TransactionList.SumEnum.MoneyReceipts, CInt(_Resident.EntityID), _StartDate, _EndDate)
            _ResidentReceiptAmount -= _TransactionsInRange.SumClearAmountByEntityID(TransactionList.SumEnum.HeldAdds, CInt(_Resident.EntityID), _StartDate, _EndDate, _Adds)

            ' release and hold amounts
            If GlobalSettings.UserOptions.EnableHoldInterface Then
                ' The filter narrows the hold releases to this entity, and the count check skips
                ' summing when it has none. The filter stays active until the next entity replaces
                ' it.
                _HoldReleases.ActivateFilter("PrimaryEntityID = " & CStr(_Resident.EntityID))
                If _HoldReleases.Count > 0 Then
                    _ResidentReceiptAmount += _HoldReleases.SumClearAmountByEntityID(TransactionList.SumEnum.HoldReleasesAsMoneyReceipts, CInt(_Resident.EntityID), _StartDate, _EndDate)
                End If
            End If

            ' debit card amounts
            _ResidentReceiptAmount += _TransactionsInRange.SumClearAmountByEntityID(TransactionList.SumEnum.GiftCards, CInt(_Resident.EntityID), _StartDate, _EndDate)

            ' Fund Credits
            If IncludeFunds Then
                _ResidentReceiptAmount += _FundCredits.SumClearAmountByEntityID(TransactionList.SumEnum.FundCreditsExcludeGCs, CInt(_Resident.EntityID), _StartDate, _EndDate)

            End If
        Else
            ' Setting EOF ends the data loop, and clearing _Resident makes Detail_Format exit
            ' without showing a row.
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub

End Class
