' Wraps a remote file-transfer service for one warehouse and its sites. Each operation runs
' through one of two client stacks chosen by FileTransferMethod. The LOFTS branch builds a
' FileTransferWSProxy client with the stored warehouse and site passwords, _WSEndpoint and the
' proxy from ProxySettings. The Webservice branch gets an ILockdownTransferSvc from
' GetLockdownTransfer and sends only warehouse and site codes. GetFiles lists a remote folder and
' calls DownloadFile per entry, which saves under Folder and then deletes the remote copy unless
' it is an upgrade file; service failures surface as exceptions, except in UploadFile, which
' returns a TransferReturn code.
Imports libLockdown.ServiceWrappers
Imports libLockdown.LockdownTransfer

Public Class WebServices
  Private _SiteCode As String
  Private _SiteEmailcode As String
  Private _WarehouseCode As String
  Private _WarehousePassword As String
  Private _SitePassword As String
  Private _WSEndpoint As String
  ''' <summary>
  ''' Combined under _Folder to form the local target for DownloadUpgrade files.
  ''' </summary>
  Private _TempUpgradeFolder As String
  Private _UpgradeFolder As String
  ''' <summary>
  ''' Local root for downloads: products are saved directly in it, orders in a subfolder and
  ''' upgrades in the temp upgrade subfolder.
  ''' </summary>
  Private _Folder As String
  Private _UploadFileName As String
  ''' <summary>
  ''' Read at the start of every service call to choose the branch; a value matching neither member
  ''' makes the Sub do nothing and UploadFile return GenericError.
  ''' </summary>
  Private _FileTransferMethod As FileTransferMethodEnum
  ''' <summary>
  ''' Proxy values are read only by ProxySettings, so they affect only the LOFTS branch.
  ''' </summary>
  Private _ProxyServer As String
  Private _ProxyPort As String
  Private _ProxyUser As String
  Private _ProxyPassword As String
  Private _ProxyDomain As String
  ''' <summary>
  ''' Endpoint used, together with _AccessToken and _MyEmailCode, when GetLockdownTransfer builds
  ''' the Webservice client; the LOFTS branch uses _WSEndpoint instead.
  ''' </summary>
  Private _LockdownTransferEndpoint As String

  Private _AccessToken As String
  Private _MyEmailCode As String

  Public Property SiteCode() As String
    Get
      Return _SiteCode
    End Get

    Set(ByVal value As String)
      _SiteCode = value
    End Set
  End Property

  Public Property SitePassword() As String
    Get
      Return _SitePassword
    End Get

    Set(ByVal value As String)
      _SitePassword = value
    End Set
  End Property

  Public Property WarehouseCode() As String
    Get
      Return _WarehouseCode
    End Get

    Set(ByVal value As String)
      _WarehouseCode = value
    End Set
  End Property

  Public Property WarehousePassword() As String
    Get
      Return _WarehousePassword
    End Get

    Set(ByVal value As String)
      _WarehousePassword = value
    End Set
  End Property

  Public Property WSEndpoint() As String
    Get
      Return _WSEndpoint
    End Get

    Set(ByVal value As String)
      _WSEndpoint = value
    End Set
  End Property

  Public Property UpgradeFolder() As String
    Get
      Return _UpgradeFolder
    End Get

    Set(ByVal value As String)
      _UpgradeFolder = value
    End Set
  End Property

  Public Property TempUpgradeFolder() As String
    Get
      Return _TempUpgradeFolder
    End Get

    Set(ByVal value As String)
      _TempUpgradeFolder = value
    End Set
  End Property

  Public Property Folder() As String
    Get
      Return _Folder
    End Get

    Set(ByVal value As String)
      _Folder = value
    End Set
  End Property

  Public Property FileTransferMethod() As FileTransferMethodEnum
    Get
      Return _FileTransferMethod
    End Get

    Set(ByVal value As FileTransferMethodEnum)
      _FileTransferMethod = value
    End Set
  End Property

  ''' <summary>
  ''' Sets the shared folder (stored as Folder) and both upgrade folders as well as service,
  ''' credential and proxy settings, so all three download types have local targets.
  ''' </summary>
  Public Sub New(ByVal MyEmailCode As String, ByVal LockdownTransferEndpoint As String, ByVal AccessToken As String, ByVal SiteEmailcode As String, ByVal FileTransfermethod As FileTransferMethodEnum, ByVal SitePassword As String, ByVal WarehouseCode As String, ByVal WarehousePassword As String, ByVal WSEndPoint As String, ByVal SharedFolder As String, ByVal UpgradeFolder As String, ByVal TempUpgradeFolder As String, ByVal ProxyServer As String, ByVal ProxyPort As String, ByVal ProxyUser As String, ByVal ProxyPassword As String, ByVal ProxyDomain As String)
    _SiteCode = SiteCode
    _SitePassword = SitePassword
    _WarehouseCode = WarehouseCode
    _WarehousePassword = WarehousePassword
    _WSEndpoint = WSEndPoint
    _Folder = SharedFolder
    _UpgradeFolder = UpgradeFolder
    _TempUpgradeFolder = TempUpgradeFolder
    _ProxyServer = ProxyServer
    _ProxyPort = ProxyPort
    _ProxyUser = ProxyUser
    _ProxyPassword = ProxyPassword
    _ProxyDomain = ProxyDomain

    _FileTransferMethod = FileTransfermethod

    _SiteEmailcode = SiteEmailcode
    _LockdownTransferEndpoint = LockdownTransferEndpoint

    _AccessToken = AccessToken
    _MyEmailCode = MyEmailCode

  End Sub

  ''' <summary>
  ''' Sets Folder but not the upgrade folders, which stay Nothing.
  ''' </summary>
  Public Sub New(ByVal MyEmailCode As String, ByVal LockdownTransferEndpoint As String, ByVal AccessToken As String, ByVal SiteEmailcode As String, ByVal FileTransfermethod As FileTransferMethodEnum, ByVal SitePassword As String, ByVal WarehouseCode As String, ByVal WarehousePassword As String, ByVal WSEndPoint As String, ByVal Folder As String, ByVal ProxyServer As String, ByVal ProxyPort As String, ByVal ProxyUser As String, ByVal ProxyPassword As String, ByVal ProxyDomain As String)
    _SitePassword = SitePassword
    _WarehouseCode = WarehouseCode
    _WarehousePassword = WarehousePassword
    _WSEndpoint = WSEndPoint
    _Folder = Folder
    _ProxyServer = ProxyServer
    _ProxyPort = ProxyPort
    _ProxyUser = ProxyUser
    _ProxyPassword = ProxyPassword
    _ProxyDomain = ProxyDomain
    _FileTransferMethod = FileTransfermethod

    _SiteEmailcode = SiteEmailcode
    _LockdownTransferEndpoint = LockdownTransferEndpoint

    _AccessToken = AccessToken
    _MyEmailCode = MyEmailCode

  End Sub

  ''' <summary>
  ''' Sets only service, credential and proxy settings; no local folder is stored.
  ''' </summary>
  Public Sub New(ByVal MyEmailCode As String, ByVal LockdownTransferEndpoint As String, ByVal AccessToken As String, ByVal SiteEmailcode As String, ByVal FileTransfermethod As FileTransferMethodEnum, ByVal SitePassword As String, ByVal WarehouseCode As String, ByVal WarehousePassword As String, ByVal WSEndPoint As String, ByVal ProxyServer As String, ByVal ProxyPort As String, ByVal ProxyUser As String, ByVal ProxyPassword As String, ByVal ProxyDomain As String)
    _SitePassword = SitePassword
    _WarehouseCode = WarehouseCode
    _WarehousePassword = WarehousePassword
    _WSEndpoint = WSEndPoint
    _ProxyServer = ProxyServer
    _ProxyPort = ProxyPort
    _ProxyUser = ProxyUser
    _ProxyPassword = ProxyPassword
    _ProxyDomain = ProxyDomain
    _FileTransferMethod = FileTransfermethod

    _SiteEmailcode = SiteEmailcode
    _LockdownTransferEndpoint = LockdownTransferEndpoint

    _AccessToken = AccessToken
    _MyEmailCode = MyEmailCode

  End Sub

  ''' <summary>
  ''' Only overload taking a site code, which GetFileList later reads from the field; no local
  ''' folder is stored.
  ''' </summary>
  Public Sub New(ByVal MyEmailCode As String, ByVal LockdownTransferEndpoint As String, ByVal AccessToken As String, ByVal SiteEmailcode As String, ByVal FileTransfermethod As FileTransferMethodEnum, ByVal WarehouseCode As String, ByVal WarehousePassword As String, ByVal SiteCode As String, ByVal SitePassword As String, ByVal WSEndPoint As String, ByVal UploadFileName As String, ByVal ProxyServer As String, ByVal ProxyPort As String, ByVal ProxyUser As String, ByVal ProxyPassword As String, ByVal ProxyDomain As String)
    _SitePassword = SitePassword
    _SiteCode = SiteCode
    _WarehouseCode = WarehouseCode
    _WarehousePassword = WarehousePassword
    _WSEndpoint = WSEndPoint
    _ProxyServer = ProxyServer
    _ProxyPort = ProxyPort
    _ProxyUser = ProxyUser
    _ProxyPassword = ProxyPassword
    _ProxyDomain = ProxyDomain
    _FileTransferMethod = FileTransfermethod

    _SiteEmailcode = SiteEmailcode
    _LockdownTransferEndpoint = LockdownTransferEndpoint

    _AccessToken = AccessToken
    _MyEmailCode = MyEmailCode
  End Sub

  ''' <summary>
  ''' Asks the service to update the given site's record for this warehouse and throws with the
  ''' server's message when it acknowledges Failure. The LOFTS request carries both passwords, while
  ''' the Webservice request carries only codes and relies on the token given to
  ''' GetLockdownTransfer.
  ''' </summary>
  Public Sub UpdateSite(ByVal SiteCode As String)
    If _FileTransferMethod = FileTransferMethodEnum.LOFTS Then
      Dim FileTransfer As New FileTransferWSProxy.FileTransferMgmtWS
      Dim UCSReq As New FileTransferWSProxy.UpdateCustomerSiteRequest
      Dim UCSResp As New FileTransferWSProxy.UpdateCustomerSiteResponse

      UCSReq.WarehouseCode = _WarehouseCode
      UCSReq.WarehousePassword = _WarehousePassword
      UCSReq.SiteCode = SiteCode
      UCSReq.SitePassword = _SitePassword

      ' Every call builds a fresh client, so the endpoint and proxy are set again each time.
      FileTransfer.Url = _WSEndpoint
      FileTransfer.Proxy = ProxySettings()

      UCSResp = FileTransfer.UpdateCustomerSite(UCSReq)

      If UCSResp.Acknowledge = FileTransferWSProxy.AcknowledgeType.Failure Then
        Throw New System.Exception(UCSResp.Message)
      End If
    ElseIf _FileTransferMethod = FileTransferMethodEnum.Webservice Then
      Dim FileTransfer As ILockdownTransferSvc = GetLockdownTransfer(_LockdownTransferEndpoint, _AccessToken, _MyEmailCode)

      Dim UCSReq As New LockdownTransfer.UpdateCustomerSiteRequest
      Dim UCSResp As New LockdownTransfer.UpdateCustomerSiteResponse

      UCSReq.WarehouseCode = _WarehouseCode
      UCSReq.SiteCode = SiteCode

      UCSResp = FileTransfer.FTUpdateCustomerSite(UCSReq)

      If UCSResp.Acknowledge = AcknowledgeType.Failure Then
        Throw New System.Exception(UCSResp.Message)
      End If
    End If
  End Sub

  Public Function ProxySettings() As System.Net.WebProxy
    Dim proxy As System.Net.WebProxy
    If Not String.IsNullOrEmpty(_ProxyServer) Then
      proxy = New System.Net.WebProxy("http://" + _ProxyServer + ":" + _ProxyPort, True)
      If Not String.IsNullOrEmpty(_ProxyUser) Then
        proxy.Credentials = New System.Net.NetworkCredential(_ProxyUser, _ProxyPassword, _ProxyDomain)
      End If
    End If
    Return proxy
  End Function

  ''' <summary>
  ''' Lists one remote folder of the site, chosen by Type, and downloads each entry through
  ''' DownloadFile. Names are returned in list order. An exception from any download aborts the loop
  ''' and propagates; files handled before it are already saved and, for non-upgrade types, deleted
  ''' remotely.
  ''' </summary>
  Public Function GetFiles(ByVal SiteCode As String, ByVal FolderName As String, ByVal Type As FileTransferType) As String()
    If _FileTransferMethod = FileTransferMethodEnum.LOFTS Then
      Dim FileTransfer As New FileTransferWSProxy.FileTransferMgmtWS
      Dim RCFLReq As New FileTransferWSProxy.CustomerFileListRequest
      Dim RCFLResp As New FileTransferWSProxy.CustomerFileListResponse
      Dim filecount As Int32 = 0
      Dim worked As Boolean = False

      RCFLReq.WarehouseCode = _WarehouseCode
      RCFLReq.WarehousePassword = _WarehousePassword
      RCFLReq.SiteCode = SiteCode
      RCFLReq.SitePassword = _SitePassword

      ' Only the three download types map to a remote folder; any other Type leaves DestFolder at
      ' its default.
      If Type = FileTransferType.DownloadOrders Then
        RCFLReq.DestFolder = FileTransferWSProxy.DestFolderType.FromSite
      ElseIf Type = FileTransferType.DownloadProducts Then
        RCFLReq.DestFolder = FileTransferWSProxy.DestFolderType.ToSite
      ElseIf Type = FileTransferType.DownloadUpgrade Then
        RCFLReq.DestFolder = FileTransferWSProxy.DestFolderType.Upgrade
      End If

      FileTransfer.Url = _WSEndpoint
      FileTransfer.Proxy = ProxySettings()

      RCFLResp = FileTransfer.ReceiveCustomerFileList(RCFLReq)

      If RCFLResp.Acknowledge = FileTransferWSProxy.AcknowledgeType.Failure Then
        Throw New System.Exception(RCFLResp.Message)
      End If

      ' The array is sized from the listing, so an empty listing gives an empty array and no
      ' downloads.
      Dim files As String() = Array.CreateInstance(GetType(String), RCFLResp.CustomerFileList.Length)
      For i As Integer = 0 To RCFLResp.CustomerFileList.Length - 1
        ' SiteCode is passed as the folder name here; DownloadFile's LOFTS branch builds the
        ' orders folder from SiteCode and does not read FolderName.
        worked = DownloadFile(SiteCode, SiteCode, RCFLResp.CustomerFileList(i).FileName, Type)
        files(i) = RCFLResp.CustomerFileList(i).FileName

        If worked = True Then
          filecount = filecount + 1
        End If
      Next

      If Type = FileTransferType.DownloadUpgrade Then
        If Not filecount = RCFLResp.CustomerFileList.Length Then
          filecount = -1
        End If
      End If
      Return files
    ElseIf _FileTransferMethod = FileTransferMethodEnum.Webservice Then
      Dim FileTransfer As ILockdownTransferSvc = GetLockdownTransfer(_LockdownTransferEndpoint, _AccessToken, _MyEmailCode)

      Dim RCFLReq As New LockdownTransfer.CustomerFileListRequest
      Dim RCFLResp As New LockdownTransfer.CustomerFileListResponse
      Dim filecount As Int32 = 0
      Dim worked As Boolean = False

      If Type = FileTransferType.DownloadOrders Then
        RCFLReq.DestFolder = LockdownTransfer.DestFolderType.FromSite
      ElseIf Type = FileTransferType.DownloadProducts Then
        RCFLReq.DestFolder = LockdownTransfer.DestFolderType.ToSite
      ElseIf Type = FileTransferType.DownloadUpgrade Then
        RCFLReq.DestFolder = LockdownTransfer.DestFolderType.Upgrade
      End If

      RCFLReq.WarehouseCode = _WarehouseCode

      RCFLReq.SiteCode = SiteCode


      RCFLResp = FileTransfer.FTReceiveCustomerFileList(RCFLReq)

      If RCFLResp.Acknowledge = AcknowledgeType.Failure Then
        Throw New System.Exception(RCFLResp.Message)
      End If

      ' The Webservice listing is a collection, hence Count rather than Length.
      Dim files As String() = Array.CreateInstance(GetType(String), RCFLResp.CustomerFileList.Count)

      For i As Integer = 0 To RCFLResp.CustomerFileList.Count - 1
        ' Here FolderName is passed through, so orders land in Folder\FolderName rather than
        ' Folder\SiteCode.
        worked = DownloadFile(SiteCode, FolderName, RCFLResp.CustomerFileList(i).FileName, Type)
        files(i) = RCFLResp.CustomerFileList(i).FileName

        If worked = True Then
          filecount = filecount + 1
        End If
      Next

      If Type = FileTransferType.DownloadUpgrade Then
        If Not filecount = RCFLResp.CustomerFileList.Count Then
          filecount = -1
        End If
      End If
      Return files
    End If
  End Function

  ''' <summary>
  ''' Fetches one file into a local folder chosen by Type. Unless it is an upgrade file, the remote
  ''' copy is then deleted. The method returns True after a successful save; a failed save, a
  ''' rejected name or a service error throws rather than returning False.
  ''' </summary>
  Public Function DownloadFile(ByVal SiteCode As String, ByVal FolderName As String, ByVal FileName As String, ByVal Type As FileTransferType) As Boolean
    If _FileTransferMethod = FileTransferMethodEnum.LOFTS Then
      Dim FileTransfer As New FileTransferWSProxy.FileTransferMgmtWS
      Dim DFReq As New FileTransferWSProxy.DownLoadFilesRequest
      Dim worked As Boolean = False

      DFReq.WarehouseCode = _WarehouseCode
      DFReq.WarehousePassword = _WarehousePassword
      DFReq.SiteCode = SiteCode
      DFReq.SitePassword = _SitePassword
      DFReq.FileName = FileName

      Dim TargetFolder As String = Nothing

      ' Example: with Folder C:\Data and site 12, order file a.xml goes to C:\Data\12\a.xml, a
      ' product file to C:\Data\a.xml, and an upgrade file to C:\Data\<temp upgrade folder>\a.xml.
      If Type = FileTransferType.DownloadOrders Then
        TargetFolder = System.IO.Path.Combine(_Folder, SiteCode)
        FileName = System.IO.Path.Combine(TargetFolder, DFReq.FileName)
        DFReq.DestFolder = FileTransferWSProxy.DestFolderType.FromSite
      ElseIf Type = FileTransferType.DownloadProducts Then
        TargetFolder = _Folder
        FileName = System.IO.Path.Combine(TargetFolder, DFReq.FileName)
        DFReq.DestFolder = FileTransferWSProxy.DestFolderType.ToSite
      ElseIf Type = FileTransferType.DownloadUpgrade Then
        TargetFolder = System.IO.Path.Combine(_Folder, _TempUpgradeFolder)
        FileName = System.IO.Path.Combine(TargetFolder, DFReq.FileName)
        DFReq.DestFolder = FileTransferWSProxy.DestFolderType.Upgrade
      End If

      ' Rejects server-supplied names that resolve outside the target folder before anything is
      ' fetched. For example, ..\x.xml under C:\Data\12 resolves to C:\Data\x.xml and throws. A
      ' rooted name is caught too, because Path.Combine then returns it unchanged.
      If TargetFolder IsNot Nothing AndAlso Not IsInsideFolder(TargetFolder, FileName) Then
        Throw New System.Exception("Invalid file name: " & DFReq.FileName)
      End If

      Try
        FileTransfer = New FileTransferWSProxy.FileTransferMgmtWS

        FileTransfer.Url = _WSEndpoint
        FileTransfer.Proxy = ProxySettings()

        ' GetFile returns the whole file as bytes in one response; SaveFile reports a write
        ' failure as False, which is turned into an exception here.
        If SaveFile(FileName, FileTransfer.GetFile(DFReq)) = True Then
          worked = True

          ' Upgrade files stay on the server; other files are deleted remotely only after the
          ' local save succeeded, so a failed save leaves the remote copy in place.
          If Not Type = FileTransferType.DownloadUpgrade Then

            ' The delete request copies the folder, codes and passwords from the download request,
            ' so it targets the same remote file.
            Dim DCFReq As New FileTransferWSProxy.DeleteCustomerFileRequest

            DCFReq.Filename = DFReq.FileName
            DCFReq.DestFolder = DFReq.DestFolder

            DCFReq.SiteCode = DFReq.SiteCode
            DCFReq.SitePassword = DFReq.SitePassword
            DCFReq.WarehouseCode = DFReq.WarehouseCode
            DCFReq.WarehousePassword = DFReq.WarehousePassword
            FileTransfer.DeleteCustomerFile(DCFReq)
          End If
        Else
          Throw New System.Exception("Failed to save downloaded file")
        End If
      Finally
        ' Runs whether GetFile, SaveFile or the delete throws; the exception still reaches the
        ' caller.
        FileTransfer.Dispose()
      End Try

      Return worked
    ElseIf _FileTransferMethod = FileTransferMethodEnum.Webservice Then
      Dim FileTransfer As ILockdownTransferSvc = GetLockdownTransfer(_LockdownTransferEndpoint, _AccessToken, _MyEmailCode)
      Dim DFReq As New LockdownTransfer.DownLoadFilesRequest
      Dim worked As Boolean = False

      DFReq.WarehouseCode = _WarehouseCode
      DFReq.SiteCode = SiteCode
      DFReq.FileName = FileName

      Dim TargetFolder As String = Nothing

      If Type = FileTransferType.DownloadOrders Then
        ' Unlike the LOFTS branch, the orders subfolder is the FolderName argument.
        TargetFolder = System.IO.Path.Combine(_Folder, FolderName)
        FileName = System.IO.Path.Combine(TargetFolder, DFReq.FileName)
        DFReq.DestFolder = LockdownTransfer.DestFolderType.FromSite
      ElseIf Type = FileTransferType.DownloadProducts Then
        TargetFolder = _Folder
        FileName = System.IO.Path.Combine(TargetFolder, DFReq.FileName)
        DFReq.DestFolder = LockdownTransfer.DestFolderType.ToSite
      ElseIf Type = FileTransferType.DownloadUpgrade Then
        TargetFolder = System.IO.Path.Combine(_Folder, _TempUpgradeFolder)
        FileName = System.IO.Path.Combine(TargetFolder, DFReq.FileName)
        DFReq.DestFolder = LockdownTransfer.DestFolderType.Upgrade
      End If

      If TargetFolder IsNot Nothing AndAlso Not IsInsideFolder(TargetFolder, FileName) Then
        Throw New System.Exception("Invalid file name: " & DFReq.FileName)
      End If

      ' The whole file is gathered in memory first and written to disk only if the final response
      ' reports success, so a failed transfer leaves no partial local file.
      Dim DFResp As LockdownTransfer.ILockdownTransferwsFileResponse
      Dim offset As Integer = 0
      Dim memstream As New IO.MemoryStream

      Do
        ' Each call asks for the piece at offset, which advances by a fixed 63000 per call. If the
        ' service returns 63000-byte pieces, a 130000-byte file is requested at offsets 0, 63000,
        ' 126000 and 189000, and the last call returns empty content and ends the loop.
        DFResp = FileTransfer.FTGetFileTransferFile(DFReq, offset)
        offset = offset + 63000
        ' With Content Nothing, the null-conditional comparison yields Nothing, which If treats as
        ' False, so no copy is attempted.
        If DFResp.Content?.Length > 0 Then
          DFResp.Content.CopyTo(memstream)
        End If
      Loop While DFResp.Success AndAlso DFResp.Content IsNot Nothing AndAlso DFResp.Content.Length > 0

      ' The Success checked here comes from the response that ended the loop; a failure on any
      ' piece leads to the Else branch, which throws with the server's message.
      If DFResp.Success Then
        ' FileMode.Create replaces any existing file of the same name.
        Using fsz As New IO.FileStream(FileName, IO.FileMode.Create, IO.FileAccess.Write)
          memstream.WriteTo(fsz)
        End Using
        memstream.Close()

        worked = True

        If Not Type = FileTransferType.DownloadUpgrade Then

          Dim DCFReq As New LockdownTransfer.DeleteCustomerFileRequest

          DCFReq.Filename = DFReq.FileName
          DCFReq.DestFolder = DFReq.DestFolder

          DCFReq.SiteCode = DFReq.SiteCode
          DCFReq.WarehouseCode = DFReq.WarehouseCode
          FileTransfer.FTDeleteCustomerFile(DCFReq)
        End If
      Else
        Throw New System.Exception("Failed to save downloaded file:" & Environment.NewLine & DFResp.Message)
      End If

      Return worked
    End If
  End Function

  ''' <summary>
  ''' Returns the last upgrade time the server records for the site; a Failure acknowledgement
  ''' throws with the server's message.
  ''' </summary>
  Public Function LastUpgradeDate(ByVal SiteCode As String) As Date
    If _FileTransferMethod = FileTransferMethodEnum.LOFTS Then
      Dim FileTransfer As New FileTransferWSProxy.FileTransferMgmtWS
      Dim LUDReq As New FileTransferWSProxy.LastUpgradeDateRequest
      Dim LUDResp As New FileTransferWSProxy.LastUpgradeDateResponse

      LUDReq.WarehouseCode = _WarehouseCode
      LUDReq.WarehousePassword = _WarehousePassword
      LUDReq.SiteCode = SiteCode
      LUDReq.SitePassword = _SitePassword

      ' The property returns _WSEndpoint, so this matches the other LOFTS calls.
      FileTransfer.Url = WSEndpoint
      FileTransfer.Proxy = ProxySettings()

      LUDResp = FileTransfer.GetLastUpgradeDate(LUDReq)

      If LUDResp.Acknowledge = FileTransferWSProxy.AcknowledgeType.Failure Then
        Throw New System.Exception(LUDResp.Message)
      End If
      Return LUDResp.LastUpgradeDateTime
    ElseIf _FileTransferMethod = FileTransferMethodEnum.Webservice Then
      Dim FileTransfer As ILockdownTransferSvc = GetLockdownTransfer(_LockdownTransferEndpoint, _AccessToken, _MyEmailCode)

      Dim LUDReq As New LockdownTransfer.LastUpgradeDateRequest
      Dim LUDResp As New LockdownTransfer.LastUpgradeDateResponse

      LUDReq.WarehouseCode = _WarehouseCode
      LUDReq.SiteCode = SiteCode

      LUDResp = FileTransfer.FTGetLastUpgradeDate(LUDReq)

      If LUDResp.Acknowledge = AcknowledgeType.Failure Then
        Throw New System.Exception(LUDResp.Message)
      End If

      Return LUDResp.LastUpgradeDateTime
    End If
  End Function

  ''' <summary>
  ''' Lists file names only and downloads nothing. The site code comes from the instance field
  ''' rather than an argument, and no DestFolder is set, so the folder listed is whatever the
  ''' default enum value selects.
  ''' </summary>
  Public Function GetFileList() As String()
    If _FileTransferMethod = FileTransferMethodEnum.LOFTS Then
      Dim FileTransfer As New FileTransferWSProxy.FileTransferMgmtWS
      Dim RCFLReq As New FileTransferWSProxy.CustomerFileListRequest
      Dim RCFLResp As New FileTransferWSProxy.CustomerFileListResponse
      Dim worked As Boolean = False
      RCFLReq.WarehouseCode = _WarehouseCode
      RCFLReq.WarehousePassword = _WarehousePassword
      RCFLReq.SiteCode = SiteCode
      RCFLReq.SitePassword = _SitePassword

      FileTransfer.Url = _WSEndpoint
      FileTransfer.Proxy = ProxySettings()

      RCFLResp = FileTransfer.ReceiveCustomerFileList(RCFLReq)
      If RCFLResp.Acknowledge = FileTransferWSProxy.AcknowledgeType.Failure Then
        Throw New System.Exception(RCFLResp.Message)
      End If

      Dim files As String() = Array.CreateInstance(GetType(String), RCFLResp.CustomerFileList.Length)
      For i As Integer = 0 To RCFLResp.CustomerFileList.Length - 1
        files(i) = RCFLResp.CustomerFileList(i).FileName
      Next
      Return files
    ElseIf _FileTransferMethod = FileTransferMethodEnum.Webservice Then
      Dim FileTransfer As ILockdownTransferSvc = GetLockdownTransfer(_LockdownTransferEndpoint, _AccessToken, _MyEmailCode)

      Dim RCFLReq As New LockdownTransfer.CustomerFileListRequest
      Dim RCFLResp As New LockdownTransfer.CustomerFileListResponse

      RCFLReq.WarehouseCode = _WarehouseCode

      RCFLReq.SiteCode = SiteCode

      RCFLResp = FileTransfer.FTReceiveCustomerFileList(RCFLReq)
      If RCFLResp.Acknowledge = AcknowledgeType.Failure Then
        Throw New System.Exception(RCFLResp.Message)
      End If

      Dim files As String() = Array.CreateInstance(GetType(String), RCFLResp.CustomerFileList.Count)
      For i As Integer = 0 To RCFLResp.CustomerFileList.Count - 1
        files(i) = RCFLResp.CustomerFileList(i).FileName
      Next
      Return files
    End If
  End Function

  ''' <summary>
  ''' Sends the file to the transfer service for the site given: files leaving the site go to its
  ''' FromSite folder, UploadToSite files to its ToSite folder. Failures come back as the result, with
  ''' the server's message in ErrorMessage.
  ''' </summary>
  Public Function UploadFile(ByVal FileName As String, ByVal SiteCode As String, ByVal Type As FileTransferType, ByRef ErrorMessage As String) As TransferReturn
    ' The local file is checked and read in full before any branch runs, so a missing file or
    ' empty name returns BadFileName without contacting the service.
    If String.IsNullOrEmpty(FileName) OrElse Not System.IO.File.Exists(FileName) Then
      ErrorMessage = "File not found: " & FileName
      Return TransferReturn.BadFileName
    End If
    Dim Content() As Byte = System.IO.File.ReadAllBytes(FileName)

    If _FileTransferMethod = FileTransferMethodEnum.LOFTS Then
      Dim FileTransfer As New FileTransferWSProxy.FileTransferMgmtWS
      Dim UFReq As New FileTransferWSProxy.UploadFileRequest
      Dim UFResp As FileTransferWSProxy.UploadFileResponse

      UFReq.WarehouseCode = _WarehouseCode
      UFReq.WarehousePassword = _WarehousePassword
      UFReq.SiteCode = SiteCode
      UFReq.SitePassword = _SitePassword
      ' Only the name part is sent; for example, C:\Out\a.xml is uploaded as a.xml.
      UFReq.Filename = System.IO.Path.GetFileName(FileName)
      UFReq.Content = Content
      ' Every Type other than UploadToSite, download values included, maps to FromSite.
      UFReq.DestFolder = If(Type = FileTransferType.UploadToSite, FileTransferWSProxy.DestFolderType.ToSite, FileTransferWSProxy.DestFolderType.FromSite)

      Try
        FileTransfer.Url = _WSEndpoint
        FileTransfer.Proxy = ProxySettings()
        UFResp = FileTransfer.UploadFile(UFReq)
      Finally
        FileTransfer.Dispose()
      End Try

      ' NoServerResponse can only come from this LOFTS branch.
      If UFResp Is Nothing Then Return TransferReturn.NoServerResponse
      If UFResp.Acknowledge = FileTransferWSProxy.AcknowledgeType.Failure Then
        ErrorMessage = UFResp.Message
        Return TransferReturn.GenericError
      End If
      Return TransferReturn.Success
    ElseIf _FileTransferMethod = FileTransferMethodEnum.Webservice Then
      Dim FileTransfer As ILockdownTransferSvc = GetLockdownTransfer(_LockdownTransferEndpoint, _AccessToken, _MyEmailCode)
      Dim UFReq As New LockdownTransfer.UploadFileRequest

      UFReq.WarehouseCode = _WarehouseCode
      UFReq.SiteCode = SiteCode
      UFReq.Filename = System.IO.Path.GetFileName(FileName)
      UFReq.DestFolder = If(Type = FileTransferType.UploadToSite, LockdownTransfer.DestFolderType.ToSite, LockdownTransfer.DestFolderType.FromSite)

      ' The Webservice branch sends the bytes already read from disk as a stream alongside the
      ' request, rather than inside it.
      Dim UFResp As ILockdownTransferwsAuthenticatedResponse = FileTransfer.FTUploadFileTranserFile(New System.IO.MemoryStream(Content), UFReq)
      If Not UFResp.Success Then
        ErrorMessage = UFResp.Message
        Return TransferReturn.GenericError
      End If
      Return TransferReturn.Success
    End If
    ' Reached only when FileTransferMethod matches neither enum member.
    Return TransferReturn.GenericError
  End Function

  ''' <summary>
  ''' Download values pick the remote folder and the local target; UploadToSite picks ToSite and
  ''' every other value picks FromSite on upload.
  ''' </summary>
  Public Enum FileTransferType

    DownloadOrders
    DownloadProducts
    UploadToSite
    UploadFromSite
    DownloadUpgrade
  End Enum

  Public Enum FileTransferMethodEnum

    ''' <summary>
    ''' The values are explicit, so a field left at its default of 0 selects LOFTS.
    ''' </summary>
    LOFTS = 0
    Webservice = 1

  End Enum

  ''' <summary>
  ''' Only UploadFile returns these codes; the other methods signal failure by throwing.
  ''' </summary>
  Public Enum TransferReturn

    Success
    GenericError
    BadFileName
    NoServerResponse
  End Enum

  ''' <summary>
  ''' Resolves both paths with GetFullPath and checks the prefix case-insensitively; an empty base
  ''' folder means the current directory.
  ''' </summary>
  Private Shared Function IsInsideFolder(ByVal BaseFolder As String, ByVal FilePath As String) As Boolean
    Dim BaseFull As String = System.IO.Path.GetFullPath(If(String.IsNullOrEmpty(BaseFolder), ".", BaseFolder))
    ' The trailing separator stops base C:\Data from accepting C:\Data2\x.xml as inside it.
    If Not BaseFull.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
      BaseFull &= System.IO.Path.DirectorySeparatorChar
    End If
    Dim FileFull As String = System.IO.Path.GetFullPath(FilePath)
    Return FileFull.StartsWith(BaseFull, StringComparison.OrdinalIgnoreCase)
  End Function

  ''' <summary>
  ''' Writes the bytes to Name, replacing any existing file. Any exception is logged and returned as
  ''' False, and the stream, if one was opened, is closed in Finally.
  ''' </summary>
  Private Function SaveFile(ByVal Name As String, ByVal Content() As Byte) As Boolean
    Dim Out As System.IO.FileStream = Nothing
    Try
      ' The extension is trimmed and upper-cased, so .zip, .Zip and .ZIP all take the
      ' WriteAllBytes path; the two paths write the same bytes.
      If System.IO.Path.GetExtension(Name).Trim.ToUpper = ".ZIP" Then
        System.IO.File.WriteAllBytes(Name, Content)
      Else
        Out = System.IO.File.Open(Name, IO.FileMode.Create, IO.FileAccess.Write)

        Dim l As Long = Content.Length
        Out.Write(Content, 0, l)
        Out.Flush()
      End If
      Return True
    Catch Ex As Exception
      LogToLog4Net("Error saving file " & Name & " Exception : " & Ex.Message, EventLogType.Error, New LogWrapper(Me.GetType()))
      Return False
    Finally
      If Not Out Is Nothing Then
        Out.Close()
      End If
    End Try
  End Function
End Class
