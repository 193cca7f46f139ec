' Runs the service's timer-driven background work: a minute tick for task processing and phone
' roster syncs, an offsite backup tick, and a tick for the timed IXVELIO and KSDOCJUV order, gross
' sales and credit exports. The backup and export ticks follow the same path: they reset global
' settings, load the default site, then log in each entry of _Users in turn so that
' GlobalSettings.CurrentUser and UserOptions reflect that user while the work runs. Each tick
' catches its own exceptions, routes them to EventLogEntry and restarts its timer in a Finally
' block, so one failure does not stop later ticks. The backup and export ticks also call
' GlobalSettings.CleanUp in that Finally block.
Imports System.ServiceProcess
Imports System.IO
Imports System.Data.SqlClient
Imports Xceed.Ftp
Imports NetworkCommsDotNet

Imports libLockdown
Imports libLockdown.Globals
Imports System.IO.Ports
Imports ClassExtension
Imports clDatabase
Imports NetworkCommsDotNet.Connections
Imports System.ServiceModel
Imports System.ServiceModel.Web
Imports System.Threading
Imports System.Net.Mail
Imports libLockdown.SQL
Imports System.Configuration
Imports System.Data.OleDb

Partial Public Class LockdownService
    Inherits ServiceBase



    ''' <summary>
    ''' Task Completion and upkeep routine doing configuration management etc.
    ''' </summary>
    Private Sub MinuteTimer_Tick(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' Every minute tick runs ProcessTasks first, then the ten-minute work, then the two phone
        ' roster sync modes; both sync modes are checked separately and can each run a sync on the
        ' same tick.
        Debug.WriteLine("Processing minute for user: " & _User & "Start Tick: TenSec Iterations " & _TenSecTimerIterations & " Minute: " & MinuteCounter)
        Try
            LogToLog4Net("Disabling TenSecond timer processing at " & _StartTenSecProcessing.ToLongTimeString & " TenSecProcessing is " & _TenSecProcessing, EventLogType.Debug, Log4NetLog)
            ProcessTasks()

            ' MinuteCounter is only read here, so TenMinuteTasks runs on every tick where the
            ' counter is 10 or more.
            If MinuteCounter >= 10 Then
                TenMinuteTasks()
            End If

            ' The daily sync runs once per calendar day: the last sync date must be before today
            ' and the current hour must have reached the configured hour. Minutes in
            ' DailyPhoneSyncTime are ignored, so a setting of 06:45 allows the sync from 06:00.
            If GlobalSettings.UserOptions.UseDailyPhoneSync() Then
                If GlobalSettings.UserOptions.LastDailyPhoneRosterSync < DateToday() Then
                    If Date.Now.Hour >= GlobalSettings.UserOptions.DailyPhoneSyncTime.Hour Then
                        EventLogEntry(String.Format("Daily Phone Roster Sync; Last Sync Time: {0}", GlobalSettings.UserOptions.LastDailyPhoneRosterSync), EventLogType.Information)
                        PhoneTimeRosterSync()
                        ' The stamp is today's date, not the current time, so the check above
                        ' blocks further daily syncs until midnight passes.
                        GlobalSettings.UserOptions.LastDailyPhoneRosterSync = DateToday()
                    End If
                End If
            End If

            ' An interval of zero or less turns the interval sync off even when
            ' UseIntervalPhoneSync is on.
            If GlobalSettings.UserOptions.UseIntervalPhoneSync() Then
                If GlobalSettings.UserOptions.PhoneRosterSyncInterval() > 0 Then
                    ' Example: with an interval of 30, a last sync at 09:00 and a tick at 09:31,
                    ' minutes is 31, so the sync runs and the stamp moves to 09:31.
                    Dim minutes = (Date.Now - GlobalSettings.UserOptions.LastPhoneRosterSync()).TotalMinutes
                    If minutes >= GlobalSettings.UserOptions.PhoneRosterSyncInterval Then
                        EventLogEntry(String.Format("PhoneRosterSync; Last Sync Time: {0}", GlobalSettings.UserOptions.LastPhoneRosterSync), EventLogType.Information)
                        PhoneTimeRosterSync()
                        GlobalSettings.UserOptions.LastPhoneRosterSync = Date.Now
                    End If
                End If
            End If

        Catch ex As Exception
            EventLogEntry(ex.Message & " " & ex.StackTrace, EventLogType.Error)
        Finally
            ' The ten-second timer is restarted even when the tick throws, so its processing
            ' resumes after each minute tick.
            If (TenSecondTimer.Enabled = False) Then
                TenSecondTimer.Start()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Runs the offsite backup work for every user that can be logged in. The three steps run in
    ''' order: backup, then compress, then upload. Each step sits behind its own busy flag, so a
    ''' tick that overlaps one still running that step skips it and moves on to the next.
    ''' </summary>
    Private Sub OffsiteBackupTimer_Tick(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles OffsiteBackupTimer.Elapsed

        Debug.WriteLine("Processing Offsite Backup Timer tasks")
        Try

            Dim initializer As New DatabaseInitializer
            Dim site As Site

            ' Global settings are rebuilt on every tick and released in the Finally block, so
            ' nothing from an earlier tick or user carries over.
            Globals.InitGlobalSettings()

            initializer.InitializeForLogin()

            ' An empty DefaultDatabaseName is passed to LoadSite as an empty string rather than
            ' skipped.
            If (Globals.GlobalSettings.StationConfig.DefaultDatabaseName.Length < 1) Then
                site = initializer.LoadSite("")
            Else
                site = initializer.LoadSite(Globals.GlobalSettings.StationConfig.DefaultDatabaseName)
            End If

            ' With no site the tick ends here, but the Finally block still restarts the timer and
            ' cleans up.
            If site Is Nothing Then
                Exit Sub
            End If

            initializer.InitializeSite(site, Update.ProcessTypes.LockdownService)

            ' The loop variable is the _User field, not a local, so once the loop ends _User holds
            ' the last user in _Users.
            For Each _User In _Users 'This assumes that all the users are authenticated against one central location and that there are multi-database tables.

                ' A user whose login fails is skipped with no log entry. A successful login is
                ' marked as the service user before any of that user's options are read.
                If initializer.LoginUser(site, _User, "<service-user-password>") = True Then
                    With GlobalSettings.CurrentUser
                        .IsServiceUser = True
                    End With

                    ' EnableOffsiteBackups is read after login, so it is a per-user option.
                    If GlobalSettings.UserOptions.EnableOffsiteBackups Then
                        If _AutoOffsiteBackupProcessing = False Then
                            _AutoOffsiteBackupProcessing = True
                            PerformAutoOffsiteBackup()
                            _AutoOffsiteBackupProcessing = False
                        End If
                        If _AutoOffsiteCompressingProcessing = False Then
                            _AutoOffsiteCompressingProcessing = True
                            CompressBackupFiles()
                            _AutoOffsiteCompressingProcessing = False
                        End If
                        If _AutoOffsiteUploadsProcessing = False Then
                            _AutoOffsiteUploadsProcessing = True
                            UploadBackupFiles()
                            _AutoOffsiteUploadsProcessing = False
                        End If
                    End If
                End If
            Next


        Catch ex As Exception
            EventLogEntry(ex.Message & " " & ex.StackTrace, EventLogType.Error)
        Finally
            ' The timer is restarted before cleanup, and a failure in CleanUp is logged. If
            ' logging that failure also throws, the error is swallowed so the Finally block cannot
            ' raise an exception itself.
            If OffsiteBackupTimer.Enabled = False Then OffsiteBackupTimer.Start()
            Try
                GlobalSettings.CleanUp()
            Catch internalEx As Exception
                Try
                    EventLogEntry("There was a problem cleaning up global settings for OffsiteBackupTimer " & vbCrLf & internalEx.Message, EventLogType.Error)
                Catch internalinternalEx As Exception
                    'Do nothing.
                End Try
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Runs the timed exports for every logged-in user and then checks whether any export for today
    ''' was missed. Each enabled export gets a five-minute window starting at its configured time
    ''' and runs at most once per day, gated by its last-export stamp. After the exports, missed
    ''' ones send a support e-mail at most every ten minutes until their stamp is updated.
    ''' </summary>
    Private Sub IXVELIOExportTimer_Tick(sender As Object, e As System.Timers.ElapsedEventArgs) Handles IXVELIOExportTimer.Elapsed
        Try

            ' ExportTime is reassigned by each section, so every section must set it before it
            ' reads it.
            Dim ExportTime As DateTime

            Dim initializer As New DatabaseInitializer
            Dim site As Site

            Globals.InitGlobalSettings()

            initializer.InitializeForLogin()

            If (Globals.GlobalSettings.StationConfig.DefaultDatabaseName.Length < 1) Then
                site = initializer.LoadSite("")
            Else
                site = initializer.LoadSite(Globals.GlobalSettings.StationConfig.DefaultDatabaseName)
            End If

            If site Is Nothing Then
                ' Exit Try leaves the Try block, but the Finally block still restarts the timer
                ' and cleans up.
                Exit Try
            End If

            initializer.InitializeSite(site, Update.ProcessTypes.LockdownService)

            For Each _User In _Users 'This assumes that all the users are authenticated against one central location and that there are multi-database tables.

                If initializer.LoginUser(site, _User, "<service-user-password>") = True Then
                    With GlobalSettings.CurrentUser
                        .IsServiceUser = True
                    End With
                    With GlobalSettings.UserOptions
                        If .IXVELIOOrderExportEnabled() Then
                            ' ExportTime is today's date with the configured hour and minute,
                            ' seconds zeroed. For a setting of 07:15, the export can run only on a
                            ' tick between 07:15:00 and 07:20:00; a tick that falls outside that
                            ' window does nothing.
                            ExportTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, .IXVELIOOrderExportTime.Hour, .IXVELIOOrderExportTime.Minute, 0)

                            If DateTime.Now >= ExportTime Then
                                If DateTime.Now <= ExportTime.AddMinutes(5) Then
                                    ' The last-export stamp is compared with today's short date,
                                    ' so a stamp from any earlier day lets the export run and a
                                    ' stamp from today blocks it.
                                    If .IXVELIOOrderDetailsLastExport < Date.Now.ToShortDateString Then
                                        Dim ksdocexport As New IXVELIOOrderDetailsExport
                                        Dim ksdocgrosssalesexport As New IXVELIOGrossSalesTotalsExport
                                        ' The export folder is created before the export runs when
                                        ' it does not exist. A failure here is not caught by the
                                        ' inner Try, so it goes to the outer handler and ends the
                                        ' tick for every user still left in the loop.
                                        Dim di As DirectoryInfo = New DirectoryInfo(.IXVELIOOrderExportFolder)
                                        If di.Exists = False Then
                                            di.Create()
                                        End If
                                        Try
                                            ksdocexport.RunDate = Date.Now
                                            ksdocexport.ExportBatchFile()
                                            ' The gross sales export reuses the orders this export
                                            ' loaded, so it has to run after ExportBatchFile and
                                            ' only when that call succeeded. It is produced only
                                            ' while the order export is enabled, whatever
                                            ' IXVELIOGrossSalesExportEnabled says.
                                            ksdocgrosssalesexport.Orders = ksdocexport.Orders
                                            ' di now points at the gross sales folder, which can
                                            ' differ from the order export folder.
                                            di = New DirectoryInfo(.IXVELIOGrossSalesExportFolder)
                                            If di.Exists = False Then
                                                di.Create()
                                            End If
                                            Try
                                                ksdocgrosssalesexport.RunDate = Date.Now
                                                ksdocgrosssalesexport.ExportBatchFile()
                                                ' The gross sales stamp is set only when its own
                                                ' export succeeds. Its failure is caught here, so
                                                ' the order export is still stamped as done.
                                                .IXVELIOGrossSalesLastExport = Date.Now
                                            Catch exksdocgrosssales As Exception
                                                EventLogEntry("IXVELIO Gross Sales Export Interface Error: " & exksdocgrosssales.Message, EventLogType.Error)
                                            End Try
                                            ' The order stamp is reached only when the order
                                            ' export did not throw. If it threw, the stamp stays
                                            ' on an earlier day and a later tick inside the same
                                            ' five-minute window can try again.
                                            .IXVELIOOrderDetailsLastExport = Date.Now

                                        Catch exksdocOrder As Exception
                                            EventLogEntry("IXVELIO Order Export Interface Error: " & exksdocOrder.Message, EventLogType.Error)
                                        End Try
                                    End If
                                End If
                            End If
                        End If
                        ' This section uses the same window and once-per-day gate as the IXVELIO
                        ' order export above. Its gross sales export likewise needs the orders
                        ' loaded by the order export.
                        If .KSDOCJUVOrderExportEnabled() Then
                            ExportTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, .KSDOCJUVOrderExportTime.Hour, .KSDOCJUVOrderExportTime.Minute, 0)

                            If DateTime.Now >= ExportTime Then
                                If DateTime.Now <= ExportTime.AddMinutes(5) Then
                                    If .KSDOCJUVOrderDetailsLastExport < Date.Now.ToShortDateString Then
                                        Dim ksdocjuvexport As New KSDOCJUVOrderDetailsExport
                                        Dim ksdocjuvgrosssalesexport As New KSDOCJUVGrossSalesTotalsExport
                                        Dim di As DirectoryInfo = New DirectoryInfo(.KSDOCJUVOrderExportFolder)
                                        If di.Exists = False Then
                                            di.Create()
                                        End If
                                        Try
                                            ksdocjuvexport.RunDate = Date.Now
                                            ksdocjuvexport.ExportBatchFile()
                                            ' As above, the gross sales export takes the order
                                            ' list straight from the order export that just ran.
                                            ksdocjuvgrosssalesexport.Orders = ksdocjuvexport.Orders
                                            di = New DirectoryInfo(.KSDOCJUVGrossSalesExportFolder)
                                            If di.Exists = False Then
                                                di.Create()
                                            End If
                                            Try
                                                ksdocjuvgrosssalesexport.RunDate = Date.Now
                                                ksdocjuvgrosssalesexport.ExportBatchFile()
                                                .KSDOCJUVGrossSalesLastExport = Date.Now
                                            Catch exksdocjuvgrosssales As Exception
                                                EventLogEntry("IXVELIO JUV Gross Sales Export Interface Error: " & exksdocjuvgrosssales.Message, EventLogType.Error)
                                            End Try
                                            .KSDOCJUVOrderDetailsLastExport = Date.Now

                                        Catch exksdocjuvOrder As Exception
                                            EventLogEntry("IXVELIO JUV Order Export Interface Error: " & exksdocjuvOrder.Message, EventLogType.Error)
                                        End Try
                                    End If
                                End If
                            End If
                        End If
                        ' Credit exports have no gross sales step. Unlike the order exports, their
                        ' stamp is written outside the Try.
                        If .IXVELIOCreditExportEnabled() Then
                            ExportTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, .IXVELIOCreditExportTime.Hour, .IXVELIOCreditExportTime.Minute, 0)

                            If DateTime.Now >= ExportTime Then
                                If DateTime.Now <= ExportTime.AddMinutes(5) Then
                                    If .IXVELIOCreditDetailsLastExport < Date.Now.ToShortDateString Then
                                        Dim di As DirectoryInfo = New DirectoryInfo(.IXVELIOCreditExportFolder)
                                        If di.Exists = False Then
                                            di.Create()
                                        End If
                                        Try
                                            Dim ksdoccreditexport As New IXVELIOCreditDetailsExport
                                            ksdoccreditexport.RunDate = Date.Now
                                            ksdoccreditexport.ExportBatchFile()
                                        Catch ksdoccexEx As Exception
                                            EventLogEntry("IXVELIO Credit Export Interface Error: " & ksdoccexEx.Message, EventLogType.Error)
                                        End Try

                                        ' Because the stamp is written after the Try, a failed
                                        ' credit export is not retried later in the same window;
                                        ' the next try is the following day.
                                        .IXVELIOCreditDetailsLastExport = Date.Now
                                    End If
                                End If
                            End If
                        End If
                        If .KSDOCJUVCreditExportEnabled() Then
                            ExportTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, .KSDOCJUVCreditExportTime.Hour, .KSDOCJUVCreditExportTime.Minute, 0)

                            If DateTime.Now >= ExportTime Then
                                If DateTime.Now <= ExportTime.AddMinutes(5) Then
                                    If .KSDOCJUVCreditDetailsLastExport < Date.Now.ToShortDateString Then
                                        Dim di As DirectoryInfo = New DirectoryInfo(.KSDOCJUVCreditExportFolder)
                                        If di.Exists = False Then
                                            di.Create()
                                        End If
                                        Try
                                            Dim ksdocjuvcreditexport As New KSDOCJUVCreditDetailsExport
                                            ksdocjuvcreditexport.RunDate = Date.Now
                                            ksdocjuvcreditexport.ExportBatchFile()
                                        Catch ksdocjuvcexEx As Exception
                                            EventLogEntry("IXVELIO JUV Credit Export Interface Error: " & ksdocjuvcexEx.Message, EventLogType.Error)
                                        End Try

                                        ' This is stamped even when the export threw, as with the
                                        ' IXVELIO credit export above.
                                        .KSDOCJUVCreditDetailsLastExport = Date.Now
                                    End If
                                End If
                            End If
                        End If


                        ' From here the code raises missed-export alerts. ExportTime is set from
                        ' the order export time before the enabled check, and the IXVELIO gross
                        ' sales alert below reuses it, since gross sales are produced alongside
                        ' the order export.
                        ExportTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, .IXVELIOOrderExportTime.Hour, .IXVELIOOrderExportTime.Minute, 0)
                        If .IXVELIOOrderExportEnabled() Then
                            ' An alert is possible only once the five-minute window has ended and
                            ' today's stamp is still missing.
                            If ExportTime.AddMinutes(5) < Date.Now Then
                                If Date.Now.ToShortDateString > .IXVELIOOrderDetailsLastExport Then
                                    ' The last-email stamp throttles alerts. Example: an alert
                                    ' sent at 07:21 blocks further alerts until a tick after
                                    ' 07:31, and alerts keep repeating about every ten minutes
                                    ' until an export stamps today.
                                    If .IXVELIOOrderDetailsLastEmail < Date.Now.AddMinutes(-10) Then
                                        EMail.SendMailTF(.TFSupportEmail, "IXVELIO Order Details Export", "The IXVELIO order details export did not occur this morning.  This needs to be checked immediately on the db.example server!", False, "")
                                        .IXVELIOOrderDetailsLastEmail = Date.Now
                                    End If
                                End If
                            End If
                        Else
                            ' When the export is disabled, its stamp is kept at today, so turning
                            ' the export back on later in the day does not raise an alert for a
                            ' run that was never due.
                            If (.IXVELIOOrderDetailsLastExport < Date.Now.ToShortDateString) Then
                                .IXVELIOOrderDetailsLastExport = Date.Now
                            End If
                        End If
                        ' IXVELIOGrossSalesExportEnabled only controls this alert and the stamp
                        ' upkeep. The gross sales file itself is produced by the order export
                        ' section above.
                        If .IXVELIOGrossSalesExportEnabled Then
                            If ExportTime.AddMinutes(5) < Date.Now Then
                                If Date.Now.ToShortDateString > .IXVELIOGrossSalesLastExport Then
                                    If .IXVELIOGrossSalesLastEmail < Date.Now.AddMinutes(-10) Then
                                        EMail.SendMailTF(.TFSupportEmail, "IXVELIO Gross Sales Export", "The IXVELIO gross sales export did not occur this morning.  This needs to be checked immediately on the db.example server!", False, "")
                                        .IXVELIOGrossSalesLastEmail = Date.Now
                                    End If
                                End If
                            End If
                        Else
                            If (.IXVELIOGrossSalesLastExport < Date.Now.ToShortDateString) Then
                                .IXVELIOGrossSalesLastExport = Date.Now
                            End If
                        End If

                        ' ExportTime now switches to the KSDOCJUV order export time, which both
                        ' KSDOCJUV alerts below use.
                        ExportTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, .KSDOCJUVOrderExportTime.Hour, .KSDOCJUVOrderExportTime.Minute, 0)
                        If .KSDOCJUVOrderExportEnabled() Then
                            If ExportTime.AddMinutes(5) < Date.Now Then
                                If Date.Now.ToShortDateString > .KSDOCJUVOrderDetailsLastExport Then
                                    If .KSDOCJUVOrderDetailsLastEmail < Date.Now.AddMinutes(-10) Then
                                        EMail.SendMailTF(.TFSupportEmail, "IXVELIO JUV Order Details Export", "The IXVELIO JUV order details export did not occur this morning.  This needs to be checked immediately on the db.example server!", False, "")
                                        .KSDOCJUVOrderDetailsLastEmail = Date.Now
                                    End If
                                End If
                            End If
                        Else
                            ' A disabled KSDOCJUV order export has its stamp kept current in the
                            ' same way.
                            If (.KSDOCJUVOrderDetailsLastExport < Date.Now.ToShortDateString) Then
                                .KSDOCJUVOrderDetailsLastExport = Date.Now
                            End If
                        End If
                        ' As with IXVELIO, this flag only decides whether a missing KSDOCJUV gross
                        ' sales stamp raises an alert.
                        If .KSDOCJUVGrossSalesExportEnabled Then
                            If ExportTime.AddMinutes(5) < Date.Now Then
                                If Date.Now.ToShortDateString > .KSDOCJUVGrossSalesLastExport Then
                                    If .KSDOCJUVGrossSalesLastEmail < Date.Now.AddMinutes(-10) Then
                                        EMail.SendMailTF(.TFSupportEmail, "IXVELIO JUV Gross Sales Export", "The IXVELIO JUV gross sales export did not occur this morning.  This needs to be checked immediately on the db.example server!", False, "")
                                        .KSDOCJUVGrossSalesLastEmail = Date.Now
                                    End If
                                End If
                            End If
                        Else
                            If (.KSDOCJUVGrossSalesLastExport < Date.Now.ToShortDateString) Then
                                .KSDOCJUVGrossSalesLastExport = Date.Now
                            End If
                        End If

                        ' The credit alerts set ExportTime inside the enabled branch because only
                        ' that branch reads it.
                        If .IXVELIOCreditExportEnabled Then
                            ExportTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, .IXVELIOCreditExportTime.Hour, .IXVELIOCreditExportTime.Minute, 0)
                            If ExportTime.AddMinutes(5) < Date.Now Then
                                If Date.Now.ToShortDateString > .IXVELIOCreditDetailsLastExport Then
                                    If .IXVELIOCreditDetailsLastEmail < Date.Now.AddMinutes(-10) Then
                                        EMail.SendMailTF(.TFSupportEmail, "IXVELIO Credit Details Export", "The IXVELIO credit export did not occur this morning.  This needs to be checked immediately on the db.example server!", False, "")
                                        .IXVELIOCreditDetailsLastEmail = Date.Now
                                    End If
                                End If
                            End If
                        Else
                            If (.IXVELIOCreditDetailsLastExport < Date.Now.ToShortDateString) Then
                                .IXVELIOCreditDetailsLastExport = Date.Now
                            End If
                        End If
                        ' The KSDOCJUV credit alert follows the same window-end, stamp and
                        ' ten-minute throttle rules.
                        If .KSDOCJUVCreditExportEnabled Then
                            ExportTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, .KSDOCJUVCreditExportTime.Hour, .KSDOCJUVCreditExportTime.Minute, 0)
                            If ExportTime.AddMinutes(5) < Date.Now Then
                                If Date.Now.ToShortDateString > .KSDOCJUVCreditDetailsLastExport Then
                                    If .KSDOCJUVCreditDetailsLastEmail < Date.Now.AddMinutes(-10) Then
                                        EMail.SendMailTF(.TFSupportEmail, "IXVELIO JUV Credit Details Export", "The IXVELIO JUV credit export did not occur this morning.  This needs to be checked immediately on the db.example server!", False, "")
                                        .KSDOCJUVCreditDetailsLastEmail = Date.Now
                                    End If
                                End If
                            End If
                        Else
                            If (.KSDOCJUVCreditDetailsLastExport < Date.Now.ToShortDateString) Then
                                .KSDOCJUVCreditDetailsLastExport = Date.Now
                            End If
                        End If

                    End With

                End If

            Next


        Catch ex As Exception
            EventLogEntry(ex.Message & " " & ex.StackTrace, EventLogType.Error)
        Finally
            ' The timer is restarted and global settings are released whatever happened above,
            ' including an early exit when no site was found.
            If IXVELIOExportTimer.Enabled = False Then IXVELIOExportTimer.Start()
            Try
                GlobalSettings.CleanUp()
            Catch internalEx As Exception
                Try
                    EventLogEntry("There was a problem cleaning up global settings for IXVELIOExportTimer " & vbCrLf & internalEx.Message, EventLogType.Error)
                Catch internalinternalEx As Exception
                    'Do nothing.
                End Try
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Logs a message with no exception by forwarding to the full overload with Nothing. The type
    ''' defaults to Information.
    ''' </summary>
    Public Sub EventLogEntry(ByVal Message As String, Optional ByVal Type As EventLogType = EventLogType.Information)
        EventLogEntry(Message, Type, Nothing)
    End Sub

    ''' <summary>
    ''' Every message goes to log4net. Debug messages stop there; all other types are also written
    ''' either to a diagnostic log file in the configured folder or to the Windows Application event
    ''' log under the LockdownService source.
    ''' </summary>
    Public Sub EventLogEntry(ByVal Message As String, ByVal Type As EventLogType, ByVal ex As Exception)
        Try
            If Not IsNothing(ex) Then
                ' The exception's message is appended on a new line; its stack trace is not
                ' included here.
                Message &= vbCrLf & ex.Message
            End If
            LogToLog4Net(Message, Type, Log4NetLog)
            If Type <> EventLogType.Debug Then

                ' The only branch is Case Else, so every non-debug type follows the same path.
                Select Case Type
                    Case Else
                        ' The file branch writes the message as given. Only the event log branch
                        ' below prefixes the current user's name.
                        If GlobalSettings.UserOptions.LogEventsInsteadOfEventViewer Then
                            Dim dl As New DiagnosticLog(DiagnosticLog.Source.Lockdown, False)
                            dl.LogFolder = GlobalSettings.UserOptions.LogEventFolder
                            dl.WriteEntry(Message)
                        Else
                            ' The LockdownService source is registered in the Application log the
                            ' first time it is missing, before any entry is written under it.
                            If Not System.Diagnostics.EventLog.SourceExists("LockdownService") Then
                                System.Diagnostics.EventLog.CreateEventSource("LockdownService", "Application")
                            End If

                            Dim EventLog As New System.Diagnostics.EventLog("Application")

                            If (GlobalSettings.CurrentUser IsNot Nothing) Then
                                Message = GlobalSettings.CurrentUser.UserName & " - " & Message
                            End If

                            ' The CType cast converts by numeric value, so each EventLogType
                            ' member must have the same number as the EventLogEntryType it stands
                            ' for.
                            System.Diagnostics.EventLog.WriteEntry("LockdownService", Message, CType(Type, EventLogEntryType))


                        End If


                End Select
            End If
        Catch ex1 As Exception
            ' Any logging failure is written to debug output and swallowed, so callers, including
            ' the timer ticks' catch blocks, never receive an exception from logging.
            Debug.WriteLine("Error writing to file: " & ex1.ToString)
        End Try
    End Sub

End Class
