' Declares booking lookups over imported OMSBookingService response types, each scoped by jail
' location.
Imports libLockdown.OMSBookingService

Public Interface IOMSBookingService

    Function getActiveBookings(JailLocation As String) As getActiveBookingsSimpleResponseReturn

    ''' <summary>
    ''' Date_1Specified travels beside Date_1 as its own flag.
    ''' </summary>
    Function getBookingsAfterDate(Date_1 As Date, Date_1Specified As Boolean, JailLocation As String) As getBookingsAfterDateResponseReturn

    Function lookUpAllInmatesByPCP(ResidentID As String, JailLocation As String) As lookUpAllInmatesByPCPResponseReturn

    Function lookUpInmateByPCP(ResidentID As String, JailLocation As String) As lookUpInmateByPCPResponseReturn

End Interface
