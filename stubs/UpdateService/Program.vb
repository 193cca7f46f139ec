' Stand-in for the maker's software update server: hosts SoftwareUpdateService on this machine.
' Start: UpdateService.exe PACKAGEFOLDER [PORT]; it listens on
' http://127.0.0.1:PORT/SoftwareUpdateService.svc (PORT 8733 by default, the address in 017's
' App.config) until Enter, or, started in the background, until it is killed. It speaks
' basicHttpBinding, the binding 017's App.config names under Mono.

Public Class UpdateServiceHost
    Implements IDisposable

    Private ReadOnly _Host As ServiceHost
    Public ReadOnly Service As SoftwareUpdateService
    Public ReadOnly Address As Uri

    ''' <summary>Port 0 takes a free port.</summary>
    Public Sub New(ByVal PackageFolder As String, ByVal Port As Integer)
        If Port = 0 Then
            Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            l.Start()
            Port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
            l.Stop()
        End If
        Service = New SoftwareUpdateService(PackageFolder)
        Address = New Uri("http://127.0.0.1:" & Port & "/SoftwareUpdateService.svc")
        _Host = New ServiceHost(Service)
        _Host.Description.Behaviors.Find(Of Description.ServiceDebugBehavior)().IncludeExceptionDetailInFaults = True
        ' The plain SOAP binding 017's App.config names under Mono (Mono's WCF has no wsHttpBinding configuration).
        Dim Binding As New BasicHttpBinding
        Binding.MaxReceivedMessageSize = Integer.MaxValue
        Binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        _Host.AddServiceEndpoint(GetType(ISoftwareUpdateService), Binding, Address)
        _Host.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Host.Close()
    End Sub
End Class

Module Program
    Sub Main(ByVal args() As String)
        If args.Length < 1 Then
            Console.WriteLine("usage: UpdateService.exe PACKAGEFOLDER [PORT]")
            Return
        End If
        Using Host As New UpdateServiceHost(args(0), If(args.Length > 1, CInt(args(1)), 8733))
            Console.WriteLine("SoftwareUpdateService stand-in at " & Host.Address.ToString & " serving " & args(0) & "; Enter stops it")
            ' Without a console (started in the background) it runs until it is killed.
            If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub
End Module
