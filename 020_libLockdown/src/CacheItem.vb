''' <summary>
''' Wraps a value with the moment it was created and a lifetime in minutes; IsExpired turns true
''' only once now is strictly past LastUpdated plus that lifetime, so an item made at 10:00 with 15
''' minutes expires just after 10:15.
''' </summary>
Public Class CacheItem(Of typeToCache)
    Public ReadOnly Property Item As typeToCache
    Public ReadOnly Property LastUpdated As Date
    Private ReadOnly Property _TimeToLiveInMinutes As Integer

    Public Sub New(ByVal ItemToCache As typeToCache, ByVal timeToLiveInMinutes As Integer)
        Me.Item = ItemToCache
        Me.LastUpdated = Date.Now
        _TimeToLiveInMinutes = timeToLiveInMinutes
    End Sub

    Public ReadOnly Property IsExpired As Boolean
        Get
            Return LastUpdated.AddMinutes(_TimeToLiveInMinutes) < Date.Now
        End Get
    End Property
End Class
