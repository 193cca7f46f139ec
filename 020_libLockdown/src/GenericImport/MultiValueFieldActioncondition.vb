Imports libLockdown.GenericImport
Imports System.Reflection

Namespace GenericImport
    ''' <summary>
    ''' Base class for conditions validating against data that is comprised of an array of items
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class MultiValueFieldActionCondition
        Inherits ActionCondition


        ''' <summary>
        ''' Zero-based position of the element to compare when the data is an array. Scalar data
        ''' ignores it.
        ''' </summary>
        Protected _MultiValueFieldIndex As Integer
        Protected _CompareDataType As Type
        ''' <summary>
        ''' Returns the multivalue index associated with the condition
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Public ReadOnly Property MultiValueIndex() As Integer
            Get
                Return _MultiValueFieldIndex
            End Get
        End Property


        ''' <summary>
        ''' Used by subclasses to access a nested item in a collection.
        ''' </summary>
        ''' <param name="Data">An array of string</param>
        ''' <remarks></remarks>
        Protected Function GetValue(ByVal Data As Object) As Object
            ' AndAlso binds tighter than OrElse, so this accepts either the exact compare type, or
            ' a Long while _ConvertLongs is on and the compare type is Integer. Such values are
            ' returned unchanged, and the caller's CType narrows a Long.
            If Data.GetType Is _CompareDataType OrElse _ConvertLongs AndAlso (Data.GetType Is GetType(Long) And _CompareDataType Is GetType(Integer)) Then
                Return Data
            ElseIf Data.GetType.IsArray Then
                Dim InArray As Array = CType(Data, Array)
                ' An empty array or an index past the end yields CreateInstance on the executing
                ' assembly. Types such as Int32 or Boolean are not found there, so Nothing comes
                ' back and the callers' CType turns it into 0 or False.
                If InArray.Length = 0 OrElse _MultiValueFieldIndex > (InArray.Length - 1) Then
                    Return Reflection.Assembly.GetExecutingAssembly.CreateInstance(_CompareDataType.FullName)
                Else
                    ' A negative index is not range-checked and throws here.
                    Return CType(Data, Array)(_MultiValueFieldIndex)
                End If
            ElseIf Data.GetType Is GetType(ActionData) Then
                Dim actd As ActionData = CType(Data, ActionData)
                ' ActionData is asked for the compare type without a property name.
                Return actd.GetValue(_CompareDataType)
            Else
                Return Reflection.Assembly.GetExecutingAssembly.CreateInstance(_CompareDataType.FullName)
            End If
        End Function

        ''' <summary>
        ''' Subclasses can specify datatype to be used when comparing data to condition criteria
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Public ReadOnly Property ComparisonDataType() As Type
            Get
                Return _CompareDataType
            End Get
        End Property


        Public Sub New(ByVal InvertResult As Boolean, ByVal ContinuationType As ContinuationTypes, ByVal PropertyName As String, ByVal MultiValueFieldIndex As Integer, ByVal DataType As Type, ByVal CompareDataType As Type)
            MyBase.New(InvertResult, ContinuationType, PropertyName, DataType)
            _MultiValueFieldIndex = MultiValueFieldIndex
            _CompareDataType = CompareDataType
        End Sub

    End Class
End Namespace
