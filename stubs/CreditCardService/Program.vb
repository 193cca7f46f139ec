' Stand-in for the maker's credit card service: the start of the console program.
' Start: CreditCardService.exe [PORT]; it answers on
' http://127.0.0.1:PORT/secureservice/ccservicelegacy.asmx (PORT 8742 by default) until Enter, or,
' started in the background, until it is killed. It is a billing service: started so, it declines
' every charge (only a test's own call sets it to approve).

Public Module Program

    Public Sub Main(ByVal args() As String)
        Using Server As New CreditCardServer(If(args.Length > 0, CInt(args(0)), 8742))
            Server.Log = Console.Out
            Console.WriteLine("Credit card service stand-in at " & Server.Url & " (charges are declined); Enter stops it")
            ' Without a console (started in the background) it runs until it is killed.
            If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
