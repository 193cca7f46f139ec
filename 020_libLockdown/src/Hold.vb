''' <summary>
''' Exposes two columns of the row held by the inherited Transaction; DaysActive takes a Long but
''' stores it through CInt, so a value outside Integer range throws OverflowException.
''' </summary>
Public Class Hold
    Inherits Transaction

    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property
    Public Property DaysActive() As Long
        Get
            Return _row.DaysActive
        End Get
        Set(ByVal Value As Long)
            _row.DaysActive = CInt(Value)
        End Set
    End Property

End Class
