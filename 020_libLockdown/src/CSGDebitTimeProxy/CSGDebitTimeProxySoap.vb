' Declares a WCF service contract for four SOAP operations: inmate sync, inmate balance,
' debit-time purchase and debit-time refund. Each operation is offered as a blocking call and as a
' Task-returning call. The caller passes one request object and gets back the matching response
' type, and the ConfigurationName ties the interface to an endpoint entry in configuration.
Option Strict On
Option Explicit On

Imports System

Namespace CSGDebitTimeProxy
    
    ''' <summary>
    ''' The ConfigurationName string has to match the contract named by an endpoint in
    ''' configuration. Renaming the interface or its namespace leaves this string, and so the
    ''' endpoint lookup, unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="CSGDebitTimeProxy.CSGDebitTimeProxySoap")>  _
    Public Interface CSGDebitTimeProxySoap
        
        ''' <summary>
        ''' The Action sets the SOAP action header sent with the request. ReplyAction "*" leaves the
        ''' action of the reply unconstrained.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CSGInmateSync", ReplyAction:="*")>  _
        Function CSGInmateSync(ByVal request As CSGInmateSyncRequest) As CSGInmateSyncResponse
        
        ''' <summary>
        ''' This method keeps the same Action as CSGInmateSync so that WCF pairs the two methods as
        ''' one operation, and awaiting the Task yields the response the blocking call would return.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CSGInmateSync", ReplyAction:="*")>  _
        Function CSGInmateSyncAsync(ByVal request As CSGInmateSyncRequest) As System.Threading.Tasks.Task(Of CSGInmateSyncResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CSGInmateBalance", ReplyAction:="*")>  _
        Function CSGInmateBalance(ByVal request As CSGInmateBalanceRequest) As CSGInmateBalanceResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CSGInmateBalance", ReplyAction:="*")>  _
        Function CSGInmateBalanceAsync(ByVal request As CSGInmateBalanceRequest) As System.Threading.Tasks.Task(Of CSGInmateBalanceResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CSGPurchaseDebitime", ReplyAction:="*")>  _
        Function CSGPurchaseDebitime(ByVal request As CSGPurchaseDebitimeRequest) As CSGPurchaseDebitimeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CSGPurchaseDebitime", ReplyAction:="*")>  _
        Function CSGPurchaseDebitimeAsync(ByVal request As CSGPurchaseDebitimeRequest) As System.Threading.Tasks.Task(Of CSGPurchaseDebitimeResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CSGRefundDebitime", ReplyAction:="*")>  _
        Function CSGRefundDebitime(ByVal request As CSGRefundDebitimeRequest) As CSGRefundDebitimeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CSGRefundDebitime", ReplyAction:="*")>  _
        Function CSGRefundDebitimeAsync(ByVal request As CSGRefundDebitimeRequest) As System.Threading.Tasks.Task(Of CSGRefundDebitimeResponse)
    End Interface
    
End Namespace
