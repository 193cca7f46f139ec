' Lays out a section report of resident holds, one row per record from an in-memory list, with
' banded row shading and totals in the report footer. The caller must set Residents before the
' report runs, because its setter creates the enumerator that FetchData walks. For each row,
' FetchData loads the current record, Detail_Format prints it and adds to the running totals, and
' ReportFooter_Format prints those totals at the end. The page counter, advanced in the page
' footer, lets the page header tell the first page from later ones.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown.Globals

Public Class rptResidentHolds

#Region "Contructs"
    ''' <summary>
    ''' Shape of each item in Residents; items come back from the enumerator as Object and are
    ''' assigned to a ReportModel field.
    ''' </summary>
    Public Class ReportModel
        Public Property ResidentID As String
        Public Property ResidentName As String
        Public Property ReleaseDate As String
        Public Property HoldAmount As Double
    End Class
#End Region

    Private _Residents As New ArrayList
    Private _OldResident As ReportModel
    Private _Resident As ReportModel
    Private _ResidentEnumerator As IEnumerator

    Private _TotalHoldAmount As Double
    Private _TotalHolds As Long

    Private _Shaded As Boolean = False
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

#Region "Properties"
    Public Property Residents() As ArrayList
        Get
            Return _Residents
        End Get
        Set(ByVal value As ArrayList)
            _Residents = value
            ' The enumerator is only created here, so assigning a list restarts fetching from its
            ' first item.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also gives the report document the title as its name.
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
#End Region

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' FetchData sets the current record to Nothing at end of data, so no row text or totals
        ' change then.
        If Not _Resident Is Nothing Then
            If Not IsNothing(_OldResident) Then
                ' Shading flips only when the ID differs from the previous row, so rows sharing an
                ' ID keep one band; IDs A, A, B give white, white, gray.
                If _OldResident.ResidentID <> _Resident.ResidentID Then
                    _Shaded = Not _Shaded
                End If
            End If
            If _Shaded Then
                Detail.BackColor = Drawing.Color.Gainsboro
            Else
                Detail.BackColor = Drawing.Color.White
            End If

            lblID.Text = _Resident.ResidentID
            txtName.Text = _Resident.ResidentName
            txtReleaseDate.Text = _Resident.ReleaseDate
            txtHoldAmount.Text = MoneyFormat(_Resident.HoldAmount)

            ' These running totals are read only by ReportFooter_Format once all detail rows are
            ' done.
            _TotalHoldAmount += _Resident.HoldAmount
            _TotalHolds += 1

            _OldResident = _Resident
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each fetch advances one item; setting EOF to True ends the detail loop.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalHoldAmount)
        lblHoldCount.Text = _TotalHolds.ToString & " Hold(s)"
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The counter is incremented in the page footer, so during the first page's header it is
        ' still 0, which PageHeader_Format uses to spot the first page.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
        txtPrintedBy.Text = "Printed By: " & GlobalSettings.CurrentUser.UserName
        lblPrintTime.Text = Date.Now.ToShortTimeString()
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resetting here restarts page numbering, totals and shading if the report is run again.
        _iPageNumber = 0
        _TotalHoldAmount = 0
        _TotalHolds = 0
        _Shaded = False
        _OldResident = Nothing
        'Header Setup.
        modReports.FormatHeader(ReportHeader)
        'Footer Setup.
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows the page header; later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber = 0 Then
            txtSubTitle.Visible = True
            lblTitlePerPage.Visible = False
            ' On the first page the per-page title is hidden, so the subtitle moves up; later
            ' pages place it lower at 0.375, beneath the title.
            txtSubTitle.Location = New PointF(0.5, 0.063)
        ElseIf GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports And _iPageNumber > 0 Then
            txtSubTitle.Visible = True
            lblTitlePerPage.Visible = True
            txtSubTitle.Location = New PointF(0.5, 0.375)
        Else
            txtSubTitle.Visible = False
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the box in the report header instead of showing blank text.
        If _sSubTitle.Length > 0 Then
            txtSubTitle.Text = _sSubTitle
            txtSubTitle.Visible = True
        Else
            txtSubTitle.Visible = False
        End If
    End Sub
End Class
