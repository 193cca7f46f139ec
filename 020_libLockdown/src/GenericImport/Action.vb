' Runs one step of a record import, gated by an ordered list of conditions. Execute attaches this
' action's import field to the shared ActionData, tests the conditions against that ActionData,
' calls the subclass's ExecuteData only if they pass, and then detaches the field so the next
' action can attach its own. IsValid runs the same condition chain without executing anything. It
' tests either the caller's data or the field's parsed value, depending on whether the field is
' ImportField.Empty.
Namespace GenericImport
Public MustInherit Class Action
    Protected _ImportField As ImportField
    Private _Conditions() As ActionCondition
    Private _DataHash As New Hashtable

    Public ReadOnly Property ActionConditions() As ActionCondition()
        Get
            Return _Conditions
        End Get
    End Property

    Public Sub New(ByVal ImportField As ImportField, ByVal Conditions() As ActionCondition)
        _ImportField = ImportField
        _Conditions = Conditions
    End Sub

    Public Function IsValid(ByVal Data As Object) As Boolean
        Return Validate(GetValidationData(Data))
    End Function

    ''' <summary>
    ''' An empty condition array counts as passing. Otherwise the conditions are copied into a queue
    ''' so that ValidateValues can consume them one at a time.
    ''' </summary>
    Protected Function Validate(ByVal Data As Object) As Boolean
        Dim retval As Boolean
        If _Conditions.Length > 0 Then
            Dim conditionQueue As New Queue(_Conditions)
            retval = ValidateValues(True, conditionQueue, Data, ActionCondition.ContinuationTypes.And)
        Else
            retval = True
        End If
        Return retval
    End Function

    ''' <summary>
    ''' Combines the results right to left: c1 op1 (c2 op2 (c3 ...)). Each operator is the
    ''' ContinuationType of the condition before it, and the last condition's own ContinuationType
    ''' is never used. VB And/Or do not short-circuit, so every condition is evaluated. Example:
    ''' results T, F, T with c1 = Or and c2 = And give T Or (F And T) = True.
    ''' </summary>
    Private Function ValidateValues(ByVal PreviousValue As Boolean, ByVal ConditionQueue As Queue, ByVal Data As Object, ByVal Continuation As ActionCondition.ContinuationTypes) As Boolean
        Dim retval As Boolean

        Dim CurrentCondition As ActionCondition
        CurrentCondition = CType(ConditionQueue.Dequeue, ActionCondition)

        Select Case Continuation
            Case ActionCondition.ContinuationTypes.And
                If ConditionQueue.Count > 0 Then
                    retval = PreviousValue And ValidateValues(CurrentCondition.Validate(Data), ConditionQueue, Data, CurrentCondition.ContinuationType)
                Else
                    retval = PreviousValue And CurrentCondition.Validate(Data)
                End If
            Case ActionCondition.ContinuationTypes.Or
                If ConditionQueue.Count > 0 Then
                    retval = PreviousValue Or ValidateValues(CurrentCondition.Validate(Data), ConditionQueue, Data, CurrentCondition.ContinuationType)
                Else
                    retval = PreviousValue Or CurrentCondition.Validate(Data)
                End If
        End Select

        Return retval
    End Function

    Public Sub Execute(ByVal Data As ActionData)
        ' A field still attached means an earlier Execute on this ActionData did not reach the
        ' reset below. That happens when ExecuteData throws, because there is no Finally block.
        If Data.ImportField IsNot Nothing Then
            Throw New Exception("Import field was not properly cleaned up after action execution")
        End If
        Data.ImportField = _ImportField

        If Me.Validate(Data) Then
            Me.ExecuteData(Data)
        End If

        Data.ImportField = Nothing
    End Sub

    Protected MustOverride Sub ExecuteData(ByVal Data As Object)

    Private Function GetValidationData(ByVal Data As Object) As Object
        ' This is a reference comparison with the shared Empty field. Only that sentinel makes the
        ' caller's raw data the thing validated.
        If _ImportField Is ImportField.Empty Then
            Return Data
        End If

        Return _ImportField.ParsedValue
    End Function

End Class
End Namespace
