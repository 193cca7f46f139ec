' Drives a manual test form for the offsite backup pipeline. Its buttons take a database backup of
' a chosen type, zip backups waiting for compression, upload backups waiting to go offsite,
' extract a chosen zip archive, and switch the site database's recovery model. The compress and
' upload steps pick their work from AutoOffsiteBackup records found by backup status
' (ReadyToCompress or ReadyToUpload). Pipeline failures are written to the event log, while
' extraction results and errors appear in message boxes. Loading the form shows the current
' recovery model so it can be compared with the model shown after a change.
Imports libLockdown

Public Class frmOffsiteBackupUploadTester

    Private Shared ReadOnly _RecentFileCache As System.Runtime.Caching.ObjectCache = New System.Runtime.Caching.MemoryCache("RecentFileCache")
    Private Shared ReadOnly _IncomingStreamCache As System.Runtime.Caching.ObjectCache = New System.Runtime.Caching.MemoryCache("IncomingStreamCache")

    Private Sub btnUpload_Click(sender As System.Object, e As System.EventArgs) Handles btnUpload.Click
        UploadBackupFiles()
    End Sub

    ''' <summary>
    ''' Maps the checked radio button to a backup type. Select Case True takes the first case whose
    ''' expression is True, so Full is tested before Differential, and Differential before Log.
    ''' </summary>
    Private Sub btnStartBackup_Click(sender As System.Object, e As System.EventArgs) Handles btnStartBackup.Click
        Dim nBackupType As libLockdown.LockdownTransfer.ILockdownTransferBackupType

        Select Case True
            Case rbFull.Checked
                nBackupType = libLockdown.LockdownTransfer.ILockdownTransferBackupType.Full
            Case rbDifferential.Checked
                nBackupType = libLockdown.LockdownTransfer.ILockdownTransferBackupType.Differential
            Case rbLog.Checked
                nBackupType = libLockdown.LockdownTransfer.ILockdownTransferBackupType.Transaction
            Case Else
                MessageBox.Show("Must select a backup type option")
        End Select

        ' Errors inside PerformAutoOffsiteBackup are logged there, not raised back to this
        ' handler.
        PerformAutoOffsiteBackup(nBackupType)
    End Sub

    Private Sub btnCompress_Click(sender As System.Object, e As System.EventArgs) Handles btnCompress.Click
        CompressBackupFiles()
    End Sub

    ''' <summary>
    ''' Takes one database backup of the given type through the site object, then records its time
    ''' in the user options. Only a Full backup also schedules the next full backup. For example, a
    ''' full frequency of 7 with a backup taken now puts the next full backup seven days from now.
    ''' </summary>
    Public Sub PerformAutoOffsiteBackup(backupType As libLockdown.LockdownTransfer.ILockdownTransferBackupType)
        Dim sBackupName As String

        Try
            Dim nFullFrequency As Integer
            Dim nDifferentialFrequency As Integer
            Dim nLogFrequency As Integer

            Dim dNextFullBackup As Date


            'If Lockdown DB is currently restoring a backup don't allow any backups
            If Globals.GlobalSettings.Database.TransactionDepth <> 0 Then Exit Sub

            'get auto offsite backup schedule for this site
            nFullFrequency = Globals.GlobalSettings.UserOptions.FullBackupFrequency()
            nDifferentialFrequency = Globals.GlobalSettings.UserOptions.DifferentialBackupFrequency()
            nLogFrequency = Globals.GlobalSettings.UserOptions.LogBackupFrequency()

            'get next full backup date
            dNextFullBackup = Globals.GlobalSettings.UserOptions.NextFullBackup()

            'take the appropriate backup
            Select Case backupType
                Case libLockdown.LockdownTransfer.ILockdownTransferBackupType.Full
                    sBackupName = "Full"
                    Globals.GlobalSettings.Site.BackupDatabaseByType(libLockdown.LockdownTransfer.ILockdownTransferBackupType.Full)

                    ' The last-full time is stored first because the next-full date on the
                    ' following line is computed from it.
                    Globals.GlobalSettings.UserOptions.LastFullBackup() = modMisc.DateNow()

                    Globals.GlobalSettings.UserOptions.NextFullBackup() = Globals.GlobalSettings.UserOptions.LastFullBackup.AddDays(nFullFrequency)
                Case libLockdown.LockdownTransfer.ILockdownTransferBackupType.Differential
                    sBackupName = "Differential"
                    Globals.GlobalSettings.Site.BackupDatabaseByType(libLockdown.LockdownTransfer.ILockdownTransferBackupType.Differential)
                    Globals.GlobalSettings.UserOptions.LastDifferentialBackup() = modMisc.DateNow()
                Case libLockdown.LockdownTransfer.ILockdownTransferBackupType.Transaction
                    sBackupName = "Transaction"
                    Globals.GlobalSettings.Site.BackupDatabaseByType(libLockdown.LockdownTransfer.ILockdownTransferBackupType.Transaction)
                    Globals.GlobalSettings.UserOptions.LastLogBackup() = modMisc.DateNow()
            End Select

        Catch ex As Exception
            ' Exceptions are logged with the backup type name and are not rethrown.
            EventLogEntry(Me.GetType(), "Error performing auto offsite backup for type (" & sBackupName & ") : " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Finds every backup in ReadyToCompress status and zips each one. It then runs the same status
    ''' query again and zips whatever that second query returns. nBackupID holds the record in
    ''' progress so the log entry names the backup that failed.
    ''' </summary>
    Public Sub CompressBackupFiles()
        Dim nBackupID As Integer

        ' One Try wraps both passes, so the first failing backup ends the whole run. Backups not
        ' yet reached wait for the next call.
        Try
            Dim oAutoBackupList As AutoOffsiteBackupList
            Dim oAutoBackup As AutoOffsiteBackup
            oAutoBackupList = New AutoOffsiteBackupList

            oAutoBackupList.DBFind(True, AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, AutoOffsiteBackup.BackupStatuses.ReadyToCompress)
            For Each oAutoBackup In oAutoBackupList
                nBackupID = oAutoBackup.AutoOffsiteBackupID
                oAutoBackup.CompressToZip()
            Next

            ' Reloads the list with the same status query before the second pass.
            oAutoBackupList.DBFind(True, AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, AutoOffsiteBackup.BackupStatuses.ReadyToCompress)
            For Each oAutoBackup In oAutoBackupList
                nBackupID = oAutoBackup.AutoOffsiteBackupID
                oAutoBackup.CompressToZip()
            Next
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "Error compressing backup file (" & nBackupID.ToString() & "): " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Extracts the zip file named in txtInputPath into the folder in txtOutputPath.
    ''' ExtractToDirectory throws if an extracted file already exists in the target, and that error
    ''' is then shown in the message box.
    ''' </summary>
    Public Sub UncompressFile()
        Try
            Dim InputPath As Object = txtInputPath.Text
            Dim OutputPath As Object = txtOutputPath.Text

            System.IO.Compression.ZipFile.ExtractToDirectory(InputPath, OutputPath)

            MessageBox.Show($"Extraction of {InputPath} completed")
        Catch ex As Exception
            MessageBox.Show("Error uncompressing file: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects backups in ReadyToUpload status and uploads each one, then repeats the query and
    ''' uploads whatever it returns. As with compression, one Try covers both passes, and nBackupID
    ''' names the failing record in the log.
    ''' </summary>
    Public Sub UploadBackupFiles()
        Dim nBackupID As Integer

        Try
            Dim oAutoBackupList As AutoOffsiteBackupList
            Dim oAutoBackup As AutoOffsiteBackup
            oAutoBackupList = New AutoOffsiteBackupList

            ''select all backup files flagged for upload
            oAutoBackupList.DBFind(True, AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, AutoOffsiteBackup.BackupStatuses.ReadyToUpload)
            For Each oAutoBackup In oAutoBackupList
                nBackupID = oAutoBackup.AutoOffsiteBackupID
                'send backup over WAN
                oAutoBackup.UploadBackupFile()
            Next

            oAutoBackupList.DBFind(True, AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, AutoOffsiteBackup.BackupStatuses.ReadyToUpload)
            For Each oAutoBackup In oAutoBackupList
                nBackupID = oAutoBackup.AutoOffsiteBackupID
                'send backup over WAN
                oAutoBackup.UploadBackupFile()
            Next
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "Error uploading backup file (" & nBackupID.ToString() & "): " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the recovery radio buttons to a recovery model. When none is checked it exits, so no
    ''' change is attempted.
    ''' </summary>
    Private Sub btnChangeRecoveryModel_Click(sender As System.Object, e As System.EventArgs) Handles btnChangeRecoveryModel.Click
        Dim nType As clDatabase.RecoveryModelTypes

        Try
            Select Case True
                Case rbRecoveryFull.Checked
                    nType = clDatabase.RecoveryModelTypes.Full
                Case rbRecoveryBulk.Checked
                    nType = clDatabase.RecoveryModelTypes.BulkLogged
                Case rbRecoverySimple.Checked
                    nType = clDatabase.RecoveryModelTypes.Simple
                Case Else
                    MessageBox.Show("Must select a backup type option")
                    Exit Sub
            End Select

            ' Applies the chosen model to the site's database by name.
            Globals.GlobalSettings.Database.ChangeDatabaseRecoveryModel(Globals.GlobalSettings.Site.DBName, nType)

            ' Reads the model back from the database, so lblNewModel shows what the server reports
            ' rather than the option that was picked.
            lblNewModel.Text = Globals.GlobalSettings.Database.GetDatabaseRecoveryModel(Globals.GlobalSettings.Site.DBName)
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "Error Changing Recovery Model: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills lblOldModel once at load and never refreshes it, so it stays as the before value.
    ''' </summary>
    Private Sub frmOffsiteBackupUploadTester_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblOldModel.Text = Globals.GlobalSettings.Database.GetDatabaseRecoveryModel(Globals.GlobalSettings.Site.DBName)
    End Sub

    ''' <summary>
    ''' Runs the zip extraction using the two path text boxes.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        UncompressFile()
    End Sub
End Class
