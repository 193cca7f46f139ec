Imports libLockdown.Globals

''' <summary>
''' Phone-time accounts at the GTL ICM PIN service, reached through IGTLICMPinService
''' (ServiceWrappers.GetGTLICMPinService, endpoint GTLICMPinServiceEndpoint). Amounts are cents.
''' The sub ID is GTLICMSubID.
''' </summary>
Public Class GTLICMPinServicePhoneTime

    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
    Public Property BalanceEntityResidentID As String

    ''' <summary>
    ''' Returns the resident's balance in cents, or -1 when the account cannot be read, and raises
    ''' BalanceReceived.
    ''' </summary>
    Public Function DebitInquiry(ByVal Resident As FinancialEntity) As Integer
        Dim r As GTLICMPinService.InmateGetInfoReply = ServiceWrappers.GetGTLICMPinService.ICMServiceInmateGetInfo(SecurityToken, RemoteSecurityToken, Guid.NewGuid, Resident.PhoneInterfaceResidentID, SubID, "Lockdown balance inquiry")
        Dim Balance As Integer = If(r IsNot Nothing AndAlso r.RequestStatus, CInt(Math.Round(Val(r.Balance))), -1)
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

    Private Shared Function SubID() As String
        Return GlobalSettings.UserOptions.GTLICMSubID("")
    End Function

    Private Shared Function InmatePIN(ByVal Resident As FinancialEntity) As String
        Dim PIN As String = CStr(Resident.PhonePassword)
        Dim Length As Integer = CInt(Val(GlobalSettings.UserOptions.GTLICMPinServicePINLength("")))
        If Length > 0 Then PIN = PIN.PadLeft(Length, "0"c)
        Return PIN
    End Function

    Public Shared Function InmateExists(ByVal Resident As FinancialEntity) As Boolean
        Dim r As GTLICMPinService.InmateGetInfoReply = ServiceWrappers.GetGTLICMPinService.ICMServiceInmateGetInfo(SecurityToken, RemoteSecurityToken, Guid.NewGuid, Resident.PhoneInterfaceResidentID, SubID, "Lockdown inmate inquiry")
        Return r IsNot Nothing AndAlso r.RequestStatus
    End Function

    Public Shared Function PostTransaction(ByVal Resident As FinancialEntity, ByVal Amount As Integer, ByVal TransID As Guid, ByVal TransactionID As Long) As GTLICMPinService.InmateDepositReply
        Return ServiceWrappers.GetGTLICMPinService.ICMServiceInmateDeposit(SecurityToken, RemoteSecurityToken, TransID, Resident.PhoneInterfaceResidentID, SubID, Amount, GTLICMPinService.TransactionSource.Lockdown, GlobalSettings.CurrentUser.UserName, CStr(TransactionID), "Lockdown phone time purchase")
    End Function

    Public Shared Function CreateInmate(ByVal Resident As FinancialEntity, ByVal TransID As Guid) As GTLICMPinService.InmateAccountAddReply
        Return ServiceWrappers.GetGTLICMPinService.ICMServiceInmateAccountAddV3(SecurityToken, RemoteSecurityToken, TransID, SubID, Resident.PhoneInterfaceResidentID, Resident.FirstName, Resident.MiddleName, Resident.LastName, InmatePIN(Resident), "Lockdown inmate create",
                                                                               Resident.Location1, Resident.Location2, Resident.Location3, Resident.Location4)
    End Function

    ''' <summary>
    ''' Reactivate sends the account as active whatever the resident's state (a reopen).
    ''' </summary>
    Public Shared Function UpdateInmate(ByVal Resident As FinancialEntity, ByVal TransID As Guid, ByVal Reactivate As Boolean) As GTLICMPinService.InmateAccountModifyReply
        Dim IsActive As String = If(Reactivate OrElse Resident.IsActive, "1", "0")
        Return ServiceWrappers.GetGTLICMPinService.ICMServiceInmateAccountModifyV3(SecurityToken, RemoteSecurityToken, TransID, Resident.PhoneInterfaceResidentID, SubID, Resident.FirstName, Resident.MiddleName, Resident.LastName, InmatePIN(Resident), IsActive, "Lockdown inmate update",
                                                                                  Resident.Location1, Resident.Location2, Resident.Location3, Resident.Location4)
    End Function

    ''' <summary>
    ''' Updates the account if the vendor has it, else creates it. Throws when the vendor refuses,
    ''' so the caller queues a retry.
    ''' </summary>
    Public Shared Function AccountExistsForCreation(ByVal Resident As FinancialEntity, ByVal TransID As Guid, ByVal Reopened As Boolean) As Boolean
        If InmateExists(Resident) Then
            Dim m As GTLICMPinService.InmateAccountModifyReply = UpdateInmate(Resident, TransID, Reopened)
            If Not m.RequestStatus Then Throw New Exception("Error code: " & m.ErrorCode & " - " & m.ErrorDescription)
        Else
            Dim a As GTLICMPinService.InmateAccountAddReply = CreateInmate(Resident, TransID)
            If Not a.RequestStatus AndAlso a.ErrorCode <> 1 Then Throw New Exception("Error code: " & a.ErrorCode & " - " & a.ErrorDescription)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Gives back a purchase the vendor refused (balance threshold): the amount that was to be
    ''' deposited goes from the phone card fund back to the resident as a phone time refund.
    ''' </summary>
    Public Shared Function LocalDebitTransactionRefund(ByVal Resident As FinancialEntity, ByVal Trans As Transaction, ByVal Detail As TransactionDetail, ByRef ErrorMessage As String) As Boolean
        Try
            Dim Amount As Long = Trans.WriteAmount
            If Trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax AndAlso Detail IsNot Nothing Then Amount -= Detail.TaxAmount
            If Amount <= 0 Then Return True
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            If PhoneFund Is Nothing Then
                ErrorMessage = "Phone Card Fund not set."
                Return False
            End If
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Amount, "Phone Time Refund - balance threshold", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Return TransactionID > 0
        Catch ex As Exception
            ErrorMessage = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cashes out the vendor balance into a phone time refund from the phone card fund and queues
    ''' the GTLICMPinDebitRefund record for upload. True when nothing was owed or the refund posted.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        Dim r As GTLICMPinService.InmateRefundReply = ServiceWrappers.GetGTLICMPinService.ICMServiceInmateRefund(SecurityToken, RemoteSecurityToken, Guid.NewGuid, Resident.PhoneInterfaceResidentID, SubID, GTLICMPinService.TransactionSource.Lockdown, GlobalSettings.CurrentUser.UserName, "", "Lockdown phone time refund")
        If r Is Nothing OrElse Not r.RequestStatus Then
            If r IsNot Nothing Then EventLogEntry(GetType(GTLICMPinServicePhoneTime), "GTL ICM refund error " & r.ErrorCode & " - " & r.ErrorDescription, EventLogType.Error)
            Return False
        End If
        Dim Amount As Long = CLng(Math.Round(r.RefundAmount))
        If Amount <= 0 Then Return True
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Amount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Dim InterfaceTran As New FinancialInterface
            InterfaceTran.TransactionID = TransactionID
            InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitRefund
            InterfaceTran.DBNew(Nothing)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(GetType(GTLICMPinServicePhoneTime), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & ex.Message, EventLogType.Error)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Sends every active resident (update or create); failures are logged and the rest still go.
    ''' </summary>
    Public Sub SynchronizeAccounts()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        For Each Resident As FinancialEntity In Residents
            Try
                AccountExistsForCreation(Resident, Guid.NewGuid, False)
            Catch ex As Exception
                EventLogEntry(Me.GetType, "GTL ICM sync failed for " & Resident.DisplayNameID & ": " & ex.Message, EventLogType.Error)
            End Try
        Next
    End Sub
End Class
