' Contract for fetching a URL through the proxy as an in-memory stream.
Imports System.IO

Public Interface IGenericProxyService : Inherits ITokenManager

    Function GetHttpStream(Token As String, URL As String) As MemoryStream

End Interface
