' Runs the main form's housekeeping on each tick of timMinute. It checks for program updates and
' applies them, clears interface and loft messages, imports pending resident records, refreshes
' the login heartbeat and logs off idle users. It also runs scheduled ATM fee reports, commissary
' reports and price changes, and auto-prints first debt letters. Each scheduled job keeps its due
' date and an "election" in GlobalSettings.UserOptions: the instance that opens an election writes
' its process/station key, and after a two-minute window only the instance whose key is still
' stored does the work. SQL and endpoint errors are handled once, at the end of the handler.
Imports Infragistics.Win.Misc
Imports System.Data.SqlClient
Imports clUtil
Imports clDatabase
Imports libLockdown
Imports libDebitCards
Imports libLockdownImport
Imports System.IO.Compression
Imports Xceed.Ftp
Imports SigPlusNET
Imports System.Management
Imports System.Runtime.Caching
Imports System.ServiceModel
Imports System.ServiceProcess
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Xls
Imports GrapeCity.ActiveReports.Export.Word
Imports libLockdown.modStatic
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinStatusBar

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts ticks for the loft-message clear; it is reset to 0 on reaching 5, so
    ''' ClearLoftsMessage runs on every fifth tick.
    ''' </summary>
    Private bk As Integer


#Region " Class Timers "

    Private Sub timMinute_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timMinute.Tick

        Try
            If GlobalSettings.UserOptions.LockdownAutoUpdatingEnabled() Then
                Try
                    ' _UpdateCounter sets the update mode. A negative value asks the user, 0 to 4
                    ' counts ticks, and above 4 installs without asking.
                    If _UpdateCounter < 0 Then
                        Dim updater As Update = libLockdown.Update.GetUpdater(libLockdown.Update.ProcessTypes.Lockdown)
                        If updater.UpdateRequired Then
                            _UpdateCounter += 1
                            Dim msg As New frmCustomPrompt(60000, frmCustomPrompt.CustomOptions.Option1) With {
                                .Button3Text = "Wait 5 Mins",
                                .Button1Text = "Update Now",
                                .MessageText = "Lockdown has an available update and needs to restart.  Would you like to update now?",
                                .FormTitle = "Update Required",
                                .ControlBox = False,
                                .FormBorderStyle = FormBorderStyle.FixedDialog
                            }
                            msg.ShowDialog(Me)
                            If msg.SelectedOption = frmCustomPrompt.CustomOptions.Option1 Then
                                updater.DoUpdate()
                                ' Exits the process straight after DoUpdate, so none of the
                                ' remaining tick work runs.
                                Environment.Exit(1)
                            Else
                                ' Declining moves the counter to 0. The next five ticks raise it
                                ' to 5, and the sixth tick after that takes the forced-install
                                ' branch.
                                _UpdateCounter = 0
                            End If
                        Else
                            ' Only runs while the counter is negative and no update is pending, so
                            ' old versions are cleaned on each such tick.
                            updater.CleanupOldVersions()
                        End If
                    ElseIf _UpdateCounter > 4 Then
                        ' The forced path installs first and only informs the user; the prompt
                        ' offers just an OK button before the exit.
                        Dim updater As Update = libLockdown.Update.GetUpdater(libLockdown.Update.ProcessTypes.Lockdown)
                        If updater.UpdateRequired Then
                            updater.DoUpdate()
                            Dim msg As New frmCustomPrompt(60000, frmCustomPrompt.CustomOptions.Option2) With {
                                .Button2Text = "OK",
                                .MessageText = "An update has been installed.  Lockdown will now restart.",
                                .FormTitle = "Update Installed",
                                .ControlBox = False,
                                .FormBorderStyle = FormBorderStyle.FixedDialog
                            }
                            msg.ShowDialog(Me)
                            Environment.Exit(1)
                        End If
                    Else
                        _UpdateCounter += 1
                    End If
                Catch ex As Exception
                    ' Update failures are logged and swallowed so that the rest of the tick still
                    ' runs.
                    GlobalSettings.Station.LogUpdateError(libLockdown.Update.ProcessTypes.Lockdown, ex.ToString)
                End Try
            End If

            bk += 1

            'Clear the contact interface error 
            SetInterfaceError("", False, False)

            'See if there are any records that need to be imported.
            CheckForResidentImport()

            'Clear the loft message every 5 minutes
            If bk = 5 Then
                ' The reset keeps bk in the range 0 to 4.
                bk = 0
                ClearLoftsMessage()
            End If

            'Update the auth heartbeat.  This kicks the other session off if someone else has already logged in on another machine with the same credentials
            GlobalSettings.UserAuthHeartbeat()

            If GlobalSettings.UserOptions.LogoffMinutes() > 0 Then
                Dim secondsIdle As Integer = GetIdleSeconds()
                Dim secondsToIdle As Integer = 60 * GlobalSettings.UserOptions.LogoffMinutes()

                ' With LogoffMinutes at 10 the limit is 600 seconds. The warning shows from 540
                ' idle seconds and the form closes after 600. A value of 0 or less turns this off.
                If secondsIdle > secondsToIdle Then 'logoff user
                    _bImmediateClose = True
                    Me.Close()
                ElseIf secondsIdle >= (secondsToIdle - 60) Then
                    ' MsgBox is modal, so the rest of this tick waits until the user dismisses the
                    ' warning.
                    MsgBox("Warning:  Automatic logoff in one minute..." & vbCrLf & vbCrLf & "Click OK to cancel.", MsgBoxStyle.Exclamation, "Automatic Logoff")
                End If
            End If 'logoff

            ' Acts as the "never set" marker for the report dates checked below.
            Dim defaultMinDate As DateTime = New DateTime(1900, 1, 1)

            'ensure that the atm fee report setting has been initialized
            If GlobalSettings.UserOptions.LastAtmFeeReport() = defaultMinDate Then
                ' Each offset lands on the most recent Saturday before today; a Saturday itself
                ' goes back a full week. For example, a Wednesday gives -4, which is the previous
                ' Saturday.
                Dim offset As Integer = 0
                Select Case Date.Now.DayOfWeek
                    Case DayOfWeek.Saturday : offset = -7
                    Case DayOfWeek.Sunday : offset = -1
                    Case DayOfWeek.Monday : offset = -2
                    Case DayOfWeek.Tuesday : offset = -3
                    Case DayOfWeek.Wednesday : offset = -4
                    Case DayOfWeek.Thursday : offset = -5
                    Case DayOfWeek.Friday : offset = -6
                End Select
                GlobalSettings.UserOptions.LastAtmFeeReport() = Date.Today.AddDays(offset)
            End If

            ' Weekly mode is due once more than seven days have passed since the last report.
            ' Monthly mode takes the last report date back to the first of its month, drops the
            ' time through ToShortDateString/CDate, and adds a month. For example, a last report
            ' on 15 March is due after 1 April 00:00.
            If (Date.Now > GlobalSettings.UserOptions.LastAtmFeeReport().AddDays(7) AndAlso Not GlobalSettings.UserOptions.ExportMonthlyFeeReports()) OrElse (Date.Now > CDate(GlobalSettings.UserOptions.LastAtmFeeReport.AddDays(-(GlobalSettings.UserOptions.LastAtmFeeReport.Day) + 1).ToShortDateString()).AddMonths(1) AndAlso GlobalSettings.UserOptions.ExportMonthlyFeeReports()) Then
                Dim Current As Process = Process.GetCurrentProcess
                ' The key is process id times 1000 plus the station id; for example, pid 4321 on
                ' station 7 gives 4321007.
                Dim Elector As Long = ((Current.Id * 1000) + GlobalSettings.Station.StationID)

                ' The first instance to see no election in progress opens one: it sets the close
                ' time two minutes ahead and writes its own key. Instances that see the flag
                ' already set leave the key alone.
                If Not GlobalSettings.UserOptions.LastAtmFeeReportElectionInProgress Then
                    GlobalSettings.UserOptions.LastAtmFeeReportElectionInProgress() = True
                    GlobalSettings.UserOptions.LastAtmFeeReportElectionClose() = Date.Now.AddMinutes(2)
                    GlobalSettings.UserOptions.LastAtmFeeReportElected() = Elector
                Else

                    If Date.Now > GlobalSettings.UserOptions.LastAtmFeeReportElectionClose Then
                        If GlobalSettings.UserOptions.LastAtmFeeReportElected() = Elector Then
                            ' Repeats the weekly and monthly tests from the outer condition to
                            ' choose which report the elected instance runs.
                            If Date.Now > GlobalSettings.UserOptions.LastAtmFeeReport.AddDays(7) AndAlso Not GlobalSettings.UserOptions.ExportMonthlyFeeReports() Then
                                RunAtmCollectionsReport()
                            ElseIf Date.Now > CDate(GlobalSettings.UserOptions.LastAtmFeeReport.AddDays(-(GlobalSettings.UserOptions.LastAtmFeeReport.Day) + 1).ToShortDateString()).AddMonths(1) AndAlso GlobalSettings.UserOptions.ExportMonthlyFeeReports() Then
                                RunMonthlyAtmCollectionsReport()
                            End If
                        End If
                    End If
                End If

                ' Five minutes after the close time the flag is cleared, so a fresh election can
                ' begin if the report is still due.
                If Date.Now > GlobalSettings.UserOptions.LastAtmFeeReportElectionClose.AddMinutes(5) Then
                    GlobalSettings.UserOptions.LastAtmFeeReportElectionInProgress() = False
                End If

            End If

            'check to see if commissary reports should be run
            If GlobalSettings.UserOptions.EmailCommissaryReportsEnabled AndAlso GlobalSettings.UserOptions.CommissaryReportsSendTo.Length > 0 Then
                'ensure that last commissary report date has been set
                If GlobalSettings.UserOptions.LastCommissaryReports() = defaultMinDate Then
                    ' Uses the same Saturday back-fill as the ATM fee setting above.
                    Dim offset As Integer = 0
                    Select Case Date.Now.DayOfWeek
                        Case DayOfWeek.Saturday : offset = -7
                        Case DayOfWeek.Sunday : offset = -1
                        Case DayOfWeek.Monday : offset = -2
                        Case DayOfWeek.Tuesday : offset = -3
                        Case DayOfWeek.Wednesday : offset = -4
                        Case DayOfWeek.Thursday : offset = -5
                        Case DayOfWeek.Friday : offset = -6
                    End Select
                    GlobalSettings.UserOptions.LastCommissaryReports() = Date.Today.AddDays(offset)
                End If

                'run commissary reports if the time is right
                If Date.Now.Date >= GlobalSettings.UserOptions.LastCommissaryReports().AddDays(7).Date Then
                    Dim Current As Process = Process.GetCurrentProcess
                    Dim Elector As Long = ((Current.Id * 1000) + GlobalSettings.Station.StationID)

                    ' Uses the same two-minute election as the ATM fee report, with the commissary
                    ' election fields.
                    If Not GlobalSettings.UserOptions.LastCommissaryReportsElectionInProgress Then
                        GlobalSettings.UserOptions.LastCommissaryReportsElectionInProgress() = True
                        GlobalSettings.UserOptions.LastCommissaryReportsElectionClose() = Date.Now.AddMinutes(2)
                        GlobalSettings.UserOptions.LastCommissaryReportsElected() = Elector
                    Else

                        If Date.Now > GlobalSettings.UserOptions.LastCommissaryReportsElectionClose Then
                            If GlobalSettings.UserOptions.LastCommissaryReportsElected() = Elector Then
                                modReports.RunWeeklyCommissaryReports()
                            End If
                        End If

                    End If

                    ' Clearing the flag five minutes after the close lets a later election start.
                    If Date.Now > GlobalSettings.UserOptions.LastCommissaryReportsElectionClose.AddMinutes(5) Then
                        GlobalSettings.UserOptions.LastCommissaryReportsElectionInProgress() = False
                    End If


                End If
            End If

            'Check the time to see if product pricing changes need to be implemented
            If GlobalSettings.UserOptions.ProductPricingChangeEnable() AndAlso Date.Now > GlobalSettings.UserOptions.LastProductPricingChange() Then

                ' Uses the same election pattern, this time guarding the price-change run.
                Dim Current As Process = Process.GetCurrentProcess
                Dim Elector As Long = ((Current.Id * 1000) + GlobalSettings.Station.StationID)

                If Not GlobalSettings.UserOptions.LastProductPricingChangeElectionInProgress Then
                    GlobalSettings.UserOptions.LastProductPricingChangeElectionInProgress() = True
                    GlobalSettings.UserOptions.LastProductPricingChangeElectionClose() = Date.Now.AddMinutes(2)
                    GlobalSettings.UserOptions.LastProductPricingChangeElected() = Elector
                Else

                    If Date.Now > GlobalSettings.UserOptions.LastProductPricingChangeElectionClose Then
                        If GlobalSettings.UserOptions.LastProductPricingChangeElected() = Elector Then
                            ' Moves the next change to tomorrow's midnight before running the
                            ' report, so later ticks today fail the Date.Now check. For example,
                            ' running on the 10th stores the 11th and passes the 8th to the
                            ' report.
                            GlobalSettings.UserOptions.LastProductPricingChange() = Date.Today.AddDays(1)
                            RunPriceListChangesReport(GlobalSettings.UserOptions.LastProductPricingChange().AddDays(-3))
                        End If
                    End If

                End If

                If Date.Now > GlobalSettings.UserOptions.LastProductPricingChangeElectionClose.AddMinutes(5) Then
                    GlobalSettings.UserOptions.LastProductPricingChangeElectionInProgress() = False
                End If

            End If

            If GlobalSettings.UserOptions.DebtLetterOnAutoClose() Then
                Dim reList As New ResidentEventList
                Dim debtLetterMinDate As Date = #1/1/1900# 'this is the minimum accepted date for the 2005 build
                Dim newMaxDate As Date = Date.Now
                Dim docGuid As Guid

                ' Loads the resident events whose first debt letter still needs printing.
                reList.DBFind(True, ResidentEventList.DBFindEnum.FirstDebtLettersNeedingPrinted, Nothing)
                For Each reData In reList
                    Try
                        Dim findList As New FinancialEntityList
                        ' The attempt is saved before printing, so the record already shows the
                        ' attempt if printing throws.
                        reData.PrintingStatus = ResidentEvent.PrintingStatusEnum.AttemptingToPrint
                        reData.DBUpdate(Nothing)
                        findList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, reData.EntityID)
                        ' Prints for the single entity over 1900-01-01 to now, sends it to the
                        ' printer set for auto-close, and returns the document's GUID for the
                        ' record.
                        docGuid = RunDebtLetterReport(modPrinting.ViewPrintEnum.Print, findList, False, debtLetterMinDate, newMaxDate, FinancialEntity.DebtLetterTypes.First, False, GlobalSettings.UserOptions.AutoCloseDebtLetterPrinterName)

                        reData.PrintingStatus = ResidentEvent.PrintingStatusEnum.Printed
                        reData.PrintedDate = libLockdown.DateNow
                        reData.DocGUID = docGuid
                        reData.DBUpdate(Nothing)
                    Catch ex As Exception
                        ' The record is marked failed. Errors while logging or saving are ignored
                        ' so the loop goes on to the next letter.
                        Try
                            EventLogEntry(Me.GetType, "Printing Debt Letter Error: " & ex.ToString, EventLogType.Error)
                            reData.PrintingStatus = ResidentEvent.PrintingStatusEnum.PrintingProcessFailed
                            reData.DBUpdate(Nothing)
                        Catch ex2 As Exception

                        End Try
                    End Try
                Next
            End If

        Catch SqlEx As SqlException
            ' When HideTimerExceptions is on, SQL errors are only logged; otherwise they are
            ' rethrown out of the Tick handler.
            If (GlobalSettings.UserOptions.HideTimerExceptions() = True) Then
                EventLogEntry(Me.GetType(), "Generic Sql Exception: " & SqlEx.ToString, EventLogType.Error)
            Else
                Throw
            End If
        Catch ex2 As EndpointNotFoundException
            ' Endpoint errors are logged and end the tick without rethrowing. Exception types
            ' other than SQL and endpoint errors are not caught at this level.
            EventLogEntry(Me.GetType, "Error checking for update for client: " & ex2.ToString, EventLogType.Error)
        End Try
    End Sub

#End Region

End Class
