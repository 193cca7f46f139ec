' Adapts the PCSKioskManagerWebService client to ILanvaVio; each method passes one request object
' through and returns the client's typed result, with no token or credential added.
Imports libLockdown.LANVAVIO


Public Class LanvaVioWrapper
    Implements libLockdown.ILanvaVio

    Private _WS As PCSKioskManagerWebService

    Public Sub New(Client As PCSKioskManagerWebService)
        _WS = Client
    End Sub

    Public Function DepositAccount(DepositAccountRequest As DepositAccount) As DepositAccountResult Implements ILanvaVio.DepositAccount
        Return _WS.DepositAccount(DepositAccountRequest)
    End Function

    Public Function GetAccount(GetAccountRequest As GetAccount) As GetAccountResult Implements ILanvaVio.GetAccount
        Return _WS.GetAccount(GetAccountRequest)
    End Function

    Public Function OpenAccount(OpenAccountRequest As OpenAccount) As OpenAccountResult Implements ILanvaVio.OpenAccount
        Return _WS.OpenAccount(OpenAccountRequest)
    End Function

    ''' <summary>
    ''' The client method is spelled PINChange, but Visual Basic identifiers are case-insensitive,
    ''' so it is the same name as PinChange.
    ''' </summary>
    Public Function PinChange(PinChangeRequest As PinChange) As PinChangeResult Implements ILanvaVio.PinChange
        Return _WS.PINChange(PinChangeRequest)
    End Function

    Public Function RefundAccount(RefundAccountRequest As RefundAccount) As RefundAccountResult Implements ILanvaVio.RefundAccount
        Return _WS.RefundAccount(RefundAccountRequest)
    End Function

End Class
