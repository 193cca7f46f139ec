''' <summary>
''' Exposes the read-only settings of one match condition: type, match values, field index, date
''' matching and case handling.
''' </summary>
Public Interface IReleaseActionCondition

    ReadOnly Property ConditionType() As String

    ReadOnly Property MatchValues() As String

    ReadOnly Property MultiValueFieldIndex() As Integer

    ReadOnly Property DateMatchType() As GenericImport.DateMatchCondition.DateMatchType

    ReadOnly Property DateTimespan() As String

    ReadOnly Property BaseDate() As String

    ReadOnly Property IgnoreCase() As Boolean

End Interface
