' Holds the last Telmate purchase or refund outcome and message in shared fields.
Imports libLockdown
Namespace Global.libLockdown
Public Class TelmateResponse
  Enum CustomerUpdateResponses
    Success
    Failure
    Duplicate
  End Enum
  Public Shared CustomerResponse As CustomerUpdateResponses
  Public Shared ErrorMessage As String
End Class
End Namespace
