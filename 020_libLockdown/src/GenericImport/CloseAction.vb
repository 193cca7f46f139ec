' Closes the record's FinancialEntity when it is still active. It accepts either the entity itself
' or an ActionData that holds one.
Imports libLockdown.GenericImport.ActionCondition
Imports libLockdown.GenericImport.ImportField

Namespace GenericImport
Public Class CloseAction
    Inherits Action

    Public Sub New(ByVal ImportField As ImportField, ByVal Conditions() As ActionCondition)
        MyBase.New(ImportField, Conditions)
    End Sub

    Protected Overrides Sub ExecuteData(ByVal Data As Object)
        If Data.GetType IsNot GetType(FinancialEntity) Then
            If Data.GetType Is GetType(ActionData) Then
                Data = CType(Data, ActionData).GetValue(GetType(FinancialEntity))
            Else
                Throw New Exception("Data for CloseAction must be of type FinancialEntity")
            End If
        End If

        Dim fe As FinancialEntity = CType(Data, FinancialEntity)

        ' An inactive entity is left as it is, so running the action again does not call
        ' CloseEntity again.
        If fe.IsActive Then
            fe.CloseEntity()
        End If

    End Sub

End Class
End Namespace
