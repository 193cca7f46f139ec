' Declares, on the CCServiceLegacy SOAP client class, one completion event per transaction query:
' approved, failed, voided, unprocessed ACH or ArgentCheck, and batch-date lookups. Each event has
' its own delegate type, so subscribers get arguments specific to that query. In Visual Basic only
' code inside CCServiceLegacy can raise these events; other callers can only attach or detach
' handlers.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CCService
    
    Partial Public Class CCServiceLegacy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Approved queries come in three forms: ArgentNonACH customers within a date range, and by
        ''' customer ID, with or without dates.
        ''' </summary>
        Public Event GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompleted As GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventHandler

        Public Event GetTransactionsApprovedForCustomerIDCompleted As GetTransactionsApprovedForCustomerIDCompletedEventHandler

        Public Event GetTransactionsApprovedForCustomerIDBetweenDatesCompleted As GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventHandler

        ''' <summary>
        ''' Failed and voided queries each have four forms (all, between dates, by customer ID, by
        ''' customer ID between dates), so a handler attached to one form is not called for another.
        ''' </summary>
        Public Event GetTransactionsFailedCompleted As GetTransactionsFailedCompletedEventHandler

        Public Event GetTransactionsFailedBetweenDatesCompleted As GetTransactionsFailedBetweenDatesCompletedEventHandler

        Public Event GetTransactionsFailedForCustomerIDCompleted As GetTransactionsFailedForCustomerIDCompletedEventHandler

        Public Event GetTransactionsFailedForCustomerIDBetweenDatesCompleted As GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventHandler

        Public Event GetTransactionsVoidedCompleted As GetTransactionsVoidedCompletedEventHandler

        Public Event GetTransactionsVoidedBetweenDatesCompleted As GetTransactionsVoidedBetweenDatesCompletedEventHandler

        Public Event GetTransactionsVoidedForCustomerIDCompleted As GetTransactionsVoidedForCustomerIDCompletedEventHandler

        Public Event GetTransactionsVoidedForCustomerIDBetweenDatesCompleted As GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventHandler

        ''' <summary>
        ''' Unprocessed queries split by payment kind, ACH or ArgentCheck, each in an undated and a
        ''' date-range form.
        ''' </summary>
        Public Event GetTransactionsACHUnprocessedCompleted As GetTransactionsACHUnprocessedCompletedEventHandler

        Public Event GetTransactionsArgentCheckUnprocessedCompleted As GetTransactionsArgentCheckUnprocessedCompletedEventHandler

        Public Event GetTransactionsACHUnprocessedBetweenDatesCompleted As GetTransactionsACHUnprocessedBetweenDatesCompletedEventHandler

        Public Event GetTransactionsArgentCheckUnprocessedBetweenDatesCompleted As GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventHandler

        ''' <summary>
        ''' Batch-date lookups likewise split into an ACH form and a check form.
        ''' </summary>
        Public Event GetTransactionsACHBatchDateCompleted As GetTransactionsACHBatchDateCompletedEventHandler

        Public Event GetTransactionsCheckBatchDateCompleted As GetTransactionsCheckBatchDateCompletedEventHandler

    End Class

End Namespace
