Module modStartup
    Private DatabaseInit As libLockdown.DatabaseInitializer
    Private ofrmSplash As frmSplash
    Private bRestartRequired As Boolean


    Private WithEvents _CurrAppDomain As System.AppDomain


    'global properties for modes of operation.
    Public _KioskMode As Boolean = False 'False means the user logs into the screen normally.
    'True means the system will run in kiosk mode and will not show the managment screen.  It's set with a commandline option.
    Public _OrderKioskMode As Boolean = False 'False means the user logs into the screen normally.
    'True means the system will run in order kiosk mode and will not show the managment screen.  It's set with a commandline option.
    Public _OrderVerifyKioskMode As Boolean = False 'False means the user logs into the screen normally.
    'True means the system will run in order verify kiosk mode and will not show the managment screen.  It's set with a commandline option.
    Public _JobAssignmentKioskMode As Boolean = False 'False means the user logs in normally.
    'True means the system will run in job assignment mode and will not show the management screen. It's set with a commandline option
    Public _AutoLogin As Boolean = False 'Auto Login True means comand line params were entered
    Public _LauncherUsed As Boolean = False

    Private _server As New Net.Sockets.TcpClient
    Private WithEvents _ReconnectTimer As New Timer
    Private _SplashTopMost As Boolean = True

    Enum ExitCodes
        Normal = 0
        Upgrade = 1
        Reload = 2
    End Enum

    Public ReadOnly Property LauncherUsed() As Boolean
        Get
            Return _LauncherUsed
        End Get
    End Property

    <STAThread()> _
    Public Function Main(ByVal CmdArgs() As String) As Integer


        Try

            ' The log config is read from the current directory, which is not always the exe
            ' folder. ConfigureAndWatch reapplies it when the file changes.
            Dim cPath As String = System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "log4net.xml")
            Dim logConfigFile As System.IO.FileInfo = New System.IO.FileInfo(cPath)
            log4net.Config.XmlConfigurator.ConfigureAndWatch(logConfigFile)

            'Handle the unhandled exceptions.
            _CurrAppDomain = AppDomain.CurrentDomain

            ' fix exchange server 2012 SSL crap.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls12

            ' This catches exceptions on the Windows Forms UI thread. Other threads reach
            ' UnhandledException through the WithEvents _CurrAppDomain.
            AddHandler Application.ThreadException, AddressOf UnhandledThreadException

            Dim strUserName As String = ""
            Dim strPassword As String = ""
            Dim strSite As String = ""
            Dim strKioskFilePath As String = ""
            ' -1 means no balance was given on the command line. It is passed to MaxBalance
            ' unchanged.
            Dim iMaxBalance As Decimal = -1

            'Check for kiosk flag and parse username and password
            If CmdArgs.Length > 0 Then
                Dim i As Integer

                ' Flags are not case-sensitive. A value option takes the next argument, even if
                ' that is another flag. A repeated option keeps its last value, and a missing
                ' value leaves the default.
                For i = 0 To UBound(CmdArgs)

                    If CmdArgs(i).ToUpper = "-USER" Then
                        If i + 1 <= UBound(CmdArgs) Then strUserName = CmdArgs(i + 1)
                    End If


                    If CmdArgs(i).ToUpper = "-PASSWORD" Then
                        If i + 1 <= UBound(CmdArgs) Then strPassword = CmdArgs(i + 1)
                    End If

                    If CmdArgs(i).ToUpper = "-ATM" Then
                        _KioskMode = True
                        If i + 1 <= UBound(CmdArgs) Then strKioskFilePath = CmdArgs(i + 1)

                        ' A non-numeric value, or one too large for Decimal, leaves iMaxBalance at
                        ' -1. The conversion error is swallowed.
                        Try
                            If i + 2 <= UBound(CmdArgs) Then
                                If IsNumeric(CmdArgs(i + 2)) Then
                                    iMaxBalance = CDec(CmdArgs(i + 2))
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                    End If

                    If CmdArgs(i).ToUpper = "-ORDERKIOSK" Then
                        _OrderKioskMode = True
                    End If

                    If CmdArgs(i).ToUpper = "-VERIFYKIOSK" Then
                        _OrderVerifyKioskMode = True
                    End If

                    If CmdArgs(i).ToUpper = "-JOBASSIGNKIOSK" Then
                        _JobAssignmentKioskMode = True
                    End If

                    If CmdArgs(i).ToUpper = "-SITE" Then
                        If i + 1 <= UBound(CmdArgs) Then strSite = CmdArgs(i + 1)
                    End If

                    If CmdArgs(i).ToUpper = "-SPLASHSINK" Then
                        _SplashTopMost = False
                    End If

                    If CmdArgs(i).ToUpper = "-LAUNCHER" Then
                        _LauncherUsed = True
                    End If

                Next

                ' Auto-login needs normal mode and all three of user, password and site to be
                ' non-empty.
                If _KioskMode = False AndAlso _OrderKioskMode = False AndAlso _OrderVerifyKioskMode = False AndAlso _JobAssignmentKioskMode = False AndAlso _
                    strUserName.Length > 0 AndAlso strPassword.Length > 0 AndAlso strSite.Length > 0 Then _AutoLogin = True


            End If

            ' The splash is only created in normal mode, so ofrmSplash is Nothing in every kiosk
            ' mode. Later splash uses sit only on normal-mode paths.
            If Not _KioskMode And Not _OrderKioskMode And Not _OrderVerifyKioskMode And Not _JobAssignmentKioskMode Then
                ofrmSplash = New frmSplash
                ' Centres on the primary working area. For example, width 1920 and splash 400 give
                ' Left = 960 - 200 = 760.
                ofrmSplash.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (ofrmSplash.Width / 2)
                ofrmSplash.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (ofrmSplash.Height / 2)
                ofrmSplash.TopMost = _SplashTopMost
                ofrmSplash.Show()
            End If

            'necessary so that splash displays as it takes a while to initialize and upgrade the database.
            Application.DoEvents()

            libLockdown.Globals.InitGlobalSettings()

            'set xceedFTP to a full version.
            Xceed.Ftp.Licenser.LicenseKey = "<XCEED_FTP_LICENSE_KEY>"

            'initialize the database
            DatabaseInit = New libLockdown.DatabaseInitializer

            AddHandler DatabaseInit.UpgradeMessage, AddressOf UpgradeMessage
            AddHandler DatabaseInit.UpgradeRestart, AddressOf UpgradeRestart

            ' If the first initialisation fails, the station config dialog runs, then
            ' initialisation is retried once. A second failure goes to the outer catches.
            Try
                DatabaseInit.InitializeForLogin()
            Catch ex As Exception
                'something went wrong in the initialization.  Run the Station configuration utility.
                Dim ofrm As New frmStationConfig
                ofrm.ShowDialog()
                DatabaseInit.InitializeForLogin()
            End Try

            'this .validconfig is set in initializeforlogin
            If libLockdown.Globals.GlobalSettings.StationConfig.ValidConfig = False Then
                ' Main never sets its return value, so this and every other path return exit code
                ' 0.
                Exit Function
            End If

            'check if lockdown licensing is needed
            Dim daysSinceTransfer As Integer = DateDiff(DateInterval.Day, _
               libLockdown.Globals.GlobalSettings.SiteOptions.LastTransferDate, _
               Date.Now)
            ' A transfer date in the future gives a negative count. It is forced high so the
            ' licence check below still runs.
            If daysSinceTransfer < 0 Then
                daysSinceTransfer = 99999
            End If

            'if not in Kiosk mode, check to see if a licence key is needed to run the software.
            'call only once every 30 days since last tranfer or last sun SQL maintenance job.
            If Not _KioskMode And Not _OrderKioskMode And Not _OrderVerifyKioskMode And Not _JobAssignmentKioskMode Then
                ' The licence is only checked when the last transfer is more than 30 days old.
                If daysSinceTransfer > 30 Then
                    Dim ALicense As New libLockdown.License
                    Dim licenseDays As Integer
                    If ALicense.ValidLicense(libLockdown.Globals.GlobalSettings.SiteOptions.SiteLicense, licenseDays) = False Then
                        'show license key entry screen.
                        Dim frmKey As New frmLicenseKey
                        frmKey.ShowDialog()
                        ' The second check reads the same SiteOptions.SiteLicense, so a key
                        ' entered in frmLicenseKey must land there to count.
                        If ALicense.ValidLicense(libLockdown.Globals.GlobalSettings.SiteOptions.SiteLicense, licenseDays) = False Then
                            'the entered license key is not valid.  Do not log into the system.
                            MsgBox("Invalid license.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                            Threading.Thread.Sleep(5000)  'sleep for 5 seconds so they can read the message.
                            ' This flag stops the main window at the branch below and also forces
                            ' Abort after the login dialog.
                            bRestartRequired = True
                        End If
                    End If


                    If licenseDays < 30 Then
                        'only show the warning a week and a day before expiration.
                        ofrmSplash.ShowLicenseDays(licenseDays)
                        ' Under auto-login the prompt is skipped, so an unattended start is not
                        ' held up.
                        If licenseDays < 7 And Not _AutoLogin Then
                            MsgBox("The Lockdown license is about to expire.  Contact technical support for a renewal license as soon as possible.", _
                                    MsgBoxStyle.Exclamation)
                        End If
                    End If


                End If
            End If

            ' Exit is called before any message loop runs, so Main just falls through and returns.
            If bRestartRequired Then
                Windows.Forms.Application.Exit()

            ElseIf _KioskMode Or _OrderKioskMode Or _OrderVerifyKioskMode Or _JobAssignmentKioskMode Then
                'for Kiosk mode, no action events are needed (at this time).
                'get a site ID to run in Kiosk mode on this machine. If the site in the registry was deleted or marked inactive, a default site will be chosen.

                '4/17/08 -  Handle site name from commandline for assset laundry
                Dim iSites As New libLockdown.SiteList
                Dim lSite As libLockdown.Site
                iSites.DBFind(libLockdown.SiteList.DBFindEnum.ByName, strSite)
                If iSites.Count > 0 Then
                    For Each lSite In iSites
                        If lSite.SiteID = libLockdown.Globals.GlobalSettings.SiteOptions.DefaultSiteID Then
                            Exit For
                        End If
                    Next
                    'if GlobalSettings.StationConfig.DefaultSiteID is not a site then use the first active (inactive sites have false login)
                    'sucessful login should never be logged on a machine that the operator is not physically paying attention to.
                    If lSite.SiteID <> libLockdown.Globals.GlobalSettings.SiteOptions.DefaultSiteID Then
                        For Each lSite In iSites
                            If lSite.IsActive Then Exit For
                        Next
                    End If
                End If

                ' lSite is still Nothing when DBFind found no site by that name. The program then
                ' ends without a window.
                If lSite Is Nothing Then
                    'no site could be found.  Run in configuration mode.
                    Windows.Forms.Application.Exit()
                Else

                    'Initialise site and login user
                    Try
                        DatabaseInit.InitializeSite(lSite, libLockdown.Update.ProcessTypes.Lockdown, strUserName)
                    Catch ex As libLockdown.DatabaseConnectionException

                        ' ATM mode only writes to the event log, with no dialog to block an
                        ' unattended machine. The rethrow goes to the outer
                        ' DatabaseConnectionException catch, which exits.
                        If _KioskMode Then
                            EventLogEntry(GetType(modStartup), "Lockdown Error" & vbCrLf & "DATABASE CONNECTION ERROR" & vbCrLf & ex.Message, libLockdown.EventLogType.Error)
                        Else
                            Dim ofrm As New frmErrorBox
                            ofrm.ErrorTitle = "DATABASE ERROR"
                            ofrm.MsgType = frmErrorBox.ErrorMsgType.ErrorMsg
                            ofrm.UserActionMsg = "1. Check with your network administrator and make sure this computer is properly communicating to the database server." & vbCrLf & vbCrLf & _
                                "2.  Ensure that the database server is currently active (there should be a server icon in the taskbar of the database server.)"
                            ofrm.ReasonMsg = "A connection to your database cannot be established." & vbCrLf & ex.Message & vbCrLf & ex.StackTrace
                            ofrm.ShowDialog()
                        End If

                        Throw
                    End Try
                    ' Uses the command-line credentials, which may be empty in kiosk modes. A
                    ' failed login exits silently.
                    If DatabaseInit.LoginUser(lSite, strUserName, strPassword) Then
                        ' ATM mode only exports the file. No form is run, so the process ends
                        ' afterwards.
                        If _KioskMode Then
                            'export the current list of employees to the kiosk file.
                            Dim koutput As New libLockdown.TFKioskIO
                            ' With no path after -ATM, Path.Combine returns just "Accounts.txt",
                            ' relative to the current directory.
                            koutput.FileName = System.IO.Path.Combine(strKioskFilePath, "Accounts.txt")
                            koutput.MaxBalance = iMaxBalance
                            koutput.ExportKioskList()
                        End If

                        ' Each Application.Run blocks until its form closes. If several kiosk
                        ' flags are given, their forms run one after another.
                        If _OrderKioskMode Then
                            Dim MainForm As New frmKioskMain
                            Dim Globals As New TFGlobals
                            TFGlobals.MainKioskForm = MainForm
                            Windows.Forms.Application.Run(MainForm)
                        End If

                        If _OrderVerifyKioskMode Then
                            Dim MainForm As New frmVerifyKioskMain
                            Dim Globals As New TFGlobals
                            TFGlobals.MainVerifyForm = MainForm
                            Windows.Forms.Application.Run(MainForm)
                        End If

                        If _JobAssignmentKioskMode Then
                            Dim MainForm As New frmJobAssignmentKioskMain
                            Dim Globals As New TFGlobals
                            TFGlobals.MainJobAssignForm = MainForm
                            Windows.Forms.Application.Run(MainForm)
                        End If

                    Else
                        Windows.Forms.Application.Exit()
                    End If

                End If

            Else 'Reg edit key exists on this machine.

                Dim ofrmLogin As frmLogin

                Dim loginResult As DialogResult = DialogResult.None
                Dim bManualLoginRequired As Boolean = False

                ' Any failure here, including a missing site or an exception, falls back to the
                ' login dialog with a warning.
                If _AutoLogin Then
                    'log in without enabling the action events.  See the Form1 login code for more info.
                    Try
                        Dim iSites As New libLockdown.SiteList
                        Dim lSite As libLockdown.Site
                        iSites.DBFind(libLockdown.SiteList.DBFindEnum.ByName, strSite)
                        If iSites.Count > 0 Then
                            For Each lSite In iSites
                                If lSite.SiteID = libLockdown.Globals.GlobalSettings.SiteOptions.DefaultSiteID Then
                                    Exit For
                                End If
                            Next
                            'if GlobalSettings.StationConfig.DefaultSiteID is not a site then use the first active (inactive sites have false login)
                            'sucessful login should never be logged on a machine that the operator is not physically paying attention to.
                            If lSite.SiteID <> libLockdown.Globals.GlobalSettings.SiteOptions.DefaultSiteID Then
                                For Each lSite In iSites
                                    If lSite.IsActive Then Exit For
                                Next
                            End If
                        End If

                        If lSite Is Nothing Then
                            bManualLoginRequired = True
                        Else

                            DatabaseInit.InitializeSite(lSite, libLockdown.Update.ProcessTypes.Lockdown, strUserName)
                            bManualLoginRequired = Not DatabaseInit.LoginUser(lSite, strUserName, strPassword)

                        End If
                    Catch ex As Exception
                        bManualLoginRequired = True
                    End Try
                End If

                If Not _AutoLogin Or bManualLoginRequired Then
                    ofrmLogin = New frmLogin
                    ofrmLogin.DatabaseInit = DatabaseInit
                    ' Placed relative to the splash. For example, splash Top 340 and Height 400
                    ' give login Top 540. A login width of 440 gives a Left offset of 40.
                    ofrmLogin.Left = (ofrmSplash.Left + (ofrmLogin.Width / 11))
                    ofrmLogin.Top = (ofrmSplash.Top + (ofrmSplash.Height / 2))
                    ofrmLogin.SelectedSite = strSite
                    ofrmLogin.TopMost = _SplashTopMost
                    ' Owning the login by the splash keeps it above the splash.
                    ofrmLogin.Owner = ofrmSplash

                    If bManualLoginRequired Then
                        MessageBox.Show("Automatic login failed.  Check your username, password and site name to make sure they are correct.", "Auto Login Failed")
                    End If

                    loginResult = ofrmLogin.ShowDialog

                    ' Application.Exit does nothing useful yet since no loop is running. It is the
                    ' Abort value that stops Form1 below.
                    If Not (loginResult = DialogResult.OK) Or bRestartRequired = True Then
                        loginResult = DialogResult.Abort
                        Application.Exit()
                    End If

                    ofrmSplash.TopMost = _SplashTopMost
                    ofrmSplash.Refresh()
                End If

                'If the user canceled during login, exit the application
                If loginResult <> DialogResult.Abort Then

                    ' Expect100Continue is process-wide, so it affects every later web and FTP
                    ' request.
                    If libLockdown.Globals.GlobalSettings.UserOptions.FileTransferDisable100Continue("") Then
                        System.Net.ServicePointManager.Expect100Continue = False
                    End If

                    Dim MainForm As New Form1
                    ' The splash is not closed here. It is handed to the main form.
                    MainForm.SplashForm = ofrmSplash

                    Dim Globals As New TFGlobals
                    TFGlobals.MainForm = MainForm
                    Application.Run(MainForm)

                End If

            End If

        Catch upgrade As libLockdown.UpgradeInProgressException

            'need to restart
            Application.Exit()

        Catch dbconnection As libLockdown.DatabaseConnectionException

            'oh darn!  no database (read permission denied comes later)
            Application.Exit()

        Catch exp As Exception


            ' ATM, job-assignment and verify modes only log. Order-kiosk mode logs, then reboots
            ' the machine through shutdown -r.
            If _KioskMode Then
                EventLogEntry(GetType(modStartup), "Lockdown Error" & vbCrLf & exp.Message, libLockdown.EventLogType.Error)
            ElseIf _JobAssignmentKioskMode OrElse _OrderVerifyKioskMode Then
                EventLogEntry(GetType(modStartup), "Lockdown Error" & vbCrLf & exp.Message, libLockdown.EventLogType.Error)
            ElseIf _OrderKioskMode Then
                EventLog.WriteEntry("Lockdown", exp.Message & vbCrLf & exp.StackTrace, EventLogEntryType.Error)
                Dim ci As New libLockdown.CommandInterface
                ci.RunCommand = "C:\Windows\System32\shutdown.exe -r"
                ci.Execute()
            Else
                Dim ofrm As New frmErrorBox
                ofrm.ErrorTitle = "SYSTEM ERROR"
                ofrm.MsgType = frmErrorBox.ErrorMsgType.ErrorMsg
                ofrm.UserActionMsg = "Contact technical support with the contents of this message."
                ofrm.ReasonMsg = exp.ToString
                ofrm.ShowDialog()
            End If

            Application.Exit()
        End Try

    End Function

    ''' <summary>
    ''' Counts processes with this exe's name, including this one, so more than one means another
    ''' copy is running.
    ''' </summary>
    Private Function OneInstanceCheck() As Boolean
        Dim ProcessName As String = Process.GetCurrentProcess.MainModule.ModuleName

        Dim MyName As String = IO.Path.GetFileNameWithoutExtension(ProcessName)
        Dim MyProcesses() As Process = Process.GetProcessesByName(MyName)
        If MyProcesses.Length > 1 Then
            Application.Exit()
            Return False
        Else
            Return True
        End If
    End Function

    'Exception handling
    Private Sub UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs) Handles _CurrAppDomain.UnhandledException
        Dim eErr As Exception = CType(e.ExceptionObject, Exception)
        ProcessGlobalException(eErr)
    End Sub

    Private Sub UnhandledThreadException(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Dim eErr As Exception = e.Exception
        ProcessGlobalException(eErr)
    End Sub

    ''' <summary>
    ''' With SuppressGlobalExceptions set, errors go only to the event log. In ATM mode nothing is
    ''' shown or logged.
    ''' </summary>
    Private Sub ProcessGlobalException(ByVal eErr As Exception)
        If Not libLockdown.Globals.GlobalSettings.SuppressGlobalExceptions Then


            If _KioskMode Then

            ElseIf _OrderKioskMode Or _OrderVerifyKioskMode Or _JobAssignmentKioskMode Then
                EventLog.WriteEntry("Lockdown", eErr.Message & vbCrLf & eErr.StackTrace, EventLogEntryType.Error)

                MsgBox("REBOOT" & vbCrLf & eErr.Message)
                Dim ci As New libLockdown.CommandInterface

            Else

                ' The innermost exception's exact type is compared, so derived exception types
                ' fall through to SYSTEM ERROR.
                If eErr.GetBaseException().GetType Is GetType(Data.DBConcurrencyException) Then

                    MsgBoxLog("ACCESS ERROR", ErrorMsgType.WarningMsg, _
                        "Retry this action in a few minutes.  Another user has this area locked.", _
                        "Another user was trying to perform a similar action at the same time.  To prevent data corruption, the other user's changes have been accepted and yours have been rejected." _
                        & "  After the other user has completed the operation they are performing, you will be able to try your transaction again." & vbCrLf & "Pretty stack trace: " & eErr.ToString)


                ElseIf eErr.GetBaseException().GetType Is GetType(Data.DataException) Or eErr.GetBaseException().GetType Is GetType(Data.SqlClient.SqlException) Then

                    MsgBoxLog("DATABASE ERROR", ErrorMsgType.ErrorMsg, _
                        "Exit the program and contact your system administrator to ensure your network is working properly.", _
                        "There has been an error accessing the database." & vbCrLf & "Details:" & vbCrLf & eErr.Message & vbCrLf & eErr.StackTrace)

                Else
                    MsgBoxLog("SYSTEM ERROR", ErrorMsgType.ErrorMsg, "Contact Technical Support with the contents of this message.", eErr.ToString)

                End If
            End If

        Else
            EventLogEntry(GetType(modStartup), "Global Exception handling was suppressed.  The following error was not displayed to the user: " + eErr.ToString, libLockdown.EventLogType.Error)

        End If


    End Sub

    ''' <summary>
    ''' Does nothing in kiosk modes, where no splash exists.
    ''' </summary>
    Private Sub UpgradeMessage(ByVal Message As String)
        'used to update the splash form with info about the upgrade.
        If ofrmSplash IsNot Nothing Then
            ofrmSplash.UpgradeMessage = Message
            ofrmSplash.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Msg must not be Nothing. An empty string skips the message box.
    ''' </summary>
    Private Sub UpgradeRestart(ByVal Msg As String)

        If Msg.Length > 0 Then MsgBox(Msg)

        'set a restart required flag so the exit code doesn't try running again.
        bRestartRequired = True

        'gracefully exit in error condition.  It'll restart once the database is set up correctly.
        Windows.Forms.Application.Exit()
    End Sub

    Private Sub _ReconnectTimer_Tick(sender As Object, e As EventArgs) Handles _ReconnectTimer.Tick
        Try
            ' Stopped first so a slow connect cannot start another tick while this one is still
            ' working.
            _ReconnectTimer.Stop()
            Dim iClient As New Net.Sockets.TcpClient
            Dim iSenderNS As Net.Sockets.NetworkStream
            Dim iSenderWriter As IO.StreamWriter
            Dim iReceiverReader As IO.StreamReader
            Dim s As String

            ' For example, a SharedFolder of S:\Data gives S:\Data\Upgrade.
            Dim di As New IO.DirectoryInfo(libLockdown.Globals.GlobalSettings.StationConfig.SharedFolder & "\Upgrade")
            iClient.Connect(Net.IPAddress.Parse("127.0.0.1"), 32768)
            iSenderNS = iClient.GetStream
            iSenderWriter = New IO.StreamWriter(iSenderNS)


            'send notice that file transfer is starting. Send the name of the computer we are going to send to.
            iSenderWriter.Write("Upgrade" & ";" & di.ToString & ";" & "C:\Progra~1\Lockdown" & vbCrLf)
            iSenderWriter.Flush()
            ' Waits one second before closing, so the listener can read the line.
            Threading.Thread.Sleep(1000)

            iSenderWriter.Close()
            iSenderNS.Close()
            iClient.Close()
            'wait for the confirmation that the service is running before attempting a transfer.
            'transfer is done in the timer tick event.

            _ReconnectTimer.Interval = 2000
            _ReconnectTimer.Start()
        Catch exp As Exception
            EventLogEntry(GetType(modStartup), "Error attempting to start service upgrade: " & exp.ToString, libLockdown.EventLogType.Error)
            ' On failure the timer retries quickly, after 100 ms, and keeps retrying until a send
            ' succeeds.
            _ReconnectTimer.Interval = 100
            _ReconnectTimer.Start()
        End Try
    End Sub

End Module
