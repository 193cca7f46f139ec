Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.ActiveReports.Drawing
Imports GrapeCity.ActiveReports.Errors
Imports GrapeCity.ActiveReports.Rendering
Imports GrapeCity.ActiveReports.Events
Imports GrapeCity.ActiveReports.Data
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Extensibility
Imports GrapeCity.ActiveReports.Interfaces
Imports GrapeCity.ActiveReports.Graphics
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

Public Class rptPerDiemDailyResidents

    Private bFirst As Boolean = False

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The count is reset in ReportStart, and txtPageCount supplies the total after "of ".
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        bFirst = False
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows the header. Later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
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

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        txtID.Text = _IDList
        txtName.Text = _NameList


    End Sub

    ''' <summary>
    ''' Fetch Data Event
    ''' Fired when a new record is fetched from the active data source. 
    '''
    ''' Once this method processes the data, other events will fire.
    ''' The type of report events depends on the active data source.
    ''' Real-time data sources fetch a single record at a time, but
    ''' historical data sources will fetch a group of records.  Real-time
    ''' report events include: FetchData, Format, and PrintPage.
    ''' The historical events include: DataInitialize, FetchData, GroupFormat,
    ''' PageStart, Detail_Format, Detail_Print, GroupFooter_Print,
    ''' PageEnd, GroupFooter_Print.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="eArgs"></param>
    ''' <remarks></remarks>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData

        ' bFirst keeps its value between FetchData calls and is cleared in ReportStart, so only the
        ' first call of each run starts at StartDate and every later call moves one day on.

        If bFirst Then
            _CurrentDate = _CurrentDate.AddDays(1)
        Else
            _CurrentDate = _StartDate
        End If
        _IDList = ""
        _NameList = ""

        ' One record per day in the range: StartDate 1st to EndDate 3rd yields three records. If
        ' EndDate is before StartDate, no records are produced.
        If _CurrentDate > _EndDate Then

            eArgs.EOF = True

        Else
            eArgs.EOF = False

            ' Customer must be set before the report runs.
            _PerDiemList.DBFind(True, PerDiemList.DBFindEnum.TRI_ByPerDiemEntityIDStartDateEndDate, Customer.EntityID, _CurrentDate, _CurrentDate, 0)
            _Residents.Clear()

            For Each pd As PerDiem In _PerDiemList
                ' Skipping residents already in the list means a resident with several per diem
                ' entries on the same day is listed only once.
                If _Residents.Find(pd.EntityID) Is Nothing Then
                    _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, pd.EntityID)
                End If
            Next

            _Residents.ActivateFilter(, "LastName ASC, FirstName ASC")

            Dim iCount As Integer = 0
            For Each r As FinancialEntity In _Residents
                ' Both lists get the same line break, so IDs and names stay aligned line by line.
                ' A day with no residents still prints, with empty lists.
                If iCount > 0 Then
                    _IDList &= vbCrLf
                    _NameList &= vbCrLf

                End If
                iCount += 1
                _IDList &= r.ResidentIDString
                _NameList &= r.Name
            Next
        End If

        ' Assign a value to the field.
        Fields.Item("PerDiemDate").Value = _CurrentDate

        bFirst = True
    End Sub

    Private Sub ghDate_Format(sender As Object, e As EventArgs) Handles ghDate.Format
        lblDate.Text = CDate(Fields.Item("PerDiemDate").Value).ToLongDateString

    End Sub

    Private Sub rptPerDiemResidents_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        Me.Fields.Add("PerDiemDate")

    End Sub
End Class
