' Does nothing when executed. Its only effect comes from its conditions, which
' ActionList.ContainsValidAction can test by this type.
Imports libLockdown.GenericImport.ActionCondition
Imports libLockdown.GenericImport.ImportField

Namespace GenericImport
Public Class IgnoreRecordAction
    Inherits Action

    Public Sub New(ByVal ImportField As ImportField, ByVal Conditions() As ActionCondition)
        MyBase.New(ImportField, Conditions)

        ' Without conditions Validate always returns True, so at least one condition is required.
        ' A Nothing array throws here at Length.
        If Conditions.Length < 1 Then
            Throw New Exception("Ignore record action must have conditions.")
        End If
    End Sub

    Protected Overrides Sub ExecuteData(ByVal Data As Object)
        ' no data to execute
    End Sub

End Class
End Namespace
