''' <summary>
''' Holds a logical operator (and, or, and-not) with an ID and ParentID value.
''' </summary>
Public Structure SearchParameterGroup
  Public Enum LogicalOperationEnum
    AndOperation
    OrOperation
    AndNotOperation
  End Enum
  Public Logical As LogicalOperationEnum
  Public ID As Long
  Public ParentID As Long
End Structure
