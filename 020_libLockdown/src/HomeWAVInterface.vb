' Keeps resident phone accounts in step with the HomeWAV phone service and handles debit-time
' balance inquiries, purchases and refunds through a service object obtained from ServiceWrappers.
' Connection values sit in public fields, and SetValues fills any left empty from
' GlobalSettings.UserOptions before each service call. Balance inquiries use one 8-argument
' DebitInquiry, reached either directly, through the option-driven overload, or through the
' threaded GetBalance callback that raises BalanceReceived. Purchase and refund outcomes are
' reported through the shared fields of HomeWAVResponse rather than a returned object. GetRefund
' uses a positive inquiry balance to create and process a refund FinancialInterface inside a
' database transaction.
Imports HomeWAV.DebitTime.Proxy.ICSPrepaidSvcProxy
Imports libLockdown.Globals
Imports libLockdown.FinancialEntity
Imports System.Security.Cryptography
Imports libDebitCards
Imports libDebitCards.DebitInterfaceStructures

Public Class HomeWAVInterface
    ''' <summary>
    ''' Entity whose balance the callback-style GetBalance reads; it must be set before that method
    ''' runs.
    ''' </summary>
    Public GetBalanceEntity As FinancialEntity
    Public UsePhoneOrderID As Boolean = False
    Public ProxyEndpoint As String = ""
    Public HomeWAVEndpoint As String = ""
    Public HomeWAVUser As String = ""
    Public HomeWAVKey As String = ""
    Public LockdownTransferAccessToken As String = ""
    ''' <summary>
    ''' Default of -1 is passed unchanged to the service wrapper when GetBalance is used and no site
    ''' code has been assigned.
    ''' </summary>
    Public EmailSiteCode As Integer = -1
    Public LatticeIDType As libLockdown.FinancialEntity.ResidentIDTypes = FinancialEntity.ResidentIDTypes.ResidentIDString
    Public UseLocalFileDebitMock As Boolean = False
    Private _GetBalanceResidentID As String
    ''' <summary>
    ''' Explicitly assigned values win, and only empty strings are replaced from user options, so
    ''' calling this repeatedly is harmless.
    ''' </summary>
    Private Sub SetValues()
        HomeWAVEndpoint = If(HomeWAVEndpoint = "", GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint(""), HomeWAVEndpoint)
        HomeWAVUser = If(HomeWAVUser = "", GlobalSettings.UserOptions.CysariaWSUserID(""), HomeWAVUser)
        HomeWAVKey = If(HomeWAVKey = "", GlobalSettings.UserOptions.CysariaWSUserKey(""), HomeWAVKey)
    End Sub

    Public Property GetBalanceResidentID As String
        Set(value As String)
            _GetBalanceResidentID = value
        End Set
        Get
            Return _GetBalanceResidentID
        End Get
    End Property

    ''' <summary>
    ''' All active residents go to the service in one batched call, and each response that reports
    ''' failure is logged on its own.
    ''' </summary>
    Public Sub SynchronizeAccounts()
        Try
            Dim Service As IHomeWAVPhoneService = ServiceWrappers.GetHomeWAVPhoneTimeService()
            SetValues()
            Dim Response As HomeWAVDebitTimeProxy.HomeWAVResponseObject()
            Dim ResidentList As New FinancialEntityList
            Dim EntityCount As Integer = 0
            ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            ' Sized from the list count, so an empty resident list gives a zero-length array
            ' (upper bound -1) and the service still gets called.
            Dim InStringResidents(ResidentList.Count - 1) As HomeWAVDebitTimeProxy.InString
            Dim j As Integer = 0
            For Each Resident As FinancialEntity In ResidentList
                InStringResidents(j) = MakeEntityObject(Resident)
                j += 1
            Next
            SetValues()
            Response = Service.SynchronizeAccounts(HomeWAVEndpoint, HomeWAVUser, HomeWAVKey, InStringResidents)
            ' Successes are counted for the summary line; for example, 10 residents with 2
            ' failures logs "8 accounts successfully synchronized".
            For Each r As HomeWAVDebitTimeProxy.HomeWAVResponseObject In Response
                If Not r.Success Then
                    EventLogEntry(Me.GetType, r.ErrorMessage, EventLogType.Error)
                Else
                    EntityCount += 1
                End If
            Next
            EventLogEntry(Me.GetType, "HomeWAV Interface: " & EntityCount & " accounts successfully synchronized.", EventLogType.Information)
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Any failure, thrown or reported, is only written to the event log; the caller gets no
    ''' result.
    ''' </summary>
    Public Sub UpdateAccount(ByVal Entity As FinancialEntity)
        Dim Response As HomeWAVDebitTimeProxy.HomeWAVResponseObject
        Try
            Dim Service As IHomeWAVPhoneService = ServiceWrappers.GetHomeWAVPhoneTimeService()
            SetValues()
            ' With a Nothing entity no call is made and Response stays Nothing, so the check below
            ' skips logging.
            If Entity IsNot Nothing Then Response = Service.UpdateAccount(HomeWAVEndpoint, HomeWAVUser, HomeWAVKey, MakeEntityObject(Entity))
            If Response IsNot Nothing AndAlso Not Response.Success Then EventLogEntry(Me.GetType, Response.ErrorMessage, EventLogType.Error)
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rereads the phone options on every call and forwards them to the full overload, overwriting
    ''' the UseLocalFileDebitMock field that the full overload passes on to the service wrapper.
    ''' </summary>
    Public Function DebitInquiry(Entity As FinancialEntity) As Integer
        Dim OrderID As Boolean = False
        Dim val As String = ""
        ' The option string is converted implicitly to Boolean by the If test below.
        val = GlobalSettings.UserOptions.UsePhoneOrderID(val)
        If val Then
            OrderID = True
        Else
            OrderID = False
        End If
        val = GlobalSettings.UserOptions.EnableLocalDebitTimeMockups("")
        If val Then
            UseLocalFileDebitMock = True
        Else
            UseLocalFileDebitMock = False
        End If

        ' This local hides the LatticeIDType field, so option values never change the field that
        ' GetBalance uses.
        Dim LatticeIDType As FinancialEntity.ResidentIDTypes = ResidentIDTypes.ResidentIDString
        Dim tmpLatticeIDType As Integer = GlobalSettings.UserOptions.PhoneLatticeIDType("")
        ' Out-of-range option values are ignored; for example, a stored 99 that is not an enum
        ' member leaves ResidentIDString in place.
        If [Enum].IsDefined(GetType(FinancialEntity.ResidentIDTypes), tmpLatticeIDType) Then
            LatticeIDType = CType(tmpLatticeIDType, FinancialEntity.ResidentIDTypes)
        End If
        Return DebitInquiry(Entity, OrderID, GlobalSettings.UserOptions.CysariaWSUserID(""), GlobalSettings.UserOptions.CysariaWSUserKey(""), GlobalSettings.UserOptions.HomeWAVDebitWSProxyEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""), LatticeIDType)
    End Function

    ''' <summary>
    ''' Exceptions from the service propagate to the caller; the preset Failure below is what
    ''' remains in HomeWAVResponse if the call throws.
    ''' </summary>
    Public Function PurchaseDebitTime(Entity As FinancialEntity, TransAmount As Integer, TransID As Long) As HomeWAVResponse
        Dim Service As IHomeWAVPhoneService = ServiceWrappers.GetHomeWAVPhoneTimeService
        Dim Response As HomeWAVDebitTimeProxy.HomeWAVResponseObject
        HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Failure
        SetValues()
        Dim ResidentID As String = ""
        ResidentID = Entity.PhoneInterfaceResidentID
        ' The transaction ID is sent as text so the service can recognise a repeated purchase and
        ' flag it as a duplicate.
        Response = Service.DebitPurchase(HomeWAVEndpoint, HomeWAVUser, HomeWAVKey, ResidentID, TransAmount, CStr(TransID))
        If Response.Success Then
            HomeWAVResponse.CustomerResponse = libLockdown.HomeWAVResponse.CustomerUpdateResponses.Success
        Else
            If Response.IsDuplicateTransaction Then
                HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Duplicate
                HomeWAVResponse.ErrorMessage = Response.ErrorMessage
            Else
                HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Failure
                HomeWAVResponse.ErrorMessage = Response.ErrorMessage
            End If
        End If
    End Function

    ''' <summary>
    ''' Balance above zero means there is time to refund, so a refund FinancialInterface is created
    ''' and processed; zero needs no refund and counts as done; a negative value is the inquiry
    ''' failure sentinel and returns False.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Entity As FinancialEntity) As Boolean
        Dim Inquirer As New HomeWAVInterface
        Dim Result As Integer
        Result = Inquirer.DebitInquiry(Entity)
        If Result > 0 Then
            Dim fi As New FinancialInterface
            Try
                ' The interface record and its processing commit or roll back together; after a
                ' rollback the exception is rethrown to the caller.
                GlobalSettings.Database.JoinTransaction()
                fi.DoImmediateTFUpload = False
                fi.Type = FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitRefund
                fi.EntityID = Entity.EntityID
                fi.DBNew(Nothing)
                fi.ProcessTransaction(True, True)
                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try
            ' Completion is judged by the interface's own IsComplete flag, not by the absence of
            ' an exception.
            If fi.IsComplete = False Then
                Return False
            Else
                Return True
            End If
        ElseIf Result = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The refund is billed from the fund named by the PhoneCardFund option to the entity, and
    ''' TransactionID receives the new bill's ID, or 0 after an exception.
    ''' </summary>
    Public Shared Function RefundDebitTime(ByVal Entity As FinancialEntity, ByVal InterfaceTransID As Integer, ByRef TransactionID As Integer) As HomeWAVResponse
        HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Failure
        Dim Response As HomeWAVDebitTimeProxy.HomeWAVResponseObject
        Dim ResidentID As String = ""
        Dim Service As IHomeWAVPhoneService = ServiceWrappers.GetHomeWAVPhoneTimeService
        Dim CashAccount As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund(""))
        If Not CashAccount Is Nothing Then
            ResidentID = Entity.PhoneInterfaceResidentID
            Try
                GlobalSettings.Database.JoinTransaction()
                Response = Service.DebitRefund(GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint(""), GlobalSettings.UserOptions.CysariaWSUserID(""), GlobalSettings.UserOptions.CysariaWSUserKey(""), Entity.PhoneInterfaceResidentID, CStr(InterfaceTransID))
                ' For example, a successful response with RefundAmount "1250" gives 1250 here, and
                ' that value becomes the billed amount below.
                If Response.Success AndAlso CDbl(Response.RefundAmount) > 0 Then
                    TransactionID = CashAccount.BillInternal(Nothing, Entity, CLng(Response.RefundAmount), "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0L, DateNow(), DateNow(), "", 0L, 0L, 0L, True, 0L, True, True, Nothing, 0)
                    ' A non-positive transaction ID from BillInternal is treated as a failed
                    ' posting even though the service refunded.
                    If TransactionID > 0 Then
                        HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Success
                    Else
                        HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Failure
                        HomeWAVResponse.ErrorMessage = Response.ErrorMessage
                    End If
                Else
                    ' A duplicate is detected by text search in the error message,
                    ' case-insensitively, not by a flag as in PurchaseDebitTime.
                    If Response.ErrorMessage.ToLower.Contains("duplicate") Then
                        HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Duplicate
                        HomeWAVResponse.ErrorMessage = Response.ErrorMessage
                    Else
                        ' When the service succeeds, a refund amount of zero or less still counts
                        ' as Success, so the interface can complete without posting a bill.
                        If Response.Success AndAlso CDbl(Response.RefundAmount) <= 0 Then
                            HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Success
                            HomeWAVResponse.ErrorMessage = "Interface completed because refund amount was $0."
                        End If
                    End If
                End If
                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Failure
                If Not Response Is Nothing Then
                    HomeWAVResponse.ErrorMessage = Response.ErrorMessage
                End If
                TransactionID = 0
                EventLogEntry(GetType(HomeWAVInterface), "HomeWAV Debit Refund Error: " & ex.Message, EventLogType.Error)
            End Try
        Else
            HomeWAVResponse.CustomerResponse = libLockdown.HomeWAVResponse.CustomerUpdateResponses.Failure
            EventLogEntry(GetType(HomeWAVInterface), "HomeWAV Debit Refund Error: Phone Card Fund not set.", EventLogType.Error)
        End If
    End Function

    ''' <summary>
    ''' Maps a resident to the service's request shape, filling the credentials from fields or
    ''' options the same way SetValues does.
    ''' </summary>
    Private Function MakeEntityObject(Entity As FinancialEntity) As HomeWAVDebitTimeProxy.InString
        Dim EntityObject As New HomeWAVDebitTimeProxy.InString
        EntityObject.FirstName = Entity.FirstName
        EntityObject.IsActive = Entity.IsActive
        EntityObject.LastName = Entity.LastName
        EntityObject.Location1 = Entity.Location1
        EntityObject.Location2 = Entity.Location2
        EntityObject.Location3 = Entity.Location3
        EntityObject.Location4 = Entity.Location4
        EntityObject.MiddleName = Entity.MiddleName
        ' A zero phone password is sent as the PIN "0000"; other values are converted to their
        ' string form.
        If Entity.PhonePassword = 0 Then
            EntityObject.PhonePIN = "0000"
        Else
            EntityObject.PhonePIN = Entity.PhonePassword
        End If
        EntityObject.ResidentID = Entity.PhoneInterfaceResidentID
        ' The service's Suffix field is filled from the entity's SurName.
        EntityObject.Suffix = Entity.SurName
        EntityObject.Username = If(HomeWAVUser = "", GlobalSettings.UserOptions.CysariaWSUserID(""), HomeWAVUser)
        EntityObject.Password = If(HomeWAVKey = "", GlobalSettings.UserOptions.CysariaWSUserKey(""), HomeWAVKey)
        Return EntityObject
    End Function

    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)

    ''' <summary>
    ''' The unused Object parameter gives this method the shape of a thread-pool or timer callback;
    ''' it uses the instance fields in place of arguments.
    ''' </summary>
    Public Sub GetBalance(ByVal state As Object)
        Dim Response As Integer
        Try
            Response = GetBalance(GetBalanceEntity, UsePhoneOrderID, LatticeIDType)
        Catch ex As Exception
            ' Exceptions become -1, so BalanceReceived is raised for every call and listeners
            ' treat a negative balance as failure.
            Response = -1
        End Try
        RaiseEvent BalanceReceived(GetBalanceEntity.ResidentIDString, Response)
    End Sub

    Private Function GetBalance(ByVal Entity As FinancialEntity, ByVal PhoneOrderID As Boolean, ByVal LatticeType As FinancialEntity.ResidentIDTypes) As Integer
        Return DebitInquiry(Entity, PhoneOrderID, HomeWAVUser, HomeWAVKey, ProxyEndpoint, LockdownTransferAccessToken, EmailSiteCode, LatticeType)
    End Function

    ''' <summary>
    ''' Endpoint chooses how the service wrapper is built, but the inquiry itself is sent to
    ''' HomeWAVEndpoint as filled by SetValues.
    ''' </summary>
    Public Function DebitInquiry(ByVal Entity As FinancialEntity, ByVal PhoneOrderID As Boolean, ByVal Username As String, ByVal Password As String, ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer, ByVal LatticeType As FinancialEntity.ResidentIDTypes) As Integer
        Dim strUserInternalResponse As Integer = 0
        Try
            Dim Service As IHomeWAVPhoneService = ServiceWrappers.GetHomeWAVPhoneTimeService(Endpoint, UseLocalFileDebitMock, LockdownTransferAccessToken, EmailSiteCode)
            SetValues()
            Dim Response As HomeWAVDebitTimeProxy.HomeWAVResponseObject = Service.DebitInquiry(HomeWAVEndpoint, Username, Password, Entity.PhoneInterfaceResidentID(LatticeType))
            If Response.Success Then
                strUserInternalResponse = Response.CurrentBalance
            Else
                ' -1 is the shared failure value that GetRefund and BalanceReceived listeners
                ' check for.
                strUserInternalResponse = -1
                EventLogEntry(Me.GetType, Response.ErrorMessage, EventLogType.Error)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            strUserInternalResponse = -1
        End Try
        Return (strUserInternalResponse)
    End Function
End Class

''' <summary>
''' Results live in shared fields, so every purchase or refund overwrites them for all callers;
''' ErrorMessage is only set on some paths and can keep text from an earlier call.
''' </summary>
Public Class HomeWAVResponse
    Public Enum CustomerUpdateResponses
        Success
        Failure
        Duplicate
    End Enum
    Public Shared CustomerResponse As CustomerUpdateResponses
    Public Shared ErrorMessage As String
End Class
