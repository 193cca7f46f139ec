' Declares a set of public events on a SOAP-over-HTTP client class that outside code can subscribe
' to, each typed by its own handler delegate. Only code inside this class can raise them, and
' raising one with no subscribers does nothing. Option Strict Off allows late binding and implicit
' narrowing conversions, while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitationLogService
    
    Partial Public Class VisitationLogService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Subscribers attach with AddHandler, or with a WithEvents field and Handles, and the
        ''' handler must match this event's delegate signature.
        ''' </summary>
        Public Event GetVisitorsFromUserAtFaciltyCompleted As GetVisitorsFromUserAtFaciltyCompletedEventHandler
        
        Public Event GetVisitorsFromUserAtFaciltyByDateCompleted As GetVisitorsFromUserAtFaciltyByDateCompletedEventHandler
        
        Public Event GetVisitorsFromVisitorIDCompleted As GetVisitorsFromVisitorIDCompletedEventHandler
        
        ''' <summary>
        ''' Any number of handlers can attach to each event, and they run in the order they were
        ''' added.
        ''' </summary>
        Public Event CreateVisitCompleted As CreateVisitCompletedEventHandler
        
        Public Event CreateVisitWithInmatesCompleted As CreateVisitWithInmatesCompletedEventHandler
        
        Public Event VoidVisitCompleted As VoidVisitCompletedEventHandler
        
        Public Event AddInmateToVisitCompleted As AddInmateToVisitCompletedEventHandler
        
        Public Event RemoveInmateFromVisitCompleted As RemoveInmateFromVisitCompletedEventHandler
        
        Public Event GetVisitsFromFacilityCardCodeByDateCompleted As GetVisitsFromFacilityCardCodeByDateCompletedEventHandler
        
        Public Event GetVisitsByUserFromFacilityByDateCompleted As GetVisitsByUserFromFacilityByDateCompletedEventHandler
        
        Public Event GetVisitsByVisitorAndUserFromFacilityByDateCompleted As GetVisitsByVisitorAndUserFromFacilityByDateCompletedEventHandler
        
        Public Event GetVisitsFromVisitorCompleted As GetVisitsFromVisitorCompletedEventHandler
        
        Public Event GetVisitsFromVisitorByDateCompleted As GetVisitsFromVisitorByDateCompletedEventHandler
        
        Public Event GetVisitsFromVisitIDCompleted As GetVisitsFromVisitIDCompletedEventHandler
        
        Public Event GetVisitsFromBadgeNumberAtFacilityCompleted As GetVisitsFromBadgeNumberAtFacilityCompletedEventHandler
        
        Public Event GetVisitsVoidedAtFacilityCompleted As GetVisitsVoidedAtFacilityCompletedEventHandler
        
        Public Event GetVisitsVoidedByBadgeNumberCompleted As GetVisitsVoidedByBadgeNumberCompletedEventHandler
        
        Public Event GetVisitsVoidedByVisitorCompleted As GetVisitsVoidedByVisitorCompletedEventHandler
        
        ''' <summary>
        ''' A handler that throws stops any later handlers on the same event from running.
        ''' </summary>
        Public Event GetVisitsVoidedByUserAtFacilityCompleted As GetVisitsVoidedByUserAtFacilityCompletedEventHandler
        
    End Class
    
End Namespace
