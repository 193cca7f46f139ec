Imports libLockdown
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Controls

Public Class rptTagSummary

    'we will be given an array of tags to run through
    'we will pull a list of check/transactions that are tagged with those tags
    Public Property Tags() As TagList
        Get
            Return _Tags
        End Get
        Set(ByVal value As TagList)
            _Tags = value
        End Set
    End Property
    'info to run reports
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
    Public Property Fund() As FinancialEntity
        Get
            Return _Fund
        End Get
        Set(ByVal value As FinancialEntity)
            _Fund = value
        End Set
    End Property


    Private _TaggedTransactions As New TransactionList
    Private _Tags As New TagList

    ''' <summary>
    ''' Starts before the first tag; the first fetch raises it to 0, so an empty tag list ends the
    ''' data at once.
    ''' </summary>
    Private _iIndex As Long = -1
    Private _StartDate As Date
    Private _EndDate As Date
    Private _Fund As FinancialEntity
    Private _TotalCleared As Long
    Private _TotalAll As Long
    Private _TagSumAll As Long
    Private _TagSumCleared As Long

    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
        End Set
    End Property

    Private _sSubTitle As String = ""
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The page total follows in txtPageCount, a PageCount summary field.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        _iIndex = -1
        _TotalCleared = 0
        _TotalAll = 0
    End Sub

    ''' <summary>
    ''' Page 2's header is formatted after page 1's footer has raised the count to 1, so the
    ''' repeated title shows from the second page on.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        'For all but the first page, turn visibility ON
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

    ''' <summary>
    ''' FetchData runs first for each record, so the sums here belong to the current tag.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If _Tags.Count > _iIndex Then
            lblName.Text = _Tags(_iIndex).Name

            _TotalCleared += _TagSumCleared
            ' lblCleared sits under the "Paid In Full" heading and lblAll under "Collected".
            lblCleared.Text = MoneyFormat(_TagSumCleared)

            _TotalAll += _TagSumAll
            lblAll.Text = MoneyFormat(_TagSumAll)
        End If
    End Sub

    ''' <summary>
    ''' Fund must be set before the report runs, since every fetch reads its EntityID. Each call
    ''' moves to the next tag whose two sums are not both zero, and leaves those sums for
    ''' Detail_Format.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        'end of data?
        _iIndex += 1
        If _Tags.Count > _iIndex Then
            eArgs.EOF = False
            'get the data for the current detail section/record

            'NOTE: This calls transaction list which is slow
            _TagSumAll = 0
            _TagSumCleared = 0
            ' Both sums start at zero, so the loop body always runs at least once. Tags with both
            ' sums zero are skipped and never reach the detail rows or the grand totals.
            Do Until _TagSumAll <> 0 Or _TagSumCleared <> 0 'if they are BOTH zero, move on to the next one
                'both are zero, move on to the next one

                _TagSumAll = TransactionList.DBSum(TransactionList.DBSumEnum.BillsByTagID, _Tags(_iIndex).TagID, _Fund.EntityID, False, _StartDate, _EndDate)
                _TagSumCleared = TransactionList.DBSum(TransactionList.DBSumEnum.BillsByTagID, _Tags(_iIndex).TagID, _Fund.EntityID, True, _StartDate, _EndDate)

                If _TagSumAll = 0 And _TagSumCleared = 0 Then
                    _iIndex += 1 'MOVE ON, BOTH ARE ZERO
                    If _Tags.Count <= _iIndex Then
                        ' Running out of tags while skipping ends the data here, so trailing zero
                        ' tags add no row.
                        eArgs.EOF = True
                        Exit Sub
                    End If
                End If

            Loop
            'here we need to see if -both- are zero, if they are, ignore this tagid
            'then the index will be incremented one time and it'll check it again.
        Else
            eArgs.EOF = True
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        lblTotalAll.Text = MoneyFormat(_TotalAll)
        lblTotalCleared.Text = MoneyFormat(_TotalCleared)
    End Sub

End Class
