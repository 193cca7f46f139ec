' Wraps a remote service contract in a typed proxy so the rest of the library can call each
' operation as an ordinary method. Every method hands its arguments unchanged to the channel that
' ClientBase builds from the constructor's endpoint settings, and returns whatever the service
' replies; the proxy itself does no checks, retries or conversions. Operations come in pairs: the
' plain form blocks the calling thread until the reply arrives, and the Async form returns a Task
' that completes with the same reply type. The operations shown take encryptedAnswer and emailCode
' first, so those values travel with every call and are not held in proxy state. A proxy whose
' channel has faulted cannot be reused and must be aborted and replaced.
Namespace LockdownTransfer

''' <summary>
''' Inheriting ClientBase over ILockdownTransfer and also implementing that interface lets an
''' instance be passed wherever the contract is expected. DebuggerStepThrough makes the debugger
''' step over these one-line forwards instead of stopping inside them.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class LockdownTransferClient
    Inherits System.ServiceModel.ClientBase(Of libLockdown.LockdownTransfer.ILockdownTransfer)
    Implements libLockdown.LockdownTransfer.ILockdownTransfer
    
    ''' <summary>
    ''' Reads the client endpoint from the application configuration. The base constructor throws
    ''' InvalidOperationException if no endpoint, or more than one, is configured for
    ''' ILockdownTransfer; in that case one of the named overloads is needed.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Selects the configured endpoint whose name matches endpointConfigurationName. This resolves
    ''' the ambiguity the parameterless form cannot handle when several endpoints share the
    ''' contract.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' Takes the binding and behaviours from the named configuration entry but sends to
    ''' remoteAddress instead of the configured address. The string is turned into an
    ''' EndpointAddress, so it must parse as an absolute URI.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Same as the string form, but with a prebuilt EndpointAddress, which can also carry identity
    ''' and headers.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Builds the channel with no configuration lookup at all, so everything the endpoint needs
    ''' must already be set on the binding object before construction.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Sends only the two credential values and no payload, which makes it the lightest call in the
    ''' contract. MyBase.Channel opens the channel on its first use, so the first call made through
    ''' a new proxy, whichever operation it is, also pays the connection cost.
    ''' </summary>
    Public Function AuthenticatedRequestTest(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.AuthenticatedRequestTest
        Return MyBase.Channel.AuthenticatedRequestTest(encryptedAnswer, emailCode)
    End Function
    
    ''' <summary>
    ''' Returns once the request is dispatched. The Task faults with the same communication or fault
    ''' exception the blocking form would throw, so callers must await or otherwise observe it for
    ''' errors to surface.
    ''' </summary>
    Public Function AuthenticatedRequestTestAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.AuthenticatedRequestTestAsync
        Return MyBase.Channel.AuthenticatedRequestTestAsync(encryptedAnswer, emailCode)
    End Function
    
    ''' <summary>
    ''' Sends one MemoryStream together with an Integer offset and a transferGuid; the proxy neither
    ''' reads nor repositions the stream. Because offset is Integer, its largest value is
    ''' 2,147,483,647, so a byte position past about 2 GB cannot be expressed here, unlike the Long
    ''' offsets of UploadLockdownBackup and the picture uploads.
    ''' </summary>
    Public Function UploadResidentCharges(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.UploadResidentCharges
        Return MyBase.Channel.UploadResidentCharges(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    ''' <summary>
    ''' Calls sharing one transferGuid are independent requests at this level. If several of their
    ''' Tasks are started without awaiting each in turn, nothing in the proxy keeps them in offset
    ''' order.
    ''' </summary>
    Public Function UploadResidentChargesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.UploadResidentChargesAsync
        Return MyBase.Channel.UploadResidentChargesAsync(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    ''' <summary>
    ''' Has exactly the same parameter list as UploadResidentCharges; only the channel operation
    ''' differs. Calling code written for one stream upload can therefore be pointed at another by
    ''' changing only the method called.
    ''' </summary>
    Public Function UploadCalendarEvents(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.UploadCalendarEvents
        Return MyBase.Channel.UploadCalendarEvents(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    ''' <summary>
    ''' Awaiting the Task yields the same ILockdownTransferwsAuthenticatedResponse the blocking form
    ''' returns, so reply handling can be shared between the two forms.
    ''' </summary>
    Public Function UploadCalendarEventsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.UploadCalendarEventsAsync
        Return MyBase.Channel.UploadCalendarEventsAsync(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    ''' <summary>
    ''' Uses the same five-argument shape as the other stream uploads and the same common response
    ''' type. The proxy adds nothing per call, so any per-chunk bookkeeping, such as advancing
    ''' offset, belongs to the caller.
    ''' </summary>
    Public Function UploadVisitationSchedules(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.UploadVisitationSchedules
        Return MyBase.Channel.UploadVisitationSchedules(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    Public Function UploadVisitationSchedulesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.UploadVisitationSchedulesAsync
        Return MyBase.Channel.UploadVisitationSchedulesAsync(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    ''' <summary>
    ''' Forwards the same stream, offset and transferGuid arguments as the other five-argument
    ''' uploads. Nothing distinguishes the request except the operation name on the channel.
    ''' </summary>
    Public Function UploadBonds(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.UploadBonds
        Return MyBase.Channel.UploadBonds(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    ''' <summary>
    ''' Exceptions from this upload appear only when the returned Task is awaited, not at the point
    ''' of the call.
    ''' </summary>
    Public Function UploadBondsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.UploadBondsAsync
        Return MyBase.Channel.UploadBondsAsync(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    ''' <summary>
    ''' Unlike the stream uploads, this sends a typed List of ResidentWebImportResidentData plus
    ''' creditCardCode and an uploadType value, so the whole set travels in one message. A large
    ''' list therefore produces one large request, and whether it fits is decided by the binding's
    ''' message size limits, not by this proxy.
    ''' </summary>
    Public Function UploadResidents(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal creditCardCode As String, ByVal residents As System.Collections.Generic.List(Of ResidentWebImportResidentData), ByVal uploadType As ILockdownTransferResidentUploadTypes) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.UploadResidents
        Return MyBase.Channel.UploadResidents(encryptedAnswer, emailCode, creditCardCode, residents, uploadType)
    End Function
    
    Public Function UploadResidentsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal creditCardCode As String, ByVal residents As System.Collections.Generic.List(Of ResidentWebImportResidentData), ByVal uploadType As ILockdownTransferResidentUploadTypes) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.UploadResidentsAsync
        Return MyBase.Channel.UploadResidentsAsync(encryptedAnswer, emailCode, creditCardCode, residents, uploadType)
    End Function
    
    ''' <summary>
    ''' activeResidentGUIDs is forwarded exactly as given, with no check for Nothing, an empty list
    ''' or duplicate GUIDs. Any such guard has to be made by the caller before this point.
    ''' </summary>
    Public Function CloseResidentsNotInGUIDList(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal creditCardCode As String, ByVal activeResidentGUIDs As System.Collections.Generic.List(Of System.Guid)) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.CloseResidentsNotInGUIDList
        Return MyBase.Channel.CloseResidentsNotInGUIDList(encryptedAnswer, emailCode, creditCardCode, activeResidentGUIDs)
    End Function
    
    Public Function CloseResidentsNotInGUIDListAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal creditCardCode As String, ByVal activeResidentGUIDs As System.Collections.Generic.List(Of System.Guid)) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.CloseResidentsNotInGUIDListAsync
        Return MyBase.Channel.CloseResidentsNotInGUIDListAsync(encryptedAnswer, emailCode, creditCardCode, activeResidentGUIDs)
    End Function
    
    ''' <summary>
    ''' Takes nothing beyond the credentials, so the content of the reply is decided entirely by the
    ''' service. It returns ILockdownTransferwsGiftCardResponse rather than the common authenticated
    ''' response type.
    ''' </summary>
    Public Function GetGiftCardDeposits(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As ILockdownTransferwsGiftCardResponse Implements ILockdownTransfer.GetGiftCardDeposits
        Return MyBase.Channel.GetGiftCardDeposits(encryptedAnswer, emailCode)
    End Function
    
    Public Function GetGiftCardDepositsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsGiftCardResponse) Implements ILockdownTransfer.GetGiftCardDepositsAsync
        Return MyBase.Channel.GetGiftCardDepositsAsync(encryptedAnswer, emailCode)
    End Function
    
    ''' <summary>
    ''' Adds an Integer offset to the credentials. The reply is an ILockdownTransferwsFileResponse,
    ''' the same type returned by GetDepositInfo, GetMessages and GetFileTransferFile, so one reader
    ''' for that type can serve all four.
    ''' </summary>
    Public Function GetACHFiles(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer) As ILockdownTransferwsFileResponse Implements ILockdownTransfer.GetACHFiles
        Return MyBase.Channel.GetACHFiles(encryptedAnswer, emailCode, offset)
    End Function
    
    Public Function GetACHFilesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsFileResponse) Implements ILockdownTransfer.GetACHFilesAsync
        Return MyBase.Channel.GetACHFilesAsync(encryptedAnswer, emailCode, offset)
    End Function
    
    ''' <summary>
    ''' Same credentials-plus-Integer-offset shape as GetACHFiles, but the reply is the separate
    ''' ILockdownTransferwsIssueResponse type.
    ''' </summary>
    Public Function GetIssues(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer) As ILockdownTransferwsIssueResponse Implements ILockdownTransfer.GetIssues
        Return MyBase.Channel.GetIssues(encryptedAnswer, emailCode, offset)
    End Function
    
    Public Function GetIssuesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsIssueResponse) Implements ILockdownTransfer.GetIssuesAsync
        Return MyBase.Channel.GetIssuesAsync(encryptedAnswer, emailCode, offset)
    End Function
    
    ''' <summary>
    ''' The widest upload. Besides the stream and a Long offset, it carries CCCode, a streamHash
    ''' string, the filename, and the enum values type and backupStep. The step is sent with every
    ''' call rather than held in proxy state. The Long offset allows positions beyond the Integer
    ''' limit of the five-argument uploads, and type is bracketed because Type is a reserved word in
    ''' Visual Basic.
    ''' </summary>
    Public Function UploadLockdownBackup(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal CCCode As String, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal [type] As ILockdownTransferBackupType, ByVal backupStep As ILockdownTransferBackupSteps) As ILockdownTransferwsBackupUploadResponse Implements ILockdownTransfer.UploadLockdownBackup
        Return MyBase.Channel.UploadLockdownBackup(encryptedAnswer, emailCode, CCCode, mStream, offset, streamHash, filename, [type], backupStep)
    End Function
    
    Public Function UploadLockdownBackupAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal CCCode As String, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal [type] As ILockdownTransferBackupType, ByVal backupStep As ILockdownTransferBackupSteps) As System.Threading.Tasks.Task(Of ILockdownTransferwsBackupUploadResponse) Implements ILockdownTransfer.UploadLockdownBackupAsync
        Return MyBase.Channel.UploadLockdownBackupAsync(encryptedAnswer, emailCode, CCCode, mStream, offset, streamHash, filename, [type], backupStep)
    End Function
    
    ''' <summary>
    ''' Same as the five-argument stream uploads plus a filename string, and it returns the common
    ''' authenticated response.
    ''' </summary>
    Public Function UploadGenericFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid, ByVal filename As String) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.UploadGenericFile
        Return MyBase.Channel.UploadGenericFile(encryptedAnswer, emailCode, mStream, offset, transferGuid, filename)
    End Function
    
    Public Function UploadGenericFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid, ByVal filename As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.UploadGenericFileAsync
        Return MyBase.Channel.UploadGenericFileAsync(encryptedAnswer, emailCode, mStream, offset, transferGuid, filename)
    End Function
    
    ''' <summary>
    ''' Sends a single notification string with the credentials, and no stream or offset, so each
    ''' notification is one self-contained request.
    ''' </summary>
    Public Function CreateAdminNotificationFromLockdown(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal notification As String) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.CreateAdminNotificationFromLockdown
        Return MyBase.Channel.CreateAdminNotificationFromLockdown(encryptedAnswer, emailCode, notification)
    End Function
    
    Public Function CreateAdminNotificationFromLockdownAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal notification As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.CreateAdminNotificationFromLockdownAsync
        Return MyBase.Channel.CreateAdminNotificationFromLockdownAsync(encryptedAnswer, emailCode, notification)
    End Function
    
    ''' <summary>
    ''' Adds transactionLimit, asymmetricKey and FileName to the offset. Arguments are forwarded by
    ''' position, so a caller who swaps offset and transactionLimit, both Integer, still compiles
    ''' but sends each value in the other's place.
    ''' </summary>
    Public Function GetDepositInfo(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer, ByVal transactionLimit As Integer, ByVal asymmetricKey As String, ByVal FileName As String) As ILockdownTransferwsFileResponse Implements ILockdownTransfer.GetDepositInfo
        Return MyBase.Channel.GetDepositInfo(encryptedAnswer, emailCode, offset, transactionLimit, asymmetricKey, FileName)
    End Function
    
    Public Function GetDepositInfoAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer, ByVal transactionLimit As Integer, ByVal asymmetricKey As String, ByVal FileName As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsFileResponse) Implements ILockdownTransfer.GetDepositInfoAsync
        Return MyBase.Channel.GetDepositInfoAsync(encryptedAnswer, emailCode, offset, transactionLimit, asymmetricKey, FileName)
    End Function
    
    ''' <summary>
    ''' Mirrors GetDepositInfo argument for argument, with messageLimit in the position of
    ''' transactionLimit, and returns the same file response type.
    ''' </summary>
    Public Function GetMessages(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer, ByVal messageLimit As Integer, ByVal asymmetricKey As String, ByVal FileName As String) As ILockdownTransferwsFileResponse Implements ILockdownTransfer.GetMessages
        Return MyBase.Channel.GetMessages(encryptedAnswer, emailCode, offset, messageLimit, asymmetricKey, FileName)
    End Function
    
    Public Function GetMessagesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal offset As Integer, ByVal messageLimit As Integer, ByVal asymmetricKey As String, ByVal FileName As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsFileResponse) Implements ILockdownTransfer.GetMessagesAsync
        Return MyBase.Channel.GetMessagesAsync(encryptedAnswer, emailCode, offset, messageLimit, asymmetricKey, FileName)
    End Function
    
    ''' <summary>
    ''' Credentials-only fetch that returns its own deposit response type. The proxy keeps nothing
    ''' between this call and the confirm call below, so any identifier to be confirmed must be
    ''' carried over by the caller.
    ''' </summary>
    Public Function GetWesternUnionDeposits(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As ILockdownTransferwsWesternunionDepositResponse Implements ILockdownTransfer.GetWesternUnionDeposits
        Return MyBase.Channel.GetWesternUnionDeposits(encryptedAnswer, emailCode)
    End Function
    
    Public Function GetWesternUnionDepositsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsWesternunionDepositResponse) Implements ILockdownTransfer.GetWesternUnionDepositsAsync
        Return MyBase.Channel.GetWesternUnionDepositsAsync(encryptedAnswer, emailCode)
    End Function
    
    ''' <summary>
    ''' Each call carries a single TransactionGUID, so confirming several entries takes one round
    ''' trip per GUID.
    ''' </summary>
    Public Function ConfirmWesternUnionDeposits(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGUID As System.Guid) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.ConfirmWesternUnionDeposits
        Return MyBase.Channel.ConfirmWesternUnionDeposits(encryptedAnswer, emailCode, TransactionGUID)
    End Function
    
    Public Function ConfirmWesternUnionDepositsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGUID As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.ConfirmWesternUnionDepositsAsync
        Return MyBase.Channel.ConfirmWesternUnionDepositsAsync(encryptedAnswer, emailCode, TransactionGUID)
    End Function
    
    ''' <summary>
    ''' Uses the same stream, Long offset, streamHash and filename arguments as
    ''' UploadLockdownBackup, but with an ILockdownTransferATMPictureUploadSteps value and no
    ''' CCCode. It returns its own picture-upload response type.
    ''' </summary>
    Public Function UploadATMPicture(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal UploadStep As ILockdownTransferATMPictureUploadSteps) As ILockdownTransferwsATMPictureUploadResponse Implements ILockdownTransfer.UploadATMPicture
        Return MyBase.Channel.UploadATMPicture(encryptedAnswer, emailCode, mStream, offset, streamHash, filename, UploadStep)
    End Function
    
    Public Function UploadATMPictureAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal UploadStep As ILockdownTransferATMPictureUploadSteps) As System.Threading.Tasks.Task(Of ILockdownTransferwsATMPictureUploadResponse) Implements ILockdownTransfer.UploadATMPictureAsync
        Return MyBase.Channel.UploadATMPictureAsync(encryptedAnswer, emailCode, mStream, offset, streamHash, filename, UploadStep)
    End Function
    
    ''' <summary>
    ''' Differs from GetTransactionPictureSizes only in lacking FileName. Both return
    ''' ILockdownTransferwsTransactionPictureSizesResponse, so their replies can be handled by the
    ''' same code.
    ''' </summary>
    Public Function GetTransactionPicturePreviewSizes(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGuid As System.Guid) As ILockdownTransferwsTransactionPictureSizesResponse Implements ILockdownTransfer.GetTransactionPicturePreviewSizes
        Return MyBase.Channel.GetTransactionPicturePreviewSizes(encryptedAnswer, emailCode, TransactionGuid)
    End Function
    
    Public Function GetTransactionPicturePreviewSizesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsTransactionPictureSizesResponse) Implements ILockdownTransfer.GetTransactionPicturePreviewSizesAsync
        Return MyBase.Channel.GetTransactionPicturePreviewSizesAsync(encryptedAnswer, emailCode, TransactionGuid)
    End Function
    
    ''' <summary>
    ''' Adds a FileName to the TransactionGuid; the two values are forwarded independently and the
    ''' proxy does not relate them.
    ''' </summary>
    Public Function GetTransactionPictureSizes(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGuid As System.Guid, ByVal FileName As String) As ILockdownTransferwsTransactionPictureSizesResponse Implements ILockdownTransfer.GetTransactionPictureSizes
        Return MyBase.Channel.GetTransactionPictureSizes(encryptedAnswer, emailCode, TransactionGuid, FileName)
    End Function
    
    Public Function GetTransactionPictureSizesAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TransactionGuid As System.Guid, ByVal FileName As String) As System.Threading.Tasks.Task(Of ILockdownTransferwsTransactionPictureSizesResponse) Implements ILockdownTransfer.GetTransactionPictureSizesAsync
        Return MyBase.Channel.GetTransactionPictureSizesAsync(encryptedAnswer, emailCode, TransactionGuid, FileName)
    End Function
    
    ''' <summary>
    ''' Identifies the picture by FileName and a Long Offset rather than by a GUID, which lets the
    ''' position go past the 2,147,483,647 limit of an Integer offset.
    ''' </summary>
    Public Function GetTransactionPicture(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal FileName As String, ByVal Offset As Long) As ILockdownTransferwsGetTransactionPictureResponse Implements ILockdownTransfer.GetTransactionPicture
        Return MyBase.Channel.GetTransactionPicture(encryptedAnswer, emailCode, FileName, Offset)
    End Function
    
    Public Function GetTransactionPictureAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal FileName As String, ByVal Offset As Long) As System.Threading.Tasks.Task(Of ILockdownTransferwsGetTransactionPictureResponse) Implements ILockdownTransfer.GetTransactionPictureAsync
        Return MyBase.Channel.GetTransactionPictureAsync(encryptedAnswer, emailCode, FileName, Offset)
    End Function
    
    ''' <summary>
    ''' StartDate and EndDate are forwarded as given. The proxy does not check that StartDate
    ''' precedes EndDate or that either has a particular DateTimeKind.
    ''' </summary>
    Public Function GetTransactionPictureList(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As ILockdownTransferwsGetTransactionPictureListResponse Implements ILockdownTransfer.GetTransactionPictureList
        Return MyBase.Channel.GetTransactionPictureList(encryptedAnswer, emailCode, StartDate, EndDate)
    End Function
    
    Public Function GetTransactionPictureListAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As System.Threading.Tasks.Task(Of ILockdownTransferwsGetTransactionPictureListResponse) Implements ILockdownTransfer.GetTransactionPictureListAsync
        Return MyBase.Channel.GetTransactionPictureListAsync(encryptedAnswer, emailCode, StartDate, EndDate)
    End Function
    
    ''' <summary>
    ''' Same as UploadATMPicture plus an ILockdownTransferwsOfacUploadInfo object. It returns the
    ''' same ILockdownTransferwsATMPictureUploadResponse, so both picture uploads can share reply
    ''' handling.
    ''' </summary>
    Public Function UploadATMOFACPicture(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal UploadStep As ILockdownTransferATMPictureUploadSteps, ByVal UploadInfo As ILockdownTransferwsOfacUploadInfo) As ILockdownTransferwsATMPictureUploadResponse Implements ILockdownTransfer.UploadATMOFACPicture
        Return MyBase.Channel.UploadATMOFACPicture(encryptedAnswer, emailCode, mStream, offset, streamHash, filename, UploadStep, UploadInfo)
    End Function
    
    Public Function UploadATMOFACPictureAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal UploadStep As ILockdownTransferATMPictureUploadSteps, ByVal UploadInfo As ILockdownTransferwsOfacUploadInfo) As System.Threading.Tasks.Task(Of ILockdownTransferwsATMPictureUploadResponse) Implements ILockdownTransfer.UploadATMOFACPictureAsync
        Return MyBase.Channel.UploadATMOFACPictureAsync(encryptedAnswer, emailCode, mStream, offset, streamHash, filename, UploadStep, UploadInfo)
    End Function
    
    ''' <summary>
    ''' Another five-argument stream upload with an Integer offset and transferGuid, returning the
    ''' common authenticated response.
    ''' </summary>
    Public Function UploadProducts(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.UploadProducts
        Return MyBase.Channel.UploadProducts(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    Public Function UploadProductsAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.UploadProductsAsync
        Return MyBase.Channel.UploadProductsAsync(encryptedAnswer, emailCode, mStream, offset, transferGuid)
    End Function
    
    ''' <summary>
    ''' From here, several operations take one request object and return a matching response type
    ''' instead of loose parameters. The request object is forwarded with no check for Nothing.
    ''' </summary>
    Public Function UpdateCustomerSite(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal updateCustSiteRequest As UpdateCustomerSiteRequest) As UpdateCustomerSiteResponse Implements ILockdownTransfer.UpdateCustomerSite
        Return MyBase.Channel.UpdateCustomerSite(encryptedAnswer, emailCode, updateCustSiteRequest)
    End Function
    
    Public Function UpdateCustomerSiteAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal updateCustSiteRequest As UpdateCustomerSiteRequest) As System.Threading.Tasks.Task(Of UpdateCustomerSiteResponse) Implements ILockdownTransfer.UpdateCustomerSiteAsync
        Return MyBase.Channel.UpdateCustomerSiteAsync(encryptedAnswer, emailCode, updateCustSiteRequest)
    End Function
    
    ''' <summary>
    ''' Request-object operation: a CustomerFileListRequest goes out and a CustomerFileListResponse
    ''' comes back, with the credentials alongside.
    ''' </summary>
    Public Function ReceiveCustomerFileList(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal receiveCustFileListRequest As CustomerFileListRequest) As CustomerFileListResponse Implements ILockdownTransfer.ReceiveCustomerFileList
        Return MyBase.Channel.ReceiveCustomerFileList(encryptedAnswer, emailCode, receiveCustFileListRequest)
    End Function
    
    Public Function ReceiveCustomerFileListAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal receiveCustFileListRequest As CustomerFileListRequest) As System.Threading.Tasks.Task(Of CustomerFileListResponse) Implements ILockdownTransfer.ReceiveCustomerFileListAsync
        Return MyBase.Channel.ReceiveCustomerFileListAsync(encryptedAnswer, emailCode, receiveCustFileListRequest)
    End Function
    
    ''' <summary>
    ''' Request-object operation pairing DeleteCustomerFileRequest with DeleteCustomerFileResponse.
    ''' The blocking form returns only after the service replies, so its result reflects the
    ''' completed call.
    ''' </summary>
    Public Function DeleteCustomerFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal deleteCustFileRequest As DeleteCustomerFileRequest) As DeleteCustomerFileResponse Implements ILockdownTransfer.DeleteCustomerFile
        Return MyBase.Channel.DeleteCustomerFile(encryptedAnswer, emailCode, deleteCustFileRequest)
    End Function
    
    Public Function DeleteCustomerFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal deleteCustFileRequest As DeleteCustomerFileRequest) As System.Threading.Tasks.Task(Of DeleteCustomerFileResponse) Implements ILockdownTransfer.DeleteCustomerFileAsync
        Return MyBase.Channel.DeleteCustomerFileAsync(encryptedAnswer, emailCode, deleteCustFileRequest)
    End Function
    
    ''' <summary>
    ''' Request-object operation pairing LastUpgradeDateRequest with LastUpgradeDateResponse.
    ''' </summary>
    Public Function GetLastUpgradeDate(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal lastUpgradeDateRequest As LastUpgradeDateRequest) As LastUpgradeDateResponse Implements ILockdownTransfer.GetLastUpgradeDate
        Return MyBase.Channel.GetLastUpgradeDate(encryptedAnswer, emailCode, lastUpgradeDateRequest)
    End Function
    
    Public Function GetLastUpgradeDateAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal lastUpgradeDateRequest As LastUpgradeDateRequest) As System.Threading.Tasks.Task(Of LastUpgradeDateResponse) Implements ILockdownTransfer.GetLastUpgradeDateAsync
        Return MyBase.Channel.GetLastUpgradeDateAsync(encryptedAnswer, emailCode, lastUpgradeDateRequest)
    End Function
    
    ''' <summary>
    ''' Pairs a DownLoadFilesRequest with an Integer offset and returns
    ''' ILockdownTransferwsFileResponse. GetFile below takes the same request without an offset and
    ''' returns a raw Byte array.
    ''' </summary>
    Public Function GetFileTransferFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal _downLoadFilesRequest As DownLoadFilesRequest, ByVal offset As Integer) As ILockdownTransferwsFileResponse Implements ILockdownTransfer.GetFileTransferFile
        Return MyBase.Channel.GetFileTransferFile(encryptedAnswer, emailCode, _downLoadFilesRequest, offset)
    End Function
    
    Public Function GetFileTransferFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal _downLoadFilesRequest As DownLoadFilesRequest, ByVal offset As Integer) As System.Threading.Tasks.Task(Of ILockdownTransferwsFileResponse) Implements ILockdownTransfer.GetFileTransferFileAsync
        Return MyBase.Channel.GetFileTransferFileAsync(encryptedAnswer, emailCode, _downLoadFilesRequest, offset)
    End Function
    
    ''' <summary>
    ''' Returns the whole content as one Byte array in a single reply, so its size is bounded by the
    ''' binding's maximum received message size rather than split across offset-based calls.
    ''' </summary>
    Public Function GetFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal _downLoadFilesRequest As DownLoadFilesRequest) As Byte() Implements ILockdownTransfer.GetFile
        Return MyBase.Channel.GetFile(encryptedAnswer, emailCode, _downLoadFilesRequest)
    End Function
    
    Public Function GetFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal _downLoadFilesRequest As DownLoadFilesRequest) As System.Threading.Tasks.Task(Of Byte()) Implements ILockdownTransfer.GetFileAsync
        Return MyBase.Channel.GetFileAsync(encryptedAnswer, emailCode, _downLoadFilesRequest)
    End Function
    
    ''' <summary>
    ''' Combines an UploadFileRequest object with the stream, Integer offset and transferGuid used
    ''' by the chunked uploads, and returns the common authenticated response.
    ''' </summary>
    Public Function UploadFileTranserFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal uploadFileRequest As UploadFileRequest, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransfer.UploadFileTranserFile
        Return MyBase.Channel.UploadFileTranserFile(encryptedAnswer, emailCode, uploadFileRequest, mStream, offset, transferGuid)
    End Function
    
    Public Function UploadFileTranserFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal uploadFileRequest As UploadFileRequest, ByVal mStream As System.IO.MemoryStream, ByVal offset As Integer, ByVal transferGuid As System.Guid) As System.Threading.Tasks.Task(Of ILockdownTransferwsAuthenticatedResponse) Implements ILockdownTransfer.UploadFileTranserFileAsync
        Return MyBase.Channel.UploadFileTranserFileAsync(encryptedAnswer, emailCode, uploadFileRequest, mStream, offset, transferGuid)
    End Function
    
    ''' <summary>
    ''' Sends the UploadFileRequest alone, with no stream or offset, and returns the dedicated
    ''' UploadFileResponse type.
    ''' </summary>
    Public Function UploadFile(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal uploadFileRequest As UploadFileRequest) As UploadFileResponse Implements ILockdownTransfer.UploadFile
        Return MyBase.Channel.UploadFile(encryptedAnswer, emailCode, uploadFileRequest)
    End Function
    
    ''' <summary>
    ''' As with every Async member here, failures surface when the Task is awaited, not when this
    ''' method returns.
    ''' </summary>
    Public Function UploadFileAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal uploadFileRequest As UploadFileRequest) As System.Threading.Tasks.Task(Of UploadFileResponse) Implements ILockdownTransfer.UploadFileAsync
        Return MyBase.Channel.UploadFileAsync(encryptedAnswer, emailCode, uploadFileRequest)
    End Function
End Class
End Namespace
