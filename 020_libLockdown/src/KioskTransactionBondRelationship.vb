''' <summary>
''' Wraps one row linking a bond transaction ID to a kiosk transaction ID for the TableBase
''' framework. Each constructor runs NewPrep, then either creates a row through NewData or adopts
''' the given row, then NewPost. _Baserow always refers to the same row as _row, so the base class
''' works on it.
''' </summary>
Public Class KioskTransactionBondRelationship
    Inherits TableBase
    Protected _row As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsRow
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsKioskTransactionBondRelationships
        NewData(ds)
        NewPost()
    End Sub
    Public Sub New(ByRef row As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    Public Sub New(ByRef row As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsRow, ByRef ParentList As KioskTransactionBondRelationshipList)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    Public Sub New(ByRef ds As clDatabase.dsKioskTransactionBondRelationships, ByRef ParentList As KioskTransactionBondRelationshipList)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub
    Public Overloads Sub NewData(ByRef ds As clDatabase.dsKioskTransactionBondRelationships)
        ' The new row is added to the given dataset's table at once, with both link IDs at 0 until
        ' the caller sets them.
        _row = ds.KioskTransactionBondRelationships.NewKioskTransactionBondRelationshipsRow
        _Baserow = _row

        'Defaults
        _row.BondTransactionID = 0
        _row.KioskTransactionID = 0

        'NOTE: Since we have autodeferred, we don't set a new ID
        ds.KioskTransactionBondRelationships.AddKioskTransactionBondRelationshipsRow(_row)
    End Sub

    'Fields
    Public ReadOnly Property KioskTransactionBondRelationhipID() As Integer
        Get
            Return _row.KioskTransactionBondRelationhipID
        End Get
    End Property
    Public Property BondTransactionID() As Integer
        Get
            Return _row.BondTransactionID
        End Get
        Set(ByVal Value As Integer)
            _row.BondTransactionID = Value
        End Set
    End Property
    Public Property KioskTransactionID() As Integer
        Get
            Return _row.KioskTransactionID
        End Get
        Set(ByVal Value As Integer)
            _row.KioskTransactionID = Value
        End Set
    End Property


    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Hands the changed rows to DBSaveHandler together with the relationship table's data
        ' adapter from the global database settings.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.KioskTransactionBondRelationships.DataAdapter, rows)
    End Sub


End Class
