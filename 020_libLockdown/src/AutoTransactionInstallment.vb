' A plain holder for one scheduled installment: its due date, amount, start and final flags,
' processed flag and day count, each read and written through a property with no validation or
' link between fields.
Option Explicit On

Imports clDatabase.dsAutoTransactions

Public Class AutoTransactionInstallment
    Private _Date As Date
    Private _IsStart As Boolean
    Private _IsFinal As Boolean
    ''' <summary>
    ''' Amount is a whole-number Long, so this class cannot hold a fractional value.
    ''' </summary>
    Private _Amount As Long
    Private _IsProcessed As Boolean
    Private _Days As Integer

    ''' <summary>
    ''' DueDate reads and writes the _Date field.
    ''' </summary>
    Public Property DueDate() As Date
        Get
            Return _Date
        End Get
        Set(ByVal value As Date)
            _Date = value
        End Set
    End Property

    Public Property IsStart() As Boolean
        Get
            Return _IsStart
        End Get
        Set(ByVal value As Boolean)
            _IsStart = value
        End Set
    End Property

    Public Property IsFinal() As Boolean
        Get
            Return _IsFinal
        End Get
        Set(ByVal value As Boolean)
            _IsFinal = value
        End Set
    End Property

    Public Property Amount() As Long
        Get
            Return _Amount
        End Get
        Set(ByVal value As Long)
            _Amount = value
        End Set
    End Property

    Public Property IsProcessed() As Boolean
        Get
            Return _IsProcessed
        End Get
        Set(ByVal value As Boolean)
            _IsProcessed = value
        End Set
    End Property

    Public Property Days() As Integer
        Get
            Return _Days
        End Get
        Set(ByVal value As Integer)
            _Days = value
        End Set
    End Property
End Class
