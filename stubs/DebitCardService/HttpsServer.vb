' The https transport the WCF service stand-ins share (TokenizedDebitCardServer, DepositSvcServer,
' LockdownTransferServer; their projects compile this file from here; UpgradeFtpServer shares its
' accept loop): a TcpListener on 127.0.0.1:PORT that serves each connection on a thread of its own,
' one request a connection: the TLS handshake with the server's certificate, the HTTP request
' (its headers, a 100 Continue when it expects one, its body by its Content-Length), the stand-in's
' answer with its status and content type, the close.

Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text.RegularExpressions

Public MustInherit Class HttpsServer
    Implements IDisposable

    Private ReadOnly _Listener As TcpListener
    Private ReadOnly _Certificate As X509Certificate2
    Public ReadOnly Url As String

    ''' <summary>Port 0 takes a free port; CertificateFile is the server's PKCS#12 file (no password); Path is the service's (/LockdownTransfer.svc).</summary>
    Protected Sub New(ByVal Port As Integer, ByVal CertificateFile As String, ByVal Path As String)
        _Certificate = New X509Certificate2(CertificateFile, "")
        _Listener = New TcpListener(IPAddress.Loopback, Port)
        _Listener.Start()
        Url = "https://127.0.0.1:" & CType(_Listener.LocalEndpoint, IPEndPoint).Port & Path
        Accept(_Listener, AddressOf Serve)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Listener.Stop()
    End Sub

    ''' <summary>The answer's body to the request's HTTP headers and body; sets its Content-Type, and Status on a fault (200 OK else).</summary>
    Protected MustOverride Function Respond(ByVal Headers As String, ByVal Body As Byte(), ByRef ContentType As String, ByRef Status As String) As Byte()

    ''' <summary>From a thread of its own, serves each connection the listener accepts on a thread of its own, until the listener stops.</summary>
    Public Shared Sub Accept(ByVal Listener As TcpListener, ByVal Serve As Action(Of TcpClient))
        Dim t As New Threading.Thread(Sub() Listen(Listener, Serve))
        t.IsBackground = True
        t.Start()
    End Sub

    Private Shared Sub Listen(ByVal Listener As TcpListener, ByVal Serve As Action(Of TcpClient))
        Do
            Dim Client As TcpClient
            Try
                Client = Listener.AcceptTcpClient()
            Catch ex As Exception
                Exit Sub
            End Try
            Dim t As New Threading.Thread(Sub() Serve(Client))
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    ''' <summary>One request a connection: the TLS handshake, the HTTP request, the answer, the close.</summary>
    Private Sub Serve(ByVal Client As TcpClient)
        Try
            Using Stream As New SslStream(Client.GetStream())
                Stream.AuthenticateAsServer(_Certificate, False, System.Security.Authentication.SslProtocols.Tls12, False)
                Dim Headers As String = ""
                Do Until Headers.EndsWith(vbCrLf & vbCrLf)
                    Dim b As Integer = Stream.ReadByte()
                    If b < 0 Then Exit Sub
                    Headers &= ChrW(b)
                Loop
                If Regex.IsMatch(Headers, "^Expect:\s*100-continue", RegexOptions.Multiline Or RegexOptions.IgnoreCase) Then Send(Stream, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf, Nothing)
                Dim Body(CInt("0" & Regex.Match(Headers, "^Content-Length:\s*(\d+)", RegexOptions.Multiline Or RegexOptions.IgnoreCase).Groups(1).Value) - 1) As Byte
                Dim Read As Integer = 0
                While Read < Body.Length
                    Dim n As Integer = Stream.Read(Body, Read, Body.Length - Read)
                    If n = 0 Then Exit Sub
                    Read += n
                End While
                Dim Status As String = "200 OK"
                Dim ContentType As String = ""
                Dim Bytes As Byte() = Respond(Headers, Body, ContentType, Status)
                Send(Stream, "HTTP/1.1 " & Status & vbCrLf & "Content-Type: " & ContentType & vbCrLf &
                     "Content-Length: " & Bytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf, Bytes)
            End Using
        Catch ex As Exception
            ' A client that drops the connection or refuses the certificate gets no answer.
        Finally
            Client.Close()
        End Try
    End Sub

    Private Shared Sub Send(ByVal Stream As SslStream, ByVal Head As String, ByVal Body As Byte())
        Dim h As Byte() = Text.Encoding.ASCII.GetBytes(Head)
        Stream.Write(h, 0, h.Length)
        If Body IsNot Nothing Then Stream.Write(Body, 0, Body.Length)
        Stream.Flush()
    End Sub

    ''' <summary>The envelope as the one part of an MTOM package, as WSHttpBinding with MTOM reads it; sets the package's Content-Type.</summary>
    Protected Shared Function Mtom(ByVal Reply As XElement, ByRef ContentType As String) As Byte()
        Dim Boundary As String = "uuid:" & Guid.NewGuid.ToString & "+id=1"
        Dim Part As String = "--" & Boundary & vbCrLf & "Content-ID: <http://tempuri.org/0>" & vbCrLf & "Content-Transfer-Encoding: 8bit" & vbCrLf &
            "Content-Type: application/xop+xml;charset=utf-8;type=""application/soap+xml""" & vbCrLf & vbCrLf &
            Reply.ToString(SaveOptions.DisableFormatting) & vbCrLf & "--" & Boundary & "--" & vbCrLf
        ContentType = "multipart/related; type=""application/xop+xml""; boundary=""" & Boundary & """; start=""<http://tempuri.org/0>""; start-info=""application/soap+xml"""
        Return New Text.UTF8Encoding(False).GetBytes(Part)
    End Function

End Class
