Imports System.Text.RegularExpressions

Namespace GenericImport

    Public Class DelimitedRecordSplitter
        Inherits RecordSplitter

        Private _Delimiter As String = ";"
        Private _TextDelimiter As Char = Nothing
        Private _Pattern As String

        Private _SplitRegex As System.Text.RegularExpressions.Regex

#Region " Initialization "
        Public Sub New(ByVal Delimiter As String, ByVal TextDelimiter As Char)
            'Convert delimiters to designated values, containing arbitrary text, to a predictable format that has valid regex chars
            _TextDelimiter = System.Text.RegularExpressions.Regex.Escape(TextDelimiter)
            ' Escaped so characters such as "|" or "." split literally and not as regex syntax.
            _Delimiter = System.Text.RegularExpressions.Regex.Escape(Delimiter)

            ' With a text delimiter, a column delimiter splits only when an even number of text
            ' delimiters follow it, which means it is outside quoted text. With "," and a double
            ' quote, a,"b,c",d gives a / "b,c" / d.
            If Not _TextDelimiter = Nothing Then
                'The setup of this regex is: split columns with the Delimiter only if the Delimiter is outside any char string.
                _Pattern = _Delimiter & "(?=(?:[^" & _TextDelimiter & "]*" & _TextDelimiter & "[^" & _TextDelimiter & "]*" & _TextDelimiter & ")*(?![^" & _TextDelimiter & "]*" & _TextDelimiter & "))"
            Else
                _Pattern = _Delimiter
            End If

            'Initialize the regex
            _SplitRegex = New Regex(_Pattern)
        End Sub
#End Region

#Region " Overriden Methods "
        'Splits specified record.
        Public Overrides Function SplitRecord(ByVal RecordData As String) As String()
            ' Adjacent delimiters yield empty fields. An empty record yields one empty field.
            Dim arrResult() As String = _SplitRegex.Split(RecordData)
            'Removes the delimiters
            If Not _TextDelimiter = String.Empty Then
                ' Trim strips every leading and trailing text delimiter, not just one pair, and
                ' leaves inner ones in place.
                For intCounter As Integer = 0 To arrResult.Length - 1
                    'Remove the delimiter only if present.
                    arrResult(intCounter) = arrResult(intCounter).Trim(_TextDelimiter)
                Next
            End If

            Return arrResult
        End Function
#End Region

    End Class
End Namespace
