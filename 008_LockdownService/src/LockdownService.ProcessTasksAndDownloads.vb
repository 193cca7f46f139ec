' Runs one pass of the service's scheduled work, plus helpers that write log4net entries, record
' an interface error and pull files from the remote transfer service. ProcessTasks drives the
' pass: it updates the service, clears the interface error, then calls each interface, posting and
' export task in a fixed order before the time-gated checks. The download methods share one
' pattern: they request content in offset steps, append it to a MemoryStream, and then write it
' through ResolveDownloadPath. Facility, options and database access come from GlobalSettings, and
' database work is bracketed by JoinTransaction with either CommitTransaction or
' RollbackTransaction.
Imports System.ServiceProcess
Imports System.ServiceModel
Imports System.IO
Imports clDatabase
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.OleDb
Imports System.Threading.Thread
Imports System.Environment
Imports libLockdown.ServiceWrappers
Imports libLockdown.FileWriter
Imports libLockdown.Crypto
Imports libLockdown.modMisc
Imports libLockdown.Globals
Imports System.Linq.Enumerable
Imports System.Linq.Queryable
Imports System.Reflection
Imports log4net
Imports libLockdown

Partial Public Class LockdownService
    Inherits System.ServiceProcess.ServiceBase
    ''' <summary>
    ''' Overload for callers with no exception; it forwards Nothing, so no exception text is
    ''' appended.
    ''' </summary>
    Public Sub LogToLog4Net(ByVal Message As String, ByVal Type As EventLogType, Log4NetLog As LogWrapper)
        LogToLog4Net(Message, Type, Log4NetLog, Nothing)
    End Sub
    Public Sub LogToLog4Net(ByVal Message As String, ByVal Type As EventLogType, Log4NetLog As LogWrapper, ex As Exception)
        ' The exception's message goes on a new line after the caller's text. Only Message is
        ' used, so the stack trace is not logged here.
        If Not IsNothing(ex) Then Message += ControlChars.CrLf + ex.Message
        ' When the log4net repository has not been configured, the message is dropped silently and
        ' nothing is written anywhere.
        If LogManager.GetRepository.Configured Then
            ' Both audit types map onto ordinary levels: FailureAudit logs as Error and
            ' SuccessAudit as Info. A type outside these six cases writes nothing.
            Select Case Type
                Case EventLogType.Error
                    Log4NetLog.Error(Message)
                Case EventLogType.Warning
                    Log4NetLog.Warn(Message)
                Case EventLogType.Information
                    Log4NetLog.Info(Message)
                Case EventLogType.FailureAudit
                    Log4NetLog.Error(Message)
                Case EventLogType.SuccessAudit
                    Log4NetLog.Info(Message)
                Case EventLogType.Debug
                    Log4NetLog.Debug(Message)
            End Select
        End If
    End Sub
    Private Sub SetInterfaceError(ByVal Message As String)
        ' A Nothing or empty message clears both settings. Any other text turns the interface
        ' error on and stores the text.
        If Message IsNot Nothing AndAlso Message.Length > 0 Then
            GlobalSettings.UserOptions.InterfaceErrorEnabled() = True
            ' Double quotes are removed before the remaining text passes through EscapeQuotes. For
            ' example, the message Bad "file" is stored as Bad file.
            GlobalSettings.UserOptions.InterfaceErrorMessage() = TextHelpers.EscapeQuotes(Message.Replace("""", ""))
        Else
            GlobalSettings.UserOptions.InterfaceErrorEnabled() = False
            GlobalSettings.UserOptions.InterfaceErrorMessage() = String.Empty
        End If
    End Sub
    Private Sub ProcessTasks()
        ' The update check runs first, so an update can happen before any other task in the pass.
        DoUpdate()
        ' The interface error from the previous pass is cleared here. An error shown afterwards
        ' therefore comes from a task later in this pass.
        SetInterfaceError("")
        AutoProcessCollectCommissary()
        OrderVerificationCreditExport()
        AutoOrderImport()
        OrderVerificationCreditImport()
        PerformLANDAVELImport()
        ProcessPendingInmateReleases()
        PerformTelerusExport()
        PerformWesternUnionExport()
        GetWesternUnionDeposits()
        PerformSmartPodKioskTasks()
        ProcessKioskTransactions()
        FinancialInterfaces()
        AutoPostOrders()
        AutoPostCredits()
        DailyMaintenance()
        TelmateOrderImport()
        RunExports()
        FTPTasks()
        AttemptFileTransfer(False)
        PerformInventoryAdjustmentInterface()
        ProcessIncompletePostings()
        PerformJPayIO()
        PerformJPayV2IO()
        PerformGTLIO()
        CheckForIssuesToDownload()
        CleanUpResidentReleases()
        PendingExports()
        ProcessCorrecTekBillImport()
        ProcessCorrecTekBillImport()
        FinalizeVendingMachineInvoices()
        ' Product import is skipped while BlockOrdering is set, so the product list does not
        ' change during that window.
        If GlobalSettings.UserOptions.BlockOrdering() Then
            EventLogEntry("Importing Products skipped because collect commissary order is posting.", EventLogType.Information)
        Else
            PerformProductImport()
        End If

        Try
            ' The list of sent financial-interface error emails is emptied once more than one day
            ' has passed since the last clear. For example, a clear at 09:00 allows the next clear
            ' after 09:00 on the following day.
            If Date.Now.Subtract(_LastFinancialInterfaceErrorEmailClear).TotalDays > 1 Then
                _FinancialInterfaceErrorEmails.Clear()
                _LastFinancialInterfaceErrorEmailClear = Date.Now
            End If
        Catch ex As Exception
            EventLogEntry("Failed to clear financial interface error email list: " & ex.ToString, EventLogType.Error)
        End Try

        ' The shared collection is read under its SyncRoot. The check and the import therefore run
        ' while that lock is held.
        SyncLock _CreditReasonUpdates.SyncRoot
            ' An entry matching the current facility's LoftsCustomerCode triggers the credit
            ' reason import. Without a match, the pass writes only a debug line.
            If _CreditReasonUpdates.Contains(GlobalSettings.CurrentFacility.LoftsCustomerCode) Then
                GlobalSettings.Log.WriteEntry("Credit Reason Update True")
                LogToLog4Net("Credit Reason Update True", EventLogType.Debug, New LogWrapper(Me.GetType))
                CreditReasonsImport()
            Else
                Debug.WriteLine("No pending credit reason update entry for """ & GlobalSettings.CurrentFacility.LoftsCustomerCode & """")
            End If
        End SyncLock
        ' The window is hours 2 and 3, that is, 02:00 to 03:59. At 01:59 the hour is 1, which
        ' fails the first test, and at 04:00 the hour is 4, which fails the second.
        If (Date.Now.Hour > 1) And (Date.Now.Hour < 4) Then
            If GlobalSettings.UserOptions.CloseResidentsDaily() Then
                ' The close runs only when the stored date is before today, so it happens at most
                ' once per calendar day.
                If Date.Compare(GlobalSettings.UserOptions.LastDailyResidentClose(), Date.Today) < 0 Then
                    'Daily close the day after its turned on as well as in case the service goes down around midnight
                    GlobalSettings.UserOptions.LastDailyResidentClose() = Date.Today 'Do this first so that there can be no infinite loop from the same order
                    ' Every resident entity is marked inactive in one statement, whatever its
                    ' balance or state.
                    GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET IsActive = 0 WHERE EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident)
                End If
            End If
        End If

        ' The settlement is created once the last run time plus the delay is no longer in the
        ' future. For example, a last run at 10:00 with a 60-minute delay becomes due at 11:00 or
        ' later.
        If GlobalSettings.UserOptions.SettlementUseAchSettlements() AndAlso
           GlobalSettings.UserOptions.SettlementUseAutomaticAchSettlements() AndAlso
           Not Date.Compare(GlobalSettings.UserOptions.LastAutoACHSettlementDateTime().AddMinutes(GlobalSettings.UserOptions.AutoACHSettlementsMinutesDelay), modMisc.DateNow) > 0 Then
            'the time for the last automatic ach settlement event plus the time delay is <= to the current date time
            'so a new ach settlement should be auto generated now.
            Dim _AutoAchSettlement As New AutoACHSettlements()
            _AutoAchSettlement.ProcessAutoACHSettlement()
        End If

        ' Account sync runs on every pass while the option is on, and it has no time gate.
        If GlobalSettings.UserOptions.OMSInterfaceEnabled Then
            Dim omsInterface As New OMSInterface()
            omsInterface.SyncAccounts()
        End If

        Try
            ' This call has its own Try, so a failure is logged and ProcessMainStatusQueries still
            ' runs.
            ProcessFailedDBUpdateNotifications()
        Catch ex As Exception
            EventLogEntry("There was a problem processing failed DB Update Notifications " + ControlChars.CrLf + ex.Message, EventLogType.Error)
        End Try
        ProcessMainStatusQueries()
    End Sub

    ''' <summary>
    ''' Stores the photo of each resident that has a matching file, all inside one database
    ''' transaction. Any failure rolls back every update and rethrows to the caller.
    ''' </summary>
    Private Sub ImportResidentPhotos()
        Try
            ' The import runs only when shared folders are not allowed. Otherwise the method does
            ' nothing.
            If Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                GlobalSettings.Database.JoinTransaction()

                Dim txfs = From f In Directory.GetFiles(GlobalSettings.UserOptions.PhotoFolder) Select New IO.FileInfo(f)
                Dim FEL As New FinancialEntityList
                ' Every resident-group entity is loaded once, so each file can be matched in
                ' memory.
                FEL.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
                For Each txf In txfs
                    ' A file counts only when its full name, extension included, is found by
                    ' ByResidentIDString. Files with no matching resident are skipped.
                    If FEL.Find(FinancialEntityList.FindEnum.ByResidentIDString, (txf.Name)) IsNot Nothing Then
                        Using bin = txf.OpenRead()
                            ' The file's UTC write time is passed along with the content.
                            SharedDocument.Update(bin, txf.Name, SharedDocument.FileTypes.PhotoFolder, txf.LastWriteTimeUtc)
                        End Using
                    End If
                Next
                GlobalSettings.Database.CommitTransaction()
            End If
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub GetWesternUnionDeposits()
        Try
            ' The import runs only when both the deposit fund and the fee fund are configured with
            ' IDs above zero.
            If GlobalSettings.UserOptions.WesternUnionFundID > 0 AndAlso GlobalSettings.UserOptions.WesternUnionFeeFundID > 0 Then
                Dim transferSVC As ILockdownTransferSvc = GetLockdownTransfer()
                Dim deposits As LockdownTransfer.ILockdownTransferwsWesternunionDepositResponse = transferSVC.GetWesternUnionDeposits()
                ' An unsuccessful response is thrown as its Message, and the outer handler logs
                ' it.
                If deposits.Success Then
                    Dim WUFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WesternUnionFundID)
                    Dim WFFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WesternUnionFeeFundID)
                    Dim webFee As Long = GlobalSettings.UserOptions.WesternUnionWebFeeAmount

                    ' Each deposit has its own database transaction, so a failure rolls back and
                    ' logs only that deposit. The loop then moves on to the next one.
                    For Each deposit As LockdownTransfer.ILockdownTransferwsWesternUnionDeposit In deposits.Deposits
                        'See if we already added a credit for this transaction.  
                        Dim EL As New FinancialEntityList
                        Dim TL As New TransactionList
                        Dim creditTX As Long = 0
                        Dim feeTx As Long = 0
                        Dim depositFee As Long = webFee
                        Try
                            GlobalSettings.Database.JoinTransaction()
                            EL.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, deposit.ResidentGuid.ToString)
                            If EL.Count > 0 Then
                                Dim Resident As FinancialEntity = EL(0)
                                ' Duplicate check: the deposit's TransactionID, in "N" form (32
                                ' hex digits, no hyphens), is looked up as a check number. If it
                                ' is found, the credit already exists and the deposit is only
                                ' confirmed again.
                                TL.DBFind(True, TransactionList.DBFindEnum.CheckByNumber, deposit.TransactionID.ToString("N"))
                                If TL.Count = 0 Then
                                    If depositFee > 0 Then
                                        ' The fee is capped at the deposit amount and taken out of
                                        ' the credited amount. For example, amount 1000 with fee
                                        ' 300 credits 700 and bills 300. Amount 200 with fee 300
                                        ' credits 0 and bills 200.
                                        If depositFee > deposit.Amount Then depositFee = deposit.Amount
                                        deposit.Amount = deposit.Amount - depositFee
                                    End If
                                    ' The credit stores the TransactionID in "N" form. That is the
                                    ' same value the duplicate check above searches for on later
                                    ' passes.
                                    creditTX = WUFund.BillInternal(Nothing, Resident, deposit.Amount, deposit.DepositorName, Transaction.BillTypeEnum.WesternUnion, 0, 0, Date.Now, Date.Now, deposit.TransactionID.ToString("N"), 0, 0, 0, True, 0, True, True, Nothing, 0)
                                    If depositFee > 0 Then
                                        ' The new credit is reloaded by its returned ID, so the
                                        ' fee can be billed against that credit transaction.
                                        TL.DBFind(True, TransactionList.DBFindEnum.TransactionByID, creditTX)
                                        If TL.Count > 0 Then
                                            Dim WUCreditTransaction As Transaction = TL(0)
                                            feeTx = WUFund.BillInternal(WUCreditTransaction, WFFund, depositFee, "Western Union Web Deposit Fee", Transaction.BillTypeEnum.WesternUnionWebDepositFee, 0, 0, modMisc.DateNow, modMisc.DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                                        Else
                                            ' The thrown exception rolls back the credit just
                                            ' created, so the deposit stays unconfirmed and is
                                            ' fetched again on a later call.
                                            Throw New Exception("Missing Western Union Deposit transaction with TransactionID " & creditTX)
                                        End If
                                    End If
                                    ' Only a nonzero credit ID leads to confirmation. A zero ID is
                                    ' logged and the deposit is left unconfirmed.
                                    If creditTX > 0 Then
                                        transferSVC.ConfirmWesternUnionDeposits(deposit.TransactionID)
                                    Else
                                        EventLogEntry("Western Union Interface: Transaction ID returned was zero", EventLogType.Error)
                                    End If
                                Else
                                    ' The credit already exists, so the deposit is confirmed
                                    ' without being billed again.
                                    transferSVC.ConfirmWesternUnionDeposits(deposit.TransactionID)
                                End If
                            Else
                                ' A deposit whose resident GUID matches no entity is logged but
                                ' not confirmed. The empty transaction is still committed.
                                EventLogEntry("Western Union Interface: Could not find resident with GUID: " & deposit.ResidentGuid.ToString, EventLogType.Error)
                            End If
                            GlobalSettings.Database.CommitTransaction()
                        Catch ex As Exception
                            GlobalSettings.Database.RollbackTransaction()
                            EventLogEntry("Western Union Interface: ", EventLogType.Error, ex)
                        End Try
                    Next
                Else
                    Throw New Exception(deposits.Message)
                End If
            End If
        Catch ex As Exception
            EventLogEntry("Western Union Interface:", EventLogType.Error, ex)
        End Try
    End Sub

    Private Sub CheckForIssuesToDownload()
        Try
            'Get files from lockdowndata. FTP is not an option, the security scheme prohibits it and is a pain.
            'The lockdownData service will allow us to authenticate and chunk. A web service, but can pick up files from the customer's
            'IIS root folder. Authentication/encryption is automatic.
            If GlobalSettings.UserOptions.WebExportsEnabled AndAlso GlobalSettings.UserOptions.IssueExportEnabled AndAlso GlobalSettings.UserOptions.IssueExportPath <> String.Empty Then
                Dim exportPath As New DirectoryInfo(GlobalSettings.UserOptions.IssueExportPath)
                If Not exportPath.Exists Then
                    exportPath.Create()
                End If
                Dim transferSvc As ILockdownTransferSvc = GetLockdownTransfer()
                Dim downloadIssue As LockdownTransfer.ILockdownTransferwsIssueResponse
                ' The offset starts at 0 and grows by 63000 per request (0, 63000, 126000, ...).
                ' Each non-empty block is appended to issueStream.
                Dim issueOffset As Integer = 0
                Dim issueStream As New MemoryStream
                Do
                    downloadIssue = transferSvc.GetIssues(issueOffset)
                    issueOffset += 63000
                    ' When Content is Nothing, the null-conditional comparison gives Nothing,
                    ' which If treats as False, so nothing is copied.
                    If downloadIssue.Content?.Length > 0 Then
                        downloadIssue.Content.CopyTo(issueStream)
                    End If
                Loop While downloadIssue.Success AndAlso downloadIssue.Content IsNot Nothing AndAlso downloadIssue.Content.Length > 0

                If downloadIssue.Success AndAlso downloadIssue.FileName IsNot Nothing Then
                    ' The server-supplied name is resolved through ResolveDownloadPath, so the
                    ' file can only be created inside exportPath.
                    Dim outputFS As New FileStream(ResolveDownloadPath(exportPath, downloadIssue.FileName), IO.FileMode.Create, IO.FileAccess.Write)
                    issueStream.WriteTo(outputFS)
                    issueStream.Close()
                    outputFS.Close()
                End If
            End If
        Catch ex As Exception
            EventLogEntry("Failure checking for issues to download:" & Environment.NewLine & ex.ToString, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads a deposit-info file in offset steps, then writes an encrypted CSV export of
    ''' transactions newer than the stored last TransactionID. That ID acts as a watermark between
    ''' runs.
    ''' </summary>
    Private Sub CheckForDepositInfoToDownload()
        Try
            'Get files from lockdowndata. FTP is not an option, the security scheme prohibits it and is a pain.
            ' The lockdownData service will allow us to authenticate and chunk. A web service, but can pick up files from the customer's
            'IIS root folder. Authentication/encryption is automatic.
            Dim exportPath As New DirectoryInfo(GlobalSettings.UserOptions.LockdownTransferDepositInfoPath)
            If Not exportPath.Exists Then
                exportPath.Create()
            End If
            Dim transferSvc As ILockdownTransferSvc = GetLockdownTransfer()
            Dim downloadFile As LockdownTransfer.ILockdownTransferwsFileResponse
            Dim fileOffset As Integer = 0
            Dim fileStream As New MemoryStream
            Dim asymKey As String = Nothing
            Dim downloadOne As Boolean = False
            Do
                ' asymKey starts as Nothing. After the first block, it carries the FileName from
                ' the previous response, which the service uses to continue the same download.
                downloadFile = transferSvc.GetDepositInfo(fileOffset, GlobalSettings.UserOptions.LockdownTransferDepositInfoTransactionLimit, GlobalSettings.UserOptions.LockdownTransferDepositInfoAsymmetricKey, asymKey)
                fileOffset += 63000
                If downloadFile.Content?.Length > 0 Then
                    downloadFile.Content.CopyTo(fileStream)
                    asymKey = downloadFile.FileName 'Needed for download continuation
                End If
                ' The flag stays set once any response reports more transactions. That blocks the
                ' last-download timestamp update below.
                If downloadFile.Message = "More Transactions" Then downloadOne = True
            Loop While downloadFile.Success AndAlso downloadFile.Content IsNot Nothing AndAlso downloadFile.Content.Length > 0

            If downloadFile.Success AndAlso downloadFile.FileName IsNot Nothing Then
                Dim outputFS As New FileStream(ResolveDownloadPath(exportPath, downloadFile.FileName), IO.FileMode.Create, IO.FileAccess.Write)
                fileStream.WriteTo(outputFS)
                fileStream.Close()
                outputFS.Close()

                ' The timestamp advances only when the server never reported more transactions
                ' during this download.
                If Not downloadOne Then GlobalSettings.UserOptions.LockdownTransferLastDepositInfoDownload = Date.Now
            ElseIf downloadFile.Success Then 'File returned is nothing, ergo all files are downloaded so proceed
                ' A successful response without a file name means nothing remains to fetch, so the
                ' timestamp advances here too.
                GlobalSettings.UserOptions.LockdownTransferLastDepositInfoDownload = Date.Now
            End If

            Dim tl As New TransactionList
            ' Transactions are selected relative to LockdownTransferDepositInfoLastTransactionID,
            ' which is updated at the end of this block.
            tl.DBFind(True, TransactionList.DBFindEnum.WesternUnionOrWebTransfersToConfirm, GlobalSettings.UserOptions.LockdownTransferDepositInfoLastTransactionID)
            If tl.Count > 0 Then
                Dim export As New DepositInfoExport()
                ' A fresh random key/IV string is generated for every export. The AES pair derived
                ' from it encrypts the CSV content.
                Dim keyString As String = GenerateCompletelyRandomKeyIVString()
                Dim keyIV As AESKeyIVPair = KeyIVFromString(keyString)
                ' The key string is encrypted with the configured asymmetric key, and the output
                ' file is named after that result plus ".csv".
                keyString = RSAEncryptTripleDESKeyIV(keyString, GlobalSettings.UserOptions.LockdownTransferDepositInfoAsymmetricKey) & ".csv"
                ' FileName uses UTC in month-day-year-hour-minute-second order. For example,
                ' 2:05:09 PM UTC on 3 July 2024 gives DepositExport_07032024140509.csv.
                export.FileName = "DepositExport_" & Date.UtcNow.ToString("MMddyyyyHHmmss") & ".csv"
                export.RemoteTrans = tl
                Using outputFS As New FileStream(IO.Path.Combine(exportPath.FullName, keyString), IO.FileMode.Create, IO.FileAccess.Write)
                    export.Export(keyIV).WriteTo(outputFS)
                    outputFS.Close()
                End Using
                ' Sorting by TransactionID descending puts the highest ID at index 0, and that ID
                ' becomes the new watermark.
                tl.ActivateFilter("", "TransactionID Desc", DataViewRowState.CurrentRows)
                ' CInt throws OverflowException for an ID above Integer.MaxValue. The outer
                ' handler logs it and the watermark stays unchanged.
                GlobalSettings.UserOptions.LockdownTransferDepositInfoLastTransactionID = CInt(tl(0).TransactionID)
            End If
        Catch ex As Exception
            EventLogEntry("Failure checking for deposit info to download:" & Environment.NewLine & ex.ToString, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads message content in offset steps and writes it to the messages path. It follows the
    ''' same continuation pattern as the deposit-info download.
    ''' </summary>
    Private Sub CheckForMessagesToDownload()
        Try
            'Get files from lockdowndata. FTP is not an option, the security scheme prohibits it and is a pain.
            'The lockdownData service will allow us to authenticate and chunk. A web service, but can pick up files from the customer's
            'IIS root folder. Authentication/encryption is automatic.
            Dim exportPath As New DirectoryInfo(GlobalSettings.UserOptions.LockdownTransferMessagesPath)
            If Not exportPath.Exists Then
                exportPath.Create()
            End If
            Dim transferSvc As ILockdownTransferSvc = GetLockdownTransfer()
            Dim downloadFile As LockdownTransfer.ILockdownTransferwsFileResponse
            Dim fileOffset As Integer = 0
            Dim fileStream As New MemoryStream
            Dim asymKey As String = Nothing
            Dim downloadOne As Boolean = False
            Do
                ' Each call after the first passes the previous response's FileName as the
                ' continuation value.
                downloadFile = transferSvc.GetMessages(fileOffset, GlobalSettings.UserOptions.LockdownTransferMessagesLimit, GlobalSettings.UserOptions.LockdownTransferMessagesAsymmetricKey, asymKey)
                fileOffset += 63000
                If downloadFile.Content?.Length > 0 Then
                    downloadFile.Content.CopyTo(fileStream)
                    asymKey = downloadFile.FileName 'Needed for download continuation
                End If
                ' A "More Messages" response in any round keeps the last-messages timestamp from
                ' advancing.
                If downloadFile.Message = "More Messages" Then downloadOne = True
            Loop While downloadFile.Success AndAlso downloadFile.Content IsNot Nothing AndAlso downloadFile.Content.Length > 0

            If downloadFile.Success AndAlso downloadFile.FileName IsNot Nothing Then
                Dim outputFS As New FileStream(ResolveDownloadPath(exportPath, downloadFile.FileName), IO.FileMode.Create, IO.FileAccess.Write)
                fileStream.WriteTo(outputFS)
                fileStream.Close()
                outputFS.Close()

                ' The timestamp is set only when a file was written and no round reported more
                ' messages.
                If Not downloadOne Then GlobalSettings.UserOptions.LockdownTransferLastMessagesDownload = Date.Now
            End If
        Catch ex As Exception
            EventLogEntry("Failure checking for messages to download:" & Environment.NewLine & ex.ToString, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a server-supplied file name into a full path inside folder, or throws IOException if
    ''' the name resolves anywhere else.
    ''' </summary>
    Private Shared Function ResolveDownloadPath(ByVal folder As DirectoryInfo, ByVal fileName As String) As String
        Dim basePath As String = IO.Path.GetFullPath(folder.FullName)
        ' The trailing separator makes the prefix test match whole folder names. Without it,
        ' C:\exports2\a.csv would pass a StartsWith check against C:\exports.
        If Not basePath.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then basePath &= IO.Path.DirectorySeparatorChar.ToString()
        ' GetFullPath collapses relative segments before the check. For example, base C:\exports\
        ' with a.csv gives C:\exports\a.csv. With ..\a.csv it gives C:\a.csv, which fails the
        ' prefix test.
        Dim target As String = IO.Path.GetFullPath(IO.Path.Combine(basePath, fileName))
        ' The comparison ignores case, so a path that differs from basePath only in letter case
        ' still counts as inside.
        If Not target.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("File name """ & fileName & """ does not resolve to a location inside " & basePath)
        End If
        Return target
    End Function

    Private Sub DoUpdate()
        If GlobalSettings.UserOptions.LockdownAutoUpdatingEnabled Then
            ' The service's own update is handled first. When no update is needed, old versions
            ' are cleaned up instead.
            Dim update As Update = libLockdown.Update.GetUpdater(libLockdown.Update.ProcessTypes.LockdownService)
            If update.UpdateRequired() Then
                update.DoUpdate()
            Else
                update.CleanupOldVersions()
            End If

            ' The GUI process is checked separately and only updated. This branch has no cleanup
            ' step.
            Dim guiUpdate As Update = libLockdown.Update.GetUpdater(libLockdown.Update.ProcessTypes.Lockdown)
            If guiUpdate.UpdateRequired() Then
                guiUpdate.DoUpdate()
            End If
        End If
    End Sub

    Private Sub AutoProcessCollectCommissary()
        Try
            AutoProcessCollectCommissaryLog.Debug("AutoProcessCollectCommissary Entered; CollectCommissaryEnabled = " & GlobalSettings.UserOptions.CollectCommissaryEnabled)
            If GlobalSettings.UserOptions.CollectCommissaryEnabled Then
                Dim AutoPost As AutoPostCalculator
                Dim rl As New RestrictionList
                ' Restrictions are matched on the weekday of modMisc.DateNow and the current
                ' facility.
                rl.dbfind(True, RestrictionList.DBFindEnum.ActivePostingRestrictionsByDayForFacility, modMisc.DateNow.DayOfWeek, GlobalSettings.CurrentFacility.FacilityID)
                AutoProcessCollectCommissaryLog.Debug("Restrictions.Count = " & rl.Count)
                ' More than one restriction for today is treated as an error, since it could
                ' produce several invoices for one posting. The Catch below logs it and nothing is
                ' posted.
                If rl.Count > 1 Then
                    Throw New Exception("Multiple Autoposting restrictions apply to today. This can cause issues with creating multiple invoices for the same posting.")
                ElseIf rl.Count > 0 Then
                    Dim facilities As New FacilityList
                    facilities.DBFind(FacilityList.DBFindEnum.AllActive, 0, True)

                    ' A restriction with FacilityID 0 is accepted only when at most one active
                    ' facility exists.
                    If facilities.Count > 1 AndAlso rl.Item(0).FacilityID = 0 Then
                        Throw New Exception("The restriction " & rl.Item(0).Name & " must have a facility specified in a multi-facility setup.")
                    End If

                    ' The restriction's alternate time, when enabled, replaces the global
                    ' AutoOrderPostingDate time of day. Only the TimeOfDay part of either value is
                    ' used.
                    If rl.Item(0).UseAlternatePostTime Then
                        AutoPost = New AutoPostCalculator(modMisc.DateNow().DayOfWeek, rl.Item(0).AlternatePostTime.TimeOfDay, GlobalSettings.CurrentFacility, Posting.Types.Collect)
                    Else
                        AutoPost = New AutoPostCalculator(modMisc.DateNow().DayOfWeek, GlobalSettings.UserOptions.AutoOrderPostingDate.TimeOfDay, GlobalSettings.CurrentFacility, Posting.Types.Collect)
                    End If
                    AutoProcessCollectCommissaryLog.Debug("AutoPost.IsValidForPost = " & AutoPost.IsValidForPost(Date.Now()))
                    AutoProcessCollectCommissaryLog.Debug("GlobalSettings.UserOptions.ForceCollectPosting = " & GlobalSettings.UserOptions.ForceCollectPosting())

                    ' ForceCollectPosting creates a posting even when the calculator reports that
                    ' now is not a valid post time.
                    If AutoPost.IsValidForPost(modMisc.DateNow) OrElse GlobalSettings.UserOptions.ForceCollectPosting() Then
                        Dim retPosting As Posting = AutoPost.CreatePosting(modMisc.DateNow)
                        AutoProcessCollectCommissaryLog.Debug("Posting Created")
                        If retPosting IsNot Nothing Then
                            ' Both the restriction's PostOnlyItemsWithin flag and the skip-web
                            ' option must be set. The new posting is then moved to
                            ' ReadyForLocalPost and saved.
                            If rl.Item(0).PostOnlyItemsWithin AndAlso GlobalSettings.UserOptions.AutoPostOnlyItemsWithinSkipWeb Then
                                AutoProcessCollectCommissaryLog.Debug("Set Status = ReadyForLocalPost")
                                retPosting.Status = Posting.Statuses.ReadyForLocalPost
                                retPosting.DBUpdate()
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            EventLogEntry("Problem starting collect commissary post process: ", EventLogType.Error, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Advances every incomplete collect posting for the current facility by one AdvancePosting
    ''' call per pass.
    ''' </summary>
    Private Sub ProcessIncompletePostings()
        Try
            If GlobalSettings.UserOptions.CollectCommissaryEnabled Then
                Dim PL As New PostingList
                PL.DBFind(True, PostingList.DBFindEnum.AllIncompleteByFacilityIDAndType, GlobalSettings.CurrentFacility.FacilityID, Posting.Types.Collect)
                AutoProcessCollectCommissaryLog.Debug("ProcessIncompletePostings. Postings to advance: " & PL.Count)
                ' The loop sits inside a single Try, so an exception from one posting stops the
                ' remaining postings until the next pass.
                For Each p As Posting In PL
                    p.AdvancePosting(GlobalSettings.Database, Date.Now, "", "")
                Next
            End If
        Catch ex As Exception
            EventLogEntry("Error processing incomplete postings: ", EventLogType.Error, ex)
        End Try
    End Sub
End Class
