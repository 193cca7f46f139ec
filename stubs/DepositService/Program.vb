' Stand-in for the maker's deposit service (SOAP and WCF forms): the start of the console program.
' Start: DepositService.exe [PORT [HOLD ...]]; it answers on http://127.0.0.1:PORT/alvozakioskservice.asmx
' (PORT 8737 by default) and, once the certificate that stubs/DebitCardService/trust-certificate.sh
' makes (tokenized.pfx) is copied beside it, on https://127.0.0.1:PORT+1/AlvoZaKioskService.svc (the
' one certificate serves both stand-ins: the script trusts only the authority it last made), until
' Enter, or, started in the background, until it is killed. Each HOLD is an account's GUID that the
' OFAC staff hold, or a name ("First Last") on the no-trade list.

Public Module Program

    Public Sub Main(ByVal args() As String)
        Dim Port As Integer = If(args.Length > 0, CInt(args(0)), 8737)
        Dim Certificate As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tokenized.pfx")
        Using Server As New DepositServer(Port), Svc As DepositSvcServer = If(File.Exists(Certificate), New DepositSvcServer(Port + 1, Certificate), Nothing)
            Server.Log = Console.Out
            Console.WriteLine("Deposit service stand-in at " & Server.Url)
            If Svc Is Nothing Then
                Console.WriteLine("No WCF deposit service: " & Certificate & " is missing (copy the one stubs/DebitCardService/trust-certificate.sh makes)")
            Else
                Svc.Hold(args.Skip(1).ToArray)
                Console.WriteLine("WCF deposit service stand-in at " & Svc.Url & " with " & Math.Max(args.Length - 1, 0) & " holds")
            End If
            Console.WriteLine("Enter stops it")
            ' Without a console (started in the background) it runs until it is killed.
            If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
