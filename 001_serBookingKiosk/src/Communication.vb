' Exposes a WCF contract through which a remote client switches a booking kiosk on and off,
' queries its acceptors and credit state, and shuts the host process down. Each operation forwards
' to the BookingKiosk object passed to Init, so Init must run before calls arrive, otherwise the
' forwarded calls meet a null reference. Single instance and single concurrency mean one shared
' object serves every client, one call at a time.
Imports System.ServiceModel

<ServiceContract(Namespace:="http://BookingKiosk")> _
<XmlSerializerFormat()> _
Public Interface ICommunication
    <OperationContract()> _
    Sub EnableKiosk(ByVal EntityID As String, ByVal EntityName As String, ByVal MaxDeposit As Integer)
    <OperationContract()> _
    Sub DisableKiosk()
    <OperationContract()> _
    Function KioskRunning() As Boolean
    <OperationContract()> _
    Function FoundBillAcceptor() As Boolean
    <OperationContract()> _
    Function FoundCoinAcceptor() As Boolean
    <OperationContract()> _
    Function IsNewCredit() As Boolean
    <OperationContract()> _
    Function KioskServiceName() As String
    <OperationContract()> _
    Sub KillService()
End Interface

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)> _
Public Class Communication
    Implements ICommunication
    Private _Kiosk As BookingKiosk
    Private GlobalSettings As libBookingKiosk.GlobalSettings

    Public Sub Init(ByRef ParrentService As BookingKiosk, ByRef Globals As libBookingKiosk.GlobalSettings)
        ' GlobalSettings is assigned before the Try so the Catch block can log through it.
        GlobalSettings = Globals
        Try
            _Kiosk = ParrentService
        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Exception in Booking Communication Init: " & ex.Message)
        End Try
    End Sub

    Public Sub DisableKiosk() Implements ICommunication.DisableKiosk
        _Kiosk.DisableKiosk()
    End Sub

    Public Sub EnableKiosk(ByVal EntityID As String, ByVal EntityName As String, ByVal MaxDeposit As Integer) Implements ICommunication.EnableKiosk
        _Kiosk.EnableKiosk(EntityID, EntityName, MaxDeposit)
    End Sub

    Public Function KioskRunning() As Boolean Implements ICommunication.KioskRunning
        Return _Kiosk.KioskRunning
    End Function

    Public Function FoundBillAcceptor() As Boolean Implements ICommunication.FoundBillAcceptor
        Return _Kiosk.FoundbillAcceptor
    End Function

    Public Function FoundCoinAcceptor() As Boolean Implements ICommunication.FoundCoinAcceptor
        Return _Kiosk.FoundCoinAcceptor
    End Function

    Public Function IsNewCredit() As Boolean Implements ICommunication.IsNewCredit
        Return _Kiosk.IsNewCredit
    End Function

    Public Function KioskServiceName() As String Implements ICommunication.KioskServiceName
        Return _Kiosk.KioskServiceName
    End Function

    Public Sub KillService() Implements ICommunication.KillService
        ' The monitor service is matched by exact name, and FirstOrDefault gives Nothing when it
        ' is not installed.
        Dim mon As ServiceProcess.ServiceController = (From S As ServiceProcess.ServiceController In ServiceProcess.ServiceController.GetServices Where S.ServiceName = "LockdownBookingMonitor").FirstOrDefault
        ' Stop is only requested for a service that exists and is not already stopped, and it does
        ' not wait for the Stopped state.
        If mon IsNot Nothing AndAlso mon.Status <> ServiceProcess.ServiceControllerStatus.Stopped Then
            mon.Stop()
        End If
        ' The whole process exits with code 1, so the calling client may get no normal reply.
        Environment.Exit(1)
    End Sub


End Class
