' Splits the field on any of the delimiter characters; adjacent delimiters yield empty entries,
' e.g. "a,,b" split on ',' gives a, an empty string, b.
Namespace GenericImport
    Public Class SplitStringParser
        Inherits FieldParser

        Private _Delimiter() As Char

        Public Sub New(ByVal Delimiter() As Char)
            _Delimiter = Delimiter
        End Sub

        Public Overrides Function Parse(ByVal Data As String) As Object
            Return Data.Split(_Delimiter)
        End Function
    End Class
End Namespace
