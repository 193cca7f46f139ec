''' <summary>
''' Holds one customer update's result code and error message in shared, process-wide fields.
''' </summary>
Public Class TurnkeyResponse
    Public Enum CustomerUpdateResponses
        Success = 0
        Failure = 1
        Duplicate = 2
    End Enum

    Public Shared CustomerResponse As CustomerUpdateResponses
    Public Shared ErrorMessage As String
End Class
