' Stands in for the transfer service client by implementing ILockdownTransferSvc with methods that
' ignore their arguments and build a new response on each call. The ws* responses come back with
' only Success set to True. The FT data-contract responses come back as bare new instances, and
' FTGetFile returns a zero-length array. No state is kept between calls, so they can run in any
' order and be repeated without affecting one another.
Imports libLockdown.LockdownTransfer

''' <summary>
''' The Lockdown Transfer service as unit tests see it (ServiceWrappers hands it out while
''' UnitTesting is set): every call is accepted and answers success with nothing to download.
''' </summary>
Public Class LockdownTransferMock
    Implements ILockdownTransferSvc

    ''' <summary>
    ''' Both overloads implement the interface's AuthenticatedRequestTest members. The token
    ''' overload does not check its token, so any value, Nothing included, gets the same success.
    ''' </summary>
    Public Function AuthenticatedRequestTest() As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.AuthenticatedRequestTest
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    Public Function AuthenticatedRequestTest(token As String) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.AuthenticatedRequestTest
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' The stream is neither read, rewound nor disposed, so the caller keeps ownership and its
    ''' position is left where the caller put it.
    ''' </summary>
    Public Function UploadResidentCharges(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadResidentCharges
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    Public Function UploadCalendarEvents(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadCalendarEvents
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    Public Function UploadVisitationSchedules(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadVisitationSchedules
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    Public Function UploadBonds(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadBonds
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' Neither the list nor the upload type is looked at, so an empty or Nothing list also reports
    ''' success.
    ''' </summary>
    Public Function UploadResidents(residents As List(Of ResidentWebImportResidentData), uploadType As ILockdownTransferResidentUploadTypes) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadResidents
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' An empty GUID list still succeeds, and nothing is closed either way.
    ''' </summary>
    Public Function CloseResidentsNotInGUIDList(activeResidentGUIDs As List(Of Guid)) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.CloseResidentsNotInGUIDList
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' Only Success is assigned; every other member keeps what the response type's constructor
    ''' gives it, so callers reading deposit data must cope with that.
    ''' </summary>
    Public Function GetGiftCardDeposits() As ILockdownTransferwsGiftCardResponse Implements ILockdownTransferSvc.GetGiftCardDeposits
        Return New ILockdownTransferwsGiftCardResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' offset is ignored, so every page a caller asks for gets the same reply; a loop that only
    ''' ends on a change in the response would not end.
    ''' </summary>
    Public Function GetIssues(offset As Integer) As ILockdownTransferwsIssueResponse Implements ILockdownTransferSvc.GetIssues
        Return New ILockdownTransferwsIssueResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' Same as GetIssues: the offset has no effect on the reply.
    ''' </summary>
    Public Function GetACHs(ByVal offset As Integer) As ILockdownTransferwsFileResponse Implements ILockdownTransferSvc.GetACHs
        Return New ILockdownTransferwsFileResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' None of the chunk arguments are checked. The hash is not compared with the stream, and
    ''' offset, type and backupStep leave the reply unchanged, so every step of a multi-step upload
    ''' succeeds.
    ''' </summary>
    Public Function UploadLockdownBackup(ByVal ccCode As String, ByVal mStream As IO.MemoryStream, ByVal offset As Long, ByVal streamHash As String, ByVal filename As String, ByVal type As ILockdownTransferBackupType, backupStep As ILockdownTransferBackupSteps) As ILockdownTransferwsBackupUploadResponse Implements ILockdownTransferSvc.UploadLockdownBackup
        Return New ILockdownTransferwsBackupUploadResponse With {.Success = True}
    End Function
    Public Function UploadGenericFile(mStream As IO.MemoryStream, filename As String) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadGenericFile
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' The notification text is dropped; an empty string succeeds too.
    ''' </summary>
    Public Function CreateAdminNotificationFromLockdown(notification As String) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.CreateAdminNotificationFromLockdown
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' offset, messageLimit, asymmetricKey and Filename are all ignored, so no file name or content
    ''' comes back to decrypt or save.
    ''' </summary>
    Public Function GetMessages(offset As Integer, messageLimit As Integer, asymmetricKey As String, Filename As String) As ILockdownTransferwsFileResponse Implements ILockdownTransferSvc.GetMessages
        Return New ILockdownTransferwsFileResponse With {.Success = True}
    End Function
    Public Function GetDepositInfo(offset As Integer, transactionLimit As Integer, asymmetricKey As String, Filename As String) As ILockdownTransferwsFileResponse Implements ILockdownTransferSvc.GetDepositInfo
        Return New ILockdownTransferwsFileResponse With {.Success = True}
    End Function
    Public Function GetWesternUnionDeposits() As ILockdownTransferwsWesternunionDepositResponse Implements ILockdownTransferSvc.GetWesternUnionDeposits
        Return New ILockdownTransferwsWesternunionDepositResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' Any GUID, Guid.Empty included, is confirmed as a success.
    ''' </summary>
    Public Function ConfirmWesternUnionDeposits(TransactionGUID As Guid) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.ConfirmWesternUnionDeposits
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    Public Function CheckForTransactionPicturePreviews(TransactionGUID As Guid) As ILockdownTransferwsTransactionPictureSizesResponse Implements ILockdownTransferSvc.CheckForTransactionPicturePreviews
        Return New ILockdownTransferwsTransactionPictureSizesResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' FileName is ignored whether it is passed or left at its empty default.
    ''' </summary>
    Public Function CheckForTransactionPictures(TransactionGUID As Guid, Optional FileName As String = "") As ILockdownTransferwsTransactionPictureSizesResponse Implements ILockdownTransferSvc.CheckForTransactionPictures
        Return New ILockdownTransferwsTransactionPictureSizesResponse With {.Success = True}
    End Function
    Public Function GetTransactionPicture(FileName As String, Offset As Long) As ILockdownTransferwsGetTransactionPictureResponse Implements ILockdownTransferSvc.GetTransactionPicture
        Return New ILockdownTransferwsGetTransactionPictureResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' The dates are not compared, so an EndDate before StartDate also succeeds.
    ''' </summary>
    Public Function GetTransactionPictureList(StartDate As Date, EndDate As Date) As ILockdownTransferwsGetTransactionPictureListResponse Implements ILockdownTransferSvc.GetTransactionPictureList
        Return New ILockdownTransferwsGetTransactionPictureListResponse With {.Success = True}
    End Function
    Public Function UploadProducts(mStream As IO.MemoryStream) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadProducts
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' Unlike the ws* methods, the FT methods set nothing on their responses, so any result fields
    ''' inherited from FileTransferResponseBase stay at their defaults.
    ''' </summary>
    Public Function FTUpdateCustomerSite(updateCustSiteRequest As UpdateCustomerSiteRequest) As UpdateCustomerSiteResponse Implements ILockdownTransferSvc.FTUpdateCustomerSite
        Return New UpdateCustomerSiteResponse
    End Function
    Public Function FTReceiveCustomerFileList(receiveCustFileListRequest As CustomerFileListRequest) As CustomerFileListResponse Implements ILockdownTransferSvc.FTReceiveCustomerFileList
        Return New CustomerFileListResponse
    End Function
    Public Function FTDeleteCustomerFile(deleteCustFileRequest As DeleteCustomerFileRequest) As DeleteCustomerFileResponse Implements ILockdownTransferSvc.FTDeleteCustomerFile
        Return New DeleteCustomerFileResponse
    End Function
    Public Function FTGetLastUpgradeDate(lastUpgradeDateRequest As LastUpgradeDateRequest) As LastUpgradeDateResponse Implements ILockdownTransferSvc.FTGetLastUpgradeDate
        Return New LastUpgradeDateResponse
    End Function
    ''' <summary>
    ''' A zero-length array rather than Nothing, so callers can read Length or write it to a file
    ''' without a null check.
    ''' </summary>
    Public Function FTGetFile(downLoadFilesRequest As DownLoadFilesRequest) As Byte() Implements ILockdownTransferSvc.FTGetFile
        Return New Byte() {}
    End Function
    Public Function FTUploadFile(uploadFileRequest As UploadFileRequest) As UploadFileResponse Implements ILockdownTransferSvc.FTUploadFile
        Return New UploadFileResponse
    End Function
    ''' <summary>
    ''' This FT method answers in the ws* form, so it does set Success to True.
    ''' </summary>
    Public Function FTGetFileTransferFile(downLoadFilesRequest As DownLoadFilesRequest, offset As Integer) As ILockdownTransferwsFileResponse Implements ILockdownTransferSvc.FTGetFileTransferFile
        Return New ILockdownTransferwsFileResponse With {.Success = True}
    End Function
    ''' <summary>
    ''' The stream and the request are both left untouched.
    ''' </summary>
    Public Function FTUploadFileTranserFile(mStream As IO.MemoryStream, uploadFileRequest As UploadFileRequest) As ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.FTUploadFileTranserFile
        Return New ILockdownTransferwsAuthenticatedResponse With {.Success = True}
    End Function
End Class
