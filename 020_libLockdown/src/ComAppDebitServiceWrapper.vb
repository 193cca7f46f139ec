' Implements IComAppDebitService over a ComAppDebitTimeProxy1 SOAP client. The WSTokenManager base
' is built from the transfer access token and email site code, and every call appends the answer
' components from GetServiceAnswerComponents on Creds after the caller's own arguments. Each call
' also takes a ProxySecurityToken and Endpoint from the caller and returns the service's
' ResponseObject unchanged.
Imports libLockdown.ComAppDebitTimeProxy
Public Class ComAppDebitServiceWrapper
    Inherits WSTokenManager
    Implements IComAppDebitService
    ''' <summary>
    ''' Set once by the constructor and shared by every call.
    ''' </summary>
    Private _WS As ComAppDebitTimeProxy.ComAppDebitTimeProxy1
    Public Sub New(Client As ComAppDebitTimeProxy.ComAppDebitTimeProxy1, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub
    Public Function DebitInquiry(ProxySecurityToken As String, Endpoint As String, FacilityCode As String, ResidentID As String) As ComAppDebitTimeProxy.ResponseObject Implements IComAppDebitService.DebitInquiry
        Return _WS.DebitInquiry(ProxySecurityToken, Endpoint, FacilityCode, ResidentID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function DebitPurchase(ProxySecurityToken As String, Endpoint As String, FacilityCode As String, ResidentID As String, Amount As Integer, TransactionId As String) As ComAppDebitTimeProxy.ResponseObject Implements IComAppDebitService.DebitPurchase
        ' Amount is an Integer passed as given; CollectPurchase, by contrast, names its amount
        ' AmountInCents.
        Return _WS.DebitPurchase(ProxySecurityToken, Endpoint, FacilityCode, ResidentID, Amount, TransactionId, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function DebitRefund(ProxySecurityToken As String, Endpoint As String, FacilityCode As String, ResidentID As String, TransactionId As String) As ComAppDebitTimeProxy.ResponseObject Implements IComAppDebitService.DebitRefund
        Return _WS.DebitRefund(ProxySecurityToken, Endpoint, FacilityCode, ResidentID, TransactionId, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function SynchronizeAccounts(ProxySecurityToken As String, Endpoint As String, FacilityCode As String, Accts() As EntityObject) As ComAppDebitTimeProxy.ResponseObject() Implements IComAppDebitService.SynchronizeAccounts
        ' Sends every account in one request and returns the service's array of ResponseObject.
        Return _WS.SynchronizeAccounts(ProxySecurityToken, Endpoint, FacilityCode, Accts, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function UpdateAccount(ProxySecurityToken As String, Endpoint As String, FacilityCode As String, Acct As EntityObject) As ComAppDebitTimeProxy.ResponseObject Implements IComAppDebitService.UpdateAccount
        Return _WS.UpdateAccount(ProxySecurityToken, Endpoint, FacilityCode, Acct, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function CollectPurchase(ProxySecurityToken As String, Endpoint As String, PhoneNumber As String, FacilityCode As String, Address1 As String, Address2 As String, City As String, State As String, ZipCode As String, FirstName As String, LastName As String, AmountInCents As Integer, TransactionID As String) As ComAppDebitTimeProxy.ResponseObject Implements IComAppDebitService.CollectPurchase
        ' Thirteen caller values are positional and mostly strings, with PhoneNumber ahead of
        ' FacilityCode unlike the other methods, so a swapped pair such as City and State or
        ' FirstName and LastName still compiles.
        Return _WS.CollectPurchase(ProxySecurityToken, Endpoint, PhoneNumber, FacilityCode, Address1, Address2, City, State, ZipCode, FirstName, LastName, AmountInCents, TransactionID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

End Class
