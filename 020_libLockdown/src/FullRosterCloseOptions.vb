''' <summary>
''' Holds three settable options for closing a full roster: whether close errors are ignored,
''' whether a release is performed, and whether property is released. IgnoreCloseErrors is stored as
''' a string, while the other two are Boolean flags.
''' </summary>
Public Class FullRosterCloseOptions
    Private _IgnoreCloseErrors As String
    Private _PerformRelease As Boolean
    Private _ReleaseProperty As Boolean

    Public Property IgnoreCloseErrors() As String
        Get
            Return _IgnoreCloseErrors
        End Get
        Set(ByVal value As String)
            _IgnoreCloseErrors = value
        End Set
    End Property

    Public Property PerformRelease() As Boolean
        Get
            Return _PerformRelease
        End Get
        Set(ByVal value As Boolean)
            _PerformRelease = value
        End Set
    End Property

    Public Property ReleaseProperty() As Boolean
        Get
            Return _ReleaseProperty
        End Get
        Set(ByVal value As Boolean)
            _ReleaseProperty = value
        End Set
    End Property
End Class
