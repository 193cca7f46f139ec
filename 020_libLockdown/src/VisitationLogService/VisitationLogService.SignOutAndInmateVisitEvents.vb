Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitationLogService
    
    Partial Public Class VisitationLogService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event GetVisitsVoidedByVisitorAndUserAtFacilityCompleted As GetVisitsVoidedByVisitorAndUserAtFacilityCompletedEventHandler
        
        '''<remarks/>
        Public Event GetVisitsByVisitorDataSetCompleted As GetVisitsByVisitorDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event VisitSignOutCompleted As VisitSignOutCompletedEventHandler
        
        '''<remarks/>
        Public Event OverrideVisitSignInCompleted As OverrideVisitSignInCompletedEventHandler
        
        '''<remarks/>
        Public Event GetVisitsSignedOutByUserCompleted As GetVisitsSignedOutByUserCompletedEventHandler
        
        '''<remarks/>
        Public Event GetVisitsOverriddenByUserCompleted As GetVisitsOverriddenByUserCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateVisitsByVisitIDCompleted As GetInmateVisitsByVisitIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRemovedInmateVisitsByVisitIDCompleted As GetRemovedInmateVisitsByVisitIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateVisitsByInmateGUIDCompleted As GetInmateVisitsByInmateGUIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRemovedInmateVisitsByInmateGUIDCompleted As GetRemovedInmateVisitsByInmateGUIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateVisitsByVisitorIDCompleted As GetInmateVisitsByVisitorIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRemovedInmateVisitsByVisitorIDCompleted As GetRemovedInmateVisitsByVisitorIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateVisitsByFacilityCompleted As GetInmateVisitsByFacilityCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRemovedInmateVisitsByFacilityCompleted As GetRemovedInmateVisitsByFacilityCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateVisitsByUserCompleted As GetInmateVisitsByUserCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRemovedInmateVisitsByUserCompleted As GetRemovedInmateVisitsByUserCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateVisitsByInmateGUIDv2Completed As GetInmateVisitsByInmateGUIDv2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateVisitsByVisitorIDv2Completed As GetInmateVisitsByVisitorIDv2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateVisitsByFacilityV2Completed As GetInmateVisitsByFacilityV2CompletedEventHandler
    End Class
    
End Namespace
