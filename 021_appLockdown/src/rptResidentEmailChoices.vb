' Builds a report that lists each resident's email choice with its choice and effective dates,
' then totals how many chose and refused email. Callers fill Choices and Residents before running
' it. FetchData moves _iIndex one choice at a time, and Detail_Format uses that index to look the
' resident up by GUID, fill the row and add to the counters that the report footer prints. The
' page header and footer share _iPageNumber, which ReportStart resets.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown

Public Class rptResidentEmailChoices

    Public Choices As IndigentEmailChoiceList = New IndigentEmailChoiceList()
    Public Residents As FinancialEntityList = New FinancialEntityList()

    ''' <summary>
    ''' Starts at -1 so the first FetchData moves it to 0, the first choice.
    ''' </summary>
    Private _iIndex As Long = -1
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Counted only for rows whose resident was found, so Total equals ChoseEmail plus
    ''' RefusedEmail.
    ''' </summary>
    Private _ChoseEmail As Integer = 0
    Private _RefusedEmail As Integer = 0
    Private _Total As Integer

    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
        End Set
    End Property
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        ' Counts pages here, so the number goes up once per page footer.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
        lblPrintedByUser.Text = "Printed By: " & Globals.GlobalSettings.CurrentUser.UserName
    End Sub

    Private Sub rptResidentEmailChoices_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' _iPageNumber is still 0 on page 1 and rises as footers run, so the repeated title shows
        ' from the second page on.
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

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblChoseEmailTotal.Text = _ChoseEmail.ToString()
        lblRefusedEmailTotal.Text = _RefusedEmail.ToString()
        lblTotal.Text = _Total.ToString()
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If Choices.Count > _iIndex Then
            Dim Entity As FinancialEntity = New FinancialEntity()
            Entity = Residents.Find(FinancialEntityList.FindEnum.ByGUID, Choices(_iIndex).ResidentGUID)

            ' A choice whose resident GUID isn't in Residents hides its row and is left out of the
            ' counts.
            If Entity IsNot Nothing Then
                lblResidentName.Text = Entity.DisplayName
                lblChoice.Text = Choices(_iIndex).ChoseEmail
                lblDate.Text = Choices(_iIndex).ChoiceDate.ToString("MM/dd/yyyy HH:mm")
                lblEffectiveDate.Text = Choices(_iIndex).EffectiveDate.ToString("MM/dd/yyyy")

                Detail.Visible = True
            Else
                Detail.Visible = False
            End If

            If Detail.Visible Then
                If Choices(_iIndex).ChoseEmail Then
                    _ChoseEmail += 1
                Else
                    _RefusedEmail += 1
                End If
                _Total += 1

                ' Shading flips only for visible rows, so hidden rows don't break the alternating
                ' white and gray pattern.
                If _Shade Then
                    Detail.BackColor = Color.Gainsboro
                Else
                    Detail.BackColor = Color.White
                End If

                _Shade = Not _Shade
            End If

        End If
    End Sub

    Private Sub rptResidentEmailChoices_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        _iIndex += 1
        If _iIndex - 1 > Choices.Count Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If

        ' With 3 choices, _iIndex 0, 1 and 2 give EOF False, and the fourth call reaches 3 and
        ' ends the data.
        If _iIndex < Choices.Count Then
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If

    End Sub

End Class
