''' <summary>
''' Holds one site's identity and flags, trims Name and Code when they are read, and derives the
''' site's database name from its ID.
''' </summary>
Public Class Site
    Private _RestorePath As String = ""
    Private _SiteID As Long
    Private _Name As String
    Private _Code As String
    ''' <summary>
    ''' Stored as strings and converted by VB on each Boolean get or set, so reading needs text such
    ''' as True, False or a number, and setting stores "True" or "False".
    ''' </summary>
    Private _IsActive As String
    Private _IsTraining As String

    Public Sub New(ByVal SiteID As Long, ByVal Name As String, ByVal Code As String, ByVal IsActive As String, ByVal IsTraining As String)
        Me._SiteID = SiteID
        Me._Name = Name
        Me._Code = Code
        Me._IsActive = IsActive
        Me._IsTraining = IsTraining
    End Sub

    Public ReadOnly Property SiteID() As Long
        Get
            Return _SiteID
        End Get
    End Property

    Public Property Name() As String
        Get
            ' Trim fails if the name was set to Nothing; Code behaves the same way.
            Return _Name.Trim()
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Public Property RestorePath() As String
        Get
            Return _RestorePath
        End Get
        Set(ByVal value As String)
            _RestorePath = value
        End Set
    End Property

    Public ReadOnly Property DBName() As String
        Get
            ' For SiteID 12 this gives PelnoLioDB12.
            Return "PelnoLioDB" + _SiteID.ToString()
        End Get
    End Property

    Public Shared ReadOnly Property BackupPassword() As String
        Get
            ' Shared and fixed, so every site gets the same value.
            Return "BACKUP_PASSWORD_PLACEHOLDER"
        End Get
    End Property

    Public Property Code() As String
        Get
            Return _Code.Trim()
        End Get
        Set(ByVal value As String)
            _Code = value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return _IsActive
        End Get
        Set(ByVal value As Boolean)
            _IsActive = value
        End Set
    End Property

    Public Property IsTraining() As Boolean
        Get
            Return _IsTraining
        End Get
        Set(ByVal value As Boolean)
            _IsTraining = value
        End Set
    End Property
End Class
