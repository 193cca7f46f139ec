' Runs one pass of the service's scheduled money work. First it settles debit card combo
' transactions that are at least ten minutes old. Next it writes the positive pay file for the one
' configured bank format once that day's export time has passed, and moves the stored export time
' forward. Last, it sweeps each enabled import folder for order, billing, deposit, settlement,
' ACH, kiosk and reconciliation files, and moves each file to Archive or Failures or deletes it.
' The sections share state only through GlobalSettings.UserOptions, which they read as switches
' and write back as the next export time, the last imported file name and the error text.
Imports libLockdown
Imports clDatabase
Imports System.IO
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Xml
Imports System.Security.AccessControl

Partial Public Class LockdownService
    Inherits System.ServiceProcess.ServiceBase

#Region " Interfaces "

    ''' <summary>
    ''' The sections run in a fixed order and do not depend on each other's results. Most import
    ''' sections catch and log their own errors. The positive pay blocks, however, have no local
    ''' handler, so an exception from a query or an export leaves this method and none of the import
    ''' sections below it run on that pass. Because every step is gated by a setting or a time
    ''' check, calling this method again with no new files and no due export does nothing visible.
    ''' </summary>
    Private Sub FinancialInterfaces()

        'Debit Card Combo Transactions
        Try
            ' All three options must hold: debit cards on, work-release debit on and demo mode
            ' off. Any exception in this section that is not caught inside the loop, such as one
            ' from the list query or the bank account lookup, reaches the outer Try and is
            ' swallowed. The positive pay work below still runs.
            If GlobalSettings.UserOptions.DebitCardsEnabled AndAlso GlobalSettings.UserOptions.DebitWorkReleaseEnabled AndAlso Not GlobalSettings.UserOptions.DebitDemoMode Then
                'We get a list of all Debit card combo transactions that have not cleared.
                Dim tlDebitCardCombos As New TransactionList
                ' Loads only combo transactions of the debit card combo type. The filter that
                ' follows then narrows the list to rows still uncleared.
                tlDebitCardCombos.DBFind(True, TransactionList.DBFindEnum.ComboTransactionsByComboType, Transaction.ComboTypeEnum.DebitCardCombo)
                ' IsCleared=0 keeps combos whose clearing has not been recorded. A combo that has
                ' already cleared is never transferred again on a later pass.
                tlDebitCardCombos.ActivateFilter("IsCleared=0", "", DataViewRowState.CurrentRows)
                ' The detail rows are loaded before the loop because the eligibility test reads
                ' Detail.RemoteLoadTransID on each transaction.
                tlDebitCardCombos.LoadDetailList()
                'We check each transaction and if the 10 minute threshhold has been
                'reached, we process the combo.
                For Each tDebitCard As Transaction In tlDebitCardCombos
                    ' DoFunds is set on both branches so that every combo gets a definite yes or
                    ' no on each iteration.
                    Dim DoFunds As Boolean
                    ' A combo qualifies only when it has a remote load ID and at least ten minutes
                    ' have passed since it was posted. For example, a combo posted at 09:00 gives
                    ' AddMinutes(10) = 09:10. A pass at 09:09 skips it and any pass from 09:10 on
                    ' goes ahead. An empty RemoteLoadTransID keeps a combo waiting however old it
                    ' is.
                    If tDebitCard.Detail.RemoteLoadTransID <> "" AndAlso tDebitCard.DatePosted.AddMinutes(10) <= Date.Now Then
                        ' Even a qualifying combo is skipped when its bank account is flagged
                        ' ACH-only. This lookup sits outside the inner Try. An exception here ends
                        ' the whole loop for this pass, and the remaining combos wait for the next
                        ' pass.
                        DoFunds = Not GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, tDebitCard.BankAccountID).ACHOnly
                    Else
                        DoFunds = False
                    End If
                    If DoFunds Then
                        Try
                            ' The transfer is stamped with the current time and wrapped in its own
                            ' Try. A failing combo therefore logs an error and sends the support
                            ' email with its TransactionID, and the loop moves on to the next
                            ' combo.
                            tDebitCard.RunWRAchFundsTransfer(Date.Now)
                        Catch ex As Exception
                            ' Only the exception message is logged here. The email then carries
                            ' the transaction ID so the failed combo can be traced.
                            EventLogEntry(ex.Message, EventLogType.Error)
                            'if there is a problem, email a notification.
                            EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail, "Work Release Debit Card Combo Failed", "Money has been moved, but the billing in Lockdown has failed. Combo transaction ID is " & tDebitCard.TransactionID & ".", False, "")
                        End Try
                    End If
                Next
            End If
        Catch ex As Exception
            'ignore errors
        End Try

        'Set the Positive Pay Export Time for the next day
        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            ' Every positive pay block below follows one pattern: check that now is past
            ' PositivePayExportTime, check the configured format, fetch checks, export, and then
            ' move the export time forward. Only the block whose format equals PositivePayFormat
            ' acts. This format uses the unsent-checks query limited to a one-day window.
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.BOA Then
                Dim pp As New PositivePayBankOfAmerica
                Dim TransactionList As New TransactionList
                ' The window runs from one day before the stored export time up to the export time
                ' itself. With a stored time of 17:00 today, the query covers yesterday 17:00
                ' through today 17:00. The two zero arguments are passed by position ahead of the
                ' two window dates.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPUnsent, 0, CLng(0), GlobalSettings.UserOptions.PositivePayExportTime.AddDays(-1), GlobalSettings.UserOptions.PositivePayExportTime)

                ' The export runs even when the list is empty. Unlike many later blocks, there is
                ' no Count test here.
                pp.Checks = TransactionList
                pp.Export()
                ' The stored time moves forward by exactly one day, not to tomorrow. If the time
                ' was 17:00 three days ago, this pass moves it to 17:00 two days ago. Now is still
                ' past it, so the next pass exports again with the next 24-hour window. Missed
                ' days are caught up one per pass.
                If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
                    GlobalSettings.UserOptions.PositivePayExportTime = GlobalSettings.UserOptions.PositivePayExportTime.AddDays(1)
                End If
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.UMB Then
                Dim pp As New UMBPositivePay
                Dim TransactionList As New TransactionList
                ' This format selects checks by the cash drawer's bank account instead of a date
                ' window. Which checks come back depends entirely on that query.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                pp.Checks = TransactionList
                ' The export runs without a Count test, so an empty list still reaches Export.
                pp.Export()
                ' The new value is tomorrow's date with the old hour, minute and second. Missed
                ' days are skipped, not caught up. If the stored time was 17:00 three days ago and
                ' this pass runs at 08:00 today, the new value is 17:00 tomorrow, so today's 17:00
                ' slot never fires.
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.SunTrust Then
                Dim pp As New PositivePaySunTrust
                Dim pp2 As New PositivePaySunTrustReport
                Dim TransactionList As New TransactionList
                ' This format writes two outputs from one query: a file and a report. Both use the
                ' same no-negative query over the one-day window that ends at the stored export
                ' time.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPNoNegative, 0, CLng(0), GlobalSettings.UserOptions.PositivePayExportTime.AddDays(-1), GlobalSettings.UserOptions.PositivePayExportTime)
                pp.Checks = TransactionList
                pp.Export()
                ' The report reuses the same list object as the file, so both see exactly the same
                ' checks.
                pp2.Checks = TransactionList
                pp2.Export()

                ' Both outputs are written before the time advances. If either export throws, the
                ' time stays put and the pair is tried again on the next pass.
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.RBC Then
                Dim pp As New PositivePayRBC
                Dim TransactionList As New TransactionList
                ' Same cash drawer query as above. The difference is the Count test that follows.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                ' With no checks, no file is written, but the export time below still advances. An
                ' empty day is therefore not retried.
                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                ' The time is rebuilt from tomorrow's date whether or not anything was exported.
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.FNBPA Then
                Dim pp As New PositivePayFNBPA
                Dim TransactionList As New TransactionList
                ' Cash drawer query again. The output location comes from the export class itself,
                ' since no FileName is set in this block.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.FNBID Then
                Dim pp As New PositivePayFNBID
                Dim TransactionList As New TransactionList
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                ' The file goes to the site folder as PPF_ followed by MMddyyyy digits and .txt.
                ' The name has date-only resolution, so two exports on one day target the same
                ' path. The name is set before the Count test but is only used when Export runs.
                pp.FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "PPF_" & Date.Now.ToString("MMddyyyy") & ".txt")
                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        'Wells Garderio Positive Pay must be an hourly export vs daily export
        If (Date.Now > GlobalSettings.UserOptions.PositivePayExportTime OrElse Date.Now > GlobalSettings.UserOptions.LastAutoPositivePayExportTime.AddMinutes(GlobalSettings.UserOptions.PositivePayExportFrequencyMinutes)) AndAlso GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.WellsGarderio Then
            ' This block runs when either the daily time has passed or
            ' PositivePayExportFrequencyMinutes have gone by since the last automatic run. The
            ' format test applies to both cases. For example, with the last run at 14:00 and a
            ' frequency of 60, a pass at 15:01 exports even if the daily time is still hours away.
            Dim pp As New PositivePayWellsGarderio
            Dim TransactionList As New TransactionList
            ' An empty export folder option falls back to the site folder. VB string equality also
            ' treats Nothing as equal to String.Empty, so an unset value takes the same fallback.
            Dim strExportFolder As String = GlobalSettings.UserOptions.PositivePayExportFolder
            If strExportFolder = String.Empty Then
                strExportFolder = GlobalSettings.StationConfig.SiteFolder
            End If
            TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
            ' The name carries a timestamp down to the second, so each run in the frequency cycle
            ' writes a new file instead of overwriting the previous one.
            pp.FileName = Path.Combine(strExportFolder, "WellsGarderioPositivePay" & Date.Now.ToString("MMddyyyyHHmmss") & ".txt")
            If TransactionList.Count > 0 Then
                pp.Checks = TransactionList
                pp.Export()
            End If
            ' Both clocks are reset: the daily time moves to tomorrow's slot and the last-run time
            ' becomes now. The next frequency-driven run therefore counts from this pass, not from
            ' the previous schedule.
            GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            ' Because the daily time has just moved to tomorrow, only the frequency half of the
            ' condition can fire again today.
            GlobalSettings.UserOptions.LastAutoPositivePayExportTime = Date.Now
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            ' Two format values share this block and differ only in the class created.
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.USBank Or GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.USBankCSV Then
                ' The variable is typed as the base class. Assigning the CSV class to it compiles
                ' only because that class derives from PositivePayUSBank.
                Dim pp As PositivePayUSBank
                If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.USBank Then
                    pp = New PositivePayUSBank
                Else
                    pp = New PositivePayUSBankCSV
                End If

                Dim TransactionList As New TransactionList
                Dim strExportFolder As String = GlobalSettings.UserOptions.PositivePayExportFolder
                If strExportFolder = String.Empty Then
                    strExportFolder = GlobalSettings.StationConfig.SiteFolder
                End If
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                ' Both variants get a .csv name with date-only resolution, so a second export on
                ' the same day targets the same path.
                pp.FileName = Path.Combine(strExportFolder, "USBank" & Date.Now.ToString("MMddyyyy") & ".csv")
                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                ' The time advances even when the Count test skipped the export.
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.SAND Then
                Dim pp As New PositivePaySAND
                Dim TransactionList As New TransactionList
                ' This format uses the same no-negative window query as the two-output format
                ' above, and skips the export when the list is empty.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPNoNegative, 0, CLng(0), GlobalSettings.UserOptions.PositivePayExportTime.AddDays(-1), GlobalSettings.UserOptions.PositivePayExportTime)

                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                ' The time is rebuilt from tomorrow's date, so missed days are not caught up for
                ' this format.
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.MICASH Then
                Dim pp As New PositivePayMICASH
                Dim TransactionList As New TransactionList
                ' Same unsent-style window as the first format, ending at the stored export time,
                ' with no Count test before the export.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPNoNegative, 0, CLng(0), GlobalSettings.UserOptions.PositivePayExportTime.AddDays(-1), GlobalSettings.UserOptions.PositivePayExportTime)

                pp.Checks = TransactionList
                pp.Export()
                ' This format advances by AddDays(1), like the first format. A stored time several
                ' days old is caught up one day per pass, each pass exporting the next window.
                If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
                    GlobalSettings.UserOptions.PositivePayExportTime = GlobalSettings.UserOptions.PositivePayExportTime.AddDays(1)
                End If
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.FirstCitizens Then
                Dim bProcess As Boolean = True
                ' With weekend prevention on, a Saturday or Sunday pass leaves bProcess False and
                ' the export time untouched. The block then re-checks on every weekend pass.
                ' Example: Friday's 17:00 export moves the time to Saturday 17:00. From Saturday
                ' 17:00 the block is blocked. The first Monday pass, even at 00:05, exports and
                ' moves the time to Tuesday 17:00, so Monday's own 17:00 slot is skipped.
                If GlobalSettings.UserOptions.FirstCitizensPreventWeekendExports Then
                    Dim dtExportTime As Date = Date.Now
                    If dtExportTime.DayOfWeek <> DayOfWeek.Saturday AndAlso dtExportTime.DayOfWeek <> DayOfWeek.Sunday Then
                        bProcess = True
                    Else
                        bProcess = False
                    End If
                End If

                ' Everything inside, including the time update, runs only on a processing day.
                If bProcess Then
                    Dim pp As New PositivePayFirstCitizens
                    Dim TransactionList As New TransactionList
                    TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)

                    'For v1.30 Lockdown sends cash draw checks in the P+P File as a confirmation of payment
                    'The Template shows Checks with no Negatives(old method) but also adds in checks for the cash
                    'drawer account since they are transfered out as payment (used to be a negative on the check).
                    If TransactionList.Count > 0 Then
                        ' The export happens only when the cash drawer query found checks.
                        pp.Checks = TransactionList
                        pp.Export()
                    End If
                    ' This update sits inside the bProcess test, so a weekend pass never advances
                    ' the time.
                    GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
                End If
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.Regions Then
                Dim pp As New PositivePayRegions
                Dim TransactionList As New TransactionList
                ' Same cash drawer query, Count test and tomorrow rebuild as the blocks above. No
                ' file name is set here.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.CommunityBank Then
                Dim pp As New clPositivePayCommunityBank
                Dim TransactionList As New TransactionList
                ' Cash drawer query with a Count test. The export class supplies its own output
                ' location.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            'First Florida Integrity Bank
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.FirstFloridaIntegrity Then
                ' The name is set before the query and holds only the date digits. A second export
                ' on one day reuses the path.
                Dim pp As New PositivePayFirstFloridaIntegrity
                Dim TransactionList As New TransactionList
                Dim strExportFolder As String = GlobalSettings.UserOptions.PositivePayExportFolder
                If strExportFolder = String.Empty Then
                    strExportFolder = GlobalSettings.StationConfig.SiteFolder
                End If
                ' The fallback folder logic matches the other blocks: the export folder option, or
                ' the site folder when that is empty.
                pp.FileName = Path.Combine(strExportFolder, "FirstFloridaIntegrityPositivePay" & Date.Now.ToString("MMddyyyy") & ".txt")

                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime AndAlso GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.ServisFirst AndAlso GlobalSettings.UserOptions.EnableAutoExport Then
            ' ServisFirst, Bryant Bank, FFC, Associated Bank, National Exchange, Enterprise, CB of
            ' DaltaVik and Generic also need EnableAutoExport. With it off, the export time is
            ' never advanced by these blocks.
            Dim pp As New PositivePayServisFirst
            Dim TransactionList As New TransactionList
            ' The two debug entries mark entry to this block and entry to the export step. They
            ' only show up when the debug log is active.
            LogToLog4Net("Into Service", EventLogType.Debug, Log4NetLog)
            Dim strExportFolder As String = GlobalSettings.UserOptions.PositivePayExportFolder
            If strExportFolder = String.Empty Then
                strExportFolder = GlobalSettings.StationConfig.SiteFolder
            End If
            ' The name is a fixed prefix, date digits and .csv, so it has one-day resolution.
            pp.FileName = Path.Combine(strExportFolder, "ServisFirstPositivePay" & Date.Now.ToString("MMddyyyy") & ".csv")

            TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
            If TransactionList.Count > 0 Then
                LogToLog4Net("In export loop", EventLogType.Debug, Log4NetLog)
                pp.Checks = TransactionList
                pp.Export()
            End If
            ' The time advances even when no checks were found.
            GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime AndAlso GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.BryantBank AndAlso GlobalSettings.UserOptions.EnableAutoExport Then
            Dim pp As New PositivePayBryantBank
            Dim TransactionList As New TransactionList
            LogToLog4Net("Into Service", EventLogType.Debug, Log4NetLog)
            Dim strExportFolder As String = GlobalSettings.UserOptions.PositivePayExportFolder
            If strExportFolder = String.Empty Then
                strExportFolder = GlobalSettings.StationConfig.SiteFolder
            End If
            ' The name holds only the month and day digits between a fixed prefix and the A.TXT
            ' suffix. It recurs every year and repeats within a day.
            pp.FileName = Path.Combine(strExportFolder, "BRY" & Date.Now.ToString("MMdd") & "A.TXT")

            TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
            If TransactionList.Count > 0 Then
                LogToLog4Net("In export loop", EventLogType.Debug, Log4NetLog)
                pp.Checks = TransactionList
                pp.Export()
            End If
            ' Tomorrow rebuild, same as the other auto-export blocks.
            GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime AndAlso GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.FFC AndAlso GlobalSettings.UserOptions.EnableAutoExport Then
            Dim pp As New PositivePayFFC
            Dim TransactionList As New TransactionList
            LogToLog4Net("Into Service", EventLogType.Debug, Log4NetLog)
            Dim strExportFolder As String = GlobalSettings.UserOptions.PositivePayExportFolder
            If strExportFolder = String.Empty Then
                strExportFolder = GlobalSettings.StationConfig.SiteFolder
            End If
            ' Fixed prefix plus month and day digits and .csv, so this name also recurs yearly.
            pp.FileName = Path.Combine(strExportFolder, "FFC" & Date.Now.ToString("MMdd") & ".csv")

            TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
            If TransactionList.Count > 0 Then
                LogToLog4Net("In export loop", EventLogType.Debug, Log4NetLog)
                pp.Checks = TransactionList
                pp.Export()
            End If
            GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
        End If

        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime AndAlso GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.AssociatedBank AndAlso GlobalSettings.UserOptions.EnableAutoExport Then
            Dim pp As New PositivePayAssociatedBank
            Dim TransactionList As New TransactionList
            LogToLog4Net("Into Service", EventLogType.Debug, Log4NetLog)
            ' The account number read below decides the file name. The folder is resolved first,
            ' but the name is only built once checks exist.
            Dim strAccountNumber As String = ""
            Dim strExportFolder As String = GlobalSettings.UserOptions.PositivePayExportFolder
            If strExportFolder = String.Empty Then
                strExportFolder = GlobalSettings.StationConfig.SiteFolder
            End If


            ' The checks come from the cash drawer account, so the first check's account is taken
            ' to stand for the whole file.
            TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
            If TransactionList.Count > 0 Then
                LogToLog4Net("In export loop", EventLogType.Debug, Log4NetLog)
                ' The account number must have at least one character. The next line drops its
                ' last character. For example, "98765" becomes "9876", giving the fixed prefix
                ' followed by 9876 and .txt.
                strAccountNumber = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, TransactionList.Item(0).BankAccountID).AccountNumber.ToString()
                ' The fixed prefix is used exactly as written. Only the trimmed account number
                ' varies, so every export for the same account reuses one file name.
                pp.FileName = Path.Combine(strExportFolder, "6098 H" & strAccountNumber.Substring(0, strAccountNumber.Length - 1) & ".txt")
                pp.Checks = TransactionList
                pp.Export()
            End If
            ' The time advances whether or not the file was written.
            GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
        End If

        'WELSALIX Harris Bank
        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            ' This block does not check EnableAutoExport. It exports whenever the time has passed
            ' and the format matches.
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.WELSALIXHarrisBank Then
                Dim pp As New PositivePayWELSALIXHarrisBank
                Dim TransactionList As New TransactionList
                ' Cash drawer query with a Count test, like the neighbouring blocks.
                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        'National Exchange Bank
        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime Then
            ' The EnableAutoExport check sits on the inner If here. The effect matches the blocks
            ' that fold it into one condition: with the option off, the time never advances.
            If GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.NationalExchange AndAlso GlobalSettings.UserOptions.EnableAutoExport Then
                Dim pp As New PositivePayNationalExchange
                Dim TransactionList As New TransactionList

                TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
                If TransactionList.Count > 0 Then
                    pp.Checks = TransactionList
                    pp.Export()
                End If
                ' The time advances only when the inner condition, including EnableAutoExport,
                ' held.
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            End If
        End If

        'Enterprise Bank
        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime AndAlso GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.Enterprise AndAlso GlobalSettings.UserOptions.EnableAutoExport Then
            Dim pp As New PositivePayEnterprise
            Dim TransactionList As New TransactionList
            ' Same debug markers as the other auto-export blocks.
            LogToLog4Net("Into Service", EventLogType.Debug, Log4NetLog)
            Dim strAccountNumber As String = ""
            Dim strExportFolder As String = GlobalSettings.UserOptions.PositivePayExportFolder
            If strExportFolder = String.Empty Then
                strExportFolder = GlobalSettings.StationConfig.SiteFolder
            End If


            TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
            If TransactionList.Count > 0 Then
                LogToLog4Net("In export loop", EventLogType.Debug, Log4NetLog)
                ' The file name is the first check's account number minus its last character, plus
                ' .txt. A non-empty account number is required.
                strAccountNumber = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, TransactionList.Item(0).BankAccountID).AccountNumber.ToString()
                pp.FileName = Path.Combine(strExportFolder, strAccountNumber.Substring(0, strAccountNumber.Length - 1) & ".txt")
                pp.Checks = TransactionList
                ' This format calls the Export overload that takes a Boolean, unlike most blocks
                ' above.
                pp.Export(True)
            End If
            GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
        End If

        'CB of DaltaVik
        If Date.Now > GlobalSettings.UserOptions.PositivePayExportTime AndAlso GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.CBDaltaVik AndAlso GlobalSettings.UserOptions.EnableAutoExport Then
            ' Same shape as the previous block, but with no debug entries.
            Dim pp As New PositivePayCBDaltaVik
            Dim TransactionList As New TransactionList

            Dim strAccountNumber As String = ""
            Dim strExportFolder As String = GlobalSettings.UserOptions.PositivePayExportFolder
            If strExportFolder = String.Empty Then
                strExportFolder = GlobalSettings.StationConfig.SiteFolder
            End If

            TransactionList.DBFind(True, TransactionList.DBFindEnum.PPLockdownCashDrawer, GlobalSettings.CashDrawer.BankAccountID)
            If TransactionList.Count > 0 Then
                ' The account number comes from the first check's bank account, and one character
                ' is dropped for the name. The same non-empty requirement applies.
                strAccountNumber = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, TransactionList.Item(0).BankAccountID).AccountNumber.ToString()
                pp.FileName = Path.Combine(strExportFolder, strAccountNumber.Substring(0, strAccountNumber.Length - 1) & ".txt")
                pp.Checks = TransactionList
                ' Also uses the Boolean Export overload.
                pp.Export(True)
            End If

            ' Tomorrow rebuild, regardless of whether a file was written.
            GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(Date.Today.AddDays(1).Year, Date.Today.AddDays(1).Month, Date.Today.AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
        End If

        'Generic
        If GlobalSettings.UserOptions.EnableAutoExport AndAlso GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.TFGeneric AndAlso DateNow() > GlobalSettings.UserOptions.PositivePayExportTime Then
            ' The generic export gathers its own checks, since no Checks list is assigned, and
            ' reports the outcome through Success. The time and date here come from the DateNow
            ' and DateToday helpers, not Date.Now.
            Dim pp As New GenericPositivePay
            pp.Export()
            ' The time advances only on success. A failing export therefore runs again and logs an
            ' error on every pass until it succeeds.
            If pp.Success Then
                GlobalSettings.UserOptions.PositivePayExportTime = New DateTime(DateToday().AddDays(1).Year, DateToday().AddDays(1).Month, DateToday().AddDays(1).Day, GlobalSettings.UserOptions.PositivePayExportTime.Hour, GlobalSettings.UserOptions.PositivePayExportTime.Minute, GlobalSettings.UserOptions.PositivePayExportTime.Second)
            Else
                EventLogEntry("Could not export generic positive pay checks.", EventLogType.Error)
            End If
        End If

        'Simple WV Commissary Interface
        If GlobalSettings.UserOptions.WVCommissaryInterfaceEnabled Then
            ' The outer Try swallows folder errors with nothing logged. A missing or unreadable
            ' order folder makes this section silently do nothing.
            Try
                'Import Files
                Dim dirORderList As New DirectoryInfo(GlobalSettings.UserOptions.WVOrderImportFolder)
                ' Every file in the folder is taken, with no name pattern or age check.
                For Each fiOrderFile As FileInfo In dirORderList.GetFiles()
                    Try
                        ' A fresh interface object is made per file, so nothing carries over
                        ' between files. The billing fund is the site fund found by
                        ' DefaultSaleEntityID.
                        Dim ciSInterface As New WVCalrevelInterface
                        ciSInterface.FileName = fiOrderFile.FullName
                        ciSInterface.BillingFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID)
                        ' The Lock parameter is passed to every file import in this method except
                        ' the kiosk and cashless ones further down.
                        ciSInterface.Import(TFFileIOBase.FileLockParameters.Lock)
                        ' A successful import is followed by the archive move. If that move fails,
                        ' only an error is logged and the file stays in the import folder, where
                        ' the next pass imports it again.
                        If fiOrderFile.Exists Then
                            Try
                                Dim dirArchive As New DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.WVOrderImportFolder, "Archive"))
                                If Not dirArchive.Exists Then
                                    dirArchive.Create()
                                End If
                                ' The archive name puts a timestamp between the base name and the
                                ' extension. For example, orders.csv becomes orders_ followed by
                                ' yyyyMMdd_HHmmss digits and .csv. Repeat names only collide
                                ' within the same second.
                                fiOrderFile.MoveTo(Path.Combine(dirArchive.FullName, Path.GetFileNameWithoutExtension(fiOrderFile.FullName) & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & fiOrderFile.Extension))
                            Catch ex As Exception
                                EventLogEntry("Could Not Archive File: " & fiOrderFile.FullName & " because: " & ex.ToString, EventLogType.Error)
                                'Do Nothing
                            End Try
                        End If
                    Catch ex As Exception
                        ' Only the message is logged here, while the archive failure above logs
                        ' the full exception text.
                        EventLogEntry("WV Order Import Error: " & ex.Message, EventLogType.Error)
                        ' WVCommissaryImportError is also written by the generic billing and WV
                        ' Calrevel sections. Each failure replaces the previous text instead of
                        ' appending to it.
                        GlobalSettings.UserOptions.WVCommissaryImportError = ex.Message

                        Try
                            ' A failed file moves to Failures using the same timestamped naming,
                            ' so it is not picked up again. If this move also fails, the file
                            ' stays and is retried next pass.
                            Dim dirArchive As New DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.WVOrderImportFolder, "Failures"))
                            If Not dirArchive.Exists Then
                                dirArchive.Create()
                            End If
                            fiOrderFile.MoveTo(Path.Combine(dirArchive.FullName, Path.GetFileNameWithoutExtension(fiOrderFile.FullName) & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & fiOrderFile.Extension))
                        Catch ex2 As Exception
                            EventLogEntry("WV Order Import could not move failed file to failure folder: " & ex2.Message, EventLogType.Error)
                            'Do Nothing
                        End Try
                    End Try
                Next

            Catch ex As Exception
                'do nothing
            End Try
        End If

        'Generic Billing Interface
        If GlobalSettings.UserOptions.GenericBillingInterfaceEnabled Then
            ' Same flow as the order section above, for the generic billing folder. The outer Try
            ' here also swallows folder errors silently.
            Try
                'Import Files
                Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.GenericBillingImportFolder)
                For Each fiFile As FileInfo In dirList.GetFiles()
                    Try
                        ' A fresh object per file, given the same default billing fund as the
                        ' order import.
                        Dim ciSInterface As New GenericExternalBillingIO
                        ciSInterface.FileName = fiFile.FullName
                        ciSInterface.BillingFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID)
                        ciSInterface.Import(TFFileIOBase.FileLockParameters.Lock)
                        If fiFile.Exists Then
                            Try
                                Dim dirArchive As New DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.GenericBillingImportFolder, "Archive"))
                                If Not dirArchive.Exists Then
                                    dirArchive.Create()
                                End If
                                ' Same timestamped archive naming as the order import.
                                fiFile.MoveTo(Path.Combine(dirArchive.FullName, Path.GetFileNameWithoutExtension(fiFile.FullName) & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & fiFile.Extension))
                            Catch ex As Exception
                                EventLogEntry("Could Not Archive File: " & fiFile.FullName & " because: " & ex.ToString, EventLogType.Error)
                                'Do Nothing
                            End Try
                        End If
                    Catch ex As Exception
                        EventLogEntry("Generic Billing Import Error: " & ex.Message, EventLogType.Error)
                        ' The error text goes to the same option the order section writes.
                        GlobalSettings.UserOptions.WVCommissaryImportError = ex.Message

                        Try
                            Dim dirArchive As New DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.GenericBillingImportFolder, "Failures"))
                            If Not dirArchive.Exists Then
                                dirArchive.Create()
                            End If
                            ' Failed files move to this folder's Failures subfolder with a
                            ' timestamped name.
                            fiFile.MoveTo(Path.Combine(dirArchive.FullName, Path.GetFileNameWithoutExtension(fiFile.FullName) & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & fiFile.Extension))
                        Catch ex2 As Exception
                            EventLogEntry("Generic Billing Import could not move failed file to failure folder: " & ex2.Message, EventLogType.Error)
                            'Do Nothing
                        End Try
                    End Try
                Next

            Catch ex As Exception
                'do nothing
            End Try
        End If

        ' Only .csv files are read. A successful import deletes the file instead of archiving it.
        If GlobalSettings.UserOptions.ResidentDepositImport Then
            Try
                Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ResidentDepositImportFolder)
                ' A missing folder is skipped quietly instead of throwing, so this section needs
                ' no folder to exist.
                If dirList.Exists Then 'the directory might not exist
                    Dim aryFi As FileInfo() = dirList.GetFiles("*.csv")
                    For Each fiFile In aryFi
                        Try
                            Dim ImportFile As New ResidentDepositImport
                            ImportFile.FileName = fiFile.FullName
                            ImportFile.Import(TFFileIOBase.FileLockParameters.Lock)
                            If fiFile.Exists Then
                                ' The file is deleted only after Import returns without error, so
                                ' a failing file is never lost here.
                                fiFile.Delete()
                            End If
                        Catch ex As Exception
                            ' The log entry names the file and the error. The move to Failures is
                            ' then attempted in its own Try.
                            EventLogEntry("Deposit Interface error in file " & fiFile.FullName & vbCrLf & ex.Message, EventLogType.Error)
                            Try
                                Dim dirArchive As New DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.ResidentDepositImportFolder, "Failures"))
                                If Not dirArchive.Exists Then
                                    dirArchive.Create()
                                End If
                                ' The failed file keeps its plain name in Failures. If a file with
                                ' that name is already there, MoveTo throws, this move is logged
                                ' as failed, and the file stays to be retried on the next pass.
                                fiFile.MoveTo(Path.Combine(dirArchive.FullName, fiFile.Name))
                            Catch ex2 As Exception
                                EventLogEntry("Deposit Interface could not move failed file to failure folder: " & ex2.Message, EventLogType.Error)
                            End Try
                        End Try
                    Next
                End If
            Catch ex As Exception
                EventLogEntry("Deposit Interface Error: " & vbCrLf & ex.Message, EventLogType.Error)
            End Try
        End If

        If GlobalSettings.UserOptions.SettlementUseAchSettlements Then
            Dim db As Database = GlobalSettings.Database
            Try
                Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ACHImportFolder)
                If dirList.Exists Then 'The directory might not exist
                    ' Only files named SettlementACH_*.csv are taken. Other files in the shared
                    ' ACH folder are left for the sections that match them.
                    Dim aryFi As FileInfo() = dirList.GetFiles("SettlementACH_*.csv")
                    For Each fiFile In aryFi
                        Try
                            Dim SettlementIO As New SettlementAchImport
                            SettlementIO.FileName = fiFile.FullName
                            ' The import runs under a file lock. Success leads to a timestamped
                            ' archive move.
                            SettlementIO.Import(TFFileIOBase.FileLockParameters.Lock)
                            If fiFile.Exists Then
                                Try
                                    Dim dirArchive As New DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Archive"))
                                    If Not dirArchive.Exists Then
                                        dirArchive.Create()
                                    End If
                                    ' Same timestamped archive naming as the other sections.
                                    fiFile.MoveTo(Path.Combine(dirArchive.FullName, Path.GetFileNameWithoutExtension(fiFile.FullName) & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & fiFile.Extension))
                                Catch ex As Exception
                                    EventLogEntry("Could Not Archive File: " & fiFile.FullName & " because: " & ex.ToString, EventLogType.Error)
                                End Try
                            End If
                        Catch ex As Exception
                            ' Every settlement failure is logged and then sent as a support notice
                            ' through the kiosk service.
                            EventLogEntry("Ach Settlement Interface Error: " & vbCrLf & ex.Message, EventLogType.Error)

                            Try
                                Dim client As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService
                                Dim Facility As String
                                ' The comparison is case-insensitive because of ToUpper. A site
                                ' named "Main Database" in any casing reports the current facility
                                ' code, and any other site reports its own name.
                                If GlobalSettings.Site.Name.ToUpper = "MAIN DATABASE" Then
                                    Facility = GlobalSettings.CurrentFacility.FacilityCode
                                Else
                                    Facility = GlobalSettings.Site.Name
                                End If
                                ' The notice carries the full exception text. A failure to send it
                                ' is logged and does not stop the handling of the file.
                                client.TFNotification(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, GlobalSettings.UserOptions.TFSupportEmail, "Lockdown Service problem at " & Facility, "There was a problem importing the ACH Settlement file.  It failed with the following reason:" & vbCrLf & vbCrLf & ex.ToString)
                            Catch ex2 As Exception
                                EventLogEntry("Could not notify LanlaLin of the error importing the Ach Settlement because: " & vbCrLf & ex2.ToString, EventLogType.Error)
                            End Try

                            ' GetType Is compares exact types, so only these two exception
                            ' classes, and not classes derived from them, send the file to
                            ' Failures. Any other exception leaves the file in place. The next
                            ' pass then imports it again and sends another support notice.
                            If ex.GetType Is GetType(ACHImportException) OrElse ex.GetType Is GetType(DuplicateACHException) Then
                                If fiFile.Exists Then
                                    Try
                                        Dim dirArchive As New DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures"))
                                        If Not dirArchive.Exists Then
                                            dirArchive.Create()
                                        End If
                                        fiFile.MoveTo(Path.Combine(dirArchive.FullName, Path.GetFileNameWithoutExtension(fiFile.FullName) & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & fiFile.Extension))
                                    Catch ex2 As Exception
                                        EventLogEntry("Could not move file to failures: " & fiFile.FullName & " because: " & ex2.ToString, EventLogType.Error)
                                    End Try
                                End If
                            End If
                        End Try
                    Next
                End If
            Catch ex As Exception
                EventLogEntry("Ach Settlement Interface Error: " & vbCrLf & ex.Message, EventLogType.Error)
            End Try
        End If

        ' Files named WVCalrevel*.csv are imported without a BillingFund, unlike the order
        ' section. There is no outer Try, so an error creating the folder object or listing files
        ' leaves this method.
        If GlobalSettings.UserOptions.WVCalrevelInterfaceEnabled Then
            Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.WVCalrevelImportFolder)
            If dirList.Exists Then
                Dim aryFi As FileInfo() = dirList.GetFiles("WVCalrevel*.csv")
                ' The object created here is replaced for each file, so no state carries from one
                ' file to the next.
                Dim [Interface] As New WVCalrevelInterface
                For Each fiFile In aryFi
                    ' The debug entry is written before each attempt, whatever its result.
                    LogToLog4Net("Importing: " & fiFile.FullName, EventLogType.Debug, Log4NetLog)
                    Try

                        [Interface] = New WVCalrevelInterface
                        [Interface].FileName = fiFile.FullName

                        [Interface].Import(TFFileIOBase.FileLockParameters.Lock)
                        If fiFile.Exists Then
                            Try
                                Dim dirArchive As New DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.WVCalrevelImportFolder, "Archive"))
                                If Not dirArchive.Exists Then
                                    dirArchive.Create()
                                End If
                                ' Same timestamped archive naming. A failed archive move leaves
                                ' the file to be imported again next pass.
                                fiFile.MoveTo(Path.Combine(dirArchive.FullName, Path.GetFileNameWithoutExtension(fiFile.FullName) & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & fiFile.Extension))
                            Catch ex As Exception
                                EventLogEntry("Could Not Archive File: " & fiFile.FullName & " because: " & ex.ToString, EventLogType.Error)
                                'Do Nothing
                            End Try
                        End If
                    Catch ex As Exception
                        ' The error message overwrites the same shared option the order and
                        ' billing sections use.
                        EventLogEntry("WV Financial Interface Import Error: " & ex.Message, EventLogType.Error)
                        GlobalSettings.UserOptions.WVCommissaryImportError = ex.Message
                        Try
                            Dim dirArchive As New DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.WVCalrevelImportFolder, "Failures"))
                            If Not dirArchive.Exists Then
                                dirArchive.Create()
                            End If
                            ' The failure move uses the same timestamped naming as the archive.
                            fiFile.MoveTo(Path.Combine(dirArchive.FullName, Path.GetFileNameWithoutExtension(fiFile.FullName) & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & fiFile.Extension))
                        Catch ex2 As Exception
                            EventLogEntry("WV Order Import could not move failed file to failure folder: " & ex2.Message, EventLogType.Error)
                            'Do Nothing
                        End Try
                    End Try
                Next
            End If
        End If

        ' Of all ODY_*.txt files, only the one with the newest CreationTime is considered on each
        ' pass. Files here are never moved or deleted.
        If GlobalSettings.UserOptions.OdysseyInterfaceEnabled Then
            Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ImportFolder)
            LogToLog4Net("Odyssey Interface Enabled.", EventLogType.Debug, Log4NetLog)

            If dirList.Exists Then
                Dim aryFi As FileInfo() = dirList.GetFiles("ODY_*.txt")
                Dim [Interface] As New OdysseyCommissaryInterface
                Dim tFile As FileInfo = Nothing
                Dim tFile2 As FileInfo = Nothing
                LogToLog4Net("Odyssey folder exists.", EventLogType.Debug, Log4NetLog)
                ' The scan keeps the newest file. The strict > keeps the first file seen when
                ' times tie. For example, files created at 08:00, 09:00 and 10:00 leave the 10:00
                ' file in tFile2.
                For Each tFile In aryFi
                    If tFile2 Is Nothing Then
                        tFile2 = tFile
                    Else
                        If tFile.CreationTime > tFile2.CreationTime Then
                            tFile2 = tFile
                            ' This debug entry appears only when a later file replaces the current
                            ' pick, not for the first file seen.
                            LogToLog4Net("Found a file.", EventLogType.Debug, Log4NetLog)
                        End If

                    End If
                Next

                If tFile2 IsNot Nothing Then
                    LogToLog4Net("Importing: " & tFile2.FullName, EventLogType.Debug, Log4NetLog)
                    ' String.Compare returns 0 for equal names, and VB turns any non-zero result
                    ' into True. The import therefore runs only when the newest file's name
                    ' differs from the stored last file name, which stops the same file from being
                    ' imported on every pass.
                    If String.Compare(tFile2.Name, GlobalSettings.UserOptions.OdysseyLastFileName) Then
                        Try
                            [Interface] = New OdysseyCommissaryInterface
                            [Interface].FileName = tFile2.FullName
                            [Interface].Import(TFFileIOBase.FileLockParameters.Lock)
                            ' The stored name is updated only after a successful import. A failing
                            ' newest file is retried, and logged, on every pass.
                            GlobalSettings.UserOptions.OdysseyLastFileName = tFile2.Name
                        Catch ex As Exception
                            EventLogEntry("Odyssey Interface import error in file " & tFile2.FullName & vbCrLf & ex.Message, EventLogType.Error)
                        End Try
                    End If
                End If

            End If
        End If

        If GlobalSettings.UserOptions.MoneyOrderDepositImportsEnabled Then
            Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.MoneyOrderDepositImportFolder)
            If dirList.Exists Then
                ' Only MoneyOrders_*.csv files are taken. Other files in the folder are never
                ' touched.
                Dim aryFi As FileInfo() = dirList.GetFiles("MoneyOrders_*.csv")
                For Each fiFile In aryFi
                    Try
                        'import the file only if it is more than two minutes old
                        If DateNow.Subtract(fiFile.CreationTime).TotalMinutes > 2 Then
                            Dim ciSinterface As New AlvoZaMoneyOrderDepositIO
                            ciSinterface.FileName = fiFile.FullName
                            ciSinterface.Import(TFFileIOBase.FileLockParameters.Lock)
                            If fiFile.Exists Then

                                If Not Directory.Exists(Path.Combine(dirList.FullName, "Archive")) Then
                                    Directory.CreateDirectory(Path.Combine(dirList.FullName, "Archive"))
                                End If
                                ' The archive name puts the timestamp after the extension. For
                                ' example, MoneyOrders_a.csv becomes Archive_MoneyOrders_a.csv_
                                ' followed by MMddyyHHmmss digits. The forward slash inside the
                                ' combined path is accepted as a separator on Windows.
                                fiFile.MoveTo(Path.Combine(dirList.FullName, "Archive/Archive_" & fiFile.Name & "_" & Date.Now.ToString("MMddyyHHmmss")))

                            End If
                        End If
                    Catch ex As Exception
                        ' A failure is logged with the file name, and the file is then moved out
                        ' so it is not retried.
                        EventLogEntry("Money Order Import Error in file " & fiFile.FullName & vbCrLf & ex.Message, EventLogType.Error)
                        Try
                            If fiFile.Exists Then
                                If Not Directory.Exists(Path.Combine(dirList.FullName, "Failures")) Then
                                    Directory.CreateDirectory(Path.Combine(dirList.FullName, "Failures"))
                                End If
                                ' The failure name appends the timestamp straight after the full
                                ' file name, with no separator.
                                fiFile.MoveTo(Path.Combine(dirList.FullName, "Failures/" & fiFile.Name & Date.Now.ToString("MMddyyHHmmss")))
                            End If
                        Catch ex2 As Exception
                            EventLogEntry("Money Order Import could not move failed file to failure folder: " & ex2.Message, EventLogType.Error)
                        End Try
                    End Try
                Next

            End If
        End If

        ' Debit card ACH imports run only when a debit agency fund is set. DebitCardLibrary picks
        ' the layout: 0 reads ACH_*.csv for Caldenex, and 1 reads *.csv files whose names pass
        ' DoesFileNameStartWithDateUnderscore for TransysaRapid. Any other value imports nothing.
        If GlobalSettings.UserOptions.DebitAgencyFundID > 0 Then
            ' This variable is reused for every file in both layouts below and is replaced at the
            ' start of each file's attempt.
            Dim HashList As clDebitCardHashListFromFile = Nothing
            'Import the ACH Files
            If GlobalSettings.UserOptions.DebitCardLibrary = 0 Then
                Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ACHImportFolder)
                If dirList.Exists Then
                    ' The ACH_*.csv pattern needs the name to start with ACH_, so SettlementACH_
                    ' files in the same folder are not matched.
                    Dim aryFi As FileInfo() = dirList.GetFiles("ACH_*.csv")
                    For Each fiFile In aryFi
                        Dim dtStart As Date = Date.Now
                        LogToLog4Net("Importing: " & fiFile.FullName, EventLogType.Debug, Log4NetLog)
                        Dim dtEnd As Date
                        Try
                            Try
                                ' The hash list reads the ACH file first. Its results decide
                                ' whether, and how, the main import runs.
                                HashList = New clDebitCardHashListFromFile 'This loads a list of the data from the ACH file
                                HashList.DebitCardCompany = clDebitCardHashListFromFile.DebitCardCompanyType.Caldenex
                                HashList.FileName = fiFile.FullName
                                HashList.Import(TFFileIOBase.FileLockParameters.Lock)
                            Catch ex As Exception
                                ' ''# If we can't open the file, there is a chance that it is a Caldenex ACH file that contains only data from Rapid Reload.
                                ' ''# We don't want to process that for Caldenex based on Bug: 6972 Single Caldenex ACH File
                                ' ''# Therefore we set some in class variables that tell the next import that it needs to force a full query
                                HashList.ForceProcessFullQuery = True
                                EventLogEntry("Caldenex ACH Import: Could not generate card hash list from file. FileName: " & fiFile.FullName & vbCrLf & ex.ToString, EventLogType.Error)
                            End Try
                            ' The main import runs for a non-empty file or when a full query is
                            ' forced. An empty file skips the import but is still archived below.
                            If Not HashList.IsEmptyFile OrElse HashList.ForceProcessFullQuery Then
                                Dim Import As New clACHImport
                                ' This layout passes both the hash list and the proxy list from
                                ' the file to the import. The layout further down passes only the
                                ' hash list.
                                Import.HashInList = HashList.HashInList
                                Import.ProxyInList = HashList.ProxyInList
                                Import.ForceProcessFullQuery = HashList.ForceProcessFullQuery
                                Import.FileName = fiFile.FullName
                                Import.Import(TFFileIOBase.FileLockParameters.Lock)
                            Else
                                EventLogEntry("Caldenex ACH Import: " & fiFile.FullName & " is empty. Moving to archive.", EventLogType.Information)
                            End If
                            If fiFile.Exists Then
                                LogToLog4Net("Deleting: " & fiFile.FullName, EventLogType.Debug, Log4NetLog)
                                If Not Directory.Exists(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Archive")) Then
                                    Directory.CreateDirectory(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Archive"))
                                End If
                                ' The archive name is Archive_, the full file name, an underscore
                                ' and MMddyyHHmmss digits, so the extension sits in the middle.
                                fiFile.MoveTo(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Archive", "Archive_" & fiFile.Name & "_" & Date.Now.ToString("MMddyyHHmmss")))
                            End If
                        Catch ex As Exception
                            ' The full exception text goes to the event log, while only the
                            ' message is added to the stored error text.
                            EventLogEntry("ACH Import Error in file " & fiFile.FullName & vbCrLf & ex.ToString, EventLogType.Error)
                            ' &= appends, so the stored ACH error text grows with each failed
                            ' file. Each entry is the file path, a colon, a newline, the message
                            ' and another newline.
                            GlobalSettings.UserOptions.ACHImportError &= fiFile.FullName & ":" & vbCrLf & ex.Message & vbCrLf
                            Try
                                If fiFile.Exists Then
                                    LogToLog4Net("Deleting: " & fiFile.FullName, EventLogType.Debug, Log4NetLog)
                                    If Not Directory.Exists(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures")) Then
                                        Directory.CreateDirectory(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures"))
                                    End If
                                    ' A failed file moves to Failures with the timestamp appended
                                    ' directly to its name.
                                    fiFile.MoveTo(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures", fiFile.Name & Date.Now.ToString("MMddyyHHmmss")))
                                End If
                            Catch ex2 As Exception
                                EventLogEntry("ACH Import could not move failed file to failure folder: " & ex2.Message, EventLogType.Error)
                            End Try
                        End Try

                        ' The elapsed time is logged after both success and failure, as one
                        ' Information entry per file.
                        dtEnd = Date.Now
                        EventLogEntry("Debit Card ACH Import: " & dtEnd.Subtract(dtStart).TotalSeconds & " seconds", EventLogType.Information)
                    Next
                End If
            End If
            If GlobalSettings.UserOptions.DebitCardLibrary = 1 Then
                'Import the ACH Files
                Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ACHImportFolder)
                If dirList.Exists Then
                    ' Every .csv file is listed, and the name test below decides which ones are
                    ' read.
                    Dim aryFi As FileInfo() = dirList.GetFiles("*.csv")
                    For Each fiFile In aryFi
                        ' Only names that pass DoesFileNameStartWithDateUnderscore are touched.
                        ' Other .csv files in the shared folder stay where they are.
                        If DoesFileNameStartWithDateUnderscore(fiFile.Name) Then
                            Dim dtStart As Date = Date.Now
                            LogToLog4Net("Importing: " & fiFile.FullName, EventLogType.Debug, Log4NetLog)
                            Try
                                Try
                                    ' This layout's hash list is built the same way as the other
                                    ' layout's, with only the company type changed.
                                    HashList = New clDebitCardHashListFromFile
                                    HashList.DebitCardCompany = clDebitCardHashListFromFile.DebitCardCompanyType.Rapid
                                    HashList.FileName = fiFile.FullName
                                    HashList.Import(TFFileIOBase.FileLockParameters.Lock)
                                Catch ex As Exception
                                    ' ''# If we can't open the file, there is a chance that it is a Caldenex ACH file that contains only data from Rapid Reload.
                                    ' ''# We don't want to process that for Caldenex based on Bug: 6972 Single Caldenex ACH File
                                    ' ''# Therefore we set some in class variables that tell the next import that it needs to force a full query
                                    HashList.ForceProcessFullQuery = True
                                    EventLogEntry("Rapid ACH Import: Could not generate card hash list from file. FileName: " & fiFile.FullName & vbCrLf & ex.ToString, EventLogType.Error)
                                End Try
                                ' The skip rule is the same as in the other layout: import unless
                                ' the file is empty and no full query is forced.
                                If Not HashList.IsEmptyFile OrElse HashList.ForceProcessFullQuery Then
                                    Dim Import As New clACHImport_TransysaRapid
                                    Import.HashInList = HashList.HashInList
                                    Import.ForceProcessFullQuery = HashList.ForceProcessFullQuery
                                    Import.FileName = fiFile.FullName
                                    ' This import also runs under a file lock, like the other
                                    ' layout.
                                    Import.Import(TFFileIOBase.FileLockParameters.Lock)
                                Else
                                    EventLogEntry("Rapid ACH Import: " & fiFile.FullName & " is empty. Moving to archive.", EventLogType.Information)
                                End If
                                If fiFile.Exists Then
                                    LogToLog4Net("Deleting: " & fiFile.FullName, EventLogType.Debug, Log4NetLog)
                                    If Not Directory.Exists(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Archive")) Then
                                        Directory.CreateDirectory(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Archive"))
                                    End If
                                    fiFile.MoveTo(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Archive", "Archive_" & fiFile.Name & "_" & Date.Now.ToString("MMddyyHHmmss")))
                                End If
                            Catch ex As Exception
                                EventLogEntry("ACH Import Error in file " & fiFile.FullName & vbCrLf & ex.ToString, EventLogType.Error)
                                ' Errors from this layout append to the same stored ACH error
                                ' text.
                                GlobalSettings.UserOptions.ACHImportError &= fiFile.FullName & ":" & vbCrLf & ex.Message & vbCrLf
                                Try
                                    If fiFile.Exists Then
                                        LogToLog4Net("Deleting: " & fiFile.FullName, EventLogType.Debug, Log4NetLog)
                                        If Not Directory.Exists(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures")) Then
                                            Directory.CreateDirectory(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures"))
                                        End If
                                        ' Failure naming matches the other layout.
                                        fiFile.MoveTo(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures", fiFile.Name & Date.Now.ToString("MMddyyHHmmss")))
                                    End If
                                Catch ex2 As Exception
                                    EventLogEntry("ACH Import could not move failed file to failure folder: " & ex2.Message, EventLogType.Error)
                                End Try
                            End Try


                            ' The elapsed time covers the hash list, the import and the file move.
                            Dim dtEnd As Date = Date.Now
                            EventLogEntry("Debit Card ACH Import: " & dtEnd.Subtract(dtStart).TotalSeconds & " seconds", EventLogType.Information)
                        End If
                    Next
                End If
            End If
        End If

        'Positives and i2i
        If GlobalSettings.UserOptions.ICSKioskInterfaceEnabled Then
            ' The outer Try swallows folder errors with nothing logged.
            Try
                Dim DirList As New DirectoryInfo(GlobalSettings.UserOptions.ICSKioskInterfacePath)
                If DirList.Exists Then
                    ' Each .xml file is imported and a confirmation file is written for it.
                    Dim aryFi As FileInfo() = DirList.GetFiles("*.xml")
                    Dim ICSTrans As New ICSKioskTransactionImport
                    Dim FileConfirmation As String = ""
                    ' i counts confirmations written on this pass and offsets each confirmation's
                    ' timestamp by that many seconds. For example, two files handled at 12:00:00
                    ' give names ending in 120000.xml and 120001.xml, so they do not collide.
                    Dim i As Integer = 0
                    For Each fiFile In aryFi
                        FileConfirmation = ""
                        Try
                            ICSTrans = New ICSKioskTransactionImport
                            ICSTrans.FileName = fiFile.FullName
                            ' This Import takes no lock parameter and returns the confirmation
                            ' text that is exported below.
                            FileConfirmation = ICSTrans.Import()
                            Dim wsTransConfirm As New ICSKioskTransactionConfirmationExport
                            wsTransConfirm._FileConfirmationExport = FileConfirmation
                            If Not Directory.Exists(Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "TransConfirm")) Then
                                Directory.CreateDirectory(Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "TransConfirm"))
                            End If
                            ' The confirmation name is the trimmed agency ID, "_posted_" and the
                            ' offset timestamp, placed in the TransConfirm subfolder.
                            wsTransConfirm.FileName = Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "TransConfirm", GlobalSettings.UserOptions.ICSAgencyID.Trim & "_posted_" & (Date.Now.AddSeconds(i)).ToString("yyyyMMddHHmmss") & ".xml")
                            wsTransConfirm.Export()
                            ' i only advances after a successful export, so a failed file does not
                            ' use up a second.
                            i = i + 1
                            If fiFile.Exists Then
                                ' The source file is deleted only after its confirmation is
                                ' written. On any failure the file stays and is retried on the
                                ' next pass.
                                fiFile.Delete()
                            End If
                        Catch ex As Exception
                            EventLogEntry("ICS Kiosk Interface Error in file " & fiFile.FullName & vbCrLf & ex.Message, EventLogType.Error)
                        End Try
                    Next
                End If
            Catch ex As Exception
                'do nothing
            End Try
        End If

        If GlobalSettings.UserOptions.EnableACECashlessInterface Then
            Try
                Dim aryFi As FileInfo()
                ' Only .txt files in this folder are taken. The import runs without a lock
                ' parameter.
                Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ACEImportFolder)
                If dirList.Exists Then
                    aryFi = dirList.GetFiles("*.txt")
                    For Each fiFile In aryFi

                        Try
                            Dim ACEFile As New ACECashlessIO
                            ACEFile.FileName = fiFile.FullName
                            ACEFile.Import()
                            If fiFile.Exists Then
                                If Not Directory.Exists(Path.Combine(dirList.FullName, "Archive")) Then
                                    Directory.CreateDirectory(Path.Combine(dirList.FullName, "Archive"))
                                End If
                                ' The archive name appends MMddyyyyHHmmss digits directly after
                                ' the full file name.
                                fiFile.MoveTo(Path.Combine(dirList.FullName, "Archive/" & fiFile.Name & Date.Now.ToString("MMddyyyyHHmmss")))
                            End If
                        Catch ex As Exception
                            ' A failed file is only logged. It stays in the folder and is imported
                            ' again on every pass until it succeeds.
                            EventLogEntry("ACE Interface Error." & vbCrLf & ex.Message, EventLogType.Error)
                        End Try
                    Next
                End If
            Catch ex As Exception
                EventLogEntry("ACE Interface Error." & vbCrLf & ex.Message, EventLogType.Error)
            End Try
        End If

        If GlobalSettings.UserOptions.ImportACHDeposits Then
            Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ACHImportFolder)
            If dirList.Exists Then
                ' Only IndACH*.txt files are taken from the shared ACH folder.
                Dim aryFi As FileInfo() = dirList.GetFiles("IndACH*.txt")
                Dim ACHImport As New ACHBatchImport
                For Each fiFile In aryFi
                    Try
                        ' Each file's import runs inside its own database transaction. The file is
                        ' deleted before the commit, and a failure at any step rolls back.
                        GlobalSettings.Database.JoinTransaction()
                        ACHImport = New ACHBatchImport
                        ACHImport.FileName = fiFile.FullName
                        ACHImport.Import(TFFileIOBase.FileLockParameters.Lock)

                        If fiFile.Exists Then
                            fiFile.Delete()
                        End If
                        GlobalSettings.Database.CommitTransaction()
                    Catch ex As Exception
                        GlobalSettings.Database.RollbackTransaction()
                        EventLogEntry("ACH Deposit Import Error in file " & fiFile.FullName & vbCrLf & ex.Message, EventLogType.Error)
                        ' Failures whose message says the deposit was already imported are logged
                        ' but kept out of the stored error text.
                        If ex.Message.IndexOf("The ACH deposit has been previously imported.") = -1 Then
                            GlobalSettings.UserOptions.ACHImportError &= fiFile.FullName & ":" & vbCrLf & ex.Message & vbCrLf
                        End If

                        ' As in the settlement section, only these two exact exception types move
                        ' the file to Failures. Any other failure leaves it to be retried next
                        ' pass.
                        If ex.GetType Is GetType(ACHImportException) OrElse ex.GetType Is GetType(DuplicateACHException) Then
                            If fiFile.Exists Then
                                If Not Directory.Exists(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures")) Then
                                    Directory.CreateDirectory(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures"))
                                End If
                                fiFile.MoveTo(Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "Failures", fiFile.Name & Date.Now.ToString("MMddyyHHmmss")))
                            End If
                        End If
                    End Try
                Next
            End If


            Try

                ' After the file loop, still under the same option, unprocessed ACH transactions
                ' are also fetched from the web service, using the service token, the site code
                ' and credentials from GetCreds.
                Dim wsLockdownTransactions As LockdownTransactionsWeb.LockdownWeb = GlobalSettings.GetLockdownTransactionWebService
                Dim wsResults() As LockdownTransactionsWeb.wsLockdownAchTransaction
                wsResults = wsLockdownTransactions.GetUnprocessedLockdownAchTransactions(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, GlobalSettings.UserOptions.CreditCardSiteCode, WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds))

                Dim wsResult As New LockdownTransactionsWeb.wsLockdownAchTransaction

                Dim impACHDeposit As New ACHBatchImport
                ' If the service returns Nothing, the For Each throws and the outer Catch below
                ' logs it.
                For Each wsResult In wsResults
                    Dim ACHObj As New LockdownAchTransaction
                    ' Each service record is converted into a stream, so the same batch import
                    ' class reads it the same way it reads a file.
                    Dim LocalStream As Stream = ACHObj.TranslateObjectToStream(wsResult)
                    ' One database transaction per record. A commit is followed by an Information
                    ' entry with the batch date.
                    Try
                        GlobalSettings.Database.JoinTransaction()
                        impACHDeposit = New ACHBatchImport
                        impACHDeposit.Import(LocalStream) 'need to pass stream
                        GlobalSettings.Database.CommitTransaction()

                        EventLogEntry("ACH Deposit Import with Batch date of " & impACHDeposit.ACHBatchDate & " succeeded.", EventLogType.Information)
                    Catch exDup As DuplicateACHException
                        EventLogEntry("The ACH deposit has been previously imported.", EventLogType.Warning)
                        GlobalSettings.Database.RollbackTransaction()
                        Try
                            Dim ws As LockdownTransactionsWeb.VerifyLockdownAchTransaction = wsLockdownTransactions.VerifyLockdownAchTransaction(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, GlobalSettings.UserOptions.CreditCardSiteCode, New Guid(exDup.GuidRef), WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds))
                            ' Only two non-success results have a log message. Any other
                            ' non-success result passes with no entry.
                            If ws.Result <> LockdownTransactionsWeb.AchTransResults.Success Then
                                GlobalSettings.Database.RollbackTransaction()
                                Select Case ws.Result
                                    Case LockdownTransactionsWeb.AchTransResults.TransactionNotFound
                                        EventLogEntry("Lockdown ACH Transaction Not Found", EventLogType.Error)
                                    Case LockdownTransactionsWeb.AchTransResults.SQLError
                                        EventLogEntry("Remote Error", EventLogType.Error)
                                End Select
                            End If
                        Catch ex As Exception
                            GlobalSettings.Database.RollbackTransaction()
                            EventLogEntry("ACH Deposit Import Error in data stream " & vbCrLf & ex.Message, EventLogType.Error)
                        End Try
                    Catch ex As Exception
                        ' Any other failure rolls back and logs the error.
                        GlobalSettings.Database.RollbackTransaction()
                        EventLogEntry("ACH Deposit Import Error data stream " & vbCrLf & ex.Message, EventLogType.Error)
                        If ex.Message.IndexOf("The ACH deposit has been previously imported.") = -1 Then
                            ' With no file name to record, the appended error entry starts with
                            ' just the colon.
                            GlobalSettings.UserOptions.ACHImportError &= ":" & vbCrLf & ex.Message & vbCrLf
                        End If

                    End Try
                Next
            Catch ex As Exception
                ' This outer Catch covers failures to reach the service or fetch the list. It ends
                ' the loop for this pass.
                GlobalSettings.Database.RollbackTransaction()
                EventLogEntry("ACH Deposit Import Error in data stream " & vbCrLf & ex.Message, EventLogType.Error)
            End Try
        End If

        ' Only the reconciliation format selected in CurrentReconciliationImport runs. There is no
        ' Exists check or outer Try, so the import path must exist or GetFiles throws out of this
        ' method.
        If GlobalSettings.UserOptions.CurrentReconciliationImport = TFFileIOBase.ReconcileImportFormats.umb Then
            Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ReconciliationIMportPath)
            Dim fi As FileInfo
            Dim ErrorText As String = ""
            Dim rImport As UMBReconcileImport
            For Each fi In dirList.GetFiles("Reconcile*.txt")
                Try
                    rImport = New UMBReconcileImport
                    rImport.FileName = fi.FullName
                    ' Import returns error text instead of throwing for data problems. An empty
                    ' string means the file imported cleanly.
                    ErrorText = rImport.Import(TFFileIOBase.FileLockParameters.Lock)
                    ' A file is archived only when no errors came back. A file with errors stays
                    ' in the folder and is read again on the next pass.
                    If fi.Exists() AndAlso ErrorText.Length = 0 Then
                        Dim DirArchive As New DirectoryInfo(Path.Combine(dirList.FullName, "Archive"))
                        If Not DirArchive.Exists Then
                            DirArchive.Create()
                        End If
                        ' The archive name appends a yyyyMMddHHmm stamp after the full file name,
                        ' so it has minute resolution.
                        fi.MoveTo(Path.Combine(DirArchive.FullName, fi.Name & Date.Now.ToString("yyyyMMddHHmm")))
                    End If
                    If ErrorText.Length > 0 Then
                        EventLogEntry("UMB Reconcile Import Error(s) in file " & fi.FullName & vbCrLf & ErrorText, EventLogType.Error)
                    End If
                Catch ex As Exception
                    ' Thrown exceptions, unlike returned error text, send the file to Failures.
                    EventLogEntry("UMB Reconcile Import Error(s) in file " & fi.FullName & vbCrLf & ex.ToString, EventLogType.Error)
                    Try
                        Dim DirFailed As New DirectoryInfo(Path.Combine(dirList.FullName, "Failures"))
                        If Not DirFailed.Exists Then
                            DirFailed.Create()
                        End If
                        ' The failure name uses the same minute-resolution stamp as the archive.
                        fi.MoveTo(Path.Combine(DirFailed.FullName, fi.Name & Date.Now.ToString("yyyyMMddHHmm")))
                    Catch ex3 As Exception
                        EventLogEntry("Could not move file to failure folder: " & ex3.ToString, EventLogType.Error)
                    End Try
                End Try
            Next
        End If

        If GlobalSettings.UserOptions.CurrentReconciliationImport = TFFileIOBase.ReconcileImportFormats.FirstSource Then
            Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ReconciliationIMportPath)
            Dim fi As FileInfo
            Dim ErrorText As String = ""
            Dim rImport As FirstSourceAutoReconcileImport
            ' Every .csv file in the reconciliation path is taken for this format.
            For Each fi In dirList.GetFiles("*.csv")
                Try
                    rImport = New FirstSourceAutoReconcileImport
                    rImport.FileName = fi.FullName
                    ErrorText = rImport.Import(TFFileIOBase.FileLockParameters.Lock)
                    ' As above, a clean import is archived. Here, though, returned error text is
                    ' neither logged nor acted on, and the file simply stays for the next pass.
                    If fi.Exists() AndAlso ErrorText.Length = 0 Then
                        Dim DirArchive As New DirectoryInfo(Path.Combine(dirList.FullName, "Archive"))
                        If Not DirArchive.Exists Then
                            DirArchive.Create()
                        End If
                        fi.MoveTo(Path.Combine(DirArchive.FullName, fi.Name & Date.Now.ToString("yyyyMMddHHmm")))
                    End If
                Catch ex As Exception
                    Try
                        Dim DirFailed As New DirectoryInfo(Path.Combine(dirList.FullName, "Failures"))
                        If Not DirFailed.Exists Then
                            DirFailed.Create()
                        End If
                        ' The move happens before the log line. After MoveTo the FileInfo points
                        ' at the new location, so the logged name is the path in Failures.
                        fi.MoveTo(Path.Combine(DirFailed.FullName, fi.Name & Date.Now.ToString("yyyyMMddHHmm")))
                    Catch ex3 As Exception
                        EventLogEntry("Could not move file to failure folder: " & ex3.ToString, EventLogType.Error)
                    End Try
                    EventLogEntry("1st Source Reconcile Import Error(s) in file " & fi.FullName & vbCrLf & ex.ToString, EventLogType.Error)
                End Try
            Next
        End If
        If GlobalSettings.UserOptions.CurrentReconciliationImport = TFFileIOBase.ReconcileImportFormats.FNB Then
            Dim dirList As New DirectoryInfo(GlobalSettings.UserOptions.ReconciliationIMportPath)
            Dim fi As FileInfo
            Dim ErrorText As String = ""
            Dim rImport As FNBAutoReconcileImport
            ' Same flow as the first reconciliation format, but reading every .csv file.
            For Each fi In dirList.GetFiles("*.csv")
                Try
                    rImport = New FNBAutoReconcileImport
                    rImport.FileName = fi.FullName
                    ErrorText = rImport.Import(TFFileIOBase.FileLockParameters.Lock)
                    If fi.Exists() AndAlso ErrorText.Length = 0 Then
                        Dim DirArchive As New DirectoryInfo(Path.Combine(dirList.FullName, "Archive"))
                        If Not DirArchive.Exists Then
                            DirArchive.Create()
                        End If
                        fi.MoveTo(Path.Combine(DirArchive.FullName, fi.Name & Date.Now.ToString("yyyyMMddHHmm")))
                    End If
                    ' Returned error text is logged and the file is left in place to be read again
                    ' on the next pass.
                    If ErrorText.Length > 0 Then
                        EventLogEntry("FNB Reconcile Import Error(s) in file " & fi.FullName & vbCrLf & ErrorText, EventLogType.Error)
                    End If
                Catch ex As Exception
                    EventLogEntry("FNB Reconcile Import Error(s) in file " & fi.FullName & vbCrLf & ex.ToString, EventLogType.Error)
                    Try
                        Dim DirFailed As New DirectoryInfo(Path.Combine(dirList.FullName, "Failures"))
                        If Not DirFailed.Exists Then
                            DirFailed.Create()
                        End If
                        ' The failure move uses the same minute-resolution naming as the archive.
                        fi.MoveTo(Path.Combine(DirFailed.FullName, fi.Name & Date.Now.ToString("yyyyMMddHHmm")))
                    Catch ex3 As Exception
                        EventLogEntry("Could not move file to failure folder: " & ex3.ToString, EventLogType.Error)
                    End Try
                End Try
            Next
        End If


    End Sub

#End Region

End Class
