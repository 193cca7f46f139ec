' A property action that appends the parsed string to the target property's current value instead
' of replacing it. It also exposes its name, the property type and the property value as
' release-action data, so ActionList.SaveForLater can store it.
Imports libLockdown.GenericImport.ActionCondition
Imports libLockdown.GenericImport.ImportField
Imports System.Reflection

Namespace GenericImport
Public Class AppendPropertyAction
    Inherits PropertyAction
    Implements IEntityReleaseAction

    Public Sub New(ByVal ImportField As ImportField, ByVal PropertyName As String, ByVal DataType As System.Type, ByVal Conditions() As ActionCondition)
        MyBase.New(ImportField, PropertyName, DataType, Conditions, Nothing)
    End Sub

    Public ReadOnly Property ActionType() As String Implements IEntityReleaseAction.ActionType
        Get
            Return "AppendPropertyAction"
        End Get
    End Property

    Public ReadOnly Property ActionName() As String Implements IEntityReleaseAction.ActionName
        Get
            Return Me.Name
        End Get
    End Property

    Public ReadOnly Property DataValue1() As String Implements IEntityReleaseAction.DataValue1
        Get
            Return PropertyType.ToString
        End Get
    End Property

    Public ReadOnly Property DataValue2() As String Implements IEntityReleaseAction.DataValue2
        Get
            Return PropertyValue.ToString
        End Get
    End Property

    ''' <summary>
    ''' The parsed value must be a String, or this throws. The new value is current &amp; Value, so
    ''' "abc" followed by "def" gives "abcdef"; a Nothing current value concatenates as an empty
    ''' string.
    ''' </summary>
    Protected Overrides Sub SetPropertyValue(ByVal ImportProperty As PropertyInfo, ByVal Instance As Object, ByVal Value As Object)
        Try
            If Not _ImportField.ParsedValue.GetType Is GetType(String) Then
                Throw New Exception("Append Property must be a string")
            End If

            ImportProperty.SetValue(Instance, ImportProperty.GetValue(Instance, Nothing) & Value, Nothing)
        Catch ex As Exception
            ' The reflection type-mismatch message is matched by its exact text and replaced with
            ' one that names both types. Every other exception, including the string check above,
            ' is rethrown as it is.
            If ex.Message = "Object type cannot be converted to target type." Then
                Throw New Exception("Parsed property was of type " & _ImportField.ParsedValue.GetType.ToString & " but target property was type " & ImportProperty.PropertyType.ToString, ex)
            Else
                Throw ex
            End If
        End Try
    End Sub

End Class
End Namespace
