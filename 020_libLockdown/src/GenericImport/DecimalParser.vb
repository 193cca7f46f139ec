' Turns a trimmed numeric string into a Decimal using a named rounding mode, of which
' "MoneyRounding" is the only one accepted.
Namespace GenericImport
    Public Class DecimalParser
        Inherits FieldParser

        Private _FormatString As String

        Public Sub New(ByVal FormatString As String)
            _FormatString = FormatString
        End Sub

        Public Overrides Function Parse(ByVal Data As String) As Object
            Dim OutVal As Decimal = 0D
            If Not Data Is Nothing Then Data = Data.Trim

            Select Case _FormatString
                Case "MoneyRounding"
                    ' Scales to cents before MoneyRounding and back, e.g. "12.345" passes 1234.5
                    ' to it and its result is divided by 100.
                    OutVal = MoneyRounding(CDbl(Data) * 100) / 100
                Case Else
                    Throw New Exception("NameParser: Invalid Decimal Format")
            End Select
            Return OutVal
        End Function
    End Class
End Namespace
