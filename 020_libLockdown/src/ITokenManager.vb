''' <summary>
''' Marks a service contract whose implementations carry the site's web service credentials
''' themselves (the wrappers inherit WSTokenManager), so its calls take no credential arguments.
''' </summary>
Public Interface ITokenManager
End Interface
