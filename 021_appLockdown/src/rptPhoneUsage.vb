' Prints a call-usage report with one detail row for each hour of the day, from midnight through
' 11 PM, built from the IVRCallList in Calls. ReportStart resets all counters and pre-scans the 24
' hours to find the busiest hour's seconds, which later scales each row's bar. FetchData advances
' _HourIndex to drive the rows. Detail_Format filters Calls to that hour, fills the row and adds
' to running totals that ReportFooter_Format prints. Calls must be assigned before the report
' runs.
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.itFunc
Imports GrapeCity.ActiveReports

Public Class rptPhoneUsage

    ''' <summary>
    ''' Starts at -1 so the first FetchData increment yields hour 0.
    ''' </summary>
    Dim _HourIndex As Integer = -1
    Public Property Calls() As IVRCallList
    Dim _TotalCalls As Integer
    Dim _TotalSeconds As Long
    ''' <summary>
    ''' Seconds of the busiest hour, used as the denominator for bar widths.
    ''' </summary>
    Dim _MaxHourUsageSeconds As Integer
    Dim _iPageNumber As Long = 0   'lets put page numbers on our form
    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(sTitle As String)
            _sTitle = sTitle
            ' Setting the title also renames the report document.
            Document.Name = sTitle
        End Set
    End Property
    Dim _sTitle As String = ""

    Private WithEvents ReportHeader As SectionReportModel.ReportHeader
    Private WithEvents PageHeader As SectionReportModel.PageHeader
    Private WithEvents Detail As SectionReportModel.Detail
    Private WithEvents PageFooter As SectionReportModel.PageFooter
    Private WithEvents ReportFooter As SectionReportModel.ReportFooter
    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(sSubTitle As String)
            _sSubTitle = sSubTitle
        End Set
    End Property
    Dim _sSubTitle As String = ""

    Private Sub PageFooter_Format(sender As Object, eArgs As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)   'put the site name in to this page
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, eArgs As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        _TotalCalls = 0
        _TotalSeconds = 0
        _HourIndex = -1
        _MaxHourUsageSeconds = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        'Scan thru the calls to find the hour with the max number of seconds...
        Dim iHour As Integer = 0
        Dim iHourSeconds As Integer
        Dim oCall As IVRCall
        Do
            ' Each pass replaces the previous filter, so enumerating Calls sees only calls whose
            ' CallHour equals iHour.
            Calls.ActivateFilter("CallHour = " & iHour, "", DataViewRowState.CurrentRows)
            iHourSeconds = 0
            For Each oCall In Calls
                iHourSeconds += oCall.CallSeconds
            Next
            ' If every hour totals zero seconds this stays 0, and Detail_Format then draws a
            ' zero-width bar.
            If (iHourSeconds > _MaxHourUsageSeconds) Then
                _MaxHourUsageSeconds = iHourSeconds
            End If
            iHour += 1
        Loop While iHour <= 23
    End Sub

    Private Sub PageHeader_Format(sender As Object, eArgs As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The page header is formatted before the footer increments the counter, so 0 means the
        ' first page. The header always shows there, and on later pages it follows the user
        ' option.
        If (_iPageNumber = 0) Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        'show the title on the header line if we are on page 2 or greater....
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(sender As Object, eArgs As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If (_sSubTitle.Length > 0) Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(sender As Object, eArgs As EventArgs) Handles Detail.Format
        Dim oCall As IVRCall
        Dim iNumCalls As Integer = 0
        Dim iSeconds As Integer = 0
        ' Uses the hour set by the preceding FetchData, which is 0 through 23.
        Calls.ActivateFilter("CallHour = " & _HourIndex, "", DataViewRowState.CurrentRows)
        For Each oCall In Calls
            iNumCalls += 1
            iSeconds += oCall.CallSeconds
        Next

        ' Converts the 24-hour index to a 12-hour label, for example 0 gives 12 AM and 13 gives 1
        ' PM.
        If _HourIndex = 0 Then
            lblHour.Text = "12 AM"
        ElseIf _HourIndex < 12 Then
            lblHour.Text = _HourIndex & " AM"
        ElseIf _HourIndex = 12 Then
            lblHour.Text = "12 PM"
        Else
            lblHour.Text = (_HourIndex - 12) & " PM"
        End If
        lblCalls.Text = iNumCalls
        ' Converts seconds to minutes, for example 90 seconds shows as 1.5.
        lblMinutes.Text = (iSeconds / 60).ToString("######.##")
        If (_MaxHourUsageSeconds > 0) Then
            ' Scales the bar so the busiest hour is 3 units wide. For example, 1800 of a
            ' 3600-second maximum gives 1.5.
            lblBar.Width = 3 * (iSeconds / _MaxHourUsageSeconds)
        Else
            lblBar.Width = 0
        End If
        ' Running totals grow once per detail row and are printed by ReportFooter_Format.
        _TotalCalls += iNumCalls
        _TotalSeconds += iSeconds
    End Sub

    Private Sub rptPhoneUsage_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' Each fetch moves to the next hour. Hours 0 through 23 produce rows, and reaching 24 ends
        ' the data, giving exactly 24 rows.
        _HourIndex += 1
        If _HourIndex < 24 Then
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, eArgs As EventArgs) Handles ReportFooter.Format
        lblCallsTotal.Text = _TotalCalls
        ' Converts the accumulated seconds to minutes with the same format as the detail rows.
        lblMinutesTotal.Text = (_TotalSeconds / 60).ToString("######.##")
    End Sub
End Class
