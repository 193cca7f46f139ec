' Stand-in for the request repeater (the maker's relay server between clients and connectors):
' the start of the console program. It listens where App.config's RepeaterAddress and RepeaterPort
' say and relays until Enter is pressed.
Imports System.Configuration
Imports System.Threading

Public Module Program

    Public Sub Main()
        Dim address As String = ConfigurationManager.AppSettings("RepeaterAddress")
        Dim port As Integer = CInt(ConfigurationManager.AppSettings("RepeaterPort"))
        Dim relay As New RequestRepeater(address, port)
        relay.Start()
        Console.WriteLine("Request repeater stand-in listening on " & address & ":" & relay.Port & "; Enter stops it")
        ' Without a console (started in the background) it runs until it is killed.
        If Console.ReadLine() Is Nothing Then Thread.Sleep(Timeout.Infinite)
        relay.Stop()
    End Sub

End Module
