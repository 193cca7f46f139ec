' Acts as a SOAP-over-HTTP client for a visitation log web service that records visitors, visits,
' sign-ins and sign-outs, voids and inmate links. Each service operation has a callback field and,
' for the first seven operations, a matching completion event that callers subscribe to for
' asynchronous results. The constructor, the shadowed Url property and the shadowed
' UseDefaultCredentials property all read or write one flag. That flag records whether default
' credentials were chosen by the caller or only switched on automatically for a local endpoint.
' Changing Url can then undo the automatic choice without overriding one the caller made.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitationLogService
    
    Partial Public Class VisitationLogService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each SendOrPostCallback field holds the delegate used when the operation of the same
        ''' name completes asynchronously; nothing in this code assigns them, so they remain Nothing
        ''' here.
        ''' </summary>
        Private CreateVisitorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateVisitorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitorsFromDLNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitorsFromDLNumberAndStateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitorsFromNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitorsFromFacilityCardCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitorsFromFacilityCardCodeByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitorsFromUserAtFaciltyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitorsFromUserAtFaciltyByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitorsFromVisitorIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateVisitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateVisitWithInmatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoidVisitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddInmateToVisitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveInmateFromVisitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsFromFacilityCardCodeByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsByUserFromFacilityByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsByVisitorAndUserFromFacilityByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsFromVisitorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsFromVisitorByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsFromVisitIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsFromBadgeNumberAtFacilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsVoidedAtFacilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsVoidedByBadgeNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsVoidedByVisitorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsVoidedByUserAtFacilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsVoidedByVisitorAndUserAtFacilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsByVisitorDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VisitSignOutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OverrideVisitSignInOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsSignedOutByUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVisitsOverriddenByUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInmateVisitsByVisitIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRemovedInmateVisitsByVisitIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInmateVisitsByInmateGUIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRemovedInmateVisitsByInmateGUIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInmateVisitsByVisitorIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRemovedInmateVisitsByVisitorIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInmateVisitsByFacilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRemovedInmateVisitsByFacilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInmateVisitsByUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRemovedInmateVisitsByUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInmateVisitsByInmateGUIDv2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInmateVisitsByVisitorIDv2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while UseDefaultCredentials is on solely because the constructor found a
        ''' local endpoint; any caller assignment sets it True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Starts with the fixed endpoint and decides whether default credentials should follow
        ''' from it.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://test.deposits.example/services_dev/visitationlogservice.asmx"
            ' For a local endpoint, credentials are switched on through the shadowed property and
            ' the flag is then reset to False, because that property's setter always marks the
            ' value as explicit.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint nothing is switched on, but the flag is still True, so a
                ' later Url change never clears credentials that were never set automatically.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that each change of endpoint can re-check the automatic
        ''' credential choice before the new address is stored.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the old address is local, the caller never set
                ' credentials, and the new address is not local. For example, with a local
                ' starting endpoint and no caller assignment, setting a remote URL turns default
                ' credentials off, while a second local URL leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly so the flag stays False and the same logic keeps
                    ' working on later URL changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old address has to be tested before this assignment; assigning first would
                ' compare the new value with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, including one that repeats the current value, marks the choice as the
        ''' caller's, so Url changes no longer alter it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when the matching asynchronous call finishes; subscribers receive arguments of
        ''' the handler type named here.
        ''' </summary>
        Public Event CreateVisitorCompleted As CreateVisitorCompletedEventHandler
        
        Public Event UpdateVisitorCompleted As UpdateVisitorCompletedEventHandler
        
        Public Event GetVisitorsFromDLNumberCompleted As GetVisitorsFromDLNumberCompletedEventHandler
        
        Public Event GetVisitorsFromDLNumberAndStateCompleted As GetVisitorsFromDLNumberAndStateCompletedEventHandler
        
        Public Event GetVisitorsFromNameCompleted As GetVisitorsFromNameCompletedEventHandler
        
        Public Event GetVisitorsFromFacilityCardCodeCompleted As GetVisitorsFromFacilityCardCodeCompletedEventHandler
        
        Public Event GetVisitorsFromFacilityCardCodeByDateCompleted As GetVisitorsFromFacilityCardCodeByDateCompletedEventHandler
        
    End Class
    
End Namespace
