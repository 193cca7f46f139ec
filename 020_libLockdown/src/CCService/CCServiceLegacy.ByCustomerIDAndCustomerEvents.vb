Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CCService
    
    Partial Public Class CCServiceLegacy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event GetTransactionsACHUnprocessedByCustomerIDCompleted As GetTransactionsACHUnprocessedByCustomerIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionsArgentCheckUnprocessedByCustomerIDCompleted As GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompleted As GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompleted As GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionsACHBatchDateByCustomerIDCompleted As GetTransactionsACHBatchDateByCustomerIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionsCheckBatchDateByCustomerIDCompleted As GetTransactionsCheckBatchDateByCustomerIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompleted As GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompleted As GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomersAllCompleted As GetCustomersAllCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomersAllACHCompleted As GetCustomersAllACHCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomersAllNonACHCompleted As GetCustomersAllNonACHCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomerByIDCompleted As GetCustomerByIDCompletedEventHandler
        
    End Class
    
End Namespace
