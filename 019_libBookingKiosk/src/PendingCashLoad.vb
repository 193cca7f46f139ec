' Holds one pending cash load as plain fields: IDs for the entity, station and cash drawer, an
' integer per bill and coin denomination, an add date, a processed flag and an item GUID. Each
' property gets or sets its field directly, with no validation, totalling or persistence, so any
' checks and storage are left to the code that fills and reads the object.
Imports System.Data.SqlTypes

Public Class PendingCashLoad

    ''' <summary>
    ''' Exposed read-only and assigned nowhere in the class, so PendingCashLoadID stays 0 on every
    ''' instance built here.
    ''' </summary>
    Private _PendingCashLoadID As Integer
    Private _EntityID As Integer
    Private _StationID As Integer
    ''' <summary>
    ''' One integer per bill denomination, stored exactly as given; negative or very large values
    ''' are not rejected.
    ''' </summary>
    Private _Qty1 As Integer
    Private _Qty2 As Integer
    Private _Qty5 As Integer
    Private _Qty10 As Integer
    Private _Qty20 As Integer
    Private _Qty50 As Integer
    Private _Qty100 As Integer
    ''' <summary>
    ''' The Cent fields follow the same pattern for coins, one integer per coin size, and no total
    ''' across bills and coins is kept.
    ''' </summary>
    Private _Qty1Cent As Integer
    Private _Qty5Cent As Integer
    Private _Qty10Cent As Integer
    Private _Qty25Cent As Integer
    Private _Qty50Cent As Integer
    Private _Qty100Cent As Integer
    Private _CashDrawerID As Integer
    ''' <summary>
    ''' Starts at the date built in this initializer rather than DateTime's default, and keeps it
    ''' until AddDate is set.
    ''' </summary>
    Private _AddDate As New DateTime(1900, 1, 1)
    ''' <summary>
    ''' Unlike Boolean, SqlBoolean can also hold Null. Here it starts False, and because there is no
    ''' setter and no assignment in the class, Processed always reads False.
    ''' </summary>
    Private _Processed As SqlBoolean = False
    Private _ItemGuid As Guid    'ECR Transaction unique identifier 

    Public ReadOnly Property PendingCashLoadID() As Integer
        Get
            Return _PendingCashLoadID
        End Get
    End Property

    Public Property EntityID() As Integer
        Get
            Return _EntityID
        End Get
        Set(ByVal Value As Integer)
            _EntityID = Value
        End Set
    End Property

    Public Property StationID() As Integer
        Get
            Return _StationID
        End Get
        Set(ByVal Value As Integer)
            _StationID = Value
        End Set
    End Property

    Public Property Qty1() As Integer
        Get
            Return _Qty1
        End Get
        Set(ByVal Value As Integer)
            _Qty1 = Value
        End Set
    End Property

    Public Property Qty2() As Integer
        Get
            Return _Qty2
        End Get
        Set(ByVal Value As Integer)
            _Qty2 = Value
        End Set
    End Property

    Public Property Qty5() As Integer
        Get
            Return _Qty5
        End Get
        Set(ByVal Value As Integer)
            _Qty5 = Value
        End Set
    End Property

    Public Property Qty10() As Integer
        Get
            Return _Qty10
        End Get
        Set(ByVal Value As Integer)
            _Qty10 = Value
        End Set
    End Property

    Public Property Qty20() As Integer
        Get
            Return _Qty20
        End Get
        Set(ByVal Value As Integer)
            _Qty20 = Value
        End Set
    End Property

    Public Property Qty50() As Integer
        Get
            Return _Qty50
        End Get
        Set(ByVal Value As Integer)
            _Qty50 = Value
        End Set
    End Property

    Public Property Qty100() As Integer
        Get
            Return _Qty100
        End Get
        Set(ByVal Value As Integer)
            _Qty100 = Value
        End Set
    End Property

    Public Property Qty1Cent() As Integer
        Get
            Return _Qty1Cent
        End Get
        Set(ByVal Value As Integer)
            _Qty1Cent = Value
        End Set
    End Property

    Public Property Qty5Cent() As Integer
        Get
            Return _Qty5Cent
        End Get
        Set(ByVal Value As Integer)
            _Qty5Cent = Value
        End Set
    End Property


    Public Property Qty10Cent() As Integer
        Get
            Return _Qty10Cent
        End Get
        Set(ByVal Value As Integer)
            _Qty10Cent = Value
        End Set
    End Property

    Public Property Qty25Cent() As Integer
        Get
            Return _Qty25Cent
        End Get
        Set(ByVal Value As Integer)
            _Qty25Cent = Value
        End Set
    End Property

    Public Property Qty50Cent() As Integer
        Get
            Return _Qty50Cent
        End Get
        Set(ByVal Value As Integer)
            _Qty50Cent = Value
        End Set
    End Property

    Public Property Qty100Cent() As Integer
        Get
            Return _Qty100Cent
        End Get
        Set(ByVal Value As Integer)
            _Qty100Cent = Value
        End Set
    End Property

    Public Property CashDrawerID() As Integer
        Get
            Return _CashDrawerID
        End Get
        Set(ByVal Value As Integer)
            _CashDrawerID = Value
        End Set
    End Property

    Public Property AddDate() As DateTime
        Get
            Return _AddDate
        End Get
        Set(ByVal Value As DateTime)
            _AddDate = Value
        End Set
    End Property

    Public ReadOnly Property Processed() As SqlBoolean
        Get
            Return _Processed
        End Get

    End Property

    Public Property ItemGuid() As System.Guid
        Get
            Return _ItemGuid
        End Get
        Set(ByVal Value As System.Guid)
            _ItemGuid = Value
        End Set
    End Property

End Class
