Imports libLockdown.Globals

''' <summary>
''' Legacy Inmate debit phone time through ILegacyInmateService (ServiceWrappers.GetLegacyInmateService,
''' proxy endpoint LegacyInmateServiceProxyEndpoint). The vendor endpoint is
''' PhoneInterfaceServiceEndpoint, the sign-in the phone web service user ID and key, and the export
''' site code is both the client and the site. Amounts are cents here and dollars at the vendor.
''' Auth code "000" is success.
''' </summary>
Public Class LegacyInmatePhones
    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
    Public Property GetBalanceResidentID As String

    Private Shared Function Token() As String
        Return GlobalSettings.UserOptions.LockdownTransferAccessToken("")
    End Function
    Private Shared Function Endpoint() As String
        Return GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint("")
    End Function
    Private Shared Function ClientID() As String
        Return GlobalSettings.UserOptions.ExportSiteCode("")
    End Function
    Private Shared Function SiteID() As Integer
        Return CInt(Val(GlobalSettings.UserOptions.ExportSiteCode("")))
    End Function

    Public Shared Function AddDebitTime(ByVal Resident As FinancialEntity, ByVal AmountInCents As Integer, ByVal TransactionID As Long) As LegacyInmateProxy.wsLegacyAddFundInmateDebitAcct
        Return ServiceWrappers.GetLegacyInmateService.LegacyAddFundInmateDebitAcct(Token, Endpoint, GlobalSettings.UserOptions.CysariaWSUserID(""), GlobalSettings.UserOptions.CysariaWSUserKey(""), ClientID, SiteID,
                                                                                  CStr(TransactionID), Resident.PhoneInterfaceResidentID, Resident.FirstName, Resident.LastName, AmountInCents / 100)
    End Function

    ''' <summary>
    ''' Returns the balance in cents, or -1 when the vendor refuses, and raises BalanceReceived.
    ''' </summary>
    Public Function DebitInquiry(ByVal Resident As FinancialEntity) As Integer
        Dim r As LegacyInmateProxy.wsLegacyGetInmateDebitAcctBalance = ServiceWrappers.GetLegacyInmateService.LegacyGetInmateDebitAcctBalance(Token, Endpoint, GlobalSettings.UserOptions.CysariaWSUserID(""), GlobalSettings.UserOptions.CysariaWSUserKey(""), ClientID, SiteID, Resident.PhoneInterfaceResidentID)
        Dim Balance As Integer = If(r IsNot Nothing AndAlso r.AuthCode = "000", CInt(Math.Round(r.Balance * 100)), -1)
        RaiseEvent BalanceReceived(Resident.ResidentIDString, Balance)
        Return Balance
    End Function

    ''' <summary>
    ''' Refunds the whole balance: it is billed from the phone card fund to the resident, refunded at
    ''' the vendor under the bill's ID, and a LegacyInmateRefund record is queued. True when nothing
    ''' was owed or the refund posted.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        Dim Balance As Integer = (New LegacyInmatePhones).DebitInquiry(Resident)
        If Balance < 0 Then Return False
        If Balance = 0 Then Return True
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Balance, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Dim r As LegacyInmateProxy.wsLegacyRefundInmateDebitAcct = ServiceWrappers.GetLegacyInmateService.LegacyRefundInmateDebitAcct(Token, Endpoint, GlobalSettings.UserOptions.CysariaWSUserID(""), GlobalSettings.UserOptions.CysariaWSUserKey(""), ClientID, SiteID, CStr(TransactionID), Resident.PhoneInterfaceResidentID, Balance / 100)
            If r Is Nothing OrElse r.AuthCode <> "000" Then Throw New Exception(If(r Is Nothing, "No response", r.AuthCode & " - " & r.Message))
            Dim InterfaceTran As New FinancialInterface
            InterfaceTran.TransactionID = TransactionID
            InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.LegacyInmateRefund
            InterfaceTran.DBNew(Nothing)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(GetType(LegacyInmatePhones), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & ex.Message, EventLogType.Error)
            Return False
        End Try
        Return True
    End Function
End Class
