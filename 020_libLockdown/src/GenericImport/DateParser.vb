' Converts one text field to a Date using a fixed format string and the invariant culture, and can
' return a default date instead of throwing when parsing fails.
Namespace GenericImport
    Public Class DateParser
        Inherits FieldParser

        Private _FormatString As String
        Private _UseDefaultOnParseError As Boolean

        Public Sub New(ByVal FormatString As String, ByVal UseDefaultOnParseError As Boolean)
            _FormatString = FormatString
            _UseDefaultOnParseError = UseDefaultOnParseError
        End Sub
        Public Overrides Function Parse(ByVal Data As String) As Object
            ' Preset to 1 Jan 1900, so any failure the catch swallows, including a Nothing input,
            ' returns this date.
            Dim OutVal As New Date(1900, 1, 1)
            If Not Data Is Nothing Then Data = Data.Trim
            Try
                OutVal = Date.ParseExact(Data, _FormatString, System.Globalization.CultureInfo.InvariantCulture)
            Catch ex As Exception
                ' A bare Throw rethrows the original exception with its stack trace kept.
                If Not _UseDefaultOnParseError Then Throw
            End Try
            Return OutVal
        End Function
    End Class
End Namespace
