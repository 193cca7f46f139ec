' Implements a string condition that passes when the resolved data, a single string or a string
' array, equals the one configured match value. The inherited Validate resolves the field data and
' applies inversion before ValidateData runs, and the IgnoreCase constructor argument decides
' whether the comparison ignores case. The interface properties report the match value and use -1
' as the multi-value index, since this class does not select array elements.
Imports libLockdown.GenericImport

Namespace GenericImport
    ''' <summary>
    ''' Matches a string value against a string or array of strings
    ''' </summary>
    ''' <remarks>The data provided must be of type string or string[]</remarks>
    Public Class StringListMatchCondition
        Inherits ActionCondition
        Implements IReleaseActionCondition

        Private _MatchValue As String
        ''' <summary>
        ''' Set once by the constructor and read in ValidateData and CaseIgnore.
        ''' </summary>
        Private _IgnoreCase As Boolean

        Public ReadOnly Property CaseIgnore() As Boolean
            Get
                Return _IgnoreCase
            End Get
        End Property

        Public ReadOnly Property ConditionType() As String Implements IReleaseActionCondition.ConditionType
            Get
                Return "StringListMatchCondition"
            End Get
        End Property

        Public ReadOnly Property MatchValues() As String Implements IReleaseActionCondition.MatchValues
            Get
                Return _MatchValue
            End Get
        End Property

        ''' <summary>
        ''' -1 marks that no array index applies; array data is searched as a whole.
        ''' </summary>
        Public ReadOnly Property MultiValueFieldIndex() As Integer Implements IReleaseActionCondition.MultiValueFieldIndex
            Get
                Return -1
            End Get
        End Property

        Public ReadOnly Property DateMatchType() As DateMatchCondition.DateMatchType Implements IReleaseActionCondition.DateMatchType
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property DateTimespan() As String Implements IReleaseActionCondition.DateTimespan
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property BaseDate() As String Implements IReleaseActionCondition.BaseDate
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property IgnoreCase() As Boolean Implements IReleaseActionCondition.IgnoreCase
            Get
                Return False
            End Get
        End Property

        Public Sub New(ByVal InvertResult As Boolean, ByVal ContinuationType As ContinuationTypes, ByVal PropertyName As String, ByVal DataType As Type, ByVal MatchValue As String, ByVal IgnoreCase As Boolean)
            MyBase.New(InvertResult, ContinuationType, PropertyName, DataType)
            _MatchValue = MatchValue
            _IgnoreCase = IgnoreCase
        End Sub

        ''' <summary>
        '''  Compares string or array of string data against the matchstring
        ''' </summary>
        ''' <param name="Data"></param>
        ''' <returns>Returns True if data matches</returns>
        ''' <remarks></remarks>
        Protected Overrides Function ValidateData(ByVal Data As Object) As Boolean
            Dim rtn As Boolean = False
            If Data.GetType Is GetType(ActionData) Then
                Data = CType(Data, ActionData).GetValue(_DataType, _PropertyName)
            End If
            ' Any type other than String or String() throws, so numbers must be supplied as text.
            If Data.GetType IsNot GetType(String) AndAlso Data.GetType IsNot GetType(String()) Then
                Throw New Exception("Invalid datatype for StringListMatch Condition")
            End If
            ' A single string is wrapped in a one-element array so one loop handles both shapes.
            If Data.GetType Is GetType(String) Then
                Data = New String() {CType(Data, String)}
            End If
            For Each s As Object In CType(Data, IEnumerable)
                ' String.Compare with a Boolean uses the current culture and returns 0 on
                ' equality; for example, data {'abc', 'DEF'} and match 'def' pass only when
                ' _IgnoreCase is True.
                If String.Compare(CType(s, String), _MatchValue, _IgnoreCase) = 0 Then
                    rtn = True
                    Exit For
                End If
            Next
            ' An empty array leaves the result False.
            Return rtn
        End Function
    End Class
End Namespace
