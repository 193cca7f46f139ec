Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the ReleaseActionConditions table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsReleaseActionConditions
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsReleaseActionConditions"
        Me.Tables.Add(New ReleaseActionConditionsDataTable())
    End Sub

    Public ReadOnly Property ReleaseActionConditions() As ReleaseActionConditionsDataTable
        Get
            Return CType(Me.Tables("ReleaseActionConditions"), ReleaseActionConditionsDataTable)
        End Get
    End Property

    Partial Public Class ReleaseActionConditionsDataTable
        Inherits TypedDataTable(Of ReleaseActionConditionsRow)

        Public Sub New()
            MyBase.New("ReleaseActionConditions")
            Me.AddColumn("ReleaseActionConditionID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityReleaseActionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ConditionType", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("MatchValues", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("MultiValueFieldIndex", GetType(Integer), AllowNull:=False)
            Me.AddColumn("HasMultiValueFieldIndex", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("ContinuationType", GetType(Byte), AllowNull:=False)
            Me.AddColumn("HasContinuation", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("InvertResult", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("PropertyName", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("DataType", GetType(String), AllowNull:=False, MaxLength:=200)
            Me.AddColumn("IgnoreCase", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("DateTimeSpan", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("BaseDate", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("DateMatchType", GetType(Byte), AllowNull:=False)
            Me.AddColumn("HasDateMatchType", GetType(Boolean), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("ReleaseActionConditionID")}
        End Sub

        Public Function NewReleaseActionConditionsRow() As ReleaseActionConditionsRow
            Return CType(Me.NewRow, ReleaseActionConditionsRow)
        End Function

        Public Sub AddReleaseActionConditionsRow(ByVal row As ReleaseActionConditionsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ReleaseActionConditionsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ReleaseActionConditionID() As Integer
            Get
                Return CType(Me.GetValue("ReleaseActionConditionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReleaseActionConditionID") = value
            End Set
        End Property

        Public Property EntityReleaseActionID() As Integer
            Get
                Return CType(Me.GetValue("EntityReleaseActionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityReleaseActionID") = value
            End Set
        End Property

        Public Property ConditionType() As String
            Get
                Return CType(Me.GetValue("ConditionType"), String)
            End Get
            Set(ByVal value As String)
                Me("ConditionType") = value
            End Set
        End Property

        Public Property MatchValues() As String
            Get
                Return CType(Me.GetValue("MatchValues"), String)
            End Get
            Set(ByVal value As String)
                Me("MatchValues") = value
            End Set
        End Property

        Public Property MultiValueFieldIndex() As Integer
            Get
                Return CType(Me.GetValue("MultiValueFieldIndex"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MultiValueFieldIndex") = value
            End Set
        End Property

        Public Property HasMultiValueFieldIndex() As Boolean
            Get
                Return CType(Me.GetValue("HasMultiValueFieldIndex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HasMultiValueFieldIndex") = value
            End Set
        End Property

        Public Property ContinuationType() As Byte
            Get
                Return CType(Me.GetValue("ContinuationType"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("ContinuationType") = value
            End Set
        End Property

        Public Property HasContinuation() As Boolean
            Get
                Return CType(Me.GetValue("HasContinuation"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HasContinuation") = value
            End Set
        End Property

        Public Property InvertResult() As Boolean
            Get
                Return CType(Me.GetValue("InvertResult"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("InvertResult") = value
            End Set
        End Property

        Public Property PropertyName() As String
            Get
                Return CType(Me.GetValue("PropertyName"), String)
            End Get
            Set(ByVal value As String)
                Me("PropertyName") = value
            End Set
        End Property

        Public Property DataType() As String
            Get
                Return CType(Me.GetValue("DataType"), String)
            End Get
            Set(ByVal value As String)
                Me("DataType") = value
            End Set
        End Property

        Public Property IgnoreCase() As Boolean
            Get
                Return CType(Me.GetValue("IgnoreCase"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IgnoreCase") = value
            End Set
        End Property

        Public Property DateTimeSpan() As String
            Get
                Return CType(Me.GetValue("DateTimeSpan"), String)
            End Get
            Set(ByVal value As String)
                Me("DateTimeSpan") = value
            End Set
        End Property

        Public Property BaseDate() As String
            Get
                Return CType(Me.GetValue("BaseDate"), String)
            End Get
            Set(ByVal value As String)
                Me("BaseDate") = value
            End Set
        End Property

        Public Property DateMatchType() As Byte
            Get
                Return CType(Me.GetValue("DateMatchType"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("DateMatchType") = value
            End Set
        End Property

        Public Property HasDateMatchType() As Boolean
            Get
                Return CType(Me.GetValue("HasDateMatchType"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HasDateMatchType") = value
            End Set
        End Property
    End Class
End Class
