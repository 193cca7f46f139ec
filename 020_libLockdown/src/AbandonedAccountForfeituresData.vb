''' <summary>
''' One released resident's account of the abandoned account forfeiture spreadsheet. Amounts are in
''' cents.
''' </summary>
Public Class AbandonedAccountForfeituresData
    Public Property ResidentID As String
    Public Property Name As String
    Public Property Balance As Long
    Public Property DebtOwed As Long
    Public Property ReleaseBalance As Long
    Public Property Address As String
    Public Property City As String
    Public Property State As String
    Public Property Zip As String
    Public Property ReleaseDate As Date
    Public Property DateOfBirth As Date
End Class
