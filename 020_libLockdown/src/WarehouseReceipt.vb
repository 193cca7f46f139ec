' Builds the WarehouseReceipts view over a numbered database's CustomerEntities table, and reads
' its SSNString for one CustomerEntityID. The lookup needs CreateView to have run first.
Imports clDatabase
Imports System.Data.SqlClient
Public Class WarehouseReceipt

    Public Shared Function GetResidentIDForReceiptNumber(ByVal ReceiptNumber As String) As String
        Dim sql As Object
        Dim params(0) As SqlParameter
        Dim param1 As SqlParameter
        sql = "SELECT SSNString from WarehouseReceipts WHERE CustomerEntityID = @CustomerEntityID"
        ' CInt turns the receipt text into the ID, so 0012 becomes 12, and non-numeric text throws
        ' before any query is sent.
        param1 = New SqlParameter("@CustomerEntityID", CInt(ReceiptNumber))
        params(0) = param1
        Return modMisc.DBToString(GlobalSettings.Database.SQLScalar(sql, params))
    End Function
    Public Shared Function CreateView(ByVal DBNumber As Integer)
        Dim sql As String
        sql = "IF EXISTS (SELECT * FROM sys.views WHERE name = 'WarehouseReceipts' ) DROP VIEW WarehouseReceipts"
        GlobalSettings.Database.SQLNonQueryNoTimeout(sql)
        ' Object names cannot be passed as parameters. The Integer type limits the appended text
        ' to digits, for example 3 gives PelnoLioDB3.
        sql = "CREATE VIEW WarehouseReceipts as SELECT CustomerEntityID, SSNString FROM PelnoLioDB" & DBNumber & ".dbo.CustomerEntities"
        GlobalSettings.Database.SQLNonQueryNoTimeout(sql)
        Return True
    End Function
End Class
