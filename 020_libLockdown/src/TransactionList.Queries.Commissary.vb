Imports clDatabase.SearchParameter

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Further searches of DBFindV2 (after DBFindSingle). Returns False for a type it does not know.
    ''' </summary>
    Private Function DBFindCommissary(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal Value4 As Object, ByVal Adapter As IDbDataAdapter) As Boolean
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Select Case Type
            Case Else
                Return False
        End Select
        db.DBSelectQuery(ClearRecords, _ds, Adapter)
        Return True
    End Function

End Class
