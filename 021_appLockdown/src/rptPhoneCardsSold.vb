' Builds a report of phone-card property items in unbound mode: FetchData walks the list given to
' PhoneCards one item at a time, looks up each item's owning financial entity, and fills the
' DatePosted and Location1 fields. Detail_Format decides whether an item is shown and, if so, adds
' its amount to date, location and grand running totals. The group and report footers print those
' sums and reset them. PhoneCards must be set before the report runs, since its setter is what
' creates the enumerator FetchData reads.
Imports libLockdown
Imports libLockdown.Globals

Public Class rptPhoneCardsSold
    ''' <summary>
    ''' Running sums fed by Detail_Format for each shown item; each footer prints its sum and then
    ''' zeroes it, so the next group starts from zero.
    ''' </summary>
    Private _GrandTotal As Long = 0
    Private _DailyTotal As Long = 0
    Private _LocationTotal As Long = 0
    Private _Entity As FinancialEntity
    Private _Entities As New FinancialEntityList
    Private _User As User
    Private _Users As New UserList
    Private _PreviousDate As Date
    Private _ResidentPropertyItems As New ResidentPropertyList
    Private _ResidentPropertyItem As ResidentProperty
    ''' <summary>
    ''' Assigned only by the PhoneCards setter; if that setter is never called this stays Nothing
    ''' and FetchData ends the report at once with no rows.
    ''' </summary>
    Private _ResidentPropertyEnumerator As ResidentPropertyList.ResidentPropertyEnumerator
    Private _StartDate As Date
    Private _EndDate As Date
    ''' <summary>
    ''' Counts formatted page footers; it is reset in ReportStart, and zero means the first page
    ''' header is being formatted.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal value As Date)
            _StartDate = value
        End Set
    End Property
    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal value As Date)
            _EndDate = value
        End Set
    End Property
    Public Property PhoneCards() As ResidentPropertyList
        Get
            Return _ResidentPropertyItems
        End Get
        Set(ByVal value As ResidentPropertyList)
            _ResidentPropertyItems = value
            _ResidentPropertyEnumerator = _ResidentPropertyItems.GetEnumerator          'Grab an enumerator because we have to use Move Next in the Fetch Data event.
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the report document after the title.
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
        ' This call is required by the report designer.
        InitializeComponent()

        ' Unbound fields that FetchData sets for each record; GroupHeader_Format shows DatePosted
        ' as the date group label.
        Me.Fields.Add("DatePosted")
        Me.Fields.Add("Location1")
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' Incremented before the label is built, so the first footer reads "Page 1 of ".
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Now
    End Sub

    Private Sub CommAdj_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows the header; later pages follow the user's
        ' ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubtitle.Text = _sSubTitle
            lblSubtitle.Visible = True
        Else
            lblSubtitle.Visible = False
        End If
    End Sub

    Private Sub GroupHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        lblgpDate.Text = Me.Fields.Item("DatePosted").Value
    End Sub

    Private Sub GroupFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        lblDateTotal.Text = MoneyFormatShort(_DailyTotal)
        ' Zeroed after printing so the next date group sums only its own items.
        _DailyTotal = 0
    End Sub

    Private Sub GroupLocationHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format

        ' When the current record found no entity, the label keeps the previous location's text.
        If Not _Entity Is Nothing Then
            Me.lblLocation.Text = _Entity.Location1
        End If
    End Sub

    Private Sub GroupLocationFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter2.Format
        lblLocationTotal.Text = MoneyFormatShort(_LocationTotal)
        _LocationTotal = 0
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblGrandTotal.Text = MoneyFormatShort(_GrandTotal)
        ' Reset so a second run of the same report does not add onto the previous grand total.
        _GrandTotal = 0
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If Not (_Entity Is Nothing OrElse _ResidentPropertyItem Is Nothing) Then
            ' Shown if the item was not released on or before StartDate (#01/01/1800# marks never
            ' released), or if it was released by EndDate and is still active. Example: StartDate
            ' 3/1 and EndDate 3/31 with DateReleased 2/15 and IsActive False fails both tests and
            ' is hidden. The same item with IsActive True passes the second test and is shown.
            If Not (_ResidentPropertyItem.DateReleased <> #01/01/1800# AndAlso _ResidentPropertyItem.DateReleased <= _StartDate) OrElse (_ResidentPropertyItem.DateReleased <= _EndDate AndAlso _ResidentPropertyItem.IsActive) Then
                lblAmount.Text = MoneyFormatShort(_ResidentPropertyItem.Amount)
                lblCardNumber.Text = _ResidentPropertyItem.ItemNumber
                lblInmateID.Text = _Entity.ResidentIDString
                lblName.Text = _Entity.Name
                lblDate.Text = _ResidentPropertyItem.DateReceived.ToShortDateString

                _DailyTotal += _ResidentPropertyItem.Amount
                _GrandTotal += _ResidentPropertyItem.Amount
                _LocationTotal += _ResidentPropertyItem.Amount

                Me.Detail.Visible = True
            Else
                Me.Detail.Visible = False
            End If
        Else
            ' Records without an entity or item print nothing and add nothing to any total.
            Me.Detail.Visible = False
        End If
    End Sub

    Private Sub CommAdj_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        If Not _ResidentPropertyEnumerator Is Nothing AndAlso _ResidentPropertyEnumerator.MoveNext Then
            _ResidentPropertyItem = _ResidentPropertyEnumerator.Current

            ' Looks up the owning entity by EntityID; the first match supplies name, resident ID
            ' and location.
            _Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _ResidentPropertyItem.EntityID)
            If _Entities.Count > 0 Then
                _Entity = _Entities.Item(0)
                ' DatePosted holds the received date as short-date text and is written only when
                ' it differs from the current value.
                If Me.Fields.Item("DatePosted").Value <> _ResidentPropertyItem.DateReceived.ToShortDateString Then Me.Fields.Item("DatePosted").Value = _ResidentPropertyItem.DateReceived.ToShortDateString
                If Me.Fields.Item("Location1").Value <> _Entity.Location1 Then Me.Fields.Item("Location1").Value = _Entity.Location1
            Else
                _Entity = Nothing
            End If
            ' EOF False asks the report for another record; it ends once MoveNext returns False.
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub

End Class
