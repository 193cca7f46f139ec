Imports libLockdown.Globals

''' <summary>
''' Phone-time accounts at the DRABEVO PIN service, reached through IGTLPinService
''' (ServiceWrappers.GetDRABEVOPinService, endpoint DRABEVOPinServiceEndpoint). Amounts are cents
''' here and dollars at the service. The facility code is DRABEVOPinServiceSubID.
''' </summary>
Public Class DRABEVOPinServicePhoneTime

    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
    Public Property GetBalanceResidentID As String

    ''' <summary>
    ''' Returns the resident's available balance in cents, or -1 when the account cannot be read, and
    ''' raises BalanceReceived.
    ''' </summary>
    Public Function DebitInquiry(ByVal Resident As FinancialEntity) As Integer
        Dim r As DRABEVOServiceProxy.GetInfoReturn = ServiceWrappers.GetDRABEVOPinService.PinServiceGetInfo(SecurityToken, Guid.NewGuid, RemoteSecurityToken, Resident.PhoneInterfaceResidentID, FacilityCode, "Lockdown balance inquiry")
        Dim Balance As Integer = If(r IsNot Nothing AndAlso r.RequestStatus, CInt(Math.Round(r.AvailableBalance * 100)), -1)
        RaiseEvent BalanceReceived(Resident.ResidentIDString, Balance)
        Return Balance
    End Function

    Private Shared Function SecurityToken() As String
        Return GlobalSettings.UserOptions.LockdownTransferAccessToken("")
    End Function

    ''' <summary>
    ''' The vendor's key for this site, kept in the phone web service key setting.
    ''' </summary>
    Private Shared Function RemoteSecurityToken() As Guid
        Dim g As Guid = Guid.Empty
        Guid.TryParse(GlobalSettings.UserOptions.CysariaWSUserKey(""), g)
        Return g
    End Function

    Private Shared Function FacilityCode() As String
        Return GlobalSettings.UserOptions.DRABEVOPinServiceSubID("")
    End Function

    Public Shared Function InmateExists(ByVal Resident As FinancialEntity) As Boolean
        Dim r As DRABEVOServiceProxy.GetInfoReturn = ServiceWrappers.GetDRABEVOPinService.PinServiceGetInfo(SecurityToken, Guid.NewGuid, RemoteSecurityToken, Resident.PhoneInterfaceResidentID, FacilityCode, "Lockdown inmate inquiry")
        Return r IsNot Nothing AndAlso r.RequestStatus
    End Function

    Public Shared Function PostTransaction(ByVal Resident As FinancialEntity, ByVal Amount As Integer, ByVal TransID As Guid) As DRABEVOServiceProxy.DepositReturn
        Return ServiceWrappers.GetDRABEVOPinService.PinServicePostTransaction(SecurityToken, TransID, RemoteSecurityToken, Resident.PhoneInterfaceResidentID, FacilityCode, CSng(Amount / 100), "Lockdown phone time purchase")
    End Function

    ''' <summary>
    ''' Creates the account with Amount (cents) as its opening balance.
    ''' </summary>
    Public Shared Function CreateInmate(ByVal Resident As FinancialEntity, ByVal Amount As Long, ByVal TransID As Guid) As DRABEVOServiceProxy.AddAccountReturn
        Return ServiceWrappers.GetDRABEVOPinService.PinServiceCreateInmate(SecurityToken, TransID, RemoteSecurityToken, FacilityCode, Resident.PhoneInterfaceResidentID, Resident.FirstName, Resident.LastName,
                                                                           CStr(Resident.PhonePassword), "0", "", "", Resident.Location1, "", "", "", Nothing, "", "", "", "", "", "Lockdown inmate create", CSng(Amount / 100))
    End Function

    Public Shared Function UpdateInmate(ByVal Resident As FinancialEntity, ByVal TransID As Guid) As DRABEVOServiceProxy.ModifyReturn
        Return ServiceWrappers.GetDRABEVOPinService.PinServiceUpdateInmate(SecurityToken, TransID, RemoteSecurityToken, FacilityCode, Resident.PhoneInterfaceResidentID,
                                                                           "", "", Resident.FirstName, Resident.LastName, CStr(Resident.PhonePassword), "", Resident.Location1, "", "", "",
                                                                           Nothing, "", "", "", If(Resident.IsActive, "1", "0"), Nothing, "", "", Nothing, "Lockdown inmate update")
    End Function

    ''' <summary>
    ''' Updates the account if the vendor has it, else creates it with no balance. Throws when the
    ''' vendor refuses, so the caller queues a retry.
    ''' </summary>
    Public Shared Function AccountExistsForCreation(ByVal Resident As FinancialEntity, ByVal TransID As Guid) As Boolean
        If InmateExists(Resident) Then
            Dim m As DRABEVOServiceProxy.ModifyReturn = UpdateInmate(Resident, TransID)
            If Not m.RequestStatus Then Throw New Exception("Error code: " & m.ErrorCode & " - " & m.ErrorDescription)
        Else
            Dim a As DRABEVOServiceProxy.AddAccountReturn = CreateInmate(Resident, 0L, TransID)
            If Not a.RequestStatus AndAlso a.ErrorCode <> 117 Then Throw New Exception("Error code: " & a.ErrorCode & " - " & a.ErrorDescription)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Cashes out the vendor balance into a phone time refund from the phone card fund and queues
    ''' the DRABEVOPinDebitRefund record for upload. True when nothing was owed or the refund posted.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        Dim r As DRABEVOServiceProxy.RefundReturn = ServiceWrappers.GetDRABEVOPinService.PinServiceGetRefund(SecurityToken, Guid.NewGuid, RemoteSecurityToken, Resident.PhoneInterfaceResidentID, FacilityCode, "Lockdown phone time refund")
        If r Is Nothing OrElse Not r.RequestStatus Then
            If r IsNot Nothing Then EventLogEntry(GetType(DRABEVOPinServicePhoneTime), "DRABEVO PIN refund error " & r.ErrorCode & " - " & r.ErrorDescription, EventLogType.Error)
            Return False
        End If
        Dim Amount As Long = CLng(Math.Round(r.RefundAmount * 100))
        If Amount <= 0 Then Return True
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Amount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Dim InterfaceTran As New FinancialInterface
            InterfaceTran.TransactionID = TransactionID
            InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitRefund
            InterfaceTran.DBNew(Nothing)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(GetType(DRABEVOPinServicePhoneTime), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & ex.Message, EventLogType.Error)
            Return False
        End Try
        Return True
    End Function
End Class
