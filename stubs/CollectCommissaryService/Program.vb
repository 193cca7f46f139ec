' Stand-in for the maker's collect commissary service: the start of the console program.
' Start: CollectCommissaryService.exe [PORT]; it answers on
' http://127.0.0.1:PORT/CollectCommissary.asmx (PORT 8743 by default) until Enter, or, started in
' the background, until it is killed. Started so it holds no family's funds: no start option puts
' any on hold (only a test's own call does), so 008's postings find no balance on hold.

Public Module Program

    Public Sub Main(ByVal args() As String)
        Using Server As New CollectCommissaryServer(If(args.Length > 0, CInt(args(0)), 8743))
            Server.Log = Console.Out
            Console.WriteLine("Collect commissary service stand-in at " & Server.Url & "; Enter stops it")
            ' Without a console (started in the background) it runs until it is killed.
            If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
