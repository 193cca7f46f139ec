Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports clDatabase

Public Class Forfeiture
    Inherits TableBase
    '  all data columns have a protected member variable as you can see below
    Protected _row As dsForfeitures.ForfeituresRow

    'each data value in our parent class has a public property that returns this value, as required  

    Public Sub New()
        '  create a new forfeiture object, with its own dataset
        NewPrep()
        Dim ds As New dsForfeitures
        ' NewData adds the row to the dataset immediately, so a new Forfeiture is already in the
        ' Added state.
        NewData(ds)
        NewPost()
    End Sub
    Public Sub New(ByRef row As dsForfeitures.ForfeituresRow)
        NewPrep()
        ' This wraps an existing row without a new dataset, so property changes write straight
        ' into the caller's table.
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub NewData(ByRef ds As dsForfeitures)
        ' create a new forfeiture object
        ' custom constructors are allowed (don't have to just set the default values for this record structure
        ' if you want some other constructor, be sure to also create the parameterless constructor above!
        _row = ds.Forfeitures.NewForfeituresRow
        _Baserow = _row
        ' default values here if desired, otherwise delete
        _row.ForfeitureID = 0
        ' A fixed placeholder date is used so the column is never left unset.
        _row.ForfeitureDate = #12/31/1899#

        ds.Forfeitures.AddForfeituresRow(_row)
        'adds the row to the dataset
    End Sub

    Public Property ForfeitureID() As Long
        Get
            Return _row.ForfeitureID
        End Get
        Set(ByVal Value As Long)
            ' The setter narrows to Integer. A Long outside the Int32 range throws
            ' OverflowException.
            _row.ForfeitureID = CInt(Value)
        End Set
    End Property

    Public Property ForfeitureDate As DateTime
        Get
            Return _row.ForfeitureDate
        End Get

        Set(value As DateTime)
            _row.ForfeitureDate = value
        End Set
    End Property

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.Forfeitures.DataAdapter, rows)
    End Sub

End Class
