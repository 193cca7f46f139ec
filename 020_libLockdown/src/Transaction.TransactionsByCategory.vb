''' <summary>
''' Defines the direction flag and the row structure for the transactions-by-category report.
''' </summary>
Public Enum TransactionsByCategoryType
    ToInmate
    FromInmate
    Neither
End Enum

Public Structure TransactionsByCategoryReportData
    Dim ResidentID As String
    Dim TransactionName As String
    Dim Amount As Long
    Dim ResidentName As String
    Dim ResidentLocation As String
    Dim TransactionDate As String
    Dim TransactionComment As String
    Dim StationNumber As Integer
    Dim OfficerName As String
    ''' <summary>
    ''' Holds the direction enum rather than a Boolean, so Neither is also possible.
    ''' </summary>
    Dim ToInmate As TransactionsByCategoryType
    Dim TransactionID As Long
    Dim TransactionType As Transaction.TransactionType
End Structure
