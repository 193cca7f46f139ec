' Implements an integer 'less than' condition: a space-separated list of integers is parsed once
' at construction, and ValidateData passes when the resolved value is below at least one of them,
' in effect below the largest. Data reaches ValidateData after the inherited Validate has resolved
' it and handled inversion. GetValue from the multi-value base takes the element at the configured
' index when the data is an array.
Namespace GenericImport
    ''' <summary>
    ''' Returns true if the data value is Less than any of the match values
    ''' </summary>
    ''' <remarks>The data value must be an integer or array of integers</remarks>
    Public Class IntLessThanCondition
        Inherits MultiValueFieldActionCondition
        Implements IReleaseActionCondition

        Private _MatchValues() As Integer
        Private _sMatchValues As String

        Public ReadOnly Property ConditionType() As String Implements IReleaseActionCondition.ConditionType
            Get
                Return "IntLessThanCondition"
            End Get
        End Property

        Public ReadOnly Property MatchValues() As String Implements IReleaseActionCondition.MatchValues
            Get
                Return _sMatchValues
            End Get
        End Property

        ''' <summary>
        ''' Reports the array index the multi-value base uses to pick an element from array data.
        ''' </summary>
        Public ReadOnly Property MultiValueFieldIndex() As Integer Implements IReleaseActionCondition.MultiValueFieldIndex
            Get
                Return MultiValueIndex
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

        ''' <summary>
        ''' Construction fails with InvalidCastException on any token CType cannot turn into an
        ''' Integer, including the empty token a doubled space leaves.
        ''' </summary>
        Public Sub New(ByVal InvertResult As Boolean, ByVal ContinuationType As ContinuationTypes, ByVal PropertyName As String, ByVal DataType As Type, ByVal MatchValues As String, ByVal MultiValueFieldIndex As Integer)
            MyBase.New(InvertResult, ContinuationType, PropertyName, MultiValueFieldIndex, DataType, GetType(Integer))

            Dim vals() = MatchValues.Split(" "c)
            Dim aMatchValues As New Collections.ArrayList
            For Each s As String In vals
                aMatchValues.Add(CType(s, Integer))
            Next
            _MatchValues = aMatchValues.ToArray(GetType(Integer))
            ' The raw text is kept so MatchValues returns it unchanged.
            _sMatchValues = MatchValues
        End Sub

        Protected Overrides Function ValidateData(ByVal Data As Object) As Boolean
            Dim rtn As Boolean = False
            If Data.GetType Is GetType(ActionData) Then
                Data = CType(Data, ActionData).GetValue(_DataType, _PropertyName)
            End If
            ' Accepted types are Integer, Integer(), and, while _ConvertLongs is True, Long and
            ' Long(); a Long outside the Integer range later makes the CType conversion throw
            ' OverflowException.
            If (Data.GetType IsNot GetType(Integer) AndAlso Data.GetType IsNot GetType(Integer()) _
                AndAlso (Not Me._ConvertLongs OrElse Data.GetType IsNot GetType(Long) AndAlso Data.GetType IsNot GetType(Long()))) Then
                Throw New Exception("Invalid datatype for IntLessThan Condition")
            End If

            ' NOTE this won't theoretically work against arrays because we should be using FirstOrDefault instead of the 
            ' default value of 0.  theoretically if you get an array of 1,2,3 your 0 wouldn't match if .Firstordefault
            ' returned a 1

            Dim val As Integer = CType(GetValue(Data), Integer)
            ' Example: match values {5, 50} and data 30 give True at 50; data 50 gives False since
            ' neither 50 < 5 nor 50 < 50 holds.
            For Each i As Integer In _MatchValues
                If val < i Then
                    rtn = True
                    Exit For
                End If
            Next
            Return rtn
        End Function
    End Class
End Namespace
