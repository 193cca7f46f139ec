' Wraps a field value in a fixed template, replacing every {FIELD} marker with the raw data.
Namespace GenericImport
    Public Class CustomStringParser
        Inherits FieldParser

        Private _FormatString As String
        Public Const ReplaceFieldString As String = "{FIELD}"

        Public Sub New(ByVal FormatString As String)
            _FormatString = FormatString
            If _FormatString.IndexOf(ReplaceFieldString) = -1 Then Throw New Exception("Invalid format string")
        End Sub

        Public Overrides Function Parse(ByVal Data As String) As Object
            Dim Output As String = _FormatString
            ' Example: template "ID-{FIELD}" with data "42" gives "ID-42".
            Output = Output.Replace(ReplaceFieldString, Data)
            Return Output
        End Function
    End Class
End Namespace
