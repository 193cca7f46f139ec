' Stand-in for the debit card vendor's SecureDebitCards web service: the start of the console program.
' Start: DebitCardService.exe [PORT [CARD ...]]; it answers on http://127.0.0.1:PORT/DebitCards.asmx
' (PORT 8735 by default) until Enter, or, started in the background, until it is killed. Each CARD
' is the number of a card the vendor has issued to the site and that nobody holds yet.

Public Module Program

    Public Sub Main(ByVal args() As String)
        Using Server As New DebitCardServer(If(args.Length > 0, CInt(args(0)), 8735))
            Server.Issue(args.Skip(1).ToArray)
            Console.WriteLine("Debit card service stand-in at " & Server.Url & " with " & Math.Max(args.Length - 1, 0) & " cards; Enter stops it")
            ' Without a console (started in the background) it runs until it is killed.
            If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
