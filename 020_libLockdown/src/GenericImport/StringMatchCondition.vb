' A condition that passes when a string read from the data equals any word in a space-separated
' list of match values. It also describes itself through IReleaseActionCondition, so
' ActionList.SaveForLater can store it. The date-related members return fixed values, and
' MultiValueFieldIndex and IgnoreCase report 0 and False whatever the constructor was given.
Namespace GenericImport
Public Class StringMatchCondition
    Inherits MultiValueFieldActionCondition
    Implements IReleaseActionCondition

    Dim _MatchValues() As String
    Dim _sMatchValues As String
    Dim _IgnoreCase As Boolean

    Public ReadOnly Property CaseIgnore() As Boolean
        Get
            Return _IgnoreCase
        End Get
    End Property

    Public ReadOnly Property ConditionType() As String Implements IReleaseActionCondition.ConditionType
        Get
            Return "StringMatchCondition"
        End Get
    End Property

    Public ReadOnly Property MatchValues() As String Implements IReleaseActionCondition.MatchValues
        Get
            Return _sMatchValues
        End Get
    End Property

    ''' <summary>
    ''' Always returns 0, the Integer default. The index given to the constructor goes only to the
    ''' base class.
    ''' </summary>
    Public ReadOnly Property MultiValueFieldIndex() As Integer Implements IReleaseActionCondition.MultiValueFieldIndex
        Get
            Dim retval As Integer
            retval = retval
            Return retval
        End Get
    End Property

    Public ReadOnly Property DateMatchType() As DateMatchCondition.DateMatchType Implements IReleaseActionCondition.DateMatchType
        Get
            Return DateMatchCondition.DateMatchType.Within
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

    ''' <summary>
    ''' Reports False to the stored release record. The comparison in ValidateData uses the
    ''' constructor's value, which CaseIgnore returns.
    ''' </summary>
    Public ReadOnly Property IgnoreCase() As Boolean Implements IReleaseActionCondition.IgnoreCase
        Get
            Return False
        End Get
    End Property

    Public Sub New(ByVal InvertResult As Boolean, ByVal ContinuationType As ContinuationTypes, ByVal PropertyName As String, ByVal DataType As System.Type, ByVal MatchValues As String, ByVal IgnoreCase As Boolean, ByVal MultiValueFieldIndex As Integer)
        MyBase.New(InvertResult, ContinuationType, PropertyName, MultiValueFieldIndex, DataType, GetType(String))

        ' Splits on single spaces, so "Red Blue" gives {"Red", "Blue"}, and a match value cannot
        ' itself contain a space. Two adjacent spaces produce an empty entry, which matches an
        ' empty test value.
        _MatchValues = MatchValues.Split(New Char() {" "c})
        _sMatchValues = MatchValues
        _IgnoreCase = IgnoreCase
    End Sub

    Protected Overrides Function ValidateData(ByVal Data As Object) As Boolean
        Dim retval As Boolean = False
        ' Given an ActionData, the value is read by name from the object of _DataType. The name
        ' can be a property or an allowed function.
        If Data.GetType Is GetType(ActionData) Then
            Data = CType(Data, ActionData).GetValue(_DataType, _PropertyName)
        End If
        If Data.GetType IsNot GetType(String) AndAlso Not Data.GetType Is GetType(String()) Then
            Throw New Exception("Invalid datatype for StringMatch Condition")
        End If
        Dim TestValue As String = CType(GetValue(Data), String)
        For Each s As String In _MatchValues
            ' String.Compare with the ignore-case flag uses the current culture. The first equal
            ' entry ends the loop, and no match returns False.
            If String.Compare(TestValue, s, _IgnoreCase) = 0 Then
                retval = True
                Exit For
            End If
        Next
        Return retval
    End Function

End Class
End Namespace
