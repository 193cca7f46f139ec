' Wraps one CheckGroups row from the typed dataset and exposes its columns as properties. Each
' constructor either wraps an existing row or creates a new row with default values and adds it to
' a dataset, and DBSave passes rows to the CheckGroups data adapter through the inherited save
' handler.
Imports clDatabase
Imports clDatabase.dsCheckGroups

Partial Public Class CheckGroup
    Inherits TableBase
    ''' <summary>
    ''' Every constructor leaves this field and the inherited _Baserow pointing at the same row.
    ''' </summary>
    Protected _row As CheckGroupsRow
    Public Enum PayTypes
        DaysAssigned = 0
        DaysWorked = 1
        MonthsAssigned = 2
        HoursWorked = 3
    End Enum


    Public Sub New()
        Dim ds As New dsCheckGroups
        NewData(ds)
    End Sub

    ''' <summary>
    ''' The given row is wrapped as is; no new row is created or added to a table.
    ''' </summary>
    Public Sub New(ByRef row As CheckGroupsRow)
        _row = row
        _Baserow = _row
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, the new row goes into the caller's dataset rather than
    ''' a fresh one.
    ''' </summary>
    Public Sub New(ByRef ds As dsCheckGroups)
        NewData(ds)
    End Sub

    Private Sub NewData(ByRef ds As dsCheckGroups)
        _row = ds.CheckGroups.NewCheckGroupsRow
        _Baserow = _row

        ' The defaults are set before AddCheckGroupsRow, so these columns already hold values when
        ' the row joins the table.
        _row.BankAccountID = 0
        _row.GroupName = ""
        _row.LastCheck = 0

        ds.CheckGroups.AddCheckGroupsRow(_row)
    End Sub

    Public ReadOnly Property GroupID() As Integer
        Get
            Return _row.GroupID
        End Get
    End Property

    Public Property BankAccountID() As Integer
        Get
            Return _row.BankAccountID
        End Get
        Set(ByVal Value As Integer)
            _row.BankAccountID = Value
        End Set
    End Property


    Public Property GroupName() As String
        Get
            Return _row.GroupName
        End Get
        Set(ByVal Value As String)
            _row.GroupName = modMisc.TruncateStringForDB(_row, "GroupName", Value, False)
        End Set
    End Property

    Public Property LastCheck() As Integer
        Get
            Return _row.LastCheck
        End Get
        Set(ByVal Value As Integer)
            _row.LastCheck = Value
        End Set
    End Property

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.CheckGroups.DataAdapter, rows)
    End Sub

End Class
