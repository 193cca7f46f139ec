''' <summary>
''' Records a column's width and index. Two ColumnInfo objects count as equal when their Index
''' values match, while the hash code stays the base object's.
''' </summary>
Friend Class ColumnInfo
    Public Property Width As Integer
    Public Property Index As Integer
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If TypeOf obj Is ColumnInfo Then
            Return Me.Index = CType(obj, ColumnInfo).Index
        End If
        Return MyBase.Equals(obj)
    End Function

    Public Overrides Function getHashCode() As Integer
        Return MyBase.GetHashCode
    End Function
End Class
