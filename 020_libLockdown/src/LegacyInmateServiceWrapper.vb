' Presents the legacy inmate account operations through ILegacyInmateService, passing each call
' unchanged to LegacyInmateProxyService and appending answer components built from the inherited
' Creds. Every method takes the same leading block of token, endpoint, username, password, client
' ID and site ID before its own fields. The per-site login therefore travels with each request
' instead of being stored in the wrapper. Between calls, the wrapper keeps only the proxy
' reference and the base-class state set in the constructor.
Imports libLockdown.LegacyInmateProxy

Public Class LegacyInmateServiceWrapper
    Inherits WSTokenManager
    Implements ILegacyInmateService

    ''' <summary>
    ''' Set only by the constructor and read by every method; it is not checked for Nothing.
    ''' </summary>
    Dim _WS As LegacyInmateProxy.LegacyInmateProxyService
    ''' <summary>
    ''' The base constructor runs first, as VB requires, so Creds is ready before the proxy is
    ''' stored and before any method can run.
    ''' </summary>
    Public Sub New(Client As LegacyInmateProxy.LegacyInmateProxyService, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub

    ''' <summary>
    ''' SiteID is the only Integer in the shared leading block. Amounts such as PurchaseAmount are
    ''' Doubles and pass through without rounding.
    ''' </summary>
    Public Function LegacyAddFundInmateDebitAcct(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, OrderNo As String, InmateID As String, FirstName As String, LastName As String, PurchaseAmount As Double) As wsLegacyAddFundInmateDebitAcct Implements ILegacyInmateService.LegacyAddFundInmateDebitAcct
        Return _WS.LegacyAddFundInmateDebitAcct(Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, FirstName, LastName, PurchaseAmount, WSTokenManager.GetServiceAnswerComponents(Of LegacyInmateProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Card fields, including ExpDate and SecurityCode, are strings forwarded untouched.
    ''' PurchaseAmount and FeeAndTax stay separate Doubles and are not combined here. PaymentType
    ''' uses the proxy's PaymentTypeEnum brought in by the Imports.
    ''' </summary>
    Public Function LegacyAddFundPrepaidAcct(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String, CCAccountNumber As String, ExpDate As String, ZipCode As String, SecurityCode As String, PurchaseAmount As Double, FeeAndTax As Double, PaymentType As PaymentTypeEnum) As wsLegacyAddFundPrepaidAcct Implements ILegacyInmateService.LegacyAddFundPrepaidAcct
        Return _WS.LegacyAddFundPrepaidAcct(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, CCAccountNumber, ExpDate, ZipCode, SecurityCode, PurchaseAmount, FeeAndTax, PaymentType, WSTokenManager.GetServiceAnswerComponents(Of LegacyInmateProxy.AnswerComponents)(Creds))
    End Function
    Public Function LegacyCreateNewPrepaidAcct(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String, PrepaidAcctFirstName As String, PrepaidAcctLastName As String, PrepaidAcctEmail As String, InmateName As String) As wsLegacyCreateNewPrepaidAcct Implements ILegacyInmateService.LegacyCreateNewPrepaidAcct
        Return _WS.LegacyCreateNewPrepaidAcct(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PrepaidAcctFirstName, PrepaidAcctLastName, PrepaidAcctEmail, InmateName, WSTokenManager.GetServiceAnswerComponents(Of LegacyInmateProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Has the same parameters as LegacyGetPrepaidAcctPurchaseDetail; the two differ only in which
    ''' proxy operation is invoked.
    ''' </summary>
    Public Function LegacyGetDebitAcctPurchaseDetail(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String, PaymentType As PaymentTypeEnum, PurchaseAmount As Double) As wsLegacyGetDebitAcctPurchaseDetail Implements ILegacyInmateService.LegacyGetDebitAcctPurchaseDetail
        Return _WS.LegacyGetDebitAcctPurchaseDetail(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, WSTokenManager.GetServiceAnswerComponents(Of LegacyInmateProxy.AnswerComponents)(Creds))
    End Function
    Public Function LegacyGetInmateDebitAcctBalance(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, InmateID As String) As wsLegacyGetInmateDebitAcctBalance Implements ILegacyInmateService.LegacyGetInmateDebitAcctBalance
        Return _WS.LegacyGetInmateDebitAcctBalance(Token, Endpoint, Username, Password, ClientID, SiteID, InmateID, WSTokenManager.GetServiceAnswerComponents(Of LegacyInmateProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' FirstName and LastName come before InmateID here, whereas LegacyAddFundInmateDebitAcct puts
    ''' InmateID first. All are strings, so mixing the two orders compiles.
    ''' </summary>
    Public Function LegacyGetInmateInfo(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, FirstName As String, LastName As String, InmateID As String) As wsLegacyGetInmateInfo Implements ILegacyInmateService.LegacyGetInmateInfo
        Return _WS.LegacyGetInmateInfo(Token, Endpoint, Username, Password, ClientID, SiteID, FirstName, LastName, InmateID, WSTokenManager.GetServiceAnswerComponents(Of LegacyInmateProxy.AnswerComponents)(Creds))
    End Function
    Public Function LegacyGetPrepaidAcctInfo(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String) As wsLegacyGetPrepaidAcctInfo Implements ILegacyInmateService.LegacyGetPrepaidAcctInfo
        Return _WS.LegacyGetPrepaidAcctInfo(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, WSTokenManager.GetServiceAnswerComponents(Of LegacyInmateProxy.AnswerComponents)(Creds))
    End Function
    Public Function LegacyGetPrepaidAcctPurchaseDetail(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String, PaymentType As PaymentTypeEnum, PurchaseAmount As Double) As wsLegacyGetPrepaidAcctPurchaseDetail Implements ILegacyInmateService.LegacyGetPrepaidAcctPurchaseDetail
        Return _WS.LegacyGetPrepaidAcctPurchaseDetail(Token, Endpoint, Username, Password, ClientID, SiteID, PrepaidAcctNumber, PaymentType, PurchaseAmount, WSTokenManager.GetServiceAnswerComponents(Of LegacyInmateProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' RefundAmount is a Double and OrderNo a string, both forwarded as given; nothing here ties
    ''' the refund to an earlier add-fund call.
    ''' </summary>
    Public Function LegacyRefundInmateDebitAcct(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, OrderNo As String, InmateID As String, RefundAmount As Double) As wsLegacyRefundInmateDebitAcct Implements ILegacyInmateService.LegacyRefundInmateDebitAcct
        Return _WS.LegacyRefundInmateDebitAcct(Token, Endpoint, Username, Password, ClientID, SiteID, OrderNo, InmateID, RefundAmount, WSTokenManager.GetServiceAnswerComponents(Of LegacyInmateProxy.AnswerComponents)(Creds))
    End Function

End Class
