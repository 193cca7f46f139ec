' Wraps the CTI phone debit-time web service for residents. It pushes resident accounts to the
' service, either in one batch or one at a time, reads balances, buys debit time and refunds it.
' Every method installs MyPolicy as the process-wide certificate policy before it talks to the
' service. Service clients come from ServiceWrappers.GetCtiPhoneService, and auth objects carry
' credentials from GlobalSettings.UserOptions or from explicit arguments. The account key sent is
' the phone order ID or the resident ID string, chosen by a UsePhoneOrderID flag. A refund that
' succeeds is booked in the local ledger inside a database transaction.
Imports libLockdown.CTIDebitTimeService
Imports System.Net
Imports System.Security.Cryptography.X509Certificates

Public Class CTIPhoneInterface
    ''' <summary>
    ''' The entity whose balance GetBalance(state) looks up. It must be set before that callback
    ''' runs, because both the lookup and the raised event read it.
    ''' </summary>
    Public GetBalanceEntity As FinancialEntity
    ''' <summary>
    ''' Read only by the GetBalance(state) path; every other method reads
    ''' GlobalSettings.UserOptions.UsePhoneOrderID instead.
    ''' </summary>
    Public UsePhoneOrderID As Boolean = False
    ''' <summary>
    ''' CTIUser and CTIPass are the credentials used only by the GetBalance(state) path.
    ''' </summary>
    Public CTIUser As String = ""
    Public CTIPass As String = ""
    ''' <summary>
    ''' Passed to ServiceWrappers only when WSEndpoint is non-empty. The one-argument DebitInquiry
    ''' overwrites it from the user options on every call.
    ''' </summary>
    Public UseLocalFileMock As Boolean = False
    Private _WSEndpoint As String
    ''' <summary>
    ''' Outcome of a purchase or refund. Duplicate is returned only when the service reports a
    ''' failure flagged IsDuplicateTransaction.
    ''' </summary>
    Public Enum CustomerUpdateResponses
        Success
        Failure
        Duplicate
    End Enum
    ''' <summary>
    ''' Accepts a server certificate only when certificateProblem is zero. It is assigned to
    ''' ServicePointManager.CertificatePolicy, so it governs every request in the process, not just
    ''' CTI calls.
    ''' </summary>
    Public Class MyPolicy
        Implements Net.ICertificatePolicy
        Public Function CheckValidationResult(ByVal srvPoint As Net.ServicePoint, ByVal cert As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal request As Net.WebRequest, ByVal certificateProblem As Integer) As Boolean Implements System.Net.ICertificatePolicy.CheckValidationResult
            Return certificateProblem = 0
        End Function
    End Class
    ''' <summary>
    ''' When set to a non-empty value, only the four-argument DebitInquiry uses it; every other call
    ''' uses the default service client.
    ''' </summary>
    Public Property WSEndpoint() As String
        Get
            Return _WSEndpoint
        End Get
        Set(value As String)
            _WSEndpoint = value
        End Set
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sends every active resident to the service in one request. It logs each failed per-account
    ''' result, then logs a count of successes, and logs any exception instead of throwing it.
    ''' </summary>
    Public Sub SynchronizeAccounts()
        Dim Service As ICTIPhoneService
        Dim auth As libLockdown.CTIDebitTimeService.AuthObject
        Dim SuccessCounter As Integer

        Try
            System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
            Service = ServiceWrappers.GetCtiPhoneService

            SuccessCounter = 0
            auth = MakeAuthObject()

            Dim e As FinancialEntityList = New FinancialEntityList
            e.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

            ' The array is sized from the list count, so an empty list gives a zero-length array
            ' and the service still receives the call.
            Dim ents(e.Count - 1) As libLockdown.CTIDebitTimeService.EntityObject
            Dim i As Integer = 0
            For Each entity As FinancialEntity In e
                ents(i) = MakeEntityObject(entity)
                i += 1
            Next

            Dim sa As libLockdown.CTIDebitTimeService.SynchronizeAccounts = New libLockdown.CTIDebitTimeService.SynchronizeAccounts()
            sa.auth_obj = auth
            sa.ent_array = ents

            Dim results As libLockdown.CTIDebitTimeService.SynchronizeAccountsResponse = Service.SynchronizeAccounts(sa)

            ' Only successes are counted; each failure is logged with the service's own error
            ' message.
            For Each r As ResponseObject In results.SynchronizeAccountsResult
                If Not r.Success Then
                    EventLogEntry(Me.GetType(), r.ErrorMessage, EventLogType.Error)
                Else
                    SuccessCounter += 1
                End If
            Next

            EventLogEntry(Me.GetType(), "CTI Interface: " & SuccessCounter & " accounts successfully synchronized.", EventLogType.Information)
        Catch ex As Exception
            EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Pushes one resident's details to the service; failures and exceptions are logged, never
    ''' thrown.
    ''' </summary>
    Public Sub UpdateAccount(ByVal Entity As FinancialEntity)
        Dim Service As ICTIPhoneService
        Dim ur As libLockdown.CTIDebitTimeService.UpdateAccountResponse

        Try
            System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
            Service = ServiceWrappers.GetCtiPhoneService

            Dim ua As libLockdown.CTIDebitTimeService.UpdateAccount = New libLockdown.CTIDebitTimeService.UpdateAccount()
            ua.auth_obj = MakeAuthObject()
            ua.ent_obj = MakeEntityObject(Entity)

            If Not Entity Is Nothing Then
                ur = Service.UpdateAccount(ua)
            End If

            If Not ur.UpdateAccountResult.Success Then
                EventLogEntry(Me.GetType(), ur.UpdateAccountResult.ErrorMessage, EventLogType.Error)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the phone-order flag, the mock flag and the credentials from the user options, then
    ''' delegates to the four-argument overload. As a side effect it changes the UseLocalFileMock
    ''' field.
    ''' </summary>
    Public Function DebitInquiry(ByVal Entity As FinancialEntity) As Integer
        System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
        Dim pid As Boolean = False
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            pid = True
        Else
            pid = False
        End If

        UseLocalFileMock = GlobalSettings.UserOptions.EnableLocalDebitTimeMockups

        Return DebitInquiry(Entity, pid,
            GlobalSettings.UserOptions.CTIUserName,
            GlobalSettings.UserOptions.CTIPassword)
    End Function

    ''' <summary>
    ''' Not wrapped in Try, so service exceptions reach the caller. TransAmount is sent as text, for
    ''' example 500 becomes "500", and TransID is sent as the transaction key.
    ''' </summary>
    Public Function PurchaseDebitTime(ByVal Entity As FinancialEntity, ByVal TransAmount As Integer, ByVal TransID As Long) As CustomerUpdateResponses
        System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
        Dim Service As ICTIPhoneService = ServiceWrappers.GetCtiPhoneService
        Dim strReturn As CustomerUpdateResponses = CustomerUpdateResponses.Failure
        Dim r As DebitPurchaseResponse
        Dim rn As String = ""

        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            rn = Entity.PhoneOrderID
        Else
            rn = Entity.ResidentIDString
        End If

        Dim d As New DebitPurchase
        d.amount = CStr(TransAmount)
        d.inmate_id = rn
        d.trans_id = TransID
        d.auth_obj = MakeAuthObject()

        EventLogEntry(Me.GetType(), "Sending CTI debit purchase for " & Entity.Name & ".  Amount: " & TransAmount, EventLogType.Information)
        r = Service.DebitPurchase(d)
        ' The mapping is: Success gives Success, a failure flagged as duplicate gives Duplicate,
        ' and any other failure gives Failure.
        If r.DebitPurchaseResult.Success Then
            strReturn = CustomerUpdateResponses.Success
        Else
            If r.DebitPurchaseResult.IsDuplicateTransaction Then
                strReturn = CustomerUpdateResponses.Duplicate
            Else
                strReturn = CustomerUpdateResponses.Failure
            End If
        End If

        Return strReturn
    End Function

    ''' <summary>
    ''' InterfaceTransID names the earlier purchase at the service. The service call and the local
    ''' booking share one joined database transaction.
    ''' </summary>
    Public Function RefundDebitTime(ByVal Entity As FinancialEntity, ByVal InterfaceTransID As Integer, ByRef TransactionID As Integer) As CustomerUpdateResponses
        System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
        Dim Service As ICTIPhoneService = ServiceWrappers.GetCtiPhoneService
        Dim strReturn As CustomerUpdateResponses = CustomerUpdateResponses.Failure
        Dim r As DebitRefundResponse
        Dim rn As String = ""

        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            rn = Entity.PhoneOrderID
        Else
            rn = Entity.ResidentIDString
        End If

        Try
            GlobalSettings.Database.JoinTransaction()
            Dim d As New DebitRefund
            d.inmate_id = rn
            d.trans_id = InterfaceTransID
            d.auth_obj = MakeAuthObject()
            r = Service.DebitRefund(d)

            ' A failure without the duplicate flag leaves the initial Failure value in place.
            If r.DebitRefundResult.Success Then
                Dim btl As FinancialEntity
                btl = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
                Dim tid As Long

                ' Books the refunded amount as a PhoneTimeRefund bill through the phone card fund
                ' entity. The service amount is converted with CLng, and a returned id above zero
                ' means the bill was recorded.
                tid = btl.BillInternal(Nothing, Entity, CLng(r.DebitRefundResult.RefundAmount), "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow())

                If tid > 0 Then
                    strReturn = CustomerUpdateResponses.Success
                    ' Links the new ledger transaction to the CTI refund by writing a
                    ' FinancialInterface row.
                    Dim fi As FinancialInterface = New FinancialInterface
                    fi.TransactionID = tid
                    fi.Type = FinancialInterface.FinancialInterfaceTypes.CTIDebitRefund
                    fi.DBNew(Nothing)
                Else
                    strReturn = CustomerUpdateResponses.Failure
                End If
            Else
                If r.DebitRefundResult.IsDuplicateTransaction Then
                    strReturn = CustomerUpdateResponses.Duplicate
                End If
            End If

            ' Commits on every non-exception path, including Duplicate and Failure, where nothing
            ' was written locally.
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            ' Any exception, whether from the service or the ledger, rolls back and forces
            ' Failure.
            GlobalSettings.Database.RollbackTransaction()
            strReturn = CustomerUpdateResponses.Failure
            EventLogEntry(Me.GetType(), "CTI Debit Refund Error: " & ex.Message, EventLogType.Error)
        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' IsActiveSpecified is set so that IsActive is serialized even when it is False. The service's
    ''' Suffix field receives the entity's SurName.
    ''' </summary>
    Private Function MakeEntityObject(ByVal Entity As FinancialEntity) As libLockdown.CTIDebitTimeService.EntityObject
        System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
        Dim e As New libLockdown.CTIDebitTimeService.EntityObject
        e.FirstName = Entity.FirstName
        e.IsActive = Entity.IsActive
        e.LastName = Entity.LastName
        e.Location1 = Entity.Location1
        e.Location2 = Entity.Location2
        e.Location3 = Entity.Location3
        e.Location4 = Entity.Location4
        e.MiddleName = Entity.MiddleName
        e.IsActiveSpecified = True
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            e.ResidentID = Entity.PhoneOrderID
            ' The PIN is the account key followed by the phone password left-padded with zeros to
            ' four digits; for example, key "12345" and password 7 give "123450007".
            e.PhonePIN = Entity.PhoneOrderID & Entity.PhonePassword.ToString.PadLeft(4, "0"c)
        Else
            e.ResidentID = Entity.ResidentIDString
            e.PhonePIN = Entity.ResidentIDString & Entity.PhonePassword.ToString.PadLeft(4, "0"c)
        End If
        e.Suffix = Entity.SurName
        Return e
    End Function

    ''' <summary>
    ''' Credentials come from the user options, as used by the synchronize, update, purchase and
    ''' refund calls.
    ''' </summary>
    Private Function MakeAuthObject() As libLockdown.CTIDebitTimeService.AuthObject
        System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
        Dim ao As libLockdown.CTIDebitTimeService.AuthObject = New AuthObject
        ao.Username = GlobalSettings.UserOptions.CTIUserName
        ao.Password = GlobalSettings.UserOptions.CTIPassword
        Return ao
    End Function

    ''' <summary>
    ''' Explicit-credential variant, used by the four-argument DebitInquiry.
    ''' </summary>
    Private Function MakeAuthObject(ByVal Username As String, ByVal Password As String)
        System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
        Dim ao As libLockdown.CTIDebitTimeService.AuthObject = New AuthObject
        ao.Username = Username
        ao.Password = Password
        Return ao
    End Function
    ''' <summary>
    ''' Balance is -1 only when the lookup throws. A failed inquiry inside DebitInquiry yields 0
    ''' instead.
    ''' </summary>
    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
    ''' <summary>
    ''' The state argument is ignored; the single Object parameter suits a callback signature.
    ''' Inputs come from GetBalanceEntity, UsePhoneOrderID, CTIUser and CTIPass.
    ''' </summary>
    Public Sub GetBalance(state As Object)
        System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
        Dim Bal As Integer
        Try
            Bal = GetBalance(GetBalanceEntity, UsePhoneOrderID)
        Catch ex As Exception
            Bal = -1
        End Try
        RaiseEvent BalanceReceived(GetBalanceEntity.ResidentIDString, Bal)
    End Sub
    Private Function GetBalance(ByVal Entity As FinancialEntity, ByVal PhoneOrderID As Boolean) As Integer
        System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
        Return DebitInquiry(Entity, PhoneOrderID, CTIUser, CTIPass)
    End Function
    ''' <summary>
    ''' Returns the current balance. It returns 0 after logging when the service reports failure or
    ''' any exception occurs.
    ''' </summary>
    Public Function DebitInquiry(ByVal Entity As FinancialEntity, ByVal PhoneOrderID As Boolean, ByVal Username As String, ByVal Password As String) As Integer
        System.Net.ServicePointManager.CertificatePolicy = New MyPolicy
        Dim strReturn As Integer = 0

        Try
            Dim r As DebitInquiryResponse
            Dim d As New DebitInquiry
            Dim i As ICTIPhoneService
            ' A non-empty WSEndpoint selects that endpoint together with the mock flag; otherwise
            ' the default client is used.
            If Not _WSEndpoint Is Nothing AndAlso _WSEndpoint.Length > 0 Then
                i = ServiceWrappers.GetCtiPhoneService(_WSEndpoint, UseLocalFileMock)
            Else
                i = ServiceWrappers.GetCtiPhoneService
            End If

            d.auth_obj = (MakeAuthObject(Username, Password))

            If PhoneOrderID Then
                d.inmate_id = Entity.PhoneOrderID
            Else
                d.inmate_id = Entity.ResidentIDString
            End If
            r = i.DebitInquiry(d)

            If r.DebitInquiryResult.Success Then
                strReturn = r.DebitInquiryResult.CurrentBalance
            Else
                EventLogEntry(Me.GetType(), r.DebitInquiryResult.ErrorMessage, EventLogType.Error)
            End If

        Catch ex As Exception
            EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
        End Try

        Return strReturn
    End Function
End Class
