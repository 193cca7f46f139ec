' Groups the service's recurring housekeeping jobs: applying a calling restriction to resident
' entities, closing stale release and duplicate-transaction records, loading and processing
' pending releases, scheduling backups and moving them through compress and upload stages,
' starting a UDP listener for auto configuration, running pending exports, pruning old files,
' importing billing files and uploading the price list. Each job is a self-contained method driven
' by settings in Globals.GlobalSettings and by records fetched with libLockdown list DBFind calls.
' Most jobs catch and log their own exceptions; ProcessCallingRestrictionChanges,
' ProcessPendingInmateReleases and CleanupLockdownSharedFolderFiles let them escape, and
' StartCommunication logs and rethrows. Calling-restriction processing keeps two entity-ID lists
' on the class between calls, so each run's result depends on the one before.
Option Explicit On
Option Strict On

Imports System.IO
Imports System.ServiceProcess
Imports libLockdown
Imports NetworkCommsDotNet
Imports NetworkCommsDotNet.Connections

Partial Public Class LockdownService
    Inherits ServiceBase

#Region "calling restriction"

    ''' <summary>
    ''' Loads the calling restriction whose ID is in user options and, when the web debit service
    ''' option is on, sets or clears it on every resident entity. Entities whose restricted state
    ''' changed are exported. It returns early when the ID is not positive, no row is found, or the
    ''' restriction is inactive, and it has no handler, so a thrown exception reaches the caller.
    ''' </summary>
    Private Sub ProcessCallingRestrictionChanges()

        If Not Globals.GlobalSettings.UserOptions.CallingRestrictionID("") > 0 Then Exit Sub

        'fist get the restriction object
        Dim restrictionList As New libLockdown.RestrictionList
        ' The lookup is by ID, so only the first returned row is used below.
        restrictionList.DBFind(libLockdown.RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.CallingRestrictionID(""))
        Dim restriction As libLockdown.Restriction
        If Not restrictionList Is Nothing AndAlso restrictionList.Count > 0 Then
            restriction = restrictionList.Item(0)
        End If
        ' restriction stays Nothing when the list is empty, so this one test covers both a missing
        ' row and an inactive restriction.
        If restriction Is Nothing OrElse Not restriction.IsActive Then Exit Sub

        Dim restRuleList As New libLockdown.RestrictionRuleList
        Dim restAssignList As New libLockdown.RestrictionAssignmentList
        ' Rules are loaded only for auto-assign restrictions and assignments only for manual ones;
        ' a restriction flagged as neither leaves both lists empty, and no entity can match.
        If restriction.IsAutoAssign Then
            restRuleList.DBFind(True, libLockdown.RestrictionRuleList.DBFindEnum.ByRestrictionID, restriction.RestrictionID)
        End If
        If restriction.IsManualAssign Then
            restAssignList.DBFind(libLockdown.RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, restriction.RestrictionID)
        End If

        'Add a special check for web debit service
        If Globals.GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled("") AndAlso Not restriction Is Nothing Then
            ' Auto-assign restrictions throw here, so inside this block restRuleList was never
            ' filled and only the manual assignments decide whether an entity is restricted.
            If restriction.IsAutoAssign Then Throw New Exception("Calbemex Web Debit Service: Calling Restriction must be a manually assigned restriction.")

            Dim entityList As New libLockdown.FinancialEntityList
            Dim restAssignListLogicDeleted As New libLockdown.RestrictionAssignmentList
            ' Assignments for this restriction that were removed between one day ago and now; they
            ' tell whether a newly unrestricted entity has just lost an assignment.
            restAssignListLogicDeleted.DBFind(True, libLockdown.RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, restriction.RestrictionID, Nothing,
                                              libLockdown.modMisc.DateNow().AddDays(-1), libLockdown.modMisc.DateNow(), libLockdown.RestrictionAssignmentList.DBFindDatesEnum.Removed)

            ' Every entity in the Resident group is visited, restricted or not, so the calling
            ' restriction is both set and cleared in one pass.
            entityList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Resident)

            For Each entity As libLockdown.FinancialEntity In entityList
                Dim isRestricted As Boolean = False
                Dim IsLogicalDeleted As Boolean = False

                For Each rule As libLockdown.RestrictionRule In restRuleList
                    If rule.IsMatch(entity) Then
                        isRestricted = True
                        Exit For
                    End If
                Next

                If Not isRestricted Then
                    ' ActivateFilter replaces the filter on each pass, so Count covers only this
                    ' entity's active assignments and not those of earlier entities.
                    restAssignList.ActivateFilter("EntityID = " & entity.EntityID)
                    If restAssignList.Count > 0 Then
                        isRestricted = True
                    End If
                End If

                ' The two class-level lists remember which state each entity was in last time, and
                ' an entity is moved so it sits in only one. IsLogicalDeleted flags an export when
                ' an entity becomes restricted, becomes unrestricted with a removal in the last
                ' day, or leaves the applied list. Example: entity 42 was in the applied list and
                ' now has no assignment, so it is added to the not-applied list, removed from the
                ' applied list and exported. On the first run every restricted entity is new to
                ' the applied list and is exported.
                If isRestricted Then
                    entity.SetCallingRestriction(restriction)
                    If Not _CallingRestrictionAppliedList.Contains(entity.EntityID) Then
                        _CallingRestrictionAppliedList.Add(entity.EntityID)
                        IsLogicalDeleted = True
                    End If
                    If _CallingRestrictionNotAppliedList.Contains(entity.EntityID) Then
                        _CallingRestrictionNotAppliedList.Remove(entity.EntityID)
                    End If
                Else
                    entity.SetCallingRestriction(Nothing)
                    If Not _CallingRestrictionNotAppliedList.Contains(entity.EntityID) Then
                        _CallingRestrictionNotAppliedList.Add(entity.EntityID)
                        restAssignListLogicDeleted.ActivateFilter("EntityID = " & entity.EntityID)
                        If restAssignListLogicDeleted.Count > 0 Then IsLogicalDeleted = True
                    End If
                    If _CallingRestrictionAppliedList.Contains(entity.EntityID) Then
                        _CallingRestrictionAppliedList.Remove(entity.EntityID)
                        IsLogicalDeleted = True
                    End If
                End If

                ' Only entities flagged above are exported, so unchanged entities cost one
                ' SetCallingRestriction call per run and no export.
                If IsLogicalDeleted Then entity.CalbemexServiceExport()

            Next

        End If
    End Sub

#End Region

#Region "delete temporary offline resident release data"

    ''' <summary>
    ''' Closes releases left open for more than ten minutes: each release gets step 9999 and each of
    ''' its active actions is marked processed. An exception logs once and stops the remaining
    ''' releases for this run.
    ''' </summary>
    Private Sub CleanUpResidentReleases()
        Try

            Dim releaseList As New libLockdown.EntityReleaseList
            releaseList.DBFind(libLockdown.EntityReleaseList.DBFindEnum.OpenReleasesOlderThan, Date.Now.AddMinutes(-10))

            Dim releaseActionList As New libLockdown.EntityReleaseActionList
            ' All actions for the stale releases come back in one query keyed by the ID list
            ' string, then are split per release with filters instead of one query per release.
            releaseActionList.DBFind(True, libLockdown.EntityReleaseActionList.DBFindEnum.ActiveByEntityReleaseIDList, releaseList.BuildListString(libLockdown.EntityReleaseList.ListEnum.EntityReleaseID))

            For Each entityRelease As libLockdown.EntityRelease In releaseList

                ' The release is saved before its actions, so if an action update throws, the
                ' release keeps the new step while some of its actions stay unprocessed.
                entityRelease.ReleaseStep = CType(9999, libLockdown.EntityRelease.ReleaseSteps)
                entityRelease.DBUpdate()

                ' The previous release's filter is cleared before the next is applied, so each
                ' inner loop sees only current rows for this release.
                releaseActionList.DeactivateFilter()
                releaseActionList.ActivateFilter("EntityReleaseID = " & entityRelease.EntityReleaseID, String.Empty, DataViewRowState.CurrentRows)

                For Each entityReleaseAction As libLockdown.EntityReleaseAction In releaseActionList
                    entityReleaseAction.IsProcessed = True

                    entityReleaseAction.DBUpdate()
                Next

            Next

        Catch ex As Exception
            EventLogEntry("Error cleaing up resident releases:" & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for duplicate-transaction protection records still open after five minutes:
    ''' each gets status 9999 and is saved, and the first failure is logged and ends the run.
    ''' </summary>
    Private Sub CleanUpDuplicateProtections()
        Try

            Dim tranDupeProtectionList As New libLockdown.TransactionDupeProtectionList
            tranDupeProtectionList.DBFind(True, libLockdown.TransactionDupeProtectionList.DbFindEnum.OpenTransOlderThan, libLockdown.modMisc.DateNow.AddMinutes(-5))

            For Each tranDupe As libLockdown.TransactionDupeProtection In tranDupeProtectionList

                tranDupe.StepStatus = CType(9999, libLockdown.TransactionDupeProtection.StepStatuEnum)
                tranDupe.DBUpdate()

            Next
        Catch ex As Exception
            EventLogEntry("Error cleaning up duplicate transaction protections: " & ex.Message, EventLogType.Error)
        End Try
    End Sub
#End Region


#Region "Process Inmate Releases"

    ''' <summary>
    ''' Refreshes the in-memory release map first and skips all processing when this station has no
    ''' open releases. Entity IDs returned by the processing call are saved to a user option as a
    ''' comma list with a leading -1, so each ID can be appended after a comma. Example: IDs 12 and
    ''' 40 give "-1,12,40". The option is written only when IDs come back, so an earlier value stays
    ''' when none do.
    ''' </summary>
    Private Sub ProcessPendingInmateReleases()
        'check to see any landavel releases.

        'check to see if we need to process landavel releases
        LoadEntityReleases()
        If Globals.GlobalSettings.EntityReleasesBeingReleased.Count <= 0 Then Exit Sub

        Dim entityIDsToReleaseList As New ArrayList
        libLockdown.FinancialEntityList.ProcessPendingLANDAVELReleases(entityIDsToReleaseList)

        If entityIDsToReleaseList.Count > 0 Then
            Dim sb As New Text.StringBuilder
            sb.Append("-1")
            For I As Integer = 0 To entityIDsToReleaseList.Count - 1
                sb.Append(",")
                sb.Append(entityIDsToReleaseList.Item(I))
            Next
            Globals.GlobalSettings.UserOptions.LANDAVELReleaseResidentErrorNotification("") = sb.ToString
        End If

    End Sub

#Region "Entity Release Monitoring"

    ''' <summary>
    ''' Rebuilds the map from release ID to entity ID for this station; Clear runs first so releases
    ''' no longer open drop out, and the ContainsKey test keeps a repeated ID from making Add throw.
    ''' </summary>
    Private Sub LoadEntityReleases()
        'collect all existing entity releases into memory

        Globals.GlobalSettings.EntityReleasesBeingReleased.Clear()

        Dim entityReleaseList As New libLockdown.EntityReleaseList
        entityReleaseList.DBFind(True,
          libLockdown.EntityReleaseList.DBFindEnum.OpenReleasesServiceByStationID, Globals.GlobalSettings.Station.StationID)

        For Each entityRelease As libLockdown.EntityRelease In entityReleaseList
            If Not Globals.GlobalSettings.EntityReleasesBeingReleased.ContainsKey(entityRelease.EntityReleaseID) Then
                Globals.GlobalSettings.EntityReleasesBeingReleased.Add(entityRelease.EntityReleaseID, entityRelease.EntityID)
            End If
        Next

    End Sub

#End Region

#End Region

#Region "attempt auto offsite backup"

    ''' <summary>
    ''' Runs at most one backup per call, chosen in order full, log, differential, and does nothing
    ''' while a database transaction is open. Each branch records its own timestamp so later calls
    ''' can compare against it.
    ''' </summary>
    Public Sub PerformAutoOffsiteBackup()
        Try

            If Not Globals.GlobalSettings.Database.TransactionDepth = 0 Then Exit Sub

            Dim fullBackFreq As Integer = Globals.GlobalSettings.UserOptions.FullBackupFrequency("")
            Dim diffBackFreq As Integer = Globals.GlobalSettings.UserOptions.DifferentialBackupFrequency("")
            Dim logBackFrequency As Integer = Globals.GlobalSettings.UserOptions.LogBackupFrequency("")

            Dim nextFullBackup As Date = Globals.GlobalSettings.UserOptions.NextFullBackup("")

            If Globals.GlobalSettings.UserOptions.FullBackupFrequency("") > 0 AndAlso
                libLockdown.modMisc.DateNow >= nextFullBackup AndAlso
                nextFullBackup <> #1/1/1900# Then
                'Perform Full backup
                Globals.GlobalSettings.Site.BackupDatabaseByType(libLockdown.LockdownTransfer.ILockdownTransferBackupType.Full)
                ' A full backup needs a positive frequency, a next date that has been reached, and
                ' a next date other than 1/1/1900, so a stored 1/1/1900 blocks full backups. The
                ' next date is the last one plus the frequency in days: with frequency 7, the next
                ' full backup falls seven days after this one.
                Globals.GlobalSettings.UserOptions.LastFullBackup("") = libLockdown.modMisc.DateNow()
                Globals.GlobalSettings.UserOptions.NextFullBackup("") = Globals.GlobalSettings.UserOptions.LastFullBackup("").AddDays(fullBackFreq)

            ElseIf Globals.GlobalSettings.UserOptions.LogBackupFrequency("") > 0 AndAlso
            Globals.GlobalSettings.UserOptions.LastLogBackup("") <= libLockdown.modMisc.DateNow().AddHours(-logBackFrequency) AndAlso
            Globals.GlobalSettings.UserOptions.LastFullBackup("") < libLockdown.modMisc.DateNow.AddHours(-CInt(Globals.GlobalSettings.UserOptions.LogBackupFrequency(""))) Then
                'Log File Backup

                Globals.GlobalSettings.Site.BackupDatabaseByType(libLockdown.LockdownTransfer.ILockdownTransferBackupType.Transaction)
                ' Log backups count in hours: one runs when the last log backup is at least that
                ' many hours old and the last full backup is older than that. Example: frequency
                ' 4, last log backup 5 hours ago, last full 2 days ago runs a log backup; a full
                ' backup 3 hours ago skips it.
                Globals.GlobalSettings.UserOptions.LastLogBackup("") = libLockdown.modMisc.DateNow()


            ElseIf Globals.GlobalSettings.UserOptions.DifferentialBackupFrequency("") > 0 AndAlso
                Not Globals.GlobalSettings.UserOptions.LastDifferentialBackup("") > libLockdown.modMisc.DateNow.AddDays(-diffBackFreq) Then
                'Perform a differential backup
                Globals.GlobalSettings.Site.BackupDatabaseByType(libLockdown.LockdownTransfer.ILockdownTransferBackupType.Differential)
                ' Differential backups count in days and run once the last differential is no
                ' later than the frequency in days before now; this branch is reached only when no
                ' full or log backup ran.
                Globals.GlobalSettings.UserOptions.LastDifferentialBackup("") = libLockdown.modMisc.DateNow()
            End If

        Catch ex As Exception
            EventLogEntry("Error performing auto offsite backup: " & ex.Message, EventLogType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Compresses backups waiting to be compressed, then reloads the same list with those in the
    ''' Compressing status and calls CompressToZip on them too, so records left mid-compression are
    ''' retried. lastID names the backup that failed in the log, and one failure ends both loops.
    ''' </summary>
    Public Sub CompressBackupFiles()
        Dim lastID As Integer

        Try
            Dim backupList As New libLockdown.AutoOffsiteBackupList
            backupList.DBFind(True, libLockdown.AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, libLockdown.AutoOffsiteBackup.BackupStatuses.ReadyToCompress)
            For Each backup As libLockdown.AutoOffsiteBackup In backupList
                lastID = backup.AutoOffsiteBackupID
                backup.CompressToZip()
            Next

            backupList.DBFind(True, libLockdown.AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, libLockdown.AutoOffsiteBackup.BackupStatuses.Compressing)
            For Each backup As libLockdown.AutoOffsiteBackup In backupList
                lastID = backup.AutoOffsiteBackupID
                backup.CompressToZip()
            Next
        Catch ex As Exception
            EventLogEntry("Error compressing backup file (" & lastID.ToString & "): " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors CompressBackupFiles for uploads: ready backups first, then records still marked
    ''' Uploading, with lastID naming the backup that threw.
    ''' </summary>
    Public Sub UploadBackupFiles()
        Dim lastID As Integer

        Try
            Dim backupList As New libLockdown.AutoOffsiteBackupList
            backupList.DBFind(True, libLockdown.AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, libLockdown.AutoOffsiteBackup.BackupStatuses.ReadyToUpload)
            For Each backup As libLockdown.AutoOffsiteBackup In backupList
                lastID = backup.AutoOffsiteBackupID

                backup.UploadBackupFile()

            Next

            backupList.DBFind(True, libLockdown.AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, libLockdown.AutoOffsiteBackup.BackupStatuses.Uploading)
            For Each backup As libLockdown.AutoOffsiteBackup In backupList
                lastID = backup.AutoOffsiteBackupID

                backup.UploadBackupFile()

            Next

        Catch ex As Exception
            EventLogEntry("Error uploading backup file (" & lastID.ToString & "): " & ex.Message, EventLogType.Error)
        End Try
    End Sub
#End Region

#Region "auto config"

    ''' <summary>
    ''' Starts auto configuration only when the station is not manually configured and config.ini in
    ''' the server shared folder reads as valid. It then registers a handler for "LDSRVPROBE" string
    ''' packets and listens for UDP on all local addresses at port 24544. On any exception both are
    ''' undone and the exception is rethrown to the caller.
    ''' </summary>
    Public Sub StartCommunication()
        Try

            Dim sc = New libLockdown.StationConfig()
            sc.DBFind()

            If sc.ManualConfig = False Then

                EventLogEntry("Auto Config Enabled  ", EventLogType.Information)
                Dim sharedConfig = New libLockdown.StationConfig()
                sharedConfig.DBFind(Path.Combine(sc.ServerSharedFolder, "config.ini"))

                If sharedConfig.ValidConfig Then
                    EventLogEntry("Started Listening for config  ", EventLogType.Information)

                    ' Then configure the listener
                    NetworkComms.AppendGlobalIncomingPacketHandler(Of String)("LDSRVPROBE", AddressOf HandleIncomingLdsrvProbePackets)

                    ' The handler is registered before listening starts, so a packet arriving at
                    ' once already has a handler.
                    Connection.StartListening(ConnectionType.UDP, New System.Net.IPEndPoint(System.Net.IPAddress.Any, 24544), False)
                Else
                    EventLogEntry("The config file in the server shared folder is invalid or does not exist.", EventLogType.Error)
                End If
            Else
                EventLogEntry("auto config disabled  ", EventLogType.Warning)
            End If

        Catch ex As Exception
            EventLogEntry(ex.ToString(), EventLogType.Error)
            ' always stop listening if there is an error
            Connection.StopListening()
            NetworkComms.RemoveGlobalIncomingPacketHandler("LDSRVPROBE")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Undoes StartCommunication for every local listener, not only the UDP one, and drops the
    ''' probe handler.
    ''' </summary>
    Private Sub StopListening()
        Connection.StopListening(Connection.AllExistingLocalListeners())
        NetworkComms.RemoveGlobalIncomingPacketHandler("LDSRVPROBE")
    End Sub
#End Region

    ''' <summary>
    ''' Runs every pending export in turn; a success clears the export's stored error and a failure
    ''' records one. Any message returned in Result is logged and then reset, so it is logged once
    ''' and is not carried into the next export's check.
    ''' </summary>
    Private Sub PendingExports()

        Try
            Debug.WriteLine("Processing Pending Exports")

            Dim pendingExportList As New libLockdown.PendingExportList

            pendingExportList.DBFind(DirectCast(Nothing, libLockdown.PendingExportList.DBFindEnum), Nothing)

            Dim Result As String = Nothing

            For Each pendingExport As libLockdown.PendingExport In pendingExportList

                Dim ExpResult = pendingExport.DoExport(Result)

                If ExpResult Then
                    pendingExport.RemoveError()
                Else
                    pendingExport.LogError()
                End If

                If Not String.IsNullOrEmpty(Result) Then
                    EventLogEntry(Result, EventLogType.Error)
                    Result = String.Empty
                End If
            Next

        Catch ex As Exception

            EventLogEntry(ex.Message & " " & ex.StackTrace, EventLogType.Error)

        End Try

    End Sub

#Region "Cleanup Lockdown Shared Folder"

    ''' <summary>
    ''' Returns at once when shared folders are allowed. The 30-day rules compare LastWriteTime with
    ''' midnight 30 days back, so a file written later on that day survives until the following day;
    ''' the PDF rules compare CreationTime with the current time and need more than 180 full days.
    ''' The method has no handler, so a missing folder or a locked file throws to the caller.
    ''' </summary>
    Private Sub CleanupLockdownSharedFolderFiles()
        If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
            Exit Sub
        End If

        'Let's handle the standard delete file criteria:
        '   1) any file in the data folder that is older than 30 days that match file POrder*.txt pattern
        '   2) any file in the data folder that is older than 180 days that match file SalesByProduct*.pdf, GroupSales*.pdf, Invoice*.pdf or AtmFeeCollectionStatement*.pdf pattern
        '   3) any file in the export folder that is older than 30 days that begin with "Order" or "Credit"

        'first delete orders from the data folder that are more than 30 days old
        Dim crntDirectory As New DirectoryInfo(Globals.GlobalSettings.StationConfig.SiteFolder)
        For Each crntFile As FileInfo In crntDirectory.GetFiles("POrder*.txt")
            If crntFile.LastWriteTime < DateTime.Today.Subtract(New TimeSpan(30, 0, 0, 0)) Then
                crntFile.Delete()
            End If
        Next

        'next delete sales by product, group sales, invoices and ATM fee statements in the data folder that are more than 180 days old
        crntDirectory = New DirectoryInfo(Globals.GlobalSettings.StationConfig.SiteFolder)
        ' Only PDFs with the listed prefixes are removed; others in the folder are kept whatever
        ' their age.
        For Each crntFile As FileInfo In crntDirectory.GetFiles("*.pdf")
            If crntFile.Name.StartsWith("AtmFeeCollectionStatement") Then
                If System.DateTime.Now.Subtract(crntFile.CreationTime).TotalDays > 180 Then
                    crntFile.Delete()
                End If
            End If
            If crntFile.Name.StartsWith("SalesByProduct") OrElse
             crntFile.Name.StartsWith("GroupSales") OrElse
             crntFile.Name.StartsWith("Invoice") Then
                If System.DateTime.Now.Subtract(crntFile.CreationTime).TotalDays > 180 Then
                    crntFile.Delete()
                End If
            End If
        Next

        'last delete purchase orders and credit memos from the export file that go back more than 30 days
        crntDirectory = New DirectoryInfo(Globals.GlobalSettings.UserOptions.InvoiceExportFolder(""))
        ' The export folder comes from user options, not the station site folder, and only files
        ' starting with Order or Credit are checked.
        For Each crntFile As FileInfo In crntDirectory.GetFiles("Order*.txt")
            If crntFile.LastWriteTime < DateTime.Today.Subtract(New TimeSpan(30, 0, 0, 0)) Then
                crntFile.Delete()
            End If
        Next
        For Each crntFile As FileInfo In crntDirectory.GetFiles("Credit*.txt")
            If crntFile.LastWriteTime < DateTime.Today.Subtract(New TimeSpan(30, 0, 0, 0)) Then
                crntFile.Delete()
            End If
        Next

    End Sub

#End Region

#Region "Process CorrecTek Bill Import"
    ''' <summary>
    ''' Imports each file at the top of the billing folder; files created within the last minute are
    ''' left for a later run. After import a still-present file is moved to Archive with a timestamp
    ''' suffix, for example bill.csv becomes bill_yyyyMMdd_HHmmss.csv. A file whose import throws
    ''' goes to Failures under the same naming. GetFiles returns top-level files only, so files in
    ''' Archive and Failures are never read again.
    ''' </summary>
    Private Sub ProcessCorrecTekBillImport()
        If (Not Globals.GlobalSettings.UserOptions.CorrecTekBillingEnabled("")) Then
            Return
        End If

        Try
            Dim billingFolder As New DirectoryInfo(Globals.GlobalSettings.UserOptions.CorrecTekBillingFolder(""))

            For Each billfile As FileInfo In billingFolder.GetFiles()
                ' The per-file handler keeps one bad file from stopping the others; the outer
                ' handler covers a missing or unreadable billing folder.
                Try
                    If (billfile.CreationTime < libLockdown.modMisc.DateNow.AddMinutes(-1)) Then
                        Dim tftFile As libLockdown.CorrectTekBilling = New libLockdown.CorrectTekBilling
                        tftFile.FileName = billfile.FullName
                        tftFile.Import(libLockdown.CorrectTekBilling.FileLockParameters.NoLock)

                        If (billfile.Exists) Then
                            Try
                                Dim archiveLocation As New DirectoryInfo(Path.Combine(Globals.GlobalSettings.UserOptions.CorrecTekBillingFolder(""), "Archive"))
                                If (Not archiveLocation.Exists) Then
                                    archiveLocation.Create()
                                End If
                                billfile.MoveTo(Path.Combine(archiveLocation.FullName, IO.Path.GetFileNameWithoutExtension(billfile.FullName) & "_" & System.DateTime.Now.ToString("yyyyMMdd_HHmmss") & billfile.Extension))
                            Catch ex As Exception
                                EventLogEntry("Could Not Archive File: " & billfile.FullName & " because: " & ex.Message, EventLogType.Error)
                            End Try
                        End If

                    End If
                Catch ex As Exception
                    EventLogEntry("Error during the CorrecTek bill import" & Environment.NewLine & ex.Message,
                                  EventLogType.Error)
                    Try
                        Dim archiveLocation As New DirectoryInfo(Path.Combine(Globals.GlobalSettings.UserOptions.CorrecTekBillingFolder(""), "Failures"))
                        If (Not archiveLocation.Exists) Then
                            archiveLocation.Create()
                        End If
                        billfile.MoveTo(Path.Combine(archiveLocation.FullName, Path.GetFileNameWithoutExtension(billfile.FullName) & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & billfile.Extension))
                    Catch ex2 As Exception
                        EventLogEntry("CorrecTek bill import could not move failed file to failure folder: " & ex2.Message,
                                      EventLogType.Error)
                    End Try

                End Try
            Next
        Catch ex As Exception
            EventLogEntry("Error during the CorrecTek bill import" & Environment.NewLine & ex.Message, EventLogType.Error)
        End Try
    End Sub

#End Region

#Region "upload products"
    ''' <summary>
    ''' Uploads the onsite customer's price list when an access token exists, an onsite customer is
    ''' set, and either the upload trigger is on or the last upload is over an hour old. Example: an
    ''' upload at 10:00 blocks later calls until just after 11:00 unless the trigger is set.
    ''' </summary>
    Private Sub UploadProducts()
        Try

            If String.IsNullOrEmpty(Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken("")) Then Return

            If Not Globals.GlobalSettings.UserOptions.TriggerProductUpload("") AndAlso Globals.GlobalSettings.UserOptions.LastLTProductUpload("").AddHours(1) >= modMisc.DateNow() Then Return

            If Globals.GlobalSettings.OnsiteCustomer Is Nothing Then Return

            Dim lockdownTransfer As libLockdown.ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer()

            Using ms As New MemoryStream
                Globals.GlobalSettings.OnsiteCustomer.ExportPriceListStream(ms)
                ' The stream is rewound after writing, so the upload reads the price list from its
                ' start.
                ms.Position = 0

                Dim resp As libLockdown.LockdownTransfer.ILockdownTransferwsAuthenticatedResponse = lockdownTransfer.UploadProducts(ms)

                ' The timestamp and trigger are reset whether or not the response reports success,
                ' so a rejected upload is retried only after another hour or a new trigger.
                Globals.GlobalSettings.UserOptions.LastLTProductUpload("") = modMisc.DateNow()
                Globals.GlobalSettings.UserOptions.TriggerProductUpload("") = False

                If Not resp.Success Then EventLogEntry("Error during UploadProducts: " & resp.Message, EventLogType.Error)
            End Using

        Catch ex As Exception

            EventLogEntry("Error during UploadProducts: ", EventLogType.Error, ex)

        End Try
    End Sub
#End Region

End Class
