' Stand-in for the report engine: the style-sheet rules that reports add to their StyleSheet.
Namespace DDCssLib

    ''' <summary>One named style: CSS-like declarations, optionally based on another rule.</summary>
    Public Class StyleSheetRule
        Public Property Declarations As String
        Public Property Name As String
        Public Property BasedOn As String

        Public Sub New(declarations As String, name As String)
            Me.New(declarations, name, "")
        End Sub

        Public Sub New(declarations As String, name As String, basedOn As String)
            Me.Declarations = If(declarations, "")
            Me.Name = name
            Me.BasedOn = basedOn
        End Sub
    End Class

    Public Class StyleSheet
        Inherits List(Of StyleSheetRule)
    End Class

End Namespace
