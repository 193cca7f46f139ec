' Stand-in for the maker's transfer server and update server: the start of the console program.
' Start: LockdownTransferService.exe [PORT [UPGRADE-FILE ...]]; once trust-certificate.sh has made
' tokenized.pfx beside it, it answers on https://127.0.0.1:PORT/LockdownTransfer.svc (PORT 8740 by
' default) and, as the update server, on FTP at 127.0.0.1:PORT+1, until Enter, or, started in the
' background, until it is killed. The UPGRADE-FILEs are the upgrade the maker publishes (for
' Check For Upgrade, version.xml and LockdownV<version>.zip), dated by the newest of them.

Public Module Program

    Public Sub Main(ByVal args() As String)
        Dim Port As Integer = If(args.Length > 0, CInt(args(0)), 8740)
        Dim Certificate As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tokenized.pfx")
        If Not File.Exists(Certificate) Then
            Console.WriteLine(Certificate & " is missing: run trust-certificate.sh " & AppDomain.CurrentDomain.BaseDirectory)
            Return
        End If
        Using Server As New LockdownTransferServer(Port, Certificate), Ftp As New UpgradeFtpServer(Port + 1, AddressOf Server.Upgrade)
            Server.Publish(args.Skip(1).ToArray)
            Console.WriteLine("Transfer server stand-in at " & Server.Url & ", update server at " & Ftp.Address & ", with an upgrade of " & Math.Max(args.Length - 1, 0) & " files; Enter stops it")
            ' Without a console (started in the background) it runs until it is killed.
            If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
