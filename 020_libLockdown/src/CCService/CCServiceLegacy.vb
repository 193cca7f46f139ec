' Declares public events on a SOAP HTTP client class: one per named service operation, each typed
' by its own handler delegate, for callers to subscribe to. The class gets its SOAP request
' handling from SoapHttpClientProtocol, and Option Strict On rejects implicit narrowing
' conversions and late binding throughout.
Option Strict On
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CCService
    
    Partial Public Class CCServiceLegacy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each event's signature is fixed by its delegate type, so a handler must match that
        ''' delegate; attach one with AddHandler, or through a WithEvents field and Handles.
        ''' </summary>
        Public Event GetPaymentMethodsV2Completed As GetPaymentMethodsV2CompletedEventHandler
        
        Public Event GetPaymentMethodByUniqueIDCompleted As GetPaymentMethodByUniqueIDCompletedEventHandler
        
        Public Event DeletePaymentMethodCompleted As DeletePaymentMethodCompletedEventHandler
        
        Public Event GetUpdatedTransactionInfoCompleted As GetUpdatedTransactionInfoCompletedEventHandler
        
        Public Event GetCCResponseCompleted As GetCCResponseCompletedEventHandler
        
        ''' <summary>
        ''' This is a separate event from GetCCResponseCompleted, so a handler attached to one is
        ''' never called for the other.
        ''' </summary>
        Public Event GetCCResponseSecureCompleted As GetCCResponseSecureCompletedEventHandler
        
        Public Event GetTransactionsAllCompleted As GetTransactionsAllCompletedEventHandler
        
        Public Event GetTransactionByIDCompleted As GetTransactionByIDCompletedEventHandler
        
        Public Event GetTransactionsNewerThanIDCompleted As GetTransactionsNewerThanIDCompletedEventHandler
        
        Public Event GetTransactionsApprovedAllCustomersCompleted As GetTransactionsApprovedAllCustomersCompletedEventHandler
        
        ''' <summary>
        ''' The BetweenDates events are distinct from their undated counterparts, so subscribing to
        ''' one does not cover the other.
        ''' </summary>
        Public Event GetTransactionsApprovedAllCustomersBetweenDatesCompleted As GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventHandler
        
        Public Event GetTransactionsApprovedArgentACHCustomersCompleted As GetTransactionsApprovedArgentACHCustomersCompletedEventHandler
        
        Public Event GetTransactionsApprovedArgentACHCustomersBetweenDatesCompleted As GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventHandler
        
        Public Event GetTransactionsApprovedACHCustomersCompleted As GetTransactionsApprovedACHCustomersCompletedEventHandler
        
        Public Event GetTransactionsApprovedACHCustomersBetweenDatesCompleted As GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventHandler
        
        Public Event GetTransactionsApprovedNonACHCustomersCompleted As GetTransactionsApprovedNonACHCustomersCompletedEventHandler
        
        Public Event GetTransactionsApprovedNonACHCustomersBetweenDatesCompleted As GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' If one of these events is raised while no handler is attached, Visual Basic does
        ''' nothing, so subscribers are optional.
        ''' </summary>
        Public Event GetTransactionsApprovedArgentNonACHCustomersCompleted As GetTransactionsApprovedArgentNonACHCustomersCompletedEventHandler
        
    End Class
    
End Namespace
