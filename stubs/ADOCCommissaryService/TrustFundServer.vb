' Stand-in for the ADOC trust fund web service (ITF_Interface.asmx), which the program reaches
' through the proxy 020_libLockdown/src/FenlaVex_ITF_Interface at the ADOCCommissaryServiceEndpoint
' option (Residents › ADOC Import, 020's FenlaVexWebInterface). It answers, over SOAP 1.1 on
' http://127.0.0.1:PORT/itf/ITF_Interface.asmx, the call the import makes for each active
' resident, GetBalance(AIS, Org), from the trust fund accounts it holds in memory (each a
' facility's code, a resident's AIS number and a balance, given at its start): the balance in
' dollars, or a message saying that the facility holds no account of that number. The wrapped
' request's namespace is answered in kind.

Public Class TrustFundServer
    Inherits SoapServer

    Private ReadOnly _Balances As New Dictionary(Of String, Decimal)

    ''' <summary>Port 0 takes a free port.</summary>
    Public Sub New(ByVal Port As Integer)
        MyBase.New(Port, "/itf/ITF_Interface.asmx")
    End Sub

    ''' <summary>The trust fund account of the resident of the AIS number at the facility of the code, with its balance in dollars.</summary>
    Public Sub Account(ByVal Org As String, ByVal AIS As String, ByVal Balance As Decimal)
        SyncLock Me
            _Balances(Key(Org, AIS)) = Balance
        End SyncLock
    End Sub

    Private Shared Function Key(ByVal Org As String, ByVal AIS As String) As String
        Return Org.Trim.ToUpperInvariant & "|" & AIS.Trim.ToUpperInvariant
    End Function

    Private Shared Function Arg(ByVal Call1 As XElement, ByVal Name As String) As String
        Dim e As XElement = Call1.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    ''' <summary>The result element of the call.</summary>
    Protected Overrides Function Handle(ByVal Call1 As XElement) As Object
        Dim Result As XName = Call1.Name.Namespace + (Call1.Name.LocalName & "Result")
        Select Case Call1.Name.LocalName
            Case "GetBalance"
                Dim Balance As Decimal
                If _Balances.TryGetValue(Key(Arg(Call1, "Org"), Arg(Call1, "AIS")), Balance) Then
                    Return New XElement(Result, Balance.ToString("0.00", Globalization.CultureInfo.InvariantCulture))
                End If
                Return New XElement(Result, "No trust fund account " & Arg(Call1, "AIS") & " at " & Arg(Call1, "Org") & ".")
            Case Else
                Throw New NotSupportedException(Call1.Name.LocalName & " is not served by the ADOC trust fund service stand-in.")
        End Select
    End Function

End Class
