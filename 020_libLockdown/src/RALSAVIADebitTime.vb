' Client for the RALSAVIA debit time web service: it pushes resident accounts, reads balances and
' records purchases and refunds of phone time. Each call builds an AuthObject. Where a resident is
' named, it sends either the PhoneOrderID or the ResidentIDString, as the UsePhoneOrderID setting
' decides. Most calls use the default service from ServiceWrappers; only the four-argument
' DebitInquiry uses WSEndpoint when it is set. Balance lookups can also run through
' GetBalance(state), which reads the public fields and reports through BalanceReceived.
Imports libLockdown.RALSAVIADebitTimeService

Public Class RALSAVIADebitTime

    ''' <summary>
    ''' Purchase and refund results. Duplicate is returned when the service flags the transaction as
    ''' a duplicate.
    ''' </summary>
    Public Enum CustomerUpdateResponses As Integer
        Success
        Failure
        Duplicate
    End Enum

    Private _WSEndpoint As String

    ''' <summary>
    ''' Sends every active resident in one call, then logs each failed response plus a count of
    ''' successes. Any exception is logged, not thrown.
    ''' </summary>
    Public Overloads Sub SynchronizeAccounts()
        Try
            Dim Service As INCICDebitTime = ServiceWrappers.GetRALSAVIADebitTimeService
            Dim ResponseSuccessCount As Integer = 0
            Dim Residents As New FinancialEntityList
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            ' Raised to 300000 because the whole active roster travels in a single request.
            Service.Timeout = 300000
            ' With no active residents this declares Entities(-1), a zero-length array, so an
            ' empty list is still sent.
            Dim Entities(Residents.Count - 1) As EntityObject
            Dim Counter As Integer = 0
            For Each Resident As FinancialEntity In Residents
                Entities(Counter) = MakeEntityObject(Resident)
                Counter += 1
            Next
            Dim SResponses() As ResponseObject = Service.SynchronizeAccounts(MakeAuthObject, Entities)
            For Each SResponse As ResponseObject In SResponses
                If SResponse.Success = False Then
                    EventLogEntry(Me.GetType, SResponse.ErrorMessage, EventLogType.Error)
                Else
                    ResponseSuccessCount += 1
                End If
            Next
            EventLogEntry(Me.GetType, "RALSAVIA Interface: " & ResponseSuccessCount & " accounts successfully synchronized.", EventLogType.Information)
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Pushes one resident's details. Service errors and exceptions are only logged, so callers get
    ''' no sign of failure.
    ''' </summary>
    Public Overloads Sub UpdateAccount(Entity As FinancialEntity)
        Dim Service As INCICDebitTime
        Dim ResponseObject As ResponseObject
        Try
            Service = ServiceWrappers.GetRALSAVIADebitTimeService
            If Not Entity Is Nothing Then
                ResponseObject = Service.UpdateAccount(MakeAuthObject, MakeEntityObject(Entity))
            End If
            If ResponseObject.Success = False Then
                EventLogEntry(Me.GetType, ResponseObject.ErrorMessage, EventLogType.Error)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the phone-ID mode and credentials from the user options and hands them to the
    ''' four-argument overload.
    ''' </summary>
    Public Overloads Function DebitInquiry(Entity As FinancialEntity) As Integer
        Dim UsePhoneOrderID As Boolean = False
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            UsePhoneOrderID = True
        Else
            UsePhoneOrderID = False
        End If
        Return DebitInquiry(Entity, UsePhoneOrderID, GlobalSettings.UserOptions.RALSAVIAUserName, GlobalSettings.UserOptions.RALSAVIAPassword)
    End Function

    ''' <summary>
    ''' Charges TransAmount of phone time to the resident under TransID. There is no Try, so service
    ''' exceptions reach the caller. Success is checked before the duplicate flag, so a response
    ''' marked both counts as Success.
    ''' </summary>
    Public Function PurchaseDebitTime(Entity As FinancialEntity, TransAmount As Integer, TransID As Long) As CustomerUpdateResponses
        Dim Service As INCICDebitTime = ServiceWrappers.GetRALSAVIADebitTimeService
        Dim ReturnValue As CustomerUpdateResponses = CustomerUpdateResponses.Failure
        Dim ResponseObject As ResponseObject
        Dim ResidentID As String = ""
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            ResidentID = Entity.PhoneOrderID
        Else
            ResidentID = Entity.ResidentIDString
        End If
        ResponseObject = Service.DebitPurchase(MakeAuthObject, ResidentID, TransAmount, TransID)
        If ResponseObject.Success Then
            ReturnValue = CustomerUpdateResponses.Success
        ElseIf ResponseObject.DuplicateTransaction Then
            ReturnValue = CustomerUpdateResponses.Duplicate
        Else
            ReturnValue = CustomerUpdateResponses.Failure
        End If
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Asks the service to refund the earlier interface transaction. On success it bills
    ''' RefundAmount from the phone card site fund to the resident and hands back the new ID through
    ''' TransactionID. The result is Success only when that ID is above zero.
    ''' </summary>
    Public Function RefundDebitTime(Entity As FinancialEntity, InterfaceTransID As Integer, ByRef TransactionID As Integer) As CustomerUpdateResponses
        Dim Service As INCICDebitTime = ServiceWrappers.GetRALSAVIADebitTimeService
        Dim ReturnValue As CustomerUpdateResponses = CustomerUpdateResponses.Failure
        Dim ResponseObject As ResponseObject
        Dim ResidentID As String = ""
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            ResidentID = Entity.PhoneOrderID
        Else
            ResidentID = Entity.ResidentIDString
        End If
        Try
            ' The rollback below undoes only database work; by then the service refund has already
            ' been made.
            GlobalSettings.Database.JoinTransaction()
            ResponseObject = Service.DebitRefund(MakeAuthObject, ResidentID, InterfaceTransID)
            If ResponseObject.Success Then
                Dim SiteFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
                TransactionID = SiteFund.BillInternal(Nothing, Entity, ResponseObject.RefundAmount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                If TransactionID > 0 Then
                    ReturnValue = CustomerUpdateResponses.Success
                Else
                    ReturnValue = CustomerUpdateResponses.Failure
                End If
            ElseIf ResponseObject.DuplicateTransaction Then
                ReturnValue = CustomerUpdateResponses.Duplicate
            End If
            ' Also reached when the service declines or flags a duplicate, in which case nothing
            ' was billed.
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            ReturnValue = CustomerUpdateResponses.Failure
            EventLogEntry(Me.GetType(), "RALSAVIA Debit Refund Error: " & ex.Message, EventLogType.Error)
        End Try
        Return ReturnValue
    End Function

    Private Function MakeEntityObject(Entity As FinancialEntity) As EntityObject
        Dim ReturnObject As New EntityObject
        ReturnObject.FirstName = Entity.FirstName
        ReturnObject.IsActive = Entity.IsActive
        ReturnObject.LastName = Entity.LastName
        ReturnObject.Location1 = Entity.Location1
        ReturnObject.Location2 = Entity.Location2
        ReturnObject.Location3 = Entity.Location3
        ReturnObject.Location4 = Entity.Location4
        ReturnObject.MiddleName = Entity.MiddleName
        ' Sent as year/month/day, e.g. 7 March 1985 gives 1985/03/07 where the culture's date
        ' separator is a slash.
        ReturnObject.DOB = Entity.Birthday.ToString("yyyy/MM/dd")
        ' A PhonePassword of 0 is sent as the PIN 0000; any other value is sent as its text.
        If Entity.PhonePassword = 0 Then
            ReturnObject.PIN = "0000"
        Else
            ReturnObject.PIN = Entity.PhonePassword
        End If
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            ReturnObject.ResidentId = Entity.PhoneOrderID
        Else
            ReturnObject.ResidentId = Entity.ResidentIDString
        End If
        ReturnObject.SiteID = GlobalSettings.UserOptions.PhoneSiteCode
        ' The service's Suffix field takes SurName.
        ReturnObject.Suffix = Entity.SurName
        Return ReturnObject
    End Function

    Private Function MakeAuthObject() As AuthObject
        Dim ReturnObject As New AuthObject
        ReturnObject.Username = GlobalSettings.UserOptions.RALSAVIAUserName
        ReturnObject.Password = GlobalSettings.UserOptions.RALSAVIAPassword
        Return ReturnObject
    End Function

    Private Function MakeAuthObject(Username As String, Password As String)
        Dim ReturnObject As New AuthObject
        ReturnObject.Username = Username
        ReturnObject.Password = Password
        Return ReturnObject
    End Function

    ''' <summary>
    ''' When set to a non-empty value, the four-argument DebitInquiry uses this endpoint instead of
    ''' the default.
    ''' </summary>
    Public Property WSEndpoint As String
        Get
            Return _WSEndpoint
        End Get
        Set(value As String)
            _WSEndpoint = value
        End Set
    End Property

    ''' <summary>
    ''' GetBalanceEntity, UsePhoneOrderID, NCICuser and RALSAVIAPass must be set before
    ''' GetBalance(state) runs. Results come back through BalanceReceived.
    ''' </summary>
    Public Event BalanceReceived(ResidentID As String, Balance As Integer)
    Public GetBalanceEntity As FinancialEntity
    Public UsePhoneOrderID As Boolean = False
    Public NCICuser As String = ""
    Public RALSAVIAPass As String = ""

    ''' <summary>
    ''' Its single Object parameter fits the WaitCallback shape for thread pool use. The event
    ''' always carries ResidentIDString, even when the lookup used PhoneOrderID. Failures inside
    ''' DebitInquiry already yield 0, so -1 only appears when an exception escapes that call.
    ''' </summary>
    Public Sub GetBalance(state As Object)
        Dim Balance As Integer
        Try
            Balance = GetBalance(GetBalanceEntity, UsePhoneOrderID)
        Catch ex As Exception
            Balance = -1
        End Try
        RaiseEvent BalanceReceived(GetBalanceEntity.ResidentIDString, Balance)
    End Sub

    ''' <summary>
    ''' Uses the NCICuser and RALSAVIAPass fields as the credentials.
    ''' </summary>
    Private Function GetBalance(Entity As FinancialEntity, PhoneOrderID As Boolean) As Integer
        Dim Balance As Integer = 0
        Balance = DebitInquiry(Entity, PhoneOrderID, NCICuser, RALSAVIAPass)
        Return Balance
    End Function

    ''' <summary>
    ''' Returns the service's CurrentBalance. A failed response or an exception is logged and leaves
    ''' 0, so a result of 0 can mean either an empty balance or a failed call.
    ''' </summary>
    Public Overloads Function DebitInquiry(Entity As FinancialEntity, PhoneOrderID As Boolean, Username As String, Password As String) As Integer
        Dim Balance As Integer = 0
        Try
            Dim ResponseObject As ResponseObject
            Dim Service As INCICDebitTime
            If Not _WSEndpoint Is Nothing AndAlso _WSEndpoint.Length > 0 Then
                Service = ServiceWrappers.GetRALSAVIADebitTimeService(_WSEndpoint)
            Else
                Service = ServiceWrappers.GetRALSAVIADebitTimeService
            End If

            If PhoneOrderID Then
                ResponseObject = Service.DebitInquiry(MakeAuthObject(Username, Password), Entity.PhoneOrderID)
            Else
                ResponseObject = Service.DebitInquiry(MakeAuthObject(Username, Password), Entity.ResidentIDString)
            End If
            If ResponseObject.Success Then
                Balance = ResponseObject.CurrentBalance
            Else
                EventLogEntry(Me.GetType(), ResponseObject.ErrorMessage, EventLogType.Error)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
        End Try
        Return Balance
    End Function

End Class
