' Prints one detail row per resident, with a summary of that resident's restriction assignments.
' FetchData takes each resident from the Residents enumerator. Detail formatting filters
' Assignments to that resident and looks the assigned user up in Users. ReportStart resets the
' page and resident counters. Each page footer advances the page number, and the report footer
' prints how many visible detail rows were formatted.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptRestrictionAssign

    Private _Residents As New FinancialEntityList
    Private _Resident As FinancialEntity
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _Assignments As RestrictionAssignmentList
    Private _Users As UserList
    Private _TotalResidents As Long
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property ShowIDColumn As Boolean
        Get
            Return lblID.Visible
        End Get
        Set(value As Boolean)
            lblID.Visible = value
            lblIDLabel.Visible = value
        End Set
    End Property

    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' The enumerator is only created here, and FetchData calls MoveNext on it, so
            ' Residents must be set before the report runs. Setting it again starts again from the
            ' first resident.
            _ResidentEnumerator = CType(_Residents.GetEnumerator, FinancialEntityList.EntityEnumerator)
        End Set
    End Property

    Public Property Assignments As RestrictionAssignmentList
        Get
            Return _Assignments
        End Get
        Set(value As RestrictionAssignmentList)
            _Assignments = value
        End Set
    End Property

    Public Property Users As UserList
        Get
            Return _Users
        End Get
        Set(value As UserList)
            _Users = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Keeps the generated document's name the same as the printed title.
            Me.Document.Name = value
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
        ' The count is raised before the labels are set, so the first page's footer reads page 1.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Resetting here lets the same report instance run again without carrying over page or
        ' resident counts.
        _iPageNumber = 0
        _TotalResidents = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' _iPageNumber is still 0 until the first footer formats, so the first page header always
        ' shows. Later headers follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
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

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If _Resident IsNot Nothing Then
            Dim User As User
            Dim assignment As RestrictionAssignment
            Dim date_Assigned As Date
            Dim date_Remove As Date
            Dim auto_Remove As Boolean
            Dim iUserID As Long

            lblID.Text = _Resident.ResidentIDString
            lblName.Text = _Resident.Name
            lblClosed.Visible = (_Resident.IsActive = False)

            ' Narrows _Assignments to this resident's current rows, sorted by DateAssigned
            ' ascending, and the loop below reads only those rows.
            _Assignments.ActivateFilter("EntityID = " & _Resident.EntityID, "DateAssigned ASC", DataViewRowState.CurrentRows)
            If _Assignments.Count < 1 Then
                lblUser.Text = ""
                lblActivated.Text = ""
                lblExpires.Text = ""
            Else
                assignment = _Assignments.Item(0)
                date_Assigned = assignment.DateAssigned
                date_Remove = assignment.DateRemove
                auto_Remove = assignment.IsAutoRemove
                iUserID = assignment.UserID


                ' Keeps the earliest DateAssigned. auto_Remove stays True only while every
                ' assignment seen so far is auto-remove, and once False it never returns. While it
                ' stays True, date_Remove takes the latest DateRemove. The user is the last
                ' assignment's user. For example, (1 Mar, auto, remove 10 Mar, user 5) and (4 Mar,
                ' auto, remove 20 Mar, user 7) give activated 1 Mar, expires 20 Mar, user 7. If
                ' the second row were not auto-remove, the expiry would be blank.
                For Each assignment In _Assignments
                    If date_Assigned > assignment.DateAssigned Then date_Assigned = assignment.DateAssigned
                    If auto_Remove = True Then auto_Remove = assignment.IsAutoRemove
                    If auto_Remove = True Then
                        If date_Remove < assignment.DateRemove Then date_Remove = assignment.DateRemove
                    End If
                    iUserID = assignment.UserID
                Next


                lblActivated.Text = date_Assigned.ToShortDateString
                If auto_Remove Then
                    lblExpires.Text = date_Remove.ToShortDateString
                Else
                    lblExpires.Text = ""
                End If
                ' When no user matches the ID, Find returns Nothing, and the user label is left
                ' blank.
                User = _Users.Find(CInt(iUserID))
                If User Is Nothing Then
                    lblUser.Text = ""
                Else
                    lblUser.Text = User.DisplayName
                End If
            End If
            ' Only detail rows that are shown count toward the resident total in the report
            ' footer.
            If Me.Detail.Visible Then
                _TotalResidents += 1
            End If
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each True result supplies one more detail row. At the end, _Resident is cleared so that
        ' Detail_Format skips filling labels.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Uses the total gathered in Detail_Format, which ReportStart reset at the start of the
        ' run.
        lblResidentCount.Text = _TotalResidents.ToString() + " Residents"
    End Sub

End Class
