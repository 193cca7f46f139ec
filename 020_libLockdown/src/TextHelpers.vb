''' <summary>
''' Doubles every single quote, so O'Neil becomes O''Neil; an empty string returns Nothing.
''' </summary>
Public Class TextHelpers
    Public Shared Function EscapeQuotes(Str As String) As String
        If Str.Length > 0 Then
            Return Str.Replace("'", "''")
        Else
            Return Nothing
        End If
    End Function
End Class
