' Wraps a SOAP service contract in a WCF client so callers can run five operations, each either
' synchronously or as a Task. For each operation, a parameter overload builds a new request
' message and body from its arguments. It then casts Me to the contract interface, so the call
' lands on the message overload, which passes the message to the channel that ClientBase manages.
' Every parameter overload sends EncryptedAnswer, EmailCode, Endpoint and AuthObject, plus the
' fields that operation adds. Synchronous forms reduce the reply to its result field, while Task
' forms return the whole response message. One instance owns one channel, so the caller closes or
' aborts it when finished.
Option Strict On
Option Explicit On

Namespace SyvedexDebitTimeProxy
    
    ''' <summary>
    ''' Typed client for the debit-time service. Each operation comes in two forms. One takes the
    ''' whole request message and goes straight to the channel; it is hidden from IntelliSense by
    ''' EditorBrowsable Advanced. The other takes plain parameters and builds that message itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SyvedexDebitTimeProxySoapClient
        Inherits System.ServiceModel.ClientBase(Of libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap)
        Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap

        ''' <summary>
        ''' Uses the single endpoint configured for this contract in the application config.
        ''' ClientBase throws if there is none, or if there is more than one and none is chosen by
        ''' name.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Picks a named endpoint from config, which is needed when several endpoints share this
        ''' contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' The address given here replaces the one in the named config endpoint. The binding and
        ''' behaviours still come from config.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Works like the string-address form, but an EndpointAddress object can also carry an
        ''' endpoint identity and address headers, which a plain string cannot express.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Needs no config entry at all, because the binding and the address are both supplied in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Message-level DebitInquiry that fulfils the contract interface, and the synchronous
        ''' parameter overload reaches it through the interface cast. It adds nothing to the
        ''' message, so what the caller places in request is exactly what goes to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function DebitInquiry(ByVal request As libLockdown.SyvedexDebitTimeProxy.DebitInquiryRequest) As libLockdown.SyvedexDebitTimeProxy.DebitInquiryResponse Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.DebitInquiry
            ' ClientBase opens the channel on the first call. A service fault or transport error
            ' surfaces here as an exception, not as a returned value.
            Return MyBase.Channel.DebitInquiry(request)
        End Function

        ''' <summary>
        ''' Copies each argument into a new request body and hands back only the result field of the
        ''' reply body.
        ''' </summary>
        Public Function DebitInquiry(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal ResidentID As String) As libLockdown.SyvedexDebitTimeProxy.LanlaLinResponseModel
            ' A fresh request is built on every call, so no message object is shared between calls
            ' or threads.
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.DebitInquiryRequest()
            ' Body must exist before the assignments below, because setting a property on a
            ' Nothing body would throw NullReferenceException.
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.DebitInquiryRequestBody()
            ' Arguments are copied as given with no checks here. A Nothing argument goes into the
            ' body unchanged, and the service decides how to treat it.
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            inValue.Body.ResidentID = ResidentID
            ' The cast to the contract interface sends the call to the message-level overload that
            ' implements it, not back into this parameter overload.
            Dim retVal As libLockdown.SyvedexDebitTimeProxy.DebitInquiryResponse = CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).DebitInquiry(inValue)
            ' Callers that need the full DebitInquiryResponse rather than just its result field
            ' can call the message-level overload instead.
            Return retVal.Body.DebitInquiryResult
        End Function

        ''' <summary>
        ''' The channel's task is returned as is, without Await, so no continuation runs in this
        ''' class and the caller observes completion by awaiting it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function DebitInquiryAsync(ByVal request As libLockdown.SyvedexDebitTimeProxy.DebitInquiryRequest) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.DebitInquiryResponse) Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.DebitInquiryAsync
            Return MyBase.Channel.DebitInquiryAsync(request)
        End Function

        ''' <summary>
        ''' Unlike the synchronous form, this returns the whole response message. The caller reads
        ''' Body.DebitInquiryResult after the task completes.
        ''' </summary>
        Public Function DebitInquiryAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal ResidentID As String) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.DebitInquiryResponse)
            ' Fills the body the same way as the synchronous DebitInquiry. The two build their
            ' messages separately, so a field added to one must be added to the other.
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.DebitInquiryRequest()
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.DebitInquiryRequestBody()
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            inValue.Body.ResidentID = ResidentID
            ' The interface cast selects the message-level DebitInquiryAsync above. Its task goes
            ' back to the caller unawaited.
            Return CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).DebitInquiryAsync(inValue)
        End Function

        ''' <summary>
        ''' Message-level DebitPurchase, reached from the parameter overload through the interface
        ''' cast. AmountInCents and TransactionID travel exactly as the caller set them in request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function DebitPurchase(ByVal request As libLockdown.SyvedexDebitTimeProxy.DebitPurchaseRequest) As libLockdown.SyvedexDebitTimeProxy.DebitPurchaseResponse Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.DebitPurchase
            Return MyBase.Channel.DebitPurchase(request)
        End Function

        ''' <summary>
        ''' AmountInCents is whole cents, so 1250 means $12.50. As an Integer, the largest amount it
        ''' can carry is 2,147,483,647 cents, or $21,474,836.47.
        ''' </summary>
        Public Function DebitPurchase(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As Integer) As libLockdown.SyvedexDebitTimeProxy.LanlaLinResponseModel
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.DebitPurchaseRequest()
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.DebitPurchaseRequestBody()
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            inValue.Body.ResidentID = ResidentID
            ' No range check is made, so zero or a negative number is sent as given. A dollar
            ' figure must be converted before the call: 12.50 dollars times 100 gives 1250.
            inValue.Body.AmountInCents = AmountInCents
            ' TransactionID is an Integer, so it spans -2,147,483,648 to 2,147,483,647. It is sent
            ' without any check on sign or reuse.
            inValue.Body.TransactionID = TransactionID
            Dim retVal As libLockdown.SyvedexDebitTimeProxy.DebitPurchaseResponse = CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).DebitPurchase(inValue)
            ' After the result is read, the rest of the DebitPurchaseResponse is discarded, and
            ' the caller sees only the response model.
            Return retVal.Body.DebitPurchaseResult
        End Function

        ''' <summary>
        ''' Returns the channel's task directly. Nothing here waits for the purchase to finish.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function DebitPurchaseAsync(ByVal request As libLockdown.SyvedexDebitTimeProxy.DebitPurchaseRequest) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.DebitPurchaseResponse) Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.DebitPurchaseAsync
            Return MyBase.Channel.DebitPurchaseAsync(request)
        End Function

        ''' <summary>
        ''' Returns the whole response task. The caller unwraps Body.DebitPurchaseResult.
        ''' </summary>
        Public Function DebitPurchaseAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As Integer) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.DebitPurchaseResponse)
            ' Builds the same purchase body as the synchronous form, field for field, including
            ' the unchecked AmountInCents.
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.DebitPurchaseRequest()
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.DebitPurchaseRequestBody()
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            inValue.Body.ResidentID = ResidentID
            inValue.Body.AmountInCents = AmountInCents
            inValue.Body.TransactionID = TransactionID
            ' The cast sends the request to the message-level DebitPurchaseAsync, whose task is
            ' passed back unawaited.
            Return CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).DebitPurchaseAsync(inValue)
        End Function

        ''' <summary>
        ''' Message-level DebitRefund fulfilling the contract. Whatever fields the caller sets in
        ''' request are what the channel sends.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function DebitRefund(ByVal request As libLockdown.SyvedexDebitTimeProxy.DebitRefundRequest) As libLockdown.SyvedexDebitTimeProxy.DebitRefundResponse Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.DebitRefund
            Return MyBase.Channel.DebitRefund(request)
        End Function

        ''' <summary>
        ''' Takes a TransactionID but no amount.
        ''' </summary>
        Public Function DebitRefund(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal ResidentID As String, ByVal TransactionID As Integer) As libLockdown.SyvedexDebitTimeProxy.LanlaLinResponseModel
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.DebitRefundRequest()
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.DebitRefundRequestBody()
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            inValue.Body.ResidentID = ResidentID
            ' TransactionID is the only field this operation adds beyond ResidentID and the four
            ' shared values. It is passed unchanged.
            inValue.Body.TransactionID = TransactionID
            Dim retVal As libLockdown.SyvedexDebitTimeProxy.DebitRefundResponse = CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).DebitRefund(inValue)
            ' Only DebitRefundResult leaves this method. The surrounding response message is not
            ' kept.
            Return retVal.Body.DebitRefundResult
        End Function

        ''' <summary>
        ''' The task comes straight from the channel, so its result is the full DebitRefundResponse,
        ''' not the response model.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function DebitRefundAsync(ByVal request As libLockdown.SyvedexDebitTimeProxy.DebitRefundRequest) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.DebitRefundResponse) Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.DebitRefundAsync
            Return MyBase.Channel.DebitRefundAsync(request)
        End Function

        ''' <summary>
        ''' Returns the whole response task. The caller unwraps Body.DebitRefundResult.
        ''' </summary>
        Public Function DebitRefundAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal ResidentID As String, ByVal TransactionID As Integer) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.DebitRefundResponse)
            ' Mirrors the synchronous refund body, so any change to the fields must be made in
            ' both places.
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.DebitRefundRequest()
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.DebitRefundRequestBody()
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            inValue.Body.ResidentID = ResidentID
            inValue.Body.TransactionID = TransactionID
            ' The interface cast routes the call to the message-level DebitRefundAsync.
            Return CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).DebitRefundAsync(inValue)
        End Function

        ''' <summary>
        ''' Message-level SynchronizeAccounts. Its request holds the whole Residents wrapper, so one
        ''' call carries every resident in it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function SynchronizeAccounts(ByVal request As libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsRequest) As libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsResponse Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.SynchronizeAccounts
            Return MyBase.Channel.SynchronizeAccounts(request)
        End Function

        ''' <summary>
        ''' Sends many residents in one request and returns an array of response models, where the
        ''' other operations return a single one.
        ''' </summary>
        Public Function SynchronizeAccounts(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal Residents As libLockdown.SyvedexDebitTimeProxy.ArrayOfLanlaLinResidentModel) As libLockdown.SyvedexDebitTimeProxy.ArrayOfLanlaLinResponseModel
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsRequest()
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsRequestBody()
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            ' The Residents wrapper goes into the body as a single object and is not split into
            ' several calls. A Nothing wrapper is sent as Nothing.
            inValue.Body.Residents = Residents
            Dim retVal As libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsResponse = CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).SynchronizeAccounts(inValue)
            ' The returned array wrapper comes back as the service produced it. This code does not
            ' compare its length with the number of residents sent.
            Return retVal.Body.SynchronizeAccountsResult
        End Function

        ''' <summary>
        ''' The channel's task is handed back as is, so the caller awaits the whole batch as one
        ''' operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function SynchronizeAccountsAsync(ByVal request As libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsRequest) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsResponse) Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.SynchronizeAccountsAsync
            Return MyBase.Channel.SynchronizeAccountsAsync(request)
        End Function

        ''' <summary>
        ''' Returns the whole response task. The caller unwraps Body.SynchronizeAccountsResult.
        ''' </summary>
        Public Function SynchronizeAccountsAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal Residents As libLockdown.SyvedexDebitTimeProxy.ArrayOfLanlaLinResidentModel) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsResponse)
            ' Fills the same body as the synchronous SynchronizeAccounts, with the Residents
            ' wrapper passed by reference rather than rebuilt.
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsRequest()
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.SynchronizeAccountsRequestBody()
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            inValue.Body.Residents = Residents
            ' The cast routes the call to the message-level SynchronizeAccountsAsync, and the task
            ' is returned unawaited.
            Return CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).SynchronizeAccountsAsync(inValue)
        End Function

        ''' <summary>
        ''' Message-level UpdateAccount that fulfils the contract. The request's single Resident
        ''' travels exactly as set.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function UpdateAccount(ByVal request As libLockdown.SyvedexDebitTimeProxy.UpdateAccountRequest) As libLockdown.SyvedexDebitTimeProxy.UpdateAccountResponse Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.UpdateAccount
            Return MyBase.Channel.UpdateAccount(request)
        End Function

        ''' <summary>
        ''' Sends one resident model, where SynchronizeAccounts sends an array.
        ''' </summary>
        Public Function UpdateAccount(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal Resident As libLockdown.SyvedexDebitTimeProxy.LanlaLinResidentModel) As libLockdown.SyvedexDebitTimeProxy.LanlaLinResponseModel
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.UpdateAccountRequest()
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.UpdateAccountRequestBody()
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            ' The caller's LanlaLinResidentModel object is placed into the body as given. This
            ' method does not copy or validate it.
            inValue.Body.Resident = Resident
            Dim retVal As libLockdown.SyvedexDebitTimeProxy.UpdateAccountResponse = CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).UpdateAccount(inValue)
            ' Returns only UpdateAccountResult, a single response model to match the single
            ' resident sent.
            Return retVal.Body.UpdateAccountResult
        End Function

        ''' <summary>
        ''' Returns the channel's task directly, so completion and the full UpdateAccountResponse
        ''' reach whoever awaits it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function UpdateAccountAsync(ByVal request As libLockdown.SyvedexDebitTimeProxy.UpdateAccountRequest) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.UpdateAccountResponse) Implements libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap.UpdateAccountAsync
            Return MyBase.Channel.UpdateAccountAsync(request)
        End Function

        ''' <summary>
        ''' Returns the whole response task. The caller unwraps Body.UpdateAccountResult.
        ''' </summary>
        Public Function UpdateAccountAsync(ByVal EncryptedAnswer As String, ByVal EmailCode As String, ByVal Endpoint As String, ByVal AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal Resident As libLockdown.SyvedexDebitTimeProxy.LanlaLinResidentModel) As System.Threading.Tasks.Task(Of libLockdown.SyvedexDebitTimeProxy.UpdateAccountResponse)
            ' Builds the same body as the synchronous UpdateAccount. Both forms fill their
            ' messages separately and must be kept in step.
            Dim inValue As New libLockdown.SyvedexDebitTimeProxy.UpdateAccountRequest()
            inValue.Body = New libLockdown.SyvedexDebitTimeProxy.UpdateAccountRequestBody()
            inValue.Body.EncryptedAnswer = EncryptedAnswer
            inValue.Body.EmailCode = EmailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.AuthObject = AuthObject
            inValue.Body.Resident = Resident
            ' The interface cast selects the message-level UpdateAccountAsync, and its task goes
            ' back to the caller without awaiting.
            Return CType(Me, libLockdown.SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoap).UpdateAccountAsync(inValue)
        End Function

    End Class

End Namespace
