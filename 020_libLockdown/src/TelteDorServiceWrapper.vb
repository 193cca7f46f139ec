Imports libLockdown.TelteDorProxy
''' <summary>
''' Wraps the TelteDor proxy; the base class receives the transfer token and site code, and the
''' inherited Creds supply the answer components for each call.
''' </summary>
Public Class TelteDorServiceWrapper
    Inherits WSTokenManager
    Implements ITelteDorService

    Dim _WS As TelteDorProxy.TelteDorProxy
    Public Sub New(Client As TelteDorProxy.TelteDorProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub

    Public Function GetActiveResidents(Username As String, Password As String, SiteCode As String, EndPoint As String) As TelteDorProxy.TelteDorGetInmatesResponse Implements ITelteDorService.GetActiveResidents
        Dim Req As New TelteDorProxy.TelteDorRequest
        Req.Endpoint = EndPoint
        Req.Password = Password
        Req.SiteCode = SiteCode
        Req.Username = Username


        ' The proxy takes its connection details in one request object, while the service
        ' credentials travel as a separate argument built from the inherited Creds.
        Return _WS.GetInmates(Req, WSTokenManager.GetServiceAnswerComponents(Of TelteDorProxy.AnswerComponents)(Creds))
    End Function
End Class
