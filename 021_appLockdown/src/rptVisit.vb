''' <summary>
''' One visit: its rows as rptAllVisits lists them, headed by the visitor's name, the badge, the
''' date visited and the sign-out time.
''' </summary>
Public Class rptVisit
    Inherits rptAllVisits

    Private _Visitor As libLockdown.VisitationLogService.RemoteVisitor
    Private _DateVisited As Date
    Private _BadgeNumber As String = ""
    Private _SignOutTime As Date

    Public Sub New()
        MyBase.New()
        Title = "Visit"
    End Sub

    Public Property Visitor() As libLockdown.VisitationLogService.RemoteVisitor
        Get
            Return _Visitor
        End Get
        Set(ByVal value As libLockdown.VisitationLogService.RemoteVisitor)
            _Visitor = value
            SetSubTitle()
        End Set
    End Property

    Public Property DateVisited() As Date
        Get
            Return _DateVisited
        End Get
        Set(ByVal value As Date)
            _DateVisited = value
            SetSubTitle()
        End Set
    End Property

    Public Property BadgeNumber() As String
        Get
            Return _BadgeNumber
        End Get
        Set(ByVal value As String)
            _BadgeNumber = value
            SetSubTitle()
        End Set
    End Property

    Public Property SignOutTime() As Date
        Get
            Return _SignOutTime
        End Get
        Set(ByVal value As Date)
            _SignOutTime = value
            SetSubTitle()
        End Set
    End Property

    Private Sub SetSubTitle()
        Dim s As String = ""
        If _Visitor IsNot Nothing Then s = (_Visitor.LastName & ", " & _Visitor.FirstName & " " & _Visitor.MiddleName).Trim & "  "
        s &= "Badge " & _BadgeNumber & "  Visited " & _DateVisited
        If _SignOutTime > Date.MinValue Then s &= "  Signed out " & _SignOutTime
        SubTitle = s
    End Sub
End Class
