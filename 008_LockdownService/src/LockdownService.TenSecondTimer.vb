' Runs the service's periodic work from a timer Elapsed handler. Each pass loads global settings
' and the site, logs in each configured service user, and for each user runs the minute work on
' every sixth pass, polls every enabled interface folder, runs scheduled exports, transfers and
' billing imports, and closes ATM cash drawers that have a pending count request. Fields shared
' between events carry the state: _TenSecProcessing and _StartTenSecProcessing keep passes from
' overlapping and time a stalled one, _TenSecTimerIterations and MinuteCounter count passes,
' _bServiceFirstRun limits communication setup to the first event, and _LastEmailTime limits stall
' notices. Most folder blocks follow one pattern: import each matching file, archive, delete or
' forward it on success, and move it to a Failures subfolder and log on failure. The Finally block
' restarts a disabled timer and cleans up global settings after every event.
Imports System.Timers
Imports System.Math
Imports System.IO
Imports clDatabase.Registry
Imports Xceed.Ftp
Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Configuration
Imports System.ServiceProcess
Imports libLockdown
Imports System.Net.Mail
Imports NetworkComms
Imports NetworkComms.DPKeeper
Imports System.Threading
Imports System.Reflection
Imports System.Diagnostics

Partial Public Class LockdownService
    Inherits ServiceBase

#Region "Service Object Properties"
#End Region

#Region "Event Handlers"

#Region "Timer Events"

    ''' <summary>
    ''' Handles the Elapsed event of TenSecondTimer. The body takes one of two paths, chosen by
    ''' _TenSecProcessing. When the flag is clear, it does a full pass over the site and its service
    ''' users. When the flag is set, an earlier pass is still running, and this event only checks
    ''' whether that pass has stalled. Any exception that no inner block catches lands in the outer
    ''' Catch, which clears the flag so the next event can start a fresh pass. The Finally block
    ''' runs on both paths.
    ''' </summary>
    Private Sub TenSecondTimer_Tick(sender As Object, e As ElapsedEventArgs) Handles TenSecondTimer.Elapsed
        ' This is the outer guard for the whole event. Calls that have no Try of their own throw
        ' straight to its Catch and abandon the rest of the pass, including any remaining users
        ' and the counter resets at the end. These include InitGlobalSettings, LoadSite,
        ' InitializeSite, LoginUser, CheckCalbemexResetPins, TransferPendingFiles,
        ' PerformGenericBillingImport and RunResidentWebExport. The inventory block's MoveTo is
        ' inside its own Try. A failure of RunResidentWebExport also skips the reset of
        ' ManualResidentUploadType, so that export is attempted again on the next pass.
        Try
            'Perhaps we should check to see if there is a hang date with services, and stop the service.

            Debug.WriteLine("Start Tick: TenSec Iterations " & CStr(_TenSecTimerIterations) & " Minute: " & CStr(MinuteCounter))

            ' This is logged at debug level before the guard is tested. Every Elapsed event
            ' therefore leaves a record of the flag's value, including an event that arrives while
            ' a long pass is still running.
            LogToLog4Net("Ten second processing is " & CStr(_TenSecProcessing), EventLogType.Debug, Log4NetLog)
            ' _TenSecProcessing is the guard against overlapping ticks. It is set before any work
            ' starts and cleared only after every user has been processed, when no site is found, or in the outer Catch,
            ' so an Elapsed event raised while a tick is still working goes to the stall check
            ' below.
            If _TenSecProcessing = False Then
                '''''''''''''''''''''''''''''''''''''''''
                ' Start of the 10 second timer section
                '''''''''''''''''''''''''''''''''''''''''
                _StartTenSecProcessing = Date.Now
                ' _StartTenSecProcessing is stamped just before the flag is set. The stall check
                ' in the Else branch therefore always measures from the start of the pass that
                ' currently holds the flag.
                _TenSecProcessing = True
                LogToLog4Net("Ten second timer has started processing at " & _StartTenSecProcessing.ToShortTimeString & ", and Ten Second Processing is " & CStr(_TenSecProcessing), EventLogType.Debug, Log4NetLog)
                ' A new DatabaseInitializer is built on each pass. The site it loads is the same
                ' object later passed to InitializeSite and to LoginUser for every user, so these
                ' calls run in that order on this one instance.
                Dim Init As New libLockdown.DatabaseInitializer
                Dim CurrentSite As Site

                'Let's get our global settings setup at least for the site!
                Globals.InitGlobalSettings()

                'Initialize the Site data.
                Init.InitializeForLogin()
                ' An empty DefaultDatabaseName selects the parameterless LoadSite. Any other
                ' value, even one made only of spaces, is passed through as the name of the
                ' database to load. A Nothing value would make Length throw, and the pass would
                ' end in the outer Catch.
                If Globals.GlobalSettings.StationConfig.DefaultDatabaseName.Length < 1 Then
                    CurrentSite = Init.LoadSite
                Else
                    CurrentSite = Init.LoadSite(Globals.GlobalSettings.StationConfig.DefaultDatabaseName)
                End If
                ' Worked example: the counter runs 1 through 6 on successive full passes. On the
                ' sixth, MinuteCounter goes up by one and the minute work runs for each logged-in
                ' user. The counter is then reset to 0 after the users loop, so the minute work
                ' comes round on every sixth full pass. Events that only do the stall check do not
                ' advance it.
                _TenSecTimerIterations += 1
                ' MinuteCounter rises once every six full passes and is wrapped to 0 once it
                ' reaches 10, so it cycles through 1 to 10. In this handler it is read only by the
                ' debug output.
                If _TenSecTimerIterations >= 6 Then MinuteCounter += 1

                ' Without a site, nothing else in the pass runs: the Else branch logs the problem
                ' and clears the flag. The counters still advance and reset, so a sixth pass with
                ' no site goes by without any minute work.
                If CurrentSite IsNot Nothing Then
                    ' The site is initialized before communication setup and before any user
                    ' login, on every pass, with ProcessTypes.LockdownService as the process type.
                    Init.InitializeSite(CurrentSite, Update.ProcessTypes.LockdownService)
                    'We need to initialize our communciations layer first, so that we can send Server Notifications for various errors if necessary.
                    'But we want to do this only the start of the service.
                    If _bServiceFirstRun Then
                        Try
                            ' _bServiceFirstRun is cleared in Finally after the first event,
                            ' whatever happened during it. These two calls are therefore reached
                            ' only if that first event found a site. After an error they are not
                            ' retried by this handler; the error is only logged, and the pass
                            ' carries on.
                            StartCommunication()
                            ' The proxy is set up after StartCommunication. Its address, port and
                            ' HTTPS flag come from the user options of the site that was just
                            ' initialized.
                            SetUpProxyService(Globals.GlobalSettings.UserOptions.LockdownProxyServerAddress(), Globals.GlobalSettings.UserOptions.LockdownProxyServerPort(), Globals.GlobalSettings.UserOptions.LockdownProxyServerUsesHttps())
                        Catch ex As Exception
                            ' The full exception text is logged, stack trace included, rather than
                            ' only the message as in most other handlers here.
                            EventLogEntry(ex.ToString, EventLogType.Error)
                        End Try

                    End If

                    'The StationConfig.ServiceUserName holds the users under which we will process services periodically
                    _Users = Globals.GlobalSettings.StationConfig.ServiceUserName.Split(",")
                    'We need to configure our EMAIL service so we can send error or problem emails
                    SetMailerOptions()
                    ' The user list comes from splitting ServiceUserName on commas, with no
                    ' trimming. "a, b" yields "a" and " b", and an empty setting yields a single
                    ' empty name. Each entry is logged in and processed in turn, and every enabled
                    ' block below runs once per user, so with two users each import folder is
                    ' scanned twice per pass.
                    For Each _User In _Users 'Loop through the users in StationConfig.ServiceUserName
                        Debug.WriteLine("Processing ten sec for user: " & _User & "Start Tick: TenSec Iterations " & CStr(_TenSecTimerIterations) & " Minute: " & CStr(MinuteCounter))

                        ' A failed login skips all of this user's work and logs an error in the
                        ' matching Else branch, and the loop moves on to the next user. A bad name
                        ' in the list therefore produces one error entry on every pass.
                        If Init.LoginUser(CurrentSite, _User, "<service-user-password>") Then

                            'Make sure we know this is the service user
                            Globals.GlobalSettings.CurrentUser.IsServiceUser = True

                            'If the Resets are expiring are subject to expiration, then check to see if any or all users need to be reset.
                            CheckCalbemexResetPins()
                            ' This runs on the sixth pass, once for each logged-in user, after the
                            ' reset-PIN check. Any exception from MinuteTimer_Tick is swallowed
                            ' without a log entry, so the rest of that user's work still runs.
                            If _TenSecTimerIterations >= 6 Then
                                Try
                                    'do the Minute Timer items once every minute, if we did not get hung somewhere else
                                    MinuteTimer_Tick(sender, e)
                                Catch ex As Exception
                                    'If we error out here on the minute timer -- jump out
                                End Try
                            End If

                            ' ILEADS resident files: every *.csv at the top level of ImportFolder
                            ' is imported under a lock and deleted on success. A failed file is
                            ' moved, keeping its name, into a Failures subfolder. If that move
                            ' also fails, for example because a file with the same name is already
                            ' there, the error is swallowed, and the file stays in ImportFolder to
                            ' be tried again on the next pass.
                            If Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.ILEADS Then
                                'Look for any interface files to process here...
                                Try
                                    Dim di As New IO.DirectoryInfo(Globals.GlobalSettings.UserOptions.ImportFolder)
                                    If di.Exists = True Then
                                        ' GetFiles lists only the top level of the folder, so
                                        ' files already moved into the Failures subfolder are not
                                        ' scanned again.
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.csv")

                                        For Each fiFile As IO.FileInfo In fi
                                            'Iterate through the landavel folder files...
                                            Try
                                                Dim fio As New ILEADSJMSInterface With {.FileName = fiFile.FullName}
                                                fio.Import(TFFileIOBase.FileLockParameters.Lock, Nothing, True, False)
                                                'If successful -- then archive the file
                                                If fiFile.Exists = True Then fiFile.Delete()
                                            Catch ex As Exception
                                                Try
                                                    ' The Exists test covers an import that deleted or
                                                    ' moved the file itself before it failed. In that
                                                    ' case there is nothing left to move.
                                                    If fiFile.Exists Then
                                                        If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                            Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                        End If
                                                        fiFile.MoveTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name))
                                                    End If
                                                Catch

                                                End Try
                                                ' The error is logged whether or not the move to
                                                ' Failures worked, using the file's original path.
                                                EventLogEntry("ILEADS Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                            End Try
                                        Next
                                    End If

                                Catch ex As Exception
                                    ' This catches errors outside the per-file loop, such as an
                                    ' invalid or unreadable ImportFolder path. The failure is
                                    ' logged, and the following interface blocks still run.
                                    EventLogEntry("Lockdown Generic Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                                End Try

                            End If


                            'Timer for Syvonia Resident Export; we'll do that every 15 minutes.
                            If Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.SyvoniaResident _
                                AndAlso Now >= Globals.GlobalSettings.UserOptions.LastSyvoniaResidentExport.AddMinutes(15) Then
                                'Do the export...
                                Try
                                    ' LastSyvoniaResidentExport is stamped only after Export
                                    ' returns. A failed export is therefore retried on the next
                                    ' tick, about 10 s later, rather than after another 15
                                    ' minutes.
                                    Dim arex As New SyvoniaResidentExport
                                    arex.Export()
                                    Globals.GlobalSettings.UserOptions.LastSyvoniaResidentExport = Date.Now
                                Catch ex As Exception
                                    EventLogEntry("Syvonia Resident Export failure: " & ex.Message, EventLogType.Error)
                                End Try

                            End If

                            'Check for Syvonia / Union Inventory Adjustment File
                            If (Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.SyvoniaResident OrElse Globals.GlobalSettings.UserOptions.UnionInventoryImport) Then
                                ' A single Try covers the whole inventory scan, with no handler
                                ' per file. A failed Import therefore skips the archive move and
                                ' the timestamp and ends the loop. The file stays in SiteFolder
                                ' and is read again on the next pass, logging the same format
                                ' error each time until it imports.
                                Try
                                    Dim di As New IO.DirectoryInfo(Globals.GlobalSettings.StationConfig.SiteFolder)
                                    If di.Exists = True Then
                                        ' the Archive folder check doesn't need to be in the mode check.
                                        If Directory.Exists(Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "Archive")) = False Then
                                            ' The Archive folder under SiteFolder is created
                                            ' whenever SiteFolder exists, even when no inventory
                                            ' file is waiting.
                                            Directory.CreateDirectory(Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "Archive"))
                                        End If

                                        ' Only the file named inventory.csv in SiteFolder matches.
                                        ' Each new drop reuses that name, which is why the
                                        ' processed file is moved out with a time suffix, leaving
                                        ' the name free for the next one.
                                        Dim fi As IO.FileInfo() = di.GetFiles("inventory.csv")
                                        For Each FiFile As IO.FileInfo In fi
                                            Dim _SyvoniaInventoryAdjustIO As New SyvoniaInventoryAdjustIO()
                                            _SyvoniaInventoryAdjustIO.FileName = FiFile.FullName
                                            ' The adjustments are applied to the first entry of
                                            ' InventoryLocations.
                                            _SyvoniaInventoryAdjustIO.Inventory = Globals.GlobalSettings.InventoryLocations(0)
                                            _SyvoniaInventoryAdjustIO.Import()

                                            ' The archive name is the original name plus a dot and
                                            ' a 14-digit suffix: month, day, four-digit year,
                                            ' 24-hour hour, minutes and seconds, with no
                                            ' separators.
                                            FiFile.MoveTo(Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "Archive", FiFile.Name) & "." & Date.Now.ToString("MMddyyyyHHmmss"))
                                            ' Success is logged only after the move. If the move
                                            ' throws, the Catch below reports it under the same
                                            ' invalid-format message, and the file, still in
                                            ' SiteFolder, is picked up again on the next pass.
                                            EventLogEntry("Inventory Imported.", EventLogType.SuccessAudit)

                                            ' UnionLastInventoryImport is stamped once per file,
                                            ' after that file has been archived.
                                            Globals.GlobalSettings.UserOptions.UnionLastInventoryImport = DateNow()
                                        Next
                                    End If
                                Catch ex As Exception
                                    EventLogEntry("The file is not in a valid inventory adjustment format: " & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            'Bonding processing...
                            If Globals.GlobalSettings.UserOptions.ILEADSInterfaceEnabled _
                                AndAlso Globals.GlobalSettings.UserOptions.ILEADSBondingInterfaceEnabled Then
                                ' Bond files are processed only when both the ILEADS interface
                                ' flag and the ILEADS bonding flag are on.
                                Try
                                    ' The bond folder is derived from ImportFolder with
                                    ' String.Replace, which is case-sensitive and replaces every
                                    ' occurrence. A path ending in \InmateData becomes the same
                                    ' path ending in \BondInfo. If ImportFolder does not contain
                                    ' InmateData, the path is unchanged, and this block scans
                                    ' ImportFolder itself for *.csv.
                                    Dim di As New IO.DirectoryInfo(Globals.GlobalSettings.UserOptions.ImportFolder.Replace("InmateData", "BondInfo"))
                                    If di.Exists = True Then
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.csv")
                                        For Each fiFile As IO.FileInfo In fi
                                            'Iterate through the landavel folder files...
                                            Try
                                                Dim fio As New ILEADSBondingInterface With {.FileName = fiFile.FullName}
                                                fio.Import(TFFileIOBase.FileLockParameters.Lock, Nothing, True, False)
                                                'If successful -- then archive the file
                                                If fiFile.Exists = True Then
                                                    'Need to get this to become not ready if we find a problem with a file.
                                                    'Maybe we need a user option for "Processing bond import"
                                                    If Directory.Exists(Path.Combine(di.FullName, "Archive")) = False Then
                                                        Directory.CreateDirectory(Path.Combine(di.FullName, "Archive"))
                                                    End If
                                                    ' The 14-digit timestamp is appended straight after
                                                    ' the full name, with no dot. bond.csv is therefore
                                                    ' archived as bond.csv followed directly by the
                                                    ' digits, unlike the inventory archive, which puts a
                                                    ' dot between them.
                                                    fiFile.MoveTo(Path.Combine(di.FullName, "Archive/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"))
                                                End If
                                            Catch ex As Exception
                                                Try
                                                    If fiFile.Exists Then
                                                        If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                            Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                        End If
                                                        ' Failure names get the same appended timestamp as
                                                        ' archive names, so the same file failing again in a
                                                        ' later second does not collide with its earlier
                                                        ' copy.
                                                        fiFile.MoveTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"))
                                                    End If
                                                Catch

                                                End Try
                                                ' BondingInterfaceError is a single user option
                                                ' shared by every bonding block in this method. It
                                                ' holds the text of the most recent failure from any
                                                ' of them, and nothing in this handler clears it.
                                                Globals.GlobalSettings.UserOptions.BondingInterfaceError = "ILEADS Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message
                                                EventLogEntry("ILEADS Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                            End Try
                                        Next
                                    End If
                                Catch ex As Exception
                                    EventLogEntry("ILEADS Bonding Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            ' Cash bond files are the *.txt files in CashBondImportFolder. They
                            ' follow the same import, Archive and Failures handling as the ILEADS
                            ' bonding block, and failures are also recorded in
                            ' BondingInterfaceError.
                            If Globals.GlobalSettings.UserOptions.CashBondInterfaceEnabled = True Then
                                Try
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.CashBondImportFolder)
                                    If di.Exists = True Then
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.txt")
                                        For Each fiFile As IO.FileInfo In fi
                                            Try
                                                Dim fio As New clCashBoundBondingIO
                                                fio.FileName = fiFile.FullName
                                                fio.Import(TFFileIOBase.FileLockParameters.Lock, Nothing, True, False)
                                                'If successful -- then archive the file

                                                If fiFile.Exists = True Then 'And no errors from the import section
                                                    'Need to get this to become not ready if we find a problem with a file.
                                                    'Maybe we need a user option for "Processing bond import"
                                                    If Directory.Exists(Path.Combine(di.FullName, "Archive")) = False Then
                                                        Directory.CreateDirectory(Path.Combine(di.FullName, "Archive"))
                                                    End If
                                                    fiFile.MoveTo(Path.Combine(di.FullName, "Archive/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"))
                                                End If

                                            Catch ex As Exception
                                                Try
                                                    If fiFile.Exists Then
                                                        If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                            Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                        End If
                                                        fiFile.MoveTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"))
                                                    End If
                                                Catch

                                                End Try
                                                Globals.GlobalSettings.UserOptions.BondingInterfaceError = "CashBound Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message
                                                EventLogEntry("CashBound Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                            End Try
                                        Next
                                    End If
                                Catch ex As Exception
                                    EventLogEntry("CashBound Bonding Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            'Order File Processing Here  :^)
                            '
                            '   Bond Info Files for the JailTracker Bonding Interface
                            If Globals.GlobalSettings.UserOptions.BondInterfaceFileImportFolder.Trim.Length > 0 Then
                                If Globals.GlobalSettings.UserOptions.CurrentBondingInterface = TFFileIOBase.BondingInterfaces.JailTracker Then
                                    Try
                                        Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.BondInterfaceFileImportFolder)
                                        If di.Exists = True Then
                                            Dim fi As IO.FileInfo() = di.GetFiles("*.csv")
                                            For Each fiFile As IO.FileInfo In fi
                                                Try
                                                    Dim fio As New JailTrackerBondingIO
                                                    fio.FileName = fiFile.FullName
                                                    fio.Import(TFFileIOBase.FileLockParameters.Lock, Nothing, True, False)
                                                    'If successful -- then archive the file

                                                    If fiFile.Exists = True Then 'And no errors from the import section
                                                        'Need to get this to become not ready if we find a problem with a file.
                                                        'Maybe we need a user option for "Processing bond import"
                                                        If Directory.Exists(Path.Combine(di.FullName, "Archive")) = False Then
                                                            Directory.CreateDirectory(Path.Combine(di.FullName, "Archive"))
                                                        End If
                                                        ' JailTracker archives with the same directly
                                                        ' appended timestamp as the other bonding blocks, so
                                                        ' an archived file keeps neither a clean .csv
                                                        ' extension nor a separator.
                                                        fiFile.MoveTo(Path.Combine(di.FullName, "Archive/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"))
                                                    End If

                                                Catch ex As Exception
                                                    Try
                                                        If fiFile.Exists Then
                                                            If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                                Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                            End If
                                                            fiFile.MoveTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"))
                                                        End If
                                                    Catch

                                                    End Try
                                                    Globals.GlobalSettings.UserOptions.BondingInterfaceError = "JailTracker Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message
                                                    EventLogEntry("JailTracker Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                                End Try
                                            Next
                                        End If
                                    Catch ex As Exception
                                        EventLogEntry("JailTracker Bonding Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                                    End Try
                                End If
                            End If

                            '
                            '   NewWorld ADC Residents...
                            '
                            If Globals.GlobalSettings.UserOptions.NewWorldMSDInterfaceEnabled Then
                                ' NewWorld MSD resident files: before the files are listed,
                                ' FlushArchive is called on every pass for both the Archive and
                                ' the Failures subfolder, with 7 as its argument.
                                Try
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ImportFolder)
                                    If di.Exists = True Then
                                        ' NewWorld MSD, NewWorld Telroza, Paragon, Paragon 2, CIS
                                        ' and Police Central all scan ImportFolder. When more than
                                        ' one is enabled, the order of these blocks decides which
                                        ' interface gets a file, because the first one to handle
                                        ' it moves or deletes it.
                                        FlushArchive(di, "Archive", 7)
                                        FlushArchive(di, "Failures", 7)
                                        ' The instance created before the loop is replaced for
                                        ' each file that passes the age test, so each imported
                                        ' file gets its own importer object.
                                        Dim fio As New NewWorldResidentIOMSD
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.txt")
                                        For Each fiFile As IO.FileInfo In fi
                                            ' The age test uses CreationTime, so a file still
                                            ' being copied in is not read half-written. A file
                                            ' created 10 seconds ago is skipped this pass; with
                                            ' passes about ten seconds apart, it is normally
                                            ' imported on the next one.
                                            If Date.Now.Subtract(fiFile.CreationTime).TotalSeconds > 15 Then
                                                Try
                                                    fio = New NewWorldResidentIOMSD
                                                    fio.FileName = fiFile.FullName
                                                    ' Import receives only the lock option here, unlike
                                                    ' the ILEADS and bonding calls, which also pass
                                                    ' further arguments.
                                                    fio.Import(TFFileIOBase.FileLockParameters.Lock)
                                                    'If successful -- then archive the file
                                                    If fiFile.Exists = True Then
                                                        ' The archive folder is built from ImportFolder, the
                                                        ' same setting that di was built from, and is
                                                        ' created on first use.
                                                        Dim aid As New IO.DirectoryInfo(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.ImportFolder, "Archive"))
                                                        If aid.Exists = False Then aid.Create()
                                                        ' This archive suffix has a 24-hour hour field, as the
                                                        ' Failures suffix below has.
                                                        fiFile.MoveTo(System.IO.Path.Combine(aid.FullName, fiFile.Name & Date.Now.ToString("MMddyyyyHHmmss")))
                                                    End If
                                                Catch ex As Exception
                                                    Try
                                                        If fiFile.Exists Then
                                                            If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                                Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                            End If
                                                            ' A failed file is copied with overwrite enabled and
                                                            ' then deleted, rather than moved. A later failure
                                                            ' with the same name and timestamp therefore
                                                            ' replaces the earlier copy instead of throwing, as
                                                            ' MoveTo would.
                                                            fiFile.CopyTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"), True)
                                                            fiFile.Delete()
                                                        End If
                                                    Catch ex2 As Exception
                                                    End Try
                                                    EventLogEntry("NewWorld Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                                End Try
                                            End If
                                        Next
                                    End If
                                Catch ex As Exception
                                    EventLogEntry("NewWorld Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            '
                            '   New World Telroza Residents...
                            '
                            If Globals.GlobalSettings.UserOptions.NewWorldTelrozaMDInterfaceEnabled Then
                                Try
                                    ' Telroza reads the same ImportFolder and the same *.txt
                                    ' pattern as the NewWorld MSD block above. It only sees files
                                    ' that block left behind.
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ImportFolder)
                                    If di.Exists = True Then
                                        ' Telroza flushes the same two subfolders of ImportFolder
                                        ' again, on every pass in which it is enabled.
                                        FlushArchive(di, "Archive", 7)
                                        FlushArchive(di, "Failures", 7)
                                        Dim fio As New NewWorldTelrozaMD
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.txt")
                                        For Each fiFile As IO.FileInfo In fi
                                            ' This is the same 15-second creation-age rule as in
                                            ' the NewWorld MSD block, so very new files are left
                                            ' for a later pass.
                                            If Date.Now.Subtract(fiFile.CreationTime).TotalSeconds > 15 Then
                                                Try
                                                    fio = New NewWorldTelrozaMD
                                                    fio.FileName = fiFile.FullName
                                                    fio.Import(TFFileIOBase.FileLockParameters.Lock)
                                                    'If successful -- then archive the file
                                                    If fiFile.Exists = True Then
                                                        Dim aid As New IO.DirectoryInfo(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.ImportFolder, "Archive"))
                                                        If aid.Exists = False Then aid.Create()
                                                        fiFile.MoveTo(System.IO.Path.Combine(aid.FullName, fiFile.Name & Date.Now.ToString("MMddyyyymmss")))
                                                    End If
                                                Catch ex As Exception
                                                    Try
                                                        If fiFile.Exists Then
                                                            If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                                Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                            End If
                                                            ' Failures are copied with overwrite and then
                                                            ' deleted, as in the MSD block, so a name clash in
                                                            ' Failures replaces the older copy.
                                                            fiFile.CopyTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"), True)
                                                            fiFile.Delete()
                                                        End If
                                                    Catch ex2 As Exception
                                                    End Try
                                                    EventLogEntry("NewWorld Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                                End Try
                                            End If
                                        Next
                                    End If
                                Catch ex As Exception
                                    EventLogEntry("NewWorld Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            'NewWorldMSDBondingInterface here?
                            If Globals.GlobalSettings.UserOptions.NewWorldMSDBondingInterfaceEnabled Then
                                ' NewWorld MSD bonding reads *.csv from its own folder,
                                ' NewWorldMSDBondingImportFolder, so it does not compete with the
                                ' blocks that scan ImportFolder. Failures is flushed before
                                ' Archive here.
                                Try
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.NewWorldMSDBondingImportFolder)
                                    If di.Exists Then
                                        FlushArchive(di, "Failures", 7)
                                        FlushArchive(di, "Archive", 7)
                                        Dim fio As New NewWorldMSDBondingIO
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.csv")
                                        For Each fiFile As IO.FileInfo In fi
                                            ' The same 15-second creation-age rule applies to bond
                                            ' files.
                                            If Date.Now.Subtract(fiFile.CreationTime).TotalSeconds > 15 Then
                                                Try
                                                    fio = New NewWorldMSDBondingIO
                                                    fio.FileName = fiFile.FullName
                                                    fio.Import(TFFileIOBase.FileLockParameters.Lock)
                                                    'If successful -- then archive the file
                                                    If fiFile.Exists = True Then
                                                        ' Archived bond files go into an Archive folder
                                                        ' under NewWorldMSDBondingImportFolder, which is
                                                        ' created if missing.
                                                        Dim aid As New IO.DirectoryInfo(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.NewWorldMSDBondingImportFolder, "Archive"))
                                                        If aid.Exists = False Then aid.Create()
                                                        fiFile.MoveTo(System.IO.Path.Combine(aid.FullName, fiFile.Name & Date.Now.ToString("MMddyyyymmss")))
                                                    End If
                                                Catch ex As Exception
                                                    Try
                                                        If fiFile.Exists Then
                                                            If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                                Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                            End If
                                                            fiFile.CopyTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"), True)
                                                            fiFile.Delete()
                                                        End If
                                                    Catch ex2 As Exception
                                                    End Try
                                                    EventLogEntry("New World Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                                End Try
                                            End If
                                        Next
                                    End If

                                Catch ex As Exception
                                    EventLogEntry("New World Bonding Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            ' CIS matches every file with "*", whatever its extension, and deletes
                            ' each one on success. Its failure handler has no inner Try. If the
                            ' move to Failures throws, for example because a file with that name
                            ' is already there, the exception goes to the outer Catch below, the
                            ' CIS loop ends for this pass, and the per-file log entry is not
                            ' written.
                            If Globals.GlobalSettings.UserOptions.CISInterfaceEnabled Then
                                Try
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ImportFolder)
                                    If di.Exists = True Then
                                        Dim fi As IO.FileInfo() = di.GetFiles("*")
                                        For Each fiFile As IO.FileInfo In fi
                                            Try
                                                Dim fio As New CISJMSInterface
                                                fio.FileName = fiFile.FullName
                                                ' Import receives the lock option, Nothing and
                                                ' False.
                                                fio.Import(TFFileIOBase.FileLockParameters.Lock, Nothing, False)
                                                'If successful -- then archive the file
                                                If fiFile.Exists = True Then fiFile.Delete()
                                            Catch ex As Exception
                                                If fiFile.Exists Then
                                                    If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                        Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                    End If
                                                    ' Failed CIS files keep their plain name in
                                                    ' Failures, with no timestamp.
                                                    fiFile.MoveTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name))
                                                End If
                                                EventLogEntry("CIS Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                            End Try
                                        Next
                                    End If
                                Catch ex As Exception
                                    EventLogEntry("CIS Interface Error: " & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            ' Paragon reads *.txt from ImportFolder. On success it archives each
                            ' file with the timestamp appended directly to its name.
                            If Globals.GlobalSettings.UserOptions.ParagonInterfaceEnabled Then
                                Try
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ImportFolder)
                                    If di.Exists = True Then
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.txt")
                                        For Each fiFile As IO.FileInfo In fi
                                            Try
                                                Dim fio As New ParagonIO
                                                fio.FileName = fiFile.FullName
                                                fio.Import(TFFileIOBase.FileLockParameters.Lock, Nothing, False)
                                                ' FlushArchive on Archive with 30 runs after each
                                                ' successful Import and before that file is moved.
                                                ' With five good files it is therefore called five
                                                ' times in one pass, and it is not called at all
                                                ' when there are no files or every import fails.
                                                FlushArchive(di, "Archive", 30)

                                                If fiFile.Exists = True Then
                                                    If Directory.Exists(Path.Combine(di.FullName, "Archive")) = False Then
                                                        Directory.CreateDirectory(Path.Combine(di.FullName, "Archive"))
                                                    End If
                                                    fiFile.MoveTo(Path.Combine(di.FullName, "Archive/" & fiFile.Name) & Date.Now.ToString("MMddyyyyHHmmss"))
                                                End If
                                            Catch ex As Exception
                                                If fiFile.Exists Then
                                                    If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                        Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                    End If
                                                    ' Failed Paragon files keep their plain name in
                                                    ' Failures. A second failure with the same name
                                                    ' therefore makes MoveTo throw, and that exception
                                                    ' goes to the outer Catch and ends the Paragon loop
                                                    ' for this pass.
                                                    fiFile.MoveTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name))
                                                End If
                                                EventLogEntry("Paragon Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                            End Try
                                        Next
                                    End If

                                Catch ex As Exception
                                    EventLogEntry("Paragon Interface Error: " & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            'Paragon 2 process
                            If Globals.GlobalSettings.UserOptions.Paragon2InterfaceEnabled Then
                                Try
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ImportFolder)
                                    If di.Exists = True Then
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.txt")
                                        For Each fiFile As IO.FileInfo In fi
                                            Try
                                                Dim fio As New Paragon2IO
                                                fio.FileName = fiFile.FullName
                                                fio.Import(TFFileIOBase.FileLockParameters.Lock, Nothing, False)

                                                If fiFile.Exists = True Then
                                                    ' Successful Paragon 2 files are deleted rather than
                                                    ' archived.
                                                    fiFile.Delete()
                                                End If
                                            Catch ex As Exception
                                                If fiFile.Exists Then
                                                    If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                        Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                    End If
                                                    ' As with Paragon, failures keep their plain name. A
                                                    ' clash with an existing failure escapes to the
                                                    ' outer Catch and ends this loop for the pass.
                                                    fiFile.MoveTo(Path.Combine(di.FullName, "Failures/" & fiFile.Name))
                                                End If
                                                EventLogEntry("Paragon 2 Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                            End Try
                                        Next
                                    End If

                                Catch ex As Exception
                                    EventLogEntry("Paragon 2 Interface Error: " & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            'Police Central Interface
                            If Globals.GlobalSettings.UserOptions.PoliceCentralInterfaceEnabled Then
                                Try
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ImportFolder)
                                    If di.Exists = True Then
                                        Dim fi As IO.FileInfo() = di.GetFiles("*")
                                        For Each fiFile As IO.FileInfo In fi
                                            Try
                                                Dim fio As New PoliceCentralLANDAVELInterface
                                                fio.FileName = fiFile.FullName
                                                ' Import is called with no arguments, unlike the
                                                ' other interfaces.
                                                fio.Import()
                                                'If successful -- then archive the file
                                                If fiFile.Exists = True Then fiFile.Delete()
                                            Catch ex As Exception
                                                If fiFile.Exists Then
                                                    If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                        Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                    End If
                                                    ' Failure names keep the extension. feed.xml becomes
                                                    ' feed, an underscore, then year, month, day, hour,
                                                    ' minute and second joined by underscores, then
                                                    ' .xml. Repeated failures of one name collide only
                                                    ' if they fall in the same second.
                                                    fiFile.MoveTo(Path.Combine(di.FullName, "Failures/" & Path.GetFileNameWithoutExtension(fiFile.Name) & "_" & Date.Now.ToString("yyyy_MM_dd_HH_mm_ss") & fiFile.Extension))
                                                End If
                                                EventLogEntry("Police Central Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                            End Try
                                        Next
                                    End If
                                Catch ex As Exception
                                    EventLogEntry("Police Central Interface Error: " & ex.Message, EventLogType.Error)
                                End Try

                            End If

                            'The ZalnoriaBonding Interface is probably usable for most facilities...
                            If Globals.GlobalSettings.UserOptions.ZalnoriaBondingInterfaceEnabled Then
                                Try
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ZalnoriaBondingImportFolder)
                                    If di.Exists = True Then
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.txt")
                                        For Each fiFile As IO.FileInfo In fi
                                            Try
                                                Dim fio As New ZalnoriaBondingInterface
                                                fio.FileName = fiFile.FullName
                                                fio.Import(TFFileIOBase.FileLockParameters.Lock, Nothing, False, False)
                                                'If successful -- then archive the file
                                                If Globals.GlobalSettings.UserOptions.CurrentChargeInterface = TFFileIOBase.ChargeInterfaces.Zalnoria Then
                                                    If Directory.Exists(Globals.GlobalSettings.UserOptions.ChargeImportFolder) = False Then
                                                        Directory.CreateDirectory(Globals.GlobalSettings.UserOptions.ChargeImportFolder)
                                                    End If
                                                    ' The moved name is name_MMddyyyyHHmmss.ext, so the
                                                    ' extension is kept for whatever charge reader scans
                                                    ' that folder.
                                                    fiFile.MoveTo(Path.Combine(Globals.GlobalSettings.UserOptions.ChargeImportFolder, Path.GetFileNameWithoutExtension(fiFile.FullName) & "_" & DateNow.ToString("MMddyyyyHHmmss") & fiFile.Extension))
                                                Else

                                                    If Directory.Exists(Path.Combine(di.FullName, "Archive")) = False Then
                                                        Directory.CreateDirectory(Path.Combine(di.FullName, "Archive"))
                                                    End If
                                                    ' The archive name is the original name, a dot and
                                                    ' the 14-digit timestamp, so bonds.txt becomes
                                                    ' bonds.txt followed by a dot and the digits.
                                                    fiFile.MoveTo(Path.Combine(Path.Combine(di.FullName, "Archive"), fiFile.Name & "." & DateNow.ToString("MMddyyyyHHmmss")))
                                                End If
                                            Catch ex As Exception
                                                Try
                                                    If fiFile.Exists Then
                                                        If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                            Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                        End If
                                                        ' Failures use the same name-dot-timestamp form as
                                                        ' the archive, so repeated failures of one file sit
                                                        ' side by side.
                                                        fiFile.MoveTo(Path.Combine(Path.Combine(di.FullName, "Failures"), fiFile.Name & "." & DateNow.ToString("MMddyyyyHHmmss")))
                                                    End If
                                                Catch
                                                End Try
                                                Globals.GlobalSettings.UserOptions.BondingInterfaceError = "Zalnoria Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message
                                                EventLogEntry("Zalnoria Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                            End Try
                                        Next
                                    End If
                                Catch ex As Exception
                                    EventLogEntry("Zalnoria Bonding Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                                End Try
                            End If

                            If Globals.GlobalSettings.UserOptions.FenmenixBondingInterfaceEnabled Then
                                Try
                                    Dim di As New DirectoryInfo(Globals.GlobalSettings.UserOptions.FenmenixBondingImportFolder)
                                    If di.Exists = True Then
                                        ' Fenmenix reads *.csv from its own folder,
                                        ' FenmenixBondingImportFolder, and records failures in
                                        ' BondingInterfaceError like the other bonding blocks.
                                        Dim fi As IO.FileInfo() = di.GetFiles("*.csv")
                                        For Each fiFile As IO.FileInfo In fi
                                            Try
                                                Dim fio As New FenmenixBondingInterface
                                                fio.FileName = fiFile.FullName
                                                fio.Import(TFFileIOBase.FileLockParameters.Lock, Nothing, False, False)
                                                'If successful -- then archive the file
                                                If Directory.Exists(Path.Combine(di.FullName, "Archive")) = False Then
                                                    Directory.CreateDirectory(Path.Combine(di.FullName, "Archive"))
                                                End If
                                                ' Fenmenix archives unconditionally after Import
                                                ' returns. If this move throws, the file is handled
                                                ' like a failed import.
                                                fiFile.MoveTo(Path.Combine(Path.Combine(di.FullName, "Archive"), fiFile.Name & "." & DateNow.ToString("MMddyyyyHHmmss")))
                                            Catch ex As Exception
                                                Try
                                                    If fiFile.Exists Then
                                                        If Directory.Exists(Path.Combine(di.FullName, "Failures")) = False Then
                                                            Directory.CreateDirectory(Path.Combine(di.FullName, "Failures"))
                                                        End If
                                                        ' A failed Fenmenix file, including one whose
                                                        ' archive move threw, is moved to Failures with the
                                                        ' same name-dot-timestamp form.
                                                        fiFile.MoveTo(Path.Combine(Path.Combine(di.FullName, "Failures"), fiFile.Name & "." & DateNow.ToString("MMddyyyyHHmmss")))
                                                    End If
                                                Catch
                                                End Try
                                                Globals.GlobalSettings.UserOptions.BondingInterfaceError = "Fenmenix Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message
                                                EventLogEntry("Fenmenix Bonding Interface Error in file " & fiFile.FullName & vbNewLine & ex.Message, EventLogType.Error)
                                            End Try
                                        Next
                                    End If
                                Catch ex As Exception
                                    EventLogEntry("Fenmenix Bonding Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                                End Try
                            End If


                            'Find any files to transfer that are pending
                            If Globals.GlobalSettings.UserOptions.FileTransferEnabled Then
                                ' Pending file transfers run only when both FileTransferEnabled
                                ' and ProcessInterfacesInServiceOnly are set. Any exception from
                                ' TransferPendingFiles goes to the outer Catch.
                                If Globals.GlobalSettings.UserOptions.ProcessInterfacesInServiceOnly Then
                                    TransferPendingFiles()
                                End If
                            End If

                            'Generic Billing Import Processing
                            If Globals.GlobalSettings.UserOptions.TFGenericBillingEnabled Then
                                'set up parameter so that we can do a whole bunch of different things in the two modules that exist based on the From User.
                                PerformGenericBillingImport()

                            End If

                            'Check for ManualResidentUploadType.
                            'These just happen once, by setting the mode enum for that type of upload,
                            'then programmatically change the value of ManualResidentUploadType to the Empty value to ensure it can be reset
                            ' when someone chooses a new option of upload type.
                            If Globals.GlobalSettings.UserOptions.WebExportsEnabled AndAlso
                            CInt(Globals.GlobalSettings.UserOptions.ManualResidentUploadType) <> 0 Then
                                'Run the export for ManualResidentUploadType
                                RunResidentWebExport(Globals.GlobalSettings.UserOptions.ManualResidentUploadType, False)
                                'Reset ManualResidentUploadType
                                Globals.GlobalSettings.UserOptions.ManualResidentUploadType = Nothing
                            End If

                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            '''''''''''''''''''''''''''ATM Cash Drawer Counts/ATM Reset''''''''''
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            'ATM Cash drawer Count Request Check...
                            Try
                                ' The stashing option is read once per user pass. For every drawer
                                ' below, it decides whether the transactions are stashed into a
                                ' group or the drawer is closed with a computed balance.
                                Dim CashdrawerReset = Globals.GlobalSettings.UserOptions.EnableCashDrawerStashing

                                ' A single Try wraps the whole drawer loop. An exception for one
                                ' drawer, such as a missing count user, therefore stops the
                                ' remaining drawers until the next pass.
                                For Each cd In Globals.GlobalSettings.CashDrawerCache
                                    'look for something to do here: 
                                    If Globals.GlobalSettings.UserOptions.CashdrawerCountRequest(cd.CashDrawerID) > #01/01/1900# Then
                                        Dim trnList As New TransactionList
                                        Dim _EndingBalance As Integer
                                        Dim _CashDrawerCountID As Integer

                                        ' DBFind fills the list with this drawer's cash
                                        ' transactions. If none are found, the drawer is left
                                        ' alone, and the request is checked again on the next
                                        ' pass.
                                        trnList.DBFind(True, TransactionList.DBFindEnum.CashDrawerTransactionsByDrawer, cd.CashDrawerID)
                                        If trnList.Count > 0 Then
                                            _CashDrawerCountID = 0
                                            ' The user recorded against this drawer's
                                            ' CashdrawerCountRequest setting becomes responsible
                                            ' for the count. A value of zero or less raises the
                                            ' exception in the Else branch below.
                                            Dim _CashDrawerEndCountUserID As Integer = Globals.GlobalSettings.UserOptions.GetSettingUserID("CashdrawerCountRequest", Priority.CashDrawer, cd.CashDrawerID)
                                            If _CashDrawerEndCountUserID > 0 Then

                                                'Stash the transactions if we want to run reports that will include these transactions in our total, but also to adjust what amount is expected.
                                                If CashdrawerReset Then
                                                    'This is the flag to stash the transactions on the cash drawer account so that totals are expected...
                                                    Dim tg As New TransactionGroup
                                                    ' StashTransactions groups the listed transactions
                                                    ' for this drawer under the requesting user. The
                                                    ' group's TransactionGroupID then becomes the count
                                                    ' ID.
                                                    tg.StashTransactions(trnList, cd.CashDrawerID, _CashDrawerEndCountUserID)


                                                    'This is probably what we'll want moving forward...
                                                    _CashDrawerCountID = tg.TransactionGroupID
                                                Else

                                                    'Calculate the actual EndingBalance to record in the database
                                                    ' We need to do that for the next code...
                                                    _EndingBalance = 0
                                                    Dim trn As Transaction
                                                    'Iterate through all of the transctions...
                                                    'doing a subtraction for expenses, and adding deposits.
                                                    For Each trn In trnList
                                                        ' Every ClrAmount is simply added, so expenses lower
                                                        ' the balance only if they are stored as negatives.
                                                        ' For example, amounts of 500, 200 and -150 give an
                                                        ' ending balance of 550.
                                                        _EndingBalance += trn.ClrAmount
                                                    Next

                                                    'The administrator wants to reset the cash drawer and record the transactions as the total that goes away without loss.
                                                    _CashDrawerCountID = cd.CloseDrawer(trnList, _EndingBalance, "Automatically counted on the ATM", DateNow(), DateNow(), "")

                                                    'Here we should update the the end count transaction to ensure that it is associated with
                                                    'the administrator that set the CashdrawerCountRequest so that they have the responsibility of the cash
                                                    'during a time when the drawer was shared between staff...
                                                    Dim sd As New TransactionList
                                                    ' The first transaction recorded under the new count
                                                    ' is reassigned to the requesting user and saved. If
                                                    ' the search finds none, indexing throws and ends
                                                    ' the drawer loop through its Catch.
                                                    sd.DBFind(True, TransactionList.DBFindEnum.ByMoneyCountID, _CashDrawerCountID)
                                                    sd(0).UserID = _CashDrawerEndCountUserID
                                                    sd(0).DBUpdate(Nothing)
                                                End If
                                            Else 'CountUserID missing or invalid
                                                Throw New ArgumentException("Missing CountUserID")
                                            End If
                                            ' A response is written only for a positive count ID.
                                            ' With zero, for example when a stash group comes back
                                            ' without an ID, nothing is recorded for this drawer.
                                            If _CashDrawerCountID > 0 Then
                                                'We want to clear out the CashdrawerCountRequest date, and mark that the drawer is counted.
                                                'Let's mark that we got the request, and that we performed the count..
                                                Globals.GlobalSettings.UserOptions.CashdrawerCountResponse(cd.CashDrawerID) = _CashDrawerCountID
                                            End If
                                        End If
                                    End If
                                Next
                            Catch ex As Exception
                                'catch the cashdraweRest problem
                                EventLogEntry("ATM Cash Drawer Counts error: " & ex.Message, EventLogType.Error)
                            End Try

                            ' This is logged once for each user that logged in successfully, after
                            ' all of that user's blocks have run.
                            LogToLog4Net("Ten second timer finished completing at " & Date.Now, EventLogType.Debug, Log4NetLog)

                        Else
                            EventLogEntry("Lockdown Login Failure for " & _User, EventLogType.Error)
                        End If
                    Next '_Users
                    ' The flag is cleared only after every user has been processed, so a pass that
                    ' imports many files holds it until its last user is done.
                    _TenSecProcessing = False
                Else
                    EventLogEntry("Missing Lockdown Site", EventLogType.Error)
                    _TenSecProcessing = False
                End If
                ' These resets follow the users loop and run on both the site and no-site paths.
                ' They are skipped only when an exception reaches the outer Catch. In that case
                ' the count keeps climbing, from 6 to 7, and the minute work runs again on the
                ' next full pass before the reset.
                If _TenSecTimerIterations >= 6 Then _TenSecTimerIterations = 0
                If MinuteCounter >= 10 Then MinuteCounter = 0
            Else
                ' This branch is reached only while another pass holds the flag.
                ' System.Timers.Timer raises Elapsed on thread-pool threads without waiting for
                ' earlier handlers to finish, which is how this check sees a pass still in
                ' progress. A pass that started at 10:00 is treated as stalled by any event after
                ' 10:05.
                If Date.Now.Subtract(_StartTenSecProcessing).TotalMinutes > 5 Then
                    ' Send an error report about this issue and wait for something to change.

                    'Pick a minute value to use that will allow us more potential time overnight to fix the problem and restart the server.
                    'Send this no more often than once per day or so...
                    If Date.Now.Subtract(_LastEmailTime).TotalHours > 24 Then
                        Try
                            Dim u As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService
                            'If the communication of this message succeeds, then we can mark that we've changed the time for the last time we sent an Email from this service.
                            Dim retVal As Boolean
                            ' The stuck time is floored to whole minutes, so 7.9 minutes is
                            ' reported as 7. The same text is used for the fallback email.
                            retVal = u.TFNotification(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, Globals.GlobalSettings.UserOptions.TFSupportEmail, "Lockdown Service problem at " & Globals.GlobalSettings.Site.Name, "The Lockdown Service has been stuck on processing a task for " & CStr(CInt(Floor(Date.Now.Subtract(_StartTenSecProcessing).TotalMinutes))) & " minutes in the 10 second timer.")
                            ' A False result from TFNotification falls back to SendMailTF, sending
                            ' the same subject and body to TFSupportEmail, and the time is stamped
                            ' on either route.
                            If retVal Then
                                _LastEmailTime = Date.Now
                            Else
                                'if the comm message looks like it failed -- then send the message using regular Email
                                EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Lockdown Service problem at " & Globals.GlobalSettings.Site.Name, "The Lockdown Service has been stuck on processing a task for " & CStr(CInt(Floor(Date.Now.Subtract(_StartTenSecProcessing).TotalMinutes))) & " minutes in the 10 second timer.", False, "")
                                _LastEmailTime = Date.Now
                            End If
                        Catch ex As Exception
                            EventLogEntry("Failed to send Lockdown Service error notification: " & ex.ToString, EventLogType.Error)
                        End Try
                    End If
                End If
            End If
        Catch ex As Exception
            ' NO ONE here should be listening!
            EventLogEntry(ex.Message & " " & ex.StackTrace, EventLogType.Error)
            ' Clearing the flag here lets the next event start a fresh pass rather than only
            ' running the stall check.
            _TenSecProcessing = False
        Finally
            ' If the timer is found disabled when the handler ends, it is started again, so an
            ' exception does not leave the service without further Elapsed events.
            If TenSecondTimer.Enabled = False Then TenSecondTimer.Start()

            'a basic flag to indicate first run.
            If _bServiceFirstRun Then _bServiceFirstRun = False
            Try
                ' Global settings are cleaned up at the end of every event. A failure here is
                ' logged, and a failure of that log call is itself ignored so the handler always
                ' returns normally.
                Globals.GlobalSettings.CleanUp()
            Catch ex As Exception
                Try
                    EventLogEntry("There was a problem cleaning up global settings " & vbNewLine & ex.Message, EventLogType.Error)
                Catch
                End Try
            End Try
        End Try
    End Sub

#End Region

#End Region

End Class
