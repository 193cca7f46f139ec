' Runs the service's recurring jobs: a timed Telerus export, kiosk transaction processing with
' SELROLOR text-file import, daily maintenance, pending file uploads, pruning of archive folders
' by age, and posting of unposted preorders. Each job catches and logs its own errors, except that
' some catches are empty and some lookups sit outside a Try. The upload job claims file-transfer
' records in the database and hands each one to the FileTransfer wrapper.
' FileUpload_UploadComplete then receives the outcome. It stores the ID, message and result in the
' _UploadComplete fields before calling UploadSuccess or UploadFailed, which read those fields to
' reload and update the same record.
Imports System.Security.Principal
Imports libLockdown
Imports libLockdown.TransferThreadWrapper

Partial Public Class LockdownService
    Inherits System.ServiceProcess.ServiceBase
#Region " Transfer Code "
#End Region
#Region "Telerus Export"
    ''' <summary>
    ''' Exports only when the interface is enabled, the clock is on a minute divisible by 5, and the
    ''' stored LastTelerusExport is at least 5 seconds in the past. That stored value acts as the
    ''' next allowed run time rather than the time of the last run.
    ''' </summary>
    Private Sub PerformTelerusExport()
#Disable Warning BC42030 ' Variable '_UploadCompleteTransferID' is used before it has been assigned a value. A null reference exception could result at runtime.
        If libLockdown.Globals.GlobalSettings.UserOptions.TelerusInterfaceEnabled = True Then
            If DateTime.Now.AddSeconds(-5) >= libLockdown.Globals.GlobalSettings.UserOptions.LastTelerusExport Then
                Try
                    LogToLog4Net("Mod result of the minute (" & DateTime.Now.Minute.ToString & ") by 5 is: " & (DateTime.Now.Minute Mod 5).ToString, libLockdown.EventLogType.Information, Log4NetLog)
                    LogToLog4Net("Date.now.addseconds(-5) is: " & DateTime.Now.AddSeconds(-5).ToString("MM/dd/yyyy mm:hh:ss") & " and the date stored in Telerus is: " & libLockdown.Globals.GlobalSettings.UserOptions.LastTelerusExport.ToString("MM/dd/yyyy mm:hh:ss"), libLockdown.EventLogType.Information, Log4NetLog)
                    If (DateTime.Now.Minute Mod 5) = 0 AndAlso libLockdown.Globals.GlobalSettings.UserOptions.LastTelerusExport <= DateTime.Now.AddSeconds(-5) Then
                        ' The next allowed time is saved before Export runs, so a failing export
                        ' waits for the next window instead of retrying on every tick. For
                        ' example, with a frequency of 15 and a run at 10:15:02, the value becomes
                        ' 10:30:02, and the next export can happen from 10:30:07 while the minute
                        ' is still 30, otherwise at 10:35 or later.
                        libLockdown.Globals.GlobalSettings.UserOptions.LastTelerusExport = DateTime.Now.AddMinutes(libLockdown.Globals.GlobalSettings.UserOptions.TelerusOutputFrequency)
                        Dim TelerusExport As New libLockdown.TelerusExport
                        TelerusExport.Export()
                    End If
                Catch ex As Exception
                    ' Exceptions from the export are logged here and never reach the caller.
                    EventLogEntry("Telerus Interface Error: " & ex.ToString & vbCrLf & ex.StackTrace, libLockdown.EventLogType.Error)
                End Try
            End If
        End If
#Enable Warning BC42030 ' Variable '_UploadCompleteTransferID' is used before it has been assigned a value. A null reference exception could result at runtime.
    End Sub
#End Region
#Region " Process Kiosk Transactions "
    Private Sub ProcessKioskTransactions()
        Try

            ' A failure in processing or export is logged, and the SELROLOR import below still
            ' runs.
            libLockdown.KioskTransaction.ProcessKioskTransactions()
            ' Export runs only if processing did not throw, because both calls share this Try.
            libLockdown.KioskTransaction.ExportKioskTransactions()
        Catch ex As Exception
            EventLogEntry("Failed to process kiosk transactions: " & ex.Message, libLockdown.EventLogType.Error)
        End Try
        If libLockdown.Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then
            ' The SELROLOR file import is skipped entirely in SDDOCATM mode.
            If libLockdown.Globals.GlobalSettings.UserOptions.SDDOCATMMode = False Then
                Try
                    ' The folder comes from settings. If it does not exist, the import is silently
                    ' skipped for this pass.
                    Dim SelrolorInfo As New IO.DirectoryInfo(libLockdown.Globals.GlobalSettings.UserOptions.SELROLORKioskTranFolder)
                    If SelrolorInfo.Exists Then

                        ' Only .txt files directly in the folder are picked up. The Archive and
                        ' Failures subfolders are not scanned, so files moved there are never
                        ' imported again.
                        For Each f As IO.FileInfo In SelrolorInfo.GetFiles("*.txt")
                            Try
                                Dim SELROLORKiosk As New libLockdown.SELROLORKioskTransactionIO
                                SELROLORKiosk.FileName = f.FullName
                                ' NoLock is passed so the import does not take a file lock, which
                                ' leaves the file free for the copy, delete or move that follows.
                                SELROLORKiosk.Import(libLockdown.TFFileIOBase.FileLockParameters.NoLock)
                                'Need to check existence first AFTER CALLING IMPORT     
                                If f.Exists Then


                                    ' The archive copy keeps the original name with a
                                    ' MMddyyyyHHmmss timestamp appended after the extension. The
                                    ' copy overwrites an existing file, and the source is deleted
                                    ' only once the copy has succeeded.
                                    If IO.Directory.Exists(IO.Path.Combine(SelrolorInfo.FullName, "Archive")) = False Then IO.Directory.CreateDirectory(IO.Path.Combine(SelrolorInfo.FullName, "Archive"))
                                    f.CopyTo(IO.Path.Combine(SelrolorInfo.FullName, "Archive/" & f.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                    f.Delete()
                                End If
                            Catch ex As Exception
                                ' Failing file names are appended to this setting, one per line,
                                ' and accumulate across passes because nothing here clears it.
                                libLockdown.Globals.GlobalSettings.UserOptions.SELROLORKioskTransactionImportError = libLockdown.Globals.GlobalSettings.UserOptions.SELROLORKioskTransactionImportError & f.Name & vbCrLf
                                Try
                                    ' A failed file is moved to Failures. If the move throws, for
                                    ' example because Failures already holds a file of that name,
                                    ' the error is swallowed and the file stays in place, so the
                                    ' next pass imports it again.
                                    If f.Exists Then
                                        If IO.Directory.Exists(IO.Path.Combine(SelrolorInfo.FullName, "Failures")) = False Then IO.Directory.CreateDirectory(IO.Path.Combine(SelrolorInfo.FullName, "Failures"))
                                        f.MoveTo(IO.Path.Combine(SelrolorInfo.FullName, "Failures/" & f.Name))
                                    End If
                                Catch eFileExceptions As Exception
                                End Try
                                ' The logged message is the import exception, not any error from
                                ' the move.
                                EventLogEntry("Problem deleting file: " & f.FullName & vbCrLf & ex.Message, libLockdown.EventLogType.Error)
                            End Try
                        Next
                    End If
                Catch ex As Exception
                    ' Reached for errors outside the per-file handler, such as failing to list the
                    ' folder. Files not yet visited wait for the next pass.
                    EventLogEntry("Problem importing Kiosk Transaction: " & vbCrLf & ex.Message, libLockdown.EventLogType.Error)
                End Try
            End If
        End If
    End Sub
#End Region
#Region " Daily Maintenance "
    ''' <summary>
    ''' Start returns a string of accumulated errors, where an empty string means success. A Nothing
    ''' result would throw on Length and be logged by the catch below as a failure.
    ''' </summary>
    Private Sub DailyMaintenance()
        Try
            Dim DM As New libLockdown.DailyMaintence
            Dim Errors As String = ""
            Errors = DM.Start(False)
            If Errors.Length > 0 Then
                EventLogEntry("Errors during daily maintenance: " & Errors, libLockdown.EventLogType.Error)
            End If
        Catch ex As Exception
            EventLogEntry("Failed to process daily maintenance: " & ex.Message, libLockdown.EventLogType.Error)
        End Try
    End Sub
#End Region
#Region " Pending Transfers "
    Private Sub TransferPendingFiles()
        ' This is a process-wide setting. It is only ever switched off here, so it stays off for
        ' every later request in the service.
        If Globals.GlobalSettings.UserOptions.FileTransferDisable100Continue Then
            System.Net.ServicePointManager.Expect100Continue = False
        End If
        ' Any exception ends the whole batch silently. Records already claimed stay Transferring
        ' and become eligible again through the timeout rules below.
        Try

            Dim FileTransfers As New libLockdown.FileTransferList
            Dim NextTransfer As libLockdown.FileTransfer
            Dim WebServiceTransferType As WebServices.FileTransferType
            ' A warehouse uploads to sites, and any other installation uploads from its site. The
            ' chosen direction is passed to every upload in this batch.
            If (Globals.GlobalSettings.UserOptions.IsWarehouse) Then
                WebServiceTransferType = (WebServices.FileTransferType.UploadToSite)
            Else
                WebServiceTransferType = (WebServices.FileTransferType.UploadFromSite)
            End If
            ' The candidates are the records that DBFind returns for the Top100PendingTransferring
            ' query. The loop below decides which of them to take.
            FileTransfers.DBFind(True, libLockdown.FileTransferList.DBFindEnum.Top100PendingTransferring, 0)
            If FileTransfers.Count > 0 Then
                For Each ft As libLockdown.FileTransfer In FileTransfers
                    NextTransfer = Nothing
                    ' A Transferring transfer claimed by this station within the last 5 minutes is
                    ' left alone. Pending transfers are taken. Another station's Transferring
                    ' transfer can be taken after 5 minutes. Any Transferring transfer, this
                    ' station's included, is taken after 6.5 minutes. For a claim made at 10:00:00, another station's
                    ' record is free from 10:05:00 and this station's own from 10:06:30.
                    If ft.StationName.Trim = Globals.GlobalSettings.Station.Name.Trim And ft.Type = libLockdown.FileTransfer.FileTransferType.Transferring And DateTime.Now.Subtract(New TimeSpan(0, 5, 0)) <= ft.TransferTime Then
                        'This station is already processing this transfer.
                        'Skip. 
                    ElseIf ft.Type = libLockdown.FileTransfer.FileTransferType.Pending Then
                        ' A Pending record is always taken, whichever station created it.
                        NextTransfer = ft
                    ElseIf ft.Type = libLockdown.FileTransfer.FileTransferType.Transferring And ft.StationName.Trim <> Globals.GlobalSettings.Station.Name.Trim And DateTime.Now.Subtract(New TimeSpan(0, 5, 0)) > ft.TransferTime Then
                        'Use this as  an uncompleted transfer. It's been over 5 minutes.
                        NextTransfer = ft
                    ElseIf ft.Type = libLockdown.FileTransfer.FileTransferType.Transferring And DateTime.Now.Subtract(New TimeSpan(0, 6, 30)) > ft.TransferTime Then
                        'If a pending transfer is almost 7 minutes old it must be stuck so use it. 
                        'This should rarely happen but maybe when the transfer engine is misbehaving.
                        NextTransfer = ft
                    End If

                    If NextTransfer IsNot Nothing Then
                        ' Marking the record Transferring with this station, user and time and saving
                        ' it with DBUpdate makes the claim visible to other stations before the
                        ' transfer starts.
                        NextTransfer.Type = libLockdown.FileTransfer.FileTransferType.Transferring
                        NextTransfer.TransferTime = DateTime.Now
                        NextTransfer.UserID = Globals.GlobalSettings.CurrentUser.UserID
                        NextTransfer.StationName = Globals.GlobalSettings.Station.Name
                        Try
                            NextTransfer.WindowsUser = WindowsIdentity.GetCurrent.Name
                        Catch

                        End Try
                        ' DBUpdate saves the list's changed rows, so the claim is stored before
                        ' the upload starts.
                        FileTransfers.DBUpdate()
                        Dim CurrentFullPath As String = NextTransfer.FileName
                        ' A path starting with a single backslash is treated as relative to the
                        ' shared folder. For example, "\Exports\a.zip" becomes SharedFolder
                        ' combined with "Exports\a.zip". Paths starting with "\\" and all other
                        ' paths are used unchanged.
                        If (Not CurrentFullPath.StartsWith("\\") AndAlso CurrentFullPath.StartsWith("\")) Then
                            CurrentFullPath = IO.Path.Combine(Globals.GlobalSettings.StationConfig.SharedFolder, CurrentFullPath.Substring(1))
                        End If
                        LogToLog4Net("Trying to transfer file...", libLockdown.EventLogType.Information, Log4NetLog)


                        ' With webservice transfer enabled, the record's own WebPackEmailCode and
                        ' WebserviceFileTransfer are passed. Otherwise the facility's
                        ' EmailSiteCode and the facility flag are passed in those positions. The
                        ' FileTransferID is passed in both branches so the completion event can
                        ' name the record.
                        If (Globals.GlobalSettings.CurrentFacility.UserOptions.WebserviceFileTransferEnabled = True) Then

                            FileTransfer = New TransferThreadWrapper(Globals.GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode, Globals.GlobalSettings.UserOptions.LockdownTransferEndpoint, Globals.GlobalSettings.CurrentFacility.UserOptions.LockdownTransferAccessToken, NextTransfer.WebPackEmailCode, NextTransfer.WebserviceFileTransfer, Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode, Globals.GlobalSettings.UserOptions.CustomerSitePassword, Globals.GlobalSettings.UserOptions.WarehouseCode, Globals.GlobalSettings.UserOptions.WarehousePassword, Globals.GlobalSettings.UserOptions.WebServiceEndpoint, Globals.GlobalSettings.StationConfig.SiteFolder)
                            FileTransfer.PrepFileUpload(Globals.GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode, Globals.GlobalSettings.UserOptions.LockdownTransferEndpoint, Globals.GlobalSettings.CurrentFacility.UserOptions.LockdownTransferAccessToken, NextTransfer.WebPackEmailCode, NextTransfer.WebserviceFileTransfer, Globals.GlobalSettings.UserOptions.WarehouseCode, Globals.GlobalSettings.UserOptions.WarehousePassword, Globals.GlobalSettings.UserOptions.CustomerSitePassword, NextTransfer.SiteCode, CurrentFullPath, Globals.GlobalSettings.UserOptions.WebServiceEndpoint, WebServiceTransferType, NextTransfer.FileTransferID)

                        Else
                            FileTransfer = New TransferThreadWrapper(Globals.GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode, Globals.GlobalSettings.UserOptions.LockdownTransferEndpoint, Globals.GlobalSettings.CurrentFacility.UserOptions.LockdownTransferAccessToken, Globals.GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode, Globals.GlobalSettings.CurrentFacility.UserOptions.WebserviceFileTransferEnabled, Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode, Globals.GlobalSettings.UserOptions.CustomerSitePassword, Globals.GlobalSettings.UserOptions.WarehouseCode, Globals.GlobalSettings.UserOptions.WarehousePassword, Globals.GlobalSettings.UserOptions.WebServiceEndpoint, Globals.GlobalSettings.StationConfig.SiteFolder)
                            FileTransfer.PrepFileUpload(Globals.GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode, Globals.GlobalSettings.UserOptions.LockdownTransferEndpoint, Globals.GlobalSettings.CurrentFacility.UserOptions.LockdownTransferAccessToken, Globals.GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode, Globals.GlobalSettings.CurrentFacility.UserOptions.WebserviceFileTransferEnabled, Globals.GlobalSettings.UserOptions.WarehouseCode, Globals.GlobalSettings.UserOptions.WarehousePassword, Globals.GlobalSettings.UserOptions.CustomerSitePassword, NextTransfer.SiteCode, CurrentFullPath, Globals.GlobalSettings.UserOptions.WebServiceEndpoint, WebServiceTransferType, NextTransfer.FileTransferID)
                        End If
                        ' Starts the upload. The outcome arrives through the UploadComplete event
                        ' handled by FileUpload_UploadComplete.
                        FileTransfer.FileUpload(Nothing)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The three fields must be assigned before UploadSuccess or UploadFailed runs, because those
    ''' methods take the record ID, message and result only from these fields.
    ''' </summary>
    Private Sub FileUpload_UploadComplete(ByVal Success As Boolean, ByVal Message As String, ByVal TransferID As Integer, ByVal UploadResult As WebServices.TransferReturn) Handles FileTransfer.UploadComplete
        LogToLog4Net("Upload completed with Success(" & Success.ToString & "), TransferID(" & TransferID.ToString & ")", libLockdown.EventLogType.Information, Log4NetLog)
        _UploadCompleteTransferID = TransferID
        _UploadCompleteMessage = Message
        _UploadCompleteResult = UploadResult
        If Success Then
            ' LastTransferDate is advanced only for successful uploads.
            libLockdown.Globals.GlobalSettings.SiteOptions.LastTransferDate = DateTime.Now
            LogToLog4Net("Success", libLockdown.EventLogType.Information, Log4NetLog)
            UploadSuccess()
        Else
            LogToLog4Net("Failure", libLockdown.EventLogType.Information, Log4NetLog)
            UploadFailed()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the record by the stored ID and marks it Complete with the returned message. The
    ''' DBFind call sits outside the Try, so a database error there goes back to the event handler.
    ''' </summary>
    Private Sub UploadSuccess()
        Dim FileTransfers As New libLockdown.FileTransferList
        FileTransfers.DBFind(True, libLockdown.FileTransferList.DBFindEnum.ByID, _UploadCompleteTransferID)
        Try
            If FileTransfers.Count > 0 Then
                FileTransfers(0).Type = libLockdown.FileTransfer.FileTransferType.Complete
                FileTransfers(0).Message = _UploadCompleteMessage
                FileTransfers.DBUpdate()
            Else
                EventLogEntry("File transfer not found. ", libLockdown.EventLogType.Error)
            End If
        Catch ex As Exception
            EventLogEntry("File transfer error in UploadSuccess: " & ex.Message, libLockdown.EventLogType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the record by the stored ID. If it is not found, nothing is updated or logged.
    ''' </summary>
    Private Sub UploadFailed()
        Dim FileTransfers As New libLockdown.FileTransferList
        FileTransfers.DBFind(True, libLockdown.FileTransferList.DBFindEnum.ByID, _UploadCompleteTransferID)
        Try
            If FileTransfers.Count > 0 Then
                With FileTransfers(0)
                    ' A BadFileName result fails the record at once, with no retries.
                    If _UploadCompleteResult = libLockdown.WebServices.TransferReturn.BadFileName Then
                        .Type = libLockdown.FileTransfer.FileTransferType.Failed
                        .Message = "File does not exist."
                    Else
                        ' Other failures keep the record's current type and add a retry, so the
                        ' timeout rules in TransferPendingFiles pick it up again. Retries go 0, 1,
                        ' 2 to 1, 2, 3, and the failure after that one marks the record Failed.
                        If .Retries < 3 Then
                            .Retries += 1
                        Else
                            .Type = libLockdown.FileTransfer.FileTransferType.Failed
                        End If
                        .Message = _UploadCompleteMessage
                    End If
                End With
                FileTransfers.DBUpdate()
            End If
        Catch ex As Exception
            EventLogEntry("File transfer error in UploadFailure: " & ex.Message, libLockdown.EventLogType.Error)
        End Try
    End Sub
#End Region
#Region " Flush Archive "
    ''' <summary>
    ''' Deletes files directly inside BaseDirectory\ArchiveName whose creation time is more than
    ''' MaxDaysToStore whole days ago. With 30, a file 30 days and 23 hours old is kept, because
    ''' Days is 30, which is not above 30. Every error is swallowed, including a missing or
    ''' unreadable folder and files that cannot be deleted.
    ''' </summary>
    Private Sub FlushArchive(ByVal BaseDirectory As IO.DirectoryInfo, ByVal ArchiveName As String, ByVal MaxDaysToStore As Integer)
        Try
            Dim ArchiveFolder As New IO.DirectoryInfo(IO.Path.Combine(BaseDirectory.FullName, ArchiveName))
            If ArchiveFolder.Exists Then
                For Each f As IO.FileInfo In ArchiveFolder.GetFiles("*.*")
                    If DateTime.Now.Subtract(f.CreationTime).Days > MaxDaysToStore Then
                        Try
                            f.Delete()
                        Catch ex As Exception

                        End Try
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "Post Orders"
    ''' <summary>
    ''' The four flags are fixed here and passed to InvoiceAllOrders in the positions shown,
    ''' whatever the restriction is.
    ''' </summary>
    Public Sub PostOrders(Restriction As Restriction)
        Dim PostCommIfBalanceGoesBelowZero As Boolean = False
        Dim PostOnIndigentIfNoFunds As Boolean = False
        Dim ChargeFees As Boolean = True
        Dim AllowNegativeBalance As Boolean = True

        Dim DefaultSaleEntityID As FinancialEntity
        ' Finds the site fund whose EntityID matches the default sale setting. The loop variable
        ' is declared outside the loop, so with no match it keeps the last fund visited. With no
        ' funds at all it stays Nothing, and the lookup below throws outside the Try.
        For Each DefaultSaleEntityID In Globals.GlobalSettings.SiteFunds
            If DefaultSaleEntityID.EntityID = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID Then
                Exit For
            End If
        Next

        Dim IndigentEntityID As FinancialEntity
        For Each IndigentEntityID In Globals.GlobalSettings.SiteFunds
            If IndigentEntityID.EntityID = Globals.GlobalSettings.UserOptions.IndigentSalesEntityID Then
                Exit For
            End If
        Next

        Dim prList As New PreorderList
        ' Loads unposted preorders for the default sale entity and the onsite customer. Posting is
        ' skipped entirely when there are none.
        prList.DBFindUnpostedPreorders(DefaultSaleEntityID.EntityID, Globals.GlobalSettings.UserOptions.OnsiteCustomerID)
        If prList.Count < 1 Then
            Exit Sub
        End If

        Try
            ' The search window runs from one month ago to one day ahead of now.
            Dim Tomorrow As Date = Now.AddDays(1)
            Dim LastFirstCommOrder As Date = Now.AddMonths(-1)
            Dim ttlist As New TransactionList
            If Globals.GlobalSettings.UserOptions.ImmediatelyPrintOnSiteCommissary Then
                ttlist.DBFind(TransactionList.DBFindEnum.FindLastFirstComm, 0, 0, LastFirstCommOrder, Tomorrow)
                If ttlist.Count > 0 Then
                    ' Sorting by DatePosted descending makes element 0 the latest posting, so a
                    ' posting at 09:15:00 yields 09:15:10. The filter is removed again once the
                    ' value has been read.
                    ttlist.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
                    LastFirstCommOrder = ttlist(0).DatePosted.AddSeconds(10)
                    ttlist.DeactivateFilter()
                End If
            End If


            ' Restriction goes into different argument positions. With SELROLOR it goes into both,
            ' without SELROLOR only the last, and when the within-items setting is off only the
            ' second-to-last.
            If Globals.GlobalSettings.UserOptions.AutoPostOnlyItemsWithin AndAlso Restriction.PostOnlyItemsWithin Then
                If Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then
                    'Track all posted restrictions on this Preorder List
                    'Every time a new restriction is found then build Zbatch and export from Webservice
                    FinancialEntity.InvoiceAllOrders(Globals.GlobalSettings.Database, "", False, DateTime.Now, DateTime.Now, True, AllowNegativeBalance, ChargeFees, PostCommIfBalanceGoesBelowZero, PostOnIndigentIfNoFunds, Restriction, Restriction)
                Else
                    'Export from Webservice
                    FinancialEntity.InvoiceAllOrders(Globals.GlobalSettings.Database, "", False, DateTime.Now, DateTime.Now, True, AllowNegativeBalance, ChargeFees, PostCommIfBalanceGoesBelowZero, PostOnIndigentIfNoFunds, Nothing, Restriction)
                End If
            Else
                FinancialEntity.InvoiceAllOrders(Globals.GlobalSettings.Database, "", False, DateTime.Now, DateTime.Now, True, AllowNegativeBalance, ChargeFees, PostCommIfBalanceGoesBelowZero, PostOnIndigentIfNoFunds, Restriction, Nothing)
            End If
        Catch ex As Exception
            ' The full exception text, including the stack trace, is logged, and the caller is not
            ' told that posting failed.
            EventLogEntry(ex.ToString, EventLogType.Error)
        Finally

        End Try
    End Sub
#End Region

End Class
