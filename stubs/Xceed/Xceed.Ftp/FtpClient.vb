' Stand-in for Xceed.Ftp (Xceed's FTP client), written from this program's callers (020 clPatch:
' fetching update files; 008 LockdownService.FTPTasks: sending phone-time files). Each transfer
' is a real FTP request through System.Net.FtpWebRequest. Only the members they call exist.
Imports System.IO
Imports System.Net

''' <summary>An FTP session: a server, a login and a current folder; files are sent and received.</summary>
Public Class FtpClient
    Private _host As String
    Private _port As Integer = 21
    Private _credentials As NetworkCredential
    ' The current folder: "" is the login folder; a folder from the root starts with "/".
    Private _folder As String = ""

    ''' <summary>Reports the progress of a transfer.</summary>
    Public Event FileTransferStatus(ByVal sender As Object, ByVal e As FileTransferStatusEventArgs)

    ''' <summary>Names the server ("host" or "host:port") that later requests go to.</summary>
    Public Sub Connect(ByVal hostName As String)
        Dim parts() As String = hostName.Trim().Split(":"c)
        _host = parts(0)
        If parts.Length > 1 Then _port = Integer.Parse(parts(1))
        _folder = ""
    End Sub

    ''' <summary>Logs in; the server is asked for its current folder to check the login.</summary>
    Public Sub Login(ByVal userName As String, ByVal password As String)
        _credentials = New NetworkCredential(userName, password)
        Dim request As FtpWebRequest = CreateRequest("", WebRequestMethods.Ftp.PrintWorkingDirectory)
        Run(Sub()
                Using request.GetResponse()
                End Using
            End Sub)
    End Sub

    ''' <summary>Changes the current folder: from the root when it starts with "/", else below the current one.</summary>
    Public Sub ChangeCurrentFolder(ByVal folderName As String)
        Dim folder As String = folderName.Replace("\"c, "/"c)
        If folder.StartsWith("/") Then
            _folder = folder
        Else
            _folder = If(_folder = "" OrElse _folder.EndsWith("/"), _folder, _folder & "/") & folder
        End If
        If Not _folder.EndsWith("/") AndAlso _folder <> "" Then _folder &= "/"
    End Sub

    ''' <summary>Downloads a file of the current folder to a local file.</summary>
    Public Sub ReceiveFile(ByVal remoteFileName As String, ByVal localFileName As String)
        Dim request As FtpWebRequest = CreateRequest(remoteFileName, WebRequestMethods.Ftp.DownloadFile)
        Run(Sub()
                Using response As WebResponse = request.GetResponse(),
                      source As Stream = response.GetResponseStream(),
                      target As New FileStream(localFileName, FileMode.Create, FileAccess.Write)
                    Copy(source, target)
                End Using
            End Sub)
    End Sub

    ''' <summary>Uploads a local file into the current folder under its own name.</summary>
    Public Sub SendFile(ByVal localFileName As String)
        Dim remoteFileName As String = Path.GetFileName(localFileName)
        Dim request As FtpWebRequest = CreateRequest(remoteFileName, WebRequestMethods.Ftp.UploadFile)
        Run(Sub()
                Using source As New FileStream(localFileName, FileMode.Open, FileAccess.Read)
                    request.ContentLength = source.Length
                    Using target As Stream = request.GetRequestStream()
                        Copy(source, target)
                    End Using
                    Using request.GetResponse()
                    End Using
                End Using
            End Sub)
    End Sub

    ''' <summary>Ends the session: a later request needs a new Connect.</summary>
    Public Sub Disconnect()
        _host = Nothing
    End Sub

    Private Function CreateRequest(ByVal fileName As String, ByVal method As String) As FtpWebRequest
        If _host Is Nothing Then Throw New FtpException("Connect was not called.")
        ' A path from the root is written with %2F, so the server does not start in the login folder.
        Dim folderPart As String = If(_folder.StartsWith("/"), "%2F" & _folder.Substring(1), _folder)
        Dim uri As New UriBuilder("ftp", _host, _port, folderPart & fileName)
        Dim request As FtpWebRequest = CType(WebRequest.Create(New Uri(uri.Uri.AbsoluteUri.Replace("%252F", "%2F"))), FtpWebRequest)
        request.Method = method
        request.Credentials = If(_credentials, New NetworkCredential("anonymous", "anonymous@"))
        request.UseBinary = True
        request.KeepAlive = False
        Return request
    End Function

    Private Sub Copy(ByVal source As Stream, ByVal target As Stream)
        Dim buffer(65535) As Byte
        Dim done As Long = 0
        Do
            Dim read As Integer = source.Read(buffer, 0, buffer.Length)
            If read <= 0 Then Exit Do
            target.Write(buffer, 0, read)
            done += read
            RaiseEvent FileTransferStatus(Me, New FileTransferStatusEventArgs(done))
        Loop
    End Sub

    ''' <summary>Runs a request, reporting a failed request as an FtpException.</summary>
    Private Shared Sub Run(ByVal operation As Action)
        Try
            operation()
        Catch ex As WebException
            Throw New FtpException(ex.Message, ex)
        Catch ex As IOException
            Throw New FtpException(ex.Message, ex)
        End Try
    End Sub
End Class

''' <summary>The client the update download uses; its calls run as FtpClient's do.</summary>
Public Class AsyncFtpClient
    Inherits FtpClient
End Class

''' <summary>The progress of one file transfer.</summary>
Public Class FileTransferStatusEventArgs
    Inherits EventArgs

    Public Sub New(ByVal bytesTransferred As Long)
        Me.BytesTransferred = bytesTransferred
    End Sub

    ''' <summary>The bytes of the file transferred so far.</summary>
    Public ReadOnly Property BytesTransferred As Long
End Class

''' <summary>An FTP request that failed; the cause is the inner exception.</summary>
Public Class FtpException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
End Class

''' <summary>Stand-in for the licence key holder: the key is kept and checks nothing.</summary>
Public NotInheritable Class Licenser
    Private Sub New()
    End Sub

    Public Shared Property LicenseKey As String
End Class
