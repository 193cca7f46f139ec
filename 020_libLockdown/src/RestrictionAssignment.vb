' Wraps one typed RestrictionAssignments row so callers read and change an assignment through
' properties instead of columns. Each constructor runs NewPrep first and NewPost last. In between,
' it either builds a new row with defaults in a new or given dataset, or adopts an existing row as
' is. The row is also stored in the base class's _Baserow, and DBSave passes rows to the base
' DBSaveHandler with this table's data adapter.
Imports clDatabase

Public Class RestrictionAssignment
    Inherits TableBase

    ''' <summary>
    ''' Every property reads and writes this row directly, so changes land in the owning dataset at
    ''' once.
    ''' </summary>
    Protected _row As dsRestrictionAssignments.RestrictionAssignmentsRow

#Region "Constructors"
    Public Sub New()
        NewPrep()
        NewData(New dsRestrictionAssignments)
        NewPost()
    End Sub

    ''' <summary>
    ''' Adopts the caller's row without adding it to a table or setting defaults, so its current
    ''' values are kept.
    ''' </summary>
    Public Sub New(ByRef row As dsRestrictionAssignments.RestrictionAssignmentsRow)
        NewPrep()
        _row = row
        MyBase._Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As dsRestrictionAssignments)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' _Baserow must point at the same row as _row before the base class works with it.
    ''' RemovedByUserID and RestrictionAssignmentID get no default here.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsRestrictionAssignments)
        _row = ds.RestrictionAssignments.NewRestrictionAssignmentsRow
        MyBase._Baserow = _row
        _row.RestrictionID = 0
        _row.EntityID = 0
        _row.UserID = 0
        _row.DateAssigned = Now
        _row.DateRemove = Now
        _row.IsAutoRemove = False
        _row.Comment = ""
        ' A new assignment keeps 1 Jan 1900 here until RemoveAssignment overwrites it with Now.
        _row.RemovedOn = New Date(1900, 1, 1)
        ' Adding the row to the table is what puts a new assignment into the dataset that gets
        ' saved.
        ds.RestrictionAssignments.AddRestrictionAssignmentsRow(_row)
    End Sub
#End Region

#Region "Properties"
    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(ByVal Value As String)
            ' The value is passed with the column name "Comment" through TruncateStringForDB
            ' before it is stored.
            _row.Comment = TruncateStringForDB(_row, "Comment", Value)
        End Set
    End Property

    Public Property DateAssigned() As Date
        Get
            Return _row.DateAssigned
        End Get
        Set(ByVal Value As Date)
            _row.DateAssigned = Value
        End Set
    End Property

    Public Property DateRemove() As Date
        Get
            Return _row.DateRemove
        End Get
        Set(ByVal Value As Date)
            _row.DateRemove = Value
        End Set
    End Property

    Public Property EntityID() As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As Integer)
            _row.EntityID = Value
        End Set
    End Property

    Public Property IsAutoRemove() As Boolean
        Get
            Return _row.IsAutoRemove
        End Get
        Set(ByVal Value As Boolean)
            _row.IsAutoRemove = Value
        End Set
    End Property

    Public Property RemovedByUserID() As Integer
        Get
            Return _row.RemovedByUserID
        End Get
        Set(ByVal Value As Integer)
            _row.RemovedByUserID = Value
        End Set
    End Property

    Public Property RemovedOn() As Date
        Get
            Return _row.RemovedOn
        End Get
        Set(ByVal Value As Date)
            _row.RemovedOn = Value
        End Set
    End Property

    Public Property RestrictionAssignmentID() As Integer
        Get
            Return _row.RestrictionAssignmentID
        End Get
        Set(ByVal Value As Integer)
            _row.RestrictionAssignmentID = Value
        End Set
    End Property

    Public Property RestrictionID() As Integer
        Get
            Return _row.RestrictionID
        End Get
        Set(ByVal Value As Integer)
            _row.RestrictionID = Value
        End Set
    End Property

    Public Property UserID() As Integer
        Get
            Return _row.UserID
        End Get
        Set(ByVal Value As Integer)
            _row.UserID = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Ends the assignment now, by the current user; DBUpdate saves it.
    ''' </summary>
    Public Sub RemoveAssignment()
        ' Now is read twice, so DateRemove and RemovedOn can differ by a tick. CurrentUser must be
        ' set, or the third step fails.
        _row.DateRemove = Now
        _row.RemovedOn = Now
        _row.RemovedByUserID = Globals.GlobalSettings.CurrentUser.UserID
    End Sub


    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' The rows go to DBSaveHandler together with the RestrictionAssignments adapter taken from
        ' the global database settings.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.RestrictionAssignments.DataAdapter, rows)
    End Sub

End Class
