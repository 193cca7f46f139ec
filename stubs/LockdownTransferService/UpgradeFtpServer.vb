' Stand-in for the maker's update server, the FTP server from which Program › Check For Upgrade
' (020's clPatch, through the Xceed FTP stand-in) fetches version.xml and the upgrade's zip, at the
' address the option LockdownUpgradeServer names. It serves, by file name in any folder, the files
' of the upgrade the transfer server stand-in holds, to any login, on 127.0.0.1: passive mode,
' binary transfers, reading only.

Imports System.Net
Imports System.Net.Sockets

Public Class UpgradeFtpServer
    Implements IDisposable

    Private ReadOnly _Listener As TcpListener
    Private ReadOnly _Upgrade As Func(Of LockdownTransferServer.HeldFile())
    ''' <summary>The server as clPatch's option names it, 127.0.0.1:PORT.</summary>
    Public ReadOnly Address As String

    ''' <summary>Port 0 takes a free port; Upgrade gives the files of the published upgrade.</summary>
    Public Sub New(ByVal Port As Integer, ByVal Upgrade As Func(Of LockdownTransferServer.HeldFile()))
        _Upgrade = Upgrade
        _Listener = New TcpListener(IPAddress.Loopback, Port)
        _Listener.Start()
        Address = "127.0.0.1:" & CType(_Listener.LocalEndpoint, IPEndPoint).Port
        HttpsServer.Accept(_Listener, AddressOf Serve)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Listener.Stop()
    End Sub

    ''' <summary>One control connection: its commands answered in turn until QUIT or the close.</summary>
    Private Sub Serve(ByVal Client As TcpClient)
        Dim Data As TcpListener = Nothing
        Try
            Using Stream As NetworkStream = Client.GetStream(), Reader As New StreamReader(Stream, Text.Encoding.ASCII)
                Dim Reply As Action(Of String) = Sub(Line)
                                                     Dim b As Byte() = Text.Encoding.ASCII.GetBytes(Line & vbCrLf)
                                                     Stream.Write(b, 0, b.Length)
                                                 End Sub
                Reply("220 Update server stand-in")
                Do
                    Dim Line As String = Reader.ReadLine()
                    If Line Is Nothing Then Exit Do
                    Dim Verb As String = Line.Split(" "c)(0).ToUpperInvariant
                    Dim File As LockdownTransferServer.HeldFile = _Upgrade().FirstOrDefault(Function(f) f.Name.Equals(Line.Substring(Verb.Length).Trim.Split("/"c).Last, StringComparison.OrdinalIgnoreCase))
                    Select Case Verb
                        Case "USER" : Reply("331 Password required")
                        Case "PASS" : Reply("230 Logged in")
                        Case "PWD", "XPWD" : Reply("257 ""/"" is the current folder")
                        Case "CWD", "CDUP" : Reply("250 Folder changed")
                        Case "TYPE", "OPTS", "NOOP", "MODE", "STRU" : Reply("200 OK")
                        Case "SYST" : Reply("215 UNIX Type: L8")
                        Case "PASV", "EPSV"
                            If Data IsNot Nothing Then Data.Stop()
                            Data = New TcpListener(IPAddress.Loopback, 0)
                            Data.Start()
                            Dim Port As Integer = CType(Data.LocalEndpoint, IPEndPoint).Port
                            Reply(If(Verb = "PASV", "227 Entering Passive Mode (127,0,0,1," & Port \ 256 & "," & Port Mod 256 & ")", "229 Entering Extended Passive Mode (|||" & Port & "|)"))
                        Case "SIZE" : Reply(If(File Is Nothing, "550 No such file", "213 " & File.Content.Length))
                        Case "RETR"
                            If File Is Nothing OrElse Data Is Nothing Then
                                Reply("550 No such file")
                            Else
                                Reply("150 Sending " & File.Name)
                                Using Connection As TcpClient = Data.AcceptTcpClient()
                                    Connection.GetStream().Write(File.Content, 0, File.Content.Length)
                                End Using
                                Reply("226 Transfer complete")
                            End If
                        Case "QUIT"
                            Reply("221 Goodbye")
                            Exit Do
                        Case Else : Reply("502 Not served by the update server stand-in")
                    End Select
                Loop
            End Using
        Catch ex As Exception
            ' A client that drops the connection gets no more answers.
        Finally
            If Data IsNot Nothing Then Data.Stop()
            Client.Close()
        End Try
    End Sub

End Class
