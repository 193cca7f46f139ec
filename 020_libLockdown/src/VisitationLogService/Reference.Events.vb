' Declares the delegate types for the completion events of the VisitationLogService proxy's
' asynchronous calls, one per web method. Each delegate takes the sender and an event-args object
' of the type named after its method. A handler attached to a call's completion event must have
' this shape, and it reads the reply from that typed argument. The file keeps no state; the
' delegates only fix the signatures that tie each call to its own results type.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace VisitationLogService
    
    ''' <summary>
    ''' The three visitor lookups (by user at a facility, the same by date, and by visitor ID) each
    ''' get their own handler type because e is typed per method. One handler shared among them
    ''' would have to declare e with a wider type such as Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitorsFromUserAtFaciltyCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitorsFromUserAtFaciltyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitorsFromUserAtFaciltyByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitorsFromUserAtFaciltyByDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitorsFromVisitorIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitorsFromVisitorIDCompletedEventArgs)
    
    ''' <summary>
    ''' CreateVisit and CreateVisitWithInmates complete through separate delegates. Code that
    ''' creates visits both ways needs a handler of each shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreateVisitCompletedEventHandler(ByVal sender As Object, ByVal e As CreateVisitCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreateVisitWithInmatesCompletedEventHandler(ByVal sender As Object, ByVal e As CreateVisitWithInmatesCompletedEventArgs)
    
    ''' <summary>
    ''' Each call that changes a visit (void, add an inmate, remove an inmate) reports its outcome
    ''' through its own args type. A shared handler could tell which call finished only from that
    ''' type or from the sender.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VoidVisitCompletedEventHandler(ByVal sender As Object, ByVal e As VoidVisitCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AddInmateToVisitCompletedEventHandler(ByVal sender As Object, ByVal e As AddInmateToVisitCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RemoveInmateFromVisitCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveInmateFromVisitCompletedEventArgs)
    
    ''' <summary>
    ''' From here the delegates serve the visit queries, split by key (facility card code, user,
    ''' visitor, visitor and user, visit ID, badge number) and by whether a date is part of the
    ''' query. Each key combination is a separate web method with its own completion type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsFromFacilityCardCodeByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsFromFacilityCardCodeByDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsByUserFromFacilityByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsByUserFromFacilityByDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsByVisitorAndUserFromFacilityByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsByVisitorAndUserFromFacilityByDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsFromVisitorCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsFromVisitorCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsFromVisitorByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsFromVisitorByDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsFromVisitIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsFromVisitIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsFromBadgeNumberAtFacilityCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsFromBadgeNumberAtFacilityCompletedEventArgs)
    
    ''' <summary>
    ''' The voided-visit queries have their own delegates, separate from the visit queries above.
    ''' Code that reads both live and voided visits must attach handlers of both kinds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsVoidedAtFacilityCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsVoidedAtFacilityCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsVoidedByBadgeNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsVoidedByBadgeNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsVoidedByVisitorCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsVoidedByVisitorCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsVoidedByUserAtFacilityCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsVoidedByUserAtFacilityCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsVoidedByVisitorAndUserAtFacilityCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsVoidedByVisitorAndUserAtFacilityCompletedEventArgs)
    
    ''' <summary>
    ''' The completion handler for GetVisitsByVisitorDataSet receives its reply through its own args
    ''' type, like the other queries here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsByVisitorDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsByVisitorDataSetCompletedEventArgs)
    
    ''' <summary>
    ''' Sign-out and the sign-in override complete through their own delegates. The two queries
    ''' after them, for visits signed out or overridden by a user, have delegates of their own as
    ''' well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VisitSignOutCompletedEventHandler(ByVal sender As Object, ByVal e As VisitSignOutCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub OverrideVisitSignInCompletedEventHandler(ByVal sender As Object, ByVal e As OverrideVisitSignInCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsSignedOutByUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsSignedOutByUserCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitsOverriddenByUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitsOverriddenByUserCompletedEventArgs)
    
    ''' <summary>
    ''' The inmate-visit queries come in pairs: a plain call and a Removed counterpart, keyed by
    ''' visit ID, inmate GUID, visitor ID, facility or user. Each of the ten has its own handler
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateVisitsByVisitIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateVisitsByVisitIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetRemovedInmateVisitsByVisitIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetRemovedInmateVisitsByVisitIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateVisitsByInmateGUIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateVisitsByInmateGUIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetRemovedInmateVisitsByInmateGUIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetRemovedInmateVisitsByInmateGUIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateVisitsByVisitorIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateVisitsByVisitorIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetRemovedInmateVisitsByVisitorIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetRemovedInmateVisitsByVisitorIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateVisitsByFacilityCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateVisitsByFacilityCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetRemovedInmateVisitsByFacilityCompletedEventHandler(ByVal sender As Object, ByVal e As GetRemovedInmateVisitsByFacilityCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateVisitsByUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateVisitsByUserCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetRemovedInmateVisitsByUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetRemovedInmateVisitsByUserCompletedEventArgs)
    
    ''' <summary>
    ''' The v2 calls exist beside the first inmate-visit queries for inmate GUID, visitor ID,
    ''' facility and user, not in place of them. Each has a separate delegate whose e is its own
    ''' args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateVisitsByInmateGUIDv2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateVisitsByInmateGUIDv2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateVisitsByVisitorIDv2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateVisitsByVisitorIDv2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateVisitsByFacilityV2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateVisitsByFacilityV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateVisitsByUserV2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateVisitsByUserV2CompletedEventArgs)
    
    ''' <summary>
    ''' CreateVisitor and UpdateVisitor complete through their own handler types, separate from the
    ''' visit calls above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreateVisitorCompletedEventHandler(ByVal sender As Object, ByVal e As CreateVisitorCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateVisitorCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateVisitorCompletedEventArgs)
    
    ''' <summary>
    ''' The remaining visitor lookups search by DLNumber, by DLNumber and state, by name, and by
    ''' facility card code, the last also with a date. As with the rest, each carries its result in
    ''' the args type named in its signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitorsFromDLNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitorsFromDLNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitorsFromDLNumberAndStateCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitorsFromDLNumberAndStateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitorsFromNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitorsFromNameCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitorsFromFacilityCardCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitorsFromFacilityCardCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVisitorsFromFacilityCardCodeByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetVisitorsFromFacilityCardCodeByDateCompletedEventArgs)
End Namespace
