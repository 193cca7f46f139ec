' Stand-in for the debit card vendor's SecureDebitCards web service and tokenized card service: the
' start of the console program. Start: DebitCardService.exe [PORT [CARD ...]]; it answers on
' http://127.0.0.1:PORT/DebitCards.asmx (PORT 8735 by default) and, once trust-certificate.sh has
' made tokenized.pfx beside it, on https://127.0.0.1:PORT+1/TokenizedDebitCardsService.svc, until
' Enter, or, started in the background, until it is killed. Each CARD is the number (the proxy name
' for the tokenized service) of a card the vendor has issued to the site and that nobody holds yet.

Public Module Program

    Public Sub Main(ByVal args() As String)
        Dim Port As Integer = If(args.Length > 0, CInt(args(0)), 8735)
        Dim Certificate As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tokenized.pfx")
        Using Server As New DebitCardServer(Port), Tokenized As TokenizedDebitCardServer = If(File.Exists(Certificate), New TokenizedDebitCardServer(Port + 1, Certificate), Nothing)
            Server.Issue(args.Skip(1).ToArray)
            Console.WriteLine("Debit card service stand-in at " & Server.Url & " with " & Math.Max(args.Length - 1, 0) & " cards")
            If Tokenized Is Nothing Then
                Console.WriteLine("No tokenized card service: " & Certificate & " is missing (run trust-certificate.sh)")
            Else
                Tokenized.Issue(args.Skip(1).ToArray)
                Console.WriteLine("Tokenized card service stand-in at " & Tokenized.Url & " with the same cards")
            End If
            Console.WriteLine("Enter stops it")
            ' Without a console (started in the background) it runs until it is killed.
            If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
