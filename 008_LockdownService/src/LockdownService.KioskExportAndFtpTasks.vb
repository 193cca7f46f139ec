' Runs the service's periodic interface work: kiosk catalog, balance and history exports with an
' order-file import, day-by-day credit export and credit-file import, automatic order import, a
' per-call pass over financial transactions and resident, bond and roster exports, and an FTP
' upload of phone time files. Each task is switched on by a flag in
' Globals.GlobalSettings.UserOptions, and most are rate-limited against a last-run time kept in
' those same options and written back there after a successful run. Errors are written to the
' event log and not rethrown, so a failing task does not stop the tasks after it. Imported files
' end up in an Archive subfolder with a timestamp suffix on success, or in a Failures subfolder on
' error.
Imports libLockdown

Partial Public Class LockdownService
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Each of the three exports runs only when its folder is set and its interval has passed. The
    ''' order import has no interval and scans its folder on every call while integration is
    ''' enabled.
    ''' </summary>
    Private Sub PerformSmartPodKioskTasks()
        If Globals.GlobalSettings.UserOptions.SMARTPodKioskIntegrationEnabled() = True Then
            If Globals.GlobalSettings.UserOptions.SMARTPodKioskCatalogFolder <> String.Empty Then
                ' Due when the last export is older than now minus the frequency in minutes. With
                ' a frequency of 15, a last export at 10:00 and the time now 10:20, the cutoff is
                ' 10:05, so the export runs. At 10:12 the cutoff is 09:57, so it waits.
                If Globals.GlobalSettings.UserOptions.LastSMARTPodKioskCatalogExport < DateTime.Now.AddMinutes(-Globals.GlobalSettings.UserOptions.SMARTPodKioskCatalogFrequency) Then
                    Try
                        'Export product catalog
                        Dim SPKProductCSVExport As New TelmateProductCSVExport
                        SPKProductCSVExport.Export()
                        ' The stamp is set only after Export returns, so a failed export is
                        ' retried on the next call instead of waiting a full interval.
                        Globals.GlobalSettings.UserOptions.LastSMARTPodKioskCatalogExport = DateTime.Now
                    Catch ex As Exception
                        EventLogEntry("SMART Pod Kiosk Product Catalog Export Error: " & ex.ToString, EventLogType.Error)
                    End Try
                End If
            End If

            If Globals.GlobalSettings.UserOptions.SMARTPodKioskResidentFolder <> String.Empty Then
                If Globals.GlobalSettings.UserOptions.LastSMARTPodKioskResidentExport < DateTime.Now.AddMinutes(-Globals.GlobalSettings.UserOptions.SMARTPodKioskResidentFrequency) Then
                    Try
                        'Export resident balances
                        Dim SPKResidentCSVExport As New TelmateResidentBalanceCSVExport
                        SPKResidentCSVExport.Export()
                        Globals.GlobalSettings.UserOptions.LastSMARTPodKioskResidentExport = DateTime.Now
                    Catch ex As Exception
                        EventLogEntry("SMART Pod Kiosk Resident Balance Export Error: " & ex.ToString, EventLogType.Error)
                    End Try
                End If
            End If

            If Globals.GlobalSettings.UserOptions.SMARTPodKioskTransactionHistoryFolder <> String.Empty Then
                If Globals.GlobalSettings.UserOptions.LastSMARTPodKioskTransactionHistoryExport < DateTime.Now.AddMinutes(-Globals.GlobalSettings.UserOptions.SMARTPodKioskTransactionHistoryFrequency) Then
                    Try
                        'Export transaction history
                        Dim SPKTransactionHistoryCSVExport As New SMARTPodKioskTransactionHistoryCSVExport
                        SPKTransactionHistoryCSVExport.Export()
                        Globals.GlobalSettings.UserOptions.LastSMARTPodKioskTransactionHistoryExport = DateTime.Now
                    Catch ex As Exception
                        EventLogEntry("SMART Pod Kiosk Transaction History Export Error: " & ex.ToString, EventLogType.Error)
                    End Try
                End If
            End If

            If Globals.GlobalSettings.UserOptions.SMARTPodKioskOrderFolder <> String.Empty Then
                Try
                    ' A missing order folder is created, so a configured but absent path leads to
                    ' an empty scan rather than an error.
                    Dim diOrders As New IO.DirectoryInfo(Globals.GlobalSettings.UserOptions.SMARTPodKioskOrderFolder)
                    If IO.Directory.Exists(diOrders.FullName) = False Then
                        IO.Directory.CreateDirectory(diOrders.FullName)
                    End If

                    Dim SPKOrderCSVImport As SMARTPodKioskOrderCSVImport
                    ' Only .txt files are taken, and each gets a fresh importer. A per-file Try
                    ' lets one bad file go to Failures without stopping the others.
                    For Each OrderFile As IO.FileInfo In diOrders.GetFiles("*.txt")
                        Try
                            SPKOrderCSVImport = New SMARTPodKioskOrderCSVImport
                            SPKOrderCSVImport.FileName = OrderFile.FullName
                            SPKOrderCSVImport.Import()
                            ' The file is archived only if it is still there after Import. The
                            ' MMddyyyyHHmmss stamp is appended after the full name, extension
                            ' included, so repeated files with the same name stay distinct in
                            ' Archive.
                            If OrderFile.Exists Then
                                If IO.Directory.Exists(IO.Path.Combine(diOrders.FullName, "Archive")) = False Then
                                    IO.Directory.CreateDirectory(IO.Path.Combine(diOrders.FullName, "Archive"))
                                End If
                                OrderFile.MoveTo(IO.Path.Combine(diOrders.FullName, "Archive/" & OrderFile.Name & Date.Now.ToString("MMddyyyyHHmmss")))
                            End If
                        Catch ex As Exception
                            If OrderFile.Exists Then
                                If IO.Directory.Exists(IO.Path.Combine(diOrders.FullName, "Failures")) = False Then
                                    IO.Directory.CreateDirectory(IO.Path.Combine(diOrders.FullName, "Failures"))
                                End If
                                ' Failed files keep their original name in Failures, with no
                                ' timestamp added.
                                OrderFile.MoveTo(IO.Path.Combine(diOrders.FullName, "Failures/" & OrderFile.Name))
                            End If
                            ' Only the message is logged here. The outer handler logs the full
                            ' exception text for folder-level errors.
                            EventLogEntry("SMART Pod Kiosk Order Import Error in file " & OrderFile.FullName & vbCrLf & ex.Message, EventLogType.Error)
                        End Try
                    Next
                Catch ex As Exception
                    EventLogEntry("SMART Pod Kiosk Order Import Error: " & ex.ToString, EventLogType.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub OrderVerificationCreditExport()
        If Globals.GlobalSettings.UserOptions.OrderVerificationCreditExport Then
            Try
                ' The 1/1/1900 value is treated as never exported. It is seeded to two days before
                ' today so the loop below exports just yesterday.
                If Globals.GlobalSettings.UserOptions.LastOrderVerificationCreditExport = #1/1/1900# Then
                    Globals.GlobalSettings.UserOptions.LastOrderVerificationCreditExport = DateTime.Today.Subtract(TimeSpan.FromDays(2))
                End If
                ' Exports one day at a time up to yesterday. If the last export was today minus 4,
                ' it exports today minus 3, minus 2 and minus 1, then stops. Today itself is never
                ' exported.
                Do While Globals.GlobalSettings.UserOptions.LastOrderVerificationCreditExport < DateTime.Today.Subtract(TimeSpan.FromDays(1))
                    Dim dteExport As DateTime = Globals.GlobalSettings.UserOptions.LastOrderVerificationCreditExport.AddDays(1)
                    WarehouseCreditExport.ExportAllCredits(dteExport)
                    ' The stamp moves forward only after each day's export succeeds. An exception
                    ' leaves the loop, and the next call resumes from the day that failed.
                    Globals.GlobalSettings.UserOptions.LastOrderVerificationCreditExport = dteExport
                Loop
            Catch ex As Exception
                EventLogEntry("Problem exporting order verification credits: " & ex.ToString, EventLogType.Error)
                ' Credit export failures also go through the order import error mailer, unlike the
                ' kiosk tasks, which only write to the event log.
                _OrderImportErrorMailer.LogError("Problem exporting order verification credits: " & ex.ToString)
            End Try
        End If
    End Sub

    Private Sub OrderVerificationCreditImport()
        If Globals.GlobalSettings.UserOptions.OrderVerificationCreditImport Then
            Try
                ' Credit files are read from the ACH import folder setting. If that folder does
                ' not exist, nothing is done and nothing is logged.
                Dim diCredits As New IO.DirectoryInfo(Globals.GlobalSettings.UserOptions.ACHImportFolder)
                If diCredits.Exists = True Then

                    For Each creditimportfile_loopVariable As IO.FileInfo In diCredits.GetFiles("WarehouseCredit*.txt")
                        Dim creditimportfile As IO.FileInfo = creditimportfile_loopVariable
                        Try
                            Dim importer As TFCreditImport = New TFCreditImport
                            importer.FileName = creditimportfile.FullName
                            EventLogEntry("OrderVerificationCreditImport CreditImport.Import ", EventLogType.Debug)
                            EventLogEntry("OrderVerificationCreditImport CreditImport.Import ", EventLogType.Information)
                            LogToLog4Net("Importing: " & creditimportfile.FullName, EventLogType.Information, Log4NetLog)
                            importer.Import()
                            If creditimportfile.Exists Then
                                If Not IO.Directory.Exists(IO.Path.Combine(diCredits.FullName, "Archive")) Then IO.Directory.CreateDirectory(IO.Path.Combine(diCredits.FullName, "Archive"))
                                ' Copied with overwrite and then deleted, rather than moved, to
                                ' archive the file under its name plus an MMddyyyyHHmmss suffix.
                                creditimportfile.CopyTo(IO.Path.Combine(diCredits.FullName, "Archive/" & creditimportfile.Name & Date.Now.ToString("MMddyyyyHHmmss")), True)
                                creditimportfile.Delete()
                            End If

                        Catch ex As Exception
                            ' As with the kiosk orders, a failed credit file is moved to Failures
                            ' only if the importer left it in place.
                            If creditimportfile.Exists Then
                                If Not IO.Directory.Exists(IO.Path.Combine(diCredits.FullName, "Failures")) Then IO.Directory.CreateDirectory(IO.Path.Combine(diCredits.FullName, "Failures"))
                                creditimportfile.MoveTo(IO.Path.Combine(diCredits.FullName, "Failures/" & creditimportfile.Name))
                            End If
                            EventLogEntry("Order Verification Credit Import Error in file " & creditimportfile.FullName & vbCrLf & ex.Message, EventLogType.Error)
                        End Try
                    Next
                End If

            Catch ex As Exception
                EventLogEntry("Order Verification Credit Import Error: " & ex.Message, EventLogType.Error)
            End Try
        End If
    End Sub
    Private Sub AutoOrderImport()
        If Globals.GlobalSettings.UserOptions.AutoImportCustomerOrders Then
            Dim importer As New AutomaticOrderImporter
            Dim strWarnings As String
            Try
                ' ImportOrders returns warning text. Nothing or an empty string means there is
                ' nothing to report.
                strWarnings = importer.ImportOrders
            Catch ex As Exception
                ' An exception is turned into warning text, so both outcomes go through the same
                ' reporting below: event log, interface error and mailer.
                strWarnings = "There was a problem importing orders: " & ex.Message
            End Try
            If strWarnings IsNot Nothing AndAlso strWarnings.Length > 0 Then
                EventLogEntry("Auto order import Warnings: " & strWarnings, EventLogType.Warning)
                SetInterfaceError(strWarnings)
                _OrderImportErrorMailer.LogError(strWarnings)
            End If
        End If
    End Sub
    Private Sub RunExports()
        'This function is run every minute by the timer

        Try 'Financial interfaces
            ' One timestamp is taken for both queries, so the two-minute window and the batch
            ' cutoff agree.
            Dim DateTimeNow As DateTime = DateNow()
            Dim objGroup As New FinancialInterfaceList
            ' Incomplete transactions for the current facility, with a window from two minutes ago
            ' to now passed to the query. These are picked up on every call.
            objGroup.DBFind(True, FinancialInterfaceList.DBFindEnum.IncompleteByFacilityID, Globals.GlobalSettings.CurrentFacility.FacilityID, DateTimeNow.AddMinutes(-2), DateTimeNow)

            ' A larger batch is throttled per _User by FinancialInterfacesMinuteMod. With a value
            ' of 5 and a last trigger at 10:00, a call at 10:06 has a cutoff of 10:01, later than
            ' 10:00, so it triggers. A call at 10:04 has a cutoff of 09:59, so it does not.
            If dictTrackLastFinancialInterfaceTrigger.ContainsKey(_User) = False OrElse
                    DateTimeNow.AddMinutes(-Globals.GlobalSettings.UserOptions.FinancialInterfacesMinuteMod) > dictTrackLastFinancialInterfaceTrigger(_User) Then

                If dictTrackLastFinancialInterfaceTrigger.ContainsKey(_User) = False Then
                    dictTrackLastFinancialInterfaceTrigger.Add(_User, DateNow())
                Else
                    dictTrackLastFinancialInterfaceTrigger(_User) = DateNow()
                End If

                Dim objGroupBatch As New FinancialInterfaceList
                ' Fetches at most FinancialInterfacesBatchSize incomplete rows up to now.
                objGroupBatch.DBFindTop(True, FinancialInterfaceList.DBFindEnum.IncompleteByFacilityID, Globals.GlobalSettings.CurrentFacility.FacilityID, DateTimeNow, Globals.GlobalSettings.UserOptions.FinancialInterfacesBatchSize)
                ' Items created in the last two minutes are kept and the batch is added to them
                ' (merged by key: the batch holds the newest rows, these among them).
                ' Otherwise the batch replaces the empty list.
                If objGroup.Count > 0 Then '#9827, if the previous batch was greater than zero then we are not ready to move onto the next batch
                    objGroup.BaseDataset.Merge(objGroupBatch.BaseDataset)
                Else 'It's OK to move onto the next batch
                    objGroup = objGroupBatch
                End If
            End If

            ' Sorted by ascending ID, so transactions are processed in the order their IDs were
            ' assigned.
            objGroup.ActivateFilter("", "FinancialInterfacesID ASC")
            For Each objItem As FinancialInterface In objGroup
                ' Each item is tried on its own. A failure is logged and the completion check
                ' below still runs for that item.
                Try
                    objItem.ProcessTransaction(True)
                Catch ex As Exception
                    EventLogEntry("Failed to process financial interface transactions: " & ex.ToString, EventLogType.Error)
                End Try
                If Not objItem.IsComplete Then
                    ' Sends one notification per transaction ID once it has been incomplete for
                    ' more than three days. The ID is recorded only when TFNotification returns
                    ' True, so a failed or refused send is tried again on later calls.
                    If _FinancialInterfaceErrorEmails.Contains(objItem.FinancialInterfacesID) = False Then
                        If Date.Now.Subtract(objItem.DateCreated).TotalDays > 3 Then
                            Try
                                Dim objClient As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService()
                                Dim succeeded As Boolean = objClient.TFNotification(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, _
                                                                                    Globals.GlobalSettings.UserOptions.TFSupportEmail, _
                                                                                    "Financial Interface problem at " & Globals.GlobalSettings.Site.Name, _
                                                                                    "Transaction " & objItem.TransactionID & " for financial interface transaction " & objItem.FinancialInterfacesID & _
                                                                                    " has not exported properly in over 3 days")
                                If succeeded Then
                                    _FinancialInterfaceErrorEmails.Add(objItem.FinancialInterfacesID)
                                Else
                                    EventLogEntry("Failed to send financial interfaces error notification. Check server", EventLogType.Error)
                                End If
                            Catch ex As Exception
                                EventLogEntry("Failed to send financial interfaces error notification: " & ex.ToString, EventLogType.Error)
                            End Try
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            EventLogEntry("Error processing financial interface transactions: " & ex.ToString, EventLogType.Error)
        End Try

        'Bond Export
        Try
            'Bond export will take precedence over resident export since bonds will alter resident info.
            If Globals.GlobalSettings.UserOptions.XMLBondExportEnabled Then
                ' With web exports on, the bond export result is not used and no resident XML
                ' export follows.
                If Globals.GlobalSettings.UserOptions.WebExportsEnabled Then
                    Dim blnExported As Boolean = _XMLBondExport.Export
                Else
                    ' The minute-level timestamp plus a GUID in "N" form (32 hex digits, no
                    ' hyphens) keeps the names of two bond files written in the same minute from
                    ' clashing.
                    _XMLBondExport.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.XMLBondExportFolder, _
                        "Bonds_" & Date.Now.ToString("yyyy_MM_dd_HH_mm") & "_" & Guid.NewGuid.ToString("N") & ".xml")
                    Dim blnExported As Object = _XMLBondExport.Export
                    ' The resident XML export follows only while MinuteCounter is below 10 and the
                    ' bond export returned a true value.
                    If MinuteCounter < 10 And blnExported Then
                        'We should be exporting the resident information once every 10 minutes, not every 1 minute
                        'bonds alter the resident information, was causing duplicate resident export info
                        RunResidentXMLExport()
                    End If
                End If
            End If
        Catch ex As Exception
            EventLogEntry("Problem exporting Bonds: " & ex.ToString, EventLogType.Error)
        End Try

        'Resident Export
        If Globals.GlobalSettings.UserOptions.ResidentXMLExportEnabled AndAlso Globals.GlobalSettings.UserOptions.WebExportsEnabled Then
            ' A full export runs when key -1 is present in _InmatesWithRestrictions or six hours
            ' have passed since the last full one. For example, with a last full export at 08:00,
            ' a call at 13:59 (5.98 hours) is differential and a call at 14:00 is full. Every
            ' other call sends a differential export.
            If _InmatesWithRestrictions.ContainsKey(-1) OrElse (DateNow() - Globals.GlobalSettings.UserOptions.LastFullResidentWebExport).TotalHours >= 6 Then
                '#17068 adding type to the collection.
                RunResidentWebExport(LockdownTransfer.ILockdownTransferResidentUploadTypes.Standard, IsDifferential:=False)
                ' The full-export time is reset only on the full path, so differential runs do not
                ' delay the next full one.
                Globals.GlobalSettings.UserOptions.LastFullResidentWebExport = DateNow()
            Else
                RunResidentWebExport(LockdownTransfer.ILockdownTransferResidentUploadTypes.Standard, True)
            End If
        End If

        ' Runs when MinuteCounter is a multiple of 5, including 0, the export path is non-blank,
        ' and both the enabled and fast sync options are on.
        If MinuteCounter Mod 5 = 0 AndAlso Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath.Trim.Length > 0 AndAlso _
                Globals.GlobalSettings.UserOptions.ICSEnforcerEnabled AndAlso Globals.GlobalSettings.UserOptions.ICSEnforcerFastSync Then
            Dim exporter As New ICSEnforcerIO
            exporter.Export(True, Nothing)
        End If

        If Globals.GlobalSettings.UserOptions.CBMCaresResidentExportEnabled Then
            ' Runs only when strictly more than the configured number of minutes has passed since
            ' the last successful export, which is stamped only after Export returns.
            If DateTime.Now.Subtract(Globals.GlobalSettings.UserOptions.CBMCaresLastExport).TotalMinutes > Globals.GlobalSettings.UserOptions.CBMCaresExportFrequency Then
                Dim exporter As New CBMCaresResidentExport
                Try
                    ' The name is the site code, then "Residents", then an MMddyyHHmmss timestamp
                    ' and ".csv", so each run gets its own file.
                    Dim filename As String = Globals.GlobalSettings.UserOptions.CreditCardSiteCode & "Residents" & DateTime.Now.ToString("MMddyyHHmmss") & ".csv"
                    exporter.FileName = System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.CBMCaresResidentExportFolder, filename)
                    exporter.Export()
                    Globals.GlobalSettings.UserOptions.CBMCaresLastExport = DateTime.Now
                Catch ex As Exception
                    EventLogEntry("CBMCares Resident Export Error: " & ex.ToString & vbCrLf & ex.StackTrace, EventLogType.Error)
                End Try
            End If
        End If

        If Globals.GlobalSettings.UserOptions.EliorOutsideInsideExportEnabled Then
            If DateTime.Now.Subtract(Globals.GlobalSettings.UserOptions.EliorOutsideInsideLastExport).TotalMinutes > Globals.GlobalSettings.UserOptions.EliorOutsideInsideExportFrequency Then

                Dim exporter As New EliorOutsideInsideInterfaceExport

                Try
                    ' A fixed name, so every roster export targets the same path, unlike the
                    ' timestamped names used by the other exports.
                    Dim filename As String = "facility_roster.csv"


                    exporter.FileName = System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.EliorOutsideInsideExportFolder, filename)
                    exporter.Export()
                    ' Like the other interval exports, a failure leaves the last-export time
                    ' unchanged, so the export is retried on the next call.
                    Globals.GlobalSettings.UserOptions.EliorOutsideInsideLastExport = DateTime.Now
                Catch ex As Exception
                    EventLogEntry("Elior Resident Export Error: " & ex.ToString & vbCrLf & ex.StackTrace, EventLogType.Error)
                End Try
            End If
        End If

    End Sub

    Private Sub FTPTasks()
        'ICS Phone Time File Send
        Try
            ' The client is created even when the interface is off. It connects only inside the
            ' check below.
            Dim ftp As New Xceed.Ftp.FtpClient
            If Globals.GlobalSettings.UserOptions.PhoneICSPhoneTimeInterface Then
                ftp.Connect(Globals.GlobalSettings.UserOptions.ICSPhoneTimeFTPServer)
                ftp.Login(Globals.GlobalSettings.UserOptions.ICSPhoneTimeFTPUser, Globals.GlobalSettings.UserOptions.ICSPhoneTimeFTPPassword)
                ' Files are uploaded into the remote "xml.in" folder, relative to the login
                ' folder.
                ftp.ChangeCurrentFolder("xml.in")
                Dim diSend As New IO.DirectoryInfo(Globals.GlobalSettings.UserOptions.ICSPhoneTimeExportPath)
                Dim diArchive As New IO.DirectoryInfo(IO.Path.Combine(diSend.FullName, "Archive"))
                If Not diArchive.Exists Then
                    diArchive.Create()
                End If
                ' Each file is sent, then moved to Archive with "." and an MMddyyyyHHmmss stamp
                ' appended. A send error jumps to the outer catch, so that file and any files
                ' after it stay in place for the next call.
                For Each fi As IO.FileInfo In diSend.GetFiles
                    ftp.SendFile(fi.FullName)
                    fi.MoveTo(IO.Path.Combine(diArchive.FullName, fi.Name & "." & Date.Now.ToString("MMddyyyyHHmmss")))
                Next
            End If
        Catch ex As Exception
            EventLogEntry("Error sending ICS Phone Time Files: " & ex.ToString, EventLogType.Error)
        End Try

        ' Outside the Try, so the internet status is updated whether or not the FTP upload ran or
        ' failed.
        Globals.GlobalSettings.UpdateInternetStatus()
    End Sub


End Class
