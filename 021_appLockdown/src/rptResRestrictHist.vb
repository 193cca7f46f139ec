' Produces a section report of restriction assignment history, with one detail record per
' assignment and group headers for restriction and resident. The caller supplies Users,
' Restrictions, Title, SubTitle, and either Resident or Residents, then assigns
' RestrictionAssignments, whose setter creates the enumerator that FetchData walks. FetchData
' stores each assignment in shared state, and the group-header and Detail format handlers resolve
' that record against the lookup lists. A shared _Hide flag, set by FetchData and both group
' headers, decides whether the detail row is shown.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Controls

Public Class rptResRestrictHist

    Public Property Users As UserList
    Public Property Resident As FinancialEntity
    Public Property Residents As FinancialEntityList

    ''' <summary>
    ''' The enumerator that FetchData reads is created only in the setter below, so this property
    ''' must be assigned before the report runs.
    ''' </summary>
    Private _RestrictionAssignments As RestrictionAssignmentList = New RestrictionAssignmentList
    Public Property RestrictionAssignments As RestrictionAssignmentList
        Get
            Return _RestrictionAssignments
        End Get
        Set(value As RestrictionAssignmentList)
            _RestrictionAssignments = value
           ' Reassigning the list restarts enumeration at the beginning of the new list.
           _RestrictionAssignmentsEnumerator = _RestrictionAssignments.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Holds the record most recently fetched, which the format handlers read; it becomes Nothing
    ''' once the data runs out.
    ''' </summary>
    Private _RestrictionAssignment As RestrictionAssignment
    Private _RestrictionAssignmentsEnumerator As RestrictionAssignmentList.RestrictionAssignmentsEnumerator

    Private _Restrictions As RestrictionList
    Public Property Restrictions As RestrictionList
        Get
            Return _Restrictions
        End Get
        Set(value As RestrictionList)
            _Restrictions = value
        End Set
    End Property

    ''' <summary>
    ''' True when the current assignment's resident is not in Residents or its restriction is not in
    ''' Restrictions; Detail_Format then hides the row.
    ''' </summary>
    Private _Hide As Boolean
    ''' <summary>
    ''' Counted up in the page footer, so it is still 0 while the first page header is formatted.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title As String
        Set(value As String)
            _sTitle = value
            ' The title also becomes the document name.
            Me.Document.Name = value
        End Set
        Get
            Return _sTitle
        End Get
    End Property
    Private _sSubTitle As String = ""
    Public Property SubTitle As String
        Set(value As String)
            _sSubTitle = value
        End Set
        Get
            Return _sSubTitle
        End Get
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub


    Private Sub rptTransactions_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        ' Resetting the count lets a rerun of the report number its pages from 1 again.
        _iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
        ' Both group headers start hidden and are switched on per record by their format handlers;
        ' GroupHeader2 stays hidden if Residents is Nothing.
        GroupHeader1.Visible = False
        GroupHeader2.Visible = False
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header, and later pages follow the user's header/footer
        ' option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        ' For a single-resident report, the name and location are shown; otherwise the name box is
        ' hidden and the location box carries the subtitle.
        If Not _Resident Is Nothing Then
            Me.txtResName.Text = _Resident.DisplayName
            Me.txtResLocation.Text = _Resident.DisplayLocation
        Else
            Me.txtResName.Visible = False
            Me.txtResLocation.Text = _sSubTitle
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If _Hide Then
            Me.Detail.Visible = False
        Else
            Me.Detail.Visible = True
            If Not _RestrictionAssignment Is Nothing Then
                Me.lblDateAssigned.Text = _RestrictionAssignment.DateAssigned.ToShortDateString
                ' A RemovedOn of 1/1/1900 means the assignment is still active, so the removal
                ' date and remover are left blank.
                If Not _RestrictionAssignment.RemovedOn = #1/1/1900# Then
                    Me.lblDateRemoved.Text = _RestrictionAssignment.RemovedOn.ToShortDateString
                    Dim u As User
                    ' An ID not found in Users leaves the remover blank rather than failing.
                    u = _Users.Find(_RestrictionAssignment.RemovedByUserID)
                    If Not u Is Nothing Then
                        Me.lblRemovedBy.Text = u.DisplayName
                    Else
                        Me.lblRemovedBy.Text = ""
                    End If
                Else
                    Me.lblDateRemoved.Text = ""
                    Me.lblRemovedBy.Text = ""
                End If
                Dim aUser As User
                aUser = _Users.Find(_RestrictionAssignment.UserID)
                If aUser Is Nothing Then
                    lblUser.Text = ""
                Else
                    lblUser.Text = aUser.DisplayName
                End If
                Me.txtComment.Text = _RestrictionAssignment.Comment
            End If
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each call advances one assignment, and EOF=False tells the engine another record
        ' follows.
        If _RestrictionAssignmentsEnumerator.MoveNext Then
            eArgs.EOF = False
            _RestrictionAssignment = _RestrictionAssignmentsEnumerator.Current
            Me.Fields("RestrictionID").Value = _RestrictionAssignment.RestrictionID
            Me.Fields("EntityID").Value = _RestrictionAssignment.EntityID
            ' When Residents is supplied, assignments for entities outside it are hidden; when it
            ' is Nothing, no resident filtering happens here.
            If Not _Residents Is Nothing Then
                If _Residents.Find(_RestrictionAssignment.EntityID) Is Nothing Then
                    _Hide = True
                    Me.GroupHeader2.Visible = False
                End If
            End If
        Else
            eArgs.EOF = True
            ' Clearing the record makes the format handlers skip their work after the last row.
            _RestrictionAssignment = Nothing
        End If
    End Sub


    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Not _RestrictionAssignment Is Nothing Then
            Dim aRestriction As Restriction
            ' An unknown restriction hides both this header and the detail rows, while a known one
            ' clears _Hide.
            aRestriction = _Restrictions.Find(_RestrictionAssignment.RestrictionID)
            If Not aRestriction Is Nothing Then
                _Hide = False
                Me.GroupHeader1.Visible = True
                Me.lblRestriction.Text = aRestriction.Name
            Else
                _Hide = True
                Me.GroupHeader1.Visible = False
                Me.lblRestriction.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The fields must be registered before FetchData assigns their values.
    ''' </summary>
    Private Sub rptResRestrictHist_DataInitialize(sender As Object, e As EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("RestrictionID")
        Me.Fields.Add("EntityID")
    End Sub

    Private Sub GroupHeader2_Format(sender As Object, e As EventArgs) Handles GroupHeader2.Format
        If Not _RestrictionAssignment Is Nothing Then
            If Not Me.Residents Is Nothing Then
                Dim aResident As FinancialEntity
                aResident = _Residents.Find(_RestrictionAssignment.EntityID)
                If Not aResident Is Nothing Then
                    ' A resident that is found can still be hidden. For example, if EntityID is in
                    ' Residents but RestrictionID is missing from Restrictions, _Hide becomes true
                    ' and both this header and the detail row are hidden.
                    _Hide = _Restrictions.Find(_RestrictionAssignment.RestrictionID) Is Nothing
                    Me.GroupHeader2.Visible = Not _Hide
                    Me.lblResident.Text = aResident.DisplayName
                Else
                    _Hide = True
                    Me.GroupHeader2.Visible = False
                    Me.lblResident.Text = ""
                End If
            End If
        End If
    End Sub
End Class
