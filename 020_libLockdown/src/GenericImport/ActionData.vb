' Holds the objects one import record works on, keyed by their exact runtime type, so that actions
' and conditions can fetch them by type. Conditions also use it to read a named property, or a
' method on the allow-list, from one of those objects through reflection. The ImportField property
' is set and cleared by Action.Execute around each action.
Imports System.Reflection

Namespace GenericImport
Public Class ActionData

    Private _ImportField As ImportField

    Private _DataObjects() As Object
    Private _DataHash As New Hashtable
    ''' <summary>
    ''' These are the only method names GetValue(Type, String) will invoke when no property of that
    ''' name exists.
    ''' </summary>
    Private AllowedFunctions() As String = New String() {"GetTotalDebt", "GetPrimaryAccountBalance", "GetTotalBalance"}

    Public ReadOnly Property DataObjects() As Object()
        Get
            Return _DataObjects
        End Get
    End Property

    Public ReadOnly Property DataHash() As Hashtable
        Get
            Return _DataHash
        End Get
    End Property

    Public Sub New(ByVal ParamArray DataObjects() As Object)
        _DataObjects = DataObjects
        For Each o As Object In _DataObjects
            ' Keys are exact runtime types, so a subclass instance is not found by a lookup on its
            ' base type. A Nothing element throws at GetType.
            If Not _DataHash.ContainsKey(o.GetType) Then
                _DataHash.Add(o.GetType, o)
            Else
                Throw New Exception("ActionData can only accept one data object of any type")
            End If
        Next
    End Sub

    Public Property ImportField() As ImportField
        Get
            Return _ImportField
        End Get
        Set(ByVal Value As ImportField)
            Me._ImportField = Value
        End Set
    End Property

    Public Function GetValue(ByVal Type As System.Type) As Object
        ' The Hashtable indexer returns Nothing for a missing key. This check turns that into an
        ' exception that names the type.
        If _DataHash(Type) Is Nothing Then
            Throw New Exception("Could not find an object of type " & Type.ToString)
        End If

        Return _DataHash(Type)
    End Function

    Public Function GetValue(ByVal Type As System.Type, ByVal PropertyName As String) As Object
        Dim retval As Object
        Dim PropInfo As PropertyInfo
        Dim FuncInfo As MethodInfo
        ' A public property wins over a method of the same name. A name that is neither a property
        ' nor on the allow-list leaves retval as Nothing.
        PropInfo = Type.GetProperty(PropertyName)
        If PropInfo Is Nothing Then
            For Each s As String In AllowedFunctions
                If s = PropertyName Then
                    FuncInfo = Type.GetMethod(PropertyName, New System.Type() {})
                    retval = FuncInfo.Invoke(_DataHash(Type), Nothing)
                End If
            Next
        Else
            retval = PropInfo.GetValue(_DataHash(Type), Nothing)
        End If
        Return retval
    End Function

End Class
End Namespace
