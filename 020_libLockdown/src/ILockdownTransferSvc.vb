' Declares a transfer contract whose response types come from the imported LockdownTransfer
' namespace. It covers uploads sent as in-memory streams or typed lists, downloads that take an
' offset, and a group of FT-prefixed file calls built on request and response objects. Most
' uploads return an authenticated-response wrapper, while downloads return file, issue, gift-card,
' deposit or picture wrappers. Offsets are Integer in most calls but Long for the backup upload
' and the picture download.
Imports libLockdown.LockdownTransfer

Public Interface ILockdownTransferSvc

    ''' <summary>
    ''' The parameterless overload leaves the token to the implementation; the next one passes it
    ''' explicitly.
    ''' </summary>
    Function AuthenticatedRequestTest() As ILockdownTransferwsAuthenticatedResponse
    Function AuthenticatedRequestTest(token As String) As ILockdownTransferwsAuthenticatedResponse
    Function UploadResidentCharges(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse
    Function UploadCalendarEvents(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse
    Function UploadVisitationSchedules(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse
    Function UploadBonds(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse

    ''' <summary>
    ''' Residents go as a typed list rather than a stream, with uploadType choosing among the
    ''' imported upload-type values.
    ''' </summary>
    Function UploadResidents(residents As List(Of ResidentWebImportResidentData), uploadType As ILockdownTransferResidentUploadTypes) As ILockdownTransferwsAuthenticatedResponse

    Function CloseResidentsNotInGUIDList(activeResidentGUIDs As List(Of Guid)) As ILockdownTransferwsAuthenticatedResponse

    Function GetGiftCardDeposits() As ILockdownTransferwsGiftCardResponse
    Function GetIssues(offset As Integer) As ILockdownTransferwsIssueResponse
    Function GetACHs(ByVal offset As Integer) As ILockdownTransferwsFileResponse
    ''' <summary>
    ''' The only upload that carries its own position, a hash of the stream, a file name, a backup
    ''' type and a step; offset is Long, so positions beyond the Integer range can be expressed.
    ''' </summary>
    Function UploadLockdownBackup(ByVal ccCode As String, ByVal mStream As IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal type As ILockdownTransferBackupType, backupStep As ILockdownTransferBackupSteps) As ILockdownTransferwsBackupUploadResponse
    Function UploadGenericFile(mStream As IO.MemoryStream, filename As String) As ILockdownTransferwsAuthenticatedResponse
    Function CreateAdminNotificationFromLockdown(notification As String) As ILockdownTransferwsAuthenticatedResponse
    ''' <summary>
    ''' Takes an offset, a count limit, a key string and a file name; GetDepositInfo has the same
    ''' four-parameter shape.
    ''' </summary>
    Function GetMessages(offset As Integer, messageLimit As Integer, asymmetricKey As String, Filename As String) As ILockdownTransferwsFileResponse
    Function GetDepositInfo(offset As Integer, transactionLimit As Integer, asymmetricKey As String, Filename As String) As ILockdownTransferwsFileResponse
    Function GetWesternUnionDeposits() As ILockdownTransferwsWesternunionDepositResponse
    Function ConfirmWesternUnionDeposits(TransactionGUID As Guid) As ILockdownTransferwsAuthenticatedResponse
    Function CheckForTransactionPicturePreviews(TransactionGUID As Guid) As ILockdownTransferwsTransactionPictureSizesResponse
    ''' <summary>
    ''' FileName is Optional with an empty-string default, so callers may omit it.
    ''' </summary>
    Function CheckForTransactionPictures(TransactionGUID As Guid, Optional FileName As String = "") As ILockdownTransferwsTransactionPictureSizesResponse
    ''' <summary>
    ''' Offset is Long here, unlike the Integer offsets of GetIssues and GetACHs.
    ''' </summary>
    Function GetTransactionPicture(FileName As String, Offset As Long) As ILockdownTransferwsGetTransactionPictureResponse
    Function GetTransactionPictureList(StartDate As Date, EndDate As Date) As ILockdownTransferwsGetTransactionPictureListResponse
    Function UploadProducts(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse

    Function FTUpdateCustomerSite(updateCustSiteRequest As UpdateCustomerSiteRequest) As UpdateCustomerSiteResponse
    Function FTReceiveCustomerFileList(receiveCustFileListRequest As CustomerFileListRequest) As CustomerFileListResponse
    Function FTDeleteCustomerFile(deleteCustFileRequest As DeleteCustomerFileRequest) As DeleteCustomerFileResponse
    Function FTGetLastUpgradeDate(lastUpgradeDateRequest As LastUpgradeDateRequest) As LastUpgradeDateResponse
    ''' <summary>
    ''' Returns raw bytes, whereas FTGetFileTransferFile takes the same request plus an offset and
    ''' returns a file-response wrapper.
    ''' </summary>
    Function FTGetFile(downLoadFilesRequest As DownLoadFilesRequest) As Byte()
    Function FTUploadFile(uploadFileRequest As UploadFileRequest) As UploadFileResponse
    Function FTGetFileTransferFile(downLoadFilesRequest As DownLoadFilesRequest, offset As Integer) As ILockdownTransferwsFileResponse
    ''' <summary>
    ''' Pairs a stream with the same request type as FTUploadFile but returns the
    ''' authenticated-response wrapper instead of UploadFileResponse.
    ''' </summary>
    Function FTUploadFileTranserFile(mStream As IO.MemoryStream, uploadFileRequest As UploadFileRequest) As ILockdownTransferwsAuthenticatedResponse
End Interface
