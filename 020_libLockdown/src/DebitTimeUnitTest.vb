' Test doubles for three debit-time vendor services, so the lockdown code can buy and refund
' resident calling time without reaching a real service. Each class implements its vendor
' interface plus IDebitTimeMock, which lets a test make purchases throw (FailPurchaseAndRefunds),
' choose a refund outcome (ExpectedDebitTimeResult) and watch purchases through the
' DebitTimePurchased event. Balances live in the shared UnitTest.DebitTimeUnitTest store, so a
' test can credit through one call and read or refund through another. The Reliance mock can
' instead keep balances in per-resident files handled by DebitTimeMockTesting, chosen by
' UseLocalFileMock. Account creation, update and sync calls only return a success result and keep
' no state.
Imports libDebitCards

Public Class RelianceDebitTimeMock : Implements IRelianceDebitTime, IDebitTimeMock
    Public Event DebitTimePurchased(ByVal DebitTimeAmount As Double) Implements IDebitTimeMock.DebitTimePurchased
    ''' <summary>
    ''' Fixed directory for the file-backed Reliance balances; every DebitTimeMockTesting instance
    ''' in this class points here, so all file-mode calls see the same data.
    ''' </summary>
    Private Const ConstFilePath As String = "C:\Lockdown\DebitTime\Reliance"
    Private _UseLocalFileMock As Boolean = False
    ''' <summary>
    ''' Set this before any balance call, because CreditInmateFunds, DebitInmateFunds and ReadInmate
    ''' pick their store from the flag on each call; setting it True also creates the directory if
    ''' it does not exist yet.
    ''' </summary>
    Public WriteOnly Property UseLocalFileMock As Boolean
        Set(ByVal value As Boolean)
            _UseLocalFileMock = value
            If value Then
                Dim DirInfo As IO.DirectoryInfo = New IO.DirectoryInfo(ConstFilePath)
                If Not DirInfo.Exists Then
                    DirInfo.Create()
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' In this Reliance mock only CreditInmateFunds checks this flag; DebitInmateFunds ignores it.
    ''' </summary>
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
    ''' <summary>
    ''' Read only by DebitInmateFunds, and only when the file store is off; in file mode every debit
    ''' succeeds.
    ''' </summary>
    Public Property ExpectedDebitTimeResult As DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    ''' <summary>
    ''' Keeps no record of the resident; balances are created on first credit instead.
    ''' </summary>
    Public Function AddInmate(SecToken As String, WsCredentials As RelianceDebitTimeService.wsRelianceCredentials, InmateID As String, InmatePin As String, FirstName As String, LastName As String) As RelianceDebitTimeService.addInmateResult Implements IRelianceDebitTime.AddInmate
        Dim AddInmateResult As New RelianceDebitTimeService.addInmateResult
        AddInmateResult.resultOk = True
        Return AddInmateResult
    End Function

    ''' <summary>
    ''' The fail check comes first, so a failing call raises no event and leaves the balance
    ''' unchanged.
    ''' </summary>
    Public Function CreditInmateFunds(SecToken As String, WsCredentials As RelianceDebitTimeService.wsRelianceCredentials, InmateID As String, Amount As Decimal) As RelianceDebitTimeService.inmateOperationResult Implements IRelianceDebitTime.CreditInmateFunds
        If Me.FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If
        ' The event receives the raw Amount converted to Double, before the balance is stored.
        RaiseEvent DebitTimePurchased(Amount)
        If _UseLocalFileMock Then
            Dim DebitTimeMock As New DebitTimeMockTesting
            DebitTimeMock.FilePath = ConstFilePath
            DebitTimeMock.ResidentID = InmateID
            ' FilePath and ResidentID are set before reading so ReadBalance and Export address the
            ' same resident file. Example: a stored balance of 500 and an Amount of 25 writes 525.
            Dim CurrentBalance As Long = DebitTimeMock.ReadBalance(InmateID)
            DebitTimeMock.Balance = CurrentBalance + Amount
            DebitTimeMock.Export()
        Else
            ' Amount is stored as passed, with no scaling, while the RALSAVIA mock stores cents
            ' directly and the Calbemex mock multiplies dollars by 100.
            UnitTest.DebitTimeUnitTest.AddInmateBalance(InmateID, Amount)
        End If
        Dim ResultObject As New RelianceDebitTimeService.inmateOperationResult
        ResultObject.resultOk = True
        Return ResultObject
    End Function

    ''' <summary>
    ''' Stands in for a refund: in file mode it empties the resident's balance; otherwise the
    ''' outcome follows ExpectedDebitTimeResult.
    ''' </summary>
    Public Function DebitInmateFunds(SecToken As String, WsCredentials As RelianceDebitTimeService.wsRelianceCredentials, InmateID As String, Amount As Decimal) As RelianceDebitTimeService.inmateOperationResult Implements IRelianceDebitTime.DebitInmateFunds
        Dim ResultObject As New RelianceDebitTimeService.inmateOperationResult
        If _UseLocalFileMock Then
            Dim DebitTimeMock As New DebitTimeMockTesting
            DebitTimeMock.FilePath = ConstFilePath
            DebitTimeMock.ResidentID = InmateID
            Dim CurrentBalance As Long = DebitTimeMock.ReadBalance(InmateID)
            ' The balance is captured before it is zeroed, so the caller learns how much was
            ' taken. Example: a file holding 525 returns currentAmount 525 and is then rewritten
            ' as 0.
            ResultObject.currentAmount = CurrentBalance
            DebitTimeMock.Balance = 0
            DebitTimeMock.Export()
            ResultObject.resultOk = True
        Else
            ' currentAmount is not set in this branch. Success is the only case that changes the
            ' shared store; Failed reports resultOk False, and Duplicate or any other value
            ' returns the result as constructed.
            Select Case Me.ExpectedDebitTimeResult
                Case DebitTimeResultEnum.Success
                    UnitTest.DebitTimeUnitTest.RefundInmate(InmateID)
                    ResultObject.resultOk = True
                Case DebitTimeResultEnum.Failed
                    ResultObject.resultOk = False
                Case DebitTimeResultEnum.Duplicate

            End Select
        End If
        Return ResultObject
    End Function

    ''' <summary>
    ''' Deletion leaves both balance stores untouched, so a later ReadInmate still sees the old
    ''' balance.
    ''' </summary>
    Public Function DeleteInmate(SecToken As String, WsCredentials As RelianceDebitTimeService.wsRelianceCredentials, InmateID As String) As RelianceDebitTimeService.inmateOperationResult Implements IRelianceDebitTime.DeleteInmate
        Dim ReadInmateResult As New RelianceDebitTimeService.inmateOperationResult
        ReadInmateResult.resultOk = True
        Return ReadInmateResult
    End Function

    Public Function ListActivity(SecToken As String, WsCredentials As RelianceDebitTimeService.wsRelianceCredentials, InmateID As String) As RelianceDebitTimeService.activityListResult Implements IRelianceDebitTime.ListActivity
        Dim Result As New RelianceDebitTimeService.activityListResult
        Result.resultOk = True
        Return Result
    End Function

    Public Function SyncInmates(SecToken As String, WsCredentials As RelianceDebitTimeService.wsRelianceCredentials, LockdownInmates() As RelianceDebitTimeService.wsRelianceInmate) As RelianceDebitTimeService.wsRelianceSyncInmateResult Implements IRelianceDebitTime.SyncInmates
        Dim Result As New RelianceDebitTimeService.wsRelianceSyncInmateResult
        Result.ResultCode = RelianceDebitTimeService.ResultCodes.Success
        Return Result
    End Function

    ''' <summary>
    ''' Reads from the same store the credit path used, so UseLocalFileMock must not change between
    ''' crediting and reading in a test.
    ''' </summary>
    Public Function ReadInmate(SecToken As String, WsCredentials As RelianceDebitTimeService.wsRelianceCredentials, InmateID As String) As RelianceDebitTimeService.readInmateResult Implements IRelianceDebitTime.ReadInmate
        Dim ReadInmateResult As New RelianceDebitTimeService.readInmateResult
        If _UseLocalFileMock Then
            Dim DebitTimeMock As New DebitTimeMockTesting
            DebitTimeMock.FilePath = ConstFilePath
            DebitTimeMock.ResidentID = InmateID
            ReadInmateResult.currentAmount = DebitTimeMock.ReadBalance(InmateID)
        Else
            ReadInmateResult.currentAmount = UnitTest.DebitTimeUnitTest.GetInmateBalance(InmateID)
        End If
        ReadInmateResult.resultOk = True
        Return ReadInmateResult
    End Function

    ''' <summary>
    ''' Stored only; no call in this mock waits or times out.
    ''' </summary>
    Public Property Timeout As Integer Implements IRelianceDebitTime.Timeout

    Public Function UpdateInmate(SecToken As String, WsCredentials As RelianceDebitTimeService.wsRelianceCredentials, InmateID As String, InmatePin As String, FirstName As String, LastName As String) As RelianceDebitTimeService.inmateOperationResult Implements IRelianceDebitTime.UpdateInmate
        Dim ReadInmateResult As New RelianceDebitTimeService.inmateOperationResult
        ReadInmateResult.resultOk = True
        Return ReadInmateResult
    End Function
End Class

''' <summary>
''' RALSAVIA mock: amounts arrive in cents and are kept in cents both in the shared balance store
''' and in a per-resident RALSAVIADebitTimeResident record.
''' </summary>
Public Class RALSAVIADebitTimeMock : Implements INCICDebitTime, IDebitTimeMock
    Public Event DebitTimePurchased(DebitTimeAmount As Double) Implements IDebitTimeMock.DebitTimePurchased
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
    Public Property ExpectedDebitTimeResult As DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult
    Public Property Timeout As Integer Implements INCICDebitTime.Timeout

    ''' <summary>
    ''' Returns the shared balance in cents as the current balance and always reports success;
    ''' AuthObject is not checked.
    ''' </summary>
    Public Function DebitInquiry(AuthObject As RALSAVIADebitTimeService.AuthObject, ResidentID As String) As RALSAVIADebitTimeService.ResponseObject Implements INCICDebitTime.DebitInquiry
        Dim ResultObject As New RALSAVIADebitTimeService.ResponseObject
        ResultObject.Success = True
        ResultObject.CurrentBalance = UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID)
        Return ResultObject
    End Function

    Public Function SynchronizeAccounts(AuthObject As RALSAVIADebitTimeService.AuthObject, EntityObject() As RALSAVIADebitTimeService.EntityObject) As RALSAVIADebitTimeService.ResponseObject() Implements INCICDebitTime.SynchronizeAccounts
        ' The declared upper bound of 1 gives two slots; only the first is filled and the second
        ' stays Nothing, whatever number of entities is passed.
        Dim ResultObjectArray(1) As RALSAVIADebitTimeService.ResponseObject
        ResultObjectArray(0) = New RALSAVIADebitTimeService.ResponseObject
        ResultObjectArray(0).Success = True
        Return ResultObjectArray
    End Function

    Public Function UpdateAccount(AuthObject As RALSAVIADebitTimeService.AuthObject, EntityObject As RALSAVIADebitTimeService.EntityObject) As RALSAVIADebitTimeService.ResponseObject Implements INCICDebitTime.UpdateAccount
        Dim ResultObjectArray As New RALSAVIADebitTimeService.ResponseObject
        ResultObjectArray.Success = True
        Return ResultObjectArray
    End Function

    ''' <summary>
    ''' Updates two records in step: the shared balance store and the resident record, both by the
    ''' same number of cents.
    ''' </summary>
    Public Function DebitPurchase(AuthObject As RALSAVIADebitTimeService.AuthObject, ResidentID As String, AmountInCents As Integer, TransactionID As Integer) As RALSAVIADebitTimeService.ResponseObject Implements INCICDebitTime.DebitPurchase
        If Me.FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If
        ' The event is given dollars while the stores get cents. Example: AmountInCents 1250
        ' raises 12.5 and adds 1250.
        RaiseEvent DebitTimePurchased(AmountInCents / 100)
        UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, AmountInCents)
        Dim DebitTimeResident As RALSAVIADebitTimeResident = UnitTest.DebitTimeUnitTest.GetInmateInformation(ResidentID)
        ' A resident seen for the first time gets a fresh record, whose Balance starts at 0 before
        ' the purchase is added.
        If IsNothing(DebitTimeResident) Then
            DebitTimeResident = New RALSAVIADebitTimeResident
        End If
        DebitTimeResident.Balance += AmountInCents
        ' The record is written back after the change so a record created just above is kept for
        ' the next purchase or refund.
        UnitTest.DebitTimeUnitTest.AddInmateInformation(ResidentID, DebitTimeResident)
        Dim ResultObject As New RALSAVIADebitTimeService.ResponseObject
        ResultObject.Success = True
        Return ResultObject
    End Function

    ''' <summary>
    ''' Refund outcome depends only on ExpectedDebitTimeResult; FailPurchaseAndRefunds is not
    ''' checked here.
    ''' </summary>
    Public Function DebitRefund(AuthObject As RALSAVIADebitTimeService.AuthObject, ResidentID As String, TransactionID As Integer) As RALSAVIADebitTimeService.ResponseObject Implements INCICDebitTime.DebitRefund
        Dim ResultObject As New RALSAVIADebitTimeService.ResponseObject
        Select Case Me.ExpectedDebitTimeResult
            Case DebitTimeResultEnum.Success
                ResultObject.Success = True
                ' RefundInmate supplies the amount reported as refunded, and the resident record
                ' is then set to 0 to match.
                ResultObject.RefundAmount = UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID)
                Dim DebitTimeResident As RALSAVIADebitTimeResident = UnitTest.DebitTimeUnitTest.GetInmateInformation(ResidentID)
                If IsNothing(DebitTimeResident) Then
                    DebitTimeResident = New RALSAVIADebitTimeResident
                End If
                DebitTimeResident.Balance = 0
                UnitTest.DebitTimeUnitTest.AddInmateInformation(ResidentID, DebitTimeResident)
            Case DebitTimeResultEnum.Failed
                ' Failed surfaces as an exception rather than a False result, so callers must
                ' catch it.
                Throw New Exception("Test Exception Thrown by Expected Debit Time Response setting")
            Case DebitTimeResultEnum.Duplicate
                ' Duplicate only flags the response; Success is left as constructed and neither
                ' store is changed.
                ResultObject.DuplicateTransaction = True
        End Select
        Return ResultObject
    End Function

    ''' <summary>
    ''' Per-resident record kept in the shared store for this mock; Balance holds cents, matching
    ''' DebitPurchase, and every other field keeps its default.
    ''' </summary>
    Public Class RALSAVIADebitTimeResident : Implements IDebitTimeResident
        Public Property IsActive As Boolean = False Implements IDebitTimeResident.IsActive
        Public Property ResidentID As String = String.Empty Implements IDebitTimeResident.ResidentID
        Public Property FullName As String = String.Empty Implements IDebitTimeResident.FullName
        Public Property FirstName As String = String.Empty Implements IDebitTimeResident.FirstName
        Public Property MiddleName As String = String.Empty Implements IDebitTimeResident.MiddleName
        Public Property LastName As String = String.Empty Implements IDebitTimeResident.LastName
        Public Property Location1 As String = String.Empty Implements IDebitTimeResident.Location1
        Public Property Location2 As String = String.Empty Implements IDebitTimeResident.Location2
        Public Property Location3 As String = String.Empty Implements IDebitTimeResident.Location3
        Public Property Location4 As String = String.Empty Implements IDebitTimeResident.Location4
        Public Property PIN As Integer = 0 Implements IDebitTimeResident.PIN
        Public Property Balance As Long? = 0 Implements IDebitTimeResident.Balance
        Public Property Restrictions As List(Of String) = New List(Of String) Implements IDebitTimeResident.Restrictions
    End Class

End Class

''' <summary>
''' Calbemex mock: amounts travel as dollar strings and are scaled by 100 into the shared store, and
''' every call that returns reports StatusCode 0.
''' </summary>
Public Class CalbemexServiceMock : Implements ICalbemexService, IDebitTimeMock
    Public Event DebitTimePurchased(DebitTimeAmount As Double) Implements IDebitTimeMock.DebitTimePurchased
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
    Public Property ExpectedDebitTimeResult As DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    Public Function ActivateAccount(
        SecToken As String,
        Endpoint As String,
        TransID As String,
        TransactionTS As Date,
        Username As String,
        CustomerID As String,
        ResidentID As String,
        ResidentPIN As String,
        FirstCallsFreeAllowed As Boolean) As CalbemexProxy.ActivateAccountResponse1 Implements ICalbemexService.ActivateAccount
        Dim ResultObject As New CalbemexProxy.ActivateAccountResponse1
        ResultObject.ActivateAccountResponse = New CalbemexProxy.ActivateAccountResponse
        ResultObject.ActivateAccountResponse.StatusCode = 0
        Return ResultObject
    End Function

    ''' <summary>
    ''' Amount is a string and is converted implicitly where it is used as a number. Example:
    ''' "12.50" raises the event with 12.5 and adds 1250 to the shared balance.
    ''' </summary>
    Public Function ApplyPayment(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, CustomerID As String, Username As String, ResidentID As String, Amount As String, Comments As String) As CalbemexProxy.ApplyPaymentResponse1 Implements ICalbemexService.ApplyPayment
        Dim ResultObject As New CalbemexProxy.ApplyPaymentResponse1
        ResultObject.ApplyPaymentResponse = New CalbemexProxy.ApplyPaymentResponse
        ResultObject.ApplyPaymentResponse.StatusCode = 0
        ' The response is built before this check, but a throw discards it and skips both the
        ' event and the balance change.
        If Me.FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If
        RaiseEvent DebitTimePurchased(Amount)
        UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, Amount * 100)
        Return ResultObject
    End Function

    Public Function CreateAccount(
        SecToken As String,
        Endpoint As String,
        TransactionId As String,
        TransactionTS As Date,
        UserName As String,
        CustomerId As String,
        SiteId As String,
        AccountNumber As String,
        AccountPIN As String,
        FirstName As String,
        MiddleName As String,
        LastName As String,
        Housing As String,
        FirstCallsFreeAllowed As Boolean,
        CallingRestrictionName As String,
        SendCallingRestriction As Boolean) As CalbemexProxy.CreateAccountResponse1 Implements ICalbemexService.CreateAccount
        Dim ResultObject As New CalbemexProxy.CreateAccountResponse1
        ResultObject.CreateAccountResponse = New CalbemexProxy.CreateAccountResponse
        ResultObject.CreateAccountResponse.StatusCode = 0
        Return ResultObject
    End Function

    Public Function CreditAccount(
        SecToken As String,
        Endpoint As String,
        TransID As String,
        TransactionTS As Date,
        CustomerID As String,
        Username As String,
        ResidentID As String,
        Amount As String,
        Comments As String) As CalbemexProxy.CreditAccountResponse1 Implements ICalbemexService.CreditAccount
        Dim ResultObject As New CalbemexProxy.CreditAccountResponse1
        ResultObject.CreditAccountResponse = New CalbemexProxy.CreditAccountResponse
        ResultObject.CreditAccountResponse.StatusCode = 0
        ' Multiplying by -100 makes the credit a deduction in cents. Example: Amount "5" adds -500
        ' to the shared balance. It neither checks the fail flag nor raises the event.
        UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, Amount * -100)
        Return ResultObject
    End Function

    Public Function GetAccountInformation(
        SecToken As String,
        Endpoint As String,
        TransactionId As String,
        TransactionTS As Date,
        UserName As String,
        CustomerId As String,
        SiteId As String,
        AccountNumber As String,
        AccountPIN As String,
        LastName As String,
        FirstName As String) As CalbemexProxy.GetAccountInformationResponse1 Implements ICalbemexService.GetAccountInformation
        Dim ResultObject As New CalbemexProxy.GetAccountInformationResponse1
        ' An upper bound of 0 gives a one-element array, so the response always carries exactly
        ' one account entry.
        Dim ResponseArray(0) As CalbemexProxy.ArrayOfGetAccountInformationResponseAccountDataAccountData
        Dim AccountData As New CalbemexProxy.ArrayOfGetAccountInformationResponseAccountDataAccountData
        ' The balance is looked up by AccountNumber, not a resident ID, and divided back to
        ' dollars. Example: a stored 1250 is reported as "12.5".
        Dim Balance As Double = UnitTest.DebitTimeUnitTest.GetInmateBalance(AccountNumber) / 100
        AccountData.DebitBalance = CStr(Balance)
        AccountData.Status = "active"
        ResponseArray(0) = AccountData
        ResultObject.GetAccountInformationResponse = New CalbemexProxy.GetAccountInformationResponse
        ResultObject.GetAccountInformationResponse.StatusCode = 0
        ResultObject.GetAccountInformationResponse.SearchCallPartyResponse = ResponseArray
        Return ResultObject
    End Function

    Public Function ReleaseAccount(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, Username As String, CustomerID As String, ResidentID As String, IssueRefund As Boolean) As CalbemexProxy.ReleaseAccountResponse1 Implements ICalbemexService.ReleaseAccount
        Dim ResultObject As New CalbemexProxy.ReleaseAccountResponse1
        ResultObject.ReleaseAccountResponse = New CalbemexProxy.ReleaseAccountResponse
        ResultObject.ReleaseAccountResponse.StatusCode = 0
        ResultObject.ReleaseAccountResponse.RefundAmountSpecified = True
        ' RefundInmate runs before the fail check, so the shared store changes even when the call
        ' then throws; the reported amount is in dollars.
        ResultObject.ReleaseAccountResponse.RefundAmount = UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID) / 100
        ' Echoes the caller's transaction ID so the caller can match the response to its request.
        ResultObject.ReleaseAccountResponse.TransactionId = TransID
        If Me.FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If
        Return ResultObject
    End Function

    ''' <summary>
    ''' Changes no stored data; only the success status is returned.
    ''' </summary>
    Public Function UpdateAccount(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, Username As String, CustomerID As String, ResidentID As String, ResidentFirstName As String, ResidentMiddleName As String, ResidentLastName As String, Housing As String, CallingRestrictionName As String, SendCallingRestriction As Boolean) As CalbemexProxy.UpdateAccountInformationResponse1 Implements ICalbemexService.UpdateAccount
        Dim ResultObject As New CalbemexProxy.UpdateAccountInformationResponse1
        ResultObject.UpdateAccountInformationResponse = New CalbemexProxy.UpdateAccountInformationResponse
        ResultObject.UpdateAccountInformationResponse.StatusCode = 0
        Return ResultObject
    End Function

    ''' <summary>
    ''' The PIN is not kept anywhere, so nothing later reflects the change.
    ''' </summary>
    Public Function UpdatePin(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, Username As String, CustomerID As String, ResidentID As String, ResidentPIN As String) As CalbemexProxy.UpdateAccountPINResponse1 Implements ICalbemexService.UpdatePin
        Dim ResultObject As New CalbemexProxy.UpdateAccountPINResponse1
        ResultObject.UpdateAccountPINResponse = New CalbemexProxy.UpdateAccountPINResponse
        ResultObject.UpdateAccountPINResponse.StatusCode = 0
        Return ResultObject
    End Function
End Class
