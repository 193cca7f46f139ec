' Passes the field text through unchanged, Nothing included, with no trimming.
Namespace GenericImport
    Public Class StringParser
        Inherits FieldParser

        Public Overrides Function Parse(ByVal Data As String) As Object
            Return Data
        End Function
    End Class
End Namespace
