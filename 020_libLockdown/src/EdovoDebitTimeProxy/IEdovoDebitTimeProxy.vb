' Declares a WCF service contract with three operations: getting resident transactions for a site
' code and token, confirming a list of transactions, and a resident release. Each is offered as a
' blocking call and a Task-returning twin. Unlike the request-object contracts in the other
' proxies, parameters are passed one by one, and each reply action is named explicitly rather than
' left as "*".
Option Strict On
Option Explicit On

Imports System

Namespace EdovoDebitTimeProxy
    
    ''' <summary>
    ''' The ConfigurationName has to match the contract named by an endpoint in configuration; if it
    ''' does not, no endpoint is found for this interface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="EdovoDebitTimeProxy.IEdovoDebitTimeProxy")>  _
    Public Interface IEdovoDebitTimeProxy
        
        ''' <summary>
        ''' WCF uses parameter names as element names in the request. Renaming SiteCode or Token,
        ''' even just changing their case, therefore changes the message the service receives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IEdovoDebitTimeProxy/GetResidentTransactions", ReplyAction:="http://tempuri.org/IEdovoDebitTimeProxy/GetResidentTransactionsResponse")>  _
        Function GetResidentTransactions(ByVal SiteCode As String, ByVal Token As String) As EdovoResidentTransactionResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IEdovoDebitTimeProxy/GetResidentTransactions", ReplyAction:="http://tempuri.org/IEdovoDebitTimeProxy/GetResidentTransactionsResponse")>  _
        Function GetResidentTransactionsAsync(ByVal SiteCode As String, ByVal Token As String) As System.Threading.Tasks.Task(Of EdovoResidentTransactionResponse)
        
        ''' <summary>
        ''' ConfirmationList is sent as an array of EdovoConfirmationTransaction. The Async twin
        ''' must keep the same parameters and Action so that WCF pairs the two methods as one
        ''' operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IEdovoDebitTimeProxy/ConfirmResidentTransaction", ReplyAction:="http://tempuri.org/IEdovoDebitTimeProxy/ConfirmResidentTransactionResponse")>  _
        Function ConfirmResidentTransaction(ByVal SiteCode As String, ByVal Token As String, ByVal ConfirmationList() As EdovoConfirmationTransaction) As EdovoConfirmationResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IEdovoDebitTimeProxy/ConfirmResidentTransaction", ReplyAction:="http://tempuri.org/IEdovoDebitTimeProxy/ConfirmResidentTransactionResponse")>  _
        Function ConfirmResidentTransactionAsync(ByVal SiteCode As String, ByVal Token As String, ByVal ConfirmationList() As EdovoConfirmationTransaction) As System.Threading.Tasks.Task(Of EdovoConfirmationResponse)
        
        ''' <summary>
        ''' The Task twin below has to list the same five parameters with the same names and the
        ''' same Action, because WCF pairs the two methods by name and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IEdovoDebitTimeProxy/ResidentRelease", ReplyAction:="http://tempuri.org/IEdovoDebitTimeProxy/ResidentReleaseResponse")>  _
        Function ResidentRelease(ByVal SecurityToken As String, ByVal RemoteToken As String, ByVal ResidentID As String, ByVal Endpoint As String, ByVal Credentials As AccessTokenAnswerComponents) As EdovoRefundResidentResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IEdovoDebitTimeProxy/ResidentRelease", ReplyAction:="http://tempuri.org/IEdovoDebitTimeProxy/ResidentReleaseResponse")>  _
        Function ResidentReleaseAsync(ByVal SecurityToken As String, ByVal RemoteToken As String, ByVal ResidentID As String, ByVal Endpoint As String, ByVal Credentials As AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of EdovoRefundResidentResponse)
    End Interface
    
End Namespace
