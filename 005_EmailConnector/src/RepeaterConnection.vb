Imports System.IO
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Threading
Imports libLockdown

''' <summary>
''' One TCP connection from a ServerConnection to the request repeater. Messages travel both ways
''' as length-prefixed strings (BinaryWriter.Write / BinaryReader.ReadString), the framing the
''' repeater's other clients use. The "INFO;..." line that registers the site always goes as plain
''' text; every other message is encrypted when the constructor's flags ask for it.
''' </summary>
Public Class RepeaterConnection
    Implements IDisposable

    Public Event RequestReceived(sender As Object, e As RequestEventArgs)
    Public Event ConnectionSuccessful(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Lets the listener thread log in to the database itself, since Globals are per thread.
    ''' </summary>
    Public delConnectToLockdown As ServerConnection.ConnectToLockdownDelegate

    Private _Client As TcpClient
    Private _Reader As BinaryReader
    Private _Writer As BinaryWriter
    Private _WriteQueue As Queue = Queue.Synchronized(New Queue)
    Private _KillThreads As Boolean
    Private _Encrypt As Boolean
    Private _EncryptV2 As Boolean
    Private _IpConnection As String
    Private _Port As Integer
    Private _AccessToken As String = String.Empty
    Private _SiteCode As String = String.Empty

    ''' <summary>
    ''' An empty address falls back to the phone server address of the user options; the port is
    ''' always the phone server port.
    ''' </summary>
    Public Sub New(Encrypt As Boolean, EncryptV2 As Boolean, IpConnection As String)
        _Encrypt = Encrypt
        _EncryptV2 = EncryptV2
        _IpConnection = IpConnection
        If String.IsNullOrEmpty(_IpConnection) Then _IpConnection = Globals.GlobalSettings.UserOptions.PhoneServerAddress
        _Port = Globals.GlobalSettings.UserOptions.PhoneServerPort
        If _EncryptV2 Then _AccessToken = Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken
    End Sub

    ''' <summary>
    ''' Opens the connection and raises ConnectionSuccessful. A failure throws to the caller, whose
    ''' reconnect timer tries again.
    ''' </summary>
    Public Sub Connect(ServiceType As ServerConnection.ServiceTypes)
        If String.IsNullOrEmpty(_IpConnection) Then Throw New Exception("No server address set for the " & ServiceType.ToString)

        _KillThreads = False
        _Client = New TcpClient()
        _Client.Connect(_IpConnection, _Port)
        Dim stream As NetworkStream = _Client.GetStream
        _Reader = New BinaryReader(stream)
        _Writer = New BinaryWriter(stream)

        RaiseEvent ConnectionSuccessful(Me, EventArgs.Empty)
    End Sub

    Public Sub EnqueueWrite(Message As String)
        _WriteQueue.Enqueue(Message)
    End Sub

    ''' <summary>
    ''' Thread body: raises RequestReceived for each message until the threads are killed or the
    ''' connection closes.
    ''' </summary>
    Public Sub ListenForRequests()
        Try
            Dim settings As Globals = Globals.GlobalSettings
        Catch ex As Exception
            If delConnectToLockdown IsNot Nothing Then delConnectToLockdown()
        End Try

        Try
            Do Until _KillThreads
                Dim message As String = Unprotect(_Reader.ReadString)
                RaiseEvent RequestReceived(Me, New RequestEventArgs(message))
            Loop
        Catch ex As Exception
            ' The connection closed or failed; the watchdog reconnects.
        End Try
    End Sub

    ''' <summary>
    ''' Thread body: writes the queued messages in order until the threads are killed.
    ''' </summary>
    Public Sub SendResults()
        Try
            Do Until _KillThreads
                If _WriteQueue.Count > 0 Then
                    _Writer.Write(Protect(CStr(_WriteQueue.Dequeue)))
                    _Writer.Flush()
                Else
                    Thread.Sleep(25)
                End If
            Loop
        Catch ex As Exception
            ' The connection closed or failed; the watchdog reconnects.
        End Try
    End Sub

    Public Sub KillThreads()
        _KillThreads = True
    End Sub

    Private Function Protect(Message As String) As String
        If Message.StartsWith("INFO;") Then
            _SiteCode = Message.Split(";"c)(1)
            Return Message
        End If
        If _EncryptV2 Then
            Dim iv() As Byte = New Byte(15) {}
            Using rng As New RNGCryptoServiceProvider
                rng.GetBytes(iv)
            End Using
            Return Convert.ToBase64String(iv) & ":" & Convert.ToBase64String(Crypto.EncryptAES(Message, V2Key, iv))
        ElseIf _Encrypt Then
            Return Encryption.Encrypt(Message, V1Key)
        End If
        Return Message
    End Function

    Private Function Unprotect(Message As String) As String
        If _EncryptV2 Then
            Dim parts() As String = Message.Split(":"c)
            Using aes As New RijndaelManaged
                aes.Mode = CipherMode.CBC
                aes.Padding = PaddingMode.PKCS7
                Using decryptor As ICryptoTransform = aes.CreateDecryptor(V2Key, Convert.FromBase64String(parts(0)))
                    Dim data() As Byte = Convert.FromBase64String(parts(1))
                    Return System.Text.Encoding.UTF8.GetString(decryptor.TransformFinalBlock(data, 0, data.Length))
                End Using
            End Using
        ElseIf _Encrypt Then
            Return Encryption.Decrypt(Message, V1Key)
        End If
        Return Message
    End Function

    ''' <summary>
    ''' The DES key is the site code of the INFO line, padded to its eight characters.
    ''' </summary>
    Private ReadOnly Property V1Key As String
        Get
            Return _SiteCode.PadRight(8, "0"c)
        End Get
    End Property

    ''' <summary>
    ''' The AES key is the transfer access token read as hex, as the transfer service credentials use it.
    ''' </summary>
    Private ReadOnly Property V2Key As Byte()
        Get
            Return modMisc.HexStringToByteArray(_AccessToken)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        _KillThreads = True
        If _Client IsNot Nothing Then _Client.Close()
    End Sub

End Class
