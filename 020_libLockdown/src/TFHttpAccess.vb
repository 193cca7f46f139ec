''' <summary>
''' The names the posting export formats are shown under.
''' </summary>
Public Class TFHttpAccess
    Public Const SummitFormat As String = "Summit"
End Class
