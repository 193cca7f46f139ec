' Keeps resident accounts in step with the Reliance Debit Time web service: it pushes the active
' roster, and it creates, updates, reads, credits, debits and removes single accounts. Each call
' gets a service proxy from ServiceWrappers and builds a five-character resident ID from either
' the phone order ID or the resident ID string. It passes the security token and a credentials
' object built from the public SiteID, VendorID and Ws* fields, so those fields must be set first.
' The service works in dollars and this code in integer cents. Releasing a resident runs
' DeleteInmate, then DebitInmateFunds, then ReadInmate, so funds are refunded before the remote
' account is removed.
Imports System.ServiceModel
Imports System.ServiceModel.Security
Imports System.Text


''' <summary>
''' Fields are declared between the methods. SiteID, VendorID, the Ws* values, ProxyEndpoint,
''' UseLocalFileMock, GetBalanceEntity and UsePhoneOrderID are all set by the caller and read on
''' each call.
''' </summary>
Public Class RelianceDebitTime

#Region "Private Members"

    ' Reliance Debit Time web service security token
    Private Const SecurityToken As String = "YOUR_RELIANCE_SECURITY_TOKEN"

#End Region

#Region "Public Types"
    ''' <summary>
    ''' These are the two outcomes returned by DebitInmateFunds and DeleteInmate. SyncronizeAccounts
    ''' treats Failure as a reason to report the resident ID to IT support.
    ''' </summary>
    Public Enum CustomerUpdateResponses As Integer
        Success
        Failure
    End Enum

#End Region

    ''' <summary>
    ''' Sends every active resident in one SyncInmates call. If the service does not report Failure,
    ''' it releases each ID listed as released, emails the IDs that could not be released, and marks
    ''' incomplete create and reopen interface records complete. On Failure, only a notification
    ''' email is attempted and nothing local changes.
    ''' </summary>
    Public Sub SyncronizeAccounts()

        Dim ActiveInmates() As String
        Dim ReleasedInmates() As String
        Dim ResultInfo As libLockdown.RelianceDebitTimeService.wsRelianceSyncInmateResult
        Dim ReleaseResult As CustomerUpdateResponses

        ' Create the service we will be calling
        Dim relianceSvc As IRelianceDebitTime = libLockdown.ServiceWrappers.GetRelianceDebitTimeService()

        ' Get the setting for using phone order ID versus resident ID for the site code
        Dim UsePhoneOrderID As Boolean = GlobalSettings.UserOptions.UsePhoneOrderID

        ' Create financial list to get active residents
        Dim ActiveResidents As FinancialEntityList = New FinancialEntityList()

        ' Specify criteria for find of active residents
        ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        ' Create a list of inmates objects for the web service call
        Dim Inmates As RelianceDebitTimeService.wsRelianceInmate()
        Dim InmateList As ArrayList = New ArrayList()
        Dim InmateObject As RelianceDebitTimeService.wsRelianceInmate

        ' Add inmates to the object list
        For Each Resident As FinancialEntity In ActiveResidents
            InmateObject = New RelianceDebitTimeService.wsRelianceInmate()
            If UsePhoneOrderID Then
                ' The ID is zero-padded to five characters, so "42" is sent as "00042". IDs of
                ' five or more characters are sent unchanged. Every method here uses the same
                ' padding so the service sees one ID per resident.
                InmateObject.ResidentID = Resident.PhoneOrderID.PadLeft(5, "0")
            Else
                InmateObject.ResidentID = Resident.ResidentIDString.PadLeft(5, "0")
            End If
            InmateObject.FirstName = Resident.FirstName
            InmateObject.MiddleName = Resident.MiddleName
            InmateObject.LastName = Resident.LastName
            InmateObject.Passcode = Resident.PhonePassword
            If Not InmateList.Contains(InmateObject) Then
                InmateList.Add(InmateObject)
            End If
        Next

        ' With no active residents this is ReDim Inmates(-1), which yields a zero-length array. An
        ' empty roster is therefore sent rather than Nothing.
        ReDim Inmates(InmateList.Count - 1)
        For i As Integer = 0 To InmateList.Count - 1
            Inmates(i) = CType(InmateList(i), RelianceDebitTimeService.wsRelianceInmate)
        Next

        ' Send the account status and get the response
        ResultInfo = relianceSvc.SyncInmates(SecurityToken, BuildWsCredentialsObject(), Inmates)

        ' Check the result information
        If ResultInfo.ResultCode = RelianceDebitTimeService.ResultCodes.Failure Then
            ' The notification is wrapped so that an email failure is only logged and does not
            ' escape SyncronizeAccounts.
            Try
                ' Send an email to IT support
                Dim jailkioskService As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService()
                jailkioskService.TFNotification(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, GlobalSettings.UserOptions.TFSupportEmail, "Reliance Debit Time sync failure.", ResultInfo.Message)
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Failed to send Reliance Debit Time sync error notification: " & ex.ToString, EventLogType.Error)
            End Try
        Else
            ' The action was successful. Get the list of released accounts and debit any remaining funds.
            ReleasedInmates = ResultInfo.ReleasedInmates
            Dim UnreleasedList As ArrayList = New ArrayList()

            ' Create financial list to be used for the find of the newly released residents
            Dim ResidentList As FinancialEntityList = New FinancialEntityList()
            ' Released IDs are looked up in a list loaded by EntityGroup rather than ActiveGroup.
            ' They are matched on the same field, phone order ID or resident ID string, that was
            ' chosen for the roster.
            ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
            ' A released ID ends up in UnreleasedList when there is no local match, when
            ' DeleteInmate returns Failure, or when anything throws. The Contains checks keep each
            ' ID in the list only once.
            For i As Integer = 0 To ReleasedInmates.Length - 1
                Try
                    Dim Resid As FinancialEntity
                    If UsePhoneOrderID Then
                        Resid = ResidentList.Find(FinancialEntityList.FindEnum.ByPhoneOrderID, ReleasedInmates(i))
                    Else
                        Resid = ResidentList.Find(FinancialEntityList.FindEnum.ByResidentIDString, ReleasedInmates(i))
                    End If
                    ' The literal 0 is passed to the ByRef transaction ID, so the refund
                    ' transaction number from DeleteInmate is discarded here.
                    If Resid IsNot Nothing Then
                        ' Release the resident
                        ReleaseResult = DeleteInmate(Resid, 0)
                        If ReleaseResult = CustomerUpdateResponses.Failure Then
                            If Not UnreleasedList.Contains(ReleasedInmates(i)) Then
                                UnreleasedList.Add(ReleasedInmates(i))
                            End If
                        End If
                    Else
                        If Not UnreleasedList.Contains(ReleasedInmates(i)) Then
                            UnreleasedList.Add(ReleasedInmates(i))
                        End If
                    End If
                Catch ex As Exception
                    If Not UnreleasedList.Contains(ReleasedInmates(i)) Then
                        UnreleasedList.Add(ReleasedInmates(i))
                    End If
                End Try
            Next

            ' The message is the header sentence followed by the IDs, separated by a comma and
            ' CRLF. For IDs A and B it reads "...sync.A," then a new line, then "B".
            If UnreleasedList.Count > 0 Then
                Dim sbErrorMessage As New StringBuilder()
                sbErrorMessage.Append("There was a problem releasing inmates with the following ID numbers during our Reliance Debit Time sync.")
                For i As Integer = 0 To UnreleasedList.Count - 1
                    If i > 0 Then
                        sbErrorMessage.Append(",")
                        sbErrorMessage.Append(ChrW(13) + ChrW(10))
                    End If
                    sbErrorMessage.Append(UnreleasedList(i))
                Next

                ' As with the failure branch, an email error is logged and does not stop the
                ' interface records below from being marked complete.
                Try
                    ' Send an email to IT support
                    Dim jailkioskService As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService()
                    jailkioskService.TFNotification(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, GlobalSettings.UserOptions.TFSupportEmail, "Reliance Debit Time sync failure.", sbErrorMessage.ToString)
                Catch ex As Exception
                    EventLogEntry(Me.GetType, "Failed to send Reliance Debit Time sync error notification: " & ex.ToString, EventLogType.Error)
                End Try
            End If

            ' Mark any incomplete Reliance interface records complete
            Dim RelianceInterfaces As FinancialInterfaceList = New FinancialInterfaceList()
            ' Incomplete create and reopen records are gathered into RelianceInterfaces; the
            ' second find passes False as its first argument, unlike every other find here. This
            ' runs after any non-failure sync, even when some releases failed.
            RelianceInterfaces.DBFind(True, FinancialInterfaceList.DBFindEnum.IncompleteByType, FinancialInterface.FinancialInterfaceTypes.RelianceDebitTimeInmateCreate)
            RelianceInterfaces.DBFind(False, FinancialInterfaceList.DBFindEnum.IncompleteByType, FinancialInterface.FinancialInterfaceTypes.RelianceDebitTimeInmateReopen)
            For Each RelianceInterface As FinancialInterface In RelianceInterfaces
                RelianceInterface.IsComplete = True
                RelianceInterface.DBUpdate(Nothing)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Raised by GetBalance(state) with the balance in cents. A value of -1 means an exception
    ''' escaped the lookup.
    ''' </summary>
    Public Event BalanceReceived(ResidentID As String, Balance As Integer)

    ''' <summary>
    ''' GetBalanceEntity and UsePhoneOrderID must be set before GetBalance(state) runs.
    ''' GetBalance(state) reads them and no other method does.
    ''' </summary>
    Public GetBalanceEntity As FinancialEntity
    Public UsePhoneOrderID As Boolean = False

    ''' <summary>
    ''' The Sub(Object) signature fits a thread-pool or timer callback. The state argument is not
    ''' read; the entity and ID choice come from the public fields.
    ''' </summary>
    Public Sub GetBalance(state As Object)
        Dim Balance As Integer

        Try
            Balance = GetBalance(GetBalanceEntity, UsePhoneOrderID)
        Catch ex As Exception
            ' DebitInquiry logs its own errors and returns 0. This -1 therefore only appears for
            ' an exception raised outside DebitInquiry's own handler.
            Balance = -1
        End Try

        RaiseEvent BalanceReceived(GetBalanceEntity.ResidentIDString, Balance)
    End Sub

    ''' <summary>
    ''' Reads first with IsNew True so that a missing account is not logged as an error. Not found
    ''' leads to AddInmate. Found and not reopening leads to UpdateInmate. Found and reopening runs
    ''' AddInmate and then UpdateInmate. Returns True if any call succeeded, and Errors holds the
    ''' message of the last failure.
    ''' </summary>
    Public Function CreateOrUpdate(Entity As FinancialEntity, IsReopen As Boolean, ByRef Errors As String) As Boolean
        Dim Result As Boolean = False

        Dim Balance As Integer = 0
        Dim RelianceResult As RelianceDebitTimeService.readInmateResult = ReadInmate(Entity, Balance, True)

        If Not RelianceResult.resultOk OrElse IsReopen Then
            ' Account does not exist or the account is being re-opened
            Dim Status As RelianceDebitTimeService.addInmateResult = AddInmate(Entity)
            If Not Status.resultOk Then
                Errors = Status.resultMessage
            Else
                Result = True
            End If
        End If

        If RelianceResult.resultOk Then
            ' Updating an existing account
            Dim Status As RelianceDebitTimeService.inmateOperationResult = UpdateInmate(Entity)
            If Not Status.resultOk Then
                Errors = Status.resultMessage
            Else
                Result = True
            End If
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Used only by DebitInquiry. It is passed, with UseLocalFileMock and the two constructor
    ''' values, to a different GetRelianceDebitTimeService overload than the other methods use.
    ''' </summary>
    Public ProxyEndpoint As String = String.Empty
    ''' <summary>
    ''' Delegates to DebitInquiry and passes the ID choice straight through.
    ''' </summary>
    Private Function GetBalance(Entity As FinancialEntity, PhoneOrderID As Boolean) As Integer
        Return DebitInquiry(Entity, PhoneOrderID)
    End Function

    ''' <summary>
    ''' Returns the remote balance in cents. A failed read or any exception is logged and returns 0,
    ''' so a zero balance and an error look the same to callers. Unlike the other methods, the ID
    ''' field comes from the PhoneOrderID argument, not from global settings.
    ''' </summary>
    Public Function DebitInquiry(Entity As FinancialEntity, PhoneOrderID As Boolean) As Integer
        Dim Resp As Integer = 0
        Try

            ' Create the service we will be calling
            Dim relianceSvc As IRelianceDebitTime = libLockdown.ServiceWrappers.GetRelianceDebitTimeService(ProxyEndpoint, UseLocalFileMock, _LockdownTransferAccessToken, _EmailSiteCode)

            ' Read the inmate and get the response
            Dim InmateInfoResult As libLockdown.RelianceDebitTimeService.readInmateResult
            Dim ResidentID As String = String.Empty
            If PhoneOrderID Then
                ResidentID = Entity.PhoneOrderID.PadLeft(5, "0")
            Else
                ResidentID = Entity.ResidentIDString.PadLeft(5, "0")
            End If

            InmateInfoResult = relianceSvc.ReadInmate(SecurityToken, BuildWsCredentialsObject(), ResidentID)

            If InmateInfoResult.resultOk Then
                ' Dollars become cents, so "12.34" becomes 1234. The Double-to-Integer assignment
                ' rounds rather than truncates.
                Resp = System.Convert.ToDouble(InmateInfoResult.currentAmount) * 100
            Else
                EventLogEntry(Me.GetType, "Reliance Phone Time: Problem getting debit time inquiry for resident " & ResidentID & ". Error - " & InmateInfoResult.resultMessage, EventLogType.Error)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
        End Try
        Return Resp
    End Function

    ''' <summary>
    ''' Sends the padded ID, first and last name, and a passcode zero-padded to four characters (7
    ''' becomes "0007"). A not-OK result is thrown into the catch so it is logged with the ID.
    ''' Callers always get a result object whose resultOk they can read.
    ''' </summary>
    Public Function AddInmate(Entity As FinancialEntity) As RelianceDebitTimeService.addInmateResult
        Dim Resp As RelianceDebitTimeService.addInmateResult
        Try

            ' Create the service we will be calling
            Dim relianceSvc As IRelianceDebitTime = libLockdown.ServiceWrappers.GetRelianceDebitTimeService()

            ' Send the new inmate and get the response
            Dim ResidentID As String = String.Empty
            If GlobalSettings.UserOptions.UsePhoneOrderID Then
                ResidentID = Entity.PhoneOrderID.PadLeft(5, "0")
            Else
                ResidentID = Entity.ResidentIDString.PadLeft(5, "0")
            End If

            Resp = relianceSvc.AddInmate(SecurityToken,
                                         BuildWsCredentialsObject(),
                                         ResidentID,
                                         Entity.PhonePassword.ToString.PadLeft(4, "0"),
                                         Entity.FirstName,
                                         Entity.LastName)
            If Not Resp.resultOk Then
                Throw New Exception("Reliance Phone Time: Problem Adding the resident with ID " & ResidentID & ". Error - " & Resp.resultMessage)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
            ' Resp is Nothing only when the service call itself threw. A not-OK result returned by
            ' the service is kept as is.
            If Resp Is Nothing Then
                Resp = New RelianceDebitTimeService.addInmateResult With {.resultOk = False, .resultMessage = ex.Message}
            End If
        End Try
        Return Resp
    End Function

    ''' <summary>
    ''' Converts cents to a Decimal dollar amount: TransAmount / 100 is floating division, so 2550
    ''' becomes 25.5. Service exceptions are not caught here and propagate to the caller.
    ''' </summary>
    Public Function CreditInmateFunds(Entity As FinancialEntity, TransAmount As Integer, TransID As Long) As RelianceDebitTimeService.inmateOperationResult
        ' Create the service we will be calling
        Dim relianceSvc As IRelianceDebitTime = libLockdown.ServiceWrappers.GetRelianceDebitTimeService()

        ' Send the credit transaction and get the response        
        Dim Resp As libLockdown.RelianceDebitTimeService.inmateOperationResult
        Dim ResidentID As String = String.Empty
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            ResidentID = Entity.PhoneOrderID.PadLeft(5, "0")
        Else
            ResidentID = Entity.ResidentIDString.PadLeft(5, "0")
        End If
        Dim CreditAmount As Decimal = System.Convert.ToDecimal(TransAmount / 100)
        EventLogEntry(Me.GetType, "Phone time amount: " & CreditAmount, EventLogType.Information)
        Resp = relianceSvc.CreditInmateFunds(SecurityToken, BuildWsCredentialsObject(), ResidentID, CreditAmount)
        If Not Resp.resultOk Then
            EventLogEntry(Me.GetType, "Reliance Phone Time: Problem processing the debit time transaction. ID - " & ResidentID & ", Error - " & Resp.resultMessage, EventLogType.Error)
        End If
        Return Resp
    End Function

    ''' <summary>
    ''' Reads the remote balance in cents. If it is positive, that amount is debited remotely in
    ''' dollars, then the same cents are billed back to the resident from the phone card fund
    ''' account and TransID is returned. For example, 12.50 gives DebitAmount 1250 and RefundAmount
    ''' 12.5. A zero balance counts as Success.
    ''' </summary>
    Public Function DebitInmateFunds(Entity As FinancialEntity, ByRef TransID As Long) As CustomerUpdateResponses
        ' Create the service we will be calling
        Dim relianceSvc As IRelianceDebitTime = libLockdown.ServiceWrappers.GetRelianceDebitTimeService()

        Dim DebitRefundResult As CustomerUpdateResponses = CustomerUpdateResponses.Failure

        ' Send the debit transaction and get the response
        Dim Resp As libLockdown.RelianceDebitTimeService.inmateOperationResult
        Dim ResidentID As String = String.Empty
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            ResidentID = Entity.PhoneOrderID.PadLeft(5, "0")
        Else
            ResidentID = Entity.ResidentIDString.PadLeft(5, "0")
        End If
        Dim DebitAmount As Integer = 0
        Dim RefundAmount As Double = 0
        Dim InquiryResponse As RelianceDebitTimeService.readInmateResult = ReadInmate(Entity, DebitAmount)
        RefundAmount = DebitAmount / 100

        If InquiryResponse.resultOk Then
            If DebitAmount > 0 Then

                Resp = relianceSvc.DebitInmateFunds(SecurityToken, BuildWsCredentialsObject(), ResidentID, RefundAmount)
                If Resp.resultOk Then
                    If DebitAmount > 0 Then
                        ' send a transaction to the customer account
                        Dim PhoneTimeAcct As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
                        ' The remote debit happens before this local billing. A non-positive
                        ' TransID after a successful remote debit still returns Failure.
                        TransID = PhoneTimeAcct.BillInternal(Nothing, Entity, DebitAmount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                        If TransID > 0 Then
                            DebitRefundResult = CustomerUpdateResponses.Success
                        Else
                            DebitRefundResult = CustomerUpdateResponses.Failure
                        End If
                    Else
                        ' No balance no problem
                        DebitRefundResult = CustomerUpdateResponses.Success
                    End If
                Else
                    DebitRefundResult = CustomerUpdateResponses.Failure
                    EventLogEntry(Me.GetType, "Reliance Phone Time: Problem processing phone time credit. ID - " & ResidentID & ", Error - " & Resp.resultMessage, EventLogType.Error)
                End If
            Else
                ' No balance no problem
                DebitRefundResult = CustomerUpdateResponses.Success
            End If
        Else
            DebitRefundResult = CustomerUpdateResponses.Failure
            EventLogEntry(Me.GetType, "Reliance Phone Time: Problem processing phone time credit. ID - " & ResidentID & ", Error - " & InquiryResponse.resultMessage, EventLogType.Error)
        End If

        Return DebitRefundResult
    End Function

    ''' <summary>
    ''' The refund must succeed before the remote account is deleted. Any refund failure returns
    ''' Failure without calling DeleteInmate. TransID receives the refund transaction number from
    ''' DebitInmateFunds.
    ''' </summary>
    Public Function DeleteInmate(Entity As FinancialEntity, ByRef TransID As Integer) As CustomerUpdateResponses
        ' Create the service we will be calling
        Dim relianceSvc As IRelianceDebitTime = libLockdown.ServiceWrappers.GetRelianceDebitTimeService()

        Dim ReleaseResult As CustomerUpdateResponses = CustomerUpdateResponses.Failure

        ' Send the release and get the response
        Dim Resp As libLockdown.RelianceDebitTimeService.inmateOperationResult
        Dim ResidentID As String = String.Empty

        Dim RefundResponse As CustomerUpdateResponses = DebitInmateFunds(Entity, TransID)
        If RefundResponse = CustomerUpdateResponses.Success Then
            If GlobalSettings.UserOptions.UsePhoneOrderID Then
                ResidentID = Entity.PhoneOrderID.PadLeft(5, "0")
            Else
                ResidentID = Entity.ResidentIDString.PadLeft(5, "0")
            End If

            Resp = relianceSvc.DeleteInmate(SecurityToken, BuildWsCredentialsObject(), ResidentID)
            If Resp.resultOk Then
                ReleaseResult = CustomerUpdateResponses.Success
            Else
                ReleaseResult = CustomerUpdateResponses.Failure
                EventLogEntry(Me.GetType, "Reliance Phone Time: Problem processing the release of inmate " & ResidentID & ". Error - " & Resp.resultMessage, EventLogType.Error)
            End If
        Else
            ReleaseResult = CustomerUpdateResponses.Failure
        End If

        Return ReleaseResult
    End Function

    ''' <summary>
    ''' Uses the same ID and four-digit passcode formatting as AddInmate. A not-OK result is logged
    ''' and returned, and exceptions propagate.
    ''' </summary>
    Public Function UpdateInmate(Entity As FinancialEntity) As RelianceDebitTimeService.inmateOperationResult
        ' Create the service we will be calling
        Dim relianceSvc As IRelianceDebitTime = libLockdown.ServiceWrappers.GetRelianceDebitTimeService()

        ' Send the inmate update and get the response
        Dim Resp As libLockdown.RelianceDebitTimeService.inmateOperationResult
        Dim ResidentID As String = String.Empty
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            ResidentID = Entity.PhoneOrderID.PadLeft(5, "0")
        Else
            ResidentID = Entity.ResidentIDString.PadLeft(5, "0")
        End If

        Resp = relianceSvc.UpdateInmate(SecurityToken, BuildWsCredentialsObject(), ResidentID, Entity.PhonePassword.ToString.PadLeft(4, "0"), Entity.FirstName, Entity.LastName)
        If Not Resp.resultOk Then
            EventLogEntry(Me.GetType, "Reliance Phone Time: Problem updating resident " & ResidentID & ". Error - " & Resp.resultMessage, EventLogType.Error)
        End If
        Return Resp
    End Function

    ''' <summary>
    ''' This overload uses IsNew False, so a failed read is logged and Balance is set to 0.
    ''' </summary>
    Public Function ReadInmate(Entity As FinancialEntity, ByRef Balance As Integer) As RelianceDebitTimeService.readInmateResult

        Return ReadInmate(Entity, Balance, False)

    End Function
    ''' <summary>
    ''' With IsNew True, a failed read is neither logged nor written to Balance, which keeps the
    ''' caller's value. CreateOrUpdate relies on this because "not found" is expected there.
    ''' </summary>
    Public Function ReadInmate(Entity As FinancialEntity, ByRef Balance As Integer, IsNew As Boolean) As RelianceDebitTimeService.readInmateResult
        ' Create the service we will be calling
        Dim relianceSvc As IRelianceDebitTime = libLockdown.ServiceWrappers.GetRelianceDebitTimeService()

        ' Read the inmate and get the response
        Dim Resp As libLockdown.RelianceDebitTimeService.readInmateResult
        Dim ResidentID As String = String.Empty
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            ResidentID = Entity.PhoneOrderID.PadLeft(5, "0")
        Else
            ResidentID = Entity.ResidentIDString.PadLeft(5, "0")
        End If
        Resp = relianceSvc.ReadInmate(SecurityToken, BuildWsCredentialsObject(), ResidentID)
        If Resp.resultOk Then
            Balance = System.Convert.ToDouble(Resp.currentAmount) * 100
        ElseIf Not IsNew AndAlso Not Resp.resultOk Then
            EventLogEntry(Me.GetType, "Reliance Phone Time: Problem getting the inmate info. ID - " & ResidentID & ", Error - " & Resp.resultMessage, EventLogType.Error)
            Balance = 0
        End If
        Return Resp
    End Function

    ''' <summary>
    ''' Builds a fresh credentials object on every call from the public fields. Any field the caller
    ''' did not set is sent as an empty string.
    ''' </summary>
    Private Function BuildWsCredentialsObject() As libLockdown.RelianceDebitTimeService.wsRelianceCredentials
        Dim wsCredentials As libLockdown.RelianceDebitTimeService.wsRelianceCredentials
        wsCredentials = New libLockdown.RelianceDebitTimeService.wsRelianceCredentials()
        wsCredentials.WebServiceEndpoint = WsEndpoint
        wsCredentials.SiteCode = SiteID
        wsCredentials.VendorID = VendorID
        wsCredentials.UserName = WsUserName
        wsCredentials.Password = WsPassword
        wsCredentials.CertificateName = WsCertificateName
        Return wsCredentials
    End Function

    ''' <summary>
    ''' These feed BuildWsCredentialsObject and must be assigned before any service method is
    ''' called.
    ''' </summary>
    Public SiteID As String = String.Empty
    Public VendorID As String = String.Empty
    Public WsEndpoint As String = String.Empty
    Public WsUserName As String = String.Empty
    Public WsPassword As String = String.Empty
    Public WsCertificateName As String = String.Empty
    Public UseLocalFileMock As Boolean = False

    ''' <summary>
    ''' Both values read from settings are used only when DebitInquiry creates its service proxy.
    ''' </summary>
    Public Sub New()
        ' Obtain the lockdown transfer access token from configuration
        _LockdownTransferAccessToken = GlobalSettings.UserOptions.LockdownTransferAccessToken

        ' Obtain the Email Site Code from configuration
        _EmailSiteCode = GlobalSettings.UserOptions.EmailSiteCode
    End Sub

    Private Property _LockdownTransferAccessToken As String
    Private Property _EmailSiteCode As Integer

End Class
