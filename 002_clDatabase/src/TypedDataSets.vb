Option Strict Off
Option Explicit On

'''<summary>
'''What the DataSet designer writes into every typed table (dsXxx.XxxDataTable), kept once:
'''the typed indexer, Count, the row type and the creation of typed rows. Columns are looked up
'''by name, so copies, clones and merges of a typed table keep working.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public MustInherit Class TypedDataTable(Of TRow As Global.System.Data.DataRow)
    Inherits Global.System.Data.TypedTableBase(Of TRow)

    Protected Sub New(ByVal tableName As String)
        MyBase.New
        Me.TableName = tableName
    End Sub

    '''<summary>
    '''Adds a column as the designer declares it. An identity column counts down from -1 until
    '''the database gives the row its real key.
    '''</summary>
    Protected Function AddColumn(ByVal name As String, ByVal type As Global.System.Type, Optional ByVal AllowNull As Boolean = True, Optional ByVal MaxLength As Integer = -1, Optional ByVal Identity As Boolean = False, Optional ByVal DefaultValue As Object = Nothing) As Global.System.Data.DataColumn
        Dim column As New Global.System.Data.DataColumn(name, type)
        column.AllowDBNull = AllowNull
        If MaxLength > 0 Then column.MaxLength = MaxLength
        If Identity Then
            column.AutoIncrement = True
            column.AutoIncrementSeed = -1
            column.AutoIncrementStep = -1
            column.Unique = True
        End If
        If DefaultValue IsNot Nothing Then column.DefaultValue = DefaultValue
        Me.Columns.Add(column)
        Return column
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return Me.Rows.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As TRow
        Get
            Return CType(Me.Rows(index), TRow)
        End Get
    End Property

    Protected Overrides Function GetRowType() As Global.System.Type
        Return GetType(TRow)
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
        Return CType(Global.System.Activator.CreateInstance(GetType(TRow), Global.System.Reflection.BindingFlags.Instance Or Global.System.Reflection.BindingFlags.NonPublic Or Global.System.Reflection.BindingFlags.Public, Nothing, New Object() {builder}, Nothing), TRow)
    End Function
End Class

'''<summary>
'''What the DataSet designer writes into every typed row (dsXxx.XxxRow): reading a column that
'''holds DBNull throws StrongTypingException.
'''</summary>
Public MustInherit Class TypedDataRow
    Inherits Global.System.Data.DataRow

    Protected Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
        MyBase.New(rb)
    End Sub

    Protected Function GetValue(ByVal column As String) As Object
        Dim value As Object = Me(column)
        If value Is Global.System.DBNull.Value Then
            Throw New Global.System.Data.StrongTypingException("The value for column '" & column & "' in table '" & Me.Table.TableName & "' is DBNull.", Nothing)
        End If
        Return value
    End Function
End Class
