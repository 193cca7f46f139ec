' Builds an unbound ActiveReports section report that lists residents with their ID, name and four
' location fields, then a total count. Setting Residents creates the enumerator that FetchData
' advances by one row per call. FetchData stores the current resident, which Detail_Format prints
' and counts, and ReportFooter_Format shows that count. Residents must be assigned before the
' report runs, because the constructor does not create an enumerator.
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.PageReportModel

Imports libLockdown
Imports DDCssLib
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class rptResidentLocations

    Public _Residents As FinancialEntityList
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' This is created only by the Residents setter, so it stays Nothing until Residents is
    ''' assigned.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' It is reset at ReportStart and grows once per detail row that has a resident, so the footer
    ''' count matches the printed rows.
    ''' </summary>
    Private _TotalResidents As Long

    ''' <summary>
    ''' This counts the page footers formatted so far. PageHeader_Format runs before the first
    ''' footer, so a value of 0 there means the first page.
    ''' </summary>
    Private _iPageNumber As Long

    Private _sTitle As String
    Private _sSubTitle As String

    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value
            ' Each assignment starts enumeration again from the beginning of the new list.
            _ResidentEnumerator = CType(_Residents.GetEnumerator(), FinancialEntityList.EntityEnumerator)
        End Set
    End Property

    Public Property Title As String
        Set(ByVal Value As String)
            _sTitle = Value
            Document.Name = Value
        End Set
        Get
            Return _sTitle
        End Get
    End Property

    Public Property SubTitle As String
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
        Get
            Return _sSubTitle
        End Get
    End Property

    Sub New()
        _Residents = New FinancialEntityList()

        _iPageNumber = 0
        _sTitle = ""
        _sSubTitle = ""

        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The counter is increased before the label is built, so the first page reads "Page 1".
        _iPageNumber += 1

        ReportFooterSettings(Me.lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "

        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        _TotalResidents = 0

        ' Format the header, footer, and page header so that all reports look alike.
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header. Later pages follow the user's header and footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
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

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        ' FetchData sets _Resident to Nothing at the end of the list, so no row is counted then.
        If _Resident IsNot Nothing Then
            lblID.Text = _Resident.ResidentIDString
            lblName.Text = _Resident.Name
            _TotalResidents += 1
        End If

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        If _ResidentEnumerator.MoveNext() Then

            eArgs.EOF = False ' Continue with the report


            _Resident = _ResidentEnumerator.Current
            Me.Fields("Location1").Value = _Resident.Location1
            Me.Fields("Location2").Value = _Resident.Location2
            ' When the option is off, Location3 is set to an empty string rather than skipped, so
            ' every row still supplies all four fields.
            If GlobalSettings.UserOptions.ReportResidentLocationsShowThreeLocations Then
                Me.Fields("Location3").Value = _Resident.Location3
            Else
                Me.Fields("Location3").Value = ""
            End If
            Me.Fields("Location4").Value = _Resident.Location4

        Else

            ' No more records so end the report
            eArgs.EOF = True
            ' Clearing the current resident keeps Detail_Format from printing or counting the last
            ' one again.
            _Resident = Nothing

        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblResidentCount.Text = _TotalResidents.ToString & " Residents"
    End Sub

    Private Sub rptResidentLocations_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' The fields must be registered here, before FetchData assigns them by name.
        Me.Fields.Add("Location1")
        Me.Fields.Add("Location2")
        Me.Fields.Add("Location3")
        Me.Fields.Add("Location4")
    End Sub
End Class
