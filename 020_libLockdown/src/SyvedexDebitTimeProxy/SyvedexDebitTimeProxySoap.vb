' Declares a WCF service contract for five SOAP operations: debit inquiry, purchase, refund,
' account synchronization and account update. Each is a blocking call that takes one request
' object and returns its response, paired with a Task-returning twin that shares its Action. The
' ConfigurationName ties the interface to an endpoint in configuration.
Option Strict On
Option Explicit On

Imports System

Namespace SyvedexDebitTimeProxy
    
    ''' <summary>
    ''' The ConfigurationName is a fixed string, so renaming the interface or its namespace leaves
    ''' configuration lookup unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap")>  _
    Public Interface SyvedexDebitTimeProxySoap
        
        ''' <summary>
        ''' The Action sets the SOAP action header this request goes out with. ReplyAction "*"
        ''' leaves the action of the reply unconstrained.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DebitInquiry", ReplyAction:="*")>  _
        Function DebitInquiry(ByVal request As DebitInquiryRequest) As DebitInquiryResponse
        
        ''' <summary>
        ''' This method shares its Action with DebitInquiry, so WCF treats the two as one operation,
        ''' and their request and response types have to stay identical.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DebitInquiry", ReplyAction:="*")>  _
        Function DebitInquiryAsync(ByVal request As DebitInquiryRequest) As System.Threading.Tasks.Task(Of DebitInquiryResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DebitPurchase", ReplyAction:="*")>  _
        Function DebitPurchase(ByVal request As DebitPurchaseRequest) As DebitPurchaseResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DebitPurchase", ReplyAction:="*")>  _
        Function DebitPurchaseAsync(ByVal request As DebitPurchaseRequest) As System.Threading.Tasks.Task(Of DebitPurchaseResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DebitRefund", ReplyAction:="*")>  _
        Function DebitRefund(ByVal request As DebitRefundRequest) As DebitRefundResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DebitRefund", ReplyAction:="*")>  _
        Function DebitRefundAsync(ByVal request As DebitRefundRequest) As System.Threading.Tasks.Task(Of DebitRefundResponse)
        
        ''' <summary>
        ''' As with every pair here, changing the Action on only one of SynchronizeAccounts and
        ''' SynchronizeAccountsAsync breaks the pairing that makes them a single operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SynchronizeAccounts", ReplyAction:="*")>  _
        Function SynchronizeAccounts(ByVal request As SynchronizeAccountsRequest) As SynchronizeAccountsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SynchronizeAccounts", ReplyAction:="*")>  _
        Function SynchronizeAccountsAsync(ByVal request As SynchronizeAccountsRequest) As System.Threading.Tasks.Task(Of SynchronizeAccountsResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateAccount", ReplyAction:="*")>  _
        Function UpdateAccount(ByVal request As UpdateAccountRequest) As UpdateAccountResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateAccount", ReplyAction:="*")>  _
        Function UpdateAccountAsync(ByVal request As UpdateAccountRequest) As System.Threading.Tasks.Task(Of UpdateAccountResponse)
    End Interface
    
End Namespace
