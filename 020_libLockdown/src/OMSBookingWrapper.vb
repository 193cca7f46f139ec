' Passes booking lookups unchanged to a BookInmateWSEJBService behind IOMSBookingService. Each
' method makes exactly one service call and returns its response.
Imports System.ServiceModel
Imports libLockdown.OMSBookingService

''' <summary>
''' Provides wrapper to allow mocking service
''' </summary>
''' <remarks></remarks>
Public Class OMSBookingWrapper
    Implements IOMSBookingService

    Private ReadOnly _WS As BookInmateWSEJBService
    Public Sub New(ByVal client As BookInmateWSEJBService)
        _WS = client
    End Sub

    ''' <summary>
    ''' Calls getActiveBookingsSimple, so the interface name does not match the service operation.
    ''' </summary>
    Public Function getActiveBookings(ByVal JailLocation As String) As libLockdown.OMSBookingService.getActiveBookingsSimpleResponseReturn Implements libLockdown.IOMSBookingService.getActiveBookings
        Return _WS.getActiveBookingsSimple(JailLocation)
    End Function

    ''' <summary>
    ''' Date_1Specified is passed as given and is not derived from Date_1 here.
    ''' </summary>
    Public Function getBookingsAfterDate(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal JailLocation As String) As libLockdown.OMSBookingService.getBookingsAfterDateResponseReturn Implements libLockdown.IOMSBookingService.getBookingsAfterDate
        Return _WS.getBookingsAfterDate(Date_1, Date_1Specified, JailLocation)
    End Function

    ''' <summary>
    ''' Plural form of lookUpInmateByPCP, sent to its own service operation.
    ''' </summary>
    Public Function lookUpAllInmatesByPCP(ByVal ResidentID As String, ByVal JailLocation As String) As libLockdown.OMSBookingService.lookUpAllInmatesByPCPResponseReturn Implements libLockdown.IOMSBookingService.lookUpAllInmatesByPCP
        Return _WS.lookUpAllInmatesByPCP(ResidentID, JailLocation)
    End Function

    Public Function lookUpInmateByPCP(ByVal ResidentID As String, ByVal JailLocation As String) As libLockdown.OMSBookingService.lookUpInmateByPCPResponseReturn Implements libLockdown.IOMSBookingService.lookUpInmateByPCP
        Return _WS.lookUpInmateByPCP(ResidentID, JailLocation)
    End Function

End Class
