Imports libLockdown.Globals

''' <summary>
''' ICS phone-time accounts through the ZenriVio web service (IZenriVio,
''' ServiceWrappers.GetICSDebitTimeService, proxy endpoint ICSWebServiceProxyEndpoint). The
''' vendor endpoint is PhoneInterfaceServiceEndpoint, the vendor sign-in is the phone web service
''' user ID and key, and ICSExternalSiteID names the site. Amounts are cents here, dollars there.
''' </summary>
Public Class ICSPhoneTimeWS
    Private _GetBalanceResidentID As String

    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)

    Public Property GetBalanceResidentID As String
        Get
            Return _GetBalanceResidentID
        End Get
        Set(value As String)
            _GetBalanceResidentID = value
        End Set
    End Property

    Private Shared Function Token() As String
        Return GlobalSettings.UserOptions.LockdownTransferAccessToken("")
    End Function
    Private Shared Function Endpoint() As String
        Return GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint("")
    End Function
    Private Shared Function UserName() As String
        Return GlobalSettings.UserOptions.CysariaWSUserID("")
    End Function
    Private Shared Function Password() As String
        Return GlobalSettings.UserOptions.CysariaWSUserKey("")
    End Function
    Private Shared Function SiteID() As String
        Return GlobalSettings.UserOptions.ICSExternalSiteID("")
    End Function

    Private Shared Function PIN(ByVal Resident As FinancialEntity) As String
        If Not GlobalSettings.UserOptions.ICSWebServiceExportPins("") Then Return ""
        If GlobalSettings.UserOptions.ICSWebServiceExportSsnForPins("") Then
            Dim ssn As String = Resident.SocialSecurityID.Replace("-", "").Trim
            Return If(ssn.Length > 4, ssn.Substring(ssn.Length - 4), ssn)
        End If
        Return CStr(Resident.PhonePassword)
    End Function

    Private Shared Function Location(ByVal Resident As FinancialEntity) As String
        If GlobalSettings.UserOptions.ICSWebServiceExportLocations("") Then Return Resident.Location1
        Return ""
    End Function

    ''' <summary>
    ''' Adds Amount (cents) of debit time to the resident's ICS account under TransactionID.
    ''' </summary>
    Public Function PostTransaction(ByVal Resident As FinancialEntity, ByVal Amount As Integer, ByVal TransactionID As Long) As ZenriVio.dralaDexDebitDepositResponse
        Return ServiceWrappers.GetICSDebitTimeService.AddDebitTime2(Token, Endpoint, UserName, Password, Resident.PhoneInterfaceResidentID, (Amount / 100).ToString("0.00", Globalization.CultureInfo.InvariantCulture), CInt(TransactionID), SiteID)
    End Function

    ''' <summary>
    ''' Updates the resident's account if ICS has it, else creates it. A reopen sends the account as
    ''' active. ErrorMessage receives the vendor's message on failure.
    ''' </summary>
    Public Function CreateOrUpdate(ByVal Resident As FinancialEntity, ByVal IsReopen As Boolean, ByRef ErrorMessage As String) As Boolean
        Dim Service As IZenriVio = ServiceWrappers.GetICSDebitTimeService
        Dim Info As ZenriVio.dralaDexInmateInfoResponse = Service.GetInmateInfo2(Token, Endpoint, UserName, Password, Resident.PhoneInterfaceResidentID, SiteID)
        Dim Response As ZenriVio.dralaDexGenericResponse
        If Info IsNot Nothing AndAlso Info.ResponseCode = 0 Then
            Response = Service.UpdateInmate2(Token, Endpoint, UserName, Password, Resident.PhoneInterfaceResidentID, IsReopen OrElse Resident.IsActive, Resident.FirstName, Resident.MiddleName, Resident.LastName, PIN(Resident), Location(Resident), SiteID)
        Else
            Response = Service.CreateInmate2(Token, Endpoint, UserName, Password, Resident.PhoneInterfaceResidentID, Resident.FirstName, Resident.MiddleName, Resident.LastName, PIN(Resident), Location(Resident), SiteID)
        End If
        If Response IsNot Nothing AndAlso Response.ResponseCode = 0 Then Return True
        ErrorMessage = If(Response Is Nothing, "No response from ICS", Response.ResponseMessage)
        Return False
    End Function

    ''' <summary>
    ''' Returns the resident's ICS balance in cents, or -1 when the inquiry fails.
    ''' </summary>
    Public Shared Function DebitInquiry(ByVal ResidentID As String) As Integer
        Dim r As ZenriVio.dralaDexInmateBalanceResponse = ServiceWrappers.GetICSDebitTimeService.GetInmateBalance2(Token, Endpoint, UserName, Password, ResidentID, SiteID)
        If r Is Nothing OrElse r.ResponseCode <> 0 Then Return -1
        Return CInt(Math.Round(Val(r.AccountBalance) * 100))
    End Function

    ''' <summary>
    ''' Thread-pool entry: reads the balance of GetBalanceResidentID and raises BalanceReceived.
    ''' </summary>
    Public Sub GetBalance(ByVal State As Object)
        Dim ResidentID As String = _GetBalanceResidentID
        Dim Balance As Integer = -1
        Try
            Balance = DebitInquiry(ResidentID)
        Catch ex As Exception
            EventLogEntry(Me.GetType, "ICS balance inquiry failed: " & ex.Message, EventLogType.Error)
        End Try
        RaiseEvent BalanceReceived(ResidentID, Balance)
    End Sub

    ''' <summary>
    ''' Cashes out the resident's ICS balance: the vendor refunds under the next ICSRefundTransID,
    ''' the amount is billed from the phone card fund to the resident and an ICSPhoneTimeRefund
    ''' record is queued for upload. True when nothing was owed or the refund posted.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        Dim RefundTransID As Integer = GlobalSettings.UserOptions.ICSRefundTransID("") + 1
        GlobalSettings.UserOptions.ICSRefundTransID = RefundTransID
        Dim r As ZenriVio.dralaDexCashoutResponse = ServiceWrappers.GetICSDebitTimeService.RefundInmate2(Token, Endpoint, UserName, Password, Resident.PhoneInterfaceResidentID, RefundTransID, SiteID)
        If r Is Nothing OrElse r.ResponseCode <> 0 Then
            If r IsNot Nothing Then EventLogEntry(GetType(ICSPhoneTimeWS), "ICS refund error " & r.ResponseCode & " - " & r.ResponseMessage, EventLogType.Error)
            Return False
        End If
        Dim Amount As Long = CLng(Math.Round(Val(r.Amount) * 100))
        If Amount <= 0 Then Return True
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Amount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Dim InterfaceTran As New FinancialInterface
            InterfaceTran.TransactionID = TransactionID
            InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeRefund
            InterfaceTran.DBNew(Nothing)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(GetType(ICSPhoneTimeWS), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & ex.Message, EventLogType.Error)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sends every active resident to ICS. SyncError receives one line per resident that failed;
    ''' it stays empty when all succeeded.
    ''' </summary>
    Public Sub SyncronizeAccounts(ByRef SyncError As String)
        SyncError = String.Empty
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        For Each Resident As FinancialEntity In Residents
            Dim ErrorMessage As String = String.Empty
            Try
                If Not CreateOrUpdate(Resident, False, ErrorMessage) Then SyncError &= Resident.DisplayNameID & ": " & ErrorMessage & vbNewLine
            Catch ex As Exception
                SyncError &= Resident.DisplayNameID & ": " & ex.Message & vbNewLine
            End Try
        Next
        GlobalSettings.UserOptions.ICSWebServiceLastSync = DateNow()
    End Sub
End Class
