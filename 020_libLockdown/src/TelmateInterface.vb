' Links resident financial accounts to a Telmate phone web service. Account sync and single
' updates turn each FinancialEntity into an EntityObject and send it with credentials taken from
' user options. Debit inquiry, purchase and refund call the same service. An inquiry reports a
' balance, with -1 on failure, while purchase and refund report through the shared TelmateResponse
' fields. GetRefund chains an inquiry with a FinancialInterface refund record, and RefundDebitTime
' bills the refund back from the phone card fund inside a database transaction. The
' balance-request path reads credentials, endpoint and ID type from public fields that must be set
' before GetBalance runs, and it reports through the BalanceReceived event.
Imports libLockdown
Imports clDatabase
Imports libLockdown.TelmatePhoneInterfaceWS

Namespace Global.libLockdown
Public Class TelmateInterface
  Private _GetBalanceResidentID As String
  ''' <summary>
  ''' Entity whose balance GetBalance(state) looks up. It must be set before that call, because it
  ''' is also read when BalanceReceived is raised.
  ''' </summary>
  Public GetBalanceEntity As FinancialEntity

  ''' <summary>
  ''' GetBalance(state) passes this as the PhoneOrderID argument of the balance inquiry.
  ''' </summary>
  Public UsePhoneOrderID As Boolean = False
  Public Property GetBalanceResidentID() As String
    Get
      Return _GetBalanceResidentID
    End Get
    Set(ByVal value As String)
      _GetBalanceResidentID = value
    End Set
  End Property

  ''' <summary>
  ''' Pushes every active resident in one batch call. Each response is either counted as a success
  ''' or logged as an error, and any exception is logged rather than rethrown. For example, 10
  ''' responses with 2 failures log two errors and then "8 accounts successfully synchronized".
  ''' </summary>
  Public Sub SynchronizeAccounts()
    Try
      Dim TelmatePhoneService As ITelmatePhoneService = ServiceWrappers.GetTelmatePhoneTimeService()

      Dim ResponseCount As Integer = 0
      Dim Entities As New FinancialEntityList
      Entities.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
      ' An upper bound of Count - 1 gives exactly one slot per entity; with no entities the bound
      ' is -1, which creates an empty array.
      Dim EntityObjects(Entities.Count - 1) As EntityObject

      Dim Index As Integer = 0
      For Each Entity As FinancialEntity In Entities
        EntityObjects(Index) = MakeEntityObject(Entity)
        Index = Index + 1
      Next

      Dim Responses As ResponseObject() = TelmatePhoneService.SynchronizeAccounts(MakeAuthObject(), EntityObjects)
      For Each Response As ResponseObject In Responses
        If Not Response.Success Then
          EventLogEntry(Me.GetType(), Response.ErrorMessage, EventLogType.Error)
        Else
          ResponseCount += 1
        End If
      Next

      EventLogEntry(Me.GetType(), "Telmate Interface: " & ResponseCount & " accounts successfully synchronized.", EventLogType.Information)
    Catch ex As Exception
      EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
    End Try
  End Sub

  ''' <summary>
  ''' A failed update is logged rather than returned, and exceptions from the service are logged and
  ''' swallowed.
  ''' </summary>
  Public Sub UpdateAccount(ByVal Entity As FinancialEntity)
    Try
      Dim TelmatePhoneService As ITelmatePhoneService = ServiceWrappers.GetTelmatePhoneTimeService()

      Dim Response As ResponseObject = Nothing
      If Not Entity Is Nothing Then
        Response = TelmatePhoneService.UpdateAccount(MakeAuthObject(), MakeEntityObject(Entity))
      End If

      If Not Response.Success Then
        EventLogEntry(Me.GetType(), Response.ErrorMessage, EventLogType.Error)
      End If
    Catch ex As Exception
      EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
    End Try
  End Sub

  ''' <summary>
  ''' Convenience overload that takes credentials, endpoint and resident ID type from user options.
  ''' It also overwrites the UseLocalFileDebitMock field, which the full overload passes to the
  ''' service factory.
  ''' </summary>
  Public Function DebitInquiry(ByVal Entity As FinancialEntity) As Integer
    Dim TelmatePhoneOrderID As Boolean = False
    If GlobalSettings.UserOptions.UsePhoneOrderID("") Then
      TelmatePhoneOrderID = True
    Else
      TelmatePhoneOrderID = False
    End If

    UseLocalFileDebitMock = GlobalSettings.UserOptions.EnableLocalDebitTimeMockups("")
    Dim LatticeType As FinancialEntity.ResidentIDTypes = GlobalSettings.UserOptions.PhoneLatticeIDType("")

    Return DebitInquiry(Entity, TelmatePhoneOrderID, GlobalSettings.UserOptions.TelmateDebitUserName(""), GlobalSettings.UserOptions.TelmateDebitPassword(""), GlobalSettings.UserOptions.TelmateDebitWSEndpoint(""), LatticeType)
  End Function

  ''' <summary>
  ''' The result goes to the shared TelmateResponse fields, which are reset to Failure first, and
  ''' callers read them after the call. Success is checked before duplicate, so a successful
  ''' response is never reported as Duplicate.
  ''' </summary>
  Public Function PurchaseDebitTime(ByVal Entity As FinancialEntity, ByVal TransAmount As Integer, ByVal TransID As Long) As TelmateResponse
    Dim TelmatePhoneService As ITelmatePhoneService = ServiceWrappers.GetTelmatePhoneTimeService()

    TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Failure

    Dim ResidentID As String = ""
    ResidentID = Entity.PhoneInterfaceResidentID

    ' CInt throws OverflowException when TransID is outside the Integer range, and this method
    ' does not catch it.
    Dim Response As ResponseObject = TelmatePhoneService.DebitPurchase(MakeAuthObject(), ResidentID, TransAmount, CInt(TransID))
    If Response.Success Then
      TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Success
    ElseIf Response.IsDuplicateTransaction Then
      TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Duplicate
      TelmateResponse.ErrorMessage = Response.ErrorMessage
    Else
      TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Failure
      TelmateResponse.ErrorMessage = Response.ErrorMessage
    End If
  End Function

  ''' <summary>
  ''' Returns True when there is nothing to refund (balance 0) or when the refund FinancialInterface
  ''' completes. Returns False when the inquiry failed (-1 or any other negative balance) or when
  ''' processing did not complete.
  ''' </summary>
  Public Shared Function GetRefund(ByVal Entity As FinancialEntity) As Boolean
    Dim PhoneInterface As New TelmateInterface()

    Dim DebitBalance As Integer = PhoneInterface.DebitInquiry(Entity)
    If DebitBalance > 0 Then
      Dim FIT As New FinancialInterface
      Try
        ' Record creation and processing share one database transaction; any exception rolls it
        ' back and is rethrown to the caller.
        GlobalSettings.Database.JoinTransaction()
        FIT.DoImmediateTFUpload = False
        FIT.Type = FinancialInterface.FinancialInterfaceTypes.TelmateDebitRefund
        FIT.EntityID = Entity.EntityID
        FIT.DBNew(Nothing)
        FIT.ProcessTransaction(True, True)

        GlobalSettings.Database.CommitTransaction()
      Catch ex As Exception
        GlobalSettings.Database.RollbackTransaction()
        Throw
      End Try

      If Not FIT.IsComplete Then
        Return False
      Else
        Return True
      End If

    ElseIf DebitBalance = 0 Then
      Return True
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' Bills a refund from the phone card fund back to the resident. The outcome goes to the shared
  ''' TelmateResponse fields and the new transaction's ID goes to TransactionID. On an exception,
  ''' TransactionID is reset to 0 and the error is logged, not rethrown.
  ''' </summary>
  Public Shared Function RefundDebitTime(ByVal Entity As FinancialEntity, ByVal InterfaceTransID As Integer, ByRef TransactionID As Integer) As TelmateResponse
    TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Failure

    Dim ResidentID As String = ""
    Dim TelmatePhoneService As ITelmatePhoneService = ServiceWrappers.GetTelmatePhoneTimeService()

    ' Without a phone card fund configured, nothing is sent to the service and the call ends as
    ' Failure.
    Dim Cards As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund(""))
    Dim Response As ResponseObject = Nothing

    If Cards IsNot Nothing Then
      ResidentID = Entity.PhoneInterfaceResidentID

      Try
        GlobalSettings.Database.JoinTransaction()

        Response = TelmatePhoneService.DebitRefund(MakeAuthObject(), Entity.PhoneInterfaceResidentID, CStr(InterfaceTransID))
        ' Branch order matters: duplicates are checked before the zero-amount case. A failed,
        ' non-duplicate response matches none, so it stays Failure and still commits.
        If Response.Success AndAlso Response.RefundAmount > 0 Then
          Dim Trans As Transaction = Nothing
          ' BillInternal returns the new transaction ID, and a value above 0 counts as a
          ' successful bill. For example, a RefundAmount of 250 billed as transaction 42 sets
          ' TransactionID to 42 and the response to Success.
          TransactionID = Cards.BillInternal(Trans, Entity, Response.RefundAmount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
          If TransactionID > 0 Then
            TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Success
          Else
            'Handle failure to bill
            TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Failure
            TelmateResponse.ErrorMessage = Response.ErrorMessage
          End If
        ElseIf Response.IsDuplicateTransaction Then
          TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Duplicate
          TelmateResponse.ErrorMessage = Response.ErrorMessage
        ElseIf Response.Success AndAlso Response.RefundAmount <= 0 Then
          TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Success
          TelmateResponse.ErrorMessage = "Interface completed because refund amount was $0."
        End If

        GlobalSettings.Database.CommitTransaction()
      Catch ex As Exception
        ' Response can still be Nothing here if the service call itself threw, which is why it is
        ' checked before its message is read.
        GlobalSettings.Database.RollbackTransaction()

        TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Failure
        If Not Response Is Nothing Then
          TelmateResponse.ErrorMessage = Response.ErrorMessage
        End If
        TransactionID = 0
        EventLogEntry(GetType(TelmateInterface), "Telmate Debit Refund Error: " & ex.Message, EventLogType.Error)
      End Try
    Else
      TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Failure
      EventLogEntry(GetType(TelmateInterface), "Telmate Debit Refund Error: Phone Card Fund not set.", EventLogType.Error)
    End If
  End Function

  ''' <summary>
  ''' Copies the entity's names, locations, active flag and phone resident ID into the service's
  ''' account shape.
  ''' </summary>
  Private Function MakeEntityObject(ByVal Entity As FinancialEntity) As EntityObject
    Dim EntityObject As New EntityObject

    EntityObject.FirstName = Entity.FirstName
    EntityObject.IsActive = Entity.IsActive
    EntityObject.LastName = Entity.LastName
    EntityObject.Location1 = Entity.Location1
    EntityObject.Location2 = Entity.Location2
    EntityObject.Location3 = Entity.Location3
    EntityObject.Location4 = Entity.Location4
    EntityObject.MiddleName = Entity.MiddleName
    ' A zero phone password is sent as the PIN "0000"; any other value is passed through.
    If Entity.PhonePassword = 0 Then
      EntityObject.PhonePIN = "0000"
    Else
      EntityObject.PhonePIN = Entity.PhonePassword
    End If
    EntityObject.ResidentID = Entity.PhoneInterfaceResidentID
    EntityObject.Suffix = Entity.SurName
    Return EntityObject
  End Function

  ''' <summary>
  ''' Credentials, endpoint and ID type used by the balance-request path; GetBalance(state) reads
  ''' these instead of user options.
  ''' </summary>
  Public TelmateUser As String = ""
  Public TelmatePass As String = ""
  Public Telmateendpoint As String = ""
  Public LatticeIDType As FinancialEntity.ResidentIDTypes = FinancialEntity.ResidentIDTypes.ResidentIDString
  Public UseLocalFileDebitMock As Boolean = False

  ''' <summary>
  ''' Used by sync, update, purchase and refund. The full DebitInquiry uses the overload below with
  ''' explicit credentials instead.
  ''' </summary>
  Private Shared Function MakeAuthObject() As AuthObject
    Dim AuthObject As New AuthObject

    AuthObject.Username = GlobalSettings.UserOptions.TelmateDebitUserName("")
    AuthObject.Password = GlobalSettings.UserOptions.TelmateDebitPassword("")
    Return AuthObject
  End Function

  Private Function MakeAuthObject(ByVal Username As String, ByVal Password As String) As AuthObject
    Dim AuthObject As New AuthObject

    AuthObject.Username = Username
    AuthObject.Password = Password
    Return AuthObject
  End Function
#Region " Balance Requests "
  Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)

  ''' <summary>
  ''' Takes a single Object argument so it can run as a thread-pool or timer callback, and state is
  ''' ignored. Any exception becomes a balance of -1, and BalanceReceived is raised in every case.
  ''' </summary>
  Public Sub GetBalance(ByVal state As Object)
    Dim Balance As Integer
    Try
      Balance = GetBalance(GetBalanceEntity, UsePhoneOrderID, Telmateendpoint, LatticeIDType)
    Catch ex As Exception
      Balance = -1
    End Try
    RaiseEvent BalanceReceived(GetBalanceEntity.ResidentIDString, Balance)
  End Sub

  Private Function GetBalance(ByVal Entity As FinancialEntity, ByVal PhoneOrderID As Boolean, ByVal EndPoint As String, ByVal LatticeType As FinancialEntity.ResidentIDTypes) As Integer
    Return DebitInquiry(Entity, PhoneOrderID, TelmateUser, TelmatePass, EndPoint, LatticeType)
  End Function

#End Region


  ''' <summary>
  ''' Returns the service's current balance, or -1 when the response fails or the call throws, and
  ''' logs the error in either case. Endpoint and UseLocalFileDebitMock go to the service factory,
  ''' and LatticeType selects which form of the resident ID is sent.
  ''' </summary>
  Public Function DebitInquiry(ByVal Entity As FinancialEntity, ByVal PhoneOrderID As Boolean, ByVal Username As String, ByVal Password As String, ByVal Endpoint As String, ByVal LatticeType As FinancialEntity.ResidentIDTypes) As Integer
    Dim DebitBalance As Integer = 0
    Try
      Dim TelmatePhoneService As ITelmatePhoneService = ServiceWrappers.GetTelmatePhoneTimeService(Endpoint, UseLocalFileDebitMock)

      Dim Response As ResponseObject = TelmatePhoneService.DebitInquiry(MakeAuthObject(Username, Password), Entity.PhoneInterfaceResidentID(LatticeType))
      If Response.Success Then
        DebitBalance = Response.CurrentBalance
      Else
        DebitBalance = -1
        EventLogEntry(Me.GetType(), Response.ErrorMessage, EventLogType.Error)
      End If
    Catch ex As Exception
      EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
      DebitBalance = -1
    End Try
    Return DebitBalance
  End Function

End Class
End Namespace
