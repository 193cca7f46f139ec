' CInt conversion: non-numeric text throws, and "2.5" rounds to 2.
Namespace GenericImport
    Public Class IntParser
        Inherits FieldParser

        Public Overrides Function Parse(ByVal Data As String) As Object
            Return CInt(Data)
        End Function
    End Class
End Namespace
