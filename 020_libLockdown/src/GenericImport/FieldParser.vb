' Base for converting one raw string field into a typed value.
Namespace GenericImport
    Public MustInherit Class FieldParser

        Public MustOverride Function Parse(ByVal Data As String) As Object

    End Class
End Namespace
