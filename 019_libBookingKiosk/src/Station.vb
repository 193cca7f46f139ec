''' <summary>A row of the Stations table: the computer this service runs on.</summary>
Public Class Station
    Private _StationID As Long
    Private _Name As String

    Public Sub New(ByVal StationID As Long, ByVal Name As String)
        _StationID = StationID
        _Name = Name
    End Sub

    Public ReadOnly Property StationID() As Long
        Get
            Return _StationID
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _Name
        End Get
    End Property
End Class
