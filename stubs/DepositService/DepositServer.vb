' Stand-in for the maker's deposit service in its SOAP form (alvozakioskservice.asmx), which the
' program reaches through the proxy 020_libLockdown/src/AlvoZaKioskService (KioskServiceWrapper,
' ServiceWrappers.GetAlvoZaKioskService) at the AlvoZaKioskServiceEndpoint option. It answers, over
' SOAP 1.1 on http://127.0.0.1:PORT/alvozakioskservice.asmx, the call 008's financial interface
' work makes to upload a vendor's phone time purchase (and its refunds and voids) to the trust
' fund, SaveRemoteTransactionsV2, and keeps each transaction as the elements the proxy sent: one
' sent again (the same TransactionGUID) is kept once, and a void must name a transaction kept here.
' It also answers the card payment's tracking (020's CreditCard, Bond CC Pay and 005's card
' payments): CreatePaymentTransaction opens a payment under its transaction GUID before the charge,
' and UpdateLockdownPaymentTransaction records the card service's answer on a payment opened here
' (its response, authorization and gift card number); a GUID opened twice, or an update of a
' payment not opened here, fails.
' The wrapped request's namespace is answered in kind. Tokens and credentials are not checked.

Public Class DepositServer
    Inherits SoapServer

    Private ReadOnly _Transactions As New List(Of XElement)
    Private ReadOnly _Payments As New List(Of Payment)
    ''' <summary>Where each transaction kept is reported (the console of the started program).</summary>
    Public Log As TextWriter = TextWriter.Null

    ''' <summary>Port 0 takes a free port.</summary>
    Public Sub New(ByVal Port As Integer)
        MyBase.New(Port, "/alvozakioskservice.asmx")
    End Sub

    ''' <summary>The transactions kept, each as the RemoteTransV2 elements sent.</summary>
    Public Function Transactions() As List(Of XElement)
        SyncLock Me
            Return _Transactions.ToList
        End SyncLock
    End Function

    ''' <summary>A card payment opened by CreatePaymentTransaction, with the update it received.</summary>
    Public Class Payment
        Public TransactionGUID As Guid
        Public ResidentGUID As Guid
        Public Amount As Long
        Public Fee As Long
        ''' <summary>"" until updated, then the card service's response as sent (TransactionApproved …).</summary>
        Public CCResponse As String = ""
        Public CCAuthorization As String = ""
        Public GCNumber As Integer
    End Class

    ''' <summary>The card payments opened, each with the update it received.</summary>
    Public Function Payments() As List(Of Payment)
        SyncLock Me
            Return _Payments.ToList
        End SyncLock
    End Function

    Private Shared Function Field(ByVal Record As XElement, ByVal Name As String) As String
        Dim e As XElement = Record.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    Private Function Kept(ByVal TransactionGUID As String) As Boolean
        Return _Transactions.Any(Function(x) String.Equals(Field(x, "TransactionGUID"), TransactionGUID, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The result element of the call.</summary>
    Protected Overrides Function Handle(ByVal Call1 As XElement) As Object
        Dim Result As XName = Call1.Name.Namespace + (Call1.Name.LocalName & "Result")
        Select Case Call1.Name.LocalName
            Case "SaveRemoteTransactionsV2"
                ' All or none: a batch with a void of a transaction not kept here is refused whole.
                Dim Sent As List(Of XElement) = Call1.Elements.First(Function(e) e.Name.LocalName = "Transactions").Elements.ToList
                Dim Code As String = "Success"
                For Each t As XElement In Sent
                    Dim Reversed As String = Field(t, "ReversedTransactionGUID")
                    If Reversed <> "" AndAlso Guid.Parse(Reversed) <> Guid.Empty AndAlso Not Kept(Reversed) Then Code = "Failure"
                Next
                If Code = "Success" Then
                    For Each t As XElement In Sent.Where(Function(x) Not Kept(Field(x, "TransactionGUID")))
                        _Transactions.Add(t)
                        Log.WriteLine("Kept transaction " & Field(t, "TransactionGUID") & ": type " & Field(t, "Type") & ", " & Field(t, "Amount") & " cents, fee " &
                                      Field(t, "TFFee") & ", phone account " & Field(t, "PhoneAccount") & ", provider " & Field(t, "PhoneProviderID"))
                    Next
                End If
                Return New XElement(Result, New XElement(Call1.Name.Namespace + "ResultCode", Code))
            Case "CreatePaymentTransaction", "UpdateLockdownPaymentTransaction"
                Dim g As Guid = Guid.Parse(Field(Call1, "TransactionGUID"))
                Dim p As Payment = _Payments.FirstOrDefault(Function(x) x.TransactionGUID = g)
                Dim Code As String = "Success"
                If Call1.Name.LocalName = "CreatePaymentTransaction" Then
                    If p IsNot Nothing Then
                        Code = "ServiceFailure"
                    Else
                        _Payments.Add(New Payment With {.TransactionGUID = g, .ResidentGUID = Guid.Parse(Field(Call1, "ResidentGUId")),
                                                        .Amount = CLng(Field(Call1, "Amount")), .Fee = CLng(Field(Call1, "Fee"))})
                        Log.WriteLine("Opened card payment " & g.ToString & ": " & Field(Call1, "Amount") & " cents, fee " & Field(Call1, "Fee") & ", resident " & Field(Call1, "ResidentGUId"))
                    End If
                ElseIf p Is Nothing Then
                    Code = "ServiceFailure"
                Else
                    p.CCResponse = Field(Call1, "CCResponse")
                    p.CCAuthorization = Field(Call1, "CCauthorization")
                    p.GCNumber = CInt(Field(Call1, "GCNumber"))
                    Log.WriteLine("Updated card payment " & g.ToString & ": " & p.CCResponse & ", authorization " & p.CCAuthorization & ", gift card " & p.GCNumber)
                End If
                Dim Responses As XNamespace = "WSResponseObjects"
                Return New XElement(Responses + "GenericResponse", New XElement(Responses + "ResponseCode", Code))
            Case Else
                Throw New NotSupportedException(Call1.Name.LocalName & " is not served by the deposit service stand-in.")
        End Select
    End Function

End Class
