' Stand-in for the maker's visitation log web service: the start of the console program.
' Start: VisitationLogService.exe [PORT]; it answers on http://127.0.0.1:PORT/VisitationLogService.asmx
' (PORT 8734 by default) until Enter, or, started in the background, until it is killed.

Public Module Program

    Public Sub Main(ByVal args() As String)
        Using Server As New VisitationLogServer(If(args.Length > 0, CInt(args(0)), 8734))
            Console.WriteLine("Visitation log service stand-in at " & Server.Url & "; Enter stops it")
            ' Without a console (started in the background) it runs until it is killed.
            If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
