' Wraps one row of the RestrictionOverrides table in the typed dataset and exposes its three
' integer columns as properties that read and write that row directly. Each constructor calls
' NewPrep first and NewPost last. In between, it either adopts an existing row or creates a fresh
' row through NewData. _row and _Baserow always point to the same row. DBSave hands rows to the
' shared RestrictionOverrides adapter through the base save handler.
Option Explicit On
Option Strict On
Option Compare Binary

Public Class RestrictionOverride
    Inherits TableBase

    ''' <summary>
    ''' Typed handle on the wrapped row; every constructor also stores it in _Baserow, so the two
    ''' must always be assigned together.
    ''' </summary>
    Protected _row As clDatabase.dsRestrictionOverrides.RestrictionOverridesRow

    Public Sub New()
        NewPrep()
        ' This form builds its own dataset, so the new row lives in a dataset no list holds.
        Dim ds As New clDatabase.dsRestrictionOverrides
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' The row is adopted by reference, so property writes change that row inside its own table.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsRestrictionOverrides.RestrictionOverridesRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsRestrictionOverrides)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' The new row is added to the given dataset straight away, with both restriction IDs set to
    ''' zero; RestrictionOverrideID keeps the table's negative auto-increment value.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsRestrictionOverrides)
        _row = ds.RestrictionOverrides.NewRestrictionOverridesRow
        _Baserow = _row

        _row.OverrideRestrictionID = 0
        _row.OverriddenRestrictionID = 0

        ds.RestrictionOverrides.AddRestrictionOverridesRow(_row)
    End Sub


    Public Property RestrictionOverrideID() As Integer
        Get
            Return _row.RestrictionOverrideID
        End Get
        Set(ByVal value As Integer)
            ' Zero is accepted; a negative value is refused.
            If value >= 0 Then
                _row.RestrictionOverrideID = value
            Else
                Throw New ArgumentException("RestrictionOverrideID cannot be negative.")
            End If
        End Set
    End Property

    Public Property OverrideRestrictionID() As Integer
        Get
            Return _row.OverrideRestrictionID
        End Get
        Set(ByVal value As Integer)
            _row.OverrideRestrictionID = value
        End Set
    End Property

    Public Property OverriddenRestrictionID() As Integer
        Get
            Return _row.OverriddenRestrictionID
        End Get
        Set(ByVal value As Integer)
            _row.OverriddenRestrictionID = value
        End Set
    End Property


    ''' <summary>
    ''' No checks run here; any integer is accepted for the two restriction IDs, including zero.
    ''' </summary>
    Protected Overrides Sub Validate()

    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        ' Saving always uses the globally configured RestrictionOverrides adapter, whichever
        ' dataset the rows belong to.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.RestrictionOverrides.DataAdapter, rows)
    End Sub

End Class
