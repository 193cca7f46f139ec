' Declares the release call that EdovoDebitTimeWrapper forwards; token handling comes from
' ITokenManager.
Partial Public Interface IEdovoDebitTime : Inherits ITokenManager

    Function ResidentRelease(SecurityToken As String, RemoteToken As String, ResidentID As String, Endpoint As String) _
                As EdovoDebitTimeProxy.EdovoRefundResidentResponse

End Interface
