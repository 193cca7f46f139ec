''' <summary>
''' One recorded change to a named setting at a given priority and ID, with its old and new values.
''' </summary>
Public Class RegistryHistory
    Public Property RegistryHistoryID As Integer
    Public Property Name As String
    Public Property ID As Integer
    Public Property Priority As Registry.Priority
    Public Property OldValue As String
    Public Property NewValue As String
    Public Property UserName As String
    Public Property DateChanged As Date
    Public Property StationID As Integer
End Class
