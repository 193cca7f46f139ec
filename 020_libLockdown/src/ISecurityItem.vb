''' <summary>
''' An item that may be limited to one user or user group (User.IsAllowed); 0 allows everyone.
''' </summary>
Public Interface ISecurityItem
	Property AllowedUserID() As Integer
End Interface
