' Declares the client-side contracts this program uses to call remote services, and holds no
' executable logic of its own. Two groups of completion delegates serve proxies whose asynchronous
' calls report back through events, one group per namespace. The LockdownTransfer namespace holds
' data-contract enums carried inside messages, and the ILockdownTransfer service contract, which
' WCF turns into a working client through a channel or proxy bound to the endpoint named by its
' ConfigurationName. Each operation comes as a blocking method plus a Task-returning twin on the
' same Action. The stream uploads pass a MemoryStream with an offset, along with either a
' transferGuid or a streamHash, filename and step value.
Imports System.ServiceModel
Imports System.CodeDom.Compiler

Namespace RALSAVIADebitTimeService
    ''' <summary>
    ''' Each delegate is typed to its own CompletedEventArgs, so a handler written for one call
    ''' cannot be attached to another call's completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")> _
    Public Delegate Sub DebitInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As DebitInquiryCompletedEventArgs)

    ''' <summary>
    ''' A handler attached with AddHandler joins the event's invocation list. If it throws, handlers
    ''' attached after it are not called for that completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")> _
    Public Delegate Sub DebitPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As DebitPurchaseCompletedEventArgs)

    ''' <summary>
    ''' RemoveHandler with a fresh lambda of identical body leaves the original attached, because
    ''' each lambda makes a new delegate. Keep the instance if the handler must be removed later.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")> _
    Public Delegate Sub DebitRefundCompletedEventHandler(ByVal sender As Object, ByVal e As DebitRefundCompletedEventArgs)

    ''' <summary>
    ''' sender is typed Object, so a handler must cast it to reach the calling proxy. e already has
    ''' its specific args type and needs no cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")> _
    Public Delegate Sub SynchronizeAccountsCompletedEventHandler(ByVal sender As Object, ByVal e As SynchronizeAccountsCompletedEventArgs)

    ''' <summary>
    ''' The signature follows the standard (sender, e) event shape, so one Sub with these two
    ''' parameters can serve several proxy instances and tell them apart by sender.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")> _
    Public Delegate Sub UpdateAccountCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAccountCompletedEventArgs)

End Namespace

Namespace OMSAccountingService
    ''' <summary>
    ''' These delegates live in a different namespace from the debit ones. A same-shaped delegate
    ''' from one group cannot be stored in a variable of the other without building a new delegate
    ''' around it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub getAccountBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As getAccountBalanceCompletedEventArgs)

    ''' <summary>
    ''' Only the args type separates this from the Pin variant below, so a handler written for the
    ''' PCP history event will not compile against the Pin event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub getAccountHistoryByPCPCompletedEventHandler(ByVal sender As Object, ByVal e As getAccountHistoryByPCPCompletedEventArgs)

    ''' <summary>
    ''' Because each history call has its own args type, one handler cannot take both history
    ''' replies directly. Share logic through a routine called from two separate Subs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub getAccountHistoryByPinCompletedEventHandler(ByVal sender As Object, ByVal e As getAccountHistoryByPinCompletedEventArgs)
End Namespace

Namespace LockdownTransfer


    ''' <summary>
    ''' Enum members marked EnumMember without a Value travel by name, not by number. Renaming a
    ''' member breaks the exchange even if its number stays the same, while renumbering alone
    ''' does not change the wire. A member the other side's contract lacks fails deserialization
    ''' there.
    ''' </summary>
    <GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.ATMPictureUploadSteps", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")> _
    Public Enum ILockdownTransferATMPictureUploadSteps As Integer
        ''' <summary>
        ''' Unknown is 0, the value an unassigned variable of this enum holds. A step that was never
        ''' set therefore goes out as Unknown rather than failing.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Unknown = 0
        ''' <summary>
        ''' In this process CheckExistingUpload compares as 1, but the wire carries its name. The
        ''' number matters only to local code, such as comparisons or Integer casts.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        CheckExistingUpload = 1
        ''' <summary>
        ''' Code that compares steps, as in UploadStep &gt;= StartUpload, relies on these numbers
        ''' rising in the listed order, even though the wire ignores them.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        StartUpload = 2
        ''' <summary>
        ''' CType(3, ILockdownTransferATMPictureUploadSteps) gives Uploading, so any step stored as
        ''' an Integer reads back through these numbers.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Uploading = 3
        ''' <summary>
        ''' Inserting a new step before this one and renumbering keeps the exchange working, since
        ''' names travel. It does break local code that stored steps as numbers.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        CommitPartial = 4
        ''' <summary>
        ''' EndOfFile, at 5, is the largest member. An Integer such as 6 cast to this enum is not a
        ''' member, and DataContractSerializer refuses to serialize it when the call is sent.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        EndOfFile = 5
    End Enum

    ''' <summary>
    ''' The dotted Name and the Namespace, not the VB type name, identify this enum in the
    ''' schema. Its members repeat those of ILockdownTransfer.ATMPictureUploadSteps, but the two
    ''' are separate contracts. A step added to one is unknown to the other, so do not cast
    ''' values between them once either changes.
    ''' </summary>
    <GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.BackupSteps", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")> _
    Public Enum ILockdownTransferBackupSteps As Integer
        ''' <summary>
        ''' Unknown is 0 here too, so an unset backupStep goes out as Unknown.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Unknown = 0
        ''' <summary>
        ''' The member names match ATMPictureUploadSteps. CType between the two enums maps by
        ''' number, so a converted value keeps its meaning only while both numberings agree.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        CheckExistingUpload = 1
        ''' <summary>
        ''' StartUpload is 2 in both step enums, so a step stored as an Integer currently reads back
        ''' the same through either enum.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        StartUpload = 2
        ''' <summary>
        ''' Among the operations below, only UploadLockdownBackup and its Async twin take this enum,
        ''' as backupStep, so a change to it reaches only that pair.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Uploading = 3
        ''' <summary>
        ''' ToString() on a member gives the same text the wire uses. Persisting steps as text
        ''' therefore survives renumbering, while persisting them as numbers does not.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        CommitPartial = 4
        ''' <summary>
        ''' [Enum].Parse is case-sensitive by default, so parsing "endoffile" throws unless
        ''' ignoreCase is True.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        EndOfFile = 5
    End Enum

    ''' <summary>
    ''' Only UploadLockdownBackup and its Async twin take this enum, as type. The schema knows it by
    ''' the dotted Name and the Namespace in the attribute, not by the VB name.
    ''' </summary>
    <GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.BackupType", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")> _
    Public Enum ILockdownTransferBackupType As Integer
        ''' <summary>
        ''' None is 0, so an unset backup type is sent as None rather than as any real kind of
        ''' backup.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        None = 0
        ''' <summary>
        ''' Full is 1, but the serializer writes the member name, so the text Full is what arrives
        ''' rather than 1.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Full = 1
        ''' <summary>
        ''' Transaction is 2. A value outside 0 to 3 cast into this enum is not a member and fails
        ''' serialization.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Transaction = 2
        ''' <summary>
        ''' This enum is not marked as flags, so combining values misleads. For example, Full Or
        ''' Transaction is 1 Or 2 = 3, which is simply Differential.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Differential = 3
    End Enum

    <GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.ResidentUploadTypes", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")> _
    Public Enum ILockdownTransferResidentUploadTypes As Integer
        ''' <summary>
        ''' Standard is 0, so leaving uploadType unassigned sends Standard. Force and Reset are
        ''' sent only when chosen explicitly.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Standard = 0
        ''' <summary>
        ''' Force is 1. Under Option Strict On, an Integer cannot be passed where this enum is
        ''' expected without an explicit cast.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Force = 1
        ''' <summary>
        ''' Reset is 2. Only UploadResidents and its Async twin take this enum, so its members
        ''' matter to that call alone.
        ''' </summary>
        <System.Runtime.Serialization.EnumMember()> _
        Reset = 2
    End Enum

    ''' <summary>
    ''' ConfigurationName must match the contract named in the client endpoint configuration.
    ''' Renaming the VB interface does no harm, but changing this string leaves the endpoint
    ''' without a contract.
    ''' </summary>
    <GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), System.ServiceModel.ServiceContractAttribute(ConfigurationName:="LockdownTransfer.ILockdownTransfer")> _
    Public Interface ILockdownTransfer
        ''' <summary>
        ''' Every operation in the contract starts with encryptedAnswer and emailCode. This call
        ''' sends only that pair, so it exercises them without any payload.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/AuthenticatedRequestTest", ReplyAction:="http://tempuri.org/ILockdownTransfer/AuthenticatedRequestTestResponse")> _
        Function AuthenticatedRequestTest(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As ILockdownTransferwsAuthenticatedResponse

        ''' <summary>
        ''' Each sync method and its Task-returning twin carry the same Action and ReplyAction,
        ''' so WCF treats them as one wire operation. If the two attributes ever differ,
        ''' creating the proxy or channel fails, so change them together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/AuthenticatedRequestTest", ReplyAction:="http://tempuri.org/ILockdownTransfer/AuthenticatedRequestTestResponse")> _
        Function AuthenticatedRequestTestAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' The MemoryStream shares the message body with other parameters, so WCF buffers it
        ''' into the message instead of streaming it. Each chunk, together with the other
        ''' arguments, must fit within the binding's maximum received message size.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadResidentCharges", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadResidentChargesResponse")> _
        Function UploadResidentCharges(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse

        ''' <summary>
        ''' WCF pairs an Async method with its sync twin by name, dropping the Async suffix.
        ''' Renaming only one of them splits the pair into two operations that share an Action,
        ''' which WCF rejects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadResidentCharges", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadResidentChargesResponse")> _
        Function UploadResidentChargesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' The parameter list is the same as UploadResidentCharges, and only the Action differs.
        ''' One chunk-sending routine can drive either call given the right method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadCalendarEvents", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadCalendarEventsResponse")> _
        Function UploadCalendarEvents(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse

        ''' <summary>
        ''' Errors from the service or the transport arrive through the returned Task, so they must
        ''' be observed by awaiting it or reading its Exception. Discarding the Task discards the
        ''' error too.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadCalendarEvents", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadCalendarEventsResponse")> _
        Function UploadCalendarEventsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' In the blocking form, the calling thread waits for the reply, up to the binding's send
        ''' timeout. Calling it from a UI thread freezes the UI for that long.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadVisitationSchedules", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadVisitationSchedulesResponse")> _
        Function UploadVisitationSchedules(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse

        ''' <summary>
        ''' The Async twin takes the same MemoryStream instance. Leave the stream unchanged and
        ''' undisposed until the Task completes, so the message carries the intended bytes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadVisitationSchedules", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadVisitationSchedulesResponse")> _
        Function UploadVisitationSchedulesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' offset and emailCode are both Integer, so swapping them by position compiles and sends
        ''' the wrong values. Named arguments such as offset:= guard against that.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadBonds", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadBondsResponse")> _
        Function UploadBonds(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse

        ''' <summary>
        ''' WCF requires an Async twin to match its sync method's parameters and return type, apart
        ''' from the Task wrapper. A mismatch makes building the client fail.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadBonds", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadBondsResponse")> _
        Function UploadBondsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' The whole residents list goes in one message, so the entire list counts against the
        ''' binding's message size quota. Unlike the chunked uploads, there is no offset for
        ''' splitting it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadResidents", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadResidentsResponse")> _
        Function UploadResidents(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal creditCardCode As String, ByVal residents As System.Collections.Generic.List(Of ResidentWebImportResidentData), ByVal uploadType As ILockdownTransferResidentUploadTypes) As ILockdownTransferwsAuthenticatedResponse

        ''' <summary>
        ''' DataContractSerializer writes Nothing as a nil element and an empty list as an element
        ''' with no items, so the two reach the service as different inputs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadResidents", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadResidentsResponse")> _
        Function UploadResidentsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal creditCardCode As String, ByVal residents As System.Collections.Generic.List(Of ResidentWebImportResidentData), ByVal uploadType As ILockdownTransferResidentUploadTypes) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' activeResidentGUIDs is also sent whole in one message and is bounded by the same
        ''' quota.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/CloseResidentsNotInGUIDList", ReplyAction:="http://tempuri.org/ILockdownTransfer/CloseResidentsNotInGUIDListResponse")> _
        Function CloseResidentsNotInGUIDList(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal creditCardCode As String, ByVal activeResidentGUIDs As System.Collections.Generic.List(Of System.Guid)) As ILockdownTransferwsAuthenticatedResponse

        ''' <summary>
        ''' The List keeps duplicate Guids and sends each one. Nothing here removes them, so every
        ''' duplicate still adds to the message size.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/CloseResidentsNotInGUIDList", ReplyAction:="http://tempuri.org/ILockdownTransfer/CloseResidentsNotInGUIDListResponse")> _
        Function CloseResidentsNotInGUIDListAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal creditCardCode As String, ByVal activeResidentGUIDs As System.Collections.Generic.List(Of System.Guid)) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' There is no offset or limit, so everything this returns comes in one reply, bounded by
        ''' the binding's receive quota.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetGiftCardDeposits", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetGiftCardDepositsResponse")> _
        Function GetGiftCardDeposits(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As ILockdownTransferwsGiftCardResponse

        ''' <summary>
        ''' Reading .Result on this Task from a thread with a synchronization context, such as a UI
        ''' thread, can deadlock when the continuation needs that thread. Use Await or the sync
        ''' method instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetGiftCardDeposits", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetGiftCardDepositsResponse")> _
        Function GetGiftCardDepositsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsGiftCardResponse)

        ''' <summary>
        ''' GetACHFiles, GetDepositInfo, GetMessages and GetFileTransferFile all return
        ''' ILockdownTransferwsFileResponse, so code that reads one file reply can read any of them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetACHFiles", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetACHFilesResponse")> _
        Function GetACHFiles(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer) As ILockdownTransferwsFileResponse

        ''' <summary>
        ''' In a UI application, awaiting without ConfigureAwait(False) resumes on the UI thread
        ''' once the reply arrives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetACHFiles", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetACHFilesResponse")> _
        Function GetACHFilesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsFileResponse)

        ''' <summary>
        ''' This also takes an offset, but it replies with its own ILockdownTransferwsIssueResponse
        ''' rather than the shared file response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetIssues", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetIssuesResponse")> _
        Function GetIssues(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer) As ILockdownTransferwsIssueResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetIssues", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetIssuesResponse")> _
        Function GetIssuesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsIssueResponse)

        ''' <summary>
        ''' offset is Long here and in the picture calls, while the uploads keyed by
        ''' transferGuid take Integer, whose largest value is 2,147,483,647. Changing either
        ''' type changes the message schema the service expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadLockdownBackup", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadLockdownBackupResponse")> _
        Function UploadLockdownBackup(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal CCCode As String, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal type As ILockdownTransferBackupType, ByVal backupStep As ILockdownTransferBackupSteps) As ILockdownTransferwsBackupUploadResponse

        ''' <summary>
        ''' Every argument of the backup call, including CCCode, filename and streamHash, goes into
        ''' each message. Long strings leave less room for the MemoryStream under the size quota.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadLockdownBackup", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadLockdownBackupResponse")> _
        Function UploadLockdownBackupAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal CCCode As String, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal type As ILockdownTransferBackupType, ByVal backupStep As ILockdownTransferBackupSteps) As System.Threading.Tasks.Task(Of ILockdownTransferwsBackupUploadResponse)

        ''' <summary>
        ''' This adds filename to the transferGuid upload shape; its offset is Integer like the
        ''' other chunked uploads.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadGenericFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadGenericFileResponse")> _
        Function UploadGenericFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid, ByVal filename As String) As ILockdownTransferwsAuthenticatedResponse

        ''' <summary>
        ''' For example, a 3,000,000,000-byte file passes Integer's limit. Converting a Long byte
        ''' position to offset with CInt then throws OverflowException under VB's default overflow
        ''' checking, rather than wrapping.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadGenericFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadGenericFileResponse")> _
        Function UploadGenericFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid, ByVal filename As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' notification is a plain String, and its full text goes in one message, so its length
        ''' counts against the size quota.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/CreateAdminNotificationFromLockdown", ReplyAction:="http://tempuri.org/ILockdownTransfer/CreateAdminNotificationFromLockdownResponse")> _
        Function CreateAdminNotificationFromLockdown(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal notification As String) As ILockdownTransferwsAuthenticatedResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/CreateAdminNotificationFromLockdown", ReplyAction:="http://tempuri.org/ILockdownTransfer/CreateAdminNotificationFromLockdownResponse")> _
        Function CreateAdminNotificationFromLockdownAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal notification As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' WCF names each message part after its parameter, and XML names are case-sensitive.
        ''' FileName here and filename in the upload calls are therefore different elements, and
        ''' renaming either changes the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetDepositInfo", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetDepositInfoResponse")> _
        Function GetDepositInfo(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer, ByVal transactionLimit As Integer, ByVal asymmetricKey As String, ByVal FileName As String) As ILockdownTransferwsFileResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetDepositInfo", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetDepositInfoResponse")> _
        Function GetDepositInfoAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer, ByVal transactionLimit As Integer, ByVal asymmetricKey As String, ByVal FileName As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsFileResponse)

        ''' <summary>
        ''' offset and messageLimit are adjacent Integers, just as offset and transactionLimit are
        ''' in GetDepositInfo. Passing them in the wrong order compiles and sends swapped values.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetMessages", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetMessagesResponse")> _
        Function GetMessages(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer, ByVal messageLimit As Integer, ByVal asymmetricKey As String, ByVal FileName As String) As ILockdownTransferwsFileResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetMessages", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetMessagesResponse")> _
        Function GetMessagesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer, ByVal messageLimit As Integer, ByVal asymmetricKey As String, ByVal FileName As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsFileResponse)

        ''' <summary>
        ''' Like GetGiftCardDeposits, this call takes only the credential pair and has no offset,
        ''' but it has its own response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetWesternUnionDeposits", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetWesternUnionDepositsResponse")> _
        Function GetWesternUnionDeposits(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As ILockdownTransferwsWesternunionDepositResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetWesternUnionDeposits", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetWesternUnionDepositsResponse")> _
        Function GetWesternUnionDepositsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsWesternunionDepositResponse)

        ''' <summary>
        ''' Each call names one transaction by TransactionGUID, so confirming several takes one
        ''' request each, in whatever order the caller sends them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/ConfirmWesternUnionDeposits", ReplyAction:="http://tempuri.org/ILockdownTransfer/ConfirmWesternUnionDepositsResponse")> _
        Function ConfirmWesternUnionDeposits(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGUID As System.Guid) As ILockdownTransferwsAuthenticatedResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/ConfirmWesternUnionDeposits", ReplyAction:="http://tempuri.org/ILockdownTransfer/ConfirmWesternUnionDepositsResponse")> _
        Function ConfirmWesternUnionDepositsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGUID As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' This has the same shape as the backup upload: a Long offset, streamHash, filename
        ''' and a step value. The steps come from ATMPictureUploadSteps instead, and the reply
        ''' is ILockdownTransferwsATMPictureUploadResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadATMPicture", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadATMPictureResponse")> _
        Function UploadATMPicture(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal UploadStep As ILockdownTransferATMPictureUploadSteps) As ILockdownTransferwsATMPictureUploadResponse

        ''' <summary>
        ''' The step parameter is spelled UploadStep here and backupStep in the backup call. Both
        ''' are wire element names, so code that builds calls by parameter name must use each as
        ''' spelled.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadATMPicture", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadATMPictureResponse")> _
        Function UploadATMPictureAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal UploadStep As ILockdownTransferATMPictureUploadSteps) As System.Threading.Tasks.Task(Of ILockdownTransferwsATMPictureUploadResponse)

        ''' <summary>
        ''' Preview sizes are requested by TransactionGuid alone, while GetTransactionPictureSizes
        ''' below also takes a FileName.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetTransactionPicturePreviewSizes", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetTransactionPicturePreviewSizesResponse")> _
        Function GetTransactionPicturePreviewSizes(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGuid As System.Guid) As ILockdownTransferwsTransactionPictureSizesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetTransactionPicturePreviewSizes", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetTransactionPicturePreviewSizesResponse")> _
        Function GetTransactionPicturePreviewSizesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsTransactionPictureSizesResponse)

        ''' <summary>
        ''' Both size calls return ILockdownTransferwsTransactionPictureSizesResponse, so one reader
        ''' handles either reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureSizes", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureSizesResponse")> _
        Function GetTransactionPictureSizes(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGuid As System.Guid, ByVal FileName As String) As ILockdownTransferwsTransactionPictureSizesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureSizes", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureSizesResponse")> _
        Function GetTransactionPictureSizesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGuid As System.Guid, ByVal FileName As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsTransactionPictureSizesResponse)

        ''' <summary>
        ''' Offset is Long, matching the picture uploads, so picture reads and writes share one
        ''' offset range.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetTransactionPicture", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureResponse")> _
        Function GetTransactionPicture(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal FileName As String, ByVal Offset As Long) As ILockdownTransferwsGetTransactionPictureResponse

        ''' <summary>
        ''' Offset is Long, so a caller holding an Integer position can pass it directly: Integer
        ''' widens to Long without loss or a cast.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetTransactionPicture", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureResponse")> _
        Function GetTransactionPictureAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal FileName As String, ByVal Offset As Long) As System.Threading.Tasks.Task(Of ILockdownTransferwsGetTransactionPictureResponse)

        ''' <summary>
        ''' Date values carry their DateTimeKind on the wire. A Utc value is sent with Z, a
        ''' Local one with its UTC offset, and an Unspecified one with neither, so the same
        ''' clock time can name different instants to the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureList", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureListResponse")> _
        Function GetTransactionPictureList(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As ILockdownTransferwsGetTransactionPictureListResponse

        ''' <summary>
        ''' The contract checks nothing about StartDate and EndDate, so an EndDate earlier than
        ''' StartDate is sent as given. Passing Date.Now sends a Local value with its offset, while
        ''' calling ToUniversalTime() first sends the same instant marked Z.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureList", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetTransactionPictureListResponse")> _
        Function GetTransactionPictureListAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As System.Threading.Tasks.Task(Of ILockdownTransferwsGetTransactionPictureListResponse)

        ''' <summary>
        ''' This shares its step enum and its response type with UploadATMPicture, so a change
        ''' to either type affects both picture uploads. UploadInfo is the only extra parameter.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadATMOFACPicture", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadATMOFACPictureResponse")> _
        Function UploadATMOFACPicture(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal UploadStep As ILockdownTransferATMPictureUploadSteps, ByVal UploadInfo As ILockdownTransferwsOfacUploadInfo) As ILockdownTransferwsATMPictureUploadResponse

        ''' <summary>
        ''' UploadInfo is a complex value serialized into every chunk's message, so its size is paid
        ''' again on each call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadATMOFACPicture", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadATMOFACPictureResponse")> _
        Function UploadATMOFACPictureAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal UploadStep As ILockdownTransferATMPictureUploadSteps, ByVal UploadInfo As ILockdownTransferwsOfacUploadInfo) As System.Threading.Tasks.Task(Of ILockdownTransferwsATMPictureUploadResponse)

        ''' <summary>
        ''' Guid is a value type, so transferGuid can never be Nothing and some value is sent with
        ''' each call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadProducts", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadProductsResponse")> _
        Function UploadProducts(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadProducts", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadProductsResponse")> _
        Function UploadProductsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' From here on, operations take and return their own request and response types rather
        ''' than the ILockdownTransferws response family.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UpdateCustomerSite", ReplyAction:="http://tempuri.org/ILockdownTransfer/UpdateCustomerSiteResponse")> _
        Function UpdateCustomerSite(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal updateCustSiteRequest As UpdateCustomerSiteRequest) As UpdateCustomerSiteResponse

        ''' <summary>
        ''' Because the input is a single request object, fields can be added to
        ''' UpdateCustomerSiteRequest without changing this operation's signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UpdateCustomerSite", ReplyAction:="http://tempuri.org/ILockdownTransfer/UpdateCustomerSiteResponse")> _
        Function UpdateCustomerSiteAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal updateCustSiteRequest As UpdateCustomerSiteRequest) As System.Threading.Tasks.Task(Of UpdateCustomerSiteResponse)

        ''' <summary>
        ''' Each of these request-object calls has a matching response type of its own. Here that is
        ''' CustomerFileListResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/ReceiveCustomerFileList", ReplyAction:="http://tempuri.org/ILockdownTransfer/ReceiveCustomerFileListResponse")> _
        Function ReceiveCustomerFileList(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal receiveCustFileListRequest As CustomerFileListRequest) As CustomerFileListResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/ReceiveCustomerFileList", ReplyAction:="http://tempuri.org/ILockdownTransfer/ReceiveCustomerFileListResponse")> _
        Function ReceiveCustomerFileListAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal receiveCustFileListRequest As CustomerFileListRequest) As System.Threading.Tasks.Task(Of CustomerFileListResponse)

        ''' <summary>
        ''' Everything for the deletion travels inside deleteCustFileRequest, with no stream or
        ''' offset involved.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/DeleteCustomerFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/DeleteCustomerFileResponse")> _
        Function DeleteCustomerFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal deleteCustFileRequest As DeleteCustomerFileRequest) As DeleteCustomerFileResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/DeleteCustomerFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/DeleteCustomerFileResponse")> _
        Function DeleteCustomerFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal deleteCustFileRequest As DeleteCustomerFileRequest) As System.Threading.Tasks.Task(Of DeleteCustomerFileResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetLastUpgradeDate", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetLastUpgradeDateResponse")> _
        Function GetLastUpgradeDate(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal lastUpgradeDateRequest As LastUpgradeDateRequest) As LastUpgradeDateResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetLastUpgradeDate", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetLastUpgradeDateResponse")> _
        Function GetLastUpgradeDateAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal lastUpgradeDateRequest As LastUpgradeDateRequest) As System.Threading.Tasks.Task(Of LastUpgradeDateResponse)

        ''' <summary>
        ''' offset here is Integer, while GetTransactionPicture takes a Long offset.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetFileTransferFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetFileTransferFileResponse")> _
        Function GetFileTransferFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal _downLoadFilesRequest As DownLoadFilesRequest, ByVal offset As Integer) As ILockdownTransferwsFileResponse

        ''' <summary>
        ''' _downLoadFilesRequest is sent again with every offset, so reading a file in steps
        ''' repeats the request object in each message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetFileTransferFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetFileTransferFileResponse")> _
        Function GetFileTransferFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal _downLoadFilesRequest As DownLoadFilesRequest, ByVal offset As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsFileResponse)

        ''' <summary>
        ''' The whole file comes back as one Byte() in a single reply, so its size is bounded by
        ''' the binding's receive quota. GetFileTransferFile takes an offset instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetFileResponse")> _
        Function GetFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal _downLoadFilesRequest As DownLoadFilesRequest) As Byte()

        ''' <summary>
        ''' The Task completes with the whole Byte() at once. No part of the file is available
        ''' before the reply has been read in full.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/GetFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/GetFileResponse")> _
        Function GetFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal _downLoadFilesRequest As DownLoadFilesRequest) As System.Threading.Tasks.Task(Of Byte())

        ''' <summary>
        ''' uploadFileRequest is sent again with every chunk, so its fields count toward the
        ''' size of each chunk's message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadFileTranserFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadFileTranserFileResponse")> _
        Function UploadFileTranserFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal uploadFileRequest As UploadFileRequest, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse

        ''' <summary>
        ''' uploadFileRequest is the same type that UploadFile takes, so one request object can feed
        ''' either the chunked path or the single-message path.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadFileTranserFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadFileTranserFileResponse")> _
        Function UploadFileTranserFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal uploadFileRequest As UploadFileRequest, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse)

        ''' <summary>
        ''' The whole request goes in one message with no offset, unlike the chunked call above,
        ''' so everything it carries is bounded by the message size quota.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadFileResponse")> _
        Function UploadFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal uploadFileRequest As UploadFileRequest) As UploadFileResponse

        ''' <summary>
        ''' Among the uploads, only UploadFile returns UploadFileResponse. The chunked variant
        ''' answers with ILockdownTransferwsAuthenticatedResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILockdownTransfer/UploadFile", ReplyAction:="http://tempuri.org/ILockdownTransfer/UploadFileResponse")> _
        Function UploadFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal uploadFileRequest As UploadFileRequest) As System.Threading.Tasks.Task(Of UploadFileResponse)

    End Interface

End Namespace
