''' <summary>
''' Holds the connection settings for one site and warehouse (endpoints, access token, passwords,
''' optional proxy) and runs a single transfer job per call, reporting each outcome through events
''' rather than return values. Each constructor fills the subset of fields one group of jobs needs:
''' the customer list for OrderDownload, the upgrade folders for CheckForUpgrade and
''' UpgradeDownload, the site folder for SiteFileTransfer and VendorProductTransfer. PrepFileUpload
''' must run before FileUpload. Every job builds a fresh WebServices object from the current fields,
''' so a field changed between jobs takes effect on the next call. The WebserviceFileTransferEnabled
''' flag picks Webservice or LOFTS for all jobs, and each job takes an Object state argument it
''' ignores, the shape of a thread-pool callback.
''' </summary>
Public Class TransferThreadWrapper

#Region "Fields"
    ''' <summary>
    ''' Customer entries walked by OrderDownload; when it is Nothing, OrderDownload fails before
    ''' contacting the server.
    ''' </summary>
    Private _Details As CustomerDetailList
    Private _SiteCode As String
    Private _SitePassword As String
    Private _WarehouseCode As String
    Private _WarehousePassword As String
    Private _UpgradeFolder As String
    Private _TempUpgradeFolder As String
    ''' <summary>
    ''' Set to True by SiteFileTransfer when a products file is among the downloaded names; read
    ''' through ProductUpdate.
    ''' </summary>
    Private _ProductUpdate As Boolean = False
    Private _VendMachineUpdate As Boolean = False
    Private _WSEndpoint As String
    Private _SiteFolder As String
    Private _SharedFolder As String

    Private _CustomerImportFolder As String
    Private _MyEmailCode As String
    Private _UploadFileName As String
    ''' <summary>
    ''' Filled only by PrepFileUpload and consumed by FileUpload.
    ''' </summary>
    Private _TransferType As WebServices.FileTransferType
    ''' <summary>
    ''' Echoed back unchanged in UploadComplete so the listener can match the result to its request.
    ''' </summary>
    Private _TransferID As Integer
    Private _ProxyServer As String
    Private _ProxyPort As String
    Private _ProxyUser As String
    Private _ProxyPassword As String
    Private _ProxyDomain As String
    ''' <summary>
    ''' Set only by the proxy constructors; otherwise it keeps the default Date value, which every
    ''' event then carries.
    ''' </summary>
    Private _LastTransferDate As Date
    ''' <summary>
    ''' Decides whether site codes (LOFTS) or site email codes (Webservice) identify the remote
    ''' folder.
    ''' </summary>
    Private _FileTransferMethod As WebServices.FileTransferMethodEnum
    Private _SiteEmailcode As String
    Private _LockdownTranserWSEndpoint As String
    Private _AccessToken As String
#End Region

#Region "New"
    ''' <summary>
    ''' Leaves every setting Nothing, so the jobs that check their parameters throw until
    ''' PrepFileUpload or another constructor supplies them.
    ''' </summary>
    Sub New()
        _ProductUpdate = False
        _VendMachineUpdate = False

    End Sub

    ''' <summary>
    ''' Order-download setup without a proxy: the proxy fields stay Nothing and are passed to
    ''' WebServices as such.
    ''' </summary>
    Sub New(MyEmailCode As String, LockdownTranserWSEndpoint As String, AccessToken As String, SiteEmailCode As String, WebserviceFileTransferEnabled As Boolean, Details As CustomerDetailList, SiteCode As String,
            SitePassword As String, WarehouseCode As String, WarehousePassword As String, WSEndpoint As String, CustomerImportFolder As String)

        _ProductUpdate = False
        _VendMachineUpdate = False
        _Details = Details
        _SiteCode = SiteCode
        _SitePassword = SitePassword
        _WarehouseCode = WarehouseCode
        _WarehousePassword = WarehousePassword
        _WSEndpoint = WSEndpoint
        _CustomerImportFolder = CustomerImportFolder
        ' True selects Webservice and False selects LOFTS; later jobs read only
        ' _FileTransferMethod, not the flag.
        If WebserviceFileTransferEnabled Then
            _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice
        Else
            _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS
        End If
        _SiteEmailcode = SiteEmailCode
        _LockdownTranserWSEndpoint = LockdownTranserWSEndpoint
        _AccessToken = AccessToken
        _MyEmailCode = MyEmailCode
    End Sub
    ''' <summary>
    ''' Same as the previous constructor, plus proxy settings and the date echoed in every event.
    ''' </summary>
    Sub New(MyEmailCode As String, LockdownTranserWSEndpoint As String, AccessToken As String, SiteEmailCode As String, WebserviceFileTransferEnabled As Boolean, Details As CustomerDetailList, SiteCode As String,
                SitePassword As String, WarehouseCode As String, WarehousePassword As String, WSEndpoint As String, CustomerImportFolder As String, _
                ProxyServer As String, ProxyPort As String, ProxyUser As String, ProxyPassword As String, ProxyDomain As String, LastTransferDate As Date)

        _ProductUpdate = False
        _VendMachineUpdate = False
        _Details = Details
        _SiteCode = SiteCode
        _SitePassword = SitePassword
        _WarehouseCode = WarehouseCode
        _WarehousePassword = WarehousePassword
        _WSEndpoint = WSEndpoint
        _CustomerImportFolder = CustomerImportFolder
        _ProxyServer = ProxyServer
        _ProxyPort = ProxyPort
        _ProxyUser = ProxyUser
        _ProxyPassword = ProxyPassword
        _ProxyDomain = ProxyDomain
        _LastTransferDate = LastTransferDate
        If WebserviceFileTransferEnabled Then
            _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice
        Else
            _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS
        End If
        _SiteEmailcode = SiteEmailCode
        _LockdownTranserWSEndpoint = LockdownTranserWSEndpoint
        _AccessToken = AccessToken
        _MyEmailCode = MyEmailCode
    End Sub

    ''' <summary>
    ''' Upgrade setup: fills the shared, upgrade and temp-upgrade folders that CheckForUpgrade and
    ''' UpgradeDownload pass to WebServices; _Details stays Nothing, so OrderDownload would fail on
    ''' this instance.
    ''' </summary>
    Sub New(MyEmailCode As String, LockdownTranserWSEndpoint As String, AccessToken As String, SiteEmailCode As String, WebserviceFileTransferEnabled As Boolean, UpgradeFolder As String, TempUpgradeFolder As String, SiteCode As String, _
           SitePassword As String, WarehouseCode As String, WarehousePassword As String, WSEndpoint As String, SharedFolder As String)

        _ProductUpdate = False
        _VendMachineUpdate = False
        _UpgradeFolder = UpgradeFolder
        _TempUpgradeFolder = TempUpgradeFolder
        _SiteCode = SiteCode
        _SitePassword = SitePassword
        _WarehouseCode = WarehouseCode
        _WarehousePassword = WarehousePassword
        _WSEndpoint = WSEndpoint
        _SharedFolder = SharedFolder

        If WebserviceFileTransferEnabled Then
            _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice
        Else
            _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS
        End If
        _SiteEmailcode = SiteEmailCode
        _LockdownTranserWSEndpoint = LockdownTranserWSEndpoint
        _AccessToken = AccessToken
        _MyEmailCode = MyEmailCode
    End Sub
    ''' <summary>
    ''' Site-file setup for SiteFileTransfer and VendorProductTransfer, with no proxy and no
    ''' customer list.
    ''' </summary>
    Sub New(MyEmailCode As String, LockdownTranserWSEndpoint As String, AccessToken As String, SiteEmailCode As String, WebserviceFileTransferEnabled As Boolean, SiteCode As String, _
           SitePassword As String, WarehouseCode As String, WarehousePassword As String, WSEndpoint As String, SiteFolder As String)

        _ProductUpdate = False
        _VendMachineUpdate = False
        _SiteCode = SiteCode
        _SitePassword = SitePassword
        _WarehouseCode = WarehouseCode
        _WarehousePassword = WarehousePassword
        _WSEndpoint = WSEndpoint
        _SiteFolder = SiteFolder
        If WebserviceFileTransferEnabled Then
            _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice
        Else
            _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS
        End If
        _SiteEmailcode = SiteEmailCode
        _LockdownTranserWSEndpoint = LockdownTranserWSEndpoint
        _AccessToken = AccessToken
        _MyEmailCode = MyEmailCode
    End Sub
    ''' <summary>
    ''' Site-file setup with proxy settings and the last transfer date.
    ''' </summary>
    Sub New(MyEmailCode As String, LockdownTranserWSEndpoint As String, AccessToken As String, SiteEmailCode As String, WebserviceFileTransferEnabled As Boolean, SiteCode As String, SitePassword As String, WarehouseCode As String, WarehousePassword As String, WSEndpoint As String, SiteFolder As String, ProxyServer As String, ProxyPort As String, ProxyUser As String, ProxyPassword As String, ProxyDomain As String, LastTransferDate As Date)
        _ProductUpdate = False
        _VendMachineUpdate = False
        _SiteCode = SiteCode
        _SitePassword = SitePassword
        _WarehouseCode = WarehouseCode
        _WarehousePassword = WarehousePassword
        _WSEndpoint = WSEndpoint
        _SiteFolder = SiteFolder
        _ProxyServer = ProxyServer
        _ProxyPort = ProxyPort
        _ProxyUser = ProxyUser
        _ProxyPassword = ProxyPassword
        _ProxyDomain = ProxyDomain
        _LastTransferDate = LastTransferDate
        If WebserviceFileTransferEnabled Then
            _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice
        Else
            _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS
        End If
        _SiteEmailcode = SiteEmailCode
        _LockdownTranserWSEndpoint = LockdownTranserWSEndpoint
        _AccessToken = AccessToken
        _MyEmailCode = MyEmailCode
    End Sub
#End Region

#Region "Delegates"
    ''' <summary>
    ''' All events are raised on the thread that runs the job, so handlers that touch UI must
    ''' marshal themselves.
    ''' </summary>
    Public Delegate Sub TransferCompleteEventHandler(ByVal Success As Boolean, ByVal Message As String, LastTransferDate As String)
    Public Event TransferComplete As TransferCompleteEventHandler
    Public Delegate Sub UpgradeCompleteEventHandler(ByVal UpgradeSuccess As Boolean, ByVal Message As String)
    Public Event UpgradeComplete As UpgradeCompleteEventHandler
    Public Delegate Sub UpgradeRequiredEventHandler(ByVal UpgradeRequired As Boolean)
    Public Event UpgradeRequired As UpgradeRequiredEventHandler
    Public Delegate Sub ProductsDownloadedEventHandler(ByVal SiteCode As String, LastTransferDate As Date)
    Public Event ProductsDownloaded As ProductsDownloadedEventHandler
    Public Delegate Sub VendorProductsDownloadedEventHandler(LastTransferDate As Date)
    Public Event VendorProductsDownloaded As VendorProductsDownloadedEventHandler
    Public Delegate Sub CreditReasonsDownloadedEventHandler(ByVal SiteCode As String, LastTransferDate As Date)
    Public Event CreditReasonsDownloaded As CreditReasonsDownloadedEventHandler
    Public Delegate Sub VendingMachinesDownloadedEventHandler(ByVal SiteCode As String, LastTransferDate As Date)
    Public Event VendingMachinesDownloaded As VendingMachinesDownloadedEventHandler
    ''' <summary>
    ''' Carries both the Success flag and the raw TransferReturn, so a listener can tell which
    ''' non-success code came back.
    ''' </summary>
    Public Delegate Sub UploadCompleteEventHandler(ByVal Success As Boolean, ByVal Message As String, ByVal TransferID As Integer, TransferResult As WebServices.TransferReturn)
    Public Event UploadComplete As UploadCompleteEventHandler
#End Region

#Region "Interfaces"
#End Region

#Region "Properties"
    ''' <summary>
    ''' True once SiteFileTransfer has seen a products file; assigning the property, with any value,
    ''' clears it to False.
    ''' </summary>
    Public Property ProductUpdate() As Boolean
        Get
            Return _ProductUpdate
        End Get
        Set(ByVal value As Boolean)
            _ProductUpdate = False
        End Set
    End Property
    ''' <summary>
    ''' True once SiteFileTransfer has seen a vending-machines file; assigning the property, with
    ''' any value, clears it to False.
    ''' </summary>
    Public Property VendMachineUpdate() As Boolean
        Get
            Return _VendMachineUpdate
        End Get
        Set(ByVal value As Boolean)
            _VendMachineUpdate = False
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Reconfigures an existing instance for one upload and must precede FileUpload, because the
    ''' file name, transfer type and ID are set nowhere else. Proxy fields and _Details are left as
    ''' the constructor set them.
    ''' </summary>
    Sub PrepFileUpload(MyEmailCode As String, LockdownTranserWSEndpoint As String, AccessToken As String, SiteEmailCode As String, WebserviceFileTransferEnabled As Boolean, WarehouseCode As String, WarehousePassword As String, SitePassword As String, SiteCode As String, FileName As String, _
                           WSEndpoint As String, Type As WebServices.FileTransferType, TransferID As Integer)
        _WarehouseCode = WarehouseCode
        _WarehousePassword = WarehousePassword
        _SiteCode = SiteCode
        _SitePassword = SitePassword
        _UploadFileName = FileName
        _TransferType = Type
        _WSEndpoint = WSEndpoint
        _TransferID = TransferID
        If WebserviceFileTransferEnabled Then
            _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice
        Else
            _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS
        End If
        _SiteEmailcode = SiteEmailCode
        _LockdownTranserWSEndpoint = LockdownTranserWSEndpoint
        _AccessToken = AccessToken
        _MyEmailCode = MyEmailCode
    End Sub

    ''' <summary>
    ''' Visits each customer entry, points the shared WebServices object at that customer's remote
    ''' folder and calls GetFiles for orders. It builds a comma-separated list of EntityID values
    ''' for customers that returned at least one file. For example, entries 5, 7 and 9 where only 5
    ''' and 9 return files give "5,9". A failing entry is logged and raises TransferComplete(False)
    ''' but does not stop the loop, so listeners can receive several failure events before the final
    ''' TransferComplete(True, list).
    ''' </summary>
    Sub OrderDownload(ByVal state As Object)
        Dim d As CustomerDetail
        Dim fileList As String() = Nothing
        Dim cbFirst As Boolean
        Dim webserv As WebServices
        Dim cbList As String
        Try
            ' Or evaluates both sides, which only compares references here; the site code is
            ' required only in LOFTS mode.
            If _Details Is Nothing Or _
              (_FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS And _SiteCode Is Nothing) Then
                Throw New Exception("All Parameters not specified for OrderDownload")
            End If

            webserv = New WebServices(_MyEmailCode, _LockdownTranserWSEndpoint, _AccessToken, _SiteEmailcode, _FileTransferMethod, _SitePassword, _WarehouseCode, _WarehousePassword, _WSEndpoint, _CustomerImportFolder, _ProxyServer, _ProxyPort, _ProxyUser, _ProxyPassword, _ProxyDomain)
            cbList = ""
            ' This is only the starting site; it is replaced for every customer below.
            If _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice Then
                webserv.UpdateSite(_SiteEmailcode)
            ElseIf _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS Then
                webserv.UpdateSite(_SiteCode)
            End If
            For Each d In _Details
                Try
                    ' A customer handled through LOFTS, either because the whole job is LOFTS or
                    ' because the entry opts out of webservice transfer, needs a Code. A
                    ' webservice customer needs a WebPackEmailCode. An empty value skips the
                    ' entry, while a Nothing value throws on Length and is handled by the inner
                    ' Catch.
                    If _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS Or d.WebserviceFileTransfer = False Then
                        If d.Code.Length <= 0 Then
                            Continue For
                        End If
                    ElseIf _FileTransferMethod <> WebServices.FileTransferMethodEnum.Webservice OrElse d.WebPackEmailCode.Length <= 0 Then
                        Continue For
                    End If

                    ' The method is switched on the shared object per customer, so mixed LOFTS and
                    ' webservice entries run in one pass.
                    If _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice And d.WebserviceFileTransfer = True Then
                        webserv.FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice
                        webserv.UpdateSite(d.WebPackEmailCode)
                    Else
                        webserv.FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS
                        webserv.UpdateSite(d.Code)
                    End If

                    'Need to specify web if the download naming method is .web grab the download files path
                    If d.ExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV11 OrElse d.ExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV12 Then
                        ' V11/V12 formats read from a folder with "-Web" appended, for example
                        ' code "ABC" becomes "ABC-Web". A customer that falls back to LOFTS while
                        ' the job runs in Webservice mode matches neither branch and keeps its
                        ' plain code.
                        If _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice And d.WebserviceFileTransfer = True Then
                            webserv.UpdateSite(d.WebPackEmailCode & "-Web")
                        ElseIf _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS Then
                            webserv.UpdateSite(d.Code & "-Web")
                        End If
                    End If
                    'Get ctlr-base files
                    If _FileTransferMethod = WebServices.FileTransferMethodEnum.Webservice And d.WebserviceFileTransfer = True Then
                        fileList = webserv.GetFiles(d.WebPackEmailCode, d.Code, WebServices.FileTransferType.DownloadOrders)
                    Else
                        fileList = webserv.GetFiles(d.Code, d.Code, WebServices.FileTransferType.DownloadOrders)
                    End If

                    ' A Nothing or empty result leaves the customer out of the list.
                    If Not fileList Is Nothing Then
                        If fileList.Length > 0 Then
                            ' cbFirst starts False, so the first ID gets no leading comma and
                            ' every later one does.
                            If cbFirst Then
                                cbList += ","
                            End If

                            cbList &= d.EntityID
                            cbFirst = True
                        End If
                    End If
                Catch ex As Exception
                    LogToLog4Net(String.Format("ERROR! continuing to process next detail.{0} {1}", ex.Message, ex.StackTrace), EventLogType.Error, _
                                    New LogWrapper(Me.GetType))
                    RaiseEvent TransferComplete(False, ex.Message, _LastTransferDate)
                End Try
            Next

            ' Success is reported even if some entries failed; the list then holds only the
            ' customers whose GetFiles call returned files.
            RaiseEvent TransferComplete(True, cbList, _LastTransferDate)
        Catch ex As Exception
            RaiseEvent TransferComplete(False, ex.Message, _LastTransferDate)
        End Try
    End Sub
    ''' <summary>
    ''' Compares the server's last upgrade date for the site with the creation time of Lockdown.exe
    ''' in the current directory. An older server date raises UpgradeRequired(False); otherwise
    ''' UpgradeDownload runs on the same thread and raises UpgradeComplete itself. If Lockdown.exe
    ''' is absent, GetCreationTime returns the earliest file time, so the check falls through to the
    ''' download.
    ''' </summary>
    Sub CheckForUpgrade(ByVal state As Object)
        ' Created outside the Try, so an exception from this constructor reaches the caller
        ' instead of raising UpgradeComplete.
        Dim web As New WebServices(_MyEmailCode, _LockdownTranserWSEndpoint, _AccessToken, _SiteEmailcode, _FileTransferMethod, _SitePassword, _WarehouseCode, _WarehousePassword, _WSEndpoint, _SharedFolder, _UpgradeFolder, _TempUpgradeFolder, _ProxyServer, _ProxyPort, _ProxyUser, _ProxyPassword, _ProxyDomain)
        Dim SoftwareDate As DateTime

        Try
            SoftwareDate = web.LastUpgradeDate(_SiteCode)

            If SoftwareDate < IO.File.GetCreationTime(IO.Path.Combine(Environment.CurrentDirectory, "Lockdown.exe")) Then
                RaiseEvent UpgradeRequired(False)
            Else
                UpgradeDownload(Nothing)
            End If
        Catch ex As Exception
            RaiseEvent UpgradeComplete(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works in two stages so a bad download does not wipe the current upgrade. It empties the temp
    ''' folder and asks GetFiles for upgrade files. Only when at least one name comes back does it
    ''' empty the upgrade folder and copy everything in the temp folder into it. If nothing is
    ''' returned, the upgrade folder is left untouched.
    ''' </summary>
    Sub UpgradeDownload(ByVal state As Object)
        Dim webserv As WebServices
        Try

            ' All three values are needed: the two folders for the clear-and-copy steps and the
            ' site code for the server call.
            If _TempUpgradeFolder Is Nothing Or _UpgradeFolder Is Nothing Or _SiteCode Is Nothing Then
                Throw New Exception("All Parameters for Upgrade Download not specified")
            End If

            webserv = New WebServices(_MyEmailCode, _LockdownTranserWSEndpoint, _AccessToken, _SiteEmailcode, _FileTransferMethod, _SitePassword, _WarehouseCode, _WarehousePassword, _WSEndpoint, _SharedFolder, _UpgradeFolder, _TempUpgradeFolder, _ProxyServer, _ProxyPort, _ProxyUser, _ProxyPassword, _ProxyDomain)


            Dim files() As String
            Dim counter As Integer = 0
            Dim file As String

            Dim UpgradeTempDir As IO.DirectoryInfo
            Dim UpgradeFiles() As IO.FileInfo
            Dim UpgradeFile As IO.FileInfo

            'Clear the directory's contents
            If IO.Directory.Exists(_TempUpgradeFolder) Then
                ' Directory.GetFiles lists files only, so subfolders of the temp folder survive
                ' this clearing.
                files = IO.Directory.GetFiles(_TempUpgradeFolder)
                For Each file In files
                    IO.File.Delete(file)
                Next
            Else
                IO.Directory.CreateDirectory(_TempUpgradeFolder)
            End If

            'Get upgrade files
            files = webserv.GetFiles(_SiteCode, _SiteCode, WebServices.FileTransferType.DownloadUpgrade)
            If files IsNot Nothing Then
                If files.Length > 0 Then
                    'Clear Upgrade Folders
                    If IO.Directory.Exists(_UpgradeFolder) Then
                        ' Emptying the folder first lets File.Copy below run without overwrite,
                        ' since no name can already exist.
                        files = IO.Directory.GetFiles(_UpgradeFolder)
                        For Each file In files
                            IO.File.Delete(file)
                        Next
                    Else
                        IO.Directory.CreateDirectory(_UpgradeFolder)
                    End If

                    'Copy files from temp directory to the upgrade directory
                    UpgradeTempDir = New IO.DirectoryInfo(_TempUpgradeFolder)
                    ' Copies whatever is in the temp folder after GetFiles, not just the names
                    ' GetFiles returned.
                    UpgradeFiles = UpgradeTempDir.GetFiles()

                    For Each UpgradeFile In UpgradeFiles
                        IO.File.Copy(UpgradeFile.FullName, IO.Path.Combine(_UpgradeFolder, UpgradeFile.Name))
                    Next
                End If
            End If
            ' counter is still 0 here, so success is reported whenever no step threw, including
            ' when the server returned no files.
            If counter <> -1 Then RaiseEvent UpgradeComplete(True, "")
        Catch ex As Exception
            RaiseEvent UpgradeComplete(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asks GetFiles for the site's product downloads and raises one event per recognised file
    ''' name, compared case-insensitively, so "products.csv" matches. Names that are not listed are
    ''' ignored. TransferComplete(True, "") follows whether or not any file matched.
    ''' </summary>
    Sub SiteFileTransfer(ByVal state As Object)
        Try

            Dim web As New WebServices(_MyEmailCode, _LockdownTranserWSEndpoint, _AccessToken, _SiteEmailcode, _FileTransferMethod, _SitePassword, _WarehouseCode, _WarehousePassword, _WSEndpoint, _SiteFolder, _ProxyServer, _ProxyPort, _ProxyUser, _ProxyPassword, _ProxyDomain)
            ' The WebServices object is built before this check, so a constructor failure and a
            ' missing site code both end in TransferComplete(False).
            If _SiteCode Is Nothing Then
                Throw New Exception("All Parameters not specified for SiteFileTransfer")
            End If
            Dim files() As String
            Dim counter As Integer = 0
            Dim file As String
            files = web.GetFiles(_SiteCode, _SiteCode, WebServices.FileTransferType.DownloadProducts)
            If files IsNot Nothing Then
                If files.Length > 0 Then
                    For Each file In files
                        Select Case file.ToUpper
                            Case "PRODUCTS.CSV"
                                RaiseEvent ProductsDownloaded(_SiteCode, _LastTransferDate)
                                ' The flag is set after the event, so a handler that reads
                                ' ProductUpdate during ProductsDownloaded still sees the earlier
                                ' value.
                                _ProductUpdate = True
                            Case "VENDORPRODUCTS.CSV"
                                RaiseEvent VendorProductsDownloaded(_LastTransferDate)
                            Case "CREDITREASONS.CSV"
                                RaiseEvent CreditReasonsDownloaded(_SiteCode, _LastTransferDate)
                            Case "VENDINGMACHINES.CSV"
                                RaiseEvent VendingMachinesDownloaded(_SiteCode, _LastTransferDate)
                                ' Same ordering as the products flag: the handler runs before
                                ' VendMachineUpdate becomes True.
                                _VendMachineUpdate = True
                        End Select
                    Next
                End If
            End If
            RaiseEvent TransferComplete(True, "", _LastTransferDate)
        Catch ex As Exception
            RaiseEvent TransferComplete(False, ex.Message, _LastTransferDate)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a WebServices object for the site folder and calls GetFileList; any exception on the
    ''' way is reported as TransferComplete(False).
    ''' </summary>
    Sub VendorProductTransfer(ByVal state As Object)
        Try
            Dim web As New WebServices(_MyEmailCode, _LockdownTranserWSEndpoint, _AccessToken, _SiteEmailcode, _FileTransferMethod, _SitePassword, _WarehouseCode, _WarehousePassword, _WSEndpoint, _SiteFolder, _ProxyServer, _ProxyPort, _ProxyUser, _ProxyPassword, _ProxyDomain)
            Dim files() As String
            Dim counter As Integer = 0
            Dim file As String
            files = web.GetFileList()
        Catch ex As Exception
            RaiseEvent TransferComplete(False, ex.Message, _LastTransferDate)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the file named by PrepFileUpload and always ends in exactly one UploadComplete event,
    ''' from either the normal path or the Catch.
    ''' </summary>
    Sub FileUpload(ByVal state As Object)
        LogToLog4Net("Entered file upload.", EventLogType.Debug, New LogWrapper(Me.GetType))

        Try
            ' No folder is passed here, unlike the download jobs.
            Dim web As New WebServices(_MyEmailCode, _LockdownTranserWSEndpoint, _AccessToken, _SiteEmailcode, _FileTransferMethod, _SitePassword, _WarehouseCode, _WarehousePassword, _WSEndpoint, _ProxyServer, _ProxyPort, _ProxyUser, _ProxyPassword, _ProxyDomain)
            Dim logError As String = Nothing
            Dim success As WebServices.TransferReturn
            Dim securestring As String

            Dim myFileTransferFlag = ""
            Dim transferSuccess As Boolean = False

            ' LOFTS uploads address the site code. Webservice uploads address the site email code,
            ' with "-Web" appended when the site code ends in "-web" after trimming and ignoring
            ' case. For example, a site code of " abc-WEB " gives the email code plus "-Web". A
            ' Nothing site code in Webservice mode throws here and ends in the Catch below.
            If _FileTransferMethod = WebServices.FileTransferMethodEnum.LOFTS Then
                myFileTransferFlag = _SiteCode
            Else
                If (_SiteCode.ToLower.Trim.EndsWith("-web")) Then
                    myFileTransferFlag = _SiteEmailcode & "-Web"
                Else
                    myFileTransferFlag = _SiteEmailcode
                End If
            End If

            success = web.UploadFile(_UploadFileName, myFileTransferFlag, _TransferType, logError)
            ' Only Success counts as a successful transfer; every other TransferReturn is reported
            ' as failure, with the raw value passed through.
            If success = WebServices.TransferReturn.Success Then
                transferSuccess = True
            Else
                transferSuccess = False
            End If
            LogToLog4Net("UploadComplete event with results: Success(" & transferSuccess.ToString & ")", EventLogType.Debug, New LogWrapper(Me.GetType))

            ' The message passed to listeners is never Nothing; an empty string means UploadFile
            ' left no error text.
            If logError Is Nothing Then
                logError = ""
            End If

            RaiseEvent UploadComplete(transferSuccess, logError, _TransferID, success)

        Catch ex As Exception
            LogToLog4Net("UploadComplete event in exception handler.", EventLogType.Debug, New LogWrapper(Me.GetType))
            ' GenericError stands in for the transfer result because UploadFile either did not run
            ' or did not return.
            RaiseEvent UploadComplete(False, ex.Message, _TransferID, WebServices.TransferReturn.GenericError)
        End Try
    End Sub
#End Region
End Class
