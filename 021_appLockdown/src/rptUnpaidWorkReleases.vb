' Builds a report of unpaid work signouts from a list supplied through the WorkSignouts property.
' Setting that list creates the enumerator and loads the resident and employer entities that the
' detail rows look up by ID. FetchData advances the enumerator one record at a time, holding the
' current signout and counting it. Detail_Format fills the row from that signout, and ReportFooter
' prints the count. WorkSignouts must be set before the report runs, because FetchData reads the
' enumerator it creates.
Imports libLockdown
Imports GrapeCity.ActiveReports

Public Class rptUnpaidWorkReleases

    Private _WorkSignouts As WorkSignoutsList
    Private _WorkSignout As WorkSignouts
    Private _Entities As New FinancialEntityList
    Private _WorkSignoutEnumerator As WorkSignoutsList.WorkSignoutsEnumerator
    ''' <summary>
    ''' Incremented once per record in FetchData and printed by ReportFooter_Format.
    ''' </summary>
    Private _TotalRecords As Integer = 0

    ''' <summary>
    ''' Reset in ReportStart and incremented in PageFooter_Format, so PageHeader_Format sees 0 only
    ''' for the first page's header.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

#Region " Designer Variables "

#End Region

    Public Property WorkSignouts() As WorkSignoutsList
        Get
            Return _WorkSignouts
        End Get
        Set(ByVal Value As WorkSignoutsList)
            _WorkSignouts = Value
            _WorkSignoutEnumerator = _WorkSignouts.GetEnumerator

            ' Clearing first keeps entities from a previously assigned list out of the lookups.
            _Entities.Clear()
            For Each mSignout As WorkSignouts In _WorkSignouts
                ' Requests both the resident and the employer entity for each signout, using an ID
                ' list such as (12,40).
                _Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, "(" & mSignout.EntityID & "," & mSignout.EmployerEntityID & ")")
            Next
        End Set
    End Property

    Public Overloads Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            Me.Document.Name = Value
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

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & CStr(_iPageNumber) + " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        modReports.FormatHeader(Me.ReportHeader)
        modReports.FormatPageFooter(Me.PageFooter)
        modReports.FormatPageHeader(Me.PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first header is shown regardless of the user option, while later page headers follow
        ' it.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalRecords.Text = _TotalRecords.ToString & " total unpaid assignments."
    End Sub

    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        If _WorkSignout IsNot Nothing Then
            lblDate.Text = _WorkSignout.DateOut.ToString("MM/dd/yyyy")
            ' These lookups depend on the entities loaded when WorkSignouts was assigned.
            lblEmployer.Text = _Entities.Find(_WorkSignout.EmployerEntityID).Name
            lblName.Text = _Entities.Find(_WorkSignout.EntityID).Name
            lblID.Text = _Entities.Find(_WorkSignout.EntityID).ResidentIDString
            lblHours.Text = _WorkSignout.Hours
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' EOF False makes ActiveReports format another detail row from this record. When the
        ' enumerator is exhausted, EOF True ends the data and the current signout is cleared, so
        ' Detail_Format leaves the labels alone.
        If _WorkSignoutEnumerator.MoveNext Then
            eArgs.EOF = False
            _WorkSignout = _WorkSignoutEnumerator.Current
            _TotalRecords += 1
        Else
            eArgs.EOF = True
            _WorkSignout = Nothing
        End If
    End Sub

End Class
