' Implements a Boolean equality condition for import actions: the constructor turns a
' space-separated list of match values into a Boolean array, and ValidateData passes when the
' resolved data equals any of them. The inherited Validate resolves the data and applies inversion
' before this class sees it, and GetValue from the multi-value base hands the Boolean back
' unchanged because the comparison type is Boolean. The IReleaseActionCondition properties expose
' the constructor inputs, with neutral values for the date and case settings this condition does
' not use.
Imports libLockdown.GenericImport
Imports libLockdown.modMisc
Imports System.Linq

Namespace GenericImport
    Public Class BooleanMatchCondition
        Inherits MultiValueFieldActionCondition
        Implements IReleaseActionCondition

        ''' <summary>
        '''  Array of values used in a logical OR matching operation
        ''' </summary>
        ''' <remarks></remarks>
        Private _MatchValues() As Boolean
        ''' <summary>
        ''' Keeps the list exactly as given so MatchValues can return the text the condition was
        ''' built from.
        ''' </summary>
        Private _sMatchValues As String

        ''' <summary>
        ''' Tokens are split on single spaces and converted with CType, so 'True False' gives {True,
        ''' False}; an empty token from a doubled space, or any text CType cannot read, throws
        ''' InvalidCastException.
        ''' </summary>
        Public Sub New(ByVal InvertResult As Boolean, ByVal ContinuationType As ContinuationTypes, ByVal PropertyName As String, ByVal DataType As Type, ByVal MatchValues As String, ByVal MultiValueFieldIndex As Integer)
            MyBase.New(InvertResult, ContinuationType, PropertyName, MultiValueFieldIndex, DataType, GetType(Boolean))
            Console.WriteLine("C-tor")
            Dim vals() = MatchValues.Split(" "c)
            Dim aMatchValues As New Collections.ArrayList
            For Each s As String In vals
                aMatchValues.Add(CType(s, Boolean))
            Next
            _MatchValues = aMatchValues.ToArray(GetType(Boolean))
            _sMatchValues = MatchValues
        End Sub

        Public ReadOnly Property ConditionType() As String Implements IReleaseActionCondition.ConditionType
            Get
                Return "BooleanMatchCondition"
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

        ''' <summary>
        ''' Not a date condition; Within is returned only to satisfy the interface.
        ''' </summary>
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

        Public ReadOnly Property IgnoreCase() As Boolean Implements IReleaseActionCondition.IgnoreCase
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        '''  Compares boolean or array of aboolean data against the match array
        ''' </summary>
        ''' <param name="Data"></param>
        ''' <returns>Returns True if data matches</returns>
        ''' <remarks></remarks>
        Protected Overrides Function ValidateData(ByVal Data As Object) As Boolean
            Dim rtn As Boolean = False
            If Data.GetType Is GetType(ActionData) Then
                Data = CType(Data, ActionData).GetValue(_DataType, _PropertyName)
            End If
            ' Only a single Boolean is accepted here; a Boolean array or any other type throws
            ' before matching.
            If Data.GetType IsNot GetType(Boolean) Then
                Throw New Exception("Invalid datatype for BooleanMatchCondition")
            End If

            ' NOTE this won't theoretically work against arrays because we should be using FirstOrDefault instead of the 
            ' default value of 0.  theoretically if you get an array of 1,2,3 your 0 wouldn't match if .Firstordefault
            ' returned a 1

            Dim val As Boolean = CType(GetValue(Data), Boolean)
            ' Logical OR over the match values: with {False} and data False the first comparison
            ' sets True and the loop stops, while with {True} and data False the result stays
            ' False.
            For Each i As Boolean In _MatchValues
                If val = i Then
                    rtn = True
                    Exit For
                End If
            Next
            Return rtn
        End Function
    End Class

End Namespace
