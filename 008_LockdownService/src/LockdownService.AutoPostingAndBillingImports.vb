' Scheduled jobs of the service's partial class: automatic order posting, credit posting, a
' resident file export, a resident file import and a billing template import. Each job reads its
' switches and timestamps from Globals.GlobalSettings.UserOptions and writes timestamps back
' there, so the stored dates also record what has already run. Order posting has two stages:
' AutoPostOrders decides whether it is time to post, then AutoPostingSystemElection checks the
' balance imports and does the posting. The _PostProcessStarted field is shared by the two stages
' and is cleared only after a posting attempt. Many failures are written to the event log rather
' than thrown.
Imports Xceed.Ftp
Imports libLockdown
Imports libLockdown.Reports
Imports System.IO
Imports System.Data
Imports System.ServiceProcess
Imports System.Globalization
Imports System.Configuration.Install
Imports libLockdown.ReportToExcel
Imports clDatabase
Imports NetworkCommsDotNet
Imports System.ServiceModel

Partial Public Class LockdownService
    Inherits System.ServiceProcess.ServiceBase


    ''' <summary>
    ''' Runs only when interfaces are handled in the service, the current user holds either posting
    ''' right, and posting is set to FullAuto. Otherwise it returns, logging only when the user
    ''' lacks rights. It throws when no posting date is set or when the default sale fund is not
    ''' among the site funds.
    ''' </summary>
    Private Sub AutoPostOrders()
        AutoPostOrdersLog.Debug("AutoOrderPost START for " & _User & " Date is " & Globals.GlobalSettings.UserOptions.AutoOrderPostingDate)
        If Globals.GlobalSettings.UserOptions.ProcessInterfacesInServiceOnly Then
            AutoPostOrdersLog.Debug("entering the auto order posting at " & System.DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss ttt"))
            ' Either the onsite or the offsite posting right is enough.
            If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OrderPost) OrElse Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteOrderPost) Then
                AutoPostOrdersLog.Debug("user " & Globals.GlobalSettings.CurrentUser.UserName & " at facility " & Globals.GlobalSettings.CurrentFacility.Name & " is allowed to post")

                If Globals.GlobalSettings.UserOptions.AutoOrderPostingSetting = UserOptions.AutoOrderPosting.FullAuto Then
                    AutoPostOrdersLog.Debug("options are set to full auto for autoorderposting")
                    If Globals.GlobalSettings.UserOptions.AutoOrderPostingDate = #1/1/1800# Then Throw New Exception("AutoPosting Error: Automatic order posting is not set!") 'Since posting automatically based on date, posting date must be set
                    Dim preorders As New PreorderList
                    Dim restrict As New RestrictionList
                    Dim fundList As New FinancialEntityList
                    fundList = Globals.GlobalSettings.SiteFunds
                    ' Find gives Nothing when DefaultSaleEntityID matches no site fund, and that
                    ' case ends in the exception below.
                    Dim fund As FinancialEntity = fundList.Find(Globals.GlobalSettings.UserOptions.DefaultSaleEntityID)

                    If fund IsNot Nothing Then

                        ' In scheduled mode AutoOrderPostingDate is moved onto today's date after
                        ' each run. A date equal to today therefore marks today's run as done, and
                        ' every later call today returns here.
                        If Globals.GlobalSettings.UserOptions.ScheduledOrderPosting AndAlso DateToday() = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.Date Then
                            AutoPostOrdersLog.Debug("orders have already been run for today.")
                            AutoPostOrdersLog.Debug("Orders already posted for " & _User)
                            Exit Sub
                        Else
                            AutoPostOrdersLog.Debug("orders have not been run for today, continuing on.")
                            AutoPostOrdersLog.Debug("Orders NOT already posted for " & _User)
                        End If

                        'Grab list of pre-orders that need to be posted
                        preorders.DBFindUnpostedPreordersActiveOnly(fund.EntityID, Globals.GlobalSettings.UserOptions.OnsiteCustomerID)
                        ' Loads all active restrictions for the facility. In the checks below
                        ' restrict(0) supplies the time settings, so the first restriction's
                        ' UseAlternatePostTime and AlternatePostTime govern the whole decision.
                        restrict.dbfind(True, RestrictionList.DBFindEnum.AllActiveForFacility, Globals.GlobalSettings.CurrentFacility.FacilityID)
                        AutoPostOrdersLog.Debug("pending order count is " & preorders.Count)

                        'Determine whether or not it's the appropriate time run the posting routine.
                        If preorders.Count > 0 Then
                            'Checking IsNothing in case there are no Restrictions for this facility with PostOnlyItemsWithin
                            If (DateToday() = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.Date AndAlso Globals.GlobalSettings.UserOptions.ScheduledOrderPosting = False) OrElse
                                (restrict IsNot Nothing AndAlso restrict.OrdersToBePosted(restrict, _PostProcessStarted, False) AndAlso
                                ((restrict(0).UseAlternatePostTime = False AndAlso Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.AddMinutes(1).TimeOfDay <= System.DateTime.Now.TimeOfDay) OrElse
                                (restrict(0).UseAlternatePostTime AndAlso DateNow.TimeOfDay >= restrict(0).AlternatePostTime.TimeOfDay))) Then

                                ' Passed when the non-scheduled posting day has arrived, or when
                                ' the restrictions report orders due and the clock is past the
                                ' posting time. Only TimeOfDay is compared in the restriction
                                ' branch, so with a posting time of 14:00 and no alternate time
                                ' this passes from 14:01 on any day.
                                AutoPostOrdersLog.Debug("First date check PASSED for " & _User)
                                ' Set before the second check because the flag is passed into
                                ' OrdersToBePosted there. It stays True until
                                ' AutoPostingSystemElection finishes a posting attempt.
                                If restrict IsNot Nothing AndAlso restrict.Count > 0 Then _PostProcessStarted = True
                                If (System.DateTime.Now.TimeOfDay.CompareTo(Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.AddMinutes(-1).TimeOfDay) >= 0 AndAlso Globals.GlobalSettings.UserOptions.ScheduledOrderPosting = False) OrElse
                                    (restrict IsNot Nothing AndAlso restrict.OrdersToBePosted(restrict, _PostProcessStarted, False) AndAlso
                                    ((restrict(0).UseAlternatePostTime AndAlso DateNow.TimeOfDay >= restrict(0).AlternatePostTime.TimeOfDay) OrElse Not restrict(0).UseAlternatePostTime)) Then
                                    ' In non-scheduled mode the first check matched only the date,
                                    ' and this one adds the time. Posting is allowed from one
                                    ' minute before the posting time, e.g. from 13:59 when the
                                    ' time is 14:00.
                                    AutoPostOrdersLog.Debug("Second date check PASSED for " & _User)
                                    ' AutoPostingSystemElection reads Count from this list, so it
                                    ' receives an empty list instead of Nothing.
                                    If restrict Is Nothing Then restrict = New RestrictionList
                                    AutoPostingSystemElection(restrict)
                                End If
                            End If
                        Else
                            ' With nothing to post, the stored date is still moved on so the
                            ' schedule keeps going. In weekly mode the posting day is pushed seven
                            ' days ahead.
                            If DateToday.Date = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.Date AndAlso Globals.GlobalSettings.UserOptions.ScheduledOrderPosting = False Then
                                Globals.GlobalSettings.UserOptions.AutoOrderPostingDate = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.AddDays(7)
                            ElseIf Not DateToday.Date = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.Date AndAlso Globals.GlobalSettings.UserOptions.ScheduledOrderPosting Then
                                ' Moves the date onto today and keeps its time of day. For a date
                                ' three days old, daysElapsed is 3. The date then equals today, so
                                ' the check near the top stops further runs today.
                                Dim daysElapsed As Integer = DateToday.Subtract(Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.Date).Days
                                Globals.GlobalSettings.UserOptions.AutoOrderPostingDate = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.AddDays(daysElapsed)
                            End If
                        End If
                    Else
                        Throw New Exception("Commissary fund is not set!")
                    End If
                End If
            Else
                ' Logged at Info level, unlike the Debug lines above, and no exception is raised.
                AutoPostOrdersLog.Info("user " & Globals.GlobalSettings.CurrentUser.UserName & " at facility " & Globals.GlobalSettings.CurrentFacility.Name & " is NOT allowed to post")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Delegates to the library routine and passes this service's _User.
    ''' </summary>
    Public Sub AutoPostCredits()
        libLockdown.AutoCreditPosting.AutoPostCredits(_User)
    End Sub

    ''' <summary>
    ''' Posting stage, called once AutoPostOrders finds that it is time to post. A stale IXVELIO
    ''' balance import ends the call before anything is posted. A SELROLOR balance import more than
    ''' an hour old triggers an account sync, and the call ends if the import is still stale
    ''' afterwards. PostingRestrictions must not be Nothing, and its Count decides between posting
    ''' per restriction and posting all orders.
    ''' </summary>
    Private Sub AutoPostingSystemElection(ByVal PostingRestrictions As RestrictionList)
        System.Diagnostics.Debug.WriteLine("THE ELECTION HAS BEGUN! " & _User)

        If Globals.GlobalSettings.UserOptions.IXVELIOBalanceImportEnabled OrElse (Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.IXVELIO AndAlso Globals.GlobalSettings.UserOptions.BlockPostingUntilBalanceImport) Then
            System.Diagnostics.Debug.WriteLine("Entering IXVELIO AutoPost Balance Check")

            Dim AllInvoices As New InvoiceList
            ' The first invoice returned for the onsite customer is taken as the latest. With no
            ' invoices, IXVELIOLastInvoice stays Nothing and only the time checks below apply.
            AllInvoices.DBFind(InvoiceList.DBFindEnum.AllByCustomerSiteID, Globals.GlobalSettings.OnsiteCustomer.EntityID)
            Dim IXVELIOLastInvoice As Invoice
            If AllInvoices.Count > 0 Then
                IXVELIOLastInvoice = AllInvoices(0)
                System.Diagnostics.Debug.WriteLine("Invoice found.  DateFinalized is " & IXVELIOLastInvoice.DateFinalized)
            End If

            ' Blocks posting when the last balance import predates the latest finalized invoice,
            ' was never made (the 1/1/1900 value), or is more than a day old. Example: an import
            ' at 08:00 yesterday becomes 08:00 today after AddDays(1), so at 09:00 today posting
            ' is blocked.
            If (IXVELIOLastInvoice IsNot Nothing AndAlso Globals.GlobalSettings.UserOptions.IXVELIOLastBalanceImport < IXVELIOLastInvoice.DateFinalized) _
                OrElse Globals.GlobalSettings.UserOptions.IXVELIOLastBalanceImport = #1/1/1900# _
                OrElse Globals.GlobalSettings.UserOptions.IXVELIOLastBalanceImport.AddDays(1) < System.DateTime.Now Then
                Dim AllRestrictions As New RestrictionList
                ' Copies only the onsite customer's restrictions. The error is therefore reported
                ' only when that customer has posting restrictions, but the call exits in either
                ' case.
                PostingRestrictions.CopyInto(AllRestrictions.BaseDataset, "CustomerSiteID = " & Globals.GlobalSettings.OnsiteCustomer.EntityID, DataViewRowState.CurrentRows)
                System.Diagnostics.Debug.WriteLine("Restrictions is nothing = " & IsNothing(AllRestrictions))
                System.Diagnostics.Debug.WriteLine("Number of restrictions = " & AllRestrictions.Count.ToString)
                System.Diagnostics.Debug.WriteLine("Number of PostingRestrictions = " & PostingRestrictions.Count.ToString)
                If AllRestrictions IsNot Nothing AndAlso AllRestrictions.Count > 0 Then
                    Dim lastInvoiceText As String = "none"
                    If IXVELIOLastInvoice IsNot Nothing Then lastInvoiceText = IXVELIOLastInvoice.DateFinalized.ToString("MM/dd/yyyy hh:mm:ss tt")
                    ' Reported through the mailer field. lastInvoiceText reads "none" when no
                    ' invoice exists.
                    _IXVELIOBalanceErrorMailer.LogError("Auto post attempted. Last balance import was " & Globals.GlobalSettings.UserOptions.IXVELIOLastBalanceImport.ToString("MM/dd/yyyy hh:mm:ss tt") & ".  Last Invoice was " & lastInvoiceText)
                    System.Diagnostics.Debug.WriteLine("Sending Dalvaro balance error email")
                End If
                Exit Sub
            End If
        End If

        If Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then
            System.Diagnostics.Debug.WriteLine("Entering SELROLOR AutoPost Balance Check")
            ' Syncs all accounts only when the last SELROLOR balance import is more than an hour
            ' old. The recheck below reads SELROLORLastBalanceImport again after the sync.
            If Globals.GlobalSettings.UserOptions.SELROLORLastBalanceImport.AddHours(1) < DateNow() AndAlso Not Globals.GlobalSettings.UserOptions.SELROLORTestingSkipSync Then
                Dim BratevioBiDirectionalIO As New BratevioBiDirectionalIO
                BratevioBiDirectionalIO.SynchronizeAccounts(libLockdown.BratevioBiDirectionalIO.BratevioSync.All)
            End If
            ' This check repeats the condition above on purpose. If the sync did not bring
            ' SELROLORLastBalanceImport within the hour, posting is skipped. SELROLORTestingSkipSync
            ' bypasses both the sync and this block.
            If Globals.GlobalSettings.UserOptions.SELROLORLastBalanceImport.AddHours(1) < DateNow() AndAlso Not Globals.GlobalSettings.UserOptions.SELROLORTestingSkipSync Then
                Exit Sub
            End If
        End If

        Try
            LogToLog4Net("Attempting to post orders", EventLogType.Information, Log4NetLog)
            If PostingRestrictions.Count > 0 AndAlso Globals.GlobalSettings.UserOptions.ScheduledOrderPosting = True Then 'If the options are set to schedule rather than autopost, post orders based on the restrictions.

                System.Diagnostics.Debug.WriteLine("Scheduled Posting orders for " & _User)

                Try
                    ' Restrictions are posted in ascending PostOnlyItemsWithin order. An exception
                    ' from one restriction is logged, and the loop goes on to the next.
                    PostingRestrictions.ActivateFilter("", "PostOnlyItemsWithin ASC", DataViewRowState.CurrentRows)

                    For Each Restrict As Restriction In PostingRestrictions
                        Try
                            PostOrders(Restrict)
                        Catch ex As Exception
                            EventLogEntry(ex.ToString, EventLogType.Error)
                        End Try
                    Next

                Catch ex As Exception
                    EventLogEntry(ex.ToString, EventLogType.Error)
                End Try
            Else
                System.Diagnostics.Debug.WriteLine("Auto Posting orders for " & _User)
                'Time to post orders here
                Dim newSeparationSetting = Not Globals.GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate


                Try
                    ' When PostOnsiteOffsiteSeparate is False, newSeparationSetting is True and
                    ' this single call passes True for both the seventh and eighth arguments. In
                    ' separate mode this call passes True then False, and the call below passes
                    ' False then True, so each call sets only one of those two flags.
                    FinancialEntity.InvoiceAllOrders(Globals.GlobalSettings.Database, "", False, DateTime.Now, DateTime.Now, True, True, newSeparationSetting, False, False, Nothing, Nothing)
                Catch ex As Exception
                    EventLogEntry(ex.ToString, EventLogType.Error)
                End Try

                ' Runs only in separate mode. A failure in the first call is logged and does not
                ' stop this one.
                If newSeparationSetting = False Then
                    Try
                        FinancialEntity.InvoiceAllOrders(Globals.GlobalSettings.Database, "", False, DateTime.Now, DateTime.Now, True, newSeparationSetting, True, False, False, Nothing, Nothing)
                    Catch ex As Exception
                        EventLogEntry(ex.ToString, EventLogType.Error)
                    End Try
                End If

            End If

            ' Reached even when some postings failed, because those failures are caught and logged
            ' inside. Clearing the flag means OrdersToBePosted sees False on the next cycle.
            _PostProcessStarted = False
            If Globals.GlobalSettings.UserOptions.ScheduledOrderPosting Then
                ' Scheduled mode moves the date onto today and keeps its time, which triggers
                ' AutoPostOrders' early exit for the rest of today. Otherwise the next posting
                ' falls on the same weekday one week later.
                Dim daysElapsed As Integer = DateToday.Subtract(Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.Date).Days
                Globals.GlobalSettings.UserOptions.AutoOrderPostingDate = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.AddDays(daysElapsed)
            Else
                Globals.GlobalSettings.UserOptions.AutoOrderPostingDate = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.AddDays(7)
            End If
        Catch ex As Exception
            ' Only the message is logged here, while the inner handlers log the full exception
            ' text.
            EventLogEntry("AutoPosting Error: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes resident files under the configured path. Residents holds timestamped output files,
    ''' and LastExport\LastExport.txt holds a full baseline that hourly partial exports receive as
    ''' their previous resident list. Does nothing unless the export is enabled. Any error,
    ''' including a badly formatted full sync time, is logged and not thrown.
    ''' </summary>
    Private Sub PerformWesternUnionExport()
        If Globals.GlobalSettings.UserOptions.WesternUnionResidentIOEnabled Then


            Try

                Dim LastExport As New WesternUnionResidentExport
                Dim PreviousExport As New WesternUnionResidentImport
                Dim RestartExport As New WesternUnionResidentExport

                Dim LastExportFolder As String = Path.Combine(Globals.GlobalSettings.UserOptions.WesternUnionResidentIOPath, "LastExport")
                Dim ResidentOutputFolder As String = Path.Combine(Globals.GlobalSettings.UserOptions.WesternUnionResidentIOPath, "Residents")
                Dim LastExportFile As String = Path.Combine(LastExportFolder, "LastExport.txt")
                Dim ResidentOutputFile As String

                If Globals.GlobalSettings.UserOptions.WesternUnionResidentIOHourlyUpdatesEnabled Then
                    ' The name uses the time one hour ahead, so at 23:30 a daily file name already
                    ' carries the next day's date.
                    ResidentOutputFile = Path.Combine(ResidentOutputFolder, "Residents_" & DateTime.Now.AddHours(1).ToString("MMddyyyyHHmmss") & ".txt")
                Else
                    ResidentOutputFile = Path.Combine(ResidentOutputFolder, "Residents_" & DateTime.Now.AddHours(1).ToString("MMddyyyy") & ".txt")
                End If

                Dim newCulture As CultureInfo = New CultureInfo("en-US")
                ' WesternUnionResidentIOFullSyncTime must read like 02:30 PM. ParseExact throws
                ' otherwise, and the catch below logs it. Only the Hour and Minute of the result
                ' are used.
                Dim FullExportTime As DateTime = DateTime.ParseExact(Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFullSyncTime, "hh:mm tt", newCulture)

                If Not Directory.Exists(ResidentOutputFolder) Then
                    Directory.CreateDirectory(ResidentOutputFolder)
                End If
                If Not Directory.Exists(LastExportFolder) Then
                    Directory.CreateDirectory(LastExportFolder)
                End If

                ' Whether the baseline exists decides between the partial export and the
                ' first-export branch below.
                Dim LastExportFileInfo As New FileInfo(LastExportFile)

                ' A full export runs once the current hour matches the full sync hour and the
                ' minute has reached it, provided the last full sync fell on a different day of
                ' the month. With 02:30 PM it runs on the first call between 14:30 and 14:59.
                If FullExportTime.Hour = DateTime.Now.Hour And DateTime.Now.Minute >= FullExportTime.Minute And Not Globals.GlobalSettings.UserOptions.WesternUnionResidentIOLastFullSync.Day = DateTime.Now.Day Then 'Full export time!
                    'Full Sync
                    LastExport.FullSync = True
                    LastExport.FileName = ResidentOutputFile
                    LastExport.Export()
                    ' In hourly mode the full file is also copied over the baseline, so the next
                    ' partial export starts from it.
                    If Globals.GlobalSettings.UserOptions.WesternUnionResidentIOHourlyUpdatesEnabled Then LastExportFileInfo = New FileInfo(LastExport.FileName) : LastExportFileInfo.CopyTo(LastExportFile, True)
                    Globals.GlobalSettings.UserOptions.WesternUnionResidentIOLastFullSync = DateTime.Now
                    Globals.GlobalSettings.UserOptions.WesternUnionResidentIOLastExport = DateTime.Now
                ElseIf LastExportFileInfo.Exists Then 'Partial Export
                    ' Partial exports run at most once an hour and only in hourly mode.
                    If Globals.GlobalSettings.UserOptions.WesternUnionResidentIOLastExport < DateTime.Now.AddHours(-1) And Globals.GlobalSettings.UserOptions.WesternUnionResidentIOHourlyUpdatesEnabled Then
                        PreviousExport.FileName = LastExportFile
                        ' The old baseline must be read before RestartExport overwrites the same
                        ' file with a fresh full export. Its residents are then handed to the
                        ' partial export.
                        PreviousExport.Import()
                        RestartExport.FullSync = True
                        RestartExport.FileName = LastExportFile
                        RestartExport.Export()
                        LastExport.FullSync = False
                        LastExport.OldResidents = PreviousExport.WesternUnionResidents
                        LastExport.FileName = ResidentOutputFile
                        LastExport.Export()
                        Globals.GlobalSettings.UserOptions.WesternUnionResidentIOLastExport = DateTime.Now
                    End If

                Else ' Probably the first export
                    If Globals.GlobalSettings.UserOptions.WesternUnionResidentIOHourlyUpdatesEnabled Then
                        RestartExport.FullSync = True
                        RestartExport.FileName = LastExportFile
                        RestartExport.Export()
                        ' The 1/1/1970 value marks that no export was ever made. Only then is the
                        ' new baseline also copied into Residents as the first output file.
                        If Globals.GlobalSettings.UserOptions.WesternUnionResidentIOLastExport = CDate("1/1/1970") Then
                            LastExportFileInfo = New FileInfo(RestartExport.FileName)
                            LastExportFileInfo.CopyTo(ResidentOutputFile, True)
                            Globals.GlobalSettings.UserOptions.WesternUnionResidentIOLastExport = DateTime.Now
                        End If
                    End If

                End If
            Catch ex As Exception
                EventLogEntry("Western Union Resident export error: " & ex.ToString, EventLogType.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The automatic form of the main program's "LCP LANDAVEL Import": once a day, while the Quaneren
    ''' interface is current, today's resident file (named like *29-Aug-2011.txt) is imported from
    ''' the import folder and moved to Archive. A file that fails goes to Failures and the error is
    ''' mailed to the Quaneren error address.
    ''' </summary>
    Private Sub PerformLANDAVELImport()
        If Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface <> TFFileIOBase.Interfaces.QuanerenLANDAVEL _
            OrElse Globals.GlobalSettings.UserOptions.LastResidentImport.Date >= Date.Today Then Exit Sub

        Dim inputDirectory As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ImportFolder)
        If Not inputDirectory.Exists Then Exit Sub
        ' The pattern uses the current culture's month abbreviation. On the fifth of a month the
        ' first pattern looks for 05 and the fallback looks for 5, covering names with and without
        ' a leading zero.
        Dim files() As FileInfo = inputDirectory.GetFiles("*" & DateTime.Now.ToString("dd-MMM-yyyy") & ".txt")
        If files.Length = 0 Then files = inputDirectory.GetFiles("*" & DateTime.Now.ToString("d-MMM-yyyy") & ".txt")

        For Each file As FileInfo In files
            Try
                Dim lcp As New QuanerenResidentImport
                lcp.FileName = file.FullName
                ' LastResidentImport is set only after both the import and the move succeed. One
                ' success therefore stops further runs today, while a day with only failures
                ' leaves it unchanged.
                lcp.Import(TFFileIOBase.FileLockParameters.Lock)
                Directory.CreateDirectory(Path.Combine(inputDirectory.FullName, "Archive"))
                file.MoveTo(Path.Combine(inputDirectory.FullName, "Archive", file.Name))
                Globals.GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
            Catch ex As Exception
                If file.Exists Then
                    Directory.CreateDirectory(Path.Combine(inputDirectory.FullName, "Failures"))
                    ' The timestamp appended after the full name keeps repeated failures of the
                    ' same file name from colliding in Failures.
                    file.MoveTo(Path.Combine(inputDirectory.FullName, "Failures", file.Name & DateTime.Now.ToString("MMddyyyyHHmmss")))
                End If
                EventLogEntry("LCP resident import failed for " & file.Name & ": " & ex.Message, EventLogType.Error)
                SendQuanerenErrorEmail("LCP resident import failed for " & file.Name & ": " & ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Sends only when an error address is configured. A failed send is logged and swallowed, so
    ''' the import loop goes on to the next file.
    ''' </summary>
    Private Sub SendQuanerenErrorEmail(Body As String)
        If Globals.GlobalSettings.UserOptions.QuanerenErrorEmail.Length > 0 Then
            Try
                libLockdown.EMail.SendMailTF(Globals.GlobalSettings.UserOptions.QuanerenErrorEmail, "Interface Error", Body, False, "")
            Catch ex As Exception
                EventLogEntry("Could not send error email: " & ex.Message, EventLogType.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads the billing template at the configured path, parses it into a BillingImport and
    ''' imports it. A missing template throws to the caller because that check sits outside the Try.
    ''' Parse or import errors are logged as a message to the event log and in full to the station
    ''' log.
    ''' </summary>
    Private Sub PerformGenericBillingImport()
        Dim fi As FileInfo
        Dim fs As FileStream = Nothing
        If Globals.GlobalSettings.UserOptions.TFGenericBillingEnabled Then
            fi = New FileInfo(Globals.GlobalSettings.UserOptions.TFGenericBillingTemplatePath)
            If Not fi.Exists Then Throw New Exception("Template file not found at " & fi.FullName)
            Try
                fs = New FileStream(fi.FullName, FileMode.Open)
                Dim importer As New libLockdown.GenericImport.BillingTemplateImporter
                Dim bi As libLockdown.GenericImport.BillingImport = importer.Parse(fs)
                bi.Import()
            Catch ex As Exception
                EventLogEntry("Error process TF Generic Billing Import: " & ex.Message, EventLogType.Error)
                Globals.GlobalSettings.Station.LogError("Error process TF Generic Billing Import: " & ex.ToString)
            Finally
                ' Closes the stream whether or not parsing succeeded. fs stays Nothing if opening
                ' the file itself failed.
                If fs IsNot Nothing Then fs.Close()
            End Try
        End If
    End Sub


End Class
