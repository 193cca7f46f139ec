' Wraps the generated LockdownTransfer client so that each call carries the site's credentials.
' Those credentials are an encrypted answer, made by passing a fixed verification string, the
' token bytes and TokenIV to Crypto.EncryptAES, plus the email site code. The constructors chain
' down to the one taking a Credentials value and fill in the token and site code from
' GlobalSettings.UserOptions when they are not given. Stream uploads are cut into STREAMBLOCKSIZE
' chunks by GetStreamChunkFromFullStream and sent in a loop under one fresh upload Guid, while
' downloads and single requests pass straight through. WriteMemoryStream copies the stream that
' was sent or received to a text file only when debug dumping was enabled at construction.
Imports System.IO
Imports System.ServiceModel

''' <summary>
''' Provides an authenticated wrapper for the Lockdown Transfer service
''' </summary>
''' <remarks></remarks>
Public Class LockdownTransferWrapper
    Implements ILockdownTransferSvc

    ''' <summary>
    ''' Inputs to every Crypto.EncryptAES call that builds an encrypted answer: TokenEncrypted, the
    ''' token constructors and AuthenticatedRequestTest(token) all use the same string and IV, so
    ''' the same token always gives the same answer.
    ''' </summary>
    Private Structure CryptoComponents
        Public Const VerificationString As String = "<VERIFICATION_STRING>"
        Public Shared ReadOnly TokenIV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
    End Structure

    ''' <summary>
    ''' The pair sent as the first two arguments of the service calls; EmailCode goes with every
    ''' call, and EncryptedAnswer with all but AuthenticatedRequestTest(token).
    ''' </summary>
    Public Structure Credentials
        Public EncryptedAnswer As String
        Public EmailCode As Integer
    End Structure

    ''' <summary>
    ''' Recomputed from GlobalSettings on every read using the same recipe as New(Client, Token), so
    ''' it equals Creds.EncryptedAnswer of a wrapper built from the same current token.
    ''' </summary>
    Public Shared ReadOnly Property TokenEncrypted As String
        Get
            'takes decrypted token at client and creates encrypted token for server
            Return System.Text.Encoding.Unicode.GetString(Crypto.EncryptAES(CryptoComponents.VerificationString, HexStringToByteArray(GlobalSettings.UserOptions.LockdownTransferAccessToken), CryptoComponents.TokenIV))
        End Get
    End Property



    ''' <summary>
    ''' Bytes per upload chunk: a 100000-byte stream goes out as chunks at offsets 0 (63000 bytes),
    ''' 63000 (37000 bytes) and 126000 (0 bytes), the empty one ending the loop.
    ''' </summary>
    Public Const STREAMBLOCKSIZE As Integer = 63000
    Public Const STREAMBLOCKCOUNT As Long = 200

    ''' <summary>
    ''' Both fields are assigned only in the constructor taking Credentials, which every other
    ''' constructor reaches.
    ''' </summary>
    Private WsClient As LockdownTransfer.LockdownTransferClient
    Private Creds As Credentials

    ''' <summary>
    ''' Creates a new wrapper using the creds from the current user options
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Uses a default-configured client and then the token from the current user options.
        Me.New(New LockdownTransfer.LockdownTransferClient())
    End Sub

    Public Sub New(ByVal Client As LockdownTransfer.LockdownTransferClient)
        Me.New(Client, GlobalSettings.UserOptions.LockdownTransferAccessToken)
    End Sub
    Public Sub New(ByVal Client As LockdownTransfer.LockdownTransferClient, ByVal Token As String)
        ' The site code is read from UserOptions at construction, so later changes to the options
        ' do not reach this wrapper; debug dumping is off on this path.
        Me.New(Client, New Credentials With {.EmailCode = GlobalSettings.UserOptions.EmailSiteCode, .EncryptedAnswer = System.Text.Encoding.Unicode.GetString(Crypto.EncryptAES(CryptoComponents.VerificationString, HexStringToByteArray(Token), CryptoComponents.TokenIV))}, False)
    End Sub

    Public Sub New(ByVal Client As LockdownTransfer.LockdownTransferClient, ByVal Token As String, ByVal EmailSiteCode As String)
        ' The site code arrives as text and CInt throws InvalidCastException if it is not numeric.
        Me.New(Client, New Credentials With {.EmailCode = CInt(EmailSiteCode), .EncryptedAnswer = System.Text.Encoding.Unicode.GetString(Crypto.EncryptAES(CryptoComponents.VerificationString, HexStringToByteArray(Token), CryptoComponents.TokenIV))}, False)
    End Sub


    ''' <summary>
    ''' Requests the service handle an authorized dummy request.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function AuthenticatedRequestTest() As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.AuthenticatedRequestTest
        ' Sends the stored credentials, so it shows whether the token and site code this wrapper
        ' was built with are accepted.
        Return WsClient.AuthenticatedRequestTest(Creds.EncryptedAnswer, Creds.EmailCode)
    End Function

    ''' <summary>
    ''' Lets a caller test another token without rebuilding the wrapper; Creds is not changed, and
    ''' the stored EmailCode is still sent.
    ''' </summary>
    Function AuthenticatedRequestTest(ByVal token As String) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.AuthenticatedRequestTest
        Dim tokenBytes() As Byte
        Dim encryptedAnswer As String

        ' The token is hex text and becomes the key bytes for Crypto.EncryptAES.
        tokenBytes = HexStringToByteArray(token)
        encryptedAnswer = System.Text.Encoding.Unicode.GetString(Crypto.EncryptAES(CryptoComponents.VerificationString, tokenBytes, CryptoComponents.TokenIV))

        ' The bytes are turned into a string with Encoding.Unicode, the same conversion used when
        ' Creds is built.
        Return WsClient.AuthenticatedRequestTest(encryptedAnswer, Creds.EmailCode)
    End Function

#Region "Lockdown Web Imports"

    ''' <summary>
    ''' Sends the stream chunk by chunk until a chunk comes back empty or the service reports
    ''' failure, returning the last response; an empty stream still makes one call with an empty
    ''' chunk.
    ''' </summary>
    Public Function UploadResidentCharges(ByVal mStream As System.IO.MemoryStream) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadResidentCharges
        Dim offset As Integer = 0
        Dim currentStream As System.IO.MemoryStream
        Dim uploadID As New Guid
        Dim response As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse

        ' A new id per call, sent unchanged with every chunk of this upload.
        uploadID = Guid.NewGuid()

        Do
            'Get the current portion of the stream
            currentStream = GetStreamChunkFromFullStream(mStream, offset)
            'Upload the current portion
            response = WsClient.UploadResidentCharges(Creds.EncryptedAnswer, Creds.EmailCode, currentStream, offset, uploadID)
            ' The offset moves a full block even after a short final chunk, so the next read
            ' starts past the end and returns an empty stream, which is never Nothing; that empty
            ' chunk is still uploaded before the loop condition stops it.
            offset = offset + STREAMBLOCKSIZE
        Loop While (Not currentStream Is Nothing AndAlso currentStream.Length > 0 AndAlso response.Success = True)
        ' The whole source stream is dumped, not the chunks; when dumping is on its Position is
        ' left at 0 again.
        WriteMemoryStream(mStream)
        ' This is either the response to the empty closing chunk or the first response whose
        ' Success was False.
        Return response
    End Function

    ''' <summary>
    ''' Same chunked loop as UploadResidentCharges, sent to the calendar-events service method.
    ''' </summary>
    Public Function UploadCalendarEvents(ByVal mStream As System.IO.MemoryStream) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadCalendarEvents
        Dim offset As Integer = 0
        Dim currentStream As System.IO.MemoryStream
        Dim uploadID As New Guid
        Dim response As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse

        uploadID = Guid.NewGuid()

        Do
            'Get the current portion of the stream
            currentStream = GetStreamChunkFromFullStream(mStream, offset)
            'Upload the current portion
            response = WsClient.UploadCalendarEvents(Creds.EncryptedAnswer, Creds.EmailCode, currentStream, offset, uploadID)
            offset = offset + STREAMBLOCKSIZE
        Loop While (Not currentStream Is Nothing AndAlso currentStream.Length > 0 AndAlso response.Success = True)
        WriteMemoryStream(mStream)
        Return response
    End Function

    ''' <summary>
    ''' Same chunked loop as UploadResidentCharges, sent to the visitation-schedules service method.
    ''' </summary>
    Public Function UploadVisitationSchedules(ByVal mStream As System.IO.MemoryStream) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadVisitationSchedules
        Dim offset As Integer = 0
        Dim currentStream As System.IO.MemoryStream
        Dim uploadID As New Guid
        Dim response As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse

        uploadID = Guid.NewGuid()

        Do
            'Get the current portion of the stream
            currentStream = GetStreamChunkFromFullStream(mStream, offset)
            'Upload the current portion
            response = WsClient.UploadVisitationSchedules(Creds.EncryptedAnswer, Creds.EmailCode, currentStream, offset, uploadID)
            offset = offset + STREAMBLOCKSIZE
        Loop While (Not currentStream Is Nothing AndAlso currentStream.Length > 0 AndAlso response.Success = True)
        WriteMemoryStream(mStream)
        Return response
    End Function

    ''' <summary>
    ''' Same chunked loop as UploadResidentCharges, sent to the bonds service method.
    ''' </summary>
    Public Function UploadBonds(ByVal mStream As System.IO.MemoryStream) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadBonds
        Dim offset As Integer = 0
        Dim currentStream As System.IO.MemoryStream
        Dim uploadID As New Guid
        Dim response As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse

        uploadID = Guid.NewGuid()

        Do
            'Get the current portion of the stream
            currentStream = GetStreamChunkFromFullStream(mStream, offset)
            'Upload the current portion
            response = WsClient.UploadBonds(Creds.EncryptedAnswer, Creds.EmailCode, currentStream, offset, uploadID)
            offset = offset + STREAMBLOCKSIZE
        Loop While (Not currentStream Is Nothing AndAlso currentStream.Length > 0 AndAlso response.Success = True)
        WriteMemoryStream(mStream)
        Return response
    End Function

    ''' <summary>
    ''' CreditCardSiteCode is read from GlobalSettings at call time, unlike the site code, which is
    ''' fixed in Creds; the list goes in a single request without chunking.
    ''' </summary>
    Public Function UploadResidents(ByVal residents As System.Collections.Generic.List(Of LockdownTransfer.ResidentWebImportResidentData), ByVal uploadType As LockdownTransfer.ILockdownTransferResidentUploadTypes) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadResidents
        Return WsClient.UploadResidents(Creds.EncryptedAnswer, Creds.EmailCode, GlobalSettings.UserOptions.CreditCardSiteCode, residents, uploadType)
    End Function

    ''' <summary>
    ''' Sends the full list of GUIDs in one request, together with the current CreditCardSiteCode.
    ''' </summary>
    Public Function CloseResidentsNotInGUIDList(ByVal activeResidentGUIDs As System.Collections.Generic.List(Of System.Guid)) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.CloseResidentsNotInGUIDList
        Return WsClient.CloseResidentsNotInGUIDList(Creds.EncryptedAnswer, Creds.EmailCode, GlobalSettings.UserOptions.CreditCardSiteCode, activeResidentGUIDs)
    End Function

    Public Function GetGiftCardDeposits() As LockdownTransfer.ILockdownTransferwsGiftCardResponse Implements ILockdownTransferSvc.GetGiftCardDeposits
        Dim response As LockdownTransfer.ILockdownTransferwsGiftCardResponse
        response = WsClient.GetGiftCardDeposits(Creds.EncryptedAnswer, Creds.EmailCode)
        ' The content of the download is dumped when debugging is on and rewound to 0 for the
        ' caller.
        WriteMemoryStream(response.Content)
        Return response
    End Function

    ''' <summary>
    ''' Fetches one page at the caller's offset; paging is left to the caller, unlike the upload
    ''' loops.
    ''' </summary>
    Public Function GetIssues(ByVal offset As Integer) As LockdownTransfer.ILockdownTransferwsIssueResponse Implements ILockdownTransferSvc.GetIssues
        Dim response As LockdownTransfer.ILockdownTransferwsIssueResponse
        response = WsClient.GetIssues(Creds.EncryptedAnswer, Creds.EmailCode, offset)
        WriteMemoryStream(response.Content)
        Return response
    End Function

    ''' <summary>
    ''' Maps to the service's GetACHFiles, passing the caller's offset through.
    ''' </summary>
    Public Function GetACHs(ByVal offset As Integer) As LockdownTransfer.ILockdownTransferwsFileResponse Implements ILockdownTransferSvc.GetACHs
        Dim response As LockdownTransfer.ILockdownTransferwsFileResponse
        response = WsClient.GetACHFiles(Creds.EncryptedAnswer, Creds.EmailCode, offset)
        WriteMemoryStream(response.Content)
        Return response
    End Function


    ''' <summary>
    ''' No chunking here: the caller supplies the stream part, its offset, hash and backup step, and
    ''' each call is one request.
    ''' </summary>
    Public Function UploadLockdownBackup(ByVal ccCode As String _
                                         , ByVal mStream As System.IO.MemoryStream _
                                         , ByVal offset As Long _
                                         , ByVal streamHash As String _
                                         , ByVal filename As String _
                                         , ByVal type As LockdownTransfer.ILockdownTransferBackupType _
                                         , ByVal backupStep As LockdownTransfer.ILockdownTransferBackupSteps) As LockdownTransfer.ILockdownTransferwsBackupUploadResponse Implements ILockdownTransferSvc.UploadLockdownBackup
        Return WsClient.UploadLockdownBackup(Creds.EncryptedAnswer, Creds.EmailCode, ccCode, mStream, offset, streamHash, filename, type, backupStep)
    End Function

#End Region

#Region "File Transfer"

    ''' <summary>
    ''' Same chunked loop as UploadResidentCharges; the file name is sent with every chunk.
    ''' </summary>
    Public Function UploadGenericFile(ByVal mStream As System.IO.MemoryStream, ByVal filename As String) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadGenericFile
        Dim offset As Integer = 0
        Dim currentStream As System.IO.MemoryStream
        Dim uploadID As New Guid
        Dim response As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse

        uploadID = Guid.NewGuid()

        Do
            'Get the current portion of the stream
            currentStream = GetStreamChunkFromFullStream(mStream, offset)
            'Upload the current portion
            response = WsClient.UploadGenericFile(Creds.EncryptedAnswer, Creds.EmailCode, currentStream, offset, uploadID, filename)
            offset = offset + STREAMBLOCKSIZE
        Loop While (Not currentStream Is Nothing AndAlso currentStream.Length > 0 AndAlso response.Success = True)
        WriteMemoryStream(mStream)
        Return response
    End Function

    Public Function CreateAdminNotificationFromLockdown(ByVal notification As String) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.CreateAdminNotificationFromLockdown
        Return WsClient.CreateAdminNotificationFromLockdown(Creds.EncryptedAnswer, Creds.EmailCode, notification)
    End Function

#End Region

#Region "Western Union"

    Public Function GetWesternUnionDeposits() As LockdownTransfer.ILockdownTransferwsWesternunionDepositResponse Implements ILockdownTransferSvc.GetWesternUnionDeposits
        Return WsClient.GetWesternUnionDeposits(Creds.EncryptedAnswer, Creds.EmailCode)
    End Function

    Public Function ConfirmWesternUnionDeposits(ByVal TransactionGUID As Guid) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.ConfirmWesternUnionDeposits
        Return WsClient.ConfirmWesternUnionDeposits(Creds.EncryptedAnswer, Creds.EmailCode, TransactionGUID)
    End Function

#End Region

#Region "Transaction Pictures"

    ''' <summary>
    ''' Maps to GetTransactionPicturePreviewSizes on the service.
    ''' </summary>
    Public Function CheckForTransactionPicturePreviews(ByVal TransactionGuid As Guid) As LockdownTransfer.ILockdownTransferwsTransactionPictureSizesResponse Implements ILockdownTransferSvc.CheckForTransactionPicturePreviews
        Return WsClient.GetTransactionPicturePreviewSizes(Creds.EncryptedAnswer, Creds.EmailCode, TransactionGuid)
    End Function

    Public Function CheckForTransactionPictures(ByVal TransactionGUid As Guid, Optional ByVal FileName As String = "") As LockdownTransfer.ILockdownTransferwsTransactionPictureSizesResponse Implements ILockdownTransferSvc.CheckForTransactionPictures
        Return WsClient.GetTransactionPictureSizes(Creds.EncryptedAnswer, Creds.EmailCode, TransactionGUid, FileName)
    End Function

    ''' <summary>
    ''' Returns the part of the picture starting at Offset; reading the rest is up to the caller.
    ''' </summary>
    Public Function GetTransactionPicture(ByVal FileName As String, ByVal Offset As Long) As LockdownTransfer.ILockdownTransferwsGetTransactionPictureResponse Implements ILockdownTransferSvc.GetTransactionPicture
        Return WsClient.GetTransactionPicture(Creds.EncryptedAnswer, Creds.EmailCode, FileName, Offset)
    End Function

    Public Function GetTransactionPictureList(ByVal StartDate As DateTime, ByVal EndDate As DateTime) As LockdownTransfer.ILockdownTransferwsGetTransactionPictureListResponse Implements ILockdownTransferSvc.GetTransactionPictureList
        Return WsClient.GetTransactionPictureList(Creds.EncryptedAnswer, Creds.EmailCode, StartDate, EndDate)
    End Function

#End Region

#Region "Product Transfer"

    ''' <summary>
    ''' Same chunked loop as UploadResidentCharges, sent to the products service method.
    ''' </summary>
    Public Function UploadProducts(ByVal mStream As System.IO.MemoryStream) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.UploadProducts
        Dim offset As Integer = 0
        Dim currentStream As System.IO.MemoryStream
        Dim uploadID As New Guid
        Dim response As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse

        uploadID = Guid.NewGuid()

        Do
            'Get the current portion of the stream
            currentStream = GetStreamChunkFromFullStream(mStream, offset)
            'Upload the current portion
            response = WsClient.UploadProducts(Creds.EncryptedAnswer, Creds.EmailCode, currentStream, offset, uploadID)
            offset = offset + STREAMBLOCKSIZE
        Loop While (Not currentStream Is Nothing AndAlso currentStream.Length > 0 AndAlso response.Success = True)
        WriteMemoryStream(mStream)
        Return response
    End Function

#End Region

#Region "FileTransfer Hub"

    ''' <summary>
    ''' The file-transfer calls below pass the caller's request object through with the stored
    ''' credentials and return the service result unchanged.
    ''' </summary>
    Function FTUpdateCustomerSite(ByVal updateCustSiteRequest As LockdownTransfer.UpdateCustomerSiteRequest) As LockdownTransfer.UpdateCustomerSiteResponse Implements ILockdownTransferSvc.FTUpdateCustomerSite
        Return WsClient.UpdateCustomerSite(Creds.EncryptedAnswer, Creds.EmailCode, updateCustSiteRequest)
    End Function

    Function FTReceiveCustomerFileList(ByVal receiveCustFileListRequest As LockdownTransfer.CustomerFileListRequest) As LockdownTransfer.CustomerFileListResponse Implements ILockdownTransferSvc.FTReceiveCustomerFileList
        Return WsClient.ReceiveCustomerFileList(Creds.EncryptedAnswer, Creds.EmailCode, receiveCustFileListRequest)
    End Function

    Function FTDeleteCustomerFile(ByVal deleteCustFileRequest As LockdownTransfer.DeleteCustomerFileRequest) As LockdownTransfer.DeleteCustomerFileResponse Implements ILockdownTransferSvc.FTDeleteCustomerFile
        Return WsClient.DeleteCustomerFile(Creds.EncryptedAnswer, Creds.EmailCode, deleteCustFileRequest)
    End Function

    Function FTGetLastUpgradeDate(ByVal lastUpgradeDateRequest As LockdownTransfer.LastUpgradeDateRequest) As LockdownTransfer.LastUpgradeDateResponse Implements ILockdownTransferSvc.FTGetLastUpgradeDate
        Return WsClient.GetLastUpgradeDate(Creds.EncryptedAnswer, Creds.EmailCode, lastUpgradeDateRequest)
    End Function

    ''' <summary>
    ''' Returns the raw bytes directly, so nothing is dumped for this download.
    ''' </summary>
    Function FTGetFile(ByVal downLoadFilesRequest As LockdownTransfer.DownLoadFilesRequest) As Byte() Implements ILockdownTransferSvc.FTGetFile
        Return WsClient.GetFile(Creds.EncryptedAnswer, Creds.EmailCode, downLoadFilesRequest)
    End Function

    Function FTUploadFile(ByVal uploadFileRequest As LockdownTransfer.UploadFileRequest) As LockdownTransfer.UploadFileResponse Implements ILockdownTransferSvc.FTUploadFile
        Return WsClient.UploadFile(Creds.EncryptedAnswer, Creds.EmailCode, uploadFileRequest)
    End Function

    Function FTGetFileTransferFile(ByVal downLoadFilesRequest As LockdownTransfer.DownLoadFilesRequest, ByVal offset As Integer) As LockdownTransfer.ILockdownTransferwsFileResponse Implements ILockdownTransferSvc.FTGetFileTransferFile
        Dim response As LockdownTransfer.ILockdownTransferwsFileResponse = WsClient.GetFileTransferFile(Creds.EncryptedAnswer, Creds.EmailCode, downLoadFilesRequest, offset)
        ' The downloaded content is dumped when debugging is on and left at Position 0.
        WriteMemoryStream(response.Content)

        Return response
    End Function

    ''' <summary>
    ''' Same chunked loop as UploadResidentCharges, but the same request object is sent with every
    ''' chunk along with the offset and upload id.
    ''' </summary>
    Function FTUploadFileTranserFile(ByVal mStream As System.IO.MemoryStream, ByVal uploadFileRequest As LockdownTransfer.UploadFileRequest) As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse Implements ILockdownTransferSvc.FTUploadFileTranserFile
        Dim offset As Integer = 0
        Dim currentStream As System.IO.MemoryStream
        Dim uploadID As New Guid
        Dim response As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse

        uploadID = Guid.NewGuid()

        Do

            'Get the current portion of the stream
            currentStream = GetStreamChunkFromFullStream(mStream, offset)
            'Upload the current portion
            response = WsClient.UploadFileTranserFile(Creds.EncryptedAnswer, Creds.EmailCode, uploadFileRequest, currentStream, offset, uploadID)
            offset = offset + STREAMBLOCKSIZE
        Loop While (Not currentStream Is Nothing AndAlso currentStream.Length > 0 AndAlso response.Success = True)
        WriteMemoryStream(mStream)
        Return response
    End Function

#End Region

    ''' <summary>
    ''' Copies at most STREAMBLOCKSIZE bytes starting at offset into a new stream: length 100000 at
    ''' offset 63000 gives bytes 63000 to 99999, 37000 in all. An offset at or past the end gives an
    ''' empty stream. The source stream's Position is moved as a side effect.
    ''' </summary>
    Private Function GetStreamChunkFromFullStream(ByRef mStream As System.IO.MemoryStream, ByVal offset As Integer) As System.IO.MemoryStream
        Dim memList As New List(Of Byte)

        If mStream.Length > offset Then
            mStream.Position = offset
            For I As Integer = offset To offset + STREAMBLOCKSIZE - 1
                ' Stopping at the end keeps the -1 that ReadByte returns past the end from ever
                ' reaching CByte.
                If I >= mStream.Length Then Exit For
                memList.Add(CByte(mStream.ReadByte()))
            Next
        End If
        Return New System.IO.MemoryStream(memList.ToArray())
    End Function


    ''' <summary>
    ''' Set only by the Credentials constructor; the chained constructors always pass False.
    ''' </summary>
    Private _DebugFileStreams As Boolean = False

    ''' <summary>
    ''' The fields of Auth are copied one by one into this wrapper's own Credentials value.
    ''' </summary>
    Public Sub New(ByVal Client As LockdownTransfer.LockdownTransferClient, ByVal Auth As Credentials, Optional ByVal DebugFileStreams As Boolean = False)
        Me.WsClient = Client
        Me.Creds.EmailCode = Auth.EmailCode
        Me.Creds.EncryptedAnswer = Auth.EncryptedAnswer
        Me._DebugFileStreams = DebugFileStreams
    End Sub

    ''' <summary>
    ''' Writes the stream as UTF-8 text to a file beside the executing assembly when debugging is
    ''' on; a Nothing or empty stream is skipped.
    ''' </summary>
    Private Sub WriteMemoryStream(ByVal mstream As System.IO.MemoryStream)
        Try
            If _DebugFileStreams Then
                If Not mstream Is Nothing AndAlso mstream.Length > 0 Then
                    mstream.Position = 0
                    ' The last argument leaves the stream open after the reader is disposed, so
                    ' the caller can still use it.
                    Using reader As New System.IO.StreamReader(mstream, System.Text.Encoding.UTF8, True, 1024, True)
                        Dim trace As New System.Diagnostics.StackTrace()
                        ' Frame 1 is the wrapper method that called this one, so a file is named
                        ' like GetIssues plus a millisecond timestamp and .txt.
                        IO.File.WriteAllText(IO.Path.Combine(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), trace.GetFrame(1).GetMethod().Name & Date.Now.ToString("MMddyyyyHHmmssfff") & ".txt"), reader.ReadToEnd)
                    End Using
                    ' Rewound again so the caller reads the content from the start.
                    mstream.Position = 0
                End If
            End If
        Catch ex As Exception
            ' Any failure while dumping is only logged and not rethrown, so it cannot fail the
            ' service call that triggered it.
            modMisc.EventLogEntry(Me.GetType, "Error writing memory stream:" & ex.ToString, EventLogType.Error)
        End Try
    End Sub

#Region "Jail Links"

    ''' <summary>
    ''' One request per call: offset and messageLimit choose the slice, and the key and file name
    ''' pass straight to the service; the content is dumped when debugging is on.
    ''' </summary>
    Public Function GetMessages(ByVal offset As Integer _
                                , ByVal messageLimit As Integer _
                                , ByVal asymmetricKey As String _
                                , ByVal Filename As String) As LockdownTransfer.ILockdownTransferwsFileResponse _
        Implements ILockdownTransferSvc.GetMessages
        Dim response As LockdownTransfer.ILockdownTransferwsFileResponse

        response = WsClient.GetMessages(Creds.EncryptedAnswer, Creds.EmailCode, offset, messageLimit, asymmetricKey, Filename)
        WriteMemoryStream(response.Content)
        Return response
    End Function

    ''' <summary>
    ''' Same shape as GetMessages, with transactionLimit bounding the number of deposit records
    ''' returned.
    ''' </summary>
    Public Function GetDepositInfo(ByVal offset As Integer _
                                   , ByVal transactionLimit As Integer _
                                   , ByVal asymmetricKey As String _
                                   , ByVal Filename As String) As LockdownTransfer.ILockdownTransferwsFileResponse _
        Implements ILockdownTransferSvc.GetDepositInfo

        Dim response As LockdownTransfer.ILockdownTransferwsFileResponse

        response = WsClient.GetDepositInfo(Creds.EncryptedAnswer, Creds.EmailCode, offset, transactionLimit, asymmetricKey, Filename)
        WriteMemoryStream(response.Content)
        Return response

    End Function

#End Region
End Class
