' Shows one visitor's visits in a grid filled from the visitation log web service. Setting Visitor
' or calling SetPeriod runs LoadVisits, which picks a query by DisplayUser, binds the resulting
' array to the grid and raises SelectionChanged. Grid selection changes and row activation raise
' SelectionChanged too. DisplayUser only stores a value, so a change to it takes effect at the
' next load.
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The visits of one visitor in a period, from the visitation log service: the current user's
''' visits or anyone's (DisplayUser). SelectionChanged tells the screen the picked visit changed.
''' </summary>
Public Class ucVisitList
    Inherits System.Windows.Forms.UserControl

    Public Enum DisplayUserEnum
        AllUsers
        CurrentUser
    End Enum

    Friend WithEvents gridVisits As UltraGrid
    ''' <summary>
    ''' Created on the first load that has a visitor, then reused for later loads.
    ''' </summary>
    Private _WS As VisitationLogService.VisitationLogService
    Private _Visitor As VisitationLogService.RemoteVisitor
    Private _Visits() As VisitationLogService.RemoteVisits
    Private _DisplayMultiple As Boolean
    Private _DisplayUser As DisplayUserEnum = DisplayUserEnum.CurrentUser
    ''' <summary>
    ''' Both period ends are derived from Today, so until SetPeriod is called the period is based on
    ''' the day the control was created.
    ''' </summary>
    Private _StartDate As Date = Today
    Private _EndDate As Date = MaxDayDate(Today)

    Public Event SelectionChanged()

    Public Sub New()
        gridVisits = New UltraGrid
        gridVisits.Dock = DockStyle.Fill
        Me.Controls.Add(gridVisits)
    End Sub

    Property DisplayMultiple() As Boolean
        Get
            Return _DisplayMultiple
        End Get
        Set(ByVal Value As Boolean)
            _DisplayMultiple = Value
        End Set
    End Property

    Property DisplayUser() As DisplayUserEnum
        Get
            Return _DisplayUser
        End Get
        Set(ByVal Value As DisplayUserEnum)
            _DisplayUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting another visitor reloads the list; Nothing empties it.
    ''' </summary>
    Property Visitor() As VisitationLogService.RemoteVisitor
        Get
            Return _Visitor
        End Get
        Set(ByVal Value As VisitationLogService.RemoteVisitor)
            ' The check is by reference, so reassigning the same object does nothing, while an
            ' equal but separate object still reloads.
            If Value Is _Visitor Then Exit Property
            _Visitor = Value
            ' In the designer no service call is made.
            If Not Me.DesignMode Then LoadVisits()
        End Set
    End Property

    ''' <summary>
    ''' The list reloads even when no visitor is set, which binds an empty list. StartDate and
    ''' EndDate are stored as given, with no order check.
    ''' </summary>
    Public Sub SetPeriod(ByVal StartDate As Date, ByVal EndDate As Date)
        _StartDate = StartDate
        _EndDate = EndDate
        LoadVisits()
    End Sub

    ReadOnly Property SelectedVisit() As VisitationLogService.RemoteVisits
        Get
            ' SelectedVisit follows the active row, not the selected rows.
            If gridVisits.ActiveRow Is Nothing Then Return Nothing
            Return CType(gridVisits.ActiveRow.ListObject, VisitationLogService.RemoteVisits)
        End Get
    End Property

    Public Sub LoadVisits()
        If _Visitor Is Nothing Then
            ' An empty array keeps the grid bound to an empty list rather than to Nothing.
            _Visits = New VisitationLogService.RemoteVisits() {}
        Else
            If _WS Is Nothing Then _WS = GlobalSettings.GetVisitationLogService
            Dim Token As String = GlobalSettings.UserOptions.VisitationLogToken("")
            Dim SiteCode As String = GlobalSettings.UserOptions.CreditCardSiteCode("")
            Dim Creds As VisitationLogService.AnswerComponents = WSTokenManager.GetServiceAnswerComponents(Of VisitationLogService.AnswerComponents)(GetCreds())
            ' CurrentUser narrows the query to the logged-in user's ID. Any other value asks for
            ' every user's visits.
            If _DisplayUser = DisplayUserEnum.CurrentUser Then
                _Visits = _WS.GetVisitsByVisitorAndUserFromFacilityByDate(Token, SiteCode, _Visitor, GlobalSettings.CurrentUser.UserID, _StartDate, _EndDate, Creds)
            Else
                _Visits = _WS.GetVisitsFromVisitorByDate(Token, SiteCode, _Visitor, _StartDate, _EndDate, Creds)
            End If
            ' A Nothing answer from the service is treated as no visits.
            If _Visits Is Nothing Then _Visits = New VisitationLogService.RemoteVisits() {}
        End If
        gridVisits.DataSource = _Visits
        ' Raised after every load, even an empty one, so listeners re-read SelectedVisit after the
        ' rows are replaced.
        RaiseEvent SelectionChanged()
    End Sub

    Private Sub gridVisits_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles gridVisits.AfterSelectChange
        RaiseEvent SelectionChanged()
    End Sub

    Private Sub gridVisits_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVisits.AfterRowActivate
        RaiseEvent SelectionChanged()
    End Sub

End Class
