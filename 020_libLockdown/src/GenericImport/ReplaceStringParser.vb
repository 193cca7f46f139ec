' Applies a regular-expression replacement to the field, optionally ignoring case.
Imports System.Text.RegularExpressions

Namespace GenericImport
    Public Class ReplaceStringParser
        Inherits FieldParser

        Private _OldString As String
        Private _NewString As String
        Private _IgnoreCase As Boolean

        Public Sub New(ByVal OldString As String, ByVal NewString As String, ByVal IgnoreCase As Boolean)
            _OldString = OldString
            _NewString = NewString
            _IgnoreCase = IgnoreCase
        End Sub

        Public Overrides Function Parse(ByVal Data As String) As Object
            Dim Output As String
            If _IgnoreCase Then
                ' OldString is a pattern, not literal text, and NewString may use substitutions;
                ' e.g. "\s+" with " " turns "A   B" into "A B", and "." would match any character.
                Output = Regex.Replace(Data, _OldString, _NewString, RegexOptions.IgnoreCase)
            Else
                Output = Regex.Replace(Data, _OldString, _NewString)
            End If
            Return Output
        End Function
    End Class
End Namespace
