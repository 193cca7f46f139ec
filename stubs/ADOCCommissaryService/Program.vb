' Stand-in for the ADOC trust fund web service: the start of the console program.
' Start: ADOCCommissaryService.exe [PORT [ORG [AIS=BALANCE ...]]]; it answers on
' http://127.0.0.1:PORT/itf/ITF_Interface.asmx (PORT 8739 by default) until Enter, or, started in
' the background, until it is killed. ORG is the facility's code (the site code of Admin Options)
' and each AIS=BALANCE a resident's AIS number and trust fund balance in dollars (AIS1234=25.50).

Public Module Program

    Public Sub Main(ByVal args() As String)
        Using Server As New TrustFundServer(If(args.Length > 0, CInt(args(0)), 8739))
            For Each Account As String In args.Skip(2)
                Dim p As String() = Account.Split("="c)
                Server.Account(args(1), p(0), Decimal.Parse(p(1), Globalization.CultureInfo.InvariantCulture))
            Next
            Console.WriteLine("ADOC trust fund service stand-in at " & Server.Url & " with " & Math.Max(args.Length - 2, 0) & " accounts; Enter stops it")
            ' Without a console (started in the background) it runs until it is killed.
            If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
