' Implements an integer exclusion condition: the constructor parses a space-separated list of
' integers, and ValidateData passes only when the resolved value differs from every one of them, a
' logical AND of inequalities. Data arrives already resolved by the inherited Validate, which also
' applies any inversion, and the multi-value base's GetValue selects the configured element when
' the data is an array. The IReleaseActionCondition properties return the original match text and
' index, and neutral values for date and case settings.
Imports libLockdown.GenericImport
Imports libLockdown.modMisc
Imports System.Linq

Namespace GenericImport
    Public Class IntNoMatchCondition
        Inherits MultiValueFieldActionCondition
        Implements IReleaseActionCondition

        ''' <summary>
        '''  Array of values used in a logical AND matching operation
        ''' </summary>
        ''' <remarks></remarks>
        Private _MatchValues() As Integer

        Private _sMatchValues As String

        Public ReadOnly Property ConditionType() As String Implements IReleaseActionCondition.ConditionType
            Get
                Return "IntNoMatchCondition"
            End Get
        End Property

        Public ReadOnly Property MatchValues() As String Implements IReleaseActionCondition.MatchValues
            Get
                Return _sMatchValues
            End Get
        End Property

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
        ''' Split on single spaces and converted with CType; a token that is not an integer,
        ''' including an empty one, throws InvalidCastException.
        ''' </summary>
        Public Sub New(ByVal InvertResult As Boolean, ByVal ContinuationType As ContinuationTypes, ByVal PropertyName As String, ByVal DataType As Type, ByVal MatchValues As String, ByVal MultiValueFieldIndex As Integer)
            MyBase.New(InvertResult, ContinuationType, PropertyName, MultiValueFieldIndex, DataType, GetType(Integer))
            Dim vals() = MatchValues.Split(" "c)
            Dim aMatchValues As New Collections.ArrayList
            For Each s As String In vals
                aMatchValues.Add(CType(s, Integer))
            Next
            _MatchValues = aMatchValues.ToArray(GetType(Integer))
            _sMatchValues = MatchValues
        End Sub

        Protected Overrides Function ValidateData(ByVal Data As Object) As Boolean
            Dim rtn As Boolean = False
            If Data.GetType Is GetType(ActionData) Then
                Data = CType(Data, ActionData).GetValue(_DataType, _PropertyName)
            End If
            ' Integer and Integer() are always accepted, Long and Long() only while _ConvertLongs
            ' is True; anything else throws.
            If (Data.GetType IsNot GetType(Integer) AndAlso Data.GetType IsNot GetType(Integer()) _
                AndAlso (Not Me._ConvertLongs OrElse Data.GetType IsNot GetType(Long) AndAlso Data.GetType IsNot GetType(Long()))) Then
                Throw New Exception("Invalid datatype for IntNoMatch Condition")
            End If

            ' NOTE this won't theoretically work against arrays because we should be using FirstOrDefault instead of the 
            ' default value of 0.  theoretically if you get an array of 1,2,3 your 0 wouldn't match if .Firstordefault
            ' returned a 1

            Dim val As Integer = CType(GetValue(Data), Integer)
            ' The result starts False, but the split always yields at least one value, so the loop
            ' decides it: any inequality sets True, and the first equal value sets False and
            ' stops.
            For Each i As Integer In _MatchValues
                If val <> i Then
                    rtn = True
                Else
                    rtn = False
                    Exit For
                End If
            Next
            ' Example: values {3, 7} and data 5 give True; data 7 gives False at the second value.
            Return rtn
        End Function
    End Class

End Namespace
