' Collects this station's connection settings, stores them in GlobalSettings.StationConfig,
' prepares the shared folder and the TFSites database, and can fill the fields from a UDP reply.
' On load, the form fills the fields and makes a fresh GUID. It then registers a handler for
' "LDSRVRESP" packets and listens on UDP port 24544. Auto-fill broadcasts an "LDSRVPROBE" carrying
' that GUID and starts a timeout timer. A matching reply or the timer then calls ReceivedResponse,
' which disposes the timer and restores the button. Save writes the settings, provisions or tests
' the database, and then runs DBUpdate with a config.ini path.
Imports System.Threading
Imports NetworkCommsDotNet
Imports System.Net
Imports NetworkCommsDotNet.Connections
Imports NetworkCommsDotNet.Connections.UDP
Imports System.Net.Sockets
Imports libLockdown
Imports libLockdown.Globals
Imports System.IO
Public Class frmStationConfig
    ''' <summary>
    ''' Timeout for auto-fill, created with a 10000 ms due time and period, so it keeps firing until
    ''' ReceivedResponse or form closing disposes it.
    ''' </summary>
    Dim _AutoConfigTimer As System.Threading.Timer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.Icon = My.Resources.LockIcon

    End Sub

    ''' <summary>
    ''' Closes without writing any field into StationConfig.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        MsgBox("The software cannot run without a proper system configuration.  You will be given an opportunity to configure this station the next time the software is started.", MsgBoxStyle.Information)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fields are copied into the shared StationConfig before any disk or database work, so
    ''' DBConnectString and ServerDatabaseFolder below already see the new values.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Cursor.Current = Cursors.WaitCursor

        GlobalSettings.StationConfig.ServerName = txtServerName.Text
        GlobalSettings.StationConfig.StationConfigSharedFolder = txtSharedFolder.Text
        GlobalSettings.StationConfig.SharedFolderLocal = txtSharedFolderLocal.Text
        GlobalSettings.StationConfig.SQLInstanceName = txtSQLInstance.Text
        GlobalSettings.StationConfig.SQLUser = txtSQLUser.Text

        ' A blank or whitespace-only password box keeps the stored SQL password instead of
        ' clearing it.
        If txtSQLPassword.Text.Trim().Length > 0 Then
            GlobalSettings.StationConfig.SQLPassword = txtSQLPassword.Text
        End If

        If GlobalSettings.StationConfig.ServerSharedFolder.Length < 1 Then
            GlobalSettings.StationConfig.ServerSharedFolder = GlobalSettings.StationConfig.StationConfigSharedFolder
        End If

        If GlobalSettings.StationConfig.SharedFolderLocal.Length < 1 Then
            GlobalSettings.StationConfig.SharedFolderLocal = GlobalSettings.StationConfig.StationConfigSharedFolder
        End If

        ' This form always saves the station as a non-server.
        GlobalSettings.StationConfig.IsServer = False
        GlobalSettings.StationConfig.AllowSharedFolders = chkAllowSharedFolders.Checked

        Dim pDatabaseRestore As Boolean

        Dim DirectoryInfo As System.IO.DirectoryInfo
        Dim DirectoryInfoDatabase As System.IO.DirectoryInfo

        DirectoryInfo = New DirectoryInfo(GlobalSettings.StationConfig.StationConfigSharedFolder)

        Dim strServerFolder As String

        ' Trimmed, case-insensitive match: a server name of "lab-pc " on machine "LAB-PC" counts
        ' as local and uses the full local path; any other name requires the typed server shared
        ' folder.
        If Not GlobalSettings.StationConfig.ServerName.Trim().ToUpper() = System.Environment.MachineName.Trim().ToUpper() Then
            strServerFolder = Me.txtServerSharedFolder.Text
            If strServerFolder.Trim().Length < 1 Then
                Throw New Exception("The server shared folder must be specified.")
            End If
        Else
            strServerFolder = DirectoryInfo.FullName
        End If

        GlobalSettings.StationConfig.ServerSharedFolder = strServerFolder

        If Not DirectoryInfo.Exists Then
            DirectoryInfo.Create()
        End If

        ' A subfolder named Database, in any letter case, means the files were already
        ' provisioned, so only a connection test is run; otherwise blank files are copied and
        ' attached.
        pDatabaseRestore = False
        For Each DirectoryInfoDatabase In DirectoryInfo.GetDirectories
            If DirectoryInfoDatabase.Name.Trim().ToUpper() = "DATABASE" Then
                pDatabaseRestore = True
                Exit For
            End If
        Next

        If Not pDatabaseRestore Then

            Dim pStationDatabaseFolder As String
            pStationDatabaseFolder = GlobalSettings.StationConfig.StationConfigSharedFolder & "\Database"
            DirectoryInfo.CreateSubdirectory("Database")

            Dim pFileInfoMDF As FileInfo
            Dim pFileInfoLDF As FileInfo

            ' Blank files are read from the current working directory; CopyTo without overwrite
            ' throws if TFSites.mdf or .ldf already exist in the target.
            pFileInfoMDF = New FileInfo(System.Environment.CurrentDirectory & "\TFSitesBlank.mdf")
            pFileInfoMDF.CopyTo(pStationDatabaseFolder & "\TFSites.mdf")
            pFileInfoLDF = New FileInfo(System.Environment.CurrentDirectory & "\TFSitesBlank.ldf")
            pFileInfoLDF.CopyTo(pStationDatabaseFolder & "\TFSites.ldf")

            Dim pReply As Boolean = False
            Dim Reply As String = String.Empty
            Try
                Dim db As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER, GlobalSettings.StationConfig.DBConnectString())
                ' Attach is given paths under ServerDatabaseFolder, not pStationDatabaseFolder
                ' where the files were just copied, so both must name the same folder for SQL
                ' Server to find them.
                db.Attach("TFSites", GlobalSettings.StationConfig.ServerDatabaseFolder & "\TFSites.mdf", GlobalSettings.StationConfig.ServerDatabaseFolder & "\TFSites.ldf")
            Catch ex As Data.SqlClient.SqlException
                ' If any error in the SqlException has number 18456, a new SQL password is set and
                ' the attach is retried once with a fresh connection string; other SQL errors are
                ' rethrown.
                For Each Err As System.Data.SqlClient.SqlError In ex.Errors
                    If Err.Number = 18456 Then
                        pReply = True
                        Exit For
                    End If
                Next
                If pReply Then
                    libLockdown.Globals.GlobalSettings.StationConfig.SetNewSqlPassword()
                    Dim db As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER, GlobalSettings.StationConfig.DBConnectString())
                    db.Attach("TFSites", GlobalSettings.StationConfig.ServerDatabaseFolder & "\TFSites.mdf", GlobalSettings.StationConfig.ServerDatabaseFolder & "\TFSites.ldf")
                Else
                    Throw ex
                End If
            Finally
                ' Runs after success, retry or failure alike; if the existence query itself fails,
                ' pExists stays False.
                Dim pExists As Boolean = False
                Try
                    Dim db As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER, GlobalSettings.StationConfig.DBConnectString())
                    pExists = db.GetDatabaseExists("TFSites")
                Catch ex As Exception

                End Try
                Try
                    ' When TFSites is not on the server, Database is renamed with a ".Backup_"
                    ' month-day-year_hour-minute-second suffix, so the next save finds no Database
                    ' folder and provisions again; rename errors are ignored.
                    If pExists = False Then
                        Dim pFolder As New DirectoryInfo(IO.Path.Combine(DirectoryInfo.FullName, "Database"))
                        Rename(pFolder.FullName, pFolder.FullName & ".Backup_" & Date.Now.ToString("MMddyyyy_HHmmss"))
                    End If
                Catch ex As Exception

                End Try

            End Try

        Else

            ' Existing files: only connectivity is checked, with the same single password reset
            ' and retry.
            Try
                Dim db As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER, GlobalSettings.StationConfig.DBConnectString())
                db.TestConnection()
            Catch ex As Data.SqlClient.SqlException
                Dim pFailed As Boolean = False
                For Each Err As System.Data.SqlClient.SqlError In ex.Errors
                    If Err.Number = 18456 Then
                        pFailed = True
                        Exit For
                    End If
                Next
                If pFailed Then
                    libLockdown.Globals.GlobalSettings.StationConfig.SetNewSqlPassword()
                    Dim db As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER, GlobalSettings.StationConfig.DBConnectString())
                    db.TestConnection()
                Else
                    Throw ex
                End If
            End Try
        End If

        Dim pFileInfo As System.IO.FileInfo
        ' config.ini is taken from the parent of the executable's folder, for example
        ' C:\App\config.ini when the exe runs from C:\App\bin.
        pFileInfo = New FileInfo(Process.GetCurrentProcess().MainModule.FileName)
        Dim pDI As DirectoryInfo
        pDI = pFileInfo.Directory

        Dim pFileINI As FileInfo
        pFileINI = New FileInfo(IO.Path.Combine(pDI.Parent.FullName, "config.ini"))

        GlobalSettings.StationConfig.DBUpdate(pFileINI.FullName)

        Cursor.Current = Cursors.Default

        ' Reached only when every step above succeeded; an exception leaves the form open.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Three folder boxes start at C:\Lockdown whatever is stored. The GUID is made before
    ''' StartCommunication so replies to this form's probes can be told apart.
    ''' </summary>
    Private Sub frmStationConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtServerName.Text = GlobalSettings.StationConfig.ServerName
        txtSharedFolder.Text = "C:\Lockdown"
        txtServerSharedFolder.Text = "C:\Lockdown"
        txtSharedFolderLocal.Text = "C:\Lockdown"
        txtSQLInstance.Text = GlobalSettings.StationConfig.SQLInstanceName
        txtSQLUser.Text = GlobalSettings.StationConfig.SQLUser

        chkAllowSharedFolders.Checked = GlobalSettings.StationConfig.AllowSharedFolders
        _UDPGUID = Guid.NewGuid()
        StartCommunication()

    End Sub

    Private Sub cmdSharedFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSharedFolder.Click

        Dim pPath As String
        ' An empty returned path leaves the current text unchanged.
        pPath = FolderBrowserDialogPath("Select your shared folder.", "C:\Lockdown")
        If Not pPath = "" Then
            Me.txtSharedFolder.Text = pPath
        End If

    End Sub

    ''' <summary>
    ''' One-way reveal: the link hides itself and nothing hides the SQL fields again.
    ''' </summary>
    Private Sub lblAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAdvanced.Click

        lblAdvanced.Visible = False
        lblInstanceName.Visible = True
        txtSQLInstance.Visible = True
        lblSQLPassword.Visible = True
        txtSQLPassword.Visible = True
        lblSQLUser.Visible = True
        txtSQLUser.Visible = True

    End Sub

    Private Sub txtServerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtServerName.Leave
        ' A case-sensitive comparison, unlike the one in cmdSave_Click. For a remote server with
        ' sharing allowed, it proposes \\server\Lockdown, for example \\SRV1\Lockdown.
        If Not Me.txtServerName.Text = System.Environment.MachineName Then
            If Me.chkAllowSharedFolders.Checked Then
                Me.txtSharedFolder.Text = "\\" & Me.txtServerName.Text & "\Lockdown"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Signature matches ReceivedResponse so it can be marshalled to the UI thread with Invoke.
    ''' </summary>
    Private Delegate Sub DelStopListener(ByVal IsError As Boolean, ByVal ErrorString As String)

    ''' <summary>
    ''' Runs on a thread-pool thread; ReceivedResponse marshals itself to the UI thread and shows
    ''' "Timeout".
    ''' </summary>
    Private Sub AutoConfigTimer_Tick(ByVal sender As Object)
        ReceivedResponse(True, "Timeout")
    End Sub

    ''' <summary>
    ''' Listeners returned by StartListening; the count check keeps repeated StartCommunication
    ''' calls from binding the port again.
    ''' </summary>
    Private _Listeners As New List(Of ConnectionListenerBase)
    Private _UDPGUID As Guid

    Public Sub StartCommunication()
        Try
            ' Reply fields split on '|': 0 GUID, 1 server shared folder, 2 local shared folder, 3
            ' server name, 4 encrypted SQL password, 5 SQL instance, 6 shared folder path for
            ' other stations, 7 allow-shared-folders flag. Fewer fields throw when indexed.
            NetworkComms.AppendGlobalIncomingPacketHandler(Of String)("LDSRVRESP", _
                  Sub(pPacketHeader As PacketHeader, pConnection As Connection, incomingString As String)

                      ' The packet arrives on a network thread; Invoke runs the UI updates on the
                      ' form's thread and waits, so the log line below follows them.
                      Me.Invoke(New MethodInvoker(Sub()

                                                      Dim pSplit() As String
                                                      pSplit = incomingString.Split("|"c)

                                                      ' Replies to probes from another form or station
                                                      ' carry a different GUID and are ignored.
                                                      If pSplit(0) = _UDPGUID.ToString Then

                                                          ' CBool accepts strings such as "True" or "False";
                                                          ' any other text throws inside the invoked block.
                                                          Me.chkAllowSharedFolders.Checked = CBool(pSplit(7))

                                                          If Me.chkAllowSharedFolders.Checked Then
                                                              Me.txtServerSharedFolder.Text = pSplit(1)
                                                              Me.txtSharedFolderLocal.Text = pSplit(2)

                                                              ' Uses the server name still in the box, before
                                                              ' field 3 replaces it below, to choose between the
                                                              ' remote path and the server's own folder.
                                                              If Not Me.txtServerName.Text = Environment.MachineName Then
                                                                  Me.txtSharedFolder.Text = pSplit(6)
                                                              Else
                                                                  Me.txtSharedFolder.Text = pSplit(1)
                                                              End If
                                                          End If

                                                          Me.txtServerName.Text = pSplit(3)
                                                          Me.txtSQLPassword.Text = Encryption.Decrypt(pSplit(4), "ENCRYPTION_KEY_PLACEHOLDER")
                                                          Me.txtSQLInstance.Text = pSplit(5)

                                                          ' If field 6 is missing or unreachable, Explorer is
                                                          ' opened at the quoted \\server path and awaited.
                                                          ' The process then exits without saving, for example
                                                          ' with the argument "\\SRV1" for server SRV1.
                                                          Try
                                                              Dim DirServer As New DirectoryInfo(pSplit(6))
                                                              If Not DirServer.Exists Then
                                                                  Throw New Exception("Dir doesn't exist throwing exception.")
                                                              End If
                                                          Catch ex As Exception
                                                              MessageBox.Show("Access to shared folder is denied.  Please enter credentials then restart lockdown.")
                                                              Dim proc As New Process()
                                                              Dim ps As New ProcessStartInfo()
                                                              ps.FileName = "explorer.exe"
                                                              ps.Arguments = """\\" & pSplit(3).Replace("""", "") & """"
                                                              proc.StartInfo = ps
                                                              proc.Start()
                                                              proc.WaitForExit()
                                                              Environment.Exit(0)
                                                          End Try

                                                          ' Success stops the timeout and restores the button
                                                          ' and cursor without a message box.
                                                          ReceivedResponse(False, "Success")
                                                          Me.Refresh()
                                                      End If

                                                  End Sub))
                      LogToFile("Incoming Message from " & pConnection.ToString() & " " & pConnection.ConnectionInfo.LocalEndPoint.ToString & " " & pConnection.ConnectionInfo.RemoteEndPoint.ToString)

                  End Sub)

            If _Listeners.Count = 0 Then
                ' Listens on every interface at port 24544, the port the probe is broadcast to.
                _Listeners = Connection.StartListening(ConnectionType.UDP, New IPEndPoint(IPAddress.Any, 24544), False)
            End If

        Catch ex As Exception
            ' Reports the error on screen, then rethrows it to the caller, the Load handler.
            ReceivedResponse(True, ex.ToString())
            Throw
        End Try
    End Sub

    Private Sub cmdAutoFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAutoFill.Click

        Try

            ' Stays disabled until ReceivedResponse runs, from a reply or the timeout.
            cmdAutoFill.Enabled = False
            Cursor = Cursors.WaitCursor
            LogToFile("Sending Request For Config Information")
            ' The probe payload is "GUID|computer name", broadcast to every host on the local
            ' network at port 24544.
            UDPConnection.SendObject(Of Object)("LDSRVPROBE", _UDPGUID.ToString() & "|" & My.Computer.Name, New IPEndPoint(IPAddress.Broadcast, 24544))
            _AutoConfigTimer = New System.Threading.Timer(AddressOf AutoConfigTimer_Tick, Nothing, 10000, 10000)

        Catch ex As Exception
            LogToFile(ex.ToString)
        End Try

    End Sub

    Private Sub ReceivedResponse(ByVal IsError As Boolean, ByVal ErrorString As String)

        ' Called from the timer or network thread, it re-enters itself on the UI thread through
        ' DelStopListener.
        If Me.InvokeRequired Then
            Me.Invoke(New DelStopListener(AddressOf ReceivedResponse), New Object() {IsError, ErrorString})
        Else
            Try
                ' Disposing here prevents the repeating timer from reporting another timeout after
                ' a reply or the first tick.
                If Not _AutoConfigTimer Is Nothing Then
                    _AutoConfigTimer.Dispose()
                    _AutoConfigTimer = Nothing
                End If
            Catch ex As Exception
                LogToFile(ex.ToString)
            Finally
                cmdAutoFill.Enabled = True
                Cursor = Cursors.Default
                If IsError Then
                    MessageBox.Show(Me, ErrorString)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Stops every local listener, not only _Listeners, and removes the global handler so a later
    ''' form does not add a second one.
    ''' </summary>
    Private Sub frmStationConfig_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If Not _AutoConfigTimer Is Nothing Then
            _AutoConfigTimer.Dispose()
            _AutoConfigTimer = Nothing
        End If
        Connection.StopListening(Connection.AllExistingLocalListeners())
        NetworkComms.RemoveGlobalIncomingPacketHandler("LDSRVRESP")

    End Sub

    Private Sub LogToFile(ByVal Message As String)
        ' Each call writes to debug output and creates a new DiagnosticLog that writes to the
        ' current working directory.
        Debug.WriteLine("Test Message:  " & Message)
        Dim objDiagLog As DiagnosticLog
        objDiagLog = New DiagnosticLog(DiagnosticLog.Source.Lockdown, False)
        objDiagLog.LogFolder = Environment.CurrentDirectory
        objDiagLog.WriteEntry(Message)
    End Sub

End Class
