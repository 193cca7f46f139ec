' Fetches a URL through the GenericProxy client, which returns a string, and re-wraps that string
' as a MemoryStream so callers can read it like any other stream.
Imports System.IO, System.Net, System.Text, System.Web.Services.Protocols

Public Class GenericProxyWrapper
    Inherits WSTokenManager
    Implements IGenericProxyService

    Private _WS As GenericProxy.GenericProxy

    Public Sub New(Client As GenericProxy.GenericProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub

    Public Function GetHttpStream(Token As String, URL As String) As MemoryStream Implements IGenericProxyService.GetHttpStream
        Dim ByteStrings = _WS.GetHttpStream(Token, URL, GetServiceAnswerComponents(Of GenericProxy.AnswerComponents)(Creds))
        ' UTF-8 encodes every character of the string, so no character is replaced with '?'.
        Dim ByteArray() As Byte = Encoding.UTF8.GetBytes(ByteStrings)
        ' The stream wraps the byte array directly and starts at position 0, so callers can read
        ' it without seeking; a Nothing string from the client throws in GetBytes before this
        ' point.
        Dim ReadStream As New IO.MemoryStream(ByteArray)
        Return ReadStream
    End Function

End Class
