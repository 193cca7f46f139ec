' Reflection finds the non-public shared Main, runs it with no arguments, console output captured
' and input fed one newline, and expects exit code 0 and the error message.
Imports System.Reflection

''' <summary>
''' 006's console: it asks WMI for the SQL Server network protocols and reports when it cannot.
''' </summary>
Public Class EnableSqlNetworkProtocolsTests
    <Fact>
    Public Sub ReportsTheFailureWhenWmiCannotConfigureTheServer()
        Dim main As MethodInfo = Assembly.Load("EnableSQLServerNetworkProtocols").GetType("EnableSQLServerNetworkProtocols.SqlNetworkConfigurator").GetMethod("Main", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim output As New StringWriter
        Dim oldOut As TextWriter = Console.Out
        Dim oldIn As TextReader = Console.In
        Console.SetOut(output)
        ' The newline lets a final read of a line return instead of waiting.
        Console.SetIn(New StringReader(vbLf))
        Try
            Assert.Equal(0, main.Invoke(Nothing, New Object() {New String() {}}))
        Finally
            ' The real console is restored even when the invoke throws.
            Console.SetOut(oldOut)
            Console.SetIn(oldIn)
        End Try
        Assert.Contains("There was an error configuring network settings", output.ToString())
    End Sub
End Class
