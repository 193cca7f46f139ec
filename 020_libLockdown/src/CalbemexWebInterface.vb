' Keeps a local resident database and a remote phone-debit account service in step: it looks up
' balances and account status, opens, updates, reactivates, releases and refunds remote accounts,
' and posts payments. Remote balances come back as decimal strings and are held here in cents.
' Instance methods send the credentials and endpoints stored in the properties, while the shared
' methods (GetInfo, GetRefund) read them straight from GlobalSettings.UserOptions. FullSync drives
' the bulk path: it walks every remote account, updates or closes the matching resident and
' records each one it saw in _ResidentsFound, then OpenAccounts runs CreateOrUpdate for each
' active resident that was not recorded.
Imports libLockdown.CalbemexProxy

Public Class CalbemexWebInterface

    ''' <summary>
    ''' Passed as the first argument of every remote call in this class.
    ''' </summary>
    Const SecurityToken As String = "YOUR_SECURITY_TOKEN"

#Region "Class Variables"
    Private _UserName As String
    Private _CustomerID As String
    Private _SiteID As String
    ''' <summary>
    ''' Holds the PhoneInterfaceResidentID values that FullSync has already handled, so OpenAccounts
    ''' skips them. Entries are only ever added here, so they build up across FullSync calls on the
    ''' same instance.
    ''' </summary>
    Private _ResidentsFound As New ArrayList
    ''' <summary>
    ''' The resident whose balance the GetBalance(state) overload fetches; it must be set before
    ''' that call.
    ''' </summary>
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Sent as the endpoint argument of each remote call, while _ProxyEndPoint picks the service
    ''' wrapper that carries the call.
    ''' </summary>
    Private _EndPoint As String
    Private _ProxyEndPoint As String
    Private _ResidentID As String
    ''' <summary>
    ''' Starts empty rather than Nothing, so ParseExcludeSiteIDs can read its Length without a null
    ''' check.
    ''' </summary>
    Private _ExcludeSiteIDs As String = String.Empty
#End Region 'Class Variables

#Region "Class Properties"
    Public Property UserName() As String
        Get
            Return _UserName
        End Get
        Set(ByVal Value As String)
            _UserName = Value
        End Set
    End Property

    Public Property CustomerID() As String
        Get
            Return _CustomerID
        End Get
        Set(ByVal Value As String)
            _CustomerID = Value
        End Set
    End Property

    Public Property SiteID() As String
        Get
            Return _SiteID
        End Get
        Set(ByVal Value As String)
            _SiteID = Value
        End Set
    End Property

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property

    Public Property EndPoint() As String
        Get
            Return _EndPoint
        End Get
        Set(ByVal Value As String)
            _EndPoint = Value
        End Set
    End Property

    Public Property ProxyEndPoint() As String
        Get
            Return _ProxyEndPoint
        End Get
        Set(ByVal Value As String)
            _ProxyEndPoint = Value
        End Set
    End Property

    Public Property ResidentID() As String
        Get
            Return _ResidentID
        End Get
        Set(ByVal Value As String)
            _ResidentID = Value
        End Set
    End Property

    Public Property ExcludeSiteIDs() As String
        Get
            Return _ExcludeSiteIDs
        End Get
        Set(ByVal Value As String)
            _ExcludeSiteIDs = Value
        End Set
    End Property

    ''' <summary>
    ''' These initialisers run once, when the object is built, so later changes to the settings are
    ''' not seen by this instance.
    ''' </summary>
    Private Property _LockdownTransferAccessToken() As String = GlobalSettings.UserOptions.LockdownTransferAccessToken
    Private Property _EmailSiteCode() As Integer = GlobalSettings.UserOptions.EmailSiteCode
#End Region 'Class Properties

    ''' <summary>
    ''' Values with no explicit number follow the one before them: SiteIDNotFound is 101,
    ''' AccountNotActive through RequiredFieldAreEmptyOrInvalid run from 104 to 110, and
    ''' DebitCallIsInProgress is 277.
    ''' </summary>
    Public Enum StatusCodes
        Success = 0
        SuccessWithWarning = 1
        CustomerIDNotFound = 100
        SiteIDNotFound
        AccountNotFound = 103
        AccountNotActive
        AccountAlreadyExists
        AccountAlreadyActive
        NewPinInUseByOtherAccount
        NewAccountNumberInUseByOtherAccount
        InvalidNumberFormat
        InvalidAccountPinFormat
        RequiredFieldAreEmptyOrInvalid
        AddFundsFailureDuplicateTransaction = 216
        DebitTransactionsDisabledForCustomer = 276
        DebitCallIsInProgress
        UnknownError = 999
    End Enum

    ''' <summary>
    ''' Inactive, Suspended, NotFound and Error are numbered 2 to 5. NotFound and Error are set only
    ''' by GetInfo, never read from the remote status text.
    ''' </summary>
    Public Enum AccountStatus
        Active = 1
        Inactive
        Suspended
        NotFound
        [Error]
    End Enum

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Balance is in cents, or -1 when the lookup failed. The Long result is narrowed to Integer
    ''' when it is raised.
    ''' </summary>
    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)

    ''' <summary>
    ''' The Object parameter is never used, so this can serve as a one-argument callback. The
    ''' balance is looked up for the _Resident field.
    ''' </summary>
    Public Sub GetBalance(ByVal state As Object)
        Dim ret As Long
        Try
            ret = GetBalance(_Resident)
        Catch ex As Exception
            ' Any exception from the lookup or the service is reported to listeners as -1, the
            ' same value as not found.
            ret = -1
        End Try

        ' The event is raised on success and on failure alike, so listeners always get exactly one
        ' reply per call.
        RaiseEvent BalanceReceived(_Resident.ResidentIDString, ret)
    End Sub
    '-1 is not found
    Public Function GetBalance(ByVal Inmate As FinancialEntity) As Long
        ' The search sends the _ResidentID field together with the given resident's last and first
        ' names. No PIN is sent.
        Dim Svc As ICalbemexService = ServiceWrappers.GetCalbemexWebDebitTimeService(_ProxyEndPoint, _LockdownTransferAccessToken, _EmailSiteCode)
        Dim response As GetAccountInformationResponse = Svc.GetAccountInformation(SecurityToken, _EndPoint, Guid.NewGuid.ToString("N"), Date.Now, UserName, CustomerID, "", _ResidentID, "", Inmate.LastName, Inmate.FirstName).GetAccountInformationResponse
        If IsSuccessful(response) Then
            ' Only a single match counts. Zero or several matches fall through to -1.
            If response.SearchCallPartyResponse.Length = 1 Then
                If response.SearchCallPartyResponse(0).DebitBalance.Trim.Length > 0 Then
                    ' The balance string is multiplied as a number, so a DebitBalance of "12.34"
                    ' gives 1234 cents. A blank balance gives 0.
                    Return response.SearchCallPartyResponse(0).DebitBalance * 100
                Else
                    Return 0
                End If
            End If
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Looks up with the PIN first, falling back to a lookup without the PIN when the remote
    ''' service reports AccountNotFound.
    ''' </summary>
    Public Shared Function GetInfo(ByVal Inmate As FinancialEntity, ByRef Balance As Double, ByRef Status As AccountStatus, ByRef Response As CalbemexProxy.GetAccountInformationResponse) As Boolean
        Return GetInfo(Inmate, Balance, Status, Response, True)
    End Function

    ''' <summary>
    ''' Returns True on a successful lookup, and also when the account is plainly not found. In that
    ''' case Status is set to NotFound and the ByRef Response still holds the AccountNotFound reply.
    ''' Balance is set in cents. Status is left unchanged if the remote status text is not one of
    ''' the three known words.
    ''' </summary>
    Public Shared Function GetInfo(ByVal Inmate As FinancialEntity, ByRef Balance As Double, ByRef Status As AccountStatus, ByRef Response As CalbemexProxy.GetAccountInformationResponse, ByVal UsePin As Boolean) As Boolean
        Dim CustomerID As String = GlobalSettings.UserOptions.CysariaWSUserKey
        Dim UserName As String = GlobalSettings.UserOptions.CysariaWSUserID
        Dim EndPoint As String = GlobalSettings.UserOptions.CalbemexWebEndPoint
        Dim ProxyEndPoint As String = GlobalSettings.UserOptions.CalbemexWebProxyEndPoint
        Dim IsValid As Boolean = False
        Dim Svc As ICalbemexService = ServiceWrappers.GetCalbemexWebDebitTimeService(ProxyEndPoint, GlobalSettings.UserOptions.LockdownTransferAccessToken, GlobalSettings.UserOptions.EmailSiteCode)

        Try
            ' A PIN search is made only when the create/update setting is on; otherwise even the
            ' first call goes straight to the search by account number alone.
            If UsePin AndAlso GlobalSettings.UserOptions.SendCreateUpdateToCalbemex Then
                Response = Svc.GetAccountInformation(SecurityToken, EndPoint, Guid.NewGuid.ToString("N"), Date.Now, CustomerID, UserName, "", Inmate.PhoneInterfaceResidentID, InmatePin(Inmate), Inmate.LastName, Inmate.FirstName).GetAccountInformationResponse
            Else
                ' This search sends only the PhoneInterfaceResidentID. The guard below turns more
                ' than one match into an exception, which the outer Catch logs, and GetInfo then
                ' returns False.
                Response = Svc.GetAccountInformation(SecurityToken, EndPoint, Guid.NewGuid.ToString("N"), Date.Now, CustomerID, UserName, "", Inmate.PhoneInterfaceResidentID, "", "", "").GetAccountInformationResponse
                If Response.SearchCallPartyResponse IsNot Nothing AndAlso Response.SearchCallPartyResponse.Length > 1 Then
                    Throw New Exception("Multiple users with same account number")
                End If
            End If

            IsValid = IsSuccessful(Response)
            If IsValid Then
                ' On success the first match is used. A DebitBalance of "7.5" becomes 750 cents,
                ' and CLng rounds any fraction of a cent.
                If Response.SearchCallPartyResponse(0).DebitBalance.Trim.Length > 0 Then
                    Balance = CLng(Response.SearchCallPartyResponse(0).DebitBalance * 100)
                Else
                    Balance = 0
                End If

                ' Compared in lower case, so "Active" and "ACTIVE" both map to
                ' AccountStatus.Active.
                Select Case Response.SearchCallPartyResponse(0).Status.ToLower
                    Case "active"
                        Status = AccountStatus.Active
                    Case "inactive"
                        Status = AccountStatus.Inactive
                    Case "suspended"
                        Status = AccountStatus.Suspended
                End Select
            Else
                ' Only AccountNotFound gets a second try. Every other failure code is logged and
                ' reported as AccountStatus.Error with a False result.
                If Response.StatusCode = StatusCodes.AccountNotFound Then
                    If UsePin Then
                        ' The retry passes UsePin = False, so it takes the search-by-number branch
                        ' and cannot recurse again.
                        Return GetInfo(Inmate, Balance, Status, Response, False)
                    End If
                    ' A missing account is a valid outcome here, which lets callers go on to
                    ' create the account.
                    IsValid = True
                    Status = AccountStatus.NotFound
                Else
                    EventLogEntry(GetType(CalbemexWebInterface), "Calbemex Web Interface: There was a problem looking up Account: " & Inmate.ResidentIDString & " Error Code: " & Response.StatusCode & " Error Message: " & Response.StatusMessage, EventLogType.Error)
                    Status = AccountStatus.Error
                End If
            End If
        Catch ex As Exception
            ' Exceptions are logged and swallowed. Status and Balance keep whatever they held, and
            ' the method returns False unless IsValid was already set.
            EventLogEntry(GetType(CalbemexWebInterface), "Calbemex Web Interface: Exception attepmting to get information:" & ex.Message, EventLogType.Error)
        End Try
        ' A successful first lookup returns here. The retry path returns early above.
        Return IsValid
    End Function

    ''' <summary>
    ''' Reconciles the remote account with the local resident. An inactive resident leads to the
    ''' remote account being released or left as is. An active resident leads to it being updated,
    ''' reactivated or created. The result is the response of the last remote action, a synthetic
    ''' Success when nothing had to be sent, or the lookup response on failure.
    ''' </summary>
    Public Function CreateOrUpdate(ByVal Inmate As FinancialEntity, ByVal TransactionID As Guid, ByVal IsReopen As Boolean) As Response
        Dim ReturnObj As CalbemexProxy.Response
        Dim LookupResponse As GetAccountInformationResponse
        Dim Status As AccountStatus
        If Inmate IsNot Nothing Then
            Dim Svc As ICalbemexService = ServiceWrappers.GetCalbemexWebDebitTimeService(_ProxyEndPoint, _LockdownTransferAccessToken, _EmailSiteCode)
            ' Synthetic Success response, returned when the remote account is already in the state
            ' the resident needs.
            Dim tmp As New Response
            tmp.StatusCode = StatusCodes.Success
            ' A PIN of "0" skips all remote work and only logs. ReturnObj stays unset in that
            ' case, so the failure log below also fires.
            If Inmate.PhonePassword <> "0" Then
                Dim Balance As Double
                ' Goes ahead when GetInfo succeeds, or when its lookup came back AccountNotFound,
                ' so creating an account stays possible. Any other lookup failure returns the
                ' lookup response unchanged.
                If (GetInfo(Inmate, Balance, Status, LookupResponse) OrElse (LookupResponse IsNot Nothing AndAlso LookupResponse.StatusCode = StatusCodes.AccountNotFound)) Then
                    ' Inactive resident: a remote account that is still active gets released, and
                    ' missing or inactive ones need nothing.
                    If Not Inmate.IsActive Then
                        Select Case Status
                            Case AccountStatus.Inactive
                                ReturnObj = tmp
                            Case AccountStatus.Active
                                ' Releases with the refund flag set to False, while GetRefund
                                ' passes the refund setting in this position, so no refund is
                                ' asked for on this path.
                                Dim rsp As ReleaseAccountResponse = Svc.ReleaseAccount(SecurityToken, EndPoint, Guid.NewGuid.ToString("N"), Date.Now, UserName, CustomerID, Inmate.PhoneInterfaceResidentID, False).ReleaseAccountResponse
                                ReturnObj = New Response
                                ReturnObj.StatusCode = rsp.StatusCode
                            Case AccountStatus.Error
                                ReturnObj = LookupResponse
                            Case AccountStatus.Suspended
                                ' Suspended remote accounts are never changed here. The exception
                                ' leaves this method to the caller.
                                Throw New Exception("Calbemex Web Interface: Attempted to update/create a suspended account")
                            Case AccountStatus.NotFound
                                ReturnObj = tmp
                            Case Else
                                Throw New Exception("Calbemex Web Interface: Attempted to update a closed account with resident status: " & Status.ToString)
                        End Select
                    Else
                        ' Active resident: the remote account is brought in line with the
                        ' resident's current details.
                        Select Case Status
                            Case AccountStatus.Active
                                ' UpdateAccount compares the resident with the first match in
                                ' LookupResponse and sends only the changes it finds.
                                Dim rsp As Response = UpdateAccount(Inmate, TransactionID, LookupResponse)
                                ReturnObj = rsp
                            Case AccountStatus.Inactive
                                ' Inside this branch Inmate.IsActive is already True, so only
                                ' SendCreateUpdateToCalbemex decides whether to reactivate.
                                If GlobalSettings.UserOptions.SendCreateUpdateToCalbemex AndAlso ((Inmate.IsActive OrElse (Not Inmate.IsActive AndAlso IsReopen))) Then
                                    ' The account is reactivated with the resident's current PIN
                                    ' before its details are updated. If reactivation fails, its
                                    ' response is returned and no update is tried.
                                    Dim ActivateResponse As ActivateAccountResponse = Svc.ActivateAccount(SecurityToken, _EndPoint, Guid.NewGuid.ToString("N"), Date.Now, _UserName, _CustomerID, Inmate.PhoneInterfaceResidentID, InmatePin(Inmate), (GlobalSettings.UserOptions.CalbemexSCPFirstCallFree = "Y")).ActivateAccountResponse
                                    If IsSuccessful(ActivateResponse) Then
                                        Dim rsp As Response = UpdateAccount(Inmate, TransactionID, LookupResponse)
                                        ReturnObj = rsp
                                    Else
                                        ReturnObj = ActivateResponse
                                    End If
                                Else
                                    ReturnObj = tmp
                                End If
                            Case AccountStatus.Suspended
                                Throw New Exception("Calbemex Web Interface: Attempted to update/create a suspended account")
                            Case AccountStatus.Error
                                ReturnObj = LookupResponse
                            ' With the create/update setting off, a missing account is left
                            ' missing and the AccountNotFound lookup response is returned.
                            Case AccountStatus.NotFound
                                If GlobalSettings.UserOptions.SendCreateUpdateToCalbemex Then
                                    Dim CallingRestrictionName As String = String.Empty
                                    Dim CallingRestrictionEnabled As Boolean = GlobalSettings.UserOptions.CallingRestrictionID > 0

                                    If Inmate.GetCallingRestriction IsNot Nothing Then CallingRestrictionName = Inmate.GetCallingRestriction.Name
                                    ' The caller's TransactionID becomes the request id of the
                                    ' create call. The housing string and the truncated middle
                                    ' name use the same formats that ResidentsMatch compares
                                    ' against later.
                                    Dim CreateResponse As CreateAccountResponse = Svc.CreateAccount(SecurityToken, _EndPoint, TransactionID.ToString("N"), Date.Now, _UserName, _CustomerID, _SiteID, Inmate.PhoneInterfaceResidentID, InmatePin(Inmate), Inmate.FirstName, InmateMiddleName(Inmate.MiddleName), Inmate.LastName, InmateHousing(Inmate), (GlobalSettings.UserOptions.CalbemexSCPFirstCallFree = "Y"), CallingRestrictionName, CallingRestrictionEnabled).CreateAccountResponse
                                    ReturnObj = CreateResponse
                                Else
                                    ReturnObj = LookupResponse
                                End If
                        End Select
                    End If
                Else
                    ReturnObj = LookupResponse
                End If
            Else
                EventLogEntry(Me.GetType, "Calbemex Web Interface: There was a problem creating or updating Account: " & Inmate.ResidentIDString & ".  Inmate has a '0' pin.", EventLogType.Error)
            End If
            ' A Nothing result counts as a failure too, and is logged without an error code.
            If Not IsSuccessful(ReturnObj) Then
                If ReturnObj IsNot Nothing Then
                    EventLogEntry(Me.GetType, "Calbemex Web Interface: There was a problem creating or updating Account: " & Inmate.ResidentIDString & ".  Error Code: " & ReturnObj.StatusCode, EventLogType.Error)
                Else
                    EventLogEntry(Me.GetType, "Calbemex Web Interface: There was a problem creating or updating Account: " & Inmate.ResidentIDString & ".", EventLogType.Error)
                End If
            End If
            Return ReturnObj
        Else

        End If
    End Function

    ''' <summary>
    ''' Sends a details update when ResidentsMatch finds a difference, and a PIN update when the
    ''' PINs differ. When the setting is off or the lookup failed, the lookup response is returned
    ''' unchanged. If both calls fail, the PIN failure is returned, because it is assigned last.
    ''' </summary>
    Private Function UpdateAccount(ByVal Inmate As FinancialEntity, ByVal TransactionID As Guid, ByVal Response As GetAccountInformationResponse) As Response
        Dim IsSuccess As Boolean = True
        Dim ReturnObj As Response
        Dim Svc As ICalbemexService = ServiceWrappers.GetCalbemexWebDebitTimeService(_ProxyEndPoint, _LockdownTransferAccessToken, _EmailSiteCode)

        If GlobalSettings.UserOptions.SendCreateUpdateToCalbemex AndAlso IsSuccessful(Response) Then
            ' Uses the first match of the earlier lookup as the remote copy to compare against.
            If Not ResidentsMatch(Inmate, Response.SearchCallPartyResponse(0)) Then
                Dim UpdateResponse As UpdateAccountInformationResponse
                Dim CallingRestrictionName As String = String.Empty
                Dim CallingRestrictionEnabled As Boolean = GlobalSettings.UserOptions.CallingRestrictionID > 0

                If Inmate.GetCallingRestriction IsNot Nothing Then CallingRestrictionName = Inmate.GetCallingRestriction.Name
                UpdateResponse = Svc.UpdateAccount(SecurityToken, _EndPoint, TransactionID.ToString("N"), Date.Now, _UserName, _CustomerID, Inmate.PhoneInterfaceResidentID, Inmate.FirstName, InmateMiddleName(Inmate.MiddleName), Inmate.LastName, InmateHousing(Inmate), CallingRestrictionName, CallingRestrictionEnabled).UpdateAccountInformationResponse
                ' A fresh id is taken after the details update, so the PIN update that may follow
                ' does not reuse the caller's TransactionID.
                TransactionID = Guid.NewGuid
                If Not IsSuccessful(UpdateResponse) Then
                    ReturnObj = UpdateResponse
                End If
            End If

            ' This status check is case-sensitive, unlike the lower-case comparisons elsewhere, so
            ' the PIN is only sent when the remote status reads exactly "Active".
            If Not PinsMatch(Inmate, Response.SearchCallPartyResponse(0)) AndAlso Response.SearchCallPartyResponse(0).Status = "Active" Then
                Dim PinResponse As UpdateAccountPINResponse
                PinResponse = Svc.UpdatePin(SecurityToken, _EndPoint, TransactionID.ToString("N"), Date.Now, _UserName, _CustomerID, Inmate.PhoneInterfaceResidentID, InmatePin(Inmate)).UpdateAccountPINResponse
                If Not IsSuccessful(PinResponse) Then
                    ReturnObj = PinResponse
                End If
            End If

            ' ReturnObj is still Nothing when nothing had to change, or when every call succeeded,
            ' so both cases report Success.
            If ReturnObj Is Nothing Then
                ReturnObj = New Response
                ReturnObj.StatusCode = StatusCodes.Success
            End If
        Else
            ' Hands back the lookup response as it is, which could be a success when only the
            ' setting is off.
            ReturnObj = Response
        End If
        Return ReturnObj
    End Function

    ''' <summary>
    ''' Bulk reconciliation. One line per failed resident, ending in a carriage return and line
    ''' feed, is appended to Errors. The caller's existing text is kept.
    ''' </summary>
    Public Sub FullSync(ByRef Errors As String)
        Dim residents As New FinancialEntityList
        Dim Resident As FinancialEntity
        Dim response As New GetAccountInformationResponse
        Dim accounts() As ArrayOfGetAccountInformationResponseAccountDataAccountData
        Dim account As ArrayOfGetAccountInformationResponseAccountDataAccountData
        Dim Svc As ICalbemexService
        Dim ExcludeSiteList As New ArrayList

        Svc = ServiceWrappers.GetCalbemexWebDebitTimeService(_ProxyEndPoint, _LockdownTransferAccessToken, _EmailSiteCode)
        ' Loads the active residents once. Each remote account is matched against this list by
        ' PhoneInterfaceResidentID.
        residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, False)
        ' All search fields are empty, so the reply is taken as the full list of remote accounts.
        ' If SearchCallPartyResponse is Nothing, nothing is synced and OpenAccounts is not run.
        response = Svc.GetAccountInformation(SecurityToken, _EndPoint, Guid.NewGuid.ToString("N"), Date.Now, _UserName, _CustomerID, "", "", "", "", "").GetAccountInformationResponse

        accounts = response.SearchCallPartyResponse
        ' Called without an argument, this also loads ExcludeSiteIDs from settings when the
        ' property is empty.
        ExcludeSiteList = ParseExcludeSiteIDs()

        If accounts IsNot Nothing Then
            For Each account In accounts
                ' Site IDs are compared as the trimmed strings from ParseExcludeSiteIDs. Excluded
                ' accounts are only logged, and are not added to _ResidentsFound.
                If Not ExcludeSiteList.Contains(account.SiteId) Then
                    Resident = residents.Find(FinancialEntityList.FindEnum.ByPhoneInterfaceResidentID, account.AccountNumber)
                    If Resident IsNot Nothing Then
                        ' Details are pushed only to accounts whose remote status is active. The
                        ' PIN check below has no status condition, which differs from
                        ' UpdateAccount.
                        If GlobalSettings.UserOptions.SendCreateUpdateToCalbemex AndAlso (Not ResidentsMatch(Resident, account) AndAlso account.Status.ToLower = "active") Then
                            Dim UpdateResponse As UpdateAccountInformationResponse
                            Dim CallingRestrictionName As String = String.Empty
                            Dim CallingRestrictionEnabled As Boolean = GlobalSettings.UserOptions.CallingRestrictionID > 0

                            If Resident.GetCallingRestriction IsNot Nothing Then CallingRestrictionName = Resident.GetCallingRestriction.Name
                            UpdateResponse = Svc.UpdateAccount(SecurityToken, _EndPoint, Guid.NewGuid.ToString("N"), Date.Now, _UserName, _CustomerID, Resident.PhoneInterfaceResidentID, Resident.FirstName, InmateMiddleName(Resident.MiddleName), Resident.LastName, InmateHousing(Resident), CallingRestrictionName, CallingRestrictionEnabled).UpdateAccountInformationResponse
                            If IsSuccessful(UpdateResponse) Then
                                EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Update resident ID " & Resident.ResidentIDString & ".", EventLogType.Information)
                            Else
                                EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Could not update resident ID " & Resident.ResidentIDString & ". Received the following error - " & UpdateResponse.StatusMessage, EventLogType.Error)
                                Errors += "Resident ID " & Resident.ResidentIDString & ". Could not update." & (ChrW(13) & ChrW(10))
                            End If
                        End If

                        If GlobalSettings.UserOptions.SendCreateUpdateToCalbemex AndAlso Not PinsMatch(Resident, account) Then
                            Dim PinResponse As UpdateAccountPINResponse
                            PinResponse = Svc.UpdatePin(SecurityToken, _EndPoint, Guid.NewGuid.ToString("N"), Date.Now, _UserName, _CustomerID, Resident.PhoneInterfaceResidentID, InmatePin(Resident)).UpdateAccountPINResponse
                            If IsSuccessful(PinResponse) Then
                                EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Update resident ID " & Resident.ResidentIDString & ".", EventLogType.Information)
                            Else
                                EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Could not update resident ID " & Resident.ResidentIDString & ". Received the following error - " & PinResponse.StatusMessage, EventLogType.Error)
                                Errors += "Resident ID " & Resident.ResidentIDString & ". Could not update." & (ChrW(13) & ChrW(10))
                            End If
                        End If
                        ' Recorded so that OpenAccounts does not try to create this resident
                        ' again.
                        _ResidentsFound.Add(Resident.PhoneInterfaceResidentID)
                    Else
                        ' The account has no active local match, so a second database search by
                        ' the same account number is run with a different first argument before
                        ' the account is treated as unknown.
                        Dim matchingResidents As New FinancialEntityList
                        matchingResidents.DBFind(False, FinancialEntityList.DBFindEnum.ByPhoneInterfaceResidentID, account.AccountNumber, Nothing, False)
                        If matchingResidents.Count > 0 Then Resident = matchingResidents.Find(FinancialEntityList.FindEnum.ByPhoneInterfaceResidentID, account.AccountNumber)
                        If Resident Is Nothing Then
                            Errors += "ResidentID " & account.AccountNumber & " does not exist in Lockdown." & (ChrW(13) & ChrW(10))
                            ' An account with no local resident at all is released without a
                            ' refund. The release result is not checked.
                            Dim CloseResponse As ReleaseAccountResponse = Svc.ReleaseAccount(SecurityToken, EndPoint, Guid.NewGuid.ToString("N"), Date.Now, UserName, CustomerID, account.AccountNumber, False).ReleaseAccountResponse
                        Else
                            _ResidentsFound.Add(Resident.PhoneInterfaceResidentID)
                            ' A known but inactive resident is closed through GetRefund in release
                            ' mode, which may post a refund locally.
                            If GetRefund(Resident, True) Then
                                EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Closed resident ID " & Resident.ResidentIDString & ".", EventLogType.Information)
                            Else
                                EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Could not close resident ID " & Resident.ResidentIDString, EventLogType.Error)
                                Errors += "Resident ID " & Resident.ResidentIDString & ". Could not close." & (ChrW(13) & ChrW(10))
                            End If
                        End If
                    End If
                Else
                    EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Resident Account# " & account.AccountNumber & " excluded due to SiteID " & account.SiteId, EventLogType.Information)
                End If
            Next
            ' Runs only after every remote account has been seen, because it relies on
            ' _ResidentsFound being complete.
            OpenAccounts(residents)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the create/update setting is off. Otherwise every active resident that
    ''' FullSync did not record is handed to CreateOrUpdate, each with a new transaction id.
    ''' </summary>
    Private Sub OpenAccounts(ByVal residents As FinancialEntityList)
        Dim Svc As ICalbemexService
        If GlobalSettings.UserOptions.SendCreateUpdateToCalbemex Then
            Svc = ServiceWrappers.GetCalbemexWebDebitTimeService(_ProxyEndPoint, _LockdownTransferAccessToken, _EmailSiteCode)
            For Each Resident As FinancialEntity In residents
                If Not _ResidentsFound.Contains(Resident.PhoneInterfaceResidentID) Then
                    Dim Response As Response = CreateOrUpdate(Resident, Guid.NewGuid, False)
                    If Not IsSuccessful(Response) Then
                        If Response IsNot Nothing Then
                            EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Could not open resident ID " & Resident.ResidentIDString & ". Received the following error - " & Response.StatusMessage, EventLogType.Error)
                        Else
                            EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Could not open resident ID " & Resident.ResidentIDString, EventLogType.Error)
                        End If
                    Else
                        EventLogEntry(Me.GetType, "Calbemex Web Interface Sync: Opened or Updated resident ID " & Resident.ResidentIDString & ".", EventLogType.Information)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' True only when housing, first, middle and last names all equal the remote values, and the
    ''' resident's calling-restriction date equals the literal in the condition. Any other date
    ''' forces an update even when the names match.
    ''' </summary>
    Private Function ResidentsMatch(ByVal Inmate As FinancialEntity, ByVal CalbemexResident As ArrayOfGetAccountInformationResponseAccountDataAccountData) As Boolean
        Dim Housing As String = InmateHousing(Inmate)
        ' Housing is compared in the same "L1;L2;L3;L4" form that create and update send.
        If Housing = CalbemexResident.HousingUnit AndAlso _
            Inmate.FirstName = CalbemexResident.FirstName AndAlso _
            InmateMiddleName(Inmate.MiddleName) = CalbemexResident.MiddleName AndAlso _
            Inmate.LastName = CalbemexResident.LastName AndAlso _
            Inmate.GetCallingRestrictionDateSet() = #1/1/1900# Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Compares the PIN as built by InmatePin, including any PhoneOrderID prefix, so turning that
    ''' setting on makes every PIN look different.
    ''' </summary>
    Private Function PinsMatch(ByVal Inmate As FinancialEntity, ByVal CalbemexResident As ArrayOfGetAccountInformationResponseAccountDataAccountData) As Boolean
        Return InmatePin(Inmate) = CalbemexResident.AccountPIN
    End Function

    ''' <summary>
    ''' Amount is in cents. The caller's TransactionID becomes the request id, so the same id is
    ''' sent again when a payment is retried.
    ''' </summary>
    Public Function ProccessTransaction(ByVal Inmate As FinancialEntity, ByVal Amount As Long, ByVal TransactionID As Guid) As Response
        Dim Svc As ICalbemexService = ServiceWrappers.GetCalbemexWebDebitTimeService(_ProxyEndPoint, _LockdownTransferAccessToken, _EmailSiteCode)

        If Inmate IsNot Nothing Then
            ' Converts cents to the service's currency units, for example 1500 to 15.0.
            Dim calledAmount As Double = Amount / 100
            Dim Response As ApplyPaymentResponse = Svc.ApplyPayment(SecurityToken, _EndPoint, TransactionID.ToString("N"), Date.Now, _CustomerID, _UserName, Inmate.PhoneInterfaceResidentID, calledAmount, "").ApplyPaymentResponse

            Return Response
        Else

        End If
    End Function

    ''' <summary>
    ''' Any response type can be checked because it is passed as the base Response. Only Success (0)
    ''' and SuccessWithWarning (1) count as success, and Nothing counts as failure.
    ''' </summary>
    Public Shared Function IsSuccessful(ByVal Response As CalbemexProxy.Response) As Boolean
        If Response IsNot Nothing Then
            Select Case Response.StatusCode
                Case StatusCodes.Success, StatusCodes.SuccessWithWarning
                    Return True
                Case Else
                    Return False
            End Select
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Refunds a resident's remote balance into the local ledger. With isRelease, an active remote
    ''' account is also released. Otherwise only the positive balance is credited back on the remote
    ''' side. The database work runs inside the shared transaction, and the method returns False
    ''' after any exception.
    ''' </summary>
    Public Shared Function GetRefund(Inmate As FinancialEntity, ByVal isRelease As Boolean) As Boolean
        Dim UserName As String = GlobalSettings.UserOptions.CysariaWSUserKey
        Dim CustomerID As String = GlobalSettings.UserOptions.CysariaWSUserID
        Dim SiteID As String = GlobalSettings.UserOptions.ExportSiteCode
        Dim EndPoint As String = GlobalSettings.UserOptions.CalbemexWebEndPoint
        Dim ProxyEndPoint As String = GlobalSettings.UserOptions.CalbemexWebProxyEndPoint
        Dim IsValid As Boolean = False
        Dim Svc As ICalbemexService = ServiceWrappers.GetCalbemexWebDebitTimeService(ProxyEndPoint, GlobalSettings.UserOptions.LockdownTransferAccessToken, GlobalSettings.UserOptions.EmailSiteCode)
        Dim CloseResponse As CreditAccountResponse
        Dim CloseAndReleaseResponse As ReleaseAccountResponse
        Dim RefundAmount As Double
        Dim BalanceResponse As GetAccountInformationResponse = Nothing
        Dim Status As AccountStatus
        Try
            ' Joins the shared database transaction, so the billing entry and the interface record
            ' are committed or rolled back together.
            GlobalSettings.Database.JoinTransaction()
            ' Fills RefundAmount in cents and sets Status. The Boolean result is not used, so a
            ' failed lookup is seen only through Status.
            GetInfo(Inmate, RefundAmount, Status, BalanceResponse)
            ' Without isRelease, a zero balance skips all remote calls and still commits,
            ' returning False.
            If RefundAmount > 0 OrElse isRelease Then
                If isRelease AndAlso Status = AccountStatus.Active Then
                    CloseAndReleaseResponse = Svc.ReleaseAccount(SecurityToken, EndPoint, Guid.NewGuid.ToString("N"), Date.Now, UserName, CustomerID, Inmate.PhoneInterfaceResidentID, GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds).ReleaseAccountResponse
                    ' The release reply gives the refunded amount in currency units. For example
                    ' 3.25 becomes 325 cents, rounded by Convert.ToInt32.
                    RefundAmount = Convert.ToInt32(CloseAndReleaseResponse.RefundAmount * 100)
                ElseIf Status = AccountStatus.Active Then
                    ' The cents balance is converted back to currency units for the credit call,
                    ' for example 325 to 3.25.
                    CloseResponse = Svc.CreditAccount(SecurityToken, EndPoint, Guid.NewGuid.ToString("N"), Date.Now, CustomerID, UserName, Inmate.PhoneInterfaceResidentID, RefundAmount / 100, "Refund account will be closed soon.").CreditAccountResponse
                End If

                ' A successful release counts here only when phone-time refunds are allowed. A
                ' successful credit always counts.
                If IsSuccessful(CloseResponse) OrElse (IsSuccessful(CloseAndReleaseResponse) And GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds) Then
                    Try
                        If RefundAmount > 0 Then
                            Dim RemoteTransactionID As String
                            If CloseResponse IsNot Nothing Then
                                RemoteTransactionID = CloseResponse.TransactionId.ToString()
                            Else
                                RemoteTransactionID = CloseAndReleaseResponse.TransactionId.ToString()
                            End If
                            Dim PhoneTimeRefundFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
                            ' The refund is billed from the site's phone-card fund to the
                            ' resident, with the remote transaction id attached to the entry.
                            Dim PhoneTimeRefund As Long = PhoneTimeRefundFund.BillInternal(Nothing, Inmate, RefundAmount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow, DateNow, RemoteTransactionID, 0, 0, 0, True, 0, True, True, Nothing, 0)
                            EventLogEntry(GetType(CalbemexWebInterface), "CalbemexService: Phone time refund " & PhoneTimeRefund & " has been posted for amount " & MoneyFormat(RefundAmount) & " for inmate " & Inmate.DisplayNameID, EventLogType.Information)
                            Dim NewInterface As New FinancialInterface()
                            NewInterface.TransactionID = PhoneTimeRefund
                            NewInterface.Type = FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitRefund
                            NewInterface.DBNew(Nothing)
                        End If
                        IsValid = True
                    Catch ex As Exception
                        EventLogEntry(GetType(CalbemexWebInterface), "Refund of phone time failed for: " & Inmate.DisplayNameID & " because: " & ex.Message & ".  Account left open for manual user review. Remote TransID of : " & If(CloseResponse IsNot Nothing, CloseResponse.TransactionId.ToString, CloseAndReleaseResponse.TransactionId.ToString), EventLogType.[Error])
                        ' Rethrown so that the outer handler rolls back the transaction and the
                        ' method returns False.
                        Throw
                    End Try
                ElseIf isRelease AndAlso IsSuccessful(CloseAndReleaseResponse) AndAlso Not GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds Then
                    ' With refunds off, a successful release is still a success, even though
                    ' nothing is billed locally.
                    IsValid = True
                End If

            End If
            ' Reached on every path that did not throw, including the ones where nothing was sent
            ' to the remote service.
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            ' Any exception, including one rethrown from the billing block, undoes the local
            ' database work. Remote calls already made are not reversed.
            GlobalSettings.Database.RollbackTransaction()
            IsValid = False
        End Try

        Return IsValid
    End Function

    ''' <summary>
    ''' With the append setting on, the password is padded to four digits after the PhoneOrderID:
    ''' order "7" and password "42" give "70042".
    ''' </summary>
    Private Shared Function InmatePin(ByVal Inmate As FinancialEntity) As String
        If GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID Then
            Return Inmate.PhoneOrderID & Inmate.PhonePassword.ToString.PadLeft(4, "0")
        Else
            Return Inmate.PhonePassword
        End If
    End Function

    ''' <summary>
    ''' Caps the middle name at 20 characters, so a 25-character name sends only its first 20.
    ''' Shorter names pass through unchanged.
    ''' </summary>
    Private Shared Function InmateMiddleName(ByVal MiddleName As String) As String
        If MiddleName.Length > 20 Then
            Return MiddleName.Substring(0, 20)
        End If
        Return MiddleName
    End Function

    ''' <summary>
    ''' Joins the four location fields with ";", so locations "A", "B", "", "" give "A;B;;".
    ''' </summary>
    Private Shared Function InmateHousing(ByVal Inmate As FinancialEntity)
        Return Inmate.Location1 & ";" & Inmate.Location2 & ";" & Inmate.Location3 & ";" & Inmate.Location4
    End Function

    Private Function ParseExcludeSiteIDs() As ArrayList
        Return ParseExcludeSiteIDs(False)
    End Function

    ''' <summary>
    ''' Splits the comma-separated ExcludeSiteIDs into trimmed site IDs. For example "12, 15" gives
    ''' "12" and "15". An empty string gives an empty list.
    ''' </summary>
    Private Function ParseExcludeSiteIDs(ByVal IsGetBalance As Boolean) As ArrayList
        Dim ExcludeSiteList As New ArrayList
        Dim ExcludedSiteIDArray As String()
        ' Outside the balance path, an empty property is filled from the export settings and
        ' stored back into the field, so later calls reuse that value.
        If IsGetBalance = False AndAlso _ExcludeSiteIDs.Length <= 0 Then _ExcludeSiteIDs = GlobalSettings.UserOptions.ExcludeExportSiteCodes
        ' Split on an empty string still returns one empty element, so the length check below is
        ' what keeps the list empty.
        ExcludedSiteIDArray = _ExcludeSiteIDs.Split(",")
        If _ExcludeSiteIDs.Length > 0 AndAlso ExcludedSiteIDArray.Length > 0 Then
            For i As Integer = 0 To ExcludedSiteIDArray.Length - 1 Step 1
                ' Only spaces are trimmed, and only at the ends of each entry.
                If Not ExcludeSiteList.Contains(ExcludedSiteIDArray(i)) Then ExcludeSiteList.Add(ExcludedSiteIDArray(i).TrimStart(" ").TrimEnd(" "))
            Next
        End If
        Return ExcludeSiteList
    End Function
End Class
