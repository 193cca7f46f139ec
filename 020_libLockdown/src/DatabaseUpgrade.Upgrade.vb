' Upgrades a database by version number, applying numbered schema steps and then numbered data
' steps for each version above the number the caller supplies. Control runs in a fixed line: an
' optional backup, joining a transaction on the passed Database, the structure pass, the data pass
' with one DBVersion save per listed version, and then the commit, with a rollback and rethrow on
' any failure. Progress text goes out through the UpgradeMessage event, and a restart request goes
' out through UpgradeRestart. GlobalSettings supplies the site, the backup options and the
' database used for the backup date, while the Registry argument records DBVersion on the passed
' Database.
Imports clDatabase
Imports DebitCardBase.Debitcards
Imports libLockdown.Globals

Partial Public Class DatabaseUpgrade

    ''' <summary>
    ''' Brings the database from iCurrentVersion up to _iRequiredVersion in two passes. The first
    ''' pass runs every structure step numbered above the starting version. The second runs every
    ''' data step and saves DBVersion after each one. iCurrentVersion is never changed, so every
    ''' test below compares against the version the call started from. The function declares no
    ''' return type and has no Return, so callers always get Nothing. A failure reaches the caller
    ''' only as the exception rethrown at the end. With UnitTesting set, the backup, the
    ''' transaction, the commit and the rollback are all skipped.
    ''' </summary>
    Public Function Upgrade(ByVal iCurrentVersion As Long, ByRef Database As Database, ByVal Registry As clDatabase.Registry, Optional ByVal UnitTesting As Boolean = False)

        ' Set only when the starting version is below 1. The restart event at the end fires in no
        ' other case.
        Dim bRestartUsers As Boolean

        ' Every exception from here on ends in the handler at the bottom, which rethrows it to the
        ' caller. That includes a failed backup retry and the rethrown first backup failure.
        Try

            ' Raised before the backup, so a listener sees it even when the run then stops at the
            ' backup prompt.
            RaiseEvent UpgradeMessage("Upgrading Database...")

            ' A normal run always takes the backup, joins the transaction and commits, even when
            ' the database is already current and no step below runs.
            If UnitTesting = False Then
                ' The backup has its own Try so that a backup failure can be answered here, with
                ' the SQL Azure skip or a path prompt and one retry, instead of going straight to
                ' the outer handler. A backup error leaves this block only when the prompt is
                ' declined or the retry itself throws. Either way no structure or data step has
                ' run yet.
                Try
                    ' With this option set no backup is attempted and the prompt below is never
                    ' shown.
                    If GlobalSettings.SiteOptions.IgnoreBackupOnUpdate = False Then
                        ' The file name depends on neither the version nor the time. A site with
                        ' code ABC always gets ABC_UPG.bak in the configured path.
                        Database.Backup(GlobalSettings.Site.DBName, GlobalSettings.Site.Code & "_UPG.bak", GlobalSettings.SiteOptions.DBBackupPath, Site.BackupPassword)
                        ' Nested inside the backup Try so that a failed date write is caught here.
                        ' Without this, the write error would reach the backup Catch below, which
                        ' would treat it as a backup failure and open the path prompt, even though
                        ' the backup itself had succeeded.
                        Try
                            ' The time is stored as Now.ToString, which follows the current
                            ' culture's date format. It is written through GlobalSettings.Registry
                            ' and GlobalSettings.Database, not the Registry and Database passed
                            ' in. It is also written before the transaction is joined. A failure
                            ' here is swallowed and the upgrade goes on. The retry after the
                            ' prompt below writes no date at all.
                            GlobalSettings.Registry.SaveSettingDB("LastBackupDateSingle", Now.ToString, GlobalSettings.Site.SiteID, 0, 0, True, True, GlobalSettings.Database)
                        Catch ex As Exception
                            'its ok if there are no backups yet setup
                        End Try
                    End If
                Catch ex As Exception
                    ' Exact, case-sensitive match on the server's message text. Any other failure,
                    ' or the same failure worded differently, goes to the prompt instead of the
                    ' skip.
                    If ex.Message.IndexOf("Statement 'BACKUP DATABASE' is not supported in this version of SQL Server") < 0 Then
                        ' Used only for the single retry, where it takes the place of
                        ' GlobalSettings.SiteOptions.DBBackupPath. The shown code keeps it only in
                        ' this local variable and never writes it back to the site options. A
                        ' later upgrade therefore starts again from the configured path.
                        Dim path As String = ""
                        ' InputBox is modal and holds the upgrade until the user answers. Cancel
                        ' returns an empty string.
                        path = InputBox("There has been a problem creating a backup.  Enter a new path for the backup file:" & vbNewLine, "Backup Path")
                        ' Whitespace-only input counts as empty, but the untrimmed text is what
                        ' gets passed as the path. Leading or trailing spaces reach Backup
                        ' unchanged.
                        If path.Trim.Length > 0 Then
                            ' Only one retry, with the same file name and password. If this call
                            ' throws, that exception leaves the Catch for the outer handler and
                            ' the first failure is lost.
                            Database.Backup(GlobalSettings.Site.DBName, GlobalSettings.Site.Code & "_UPG.bak", path, Site.BackupPassword)
                        Else
                            ' Declining to give a path aborts the whole upgrade with the first
                            ' backup error, before any step has run.
                            Throw ex
                        End If
                    Else
                        ' On this path the upgrade continues with no backup at all, and only the
                        ' event log records the skip.
                        modMisc.EventLogEntry(Me.GetType, "SQL Azure detected.  Skipping backup.", EventLogType.Information)
                    End If
                End Try

                ' Joined only after the backup, because SQL Server does not allow BACKUP DATABASE
                ' inside a multi-statement transaction. Every step and DBVersion save after this
                ' runs on the joined transaction until the commit or rollback at the end. In unit
                ' tests nothing is joined, so each step applies at once and nothing is undone on
                ' failure.
                Database.JoinTransaction()
            End If

            ' Structure pass. Blocks run in the order written, not in numeric order, and each runs
            ' when the starting version is below its number. Starting at 902, this pass raises the
            ' 903 message, then runs steps 904, 905 and the final _iRequiredVersion step, and
            ' nothing else. A block added after that final block runs after the _iRequiredVersion
            ' step. Up to 105 the message is raised before the step; from 106 on it comes after.
            If iCurrentVersion < 2 Then
                ' Starting at 0 or 1, this is the first structure step to run. Starting at 2 or
                ' higher, it is skipped. Nothing in either pass exits early, so every later guard
                ' is still tested in turn, whatever the start.
                RaiseEvent UpgradeMessage("DB to Version 2 Structure")
                UpgradeVersion2DataStructure(Database)
            End If

            ' A database recorded at 2 skips the block above and enters here. The guard is the
            ' only thing that decides step 3 is still owed. Nothing in this method inspects the
            ' actual schema to confirm which steps were applied earlier.
            If iCurrentVersion < 3 Then
                RaiseEvent UpgradeMessage("DB to Version 3 Structure")
                UpgradeVersion3DataStructure(Database)
            End If

            If iCurrentVersion < 4 Then
                RaiseEvent UpgradeMessage("DB to Version 4 Structure")
                UpgradeVersion4DataStructure(Database)
            End If

            ' Structure steps 2 through 11 have no data step of the same number. For each of them
            ' the data pass only writes the number to DBVersion, in the same ascending order.
            If iCurrentVersion < 5 Then
                RaiseEvent UpgradeMessage("DB to Version 5 Structure")
                UpgradeVersion5DataStructure(Database)
            End If

            If iCurrentVersion < 6 Then
                RaiseEvent UpgradeMessage("DB to Version 6 Structure")
                UpgradeVersion6DataStructure(Database)
            End If

            ' A new version needs a block here at its numeric position and, if the number is to be
            ' recorded, a matching save in the data pass. A structure block with no save leaves
            ' DBVersion skipping that number, as happens for 161, 213, 220, 304 and 305.
            If iCurrentVersion < 7 Then
                RaiseEvent UpgradeMessage("DB to Version 7 Structure")
                UpgradeVersion7DataStructure(Database)
            End If

            If iCurrentVersion < 8 Then
                RaiseEvent UpgradeMessage("DB to Version 8 Structure")
                UpgradeVersion8DataStructure(Database)
            End If

            ' With a start of 8, this is the first block to run. Blocks 2 to 8 are skipped because
            ' 8 is not below them, and every block from here on runs.
            If iCurrentVersion < 9 Then
                RaiseEvent UpgradeMessage("DB to Version 9 Structure")
                UpgradeVersion9DataStructure(Database)
            End If

            If iCurrentVersion < 10 Then
                RaiseEvent UpgradeMessage("DB to Version 10 Structure")
                UpgradeVersion10DataStructure(Database)
            End If

            If iCurrentVersion < 11 Then
                RaiseEvent UpgradeMessage("DB to Version 11 Structure")
                UpgradeVersion11DataStructure(Database)
            End If

            ' This pass has no block for 12. Version 12's only work is UpgradeVersion12Data in the
            ' data pass.
            If iCurrentVersion < 13 Then
                ' A database recorded at 12 arrives here first. The number 12 is written only by
                ' the data-pass save that follows UpgradeVersion12Data.
                RaiseEvent UpgradeMessage("DB to Version 13 Structure")
                UpgradeVersion13DataStructure(Database)
            End If

            If iCurrentVersion < 14 Then
                RaiseEvent UpgradeMessage("DB to Version 14 Structure")
                UpgradeVersion14DataStructure(Database)
            End If

            ' No guard has an upper bound. A start far below the required version therefore runs
            ' every step back to back in this single call and, in a normal run, inside the single
            ' transaction joined above.
            If iCurrentVersion < 15 Then
                RaiseEvent UpgradeMessage("DB to Version 15 Structure")
                UpgradeVersion15DataStructure(Database)
            End If

            If iCurrentVersion < 16 Then
                RaiseEvent UpgradeMessage("DB to Version 16 Structure")
                UpgradeVersion16DataStructure(Database)
            End If

            If iCurrentVersion < 17 Then
                RaiseEvent UpgradeMessage("DB to Version 17 Structure")
                UpgradeVersion17DataStructure(Database)
            End If

            If iCurrentVersion < 18 Then
                RaiseEvent UpgradeMessage("DB to Version 18 Structure")
                UpgradeVersion18DataStructure(Database)
            End If

            If iCurrentVersion < 19 Then
                RaiseEvent UpgradeMessage("DB to Version 19 Structure")
                UpgradeVersion19DataStructure(Database)
            End If

            ' In this stretch every message ends with the word Structure. The data pass uses the
            ' form "Version N Data" for its few messages, so a listener can tell the two passes
            ' apart by that wording until the 87 block.
            If iCurrentVersion < 20 Then
                RaiseEvent UpgradeMessage("DB to Version 20 Structure")
                UpgradeVersion20DataStructure(Database)
            End If

            If iCurrentVersion < 21 Then
                RaiseEvent UpgradeMessage("DB to Version 21 Structure")
                UpgradeVersion21DataStructure(Database)
            End If

            If iCurrentVersion < 22 Then
                RaiseEvent UpgradeMessage("DB to Version 22 Structure")
                UpgradeVersion22DataStructure(Database)
            End If

            ' No block for 23 here. Version 23 has only UpgradeVersion23Data in the data pass.
            If iCurrentVersion < 24 Then
                ' A database recorded at 23 resumes here. The number 23 comes only from the
                ' data-pass save that follows UpgradeVersion23Data.
                RaiseEvent UpgradeMessage("DB to Version 24 Structure")
                UpgradeVersion24DataStructure(Database)
            End If

            If iCurrentVersion < 25 Then
                RaiseEvent UpgradeMessage("DB to Version 25 Structure")
                UpgradeVersion25DataStructure(Database)
            End If

            If iCurrentVersion < 26 Then
                RaiseEvent UpgradeMessage("DB to Version 26 Structure")
                UpgradeVersion26DataStructure(Database)
            End If

            If iCurrentVersion < 27 Then
                RaiseEvent UpgradeMessage("DB to Version 27 Structure")
                UpgradeVersion27DataStructure(Database)
            End If

            If iCurrentVersion < 28 Then
                RaiseEvent UpgradeMessage("DB to Version 28 Structure")
                UpgradeVersion28DataStructure(Database)
            End If

            If iCurrentVersion < 29 Then
                RaiseEvent UpgradeMessage("DB to Version 29 Structure")
                UpgradeVersion29DataStructure(Database)
            End If

            If iCurrentVersion < 30 Then
                RaiseEvent UpgradeMessage("DB to Version 30 Structure")
                UpgradeVersion30DataStructure(Database)
            End If

            ' Step 31 has no data step, and the data pass writes only the number 31. The same
            ' holds for every version from 24 to 61: each has a structure step here and only a
            ' bare save in the data pass.
            If iCurrentVersion < 31 Then
                RaiseEvent UpgradeMessage("DB to Version 31 Structure")
                UpgradeVersion31DataStructure(Database)
            End If

            If iCurrentVersion < 32 Then
                RaiseEvent UpgradeMessage("DB to Version 32 Structure")
                UpgradeVersion32DataStructure(Database)
            End If

            If iCurrentVersion < 33 Then
                RaiseEvent UpgradeMessage("DB to Version 33 Structure")
                UpgradeVersion33DataStructure(Database)
            End If

            If iCurrentVersion < 34 Then
                RaiseEvent UpgradeMessage("DB to Version 34 Structure")
                UpgradeVersion34DataStructure(Database)
            End If

            If iCurrentVersion < 35 Then
                RaiseEvent UpgradeMessage("DB to Version 35 Structure")
                UpgradeVersion35DataStructure(Database)
            End If

            ' If this or any other structure step throws, no DBVersion save runs at all in this
            ' call, because every save sits in the data pass below. In a normal run the rollback
            ' then undoes the steps already applied. In unit tests those steps stay in place while
            ' DBVersion still holds the old number, so a second run repeats them.
            If iCurrentVersion < 36 Then
                RaiseEvent UpgradeMessage("DB to Version 36 Structure")
                UpgradeVersion36DataStructure(Database)
            End If

            If iCurrentVersion < 37 Then
                RaiseEvent UpgradeMessage("DB to Version 37 Structure")
                UpgradeVersion37DataStructure(Database)
            End If

            If iCurrentVersion < 38 Then
                RaiseEvent UpgradeMessage("DB to Version 38 Structure")
                UpgradeVersion38DataStructure(Database)
            End If

            If iCurrentVersion < 39 Then
                RaiseEvent UpgradeMessage("DB to Version 39 Structure")
                UpgradeVersion39DataStructure(Database)
            End If

            If iCurrentVersion < 40 Then
                RaiseEvent UpgradeMessage("DB to Version 40 Structure")
                UpgradeVersion40DataStructure(Database)
            End If

            If iCurrentVersion < 41 Then
                RaiseEvent UpgradeMessage("DB to Version 41 Structure")
                UpgradeVersion41DataStructure(Database)
            End If

            If iCurrentVersion < 42 Then
                RaiseEvent UpgradeMessage("DB to Version 42 Structure")
                UpgradeVersion42DataStructure(Database)
            End If

            If iCurrentVersion < 43 Then
                RaiseEvent UpgradeMessage("DB to Version 43 Structure")
                UpgradeVersion43DataStructure(Database)
            End If

            If iCurrentVersion < 44 Then
                RaiseEvent UpgradeMessage("DB to Version 44 Structure")
                UpgradeVersion44DataStructure(Database)
            End If

            If iCurrentVersion < 45 Then
                RaiseEvent UpgradeMessage("DB to Version 45 Structure")
                UpgradeVersion45DataStructure(Database)
            End If

            If iCurrentVersion < 46 Then
                RaiseEvent UpgradeMessage("DB to Version 46 Structure")
                UpgradeVersion46DataStructure(Database)
            End If

            If iCurrentVersion < 47 Then
                RaiseEvent UpgradeMessage("DB to Version 47 Structure")
                UpgradeVersion47DataStructure(Database)
            End If

            If iCurrentVersion < 48 Then
                RaiseEvent UpgradeMessage("DB to Version 48 Structure")
                UpgradeVersion48DataStructure(Database)
            End If

            If iCurrentVersion < 49 Then
                RaiseEvent UpgradeMessage("DB to Version 49 Structure")
                UpgradeVersion49DataStructure(Database)
            End If

            If iCurrentVersion < 50 Then
                RaiseEvent UpgradeMessage("DB to Version 50 Structure")
                UpgradeVersion50DataStructure(Database)
            End If

            If iCurrentVersion < 51 Then
                RaiseEvent UpgradeMessage("DB to Version 51 Structure")
                UpgradeVersion51DataStructure(Database)
            End If

            If iCurrentVersion < 52 Then
                RaiseEvent UpgradeMessage("DB to Version 52 Structure")
                UpgradeVersion52DataStructure(Database)
            End If

            If iCurrentVersion < 53 Then
                RaiseEvent UpgradeMessage("DB to Version 53 Structure")
                UpgradeVersion53DataStructure(Database)
            End If

            If iCurrentVersion < 54 Then
                RaiseEvent UpgradeMessage("DB to Version 54 Structure")
                UpgradeVersion54DataStructure(Database)
            End If

            If iCurrentVersion < 55 Then
                RaiseEvent UpgradeMessage("DB to Version 55 Structure")
                UpgradeVersion55DataStructure(Database)
            End If

            If iCurrentVersion < 56 Then
                RaiseEvent UpgradeMessage("DB to Version 56 Structure")
                UpgradeVersion56DataStructure(Database)
            End If

            If iCurrentVersion < 57 Then
                RaiseEvent UpgradeMessage("DB to Version 57 Structure")
                UpgradeVersion57DataStructure(Database)
            End If

            If iCurrentVersion < 58 Then
                RaiseEvent UpgradeMessage("DB to Version 58 Structure")
                UpgradeVersion58DataStructure(Database)
            End If

            If iCurrentVersion < 59 Then
                RaiseEvent UpgradeMessage("DB to Version 59 Structure")
                UpgradeVersion59DataStructure(Database)
            End If

            If iCurrentVersion < 60 Then
                RaiseEvent UpgradeMessage("DB to Version 60 Structure")
                UpgradeVersion60DataStructure(Database)
            End If

            If iCurrentVersion < 61 Then
                RaiseEvent UpgradeMessage("DB to Version 61 Structure")
                UpgradeVersion61DataStructure(Database)
            End If

            ' Version 62 has work in both passes. This structure step runs now, and
            ' UpgradeVersion62Data runs later in the data pass, just before 62 is saved.
            If iCurrentVersion < 62 Then
                RaiseEvent UpgradeMessage("DB to Version 62 Structure")
                UpgradeVersion62DataStructure(Database)
            End If

            If iCurrentVersion < 63 Then
                RaiseEvent UpgradeMessage("DB to Version 63 Structure")
                UpgradeVersion63DataStructure(Database)
            End If

            If iCurrentVersion < 64 Then
                RaiseEvent UpgradeMessage("DB to Version 64 Structure")
                UpgradeVersion64DataStructure(Database)
            End If

            ' Paired with UpgradeVersion65Data. Starting at 64, this step runs here and
            ' UpgradeVersion65Data runs in the data pass before 65 is saved. Starting at 65, both
            ' are skipped.
            If iCurrentVersion < 65 Then
                RaiseEvent UpgradeMessage("DB to Version 65 Structure")
                UpgradeVersion65DataStructure(Database)
            End If

            If iCurrentVersion < 66 Then
                RaiseEvent UpgradeMessage("DB to Version 66 Structure")
                UpgradeVersion66DataStructure(Database)
            End If

            If iCurrentVersion < 67 Then
                RaiseEvent UpgradeMessage("DB to Version 67 Structure")
                UpgradeVersion67DataStructure(Database)
            End If

            If iCurrentVersion < 68 Then
                RaiseEvent UpgradeMessage("DB to Version 68 Structure")
                UpgradeVersion68DataStructure(Database)
            End If

            ' Step 69 is the last structure call before the two blocks for 70 and 71, which do
            ' nothing. Starting at 68, the next call after this one is step 72.
            If iCurrentVersion < 69 Then
                RaiseEvent UpgradeMessage("DB to Version 69 Structure")
                UpgradeVersion69DataStructure(Database)
            End If

            ' Empty for 70: neither a message nor a step runs in this pass. Version 70's only step
            ' is UpgradeVersion70Data in the data pass.
            If iCurrentVersion < 70 Then
            End If

            ' Empty for 71 as well. Starting at 70, nothing happens in this pass between the start
            ' and structure step 72. The data pass then runs UpgradeVersion71Data.
            If iCurrentVersion < 71 Then
            End If

            ' Starting at 69, 70 or 71, this is the first structure step to run, since the blocks
            ' for 70 and 71 contain no code.
            If iCurrentVersion < 72 Then
                RaiseEvent UpgradeMessage("DB to Version 72 Structure")
                UpgradeVersion72DataStructure(Database)
            End If

            If iCurrentVersion < 73 Then
                RaiseEvent UpgradeMessage("DB to Version 73 Structure")
                UpgradeVersion73DataStructure(Database)
            End If

            ' Version 74 is paired with UpgradeVersion74Data. The progress message for that data
            ' step is one of only four that the data pass raises, together with those for 1, 70
            ' and 71.
            If iCurrentVersion < 74 Then
                RaiseEvent UpgradeMessage("DB to Version 74 Structure")
                UpgradeVersion74DataStructure(Database)
            End If

            If iCurrentVersion < 75 Then
                RaiseEvent UpgradeMessage("DB to Version 75 Structure")
                UpgradeVersion75DataStructure(Database)
            End If

            If iCurrentVersion < 76 Then
                RaiseEvent UpgradeMessage("DB to Version 76 Structure")
                UpgradeVersion76DataStructure(Database)
            End If

            If iCurrentVersion < 77 Then
                RaiseEvent UpgradeMessage("DB to Version 77 Structure")
                UpgradeVersion77DataStructure(Database)
            End If

            If iCurrentVersion < 78 Then
                RaiseEvent UpgradeMessage("DB to Version 77 Structure")
                UpgradeVersion78DataStructure(Database)
            End If

            If iCurrentVersion < 79 Then
                RaiseEvent UpgradeMessage("DB to Version 79 Structure")
                UpgradeVersion79DataStructure(Database)
            End If

            If iCurrentVersion < 80 Then
                RaiseEvent UpgradeMessage("DB to Version 80 Structure")
                UpgradeVersion80DataStructure(Database)
            End If

            If iCurrentVersion < 81 Then
                RaiseEvent UpgradeMessage("DB to Version 81 Structure")
                UpgradeVersion81DataStructure(Database)
            End If

            ' Structure steps 72 to 86 have no data steps, with the single exception of 74. The
            ' data pass writes the rest of those numbers with nothing run before them.
            If iCurrentVersion < 82 Then
                RaiseEvent UpgradeMessage("DB to Version 82 Structure")
                UpgradeVersion82DataStructure(Database)
            End If

            If iCurrentVersion < 83 Then
                RaiseEvent UpgradeMessage("DB to Version 83 Structure")
                UpgradeVersion83DataStructure(Database)
            End If

            If iCurrentVersion < 84 Then
                RaiseEvent UpgradeMessage("DB to Version 84 Structure")
                UpgradeVersion84DataStructure(Database)
            End If

            If iCurrentVersion < 85 Then
                RaiseEvent UpgradeMessage("DB to Version 85 Structure")
                UpgradeVersion85DataStructure(Database)
            End If

            If iCurrentVersion < 86 Then
                RaiseEvent UpgradeMessage("DB to Version 86 Structure")
                UpgradeVersion86DataStructure(Database)
            End If

            ' The message wording changes here. From this block on, structure-pass messages drop
            ' the trailing word Structure, so a listener that keys on that word stops seeing it
            ' from 87 upward.
            If iCurrentVersion < 87 Then
                ' Message only in this pass. Version 87's work is UpgradeVersion87Data, which runs
                ' after every structure step in this method, including those numbered far above
                ' 87.
                RaiseEvent UpgradeMessage("DB to Version 87")
            End If

            If iCurrentVersion < 88 Then
                ' Message only. UpgradeVersion88Data runs in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 88")
            End If

            ' With a start of 87 or 88, this is the first structure call, since the blocks for 87
            ' and 88 only raise messages.
            If iCurrentVersion < 89 Then
                RaiseEvent UpgradeMessage("DB to Version 89")
                UpgradeVersion89DataStructure(Database)
            End If

            If iCurrentVersion < 90 Then
                RaiseEvent UpgradeMessage("DB to Version 90")
                UpgradeVersion90DataStructure(Database)
            End If

            If iCurrentVersion < 91 Then
                RaiseEvent UpgradeMessage("DB to Version 91")
                UpgradeVersion91DataStructure(Database)
            End If

            If iCurrentVersion < 92 Then
                RaiseEvent UpgradeMessage("DB to Version 92")
                UpgradeVersion92DataStructure(Database)
            End If

            If iCurrentVersion < 93 Then
                RaiseEvent UpgradeMessage("DB to Version 93")
                UpgradeVersion93DataStructure(Database)
            End If

            If iCurrentVersion < 94 Then
                RaiseEvent UpgradeMessage("DB to Version 94")
                UpgradeVersion94DataStructure(Database)
            End If

            If iCurrentVersion < 95 Then
                RaiseEvent UpgradeMessage("DB to Version 95")
                UpgradeVersion95DataStructure(Database)
            End If

            If iCurrentVersion < 96 Then
                ' Message only. Version 96's work is UpgradeVersion96Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 96")
            End If

            If iCurrentVersion < 97 Then
                RaiseEvent UpgradeMessage("DB to Version 97")
                UpgradeVersion97DataStructure(Database)
            End If

            If iCurrentVersion < 98 Then
                RaiseEvent UpgradeMessage("DB to Version 98")
                UpgradeVersion98DataStructure(Database)
            End If

            ' Version 99 has a structure step here and UpgradeVersion99Data in the data pass,
            ' where the data step comes just before the save of 99.
            If iCurrentVersion < 99 Then
                RaiseEvent UpgradeMessage("DB to Version 99")
                UpgradeVersion99DataStructure(Database)
            End If

            If iCurrentVersion < 100 Then
                RaiseEvent UpgradeMessage("DB to Version 100")
                UpgradeVersion100DataStructure(Database)
            End If

            If iCurrentVersion < 101 Then
                RaiseEvent UpgradeMessage("DB to Version 101")
                UpgradeVersion101DataStructure(Database)
            End If

            If iCurrentVersion < 102 Then
                RaiseEvent UpgradeMessage("DB to Version 102")
                UpgradeVersion102DataStructure(Database)
            End If

            If iCurrentVersion < 103 Then
                RaiseEvent UpgradeMessage("DB to Version 103")
                UpgradeVersion103DataStructure(Database)
            End If

            If iCurrentVersion < 104 Then
                RaiseEvent UpgradeMessage("DB to Version 104")
                UpgradeVersion104DataStructure(Database)
            End If

            If iCurrentVersion < 105 Then
                ' Message only. Version 105's work is UpgradeVersion105Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 105")
            End If

            ' Starting at 105, this is the first structure call. The 105 block above only reports
            ' a message.
            If iCurrentVersion < 106 Then
                ' From here each step runs before its message. A "DB to Version N" message now
                ' means step N has finished, where up to 105 it meant step N was about to start.
                UpgradeVersion106DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 106")
            End If

            ' The message follows the step here. If step 107 throws, the 107 message is never
            ' raised, and the last text a listener saw is the one for 106.
            If iCurrentVersion < 107 Then
                UpgradeVersion107DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 107")
            End If

            If iCurrentVersion < 108 Then
                ' Message only. Version 108's work is UpgradeVersion108Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 108")
            End If

            If iCurrentVersion < 109 Then
                UpgradeVersion109DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 109")
            End If

            If iCurrentVersion < 110 Then
                ' Message only. Version 110's work is UpgradeVersion110Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 110")
            End If

            ' Starting at 110, this is the first structure call. The blocks for 108 and 110 only
            ' raise messages, and step 109 is skipped because 110 is not below 109.
            If iCurrentVersion < 111 Then
                UpgradeVersion111DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 111")
            End If

            If iCurrentVersion < 112 Then
                UpgradeVersion112DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 112")
            End If

            If iCurrentVersion < 113 Then
                UpgradeVersion113DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 113")
            End If

            If iCurrentVersion < 114 Then
                ' Message only. Version 114's work is UpgradeVersion114Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 114")
            End If

            If iCurrentVersion < 115 Then
                UpgradeVersion115DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 115")
            End If

            If iCurrentVersion < 116 Then
                UpgradeVersion116DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 116")
            End If

            If iCurrentVersion < 117 Then
                ' Message only. Version 117's work is UpgradeVersion117Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 117")
            End If

            If iCurrentVersion < 118 Then
                ' Message only. Version 118's work is UpgradeVersion118Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 118")
            End If

            ' A start of 117 or 118 reaches this as its first structure call, since the blocks for
            ' 117 and 118 hold no step.
            If iCurrentVersion < 119 Then
                UpgradeVersion119DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 119")
            End If

            If iCurrentVersion < 120 Then
                UpgradeVersion120DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 120")
            End If

            If iCurrentVersion < 121 Then
                UpgradeVersion121DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 121")
            End If

            If iCurrentVersion < 122 Then
                UpgradeVersion122DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 122")
            End If

            If iCurrentVersion < 123 Then
                UpgradeVersion123DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 123")
            End If

            If iCurrentVersion < 124 Then
                ' Message only. Version 124's work is UpgradeVersion124Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 124")
            End If

            If iCurrentVersion < 125 Then
                UpgradeVersion125DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 125")
            End If

            If iCurrentVersion < 126 Then
                ' Message only. Version 126's work is UpgradeVersion126Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 126")
            End If

            If iCurrentVersion < 127 Then
                ' Message only. Version 127's work is UpgradeVersion127Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 127")
            End If

            ' Starting at 126 or 127, this is the first structure step. The two blocks above it
            ' raise messages only.
            If iCurrentVersion < 128 Then
                UpgradeVersion128DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 128")
            End If

            If iCurrentVersion < 129 Then
                UpgradeVersion129DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 129")
            End If

            If iCurrentVersion < 130 Then
                UpgradeVersion130DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 130")
            End If

            ' Version 131 runs in both passes: this step now, then UpgradeVersion131Data in the
            ' data pass before 131 is saved.
            If iCurrentVersion < 131 Then
                UpgradeVersion131DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 131")
            End If

            If iCurrentVersion < 132 Then
                UpgradeVersion132DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 132")
            End If

            If iCurrentVersion < 133 Then
                ' Message only. Version 133's work is UpgradeVersion133Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 133")
            End If

            If iCurrentVersion < 134 Then
                UpgradeVersion134DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 134")
            End If

            If iCurrentVersion < 135 Then
                UpgradeVersion135DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 135")
            End If

            If iCurrentVersion < 136 Then
                UpgradeVersion136DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 136")
            End If

            If iCurrentVersion < 137 Then
                UpgradeVersion137DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 137")
            End If

            If iCurrentVersion < 138 Then
                UpgradeVersion138DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 138")
            End If

            If iCurrentVersion < 139 Then
                UpgradeVersion139DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 139")
            End If

            ' Version 140 also has UpgradeVersion140Data in the data pass. This sets it apart from
            ' its neighbours 134 to 139 and 141, whose saves have no data step before them.
            If iCurrentVersion < 140 Then
                UpgradeVersion140DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 140")
            End If

            If iCurrentVersion < 141 Then
                UpgradeVersion141DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 141")
            End If

            If iCurrentVersion < 142 Then
                ' Message only. Version 142's work is UpgradeVersion142Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 142")
            End If

            ' Starting at 142, this is the first structure call, since the 142 block above only
            ' reports.
            If iCurrentVersion < 143 Then
                UpgradeVersion143DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 143")
            End If

            If iCurrentVersion < 144 Then
                ' Message only. Version 144's work is UpgradeVersion144Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 144")
            End If

            If iCurrentVersion < 145 Then
                UpgradeVersion145DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 145")
            End If

            If iCurrentVersion < 146 Then
                UpgradeVersion146DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 146")
            End If

            If iCurrentVersion < 147 Then
                UpgradeVersion147DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 147")
            End If

            If iCurrentVersion < 148 Then
                UpgradeVersion148DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 148")
            End If

            If iCurrentVersion < 149 Then
                UpgradeVersion149DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 149")
            End If

            ' From 150 to 156 the message text reads "DB To Version", with a capital T. A listener
            ' that compares message text exactly must allow for the different wordings used across
            ' this method.
            If iCurrentVersion < 150 Then
                UpgradeVersion150DataStructure(Database)
                RaiseEvent UpgradeMessage("DB To Version 150")
            End If

            If iCurrentVersion < 151 Then
                UpgradeVersion151DataStructure(Database)
                RaiseEvent UpgradeMessage("DB To Version 151")
            End If

            If iCurrentVersion < 152 Then
                UpgradeVersion152DataStructure(Database)
                RaiseEvent UpgradeMessage("DB To Version 152")
            End If

            If iCurrentVersion < 153 Then
                UpgradeVersion153DataStructure(Database)
                RaiseEvent UpgradeMessage("DB To Version 153")
            End If

            If iCurrentVersion < 154 Then
                UpgradeVersion154DataStructure(Database)
                RaiseEvent UpgradeMessage("DB To Version 154")
            End If

            If iCurrentVersion < 155 Then
                UpgradeVersion155DataStructure(Database)
                RaiseEvent UpgradeMessage("DB To Version 155")
            End If

            If iCurrentVersion < 156 Then
                UpgradeVersion156DataStructure(Database)
                RaiseEvent UpgradeMessage("DB To Version 156")
            End If

            ' The data pass pairs 157 with UpgradeVersion157Data, and there is no structure step
            ' for 157. Starting at 156, the first upgrade step to run is therefore structure step
            ' 158.
            If iCurrentVersion < 157 Then
                ' Message only. Version 157's work is UpgradeVersion157Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 157")
            End If

            If iCurrentVersion < 158 Then
                Upgrade158DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 158")
            End If

            If iCurrentVersion < 159 Then
                Upgrade159DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 159")
            End If

            If iCurrentVersion < 160 Then
                Upgrade160DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 160")
            End If

            ' A start of 161 would skip this step and still run the 162 block. Because no save
            ' writes 161, a run of this method never leaves that number behind for a later call to
            ' start from.
            If iCurrentVersion < 161 Then
                Upgrade161DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 161")
            End If

            If iCurrentVersion < 162 Then
                Upgrade162DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 162")
            End If

            If iCurrentVersion < 163 Then
                Upgrade163DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 163")
            End If

            If iCurrentVersion < 164 Then
                Upgrade164DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 164")
            End If

            If iCurrentVersion < 165 Then
                Upgrade165DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 165")
            End If

            If iCurrentVersion < 166 Then
                Upgrade166DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 166")
            End If

            If iCurrentVersion < 167 Then
                Upgrade167DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 167")
            End If

            If iCurrentVersion < 168 Then
                Upgrade168DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 168")
            End If

            If iCurrentVersion < 169 Then
                Upgrade169DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 169")
            End If

            If iCurrentVersion < 170 Then
                Upgrade170DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 170")
            End If

            If iCurrentVersion < 171 Then
                Upgrade171DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 171")
            End If

            If iCurrentVersion < 172 Then
                UpgradeVersion172DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 172")
            End If

            If iCurrentVersion < 173 Then
                UpgradeVersion173DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 173")
            End If

            If iCurrentVersion < 174 Then
                UpgradeVersion174DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 174")
            End If

            If iCurrentVersion < 175 Then
                UpgradeVersion175DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 175")
            End If

            If iCurrentVersion < 176 Then
                UpgradeVersion176DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 176")
            End If

            If iCurrentVersion < 177 Then
                UpgradeVersion177DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 177")
            End If

            If iCurrentVersion < 178 Then
                UpgradeVersion178DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 178")
            End If

            If iCurrentVersion < 179 Then
                UpgradeVersion179DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 179")
            End If

            ' A database recorded at 180 skips this block, and its first structure step is 190.
            If iCurrentVersion < 180 Then
                UpgradeVersion180DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 180")
            End If

            ' Goes straight from 180 to 190. No version from 181 to 189 has a block in either
            ' pass.
            If iCurrentVersion < 190 Then
                ' Starting anywhere from 180 to 189, structure step 190 is the first to run. For
                ' all of those starts, UpgradeVersion190Data also runs in the data pass, because
                ' its guard is 190.
                UpgradeVersion190DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 190")
            End If

            If iCurrentVersion < 191 Then
                UpgradeVersion191DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 191")
            End If

            ' Starting at 191, this pass raises the 192 message and then runs steps 193 and 194.
            ' The data pass for that start runs UpgradeVersion192Data through
            ' UpgradeVersion197Data, each followed by its save.
            If iCurrentVersion < 192 Then
                ' Message only. Version 192's work is UpgradeVersion192Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 192")
            End If

            ' Steps 193 and 194 each have a data step of the same number, so both versions do work
            ' in both passes.
            If iCurrentVersion < 193 Then
                UpgradeVersion193DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 193")
            End If

            If iCurrentVersion < 194 Then
                UpgradeVersion194DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 194")
            End If

            If iCurrentVersion < 195 Then
                ' Message only. Version 195's work is UpgradeVersion195Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 195")
            End If

            ' Versions 192 to 197 each have a data step. Only 193, 194 and 196 also have a step in
            ' this pass.
            If iCurrentVersion < 196 Then
                UpgradeVersion196DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 196")
            End If

            If iCurrentVersion < 197 Then
                ' Message only. Version 197's work is UpgradeVersion197Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 197")
            End If

            If iCurrentVersion < 198 Then
                UpgradeVersion198DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 198")
            End If

            If iCurrentVersion < 199 Then
                UpgradeVersion199DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 199")
            End If

            If iCurrentVersion < 200 Then
                UpgradeVersion200DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 200")
            End If

            If iCurrentVersion < 201 Then
                UpgradeVersion201DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 201")
            End If

            If iCurrentVersion < 202 Then
                UpgradeVersion202DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 202")
            End If

            If iCurrentVersion < 203 Then
                ' Message only. Version 203's work is UpgradeVersion203Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 203")
            End If

            ' Starting at 203, this is the first structure step. The data pass for that start
            ' begins with UpgradeVersion204Data before 204 is saved.
            If iCurrentVersion < 204 Then
                UpgradeVersion204DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 204")
            End If

            If iCurrentVersion < 205 Then
                UpgradeVersion205DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 205")
            End If

            If iCurrentVersion < 206 Then
                UpgradeVersion206DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 206")
            End If

            ' Steps 205 to 211 have no data steps. The data pass writes each of those numbers in
            ' turn with nothing run before it.
            If iCurrentVersion < 207 Then
                UpgradeVersion207DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 207")
            End If

            If iCurrentVersion < 208 Then
                UpgradeVersion208DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 208")
            End If

            If iCurrentVersion < 209 Then
                UpgradeVersion209DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 209")
            End If

            If iCurrentVersion < 210 Then
                UpgradeVersion210DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 210")
            End If

            If iCurrentVersion < 211 Then
                UpgradeVersion211DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 211")
            End If

            ' Neither pass has a block for 212. The data pass has no save for 213 either, so after
            ' 211 the next DBVersion written is 214.
            If iCurrentVersion < 213 Then
                ' Starting at 211 or 212, this step runs. Starting at 213, it is skipped, and the
                ' next block only reports 214.
                UpgradeVersion213DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 213")
            End If

            If iCurrentVersion < 214 Then
                ' Version 214 has no structure or data step in either pass. The data pass only
                ' records the number.
                RaiseEvent UpgradeMessage("DB to Version 214")
            End If

            ' Starting at 213 or 214, this is the first structure call. The block for 214 only
            ' raises its message.
            If iCurrentVersion < 215 Then
                UpgradeVersion215DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 215")
            End If

            If iCurrentVersion < 216 Then
                UpgradeVersion216DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 216")
            End If

            If iCurrentVersion < 217 Then
                UpgradeVersion217DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 217")
            End If

            If iCurrentVersion < 218 Then
                UpgradeVersion218DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 218")
            End If

            If iCurrentVersion < 219 Then
                UpgradeVersion219DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 219")
            End If

            ' The data pass has no save for 220. After 219 the next DBVersion written is 221, so
            ' this method never records a database at 220.
            If iCurrentVersion < 220 Then
                ' Starting at 219, this step runs even though 220 is never saved. Starting at 221
                ' or above, it is skipped.
                UpgradeVersion220DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 220")
            End If

            ' Version 221 is paired with UpgradeVersion221Data. That is the first data step after
            ' UpgradeVersion204Data, because 205 to 220 have none.
            If iCurrentVersion < 221 Then
                UpgradeVersion221DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 221")
            End If

            If iCurrentVersion < 222 Then
                UpgradeVersion222DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 222")
            End If

            ' Paired with UpgradeVersion223Data in the data pass. Version 222 between them has
            ' only its structure step and a bare save.
            If iCurrentVersion < 223 Then
                UpgradeVersion223DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 223")
            End If

            If iCurrentVersion < 224 Then
                UpgradeVersion224DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 224")
            End If

            If iCurrentVersion < 225 Then
                UpgradeVersion225DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 225")
            End If

            If iCurrentVersion < 226 Then
                UpgradeVersion226DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 226")
            End If

            ' Starting at 226, this is the first structure step. UpgradeVersion227Data then runs
            ' in the data pass ahead of the 227 save.
            If iCurrentVersion < 227 Then
                UpgradeVersion227DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 227")
            End If

            If iCurrentVersion < 228 Then
                UpgradeVersion228DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 228")
            End If

            If iCurrentVersion < 229 Then
                UpgradeVersion229DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 229")
            End If

            If iCurrentVersion < 230 Then
                UpgradeVersion230DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 230")
            End If

            If iCurrentVersion < 231 Then
                UpgradeVersion231DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 231")
            End If

            ' Paired with UpgradeVersion232Data. From 228 to 231 the data pass only saves numbers.
            If iCurrentVersion < 232 Then
                UpgradeVersion232DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 232")
            End If

            If iCurrentVersion < 233 Then
                UpgradeVersion233DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 233")
            End If

            If iCurrentVersion < 234 Then
                UpgradeVersion234DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 234")
            End If

            If iCurrentVersion < 235 Then
                ' Message only. Version 235's work is UpgradeVersion235Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 235")
            End If

            ' Starting at 235, this is the first structure step. The block for 235 only reports.
            If iCurrentVersion < 236 Then
                UpgradeVersion236DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 236")
            End If

            If iCurrentVersion < 237 Then
                UpgradeVersion237DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 237")
            End If

            If iCurrentVersion < 238 Then
                UpgradeVersion238DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 238")
            End If

            If iCurrentVersion < 239 Then
                UpgradeVersion239DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 239")
            End If

            If iCurrentVersion < 240 Then
                UpgradeVersion240DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 240")
            End If

            If iCurrentVersion < 241 Then
                UpgradeVersion241DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 241")
            End If

            ' Steps 236 to 248 have no data steps. For each of them the data pass only writes the
            ' number.
            If iCurrentVersion < 242 Then
                UpgradeVersion242DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 242")
            End If

            If iCurrentVersion < 243 Then
                UpgradeVersion243DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 243")
            End If

            If iCurrentVersion < 244 Then
                UpgradeVersion244DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 244")
            End If

            If iCurrentVersion < 245 Then
                UpgradeVersion245DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 245")
            End If

            If iCurrentVersion < 246 Then
                UpgradeVersion246DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 246")
            End If

            If iCurrentVersion < 247 Then
                UpgradeVersion247DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 247")
            End If

            If iCurrentVersion < 248 Then
                UpgradeVersion248DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 248")
            End If

            If iCurrentVersion < 249 Then
                ' Message only. Version 249's work is UpgradeVersion249Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 249")
            End If

            ' Starting at 249, this is the first structure step, since the 249 block only reports.
            If iCurrentVersion < 250 Then
                UpgradeVersion250DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 250")
            End If

            If iCurrentVersion < 251 Then
                UpgradeVersion251DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 251")
            End If

            If iCurrentVersion < 252 Then
                UpgradeVersion252DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 252")
            End If

            If iCurrentVersion < 253 Then
                UpgradeVersion253DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 253")
            End If

            If iCurrentVersion < 254 Then
                UpgradeVersion254DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 254")
            End If

            ' No structure step exists for 255, and this block only reports the number. Starting
            ' at 254, the next structure call is 256.
            If iCurrentVersion < 255 Then
                RaiseEvent UpgradeMessage("DB to Version 255")
            End If

            If iCurrentVersion < 256 Then
                UpgradeVersion256DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 256")
            End If

            If iCurrentVersion < 257 Then
                UpgradeVersion257DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 257")
            End If

            If iCurrentVersion < 258 Then
                UpgradeVersion258DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 258")
            End If

            If iCurrentVersion < 259 Then
                ' Message only. Version 259's work is UpgradeVersion259Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 259")
            End If

            ' Starting at 259, both this step and UpgradeVersion260Data run, while the data step
            ' for 259 is skipped because 259 is not below 259.
            If iCurrentVersion < 260 Then
                UpgradeVersion260DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 260")
            End If

            ' Neither pass has a block for 261. Versions 264 and 265 have no structure block and
            ' appear only in the data pass.
            If iCurrentVersion < 262 Then
                ' Starting at 260 or 261, this is the first structure step. Starting at 262, it is
                ' skipped and step 263 comes first.
                UpgradeVersion262DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 262")
            End If

            If iCurrentVersion < 263 Then
                UpgradeVersion263DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 263")
            End If

            ' A database recorded at 264 or 265 enters this pass here. Blocks 262 and 263 are
            ' below those numbers, and 264 and 265 have no structure block.
            If iCurrentVersion < 266 Then
                UpgradeVersion266DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 266")
            End If

            ' Starting at 266, this pass goes from the 267 message straight to step 268. The data
            ' pass for that start begins with UpgradeVersion267Data.
            If iCurrentVersion < 267 Then
                ' Message only. Version 267's work is UpgradeVersion267Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 267")
            End If

            If iCurrentVersion < 268 Then
                UpgradeVersion268DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 268")
            End If

            If iCurrentVersion < 269 Then
                UpgradeVersion269DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 269")
            End If

            If iCurrentVersion < 270 Then
                UpgradeVersion270DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 270")
            End If

            If iCurrentVersion < 271 Then
                UpgradeVersion271DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 271")
            End If

            If iCurrentVersion < 272 Then
                UpgradeVersion272DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 272")
            End If

            If iCurrentVersion < 273 Then
                ' Message only. Version 273's work is UpdateVersion273Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 273")
            End If

            If iCurrentVersion < 274 Then
                UpgradeVersion274DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 274")
            End If

            If iCurrentVersion < 275 Then
                UpgradeVersion275DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 275")
            End If

            If iCurrentVersion < 276 Then
                UpgradeVersion276DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 276")
            End If

            If iCurrentVersion < 277 Then
                UpgradeVersion277DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 277")
            End If

            If iCurrentVersion < 278 Then
                UpgradeVersion278DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 278")
            End If

            If iCurrentVersion < 279 Then
                ' Message only. The data pass has no step for 279 either, so this version only
                ' advances the recorded number.
                RaiseEvent UpgradeMessage("DB to Version 279")
            End If

            ' Starting at 278 or 279, this is the first structure step, since 279 has no step in
            ' either pass.
            If iCurrentVersion < 280 Then
                UpgradeVersion280DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 280")
            End If

            If iCurrentVersion < 281 Then
                UpgradeVersion281DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 281")
            End If

            If iCurrentVersion < 282 Then
                UpgradeVersion282DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 282")
            End If

            If iCurrentVersion < 283 Then
                UpgradeVersion283DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 283")
            End If

            If iCurrentVersion < 284 Then
                UpgradeVersion284DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 284")
            End If

            If iCurrentVersion < 285 Then
                UpgradeVersion285DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 285")
            End If

            If iCurrentVersion < 286 Then
                ' Message only. Version 286's work is UpgradeVersion286Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 286")
            End If

            ' Starting at 286, this is the first structure step.
            If iCurrentVersion < 287 Then
                UpgradeVersion287DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 287")
            End If

            If iCurrentVersion < 288 Then
                UpgradeVersion288DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 288")
            End If

            If iCurrentVersion < 289 Then
                UpgradeVersion289DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 289")
            End If

            If iCurrentVersion < 290 Then
                ' Message only. Version 290's work is UpgradeVersion290Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 290")
            End If

            ' Version 291 has a step here and UpgradeVersion291Data in the data pass. Starting at
            ' 290, the data pass runs UpgradeVersion291Data first and then saves 291.
            If iCurrentVersion < 291 Then
                UpgradeVersion291DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 291")
            End If

            If iCurrentVersion < 292 Then
                UpgradeVersion292DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 292")
            End If

            If iCurrentVersion < 293 Then
                UpgradeVersion293DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 293")
            End If

            If iCurrentVersion < 294 Then
                UpgradeVersion294DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 294")
            End If

            If iCurrentVersion < 295 Then
                ' Message only. Version 295's work is UpgradeVersion295Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 295")
            End If

            ' Starting at 295, this is the first structure step.
            If iCurrentVersion < 296 Then
                UpgradeVersion296DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 296")
            End If

            If iCurrentVersion < 297 Then
                UpgradeVersion297DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 297")
            End If

            If iCurrentVersion < 298 Then
                UpgradeVersion298DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 298")
            End If

            If iCurrentVersion < 299 Then
                ' Message only. Version 299's work is UpgradeVersion299Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 299")
            End If

            ' Structure steps 300 to 307 have no data step of the same number. In the data pass,
            ' 300 to 303, 306 and 307 get bare saves, and 304 and 305 get none.
            If iCurrentVersion < 300 Then
                UpgradeVersion300DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 300")
            End If

            If iCurrentVersion < 301 Then
                UpgradeVersion301DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 301")
            End If

            If iCurrentVersion < 302 Then
                UpgradeVersion302DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 302")
            End If

            If iCurrentVersion < 303 Then
                UpgradeVersion303DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 303")
            End If

            ' The data pass has no save for 304 or 305. After 303 the next DBVersion written is
            ' 306.
            If iCurrentVersion < 304 Then
                UpgradeVersion304DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 304")
            End If

            If iCurrentVersion < 305 Then
                UpgradeVersion305DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 305")
            End If

            If iCurrentVersion < 306 Then
                UpgradeVersion306DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 306")
            End If

            If iCurrentVersion < 307 Then
                UpgradeVersion307DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 307")
            End If

            If iCurrentVersion < 308 Then
                ' Message only. Version 308's work is UpgradeVersion308Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 308")
            End If

            ' Starting at 308, this is the first structure step.
            If iCurrentVersion < 309 Then
                UpgradeVersion309DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 309")
            End If

            If iCurrentVersion < 310 Then
                ' Message only. Version 310's work is UpgradeVersion310Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 310")
            End If

            If iCurrentVersion < 311 Then
                ' Message only. Version 311's work is UpgradeVersion311Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 311")
            End If

            ' Starting at 310 or 311, this is the first structure step, since 310 and 311 only
            ' report here.
            If iCurrentVersion < 312 Then
                UpgradeVersion312DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 312")
            End If

            ' Paired with UpgradeVersion313Data, which runs in the data pass after the 312 save.
            If iCurrentVersion < 313 Then
                UpgradeVersion313DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 313")
            End If

            If iCurrentVersion < 314 Then
                UpgradeVersion314DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 314")
            End If

            If iCurrentVersion < 315 Then
                UpgradeVersion315DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 315")
            End If

            If iCurrentVersion < 316 Then
                UpgradeVersion316DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 316")
            End If

            If iCurrentVersion < 317 Then
                UpgradeVersion317DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 317")
            End If

            If iCurrentVersion < 318 Then
                UpgradeVersion318DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 318")
            End If

            If iCurrentVersion < 319 Then
                UpgradeVersion319DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 319")
            End If

            ' Paired with UpgradeVersion320Data. Starting at 319, the data pass runs
            ' UpgradeVersion320Data and then UpgradeVersion321Data, with a save after each.
            If iCurrentVersion < 320 Then
                UpgradeVersion320DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 320")
            End If

            If iCurrentVersion < 321 Then
                ' Message only. Version 321's work is UpgradeVersion321Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 321")
            End If

            If iCurrentVersion < 322 Then
                UpgradeVersion322DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 322")
            End If

            If iCurrentVersion < 323 Then
                UpgradeVersion323DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 323")
            End If

            ' Paired with UpgradeVersion324Data. That is the only data step from 322 to 330.
            If iCurrentVersion < 324 Then
                UpgradeVersion324DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 324")
            End If

            If iCurrentVersion < 325 Then
                UpgradeVersion325DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 325")
            End If

            If iCurrentVersion < 326 Then
                UpgradeVersion326DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 326")
            End If

            If iCurrentVersion < 327 Then
                UpgradeVersion327DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 327")
            End If

            If iCurrentVersion < 328 Then
                UpgradeVersion328DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 328")
            End If

            If iCurrentVersion < 329 Then
                UpgradeVersion329DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 329")
            End If

            If iCurrentVersion < 330 Then
                UpgradeVersion330DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 330")
            End If

            If iCurrentVersion < 331 Then
                ' Message only. Version 331's work is UpgradeVersion331Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 331")
            End If

            If iCurrentVersion < 332 Then
                ' Message only. Version 332's work is UpgradeVersion332Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 332")
            End If

            ' Starting at 331 or 332, this is the first structure step.
            If iCurrentVersion < 333 Then
                UpgradeVersion333DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 333")
            End If

            ' From 334 to 341, versions 334, 336, 338 and 339 have steps in both passes, 335, 340
            ' and 341 have only data steps, and 337 has only this pass's step.
            If iCurrentVersion < 334 Then
                UpgradeVersion334DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 334")
            End If

            If iCurrentVersion < 335 Then
                ' Message only. Version 335's work is UpgradeVersion335Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 335")
            End If

            If iCurrentVersion < 336 Then
                UpgradeVersion336DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 336")
            End If

            ' Step 337 has no data step. The data pass writes 337 between UpgradeVersion336Data
            ' and UpgradeVersion338Data.
            If iCurrentVersion < 337 Then
                UpgradeVersion337DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 337")
            End If

            If iCurrentVersion < 338 Then
                UpgradeVersion338DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 338")
            End If

            If iCurrentVersion < 339 Then
                UpgradeVersion339DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 339")
            End If

            If iCurrentVersion < 340 Then
                ' Message only. Version 340's work is UpgradeVersion340Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 340")
            End If

            If iCurrentVersion < 341 Then
                ' Message only. Version 341's work is UpgradeVersion341Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 341")
            End If

            ' Starting at 340 or 341, this is the first structure step.
            If iCurrentVersion < 342 Then
                UpgradeVersion342DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 342")
            End If

            If iCurrentVersion < 343 Then
                UpgradeVersion343DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 343")
            End If

            If iCurrentVersion < 344 Then
                UpgradeVersion344DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 344")
            End If

            If iCurrentVersion < 345 Then
                UpgradeVersion345DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 345")
            End If

            ' Paired with UpgradeVersion346Data, which is the only data step from 342 to 355.
            If iCurrentVersion < 346 Then
                UpgradeVersion346DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 346")
            End If

            If iCurrentVersion < 347 Then
                UpgradeVersion347DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 347")
            End If

            If iCurrentVersion < 348 Then
                UpgradeVersion348DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 348")
            End If

            If iCurrentVersion < 349 Then
                UpgradeVersion349DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 349")
            End If

            If iCurrentVersion < 350 Then
                UpgradeVersion350DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 350")
            End If

            If iCurrentVersion < 351 Then
                UpgradeVersion351DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 351")
            End If

            If iCurrentVersion < 352 Then
                UpgradeVersion352DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 352")
            End If

            If iCurrentVersion < 353 Then
                UpgradeVersion353DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 353")
            End If

            If iCurrentVersion < 354 Then
                UpgradeVersion354DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 354")
            End If

            If iCurrentVersion < 355 Then
                UpgradeVersion355DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 355")
            End If

            If iCurrentVersion < 356 Then
                ' Message only. Version 356's work is UpgradeVersion356Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 356")
            End If

            ' Steps 357, 358 and 359 each pair with a data step of the same number. The data pass
            ' runs those in the same order, each before its own save.
            If iCurrentVersion < 357 Then
                UpgradeVersion357DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 357")
            End If

            If iCurrentVersion < 358 Then
                UpgradeVersion358DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 358")
            End If

            If iCurrentVersion < 359 Then
                UpgradeVersion359DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 359")
            End If

            If iCurrentVersion < 360 Then
                UpgradeVersion360DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 360")
            End If

            If iCurrentVersion < 361 Then
                UpgradeVersion361DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 361")
            End If

            ' Steps 362, 363 and 364 each pair with a data step. Version 365 has only its data
            ' step, and 366 only this pass's step.
            If iCurrentVersion < 362 Then
                UpgradeVersion362DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 362")
            End If

            If iCurrentVersion < 363 Then
                UpgradeVersion363DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 363")
            End If

            If iCurrentVersion < 364 Then
                UpgradeVersion364DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 364")
            End If

            If iCurrentVersion < 365 Then
                ' Message only. Version 365's work is UpgradeVersion365Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 365")
            End If

            If iCurrentVersion < 366 Then
                UpgradeVersion366DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 366")
            End If

            ' Paired with UpgradeVersion367Data in the data pass.
            If iCurrentVersion < 367 Then
                UpgradeVersion367DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 367")
            End If

            If iCurrentVersion < 368 Then
                UpgradeVersion368DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to version 368")
            End If

            If iCurrentVersion < 369 Then
                UpgradeVersion369DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to version 369")
            End If

            If iCurrentVersion < 370 Then
                ' Message only. Version 370's work is UpgradeVersion370Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 370")
            End If

            ' Starting at 370, this is the first structure step.
            If iCurrentVersion < 371 Then
                UpgradeVersion371DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 371")
            End If

            If iCurrentVersion < 372 Then
                ' Message only. Version 372's work is UpgradeVersion372Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 372")
            End If

            ' Starting at 372, this is the first structure step.
            If iCurrentVersion < 373 Then
                UpgradeVersion373DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 373")
            End If

            If iCurrentVersion < 374 Then
                UpgradeVersion374DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 374")
            End If

            If iCurrentVersion < 375 Then
                UpgradeVersion375DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 375")
            End If

            If iCurrentVersion < 376 Then
                UpgradeVersion376DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 376")
            End If

            If iCurrentVersion < 377 Then
                ' Message only. Version 377's work is UpgradeVersion377Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 377")
            End If

            If iCurrentVersion < 378 Then
                ' Message only. Version 378's work is UpgradeVersion378Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 378")
            End If

            ' Starting at 377 or 378, this is the first structure step, since both blocks above
            ' only report.
            If iCurrentVersion < 379 Then
                UpgradeVersion379DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 379")
            End If

            If iCurrentVersion < 380 Then
                ' Message only. Version 380's work is UpgradeVersion380Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 380")
            End If

            ' Starting at 380, this is the first structure step.
            If iCurrentVersion < 381 Then
                UpgradeVersion381DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 381")
            End If

            ' Paired with UpgradeVersion382Data in the data pass.
            If iCurrentVersion < 382 Then
                UpgradeVersion382DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 382")
            End If

            If iCurrentVersion < 383 Then
                UpgradeVersion383DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 383")
            End If

            If iCurrentVersion < 384 Then
                UpgradeVersion384DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 384")
            End If

            If iCurrentVersion < 385 Then
                ' Message only. Version 385's work is UpgradeVersion385Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 385")
            End If

            ' Starting at 385, this is the first structure step.
            If iCurrentVersion < 386 Then
                UpgradeVersion386DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 386")
            End If

            If iCurrentVersion < 387 Then
                UpgradeVersion387DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 387")
            End If

            If iCurrentVersion < 388 Then
                ' Message only. Version 388's work is UpgradeVersion388Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 388")
            End If

            ' Starting at 388, this is the first structure step.
            If iCurrentVersion < 389 Then
                UpgradeVersion389DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 389")
            End If

            If iCurrentVersion < 390 Then
                ' Message only. The data pass does nothing for 390 except record it.
                RaiseEvent UpgradeMessage("DB to Version 390")
            End If

            ' Starting at 389 or 390, this is the first structure step. It pairs with
            ' UpgradeVersion391Data in the data pass.
            If iCurrentVersion < 391 Then
                UpgradeVersion391DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 391")
            End If

            If iCurrentVersion < 392 Then
                UpgradeVersion392DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 392")
            End If

            If iCurrentVersion < 393 Then
                UpgradeVersion393DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 393")
            End If

            If iCurrentVersion < 394 Then
                ' Message only. Version 394's work is UpgradeVersion394Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 394")
            End If

            ' Starting at 394, this is the first structure step. Version 395 has no data step,
            ' only a bare save.
            If iCurrentVersion < 395 Then
                Upgradeversion395DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 395")
            End If

            If iCurrentVersion < 396 Then
                ' Message only. Version 396's work is UpgradeVersion396Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 396")
            End If

            ' Starting at 396, this is the first structure step.
            If iCurrentVersion < 397 Then
                UpgradeVersion397DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 397")
            End If

            If iCurrentVersion < 398 Then
                ' Message only. Version 398's work is UpgradeVersion398Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 398")
            End If

            If iCurrentVersion < 399 Then
                ' Message only. Version 399's work is UpgradeVersion399Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 399")
            End If

            If iCurrentVersion < 400 Then
                ' Message only. Version 400's work is UpgradeVersion400Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 400")
            End If

            ' Starting at 398, 399 or 400, this is the first structure step. It pairs with
            ' UpgradeVersion401Data.
            If iCurrentVersion < 401 Then
                Upgradeversion401DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 401")
            End If

            If iCurrentVersion < 402 Then
                ' Message only. Version 402's work is UpgradeVersion402Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 402")
            End If

            ' Starting at 402, this is the first structure step. It pairs with
            ' UpgradeVersion403Data.
            If iCurrentVersion < 403 Then
                UpgradeVersion403DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 403")
            End If

            If iCurrentVersion < 404 Then
                ' Message only. Version 404's work is UpgradeVersion404Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 404")
            End If

            ' Starting at 404, this is the first structure step. Version 405 has only a bare save
            ' in the data pass.
            If iCurrentVersion < 405 Then
                UpgradeVersion405DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 405")
            End If

            If iCurrentVersion < 406 Then
                ' Message only. Version 406's work is UpgradeVersion406Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 406")
            End If

            ' No block for 407 in this pass. UpgradeVersion407Data in the data pass is its only
            ' step.
            If iCurrentVersion < 408 Then
                ' Starting at 406 or 407, this is the first structure step. It pairs with
                ' UpgradeVersion408Data.
                UpgradeVersion408DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 408")
            End If

            If iCurrentVersion < 409 Then
                ' Message only. Version 409's work is UpgradeVersion409Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 409")
            End If

            ' Starting at 409, this is the first structure step.
            If iCurrentVersion < 410 Then
                UpgradeVersion410DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 410")
            End If

            If iCurrentVersion < 411 Then
                ' Message only. Version 411's work is UpgradeVersion411Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 411")
            End If

            If iCurrentVersion < 412 Then
                ' Message only. Version 412's work is UpgradeVersion412Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 412")
            End If

            If iCurrentVersion < 413 Then
                ' Message only. Version 413's work is UpgradeVersion413Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 413")
            End If

            If iCurrentVersion < 414 Then
                ' Message only. Version 414's work is UpgradeVersion414Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 414")
            End If

            ' Starting anywhere from 411 to 414, this is the first structure step. It pairs with
            ' UpgradeVersion415Data.
            If iCurrentVersion < 415 Then
                UpgradeVersion415DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 415")
            End If

            If iCurrentVersion < 416 Then
                UpgradeVersion416DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 416")
            End If

            If iCurrentVersion < 417 Then
                ' Message only. Version 417's work is UpgradeVersion417Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 417")
            End If

            ' Starting at 417, this is the first structure step. It pairs with
            ' UpgradeVersion418Data.
            If iCurrentVersion < 418 Then
                UpgradeVersion418DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 418")
            End If

            ' No block for 419 in this pass. UpgradeVersion419Data in the data pass is its only
            ' step.
            If iCurrentVersion < 420 Then
                ' Starting at 419, this is the first structure step. It pairs with
                ' UpgradeVersion420Data.
                UpgradeVersion420DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 420")
            End If

            ' The wait this message warns of does not happen here. Version 421's only step is
            ' UpgradeVersion421Data, which runs in the data pass after every remaining structure
            ' step, and this message is not repeated there.
            If iCurrentVersion < 421 Then
                RaiseEvent UpgradeMessage("DB to Version 421: May take upto 5 minutes")
            End If

            If iCurrentVersion < 422 Then
                ' Message only. Version 422's work is UpgradeVersion422Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 422")
            End If

            ' Starting at 421 or 422, this is the first structure step. Version 423 has no data
            ' step.
            If iCurrentVersion < 423 Then
                UpgradeVersion423DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 423")
            End If

            ' Paired with UpgradeVersion424Data in the data pass.
            If iCurrentVersion < 424 Then
                UpgradeVersion424DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 424")
            End If

            If iCurrentVersion < 425 Then
                UpgradeVersion425DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 425")
            End If

            If iCurrentVersion < 426 Then
                ' Message only. Version 426's work is UpgradeVersion426Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 426")
            End If

            If iCurrentVersion < 427 Then
                ' Message only. Version 427's work is UpgradeVersion427Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 427")
            End If

            If iCurrentVersion < 428 Then
                ' Message only. Version 428's work is UpgradeVersion428Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 428")
            End If

            If iCurrentVersion < 429 Then
                ' Message only. The data pass only records 429.
                RaiseEvent UpgradeMessage("DB to Version 429")
            End If

            ' Starting at any of 426 to 429, this is the first structure step. Version 429 has no
            ' step in either pass.
            If iCurrentVersion < 430 Then
                UpgradeVersion430DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 430")
            End If

            If iCurrentVersion < 431 Then
                ' Message only. Version 431's work is UpgradeVersion431Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 431")
            End If

            If iCurrentVersion < 432 Then
                ' Message only. Version 432's work is UpgradeVersion432Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 432")
            End If

            ' Starting at 431 or 432, this is the first structure step.
            If iCurrentVersion < 433 Then
                UpgradeVersion433DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 433")
            End If

            If iCurrentVersion < 434 Then
                ' Message only. Version 434's work is UpgradeVersion434Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 434")
            End If

            ' Starting at 434, this is the first structure step.
            If iCurrentVersion < 435 Then
                UpgradeVersion435DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 435")
            End If

            If iCurrentVersion < 436 Then
                ' Message only. Version 436's work is UpgradeVersion436Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 436")
            End If

            ' Starting at 436, this is the first structure step.
            If iCurrentVersion < 437 Then
                UpgradeVersion437DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 437")
            End If

            If iCurrentVersion < 438 Then
                ' Message only. Version 438's work is UpgradeVersion438Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 438")
            End If

            ' Starting at 438, this is the first structure step.
            If iCurrentVersion < 439 Then
                UpgradeVersion439DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 439")
            End If

            If iCurrentVersion < 440 Then
                UpgradeVersion440DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 440")
            End If

            If iCurrentVersion < 441 Then
                UpgradeVersion441DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 441")
            End If

            If iCurrentVersion < 442 Then
                ' Message only. Version 442's work is UpgradeVersion442Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 442")
            End If

            If iCurrentVersion < 443 Then
                ' Message only. Version 443's work is UpgradeVersion443Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 443")
            End If

            ' Starting at 442 or 443, this is the first structure step. It pairs with
            ' UpgradeVersion444Data.
            If iCurrentVersion < 444 Then
                UpgradeVersion444DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 444")
            End If

            If iCurrentVersion < 445 Then
                ' Message only. Version 445's work is UpgradeVersion445Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 445")
            End If

            If iCurrentVersion < 446 Then
                ' Message only. Version 446's work is UpgradeVersion446Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 446")
            End If

            ' Starting at 445 or 446, this is the first structure step.
            If iCurrentVersion < 447 Then
                UpgradeVersion447DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 447")
            End If

            If iCurrentVersion < 448 Then
                ' Message only. Version 448's work is UpgradeVersion448Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 448")
            End If

            If iCurrentVersion < 449 Then
                ' Message only. Version 449's work is UpgradeVersion449Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 449")
            End If

            ' Starting at 448 or 449, this is the first structure step. It is also the last
            ' structure step below 650, the next number used in either pass.
            If iCurrentVersion < 450 Then
                UpgradeVersion450DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 450")
            End If

            ' Versions jump from 450 to 650, and 451 to 649 are never written as DBVersion. A
            ' database recorded anywhere from 450 to 649 runs exactly the same blocks from here
            ' on. Version 650 itself has no step in either pass.
            If iCurrentVersion < 650 Then
                RaiseEvent UpgradeMessage("DB to Version 650")
            End If

            ' Starting anywhere from 450 to 650, this is the first structure step.
            If iCurrentVersion < 651 Then
                UpgradeVersion651DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 651")
            End If

            If iCurrentVersion < 652 Then
                ' A data step called in the structure pass. It runs after the structure steps up
                ' to 651, and before structure step 653 onward and before every step in the data
                ' pass.
                UpgradeVersion652Data(Database)
                RaiseEvent UpgradeMessage("DB to Version 652")
            End If

            ' The data pass writes 652 with no call before it. UpgradeVersion652Data has already
            ' run in this pass, just above.
            If iCurrentVersion < 653 Then
                UpgradeVersion653DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 653")
            End If

            If iCurrentVersion < 654 Then
                UpgradeVersion654DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 654")
            End If

            If iCurrentVersion < 655 Then
                UpgradeVersion655DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 655")
            End If

            If iCurrentVersion < 656 Then
                UpgradeVersion656DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 656")
            End If

            If iCurrentVersion < 657 Then
                UpgradeVersion657DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 657")
            End If

            If iCurrentVersion < 658 Then
                UpgradeVersion658DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 658")
            End If

            If iCurrentVersion < 659 Then
                UpgradeVersion659DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 659")
            End If

            ' Steps 651 to 660 have no data steps in the data pass. Their only data work is
            ' UpgradeVersion652Data, run above in this pass, and the data pass just writes their
            ' numbers.
            If iCurrentVersion < 660 Then
                UpgradeVersion660DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 660")
            End If

            If iCurrentVersion < 661 Then
                ' Message only. Version 661's work is UpgradeVersion661Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 661")
            End If

            ' Starting at 661, this is the first structure step.
            If iCurrentVersion < 662 Then
                UpgradeVersion662DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 662")
            End If

            If iCurrentVersion < 663 Then
                ' Message only. Version 663's work is UpgradeVersion663Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 663")
            End If

            ' Starting at 663, this is the first structure step.
            If iCurrentVersion < 664 Then
                UpgradeVersion664DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 664")
            End If

            If iCurrentVersion < 665 Then
                ' Message only. Version 665's work is UpgradeVersion665Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 665")
            End If

            ' Starting at 665, this is the first structure step, and it is the last one before the
            ' jump to 766.
            If iCurrentVersion < 666 Then
                UpgradeVersion666DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 666")
            End If

            ' Versions jump from 666 to 766, and 667 to 765 are never recorded. A database at any
            ' of them runs the same blocks from here as one at 666.
            If iCurrentVersion < 766 Then
                RaiseEvent UpgradeMessage("DB to Version 766")
            End If

            ' Starting anywhere from 666 to 766, this is the first structure step.
            If iCurrentVersion < 767 Then
                UpgradeVersion767DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 767")
            End If

            ' Paired with UpgradeVersion768Data. Starting at 767, the data pass runs
            ' UpgradeVersion768Data and UpgradeVersion769Data and saves after each.
            If iCurrentVersion < 768 Then
                UpgradeVersion768DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 768")
            End If

            If iCurrentVersion < 769 Then
                ' Message only. Version 769's work is UpgradeVersion769Data in the data pass,
                ' after UpgradeVersion768Data.
                RaiseEvent UpgradeMessage("DB to Version 769")
            End If

            ' Starting at 769, this is the first structure step.
            If iCurrentVersion < 770 Then
                UpgradeVersion770DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 770")
            End If

            If iCurrentVersion < 771 Then
                UpgradeVersion771DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 771")
            End If

            If iCurrentVersion < 772 Then
                UpgradeVersion772DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 772")
            End If

            If iCurrentVersion < 773 Then
                UpgradeVersion773DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 773")
            End If

            If iCurrentVersion < 774 Then
                UpgradeVersion774DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to Version 774")
            End If

            If iCurrentVersion < 775 Then
                ' Message only. Version 775's work is UpgradeVersion775Data in the data pass.
                RaiseEvent UpgradeMessage("DB to Version 775")
            End If

            ' Starting at 775, this is the first structure step.
            If iCurrentVersion < 776 Then
                UpgradeVersion776DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to version 776")
            End If

            If iCurrentVersion < 777 Then
                UpgradeVersion777DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to version 777")
            End If

            If iCurrentVersion < 778 Then
                UpgradeVersion778DataStructure(Database)
                RaiseEvent UpgradeMessage("DB to version 778")
            End If

            ' The & operator converts 779 to text, so the message reads "DB Version to 779". From
            ' here on, most messages use this "DB Version to" wording in place of "DB to Version".
            If iCurrentVersion < 779 Then
                UpgradeVersion779DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 779)
            End If

            If iCurrentVersion < 780 Then
                UpgradeVersion780DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to 780")
            End If

            If iCurrentVersion < 781 Then
                ' Called without the Database argument, unlike the steps around it.
                UpgradeVersion781DataStructure()
                RaiseEvent UpgradeMessage("DB Version to " & 781)
            End If

            If iCurrentVersion < 782 Then
                ' Message only. Version 782's work is UpgradeVersion782Data in the data pass.
                RaiseEvent UpgradeMessage("DB Version to " & 782)
            End If

            ' With a start of 782, this pass runs no further step until 884. Only the messages for
            ' 783 and 883 come before it.
            If iCurrentVersion < 783 Then
                ' Message only. Version 783's work is UpgradeVersion783Data in the data pass.
                RaiseEvent UpgradeMessage("DB Version to " & 783)
            End If

            ' Versions jump from 783 to 883, and 784 to 882 are never recorded. Version 883 has no
            ' step in either pass; the data pass only records it.
            If iCurrentVersion < 883 Then
                RaiseEvent UpgradeMessage("DB Version to " & 883)
            End If

            ' Starting anywhere from 783 to 883, this is the first structure step.
            If iCurrentVersion < 884 Then
                UpgradeVersion884DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 884)
            End If

            If iCurrentVersion < 885 Then
                UpgradeVersion885DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 885)
            End If

            If iCurrentVersion < 886 Then
                ' Message only. Version 886's work is UpgradeVersion886Data in the data pass.
                RaiseEvent UpgradeMessage("DB Version to " & 886)
            End If

            ' Starting at 886, this is the first structure step.
            If iCurrentVersion < 887 Then
                UpgradeVersion887DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 887)
            End If

            If iCurrentVersion < 888 Then
                UpgradeVersion888DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 888)
            End If

            ' Paired with UpgradeVersion889Data in the data pass.
            If iCurrentVersion < 889 Then
                UpgradeVersion889DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 889)
            End If

            If iCurrentVersion < 890 Then
                UpgradeVersion890DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 890)
            End If

            ' Steps 891 and 892 each pair with a data step of the same number.
            If iCurrentVersion < 891 Then
                UpgradeVersion891DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 891)
            End If

            If iCurrentVersion < 892 Then
                UpgradeVersion892DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Verison to " & 892)
            End If

            If iCurrentVersion < 893 Then
                UpgradeVersion893DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Verison to " & 893)
            End If

            If iCurrentVersion < 894 Then
                UpgradeVersion894DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Verison to " & 894)
            End If

            If iCurrentVersion < 895 Then
                UpgradeVersion895DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Verison to " & 895)
            End If

            ' Steps 896 and 897 pair with UpgradeVersion896Data and UpgradeVersion897Data, which
            ' run back to back in the data pass.
            If iCurrentVersion < 896 Then
                UpgradeVersion896DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Verison to " & 896)
            End If

            If iCurrentVersion < 897 Then
                UpgradeVersion897DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 897)
            End If

            If iCurrentVersion < 898 Then
                UpgradeVersion898DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 898)
            End If

            If iCurrentVersion < 899 Then
                ' Message only. Version 899's work is UpgradeVersion899Data in the data pass.
                RaiseEvent UpgradeMessage("DB Version to " & 899)
            End If

            If iCurrentVersion < 900 Then
                ' Message only. Version 900's work is UpgradeVersion900Data in the data pass.
                RaiseEvent UpgradeMessage("DB Version to " & 900)
            End If

            ' Starting at 899 or 900, this is the first structure step. It pairs with
            ' UpgradeVersion901Data.
            If iCurrentVersion < 901 Then
                UpgradeVersion901DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 901)
            End If

            If iCurrentVersion < 902 Then
                UpgradeVersion902DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 902)
            End If

            If iCurrentVersion < 903 Then
                ' Message only. Version 903's work is UpgradeVersion903Data in the data pass.
                RaiseEvent UpgradeMessage("DB Version to " & 903)
            End If

            ' Starting at 903, this is the first structure step. The data pass for that start runs
            ' no data step at all, only the saves of 904, 905 and _iRequiredVersion.
            If iCurrentVersion < 904 Then
                UpgradeVersion904DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 904)
            End If

            If iCurrentVersion < 905 Then
                UpgradeVersion905DataStructure(Database)
                RaiseEvent UpgradeMessage("DB Version to " & 905)
            End If

            ' The step named 906 is guarded by _iRequiredVersion, not by 906, and the message
            ' reports that value. It runs for any starting version below _iRequiredVersion. If
            ' _iRequiredVersion is raised, a database already recorded at the old value runs this
            ' step again.
            If iCurrentVersion < _iRequiredVersion Then
                UpgradeVersion906DataStructure(Database)
                ' The text carries whatever _iRequiredVersion holds, converted by &, not the 906
                ' in the step's name.
                RaiseEvent UpgradeMessage("DB Version to " & _iRequiredVersion)
            End If

            ' Data pass. It starts only after every structure step above has run, so each data
            ' step works against the final schema, not the schema of its own version. Blocks run
            ' in the order written. Each version's save comes after its data step, so a throwing
            ' step never records its own number.
            If iCurrentVersion < 1 Then
                ' Raised before the step, unlike the data messages for 70, 71 and 74, which come
                ' after their saves.
                RaiseEvent UpgradeMessage("Version 1 Data")
                ' Only a database starting below 1 reaches this, and it is the only case that
                ' requests a restart.
                UpgradeVersion1Data(Database)
                ' Each DBVersion save writes the decimal text of its number, here "1", through the
                ' Registry argument on the passed Database. Every save in this pass uses that same
                ' pair.
                Registry.SaveSettingDB("DBVersion", 1.ToString, Database, True)
                ' Set only after both the step and the save succeed. If either throws, the flag
                ' stays False, and control goes to the handler anyway, so the restart event is
                ' never reached.
                bRestartUsers = True
            End If

            ' Every version in the list is saved, one call each, even when it has no data step.
            ' Starting at 902, this pass runs UpgradeVersion903Data and then writes 903, 904, 905
            ' and finally _iRequiredVersion.
            If iCurrentVersion < 2 Then
                Registry.SaveSettingDB("DBVersion", 2.ToString, Database, True)
            End If

            If iCurrentVersion < 3 Then
                Registry.SaveSettingDB("DBVersion", 3.ToString, Database, True)
            End If

            If iCurrentVersion < 4 Then
                Registry.SaveSettingDB("DBVersion", 4.ToString, Database, True)
            End If

            If iCurrentVersion < 5 Then
                Registry.SaveSettingDB("DBVersion", 5.ToString, Database, True)
            End If

            If iCurrentVersion < 6 Then
                Registry.SaveSettingDB("DBVersion", 6.ToString, Database, True)
            End If

            If iCurrentVersion < 7 Then
                Registry.SaveSettingDB("DBVersion", 7.ToString, Database, True)
            End If

            If iCurrentVersion < 8 Then
                Registry.SaveSettingDB("DBVersion", 8.ToString, Database, True)
            End If

            If iCurrentVersion < 9 Then
                Registry.SaveSettingDB("DBVersion", 9.ToString, Database, True)
            End If

            If iCurrentVersion < 10 Then
                Registry.SaveSettingDB("DBVersion", 10.ToString, Database, True)
            End If

            If iCurrentVersion < 11 Then
                Registry.SaveSettingDB("DBVersion", 11.ToString, Database, True)
            End If

            If iCurrentVersion < 12 Then
                ' Version 12 has no structure step, so this call is all of its work.
                UpgradeVersion12Data(Database)
                Registry.SaveSettingDB("DBVersion", 12.ToString, Database, True)
            End If

            If iCurrentVersion < 13 Then
                Registry.SaveSettingDB("DBVersion", 13.ToString, Database, True)
            End If

            If iCurrentVersion < 14 Then
                Registry.SaveSettingDB("DBVersion", 14.ToString, Database, True)
            End If

            If iCurrentVersion < 15 Then
                Registry.SaveSettingDB("DBVersion", 15.ToString, Database, True)
            End If

            If iCurrentVersion < 16 Then
                Registry.SaveSettingDB("DBVersion", 16.ToString, Database, True)
            End If

            If iCurrentVersion < 17 Then
                Registry.SaveSettingDB("DBVersion", 17.ToString, Database, True)
            End If

            If iCurrentVersion < 18 Then
                Registry.SaveSettingDB("DBVersion", 18.ToString, Database, True)
            End If

            If iCurrentVersion < 19 Then
                Registry.SaveSettingDB("DBVersion", 19.ToString, Database, True)
            End If

            If iCurrentVersion < 20 Then
                Registry.SaveSettingDB("DBVersion", 20.ToString, Database, True)
            End If

            If iCurrentVersion < 21 Then
                Registry.SaveSettingDB("DBVersion", 21.ToString, Database, True)
            End If

            If iCurrentVersion < 22 Then
                Registry.SaveSettingDB("DBVersion", 22.ToString, Database, True)
            End If

            If iCurrentVersion < 23 Then
                ' Version 23 has no structure step, so this call is all of its work.
                UpgradeVersion23Data(Database)
                Registry.SaveSettingDB("DBVersion", 23.ToString, Database, True)
            End If

            If iCurrentVersion < 24 Then
                Registry.SaveSettingDB("DBVersion", 24.ToString, Database, True)
            End If

            If iCurrentVersion < 25 Then
                Registry.SaveSettingDB("DBVersion", 25.ToString, Database, True)
            End If

            If iCurrentVersion < 26 Then
                Registry.SaveSettingDB("DBVersion", 26.ToString, Database, True)
            End If

            If iCurrentVersion < 27 Then
                Registry.SaveSettingDB("DBVersion", 27.ToString, Database, True)
            End If

            If iCurrentVersion < 28 Then
                Registry.SaveSettingDB("DBVersion", 28.ToString, Database, True)
            End If

            If iCurrentVersion < 29 Then
                Registry.SaveSettingDB("DBVersion", 29.ToString, Database, True)
            End If

            If iCurrentVersion < 30 Then
                Registry.SaveSettingDB("DBVersion", 30.ToString, Database, True)
            End If

            If iCurrentVersion < 31 Then
                Registry.SaveSettingDB("DBVersion", 31.ToString, Database, True)
            End If

            If iCurrentVersion < 32 Then
                Registry.SaveSettingDB("DBVersion", 32.ToString, Database, True)
            End If

            If iCurrentVersion < 33 Then
                Registry.SaveSettingDB("DBVersion", 33.ToString, Database, True)
            End If

            If iCurrentVersion < 34 Then
                Registry.SaveSettingDB("DBVersion", 34.ToString, Database, True)
            End If

            If iCurrentVersion < 35 Then
                Registry.SaveSettingDB("DBVersion", 35.ToString, Database, True)
            End If

            If iCurrentVersion < 36 Then
                Registry.SaveSettingDB("DBVersion", 36.ToString, Database, True)
            End If

            If iCurrentVersion < 37 Then
                Registry.SaveSettingDB("DBVersion", 37.ToString, Database, True)
            End If

            If iCurrentVersion < 38 Then
                Registry.SaveSettingDB("DBVersion", 38.ToString, Database, True)
            End If

            If iCurrentVersion < 39 Then
                Registry.SaveSettingDB("DBVersion", 39.ToString, Database, True)
            End If

            If iCurrentVersion < 40 Then
                Registry.SaveSettingDB("DBVersion", 40.ToString, Database, True)
            End If

            If iCurrentVersion < 41 Then
                Registry.SaveSettingDB("DBVersion", 41.ToString, Database, True)
            End If

            If iCurrentVersion < 42 Then
                Registry.SaveSettingDB("DBVersion", 42.ToString, Database, True)
            End If

            If iCurrentVersion < 43 Then
                Registry.SaveSettingDB("DBVersion", 43.ToString, Database, True)
            End If

            If iCurrentVersion < 44 Then
                Registry.SaveSettingDB("DBVersion", 44.ToString, Database, True)
            End If

            If iCurrentVersion < 45 Then
                Registry.SaveSettingDB("DBVersion", 45.ToString, Database, True)
            End If

            If iCurrentVersion < 46 Then
                Registry.SaveSettingDB("DBVersion", 46.ToString, Database, True)
            End If

            If iCurrentVersion < 47 Then
                Registry.SaveSettingDB("DBVersion", 47.ToString, Database, True)
            End If

            If iCurrentVersion < 48 Then
                Registry.SaveSettingDB("DBVersion", 48.ToString, Database, True)
            End If

            If iCurrentVersion < 49 Then
                Registry.SaveSettingDB("DBVersion", 49.ToString, Database, True)
            End If

            If iCurrentVersion < 50 Then
                Registry.SaveSettingDB("DBVersion", 50.ToString, Database, True)
            End If

            If iCurrentVersion < 51 Then
                Registry.SaveSettingDB("DBVersion", 51.ToString, Database, True)
            End If

            If iCurrentVersion < 52 Then
                Registry.SaveSettingDB("DBVersion", 52.ToString, Database, True)
            End If

            If iCurrentVersion < 53 Then
                Registry.SaveSettingDB("DBVersion", 53.ToString, Database, True)
            End If

            If iCurrentVersion < 54 Then
                Registry.SaveSettingDB("DBVersion", 54.ToString, Database, True)
            End If

            If iCurrentVersion < 55 Then
                Registry.SaveSettingDB("DBVersion", 55.ToString, Database, True)
            End If

            If iCurrentVersion < 56 Then
                Registry.SaveSettingDB("DBVersion", 56.ToString, Database, True)
            End If

            If iCurrentVersion < 57 Then
                Registry.SaveSettingDB("DBVersion", 57.ToString, Database, True)
            End If

            If iCurrentVersion < 58 Then
                Registry.SaveSettingDB("DBVersion", 58.ToString, Database, True)
            End If

            If iCurrentVersion < 59 Then
                Registry.SaveSettingDB("DBVersion", 59.ToString, Database, True)
            End If

            If iCurrentVersion < 60 Then
                Registry.SaveSettingDB("DBVersion", 60.ToString, Database, True)
            End If

            If iCurrentVersion < 61 Then
                Registry.SaveSettingDB("DBVersion", 61.ToString, Database, True)
            End If

            ' The first data step after UpgradeVersion23Data. Starting at 61, it runs after every
            ' structure step from 62 up to the final one, and then 62 is saved.
            If iCurrentVersion < 62 Then
                UpgradeVersion62Data(Database)
                Registry.SaveSettingDB("DBVersion", 62.ToString, Database, True)
            End If

            If iCurrentVersion < 63 Then
                Registry.SaveSettingDB("DBVersion", 63.ToString, Database, True)
            End If

            If iCurrentVersion < 64 Then
                Registry.SaveSettingDB("DBVersion", 64.ToString, Database, True)
            End If

            ' Starting at 62, 63 or 64, this is the first data step.
            If iCurrentVersion < 65 Then
                UpgradeVersion65Data(Database)
                Registry.SaveSettingDB("DBVersion", 65.ToString, Database, True)
            End If

            If iCurrentVersion < 66 Then
                Registry.SaveSettingDB("DBVersion", 66.ToString, Database, True)
            End If

            If iCurrentVersion < 67 Then
                Registry.SaveSettingDB("DBVersion", 67.ToString, Database, True)
            End If

            If iCurrentVersion < 68 Then
                Registry.SaveSettingDB("DBVersion", 68.ToString, Database, True)
            End If

            If iCurrentVersion < 69 Then
                Registry.SaveSettingDB("DBVersion", 69.ToString, Database, True)
            End If

            ' Starting at 69, the data pass begins here. Starting at 70, it begins with
            ' UpgradeVersion71Data, and starting at 71, with UpgradeVersion74Data.
            If iCurrentVersion < 70 Then
                UpgradeVersion70Data(Database)
                Registry.SaveSettingDB("DBVersion", 70.ToString, Database, True)
                ' One of the few data steps that reports progress. The message comes after both
                ' the step and the save.
                RaiseEvent UpgradeMessage("Version 70 Data")
            End If

            If iCurrentVersion < 71 Then
                UpgradeVersion71Data(Database)
                Registry.SaveSettingDB("DBVersion", 71.ToString, Database, True)
                ' Reported after the step and the save, as for 70.
                RaiseEvent UpgradeMessage("Version 71 Data")
            End If

            If iCurrentVersion < 72 Then
                Registry.SaveSettingDB("DBVersion", 72.ToString, Database, True)
            End If

            If iCurrentVersion < 73 Then
                Registry.SaveSettingDB("DBVersion", 73.ToString, Database, True)
            End If

            If iCurrentVersion < 74 Then
                UpgradeVersion74Data(Database)
                Registry.SaveSettingDB("DBVersion", 74.ToString, Database, True)
                ' Reported after the step and the save, as for 70 and 71.
                RaiseEvent UpgradeMessage("Version 74 Data")
            End If

            If iCurrentVersion < 75 Then
                Registry.SaveSettingDB("DBVersion", 75.ToString, Database, True)
            End If

            If iCurrentVersion < 76 Then
                Registry.SaveSettingDB("DBVersion", 76.ToString, Database, True)
            End If

            If iCurrentVersion < 77 Then
                Registry.SaveSettingDB("DBVersion", 77.ToString, Database, True)
            End If

            If iCurrentVersion < 78 Then
                Registry.SaveSettingDB("DBVersion", 78.ToString, Database, True)
            End If

            If iCurrentVersion < 79 Then
                Registry.SaveSettingDB("DBVersion", 79.ToString, Database, True)
            End If

            If iCurrentVersion < 80 Then
                Registry.SaveSettingDB("DBVersion", 80.ToString, Database, True)
            End If

            If iCurrentVersion < 81 Then
                Registry.SaveSettingDB("DBVersion", 81.ToString, Database, True)
            End If

            If iCurrentVersion < 82 Then
                Registry.SaveSettingDB("DBVersion", 82.ToString, Database, True)
            End If

            If iCurrentVersion < 83 Then
                Registry.SaveSettingDB("DBVersion", 83.ToString, Database, True)
            End If

            If iCurrentVersion < 84 Then
                Registry.SaveSettingDB("DBVersion", 84.ToString, Database, True)
            End If

            If iCurrentVersion < 85 Then
                Registry.SaveSettingDB("DBVersion", 85.ToString, Database, True)
            End If

            If iCurrentVersion < 86 Then
                Registry.SaveSettingDB("DBVersion", 86.ToString, Database, True)
            End If

            ' Starting anywhere from 74 to 86, this is the first data step.
            If iCurrentVersion < 87 Then
                UpgradeVersion87Data(Database)
                Registry.SaveSettingDB("DBVersion", 87.ToString, Database, True)
            End If


            If iCurrentVersion < 88 Then
                ' Called with no Database argument.
                UpgradeVersion88Data()
                Registry.SaveSettingDB("DBVersion", 88.ToString, Database, True)
            End If

            If iCurrentVersion < 89 Then
                Registry.SaveSettingDB("DBVersion", 89.ToString, Database, True)
            End If

            If iCurrentVersion < 90 Then
                Registry.SaveSettingDB("DBVersion", 90.ToString, Database, True)
            End If

            If iCurrentVersion < 91 Then
                Registry.SaveSettingDB("DBVersion", 91.ToString, Database, True)
            End If

            If iCurrentVersion < 92 Then
                Registry.SaveSettingDB("DBVersion", 92.ToString, Database, True)
            End If

            If iCurrentVersion < 93 Then
                Registry.SaveSettingDB("DBVersion", 93.ToString, Database, True)
            End If

            If iCurrentVersion < 94 Then
                Registry.SaveSettingDB("DBVersion", 94.ToString, Database, True)
            End If

            If iCurrentVersion < 95 Then
                Registry.SaveSettingDB("DBVersion", 95.ToString, Database, True)
            End If

            If iCurrentVersion < 96 Then
                ' Called with no Database argument.
                UpgradeVersion96Data()
                Registry.SaveSettingDB("DBVersion", 96.ToString, Database, True)
            End If

            If iCurrentVersion < 97 Then
                Registry.SaveSettingDB("DBVersion", 97.ToString, Database, True)
            End If

            If iCurrentVersion < 98 Then
                Registry.SaveSettingDB("DBVersion", 98.ToString, Database, True)
            End If

            ' Starting at 96, 97 or 98, this is the first data step.
            If iCurrentVersion < 99 Then
                UpgradeVersion99Data(Database)
                Registry.SaveSettingDB("DBVersion", 99.ToString, Database, True)
            End If

            If iCurrentVersion < 100 Then
                Registry.SaveSettingDB("DBVersion", 100.ToString, Database, True)
            End If

            If iCurrentVersion < 101 Then
                Registry.SaveSettingDB("DBVersion", 101.ToString, Database, True)
            End If

            If iCurrentVersion < 102 Then
                Registry.SaveSettingDB("DBVersion", 102.ToString, Database, True)
            End If

            If iCurrentVersion < 103 Then
                Registry.SaveSettingDB("DBVersion", 103.ToString, Database, True)
            End If

            If iCurrentVersion < 104 Then
                Registry.SaveSettingDB("DBVersion", 104.ToString, Database, True)
            End If

            ' Starting anywhere from 99 to 104, this is the first data step.
            If iCurrentVersion < 105 Then
                UpgradeVersion105Data(Database)
                Registry.SaveSettingDB("DBVersion", 105.ToString, Database, True)
            End If

            If iCurrentVersion < 106 Then
                Registry.SaveSettingDB("DBVersion", 106.ToString, Database, True)
            End If

            If iCurrentVersion < 107 Then
                Registry.SaveSettingDB("DBVersion", 107.ToString, Database, True)
            End If

            ' Starting at 105, 106 or 107, this is the first data step.
            If iCurrentVersion < 108 Then
                UpgradeVersion108Data(Database)
                Registry.SaveSettingDB("DBVersion", 108.ToString, Database, True)
            End If

            If iCurrentVersion < 109 Then
                Registry.SaveSettingDB("DBVersion", 109.ToString, Database, True)
            End If

            If iCurrentVersion < 110 Then
                UpgradeVersion110Data(Database)
                Registry.SaveSettingDB("DBVersion", 110.ToString, Database, True)
            End If

            If iCurrentVersion < 111 Then
                Registry.SaveSettingDB("DBVersion", 111.ToString, Database, True)
            End If

            If iCurrentVersion < 112 Then
                Registry.SaveSettingDB("DBVersion", 112.ToString, Database, True)
            End If

            If iCurrentVersion < 113 Then
                Registry.SaveSettingDB("DBVersion", 113.ToString, Database, True)
            End If

            ' Starting anywhere from 110 to 113, this is the first data step.
            If iCurrentVersion < 114 Then
                UpgradeVersion114Data(Database)
                Registry.SaveSettingDB("DBVersion", 114.ToString, Database, True)
            End If

            If iCurrentVersion < 115 Then
                Registry.SaveSettingDB("DBVersion", 115.ToString, Database, True)
            End If

            If iCurrentVersion < 116 Then
                Registry.SaveSettingDB("DBVersion", 116.ToString, Database, True)
            End If

            If iCurrentVersion < 117 Then
                UpgradeVersion117Data(Database)
                Registry.SaveSettingDB("DBVersion", 117.ToString, Database, True)
            End If

            ' Two data steps run back to back. Starting at 116, UpgradeVersion117Data runs and 117
            ' is saved, then this step runs before 118 is saved.
            If iCurrentVersion < 118 Then
                UpgradeVersion118Data(Database)
                Registry.SaveSettingDB("DBVersion", 118.ToString, Database, True)
            End If

            If iCurrentVersion < 119 Then
                Registry.SaveSettingDB("DBVersion", 119.ToString, Database, True)
            End If

            If iCurrentVersion < 120 Then
                Registry.SaveSettingDB("DBVersion", 120.ToString, Database, True)
            End If

            If iCurrentVersion < 121 Then
                Registry.SaveSettingDB("DBVersion", 121.ToString, Database, True)
            End If

            If iCurrentVersion < 122 Then
                Registry.SaveSettingDB("DBVersion", 122.ToString, Database, True)
            End If

            If iCurrentVersion < 123 Then
                Registry.SaveSettingDB("DBVersion", 123.ToString, Database, True)
            End If

            ' Starting anywhere from 118 to 123, this is the first data step.
            If iCurrentVersion < 124 Then
                UpgradeVersion124Data(Database)
                Registry.SaveSettingDB("DBVersion", 124.ToString, Database, True)
            End If

            If iCurrentVersion < 125 Then
                Registry.SaveSettingDB("DBVersion", 125.ToString, Database, True)
            End If

            If iCurrentVersion < 126 Then
                UpgradeVersion126Data(Database)
                Registry.SaveSettingDB("DBVersion", 126.ToString, Database, True)
            End If

            ' Starting at 125, UpgradeVersion126Data and this step run back to back, each followed
            ' by its save.
            If iCurrentVersion < 127 Then
                UpgradeVersion127Data(Database)
                Registry.SaveSettingDB("DBVersion", 127.ToString, Database, True)
            End If

            If iCurrentVersion < 128 Then
                Registry.SaveSettingDB("DBVersion", 128.ToString, Database, True)
            End If

            If iCurrentVersion < 129 Then
                Registry.SaveSettingDB("DBVersion", 129.ToString, Database, True)
            End If

            If iCurrentVersion < 130 Then
                Registry.SaveSettingDB("DBVersion", 130.ToString, Database, True)
            End If

            ' Starting anywhere from 127 to 130, this is the first data step.
            If iCurrentVersion < 131 Then
                UpgradeVersion131Data(Database)
                Registry.SaveSettingDB("DBVersion", 131.ToString, Database, True)
            End If

            If iCurrentVersion < 132 Then
                Registry.SaveSettingDB("DBVersion", 132.ToString, Database, True)
            End If

            If iCurrentVersion < 133 Then
                UpgradeVersion133Data(Database)
                Registry.SaveSettingDB("DBVersion", 133.ToString, Database, True)
            End If

            If iCurrentVersion < 134 Then
                Registry.SaveSettingDB("DBVersion", 134.ToString, Database, True)
            End If

            If iCurrentVersion < 135 Then
                Registry.SaveSettingDB("DBVersion", 135.ToString, Database, True)
            End If

            If iCurrentVersion < 136 Then
                Registry.SaveSettingDB("DBVersion", 136.ToString, Database, True)
            End If

            If iCurrentVersion < 137 Then
                Registry.SaveSettingDB("DBVersion", 137.ToString, Database, True)
            End If

            If iCurrentVersion < 138 Then
                Registry.SaveSettingDB("DBVersion", 138.ToString, Database, True)
            End If

            If iCurrentVersion < 139 Then
                Registry.SaveSettingDB("DBVersion", 139.ToString, Database, True)
            End If

            ' Starting anywhere from 133 to 139, this is the first data step.
            If iCurrentVersion < 140 Then
                UpgradeVersion140Data(Database)
                Registry.SaveSettingDB("DBVersion", 140.ToString, Database, True)
            End If

            If iCurrentVersion < 141 Then
                Registry.SaveSettingDB("DBVersion", 141.ToString, Database, True)
            End If

            If iCurrentVersion < 142 Then
                UpgradeVersion142Data(Database)
                Registry.SaveSettingDB("DBVersion", 142.ToString, Database, True)
            End If

            If iCurrentVersion < 143 Then
                Registry.SaveSettingDB("DBVersion", 143.ToString, Database, True)
            End If

            If iCurrentVersion < 144 Then
                UpgradeVersion144Data(Database)
                Registry.SaveSettingDB("DBVersion", 144.ToString, Database, True)
            End If

            If iCurrentVersion < 145 Then
                Registry.SaveSettingDB("DBVersion", 145.ToString, Database, True)
            End If

            If iCurrentVersion < 146 Then
                Registry.SaveSettingDB("DBVersion", 146.ToString, Database, True)
            End If

            If iCurrentVersion < 147 Then
                Registry.SaveSettingDB("DBVersion", 147.ToString, Database, True)
            End If

            If iCurrentVersion < 148 Then
                Registry.SaveSettingDB("DBVersion", 148.ToString, Database, True)
            End If

            If iCurrentVersion < 149 Then
                Registry.SaveSettingDB("DBVersion", 149.ToString, Database, True)
            End If

            If iCurrentVersion < 150 Then
                Registry.SaveSettingDB("DBVersion", 150.ToString, Database, True)
            End If

            If iCurrentVersion < 151 Then
                Registry.SaveSettingDB("DBVersion", 151.ToString, Database, True)
            End If

            If iCurrentVersion < 152 Then
                Registry.SaveSettingDB("DBVersion", 152.ToString, Database, True)
            End If

            If iCurrentVersion < 153 Then
                Registry.SaveSettingDB("DBVersion", 153.ToString, Database, True)
            End If

            If iCurrentVersion < 154 Then
                Registry.SaveSettingDB("DBVersion", 154.ToString, Database, True)
            End If

            If iCurrentVersion < 155 Then
                Registry.SaveSettingDB("DBVersion", 155.ToString, Database, True)
            End If

            If iCurrentVersion < 156 Then
                Registry.SaveSettingDB("DBVersion", 156.ToString, Database, True)
            End If

            ' Starting anywhere from 144 to 156, this is the first data step.
            If iCurrentVersion < 157 Then
                UpgradeVersion157Data(Database)
                Registry.SaveSettingDB("DBVersion", 157.ToString, Database, True)
            End If

            If iCurrentVersion < 158 Then
                Registry.SaveSettingDB("DBVersion", 158.ToString, Database, True)
            End If

            If iCurrentVersion < 159 Then
                Registry.SaveSettingDB("DBVersion", 159.ToString, Database, True)
            End If

            If iCurrentVersion < 160 Then
                Registry.SaveSettingDB("DBVersion", 160.ToString, Database, True)
            End If

            ' No save for 161, although the structure pass has a step for it. After 160 the next
            ' DBVersion written is 162.
            If iCurrentVersion < 162 Then
                Registry.SaveSettingDB("DBVersion", 162.ToString, Database, True)
            End If

            If iCurrentVersion < 163 Then
                Registry.SaveSettingDB("DBVersion", 163.ToString, Database, True)
            End If

            If iCurrentVersion < 164 Then
                Registry.SaveSettingDB("DBVersion", 164.ToString, Database, True)
            End If

            If iCurrentVersion < 165 Then
                Registry.SaveSettingDB("DBVersion", 165.ToString, Database, True)
            End If

            If iCurrentVersion < 166 Then
                Registry.SaveSettingDB("DBVersion", 166.ToString, Database, True)
            End If

            If iCurrentVersion < 167 Then
                Registry.SaveSettingDB("DBVersion", 167.ToString, Database, True)
            End If

            If iCurrentVersion < 168 Then
                Registry.SaveSettingDB("DBVersion", 168.ToString, Database, True)
            End If

            If iCurrentVersion < 169 Then
                Registry.SaveSettingDB("DBVersion", 169.ToString, Database, True)
            End If

            If iCurrentVersion < 170 Then
                Registry.SaveSettingDB("DBVersion", 170.ToString, Database, True)
            End If

            If iCurrentVersion < 171 Then
                Registry.SaveSettingDB("DBVersion", 171.ToString, Database, True)
            End If

            ' The saves of 172 to 176 stand alone. The next data step is UpgradeVersion190Data, in
            ' the block that follows 176.
            If iCurrentVersion < 172 Then
                Registry.SaveSettingDB("DBVersion", 172.ToString, Database, True)
            End If

            If iCurrentVersion < 173 Then
                Registry.SaveSettingDB("DBVersion", 173.ToString, Database, True)
            End If

            If iCurrentVersion < 174 Then
                Registry.SaveSettingDB("DBVersion", 174.ToString, Database, True)
            End If

            If iCurrentVersion < 175 Then
                Registry.SaveSettingDB("DBVersion", 175.ToString, Database, True)
            End If

            If iCurrentVersion < 176 Then
                Registry.SaveSettingDB("DBVersion", 176.ToString, Database, True)
            End If

            ' Placed ahead of the 177 to 180 blocks. UpgradeVersion190Data runs, and 190 is saved,
            ' before 177 to 180 are saved.
            If iCurrentVersion < 190 Then
                ' For any start from 157 to 189, this is the first data step to run.
                UpgradeVersion190Data(Database)
                Registry.SaveSettingDB("DBVersion", 190.ToString, Database, True)
            End If

            ' Starting below 177, this save follows the 190 save. The stored value goes from 190
            ' to 177 here and then on through 178, 179, 180 and 191.
            If iCurrentVersion < 177 Then
                Registry.SaveSettingDB("DBVersion", 177.ToString, Database, True)
            End If

            If iCurrentVersion < 178 Then
                Registry.SaveSettingDB("DBVersion", 178.ToString, Database, True)
            End If

            If iCurrentVersion < 179 Then
                Registry.SaveSettingDB("DBVersion", 179.ToString, Database, True)
            End If

            If iCurrentVersion < 180 Then
                Registry.SaveSettingDB("DBVersion", 180.ToString, Database, True)
            End If

            ' Starting anywhere from 180 to 190, the first write in this part is the 191 save
            ' here, except that a start of 180 also ran UpgradeVersion190Data and the 190 save
            ' above.
            If iCurrentVersion < 191 Then
                Registry.SaveSettingDB("DBVersion", 191.ToString, Database, True)
            End If

            ' Versions 192 to 197 each have a data step. They run in order, each followed by its
            ' save.
            If iCurrentVersion < 192 Then
                UpgradeVersion192Data(Database)
                Registry.SaveSettingDB("DBVersion", 192.ToString, Database, True)
            End If

            If iCurrentVersion < 193 Then
                UpgradeVersion193Data(Database)
                Registry.SaveSettingDB("DBVersion", 193.ToString, Database, True)
            End If

            If iCurrentVersion < 194 Then
                UpgradeVersion194Data(Database)
                Registry.SaveSettingDB("DBVersion", 194.ToString, Database, True)
            End If

            If iCurrentVersion < 195 Then
                UpgradeVersion195Data(Database)
                Registry.SaveSettingDB("DBVersion", 195.ToString, Database, True)
            End If

            If iCurrentVersion < 196 Then
                UpgradeVersion196Data(Database)
                Registry.SaveSettingDB("DBVersion", 196.ToString, Database, True)
            End If

            If iCurrentVersion < 197 Then
                UpgradeVersion197Data(Database)
                Registry.SaveSettingDB("DBVersion", 197.ToString, Database, True)
            End If

            If iCurrentVersion < 198 Then
                Registry.SaveSettingDB("DBVersion", 198.ToString, Database, True)
            End If

            If iCurrentVersion < 199 Then
                Registry.SaveSettingDB("DBVersion", 199.ToString, Database, True)
            End If

            If iCurrentVersion < 200 Then
                Registry.SaveSettingDB("DBVersion", 200.ToString, Database, True)
            End If

            If iCurrentVersion < 201 Then
                Registry.SaveSettingDB("DBVersion", 201.ToString, Database, True)
            End If

            If iCurrentVersion < 202 Then
                Registry.SaveSettingDB("DBVersion", 202.ToString, Database, True)
            End If

            ' Starting anywhere from 197 to 202, this is the first data step, followed at once by
            ' UpgradeVersion204Data.
            If iCurrentVersion < 203 Then
                UpgradeVersion203Data(Database)
                Registry.SaveSettingDB("DBVersion", 203.ToString, Database, True)
            End If

            If iCurrentVersion < 204 Then
                UpgradeVersion204Data(Database)
                Registry.SaveSettingDB("DBVersion", 204.ToString, Database, True)
            End If

            If iCurrentVersion < 205 Then
                Registry.SaveSettingDB("DBVersion", 205.ToString, Database, True)
            End If

            If iCurrentVersion < 206 Then
                Registry.SaveSettingDB("DBVersion", 206.ToString, Database, True)
            End If

            If iCurrentVersion < 207 Then
                Registry.SaveSettingDB("DBVersion", 207.ToString, Database, True)
            End If

            If iCurrentVersion < 208 Then
                Registry.SaveSettingDB("DBVersion", 208.ToString, Database, True)
            End If

            If iCurrentVersion < 209 Then
                Registry.SaveSettingDB("DBVersion", 209.ToString, Database, True)
            End If

            If iCurrentVersion < 210 Then
                Registry.SaveSettingDB("DBVersion", 210.ToString, Database, True)
            End If

            If iCurrentVersion < 211 Then
                Registry.SaveSettingDB("DBVersion", 211.ToString, Database, True)
            End If

            ' Starting at 211, 212 or 213, this save is the first write of the data pass.
            If iCurrentVersion < 214 Then
                Registry.SaveSettingDB("DBVersion", 214.ToString, Database, True)
            End If

            If iCurrentVersion < 215 Then
                Registry.SaveSettingDB("DBVersion", 215.ToString, Database, True)
            End If

            If iCurrentVersion < 216 Then
                Registry.SaveSettingDB("DBVersion", 216.ToString, Database, True)
            End If

            If iCurrentVersion < 217 Then
                Registry.SaveSettingDB("DBVersion", 217.ToString, Database, True)
            End If

            If iCurrentVersion < 218 Then
                Registry.SaveSettingDB("DBVersion", 218.ToString, Database, True)
            End If

            If iCurrentVersion < 219 Then
                Registry.SaveSettingDB("DBVersion", 219.ToString, Database, True)
            End If

            ' Starting anywhere from 204 to 220, this is the first data step. The saves of 205 to
            ' 219 before it have no data step.
            If iCurrentVersion < 221 Then
                UpgradeVersion221Data(Database)
                Registry.SaveSettingDB("DBVersion", 221.ToString, Database, True)
            End If

            If iCurrentVersion < 222 Then
                Registry.SaveSettingDB("DBVersion", 222.ToString, Database, True)
            End If

            ' Starting at 221 or 222, this is the first data step.
            If iCurrentVersion < 223 Then
                UpgradeVersion223Data(Database)
                Registry.SaveSettingDB("DBVersion", 223.ToString, Database, True)
            End If

            If iCurrentVersion < 224 Then
                Registry.SaveSettingDB("DBVersion", 224.ToString, Database, True)
            End If

            If iCurrentVersion < 225 Then
                Registry.SaveSettingDB("DBVersion", 225.ToString, Database, True)
            End If

            If iCurrentVersion < 226 Then
                Registry.SaveSettingDB("DBVersion", 226.ToString, Database, True)
            End If

            ' Starting anywhere from 223 to 226, this is the first data step.
            If iCurrentVersion < 227 Then
                UpgradeVersion227Data(Database)
                Registry.SaveSettingDB("DBVersion", 227.ToString, Database, True)
            End If

            If iCurrentVersion < 228 Then
                Registry.SaveSettingDB("DBVersion", 228.ToString, Database, True)
            End If

            If iCurrentVersion < 229 Then
                Registry.SaveSettingDB("DBVersion", 229.ToString, Database, True)
            End If

            If iCurrentVersion < 230 Then
                Registry.SaveSettingDB("DBVersion", 230.ToString, Database, True)
            End If

            If iCurrentVersion < 231 Then
                Registry.SaveSettingDB("DBVersion", 231.ToString, Database, True)
            End If

            ' Starting anywhere from 227 to 231, this is the first data step.
            If iCurrentVersion < 232 Then
                UpgradeVersion232Data(Database)
                Registry.SaveSettingDB("DBVersion", 232.ToString, Database, True)
            End If

            If iCurrentVersion < 233 Then
                Registry.SaveSettingDB("DBVersion", 233.ToString, Database, True)
            End If

            If iCurrentVersion < 234 Then
                Registry.SaveSettingDB("DBVersion", 234.ToString, Database, True)
            End If

            ' Starting anywhere from 232 to 234, this is the first data step.
            If iCurrentVersion < 235 Then
                UpgradeVersion235Data(Database)
                Registry.SaveSettingDB("DBVersion", 235.ToString, Database, True)
            End If

            If iCurrentVersion < 236 Then
                Registry.SaveSettingDB("DBVersion", 236.ToString, Database, True)
            End If

            If iCurrentVersion < 237 Then
                Registry.SaveSettingDB("DBVersion", 237.ToString, Database, True)
            End If

            If iCurrentVersion < 238 Then
                Registry.SaveSettingDB("DBVersion", 238.ToString, Database, True)
            End If

            If iCurrentVersion < 239 Then
                Registry.SaveSettingDB("DBVersion", 239.ToString, Database, True)
            End If

            If iCurrentVersion < 240 Then
                Registry.SaveSettingDB("DBVersion", 240.ToString, Database, True)
            End If

            If iCurrentVersion < 241 Then
                Registry.SaveSettingDB("DBVersion", 241.ToString, Database, True)
            End If

            If iCurrentVersion < 242 Then
                Registry.SaveSettingDB("DBVersion", 242.ToString, Database, True)
            End If

            If iCurrentVersion < 243 Then
                Registry.SaveSettingDB("DBVersion", 243.ToString, Database, True)
            End If

            If iCurrentVersion < 244 Then
                Registry.SaveSettingDB("DBVersion", 244.ToString, Database, True)
            End If

            If iCurrentVersion < 245 Then
                Registry.SaveSettingDB("DBVersion", 245.ToString, Database, True)
            End If

            If iCurrentVersion < 246 Then
                Registry.SaveSettingDB("DBVersion", 246.ToString, Database, True)
            End If

            If iCurrentVersion < 247 Then
                Registry.SaveSettingDB("DBVersion", 247.ToString, Database, True)
            End If

            If iCurrentVersion < 248 Then
                Registry.SaveSettingDB("DBVersion", 248.ToString, Database, True)
            End If

            ' Starting anywhere from 235 to 248, this is the first data step.
            If iCurrentVersion < 249 Then
                UpgradeVersion249Data(Database)
                Registry.SaveSettingDB("DBVersion", 249.ToString, Database, True)
            End If

            If iCurrentVersion < 250 Then
                Registry.SaveSettingDB("DBVersion", 250.ToString, Database, True)
            End If

            If iCurrentVersion < 251 Then
                Registry.SaveSettingDB("DBVersion", 251.ToString, Database, True)
            End If

            If iCurrentVersion < 252 Then
                Registry.SaveSettingDB("DBVersion", 252.ToString, Database, True)
            End If

            If iCurrentVersion < 253 Then
                Registry.SaveSettingDB("DBVersion", 253.ToString, Database, True)
            End If

            If iCurrentVersion < 254 Then
                Registry.SaveSettingDB("DBVersion", 254.ToString, Database, True)
            End If

            If iCurrentVersion < 255 Then
                UpgradeVersion249Data(Database)
                Registry.SaveSettingDB("DBVersion", 255.ToString, Database, True)
            End If

            If iCurrentVersion < 256 Then
                Registry.SaveSettingDB("DBVersion", 256.ToString, Database, True)
            End If

            If iCurrentVersion < 257 Then
                Registry.SaveSettingDB("DBVersion", 257.ToString, Database, True)
            End If

            If iCurrentVersion < 258 Then
                Registry.SaveSettingDB("DBVersion", 258.ToString, Database, True)
            End If

            If iCurrentVersion < 259 Then
                ' Passed the version the whole run started from, not 258.
                UpgradeVersion259Data(Database, iCurrentVersion)
                Registry.SaveSettingDB("DBVersion", 259.ToString, Database, True)
            End If

            If iCurrentVersion < 260 Then
                ' Also passed the starting version of the run, not 259.
                UpgradeVersion260Data(Database, iCurrentVersion)
                Registry.SaveSettingDB("DBVersion", 260.ToString, Database, True)
            End If

            ' Starting at 260 or 261, this save is the first write in the data pass.
            If iCurrentVersion < 262 Then
                Registry.SaveSettingDB("DBVersion", 262.ToString, Database, True)
            End If

            If iCurrentVersion < 263 Then
                Registry.SaveSettingDB("DBVersion", 263.ToString, Database, True)
            End If

            If iCurrentVersion < 264 Then
                Registry.SaveSettingDB("DBVersion", 264.ToString, Database, True)
            End If

            If iCurrentVersion < 265 Then
                UpgradeVersion264Data(Database)
                Registry.SaveSettingDB("DBVersion", 265.ToString, Database, True)
            End If

            If iCurrentVersion < 266 Then
                Registry.SaveSettingDB("DBVersion", 266.ToString, Database, True)
            End If

            ' Starting at 265 or 266, this is the first data step.
            If iCurrentVersion < 267 Then
                UpgradeVersion267Data(Database)
                Registry.SaveSettingDB("DBVersion", 267.ToString, Database, True)
            End If

            If iCurrentVersion < 268 Then
                Registry.SaveSettingDB("DBVersion", 268.ToString, Database, True)
            End If

            If iCurrentVersion < 269 Then
                Registry.SaveSettingDB("DBVersion", 269.ToString, Database, True)
            End If

            If iCurrentVersion < 270 Then
                Registry.SaveSettingDB("DBVersion", 270.ToString, Database, True)
            End If


            If iCurrentVersion < 271 Then
                Registry.SaveSettingDB("DBVersion", 271.ToString, Database, True)
            End If

            If iCurrentVersion < 272 Then
                Registry.SaveSettingDB("DBVersion", 272.ToString, Database, True)
            End If

            ' Starting anywhere from 267 to 272, this is the first data step.
            If iCurrentVersion < 273 Then
                UpdateVersion273Data(Database)
                Registry.SaveSettingDB("DBVersion", 273.ToString, Database, True)
            End If

            If iCurrentVersion < 274 Then
                Registry.SaveSettingDB("DBVersion", 274.ToString, Database, True)
            End If

            If iCurrentVersion < 275 Then
                Registry.SaveSettingDB("DBVersion", 275.ToString, Database, True)
            End If

            If iCurrentVersion < 276 Then
                Registry.SaveSettingDB("DBVersion", 276.ToString, Database, True)
            End If

            If iCurrentVersion < 277 Then
                Registry.SaveSettingDB("DBVersion", 277.ToString, Database, True)
            End If

            If iCurrentVersion < 278 Then
                Registry.SaveSettingDB("DBVersion", 278.ToString, Database, True)
            End If

            If iCurrentVersion < 279 Then
                Registry.SaveSettingDB("DBVersion", 279.ToString, Database, True)
            End If

            If iCurrentVersion < 280 Then
                Registry.SaveSettingDB("DBVersion", 280.ToString, Database, True)
            End If

            If iCurrentVersion < 281 Then
                Registry.SaveSettingDB("DBVersion", 281.ToString, Database, True)
            End If

            If iCurrentVersion < 282 Then
                Registry.SaveSettingDB("DBVersion", 282.ToString, Database, True)
            End If

            If iCurrentVersion < 283 Then
                Registry.SaveSettingDB("DBVersion", 283.ToString, Database, True)
            End If

            If iCurrentVersion < 284 Then
                Registry.SaveSettingDB("DBVersion", 284.ToString, Database, True)
            End If

            If iCurrentVersion < 285 Then
                Registry.SaveSettingDB("DBVersion", 285.ToString, Database, True)
            End If

            ' Starting anywhere from 273 to 285, this is the first data step.
            If iCurrentVersion < 286 Then
                UpgradeVersion286Data(Database)
                Registry.SaveSettingDB("DBVersion", 286.ToString, Database, True)
            End If

            If iCurrentVersion < 287 Then
                Registry.SaveSettingDB("DBVersion", 287.ToString, Database, True)
            End If

            If iCurrentVersion < 288 Then
                Registry.SaveSettingDB("DBVersion", 288.ToString, Database, True)
            End If

            If iCurrentVersion < 289 Then
                Registry.SaveSettingDB("DBVersion", 289.ToString, Database, True)
            End If

            ' Starting anywhere from 286 to 289, this is the first data step, followed immediately
            ' by UpgradeVersion291Data.
            If iCurrentVersion < 290 Then
                UpgradeVersion290Data(Database)
                Registry.SaveSettingDB("DBVersion", 290.ToString, Database, True)
            End If

            If iCurrentVersion < 291 Then
                UpgradeVersion291Data(Database)
                Registry.SaveSettingDB("DBVersion", 291.ToString, Database, True)
            End If

            If iCurrentVersion < 292 Then
                Registry.SaveSettingDB("DBVersion", 292.ToString, Database, True)
            End If

            If iCurrentVersion < 293 Then
                Registry.SaveSettingDB("DBVersion", 293.ToString, Database, True)
            End If

            If iCurrentVersion < 294 Then
                Registry.SaveSettingDB("DBVersion", 294.ToString, Database, True)
            End If

            ' Starting anywhere from 291 to 294, this is the first data step.
            If iCurrentVersion < 295 Then
                UpgradeVersion295Data(Database)
                Registry.SaveSettingDB("DBVersion", 295.ToString, Database, True)
            End If

            If iCurrentVersion < 296 Then
                Registry.SaveSettingDB("DBVersion", 296.ToString, Database, True)
            End If

            If iCurrentVersion < 297 Then
                Registry.SaveSettingDB("DBVersion", 297.ToString, Database, True)
            End If

            If iCurrentVersion < 298 Then
                Registry.SaveSettingDB("DBVersion", 298.ToString, Database, True)
            End If

            ' Starting anywhere from 295 to 298, this is the first data step.
            If iCurrentVersion < 299 Then
                UpgradeVersion299Data(Database)
                Registry.SaveSettingDB("DBVersion", 299.ToString, Database, True)
            End If

            If iCurrentVersion < 300 Then
                Registry.SaveSettingDB("DBVersion", 300.ToString, Database, True)
            End If

            If iCurrentVersion < 301 Then
                Registry.SaveSettingDB("DBVersion", 301.ToString, Database, True)
            End If

            If iCurrentVersion < 302 Then
                Registry.SaveSettingDB("DBVersion", 302.ToString, Database, True)
            End If

            If iCurrentVersion < 303 Then
                Registry.SaveSettingDB("DBVersion", 303.ToString, Database, True)
            End If

            ' No save for 304 or 305. After 303 the next value written is 306.
            If iCurrentVersion < 306 Then
                Registry.SaveSettingDB("DBVersion", 306.ToString, Database, True)
            End If

            If iCurrentVersion < 307 Then
                Registry.SaveSettingDB("DBVersion", 307.ToString, Database, True)
            End If

            ' Starting anywhere from 299 to 307, this is the first data step.
            If iCurrentVersion < 308 Then
                UpgradeVersion308Data(Database)
                Registry.SaveSettingDB("DBVersion", 308.ToString, Database, True)
            End If

            If iCurrentVersion < 309 Then
                Registry.SaveSettingDB("DBVersion", 309.ToString, Database, True)
            End If

            ' Starting at 308 or 309, this is the first data step, followed directly by
            ' UpgradeVersion311Data.
            If iCurrentVersion < 310 Then
                UpgradeVersion310Data(Database)
                Registry.SaveSettingDB("DBVersion", 310.ToString, Database, True)
            End If

            If iCurrentVersion < 311 Then
                UpgradeVersion311Data(Database)
                Registry.SaveSettingDB("DBVersion", 311.ToString, Database, True)
            End If

            If iCurrentVersion < 312 Then
                Registry.SaveSettingDB("DBVersion", 312.ToString, Database, True)
            End If

            ' Starting at 311 or 312, this is the first data step.
            If iCurrentVersion < 313 Then
                UpgradeVersion313Data(Database)
                Registry.SaveSettingDB("DBVersion", 313.ToString, Database, True)
            End If

            If iCurrentVersion < 314 Then
                Registry.SaveSettingDB("DBVersion", 314.ToString, Database, True)
            End If

            If iCurrentVersion < 315 Then
                Registry.SaveSettingDB("DBVersion", 315.ToString, Database, True)
            End If

            If iCurrentVersion < 316 Then
                Registry.SaveSettingDB("DBVersion", 316.ToString, Database, True)
            End If

            If iCurrentVersion < 317 Then
                Registry.SaveSettingDB("DBVersion", 317.ToString, Database, True)
            End If

            If iCurrentVersion < 318 Then
                Registry.SaveSettingDB("DBVersion", 318.ToString, Database, True)
            End If

            If iCurrentVersion < 319 Then
                Registry.SaveSettingDB("DBVersion", 319.ToString, Database, True)
            End If

            ' Starting anywhere from 313 to 319, this is the first data step.
            If iCurrentVersion < 320 Then
                UpgradeVersion320Data(Database)
                Registry.SaveSettingDB("DBVersion", 320.ToString, Database, True)
            End If

            If iCurrentVersion < 321 Then
                UpgradeVersion321Data(Database)
                Registry.SaveSettingDB("DBVersion", 321.ToString, Database, True)
            End If

            If iCurrentVersion < 322 Then
                Registry.SaveSettingDB("DBVersion", 322.ToString, Database, True)
            End If

            If iCurrentVersion < 323 Then
                Registry.SaveSettingDB("DBVersion", 323.ToString, Database, True)
            End If

            If iCurrentVersion < 324 Then
                UpgradeVersion324Data(Database)
                Registry.SaveSettingDB("DBVersion", 324.ToString, Database, True)
            End If

            If iCurrentVersion < 325 Then
                Registry.SaveSettingDB("DBVersion", 325.ToString, Database, True)
            End If

            If iCurrentVersion < 326 Then
                Registry.SaveSettingDB("DBVersion", 326.ToString, Database, True)
            End If

            If iCurrentVersion < 327 Then
                Registry.SaveSettingDB("DBVersion", 327.ToString, Database, True)
            End If

            If iCurrentVersion < 328 Then
                Registry.SaveSettingDB("DBVersion", 328.ToString, Database, True)
            End If

            If iCurrentVersion < 329 Then
                Registry.SaveSettingDB("DBVersion", 329.ToString, Database, True)
            End If

            If iCurrentVersion < 330 Then
                Registry.SaveSettingDB("DBVersion", 330.ToString, Database, True)
            End If

            ' Starting anywhere from 324 to 330, this is the first data step.
            ' UpgradeVersion332Data follows after the 331 save.
            If iCurrentVersion < 331 Then
                UpgradeVersion331Data(Database)
                Registry.SaveSettingDB("DBVersion", 331.ToString, Database, True)
            End If

            If iCurrentVersion < 332 Then
                UpgradeVersion332Data(Database)
                Registry.SaveSettingDB("DBVersion", 332.ToString, Database, True)
            End If

            If iCurrentVersion < 333 Then
                Registry.SaveSettingDB("DBVersion", 333.ToString, Database, True)
            End If

            If iCurrentVersion < 334 Then
                UpgradeVersion334Data(Database)
                Registry.SaveSettingDB("DBVersion", 334.ToString, Database, True)
            End If

            If iCurrentVersion < 335 Then
                UpgradeVersion335Data(Database)
                Registry.SaveSettingDB("DBVersion", 335.ToString, Database, True)
            End If

            If iCurrentVersion < 336 Then
                UpgradeVersion336Data(Database)
                Registry.SaveSettingDB("DBVersion", 336.ToString, Database, True)
            End If

            ' From 331 to 341, only 333 and 337 are saved with no data step before them.
            If iCurrentVersion < 337 Then
                Registry.SaveSettingDB("DBVersion", 337.ToString, Database, True)
            End If

            If iCurrentVersion < 338 Then
                UpgradeVersion338Data(Database)
                Registry.SaveSettingDB("DBVersion", 338.ToString, Database, True)
            End If

            If iCurrentVersion < 339 Then
                UpgradeVersion339Data(Database)
                Registry.SaveSettingDB("DBVersion", 339.ToString, Database, True)
            End If

            If iCurrentVersion < 340 Then
                UpgradeVersion340Data(Database)
                Registry.SaveSettingDB("DBVersion", 340.ToString, Database, True)
            End If

            If iCurrentVersion < 341 Then
                UpgradeVersion341Data(Database)
                Registry.SaveSettingDB("DBVersion", 341.ToString, Database, True)
            End If

            If iCurrentVersion < 342 Then
                Registry.SaveSettingDB("DBVersion", 342.ToString, Database, True)
            End If

            If iCurrentVersion < 343 Then
                Registry.SaveSettingDB("DBVersion", 343.ToString, Database, True)
            End If

            If iCurrentVersion < 344 Then
                Registry.SaveSettingDB("DBVersion", 344.ToString, Database, True)
            End If

            If iCurrentVersion < 345 Then
                Registry.SaveSettingDB("DBVersion", 345.ToString, Database, True)
            End If

            If iCurrentVersion < 346 Then
                UpgradeVersion346Data(Database)
                Registry.SaveSettingDB("DBVersion", 346.ToString, Database, True)
            End If

            If iCurrentVersion < 347 Then
                Registry.SaveSettingDB("DBVersion", 347.ToString, Database, True)
            End If

            If iCurrentVersion < 348 Then
                Registry.SaveSettingDB("DBVersion", 348.ToString, Database, True)
            End If

            If iCurrentVersion < 349 Then
                Registry.SaveSettingDB("DBVersion", 349.ToString, Database, True)
            End If

            If iCurrentVersion < 350 Then
                Registry.SaveSettingDB("DBVersion", 350.ToString, Database, True)
            End If

            If iCurrentVersion < 351 Then
                Registry.SaveSettingDB("DBVersion", 351.ToString, Database, True)
            End If

            If iCurrentVersion < 352 Then
                Registry.SaveSettingDB("DBVersion", 352.ToString, Database, True)
            End If

            If iCurrentVersion < 353 Then
                Registry.SaveSettingDB("DBVersion", 353.ToString, Database, True)
            End If

            If iCurrentVersion < 354 Then
                Registry.SaveSettingDB("DBVersion", 354.ToString, Database, True)
            End If

            If iCurrentVersion < 355 Then
                Registry.SaveSettingDB("DBVersion", 355.ToString, Database, True)
            End If

            ' Starting anywhere from 346 to 355, this is the first data step. Versions 356 to 359
            ' then run four data steps in a row.
            If iCurrentVersion < 356 Then
                UpgradeVersion356Data(Database)
                Registry.SaveSettingDB("DBVersion", 356.ToString, Database, True)
            End If

            If iCurrentVersion < 357 Then
                UpgradeVersion357Data(Database)
                Registry.SaveSettingDB("DBVersion", 357.ToString, Database, True)
            End If

            If iCurrentVersion < 358 Then
                UpgradeVersion358Data(Database)
                Registry.SaveSettingDB("DBVersion", 358.ToString, Database, True)
            End If

            If iCurrentVersion < 359 Then
                UpgradeVersion359Data(Database)
                Registry.SaveSettingDB("DBVersion", 359.ToString, Database, True)
            End If

            If iCurrentVersion < 360 Then
                Registry.SaveSettingDB("DBVersion", 360.ToString, Database, True)
            End If

            If iCurrentVersion < 361 Then
                Registry.SaveSettingDB("DBVersion", 361.ToString, Database, True)
            End If

            ' Versions 362 to 365 run four consecutive data steps, each followed by its own save.
            If iCurrentVersion < 362 Then
                UpgradeVersion362Data(Database)
                Registry.SaveSettingDB("DBVersion", 362.ToString, Database, True)
            End If

            If iCurrentVersion < 363 Then
                UpgradeVersion363Data(Database)
                Registry.SaveSettingDB("DBVersion", 363.ToString, Database, True)
            End If

            If iCurrentVersion < 364 Then
                UpgradeVersion364Data(Database)
                Registry.SaveSettingDB("DBVersion", 364.ToString, Database, True)
            End If

            If iCurrentVersion < 365 Then
                UpgradeVersion365Data(Database)
                Registry.SaveSettingDB("DBVersion", 365.ToString, Database, True)
            End If

            If iCurrentVersion < 366 Then
                Registry.SaveSettingDB("DBVersion", 366.ToString, Database, True)
            End If

            ' Starting at 365 or 366, this is the first data step.
            If iCurrentVersion < 367 Then
                UpgradeVersion367Data(Database)
                Registry.SaveSettingDB("DBVersion", 367.ToString, Database, True)
            End If

            If iCurrentVersion < 368 Then
                Registry.SaveSettingDB("DBVersion", 368.ToString, Database, True)
            End If

            If iCurrentVersion < 369 Then
                Registry.SaveSettingDB("DBVersion", 369.ToString, Database, True)
            End If

            ' Starting anywhere from 367 to 369, this is the first data step.
            If iCurrentVersion < 370 Then
                UpgradeVersion370Data(Database)
                Registry.SaveSettingDB("DBVersion", 370.ToString, Database, True)
            End If

            If iCurrentVersion < 371 Then
                Registry.SaveSettingDB("DBVersion", 371.ToString, Database, True)
            End If

            ' Starting at 370 or 371, this is the first data step.
            If iCurrentVersion < 372 Then
                UpgradeVersion372Data(Database)
                Registry.SaveSettingDB("DBVersion", 372.ToString, Database, True)
            End If

            If iCurrentVersion < 373 Then
                Registry.SaveSettingDB("DBVersion", 373.ToString, Database, True)
            End If

            If iCurrentVersion < 374 Then
                Registry.SaveSettingDB("DBVersion", 374.ToString, Database, True)
            End If

            If iCurrentVersion < 375 Then
                Registry.SaveSettingDB("DBVersion", 375.ToString, Database, True)
            End If

            If iCurrentVersion < 376 Then
                Registry.SaveSettingDB("DBVersion", 376.ToString, Database, True)
            End If

            ' Starting anywhere from 372 to 376, this is the first data step, followed at once by
            ' UpgradeVersion378Data.
            If iCurrentVersion < 377 Then
                UpgradeVersion377Data(Database)
                Registry.SaveSettingDB("DBVersion", 377.ToString, Database, True)
            End If

            If iCurrentVersion < 378 Then
                UpgradeVersion378Data(Database)
                Registry.SaveSettingDB("DBVersion", 378.ToString, Database, True)
            End If

            If iCurrentVersion < 379 Then
                Registry.SaveSettingDB("DBVersion", 379.ToString, Database, True)
            End If

            ' Starting at 378 or 379, this is the first data step.
            If iCurrentVersion < 380 Then
                UpgradeVersion380Data(Database)
                Registry.SaveSettingDB("DBVersion", 380.ToString, Database, True)
            End If

            If iCurrentVersion < 381 Then
                Registry.SaveSettingDB("DBVersion", 381.ToString, Database, True)
            End If

            ' Starting at 380 or 381, this is the first data step.
            If iCurrentVersion < 382 Then
                UpgradeVersion382Data(Database)
                Registry.SaveSettingDB("DBVersion", 382.ToString, Database, True)
            End If

            If iCurrentVersion < 383 Then
                Registry.SaveSettingDB("DBVersion", 383.ToString, Database, True)
            End If

            If iCurrentVersion < 384 Then
                Registry.SaveSettingDB("DBVersion", 384.ToString, Database, True)
            End If

            ' Starting anywhere from 382 to 384, this is the first data step.
            If iCurrentVersion < 385 Then
                UpgradeVersion385Data(Database)
                Registry.SaveSettingDB("DBVersion", 385.ToString, Database, True)
            End If

            If iCurrentVersion < 386 Then
                Registry.SaveSettingDB("DBVersion", 386.ToString, Database, True)
            End If

            If iCurrentVersion < 387 Then
                Registry.SaveSettingDB("DBVersion", 387.ToString, Database, True)
            End If

            ' Starting anywhere from 385 to 387, this is the first data step.
            If iCurrentVersion < 388 Then
                UpgradeVersion388Data(Database)
                Registry.SaveSettingDB("DBVersion", 388.ToString, Database, True)
            End If

            If iCurrentVersion < 389 Then
                Registry.SaveSettingDB("DBVersion", 389.ToString, Database, True)
            End If

            If iCurrentVersion < 390 Then
                Registry.SaveSettingDB("DBVersion", 390.ToString, Database, True)
            End If

            ' Starting anywhere from 388 to 390, this is the first data step.
            If iCurrentVersion < 391 Then
                UpgradeVersion391Data(Database)
                Registry.SaveSettingDB("DBVersion", 391.ToString, Database, True)
            End If

            If iCurrentVersion < 392 Then
                Registry.SaveSettingDB("DBVersion", 392.ToString, Database, True)
            End If

            If iCurrentVersion < 393 Then
                Registry.SaveSettingDB("DBVersion", 393.ToString, Database, True)
            End If

            ' Starting anywhere from 391 to 393, this is the first data step.
            If iCurrentVersion < 394 Then
                UpgradeVersion394Data(Database)
                Registry.SaveSettingDB("DBVersion", 394.ToString, Database, True)
            End If

            If iCurrentVersion < 395 Then
                Registry.SaveSettingDB("DBVersion", 395.ToString, Database, True)
            End If

            ' Starting at 394 or 395, this is the first data step.
            If iCurrentVersion < 396 Then
                UpgradeVersion396Data(Database)
                Registry.SaveSettingDB("DBVersion", 396.ToString, Database, True)
            End If

            If iCurrentVersion < 397 Then
                Registry.SaveSettingDB("DBVersion", 397.ToString, Database, True)
            End If

            ' Versions 398 to 404 run seven consecutive data steps, each before its own save.
            If iCurrentVersion < 398 Then
                UpgradeVersion398Data(Database)
                Registry.SaveSettingDB("DBVersion", 398.ToString, Database, True)
            End If

            If iCurrentVersion < 399 Then
                UpgradeVersion399Data(Database)
                Registry.SaveSettingDB("DBVersion", 399.ToString, Database, True)
            End If

            If iCurrentVersion < 400 Then
                UpgradeVersion400Data(Database)
                Registry.SaveSettingDB("DBVersion", 400.ToString, Database, True)
            End If

            If iCurrentVersion < 401 Then
                UpgradeVersion401Data(Database)
                Registry.SaveSettingDB("DBVersion", 401.ToString, Database, True)
            End If

            If iCurrentVersion < 402 Then
                UpgradeVersion402Data(Database)
                Registry.SaveSettingDB("DBVersion", 402.ToString, Database, True)
            End If

            If iCurrentVersion < 403 Then
                UpgradeVersion403Data(Database)
                Registry.SaveSettingDB("DBVersion", 403.ToString, Database, True)
            End If

            If iCurrentVersion < 404 Then
                UpgradeVersion404Data(Database)
                Registry.SaveSettingDB("DBVersion", 404.ToString, Database, True)
            End If

            ' Version 405 is saved alone, between UpgradeVersion404Data and UpgradeVersion406Data.
            If iCurrentVersion < 405 Then
                Registry.SaveSettingDB("DBVersion", 405.ToString, Database, True)
            End If

            ' Versions 406 to 409 run four consecutive data steps.
            If iCurrentVersion < 406 Then
                UpgradeVersion406Data(Database)
                Registry.SaveSettingDB("DBVersion", 406.ToString, Database, True)
            End If

            If iCurrentVersion < 407 Then
                UpgradeVersion407Data(Database)
                Registry.SaveSettingDB("DBVersion", 407.ToString, Database, True)
            End If

            If iCurrentVersion < 408 Then
                UpgradeVersion408Data(Database)
                Registry.SaveSettingDB("DBVersion", 408.ToString, Database, True)
            End If

            If iCurrentVersion < 409 Then
                UpgradeVersion409Data(Database)
                Registry.SaveSettingDB("DBVersion", 409.ToString, Database, True)
            End If

            If iCurrentVersion < 410 Then
                Registry.SaveSettingDB("DBVersion", 410.ToString, Database, True)
            End If

            ' Versions 411 to 415 run five consecutive data steps.
            If iCurrentVersion < 411 Then
                UpgradeVersion411Data(Database)
                Registry.SaveSettingDB("DBVersion", 411.ToString, Database, True)
            End If

            If iCurrentVersion < 412 Then
                UpgradeVersion412Data(Database)
                Registry.SaveSettingDB("DBVersion", 412.ToString, Database, True)
            End If

            If iCurrentVersion < 413 Then
                UpgradeVersion413Data(Database)
                Registry.SaveSettingDB("DBVersion", 413.ToString, Database, True)
            End If

            If iCurrentVersion < 414 Then
                UpgradeVersion414Data(Database)
                Registry.SaveSettingDB("DBVersion", 414.ToString, Database, True)
            End If

            If iCurrentVersion < 415 Then
                UpgradeVersion415Data(Database)
                Registry.SaveSettingDB("DBVersion", 415.ToString, Database, True)
            End If

            If iCurrentVersion < 416 Then
                Registry.SaveSettingDB("DBVersion", 416.ToString, Database, True)
            End If

            ' Versions 417 to 422 run six consecutive data steps. Starting at 416,
            ' UpgradeVersion421Data is the fifth of them.
            If iCurrentVersion < 417 Then
                UpgradeVersion417Data(Database)
                Registry.SaveSettingDB("DBVersion", 417.ToString, Database, True)
            End If

            If iCurrentVersion < 418 Then
                UpgradeVersion418Data(Database)
                Registry.SaveSettingDB("DBVersion", 418.ToString, Database, True)
            End If

            If iCurrentVersion < 419 Then
                UpgradeVersion419Data(Database)
                Registry.SaveSettingDB("DBVersion", 419.ToString, Database, True)
            End If

            If iCurrentVersion < 420 Then
                UpgradeVersion420Data(Database)
                Registry.SaveSettingDB("DBVersion", 420.ToString, Database, True)
            End If

            If iCurrentVersion < 421 Then
                UpgradeVersion421Data(Database)
                Registry.SaveSettingDB("DBVersion", 421.ToString, Database, True)
            End If

            If iCurrentVersion < 422 Then
                UpgradeVersion422Data(Database)
                Registry.SaveSettingDB("DBVersion", 422.ToString, Database, True)
            End If

            If iCurrentVersion < 423 Then
                Registry.SaveSettingDB("DBVersion", 423.ToString, Database, True)
            End If

            If iCurrentVersion < 424 Then
                UpgradeVersion424Data(Database)
                Registry.SaveSettingDB("DBVersion", 424.ToString, Database, True)
            End If

            If iCurrentVersion < 425 Then
                Registry.SaveSettingDB("DBVersion", 425.ToString, Database, True)
            End If

            ' Versions 426, 427 and 428 run three consecutive data steps.
            If iCurrentVersion < 426 Then
                UpgradeVersion426Data(Database)
                Registry.SaveSettingDB("DBVersion", 426.ToString, Database, True)
            End If

            If iCurrentVersion < 427 Then
                UpgradeVersion427Data(Database)
                Registry.SaveSettingDB("DBVersion", 427.ToString, Database, True)
            End If

            If iCurrentVersion < 428 Then
                UpgradeVersion428Data(Database)
                Registry.SaveSettingDB("DBVersion", 428.ToString, Database, True)
            End If

            If iCurrentVersion < 429 Then
                Registry.SaveSettingDB("DBVersion", 429.ToString, Database, True)
            End If

            If iCurrentVersion < 430 Then
                Registry.SaveSettingDB("DBVersion", 430.ToString, Database, True)
            End If

            ' Starting at 429 or 430, this is the first data step, followed at once by
            ' UpgradeVersion432Data.
            If iCurrentVersion < 431 Then
                UpgradeVersion431Data(Database)
                Registry.SaveSettingDB("DBVersion", 431.ToString, Database, True)
            End If

            If iCurrentVersion < 432 Then
                UpgradeVersion432Data(Database)
                Registry.SaveSettingDB("DBVersion", 432.ToString, Database, True)
            End If

            If iCurrentVersion < 433 Then
                Registry.SaveSettingDB("DBVersion", 433.ToString, Database, True)
            End If

            ' Versions 434, 436 and 438 each run a data step, with 435 and 437 saved alone between
            ' them.
            If iCurrentVersion < 434 Then
                UpgradeVersion434Data(Database)
                Registry.SaveSettingDB("DBVersion", 434.ToString, Database, True)
            End If

            If iCurrentVersion < 435 Then
                Registry.SaveSettingDB("DBVersion", 435.ToString, Database, True)
            End If

            If iCurrentVersion < 436 Then
                UpgradeVersion436Data(Database)
                Registry.SaveSettingDB("DBVersion", 436.ToString, Database, True)
            End If

            If iCurrentVersion < 437 Then
                Registry.SaveSettingDB("DBVersion", 437.ToString, Database, True)
            End If

            If iCurrentVersion < 438 Then
                UpgradeVersion438Data(Database)
                Registry.SaveSettingDB("DBVersion", 438.ToString, Database, True)
            End If

            If iCurrentVersion < 439 Then
                Registry.SaveSettingDB("DBVersion", 439.ToString, Database, True)
            End If

            If iCurrentVersion < 440 Then
                Registry.SaveSettingDB("DBVersion", 440.ToString, Database, True)
            End If

            If iCurrentVersion < 441 Then
                Registry.SaveSettingDB("DBVersion", 441.ToString, Database, True)
            End If

            ' Versions 442 to 446 run five consecutive data steps.
            If iCurrentVersion < 442 Then
                UpgradeVersion442Data(Database)
                Registry.SaveSettingDB("DBVersion", 442.ToString, Database, True)
            End If

            If iCurrentVersion < 443 Then
                UpgradeVersion443Data(Database)
                Registry.SaveSettingDB("DBVersion", 443.ToString, Database, True)
            End If

            If iCurrentVersion < 444 Then
                UpgradeVersion444Data(Database)
                Registry.SaveSettingDB("DBVersion", 444.ToString, Database, True)
            End If

            If iCurrentVersion < 445 Then
                UpgradeVersion445Data(Database)
                Registry.SaveSettingDB("DBVersion", 445.ToString, Database, True)
            End If

            If iCurrentVersion < 446 Then
                UpgradeVersion446Data(Database)
                Registry.SaveSettingDB("DBVersion", 446.ToString, Database, True)
            End If

            If iCurrentVersion < 447 Then
                Registry.SaveSettingDB("DBVersion", 447.ToString, Database, True)
            End If

            ' Starting at 447, this is the first data step, followed at once by
            ' UpgradeVersion449Data.
            If iCurrentVersion < 448 Then
                UpgradeVersion448Data(Database)
                Registry.SaveSettingDB("DBVersion", 448.ToString, Database, True)
            End If

            If iCurrentVersion < 449 Then
                UpgradeVersion449Data(Database)
                Registry.SaveSettingDB("DBVersion", 449.ToString, Database, True)
            End If

            If iCurrentVersion < 450 Then
                Registry.SaveSettingDB("DBVersion", 450.ToString, Database, True)
            End If

            ' The jump from 450 to 650 again. No data step exists for 650.
            If iCurrentVersion < 650 Then
                Registry.SaveSettingDB("DBVersion", 650.ToString, Database, True)
            End If

            ' Starting at 650, this is the first save of the data pass.
            If iCurrentVersion < 651 Then
                Registry.SaveSettingDB("DBVersion", 651.ToString, Database, True)
            End If

            ' Saved with no call before it, because UpgradeVersion652Data already ran in the
            ' structure pass.
            If iCurrentVersion < 652 Then
                Registry.SaveSettingDB("DBVersion", 652.ToString, Database, True)
            End If

            If iCurrentVersion < 653 Then
                Registry.SaveSettingDB("DBVersion", 653.ToString, Database, True)
            End If

            If iCurrentVersion < 654 Then
                Registry.SaveSettingDB("DBVersion", 654.ToString, Database, True)
            End If

            If iCurrentVersion < 655 Then
                Registry.SaveSettingDB("DBVersion", 655.ToString, Database, True)
            End If

            If iCurrentVersion < 656 Then
                Registry.SaveSettingDB("DBVersion", 656.ToString, Database, True)
            End If

            If iCurrentVersion < 657 Then
                Registry.SaveSettingDB("DBVersion", 657.ToString, Database, True)
            End If

            If iCurrentVersion < 658 Then
                Registry.SaveSettingDB("DBVersion", 658.ToString, Database, True)
            End If

            If iCurrentVersion < 659 Then
                Registry.SaveSettingDB("DBVersion", 659.ToString, Database, True)
            End If

            If iCurrentVersion < 660 Then
                Registry.SaveSettingDB("DBVersion", 660.ToString, Database, True)
            End If

            ' For any start from 450 to 660, this is the first data step.
            If iCurrentVersion < 661 Then
                UpgradeVersion661Data(Database)
                Registry.SaveSettingDB("DBVersion", 661.ToString, Database, True)
            End If

            If iCurrentVersion < 662 Then
                Registry.SaveSettingDB("DBVersion", 662.ToString, Database, True)
            End If

            If iCurrentVersion < 663 Then
                UpgradeVersion663Data(Database)
                Registry.SaveSettingDB("DBVersion", 663.ToString, Database, True)
            End If

            If iCurrentVersion < 664 Then
                Registry.SaveSettingDB("DBVersion", 664.ToString, Database, True)
            End If

            If iCurrentVersion < 665 Then
                UpgradeVersion665Data(Database)
                Registry.SaveSettingDB("DBVersion", 665.ToString, Database, True)
            End If

            If iCurrentVersion < 666 Then
                Registry.SaveSettingDB("DBVersion", 666.ToString, Database, True)
            End If

            ' The jump from 666 to 766. Nothing runs for 766 except this save.
            If iCurrentVersion < 766 Then
                Registry.SaveSettingDB("DBVersion", 766.ToString, Database, True)
            End If

            If iCurrentVersion < 767 Then
                Registry.SaveSettingDB("DBVersion", 767.ToString, Database, True)
            End If

            ' Starting anywhere from 666 to 767, this is the first data step, followed at once by
            ' UpgradeVersion769Data.
            If iCurrentVersion < 768 Then
                UpgradeVersion768Data(Database)
                Registry.SaveSettingDB("DBVersion", 768.ToString, Database, True)
            End If

            If iCurrentVersion < 769 Then
                UpgradeVersion769Data(Database)
                Registry.SaveSettingDB("DBVersion", 769.ToString, Database, True)
            End If

            If iCurrentVersion < 770 Then
                Registry.SaveSettingDB("DBVersion", 770.ToString, Database, True)
            End If

            If iCurrentVersion < 771 Then
                Registry.SaveSettingDB("DBVersion", 771.ToString, Database, True)
            End If

            If iCurrentVersion < 772 Then
                Registry.SaveSettingDB("DBVersion", 772.ToString, Database, True)
            End If

            If iCurrentVersion < 773 Then
                Registry.SaveSettingDB("DBVersion", 773.ToString, Database, True)
            End If

            If iCurrentVersion < 774 Then
                Registry.SaveSettingDB("DBVersion", 774.ToString, Database, True)
            End If

            ' Starting anywhere from 769 to 774, this is the first data step.
            If iCurrentVersion < 775 Then
                UpgradeVersion775Data(Database)
                Registry.SaveSettingDB("DBVersion", 775.ToString, Database, True)
            End If

            If iCurrentVersion < 776 Then
                Registry.SaveSettingDB("DBVersion", 776.ToString, Database, True)
            End If

            If iCurrentVersion < 777 Then
                Registry.SaveSettingDB("DBVersion", 777.ToString, Database, True)
            End If

            If iCurrentVersion < 778 Then
                Registry.SaveSettingDB("DBVersion", 778.ToString, Database, True)
            End If

            If iCurrentVersion < 779 Then
                Registry.SaveSettingDB("DBVersion", 779.ToString, Database, True)
            End If

            If iCurrentVersion < 780 Then
                Registry.SaveSettingDB("DBVersion", 780.ToString, Database, True)
            End If

            If iCurrentVersion < 781 Then
                Registry.SaveSettingDB("DBVersion", 781.ToString, Database, True)
            End If

            ' Starting anywhere from 775 to 781, this is the first data step, followed at once by
            ' UpgradeVersion783Data.
            If iCurrentVersion < 782 Then
                UpgradeVersion782Data(Database)
                Registry.SaveSettingDB("DBVersion", 782.ToString, Database, True)
            End If

            If iCurrentVersion < 783 Then
                UpgradeVersion783Data(Database)
                Registry.SaveSettingDB("DBVersion", 783.ToString, Database, True)
            End If

            ' The jump from 783 to 883. Nothing runs for 883 except this save.
            If iCurrentVersion < 883 Then
                Registry.SaveSettingDB("DBVersion", 883.ToString, Database, True)
            End If

            If iCurrentVersion < 884 Then
                Registry.SaveSettingDB("DBVersion", 884.ToString, Database, True)
            End If

            If iCurrentVersion < 885 Then
                Registry.SaveSettingDB("DBVersion", 885.ToString, Database, True)
            End If

            ' Starting anywhere from 783 to 885, this is the first data step.
            If iCurrentVersion < 886 Then
                UpgradeVersion886Data(Database)
                Registry.SaveSettingDB("DBVersion", 886.ToString, Database, True)
            End If

            If iCurrentVersion < 887 Then
                Registry.SaveSettingDB("DBVersion", 887.ToString, Database, True)
            End If

            If iCurrentVersion < 888 Then
                Registry.SaveSettingDB("DBVersion", 888.ToString, Database, True)
            End If

            ' Starting at 886 to 888, this is the first data step.
            If iCurrentVersion < 889 Then
                UpgradeVersion889Data(Database)
                Registry.SaveSettingDB("DBVersion", 889.ToString, Database, True)
            End If

            If iCurrentVersion < 890 Then
                Registry.SaveSettingDB("DBVersion", 890.ToString, Database, True)
            End If

            ' Versions 891 and 892 run two consecutive data steps.
            If iCurrentVersion < 891 Then
                UpgradeVersion891Data(Database)
                Registry.SaveSettingDB("DBVersion", 891.ToString, Database, True)
            End If

            If iCurrentVersion < 892 Then
                UpgradeVersion892Data(Database)
                Registry.SaveSettingDB("DBVersion", 892.ToString, Database, True)
            End If

            If iCurrentVersion < 893 Then
                Registry.SaveSettingDB("DBVersion", 893.ToString, Database, True)
            End If

            If iCurrentVersion < 894 Then
                Registry.SaveSettingDB("DBVersion", 894.ToString, Database, True)
            End If

            If iCurrentVersion < 895 Then
                Registry.SaveSettingDB("DBVersion", 895.ToString, Database, True)
            End If

            ' Starting anywhere from 892 to 895, this is the first data step.
            ' UpgradeVersion896Data and UpgradeVersion897Data run back to back.
            If iCurrentVersion < 896 Then
                UpgradeVersion896Data(Database)
                Registry.SaveSettingDB("DBVersion", 896.ToString, Database, True)
            End If

            If iCurrentVersion < 897 Then
                UpgradeVersion897Data(Database)
                Registry.SaveSettingDB("DBVersion", 897.ToString, Database, True)
            End If

            If iCurrentVersion < 898 Then
                Registry.SaveSettingDB("DBVersion", 898.ToString, Database, True)
            End If

            ' Versions 899, 900 and 901 run three consecutive data steps.
            If iCurrentVersion < 899 Then
                UpgradeVersion899Data(Database)
                Registry.SaveSettingDB("DBVersion", 899.ToString, Database, True)
            End If

            If iCurrentVersion < 900 Then
                UpgradeVersion900Data(Database)
                Registry.SaveSettingDB("DBVersion", 900.ToString, Database, True)
            End If

            If iCurrentVersion < 901 Then
                UpgradeVersion901Data(Database)
                Registry.SaveSettingDB("DBVersion", 901.ToString, Database, True)
            End If

            If iCurrentVersion < 902 Then
                Registry.SaveSettingDB("DBVersion", 902.ToString, Database, True)
            End If

            ' Starting at 901 or 902, this is the only data step left to run. After it come only
            ' the saves of 904, 905 and _iRequiredVersion.
            If iCurrentVersion < 903 Then
                UpgradeVersion903Data(Database)
                Registry.SaveSettingDB("DBVersion", 903.ToString, Database, True)
            End If

            If iCurrentVersion < 904 Then
                Registry.SaveSettingDB("DBVersion", 904.ToString, Database, True)
            End If

            If iCurrentVersion < 905 Then
                Registry.SaveSettingDB("DBVersion", 905.ToString, Database, True)
            End If

            ' Last save of the run. Whenever the starting version is below _iRequiredVersion, this
            ' is the value left in DBVersion.
            If iCurrentVersion < _iRequiredVersion Then
                Registry.SaveSettingDB("DBVersion", _iRequiredVersion.ToString, Database, True)
            End If


            ' Reached only when every step and save above has succeeded. Any earlier failure goes
            ' to the rollback instead.
            If UnitTesting = False Then
                ' A single commit covers both passes and every DBVersion save. If the commit
                ' itself throws, the handler calls RollbackTransaction and rethrows.
                Database.CommitTransaction()
            End If

            'Let the apps know to restart the controller.
            If bRestartUsers Then
                ' Raised only after the commit, so listeners that restart here see the upgraded
                ' database. In unit tests there is no commit, but the event still fires for a
                ' starting version below 1.
                RaiseEvent UpgradeRestart()
            End If

        Catch ex As Exception
            ' Skipped in unit tests, so in that mode whatever ran before the failure stays in
            ' place.
            If UnitTesting = False Then Database.RollbackTransaction()
            ' A bare Throw keeps the original stack trace. If the rollback above throws instead,
            ' the caller gets that exception.
            Throw
        End Try

    End Function

End Class
