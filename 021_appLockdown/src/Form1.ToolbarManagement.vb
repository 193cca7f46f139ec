' Runs every action on the main form's toolbar. The clicked tool's key picks one branch of a
' single Select Case: switch the main screen through DisplayStack.ShowScreen, open a form, run a
' test tool, or drive an import or export object. Long-running readers are often kept in form
' fields so that ProgressBarWait or ShowWaitBox can follow them, and CloseWait or HideProgressBar
' closes that window on each path. Settings are shared through GlobalSettings.UserOptions.
' Branches read it for feature flags, folders and endpoints, and write it for last-import and
' last-export timestamps. The TRIP and SDC imports and the collection-agency batch export
' coordinate only through LastTRIPImport and LastTRIPExport, so the order in which users run them
' decides whether an export is allowed.
Imports System.IO
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Toolbar Management "
    ''' <summary>
    ''' Handles every toolbar click by matching e.Tool.Key. Keys must match the toolbar's tool keys
    ''' exactly, and an unmatched key does nothing. Exceptions not caught inside a case reach the
    ''' outer Catch, which shows the message and logs it.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' The Try wraps the whole Select, so a branch with no handler of its own still ends in a
        ' message box and an event-log entry and does not escape into the toolbar control's event
        ' code.
        Try
            Select Case e.Tool.Key
                Case "Exit"
                    ' The flag is set before Close because Close raises the form's closing events
                    ' synchronously, and they must already see it.
                    _bImmediateClose = True
                    ' Exit closes through the form's normal closing events. This differs from the
                    ' launcher logout path, which ends the process without them.
                    Me.Close()
                Case "Logout"
                    ' Both logout paths set the immediate-close flag. The non-launcher path then
                    ' reaches Me.Close with the flag already set, exactly like Exit.
                    _bImmediateClose = True
                    ' When started from the launcher, PreShutdown must run first, because
                    ' Environment.Exit ends the process at once without raising the form's closing
                    ' events. Exit code 1 is returned to the launcher.
                    If LauncherUsed Then
                        PreShutdown()
                        Environment.Exit(1)
                        ' Environment.Exit does not return, so this Exit Sub only marks the end of
                        ' the launcher path. Nothing after the Select would run on this path
                        ' anyway.
                        Exit Sub
                    Else
                        Dim strExeFilePath As String
                        ' Without the launcher, a new Lockdown.exe is started from the application
                        ' folder before this instance closes. Shell does not wait, so both
                        ' processes run briefly at the same time. If the exe is missing, Shell
                        ' throws, the outer handler reports it, and this form stays open.
                        strExeFilePath = System.Windows.Forms.Application.StartupPath + "\Lockdown.exe"
                        Shell(strExeFilePath, AppWinStyle.NormalFocus)
                        ' Me.Close runs only after Shell has returned without throwing. A failed
                        ' start therefore leaves the current instance open and the user still
                        ' logged in.
                        Me.Close()
                    End If
                Case "Toggle Force Collect Posting"
                    ' The new value is echoed as True or False.
                    GlobalSettings.UserOptions.ForceCollectPosting = Not GlobalSettings.UserOptions.ForceCollectPosting
                    ' The toggle writes UserOptions directly and asks for no confirmation, so a
                    ' second click reverts it.
                    MessageBox.Show("Force Collect Posting: " & GlobalSettings.UserOptions.ForceCollectPosting)

                Case "Test Block Orders"
                    ' A new test-blocking form is created on every click. Because Show is modeless
                    ' and has no owner, repeated clicks open separate windows, and this handler
                    ' returns at once.
                    Dim tb As frmTestBlocking
                    tb = New frmTestBlocking
                    tb.Show()

                Case "CreateVendRequest"
                    Dim newForm As New frmCreateVendRequest
                    ' Show(Me) makes this form the owner, so the vend-request window stays above
                    ' the main window and is closed with it. It stays modeless, so the toolbar
                    ' remains usable.
                    newForm.Show(Me)

                Case "Nonresident Bond"
                    ' NonresidentBond has no local handler here, so anything it throws reaches the
                    ' outer Catch and is logged there.
                    NonresidentBond()

                Case "Maintenance Timer"
                    ' The timer handler runs once on the UI thread with a Nothing sender, so it
                    ' must not depend on the sender.
                    timMaintenance_Tick(Nothing, EventArgs.Empty)

                Case "Toggle CC Test"
                    ' The value shown next is read after the toggle, so the message always reports
                    ' the state now in force and not the previous one.
                    CreditCard.EnableTestMode = Not CreditCard.EnableTestMode
                    MessageBox.Show("Credit card test mode: " & CreditCard.EnableTestMode)

                Case "Minute Timer"
                    ' As with the maintenance timer, this runs one tick with a Nothing sender.
                    Call timMinute_Tick(Nothing, EventArgs.Empty)

                Case "Edit Tags"
                    Dim frmTag As New frmTagEdit
                    ' The tag editor is modal, so this click handler waits until it closes.
                    ' Nothing is read back from it afterwards.
                    frmTag.ShowDialog()

                Case "Tag Transactions"
                    ' The three tag keys only switch the main screen. All later tag work belongs
                    ' to the screen that DisplayStack shows.
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.TransactionTagging)

                Case "Tag Remittance"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.TagRemittance)

                Case "Tag Reports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.TagReports)

                Case "Import TRIP Response"
                    Dim strFileName As String

                    strFileName = ""
                    ' The dialog gets a prompt, the shared folder as its start, False and the
                    ' "xml" extension. Its result is either a full path or a cancel value that the
                    ' next check filters out.
                    strFileName = OpenFileDialogPath("Select the TRIP file to import.", GlobalSettings.StationConfig.SharedFolder, False, "xml")

                    ' Nothing or an empty path means the dialog was cancelled.
                    If strFileName IsNot Nothing AndAlso strFileName.Length > 0 Then
                        Try
                            ' The TRIP reader takes its path through the FileName property. The
                            ' SDC reader below receives the path as an argument to Import instead.
                            Dim io As New TRIPXMLDebtIO()
                            io.FileName = strFileName

                            ' Import returns a non-empty string when some records failed. The
                            ' errors are shown as a report, but the import still counts as done,
                            ' and the success message follows.
                            Dim strOutput As String = io.Import()
                            If strOutput IsNot Nothing AndAlso strOutput.Length > 0 Then
                                ' rptGeneric wraps the returned error text as a titled report.
                                ' ViewPrintEnum.View previews it on screen and does not send it to
                                ' a printer.
                                Dim rpt As New rptGeneric
                                rpt.Title = "TRIP Import Errors"
                                rpt.Text = strOutput
                                ShowReport(ViewPrintEnum.View, rpt)
                            End If
                            ' LastTRIPImport is what reopens the debt-export gate in the
                            ' Collection Agency Batch Export case. It is stamped even when the
                            ' import returned error text, because only an exception skips this
                            ' line.
                            GlobalSettings.UserOptions.LastTRIPImport = DateTime.Now
                            MessageBox.Show("File successfully imported. ")
                        Catch ex As Exception
                            ' This inner Catch keeps a TRIP failure out of the outer handler, so
                            ' nothing is logged. Because the stamp above is skipped,
                            ' LastTRIPImport keeps its old value and the export gate does not
                            ' reopen.
                            MessageBox.Show("Error importing TRIP file: " & ex.ToString())
                        End Try
                    End If
                Case "Import SDC Files"
                    Dim strFileName As String
                    ' Apart from the prompt, this dialog call matches the TRIP one, so both
                    ' imports start in the shared folder and filter on xml.
                    strFileName = OpenFileDialogPath("Select the SDC file to import.", GlobalSettings.StationConfig.SharedFolder, False, "xml")

                    If strFileName IsNot Nothing AndAlso strFileName.Length > 0 Then
                        Try
                            Dim io As New SDCIO()
                            ' As with TRIP, error text is reported while the import is still
                            ' treated as successful.
                            Dim strOutput As String = io.Import(strFileName)
                            If strOutput IsNot Nothing AndAlso strOutput.Length > 0 Then
                                Dim rpt As New rptGeneric
                                rpt.Title = "SDC Import Errors"
                                rpt.Text = strOutput
                                ShowReport(ViewPrintEnum.View, rpt)
                            End If
                            ' FileImportType is only read here, after Import has run, and this
                            ' handler never sets it. It therefore reflects the file that was just
                            ' processed.
                            Select Case io.FileImportType
                                Case SDCIO.ImportType.RoleImport, SDCIO.ImportType.LocationImport
                                    ' Role and location imports also stamp LastTRIPImport, which
                                    ' unlocks the StrongerDebtCollection export. Balance imports
                                    ' leave it unchanged.
                                    GlobalSettings.UserOptions.LastTRIPImport = DateTime.Now
                                ' The empty BalanceImport case spells out that balance files leave
                                ' the gate alone. Any type not listed also falls through without
                                ' stamping.
                                Case SDCIO.ImportType.BalanceImport
                            End Select
                            MessageBox.Show("File successfully imported. ")
                        Catch ex As Exception
                            ' The full exception is logged, and the user sees only the message.
                            EventLogEntry(Me.GetType, "Error importing SDC file: ", EventLogType.Error, ex)
                            ' The dialog shows only ex.Message, while the log call above receives
                            ' the whole exception object.
                            MessageBox.Show("Error importing SDC file: " & vbCrLf & ex.Message)
                        End Try
                    End If
                Case "Batch Order Export"
                    Try
                        Dim bfrm As frmBatchOrderExport = New frmBatchOrderExport
                        ' Only an OK result gives the completion message. Cancel or the close box
                        ' returns silently, with no message and no log entry.
                        If bfrm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            MessageBox.Show("Export Complete", "Lockdown")
                        End If
                    Catch ex As Exception
                        ' Exceptions raised while creating or showing the export dialog are
                        ' reported here in full. They do not reach the outer handler, so nothing
                        ' is logged.
                        MessageBox.Show("There was a problem exporting the file: " & Environment.NewLine & ex.ToString())
                    End Try
                Case "Export Credits"
                    Dim infForm As New frmGetInfo
                    ' frmGetInfo.ShowDialog takes a prompt, a title and a data type and returns
                    ' the dialog result. On OK, UserInput holds the chosen date.
                    If infForm.ShowDialog("Select the date to export credits from", "Select a Date", frmGetInfo.DataType.Date) = DialogResult.OK Then
                        Try
                            ' The cursor is reset on both the success and failure paths, because
                            ' there is no Finally here.
                            Cursor.Current = Cursors.WaitCursor
                            ' ExportAllCredits receives UserInput as it came from the dialog. The
                            ' date is not converted or validated in this handler.
                            WarehouseCreditExport.ExportAllCredits(infForm.UserInput)
                            Cursor.Current = Cursors.Arrow
                            MessageBox.Show("Export Complete")
                        Catch ex As Exception
                            Cursor.Current = Cursors.Arrow
                            ' The full exception text, stack included, goes to the user, and
                            ' nothing is written to the event log on this path.
                            MessageBox.Show("There was a problem exporting credits: " & ex.ToString())
                        End Try
                    End If

                Case "Export PINs"
                    Dim fil As New FinancialEntityList
                    ' The list is loaded before the Try, so a database failure here goes to the
                    ' outer handler rather than the "error exporting" message. Only the
                    ' CysaRiaInterfaceEnabled, CysaRiaXMLInterfaceEnabled, RentaNexInterfaceEnabled and
                    ' CysaRiaWSInterfaceEnabled branches use this list. The other vendor classes
                    ' are called without it.
                    fil.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                    ' Both lookups target the same list object. The second uses the resident
                    ' release-date search keyed on DateToday and passes False where the first
                    ' passes True, so what it does with the rows already loaded is decided inside
                    ' DBFind.
                    fil.DBFind(False, FinancialEntityList.DBFindEnum.ResidentReleaseDateAfter, FinancialEntity.EntityGroupEnum.Resident, DateToday)
                    Dim blnExportSuccess As Boolean = True
                    Try
                        ' Only the first enabled phone-vendor flag in this chain runs, so the
                        ' order of these branches decides which vendor wins when several flags are
                        ' on. If no flag is set, nothing is exported, but the closing "Export
                        ' Complete" message still appears.
                        If GlobalSettings.UserOptions.CysaRiaInterfaceEnabled Then
                            Dim ptex As New CysaRiaExport
                            ' This exporter receives the whole resident list in a single call.
                            ptex.Export(fil)
                        ElseIf GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled Then
                            Dim ptxml As New CysariaXML
                            ' Residents are exported one at a time, each as an Add record. If one
                            ' call throws, the residents before it have already been sent, and the
                            ' rest are skipped when the Catch takes over.
                            For Each res As FinancialEntity In fil
                                ptxml.ExportResident(res, CysariaXML.RecordType.Add)
                            Next
                        ElseIf GlobalSettings.UserOptions.RentaNexInterfaceEnabled Then
                            Dim rentanex As New RentaNexPhoneExport
                            rentanex.Export(fil)
                        ElseIf GlobalSettings.UserOptions.CTIDebitInterfaceEnabled Then
                            Dim cti As New CTIPhoneInterface
                            ' This branch, like the next two, passes no resident list from this
                            ' handler. The exporter runs on its own.
                            cti.SynchronizeAccounts()
                        ElseIf GlobalSettings.UserOptions.InfinityDebitResidentEnabled Then
                            Dim infdebit As New InfinityDebitTimeResidentExport
                            infdebit.Export()
                        ElseIf GlobalSettings.UserOptions.GTLICMPinServiceEnabled Then
                            Dim drabevo As New GTLICMPinServicePhoneTime
                            drabevo.SynchronizeAccounts()
                        ElseIf GlobalSettings.UserOptions.ICSEnforcerEnabled Then
                            Dim tfio As New ICSEnforcerIO
                            ' Export is called with True and no list. The Catch below handles
                            ' failures in the same way as for every other branch.
                            tfio.Export(True)
                        ElseIf GlobalSettings.UserOptions.ReliancePhoneTimeEnabled Then
                            Dim phone As New RelianceDebitTime
                            ' ExportSiteCode is the common site code. It also feeds the SiteID or
                            ' ExportSiteCode of four later branches.
                            phone.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                            phone.VendorID = GlobalSettings.UserOptions.RelianceDebitTimeVendorID
                            ' The Reliance service uses the CysariaWSUserID and CysariaWSUserKey
                            ' settings as its credentials.
                            phone.WsUserName = GlobalSettings.UserOptions.CysariaWSUserID
                            phone.WsPassword = GlobalSettings.UserOptions.CysariaWSUserKey
                            phone.WsEndpoint = GlobalSettings.UserOptions.RelianceDebitTimeEndpoint
                            ' UsePhoneOrderID and the certificate name are passed through from
                            ' UserOptions unchanged. This handler applies no default when they are
                            ' empty.
                            phone.UsePhoneOrderID = GlobalSettings.UserOptions.UsePhoneOrderID
                            phone.WsCertificateName = GlobalSettings.UserOptions.RelianceCertificateName
                            phone.SyncronizeAccounts()
                        ElseIf GlobalSettings.UserOptions.LatticeUseRealtimeDebitService Then
                            Dim lattice As New LatticeDebitRealtimeTimeIO
                            ' This branch has its own endpoint option. The next branch and two
                            ' later ones all read the shared PhoneInterfaceServiceEndpoint
                            ' instead.
                            lattice.LatticeServiceEndPoint = GlobalSettings.UserOptions.LatticePhoneTimeEndPoint
                            lattice.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                            lattice.SyncronizeAccounts()
                        ElseIf GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled Then
                            Dim renmerenService As New RenmerenDebitTimeRealTimeIO
                            renmerenService.RenmerenServiceEndpoint = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                            renmerenService.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                            renmerenService.SynchronizeAccounts()
                        ElseIf GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled Then
                            Dim secwebservice As New CalbemexWebInterface
                            ' synch is declared here and not outside the If chain, so each branch
                            ' that reports errors has its own empty string to start from.
                            Dim synch As String = ""
                            secwebservice.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                            ' CustomerID comes from CysariaWSUserID and UserName from
                            ' CysariaWSUserKey.
                            secwebservice.CustomerID = GlobalSettings.UserOptions.CysariaWSUserID
                            secwebservice.UserName = GlobalSettings.UserOptions.CysariaWSUserKey
                            secwebservice.EndPoint = GlobalSettings.UserOptions.CalbemexWebEndPoint
                            ' The main endpoint and the proxy endpoint are both set before
                            ' FullSync, which is the only network call in this branch.
                            secwebservice.ProxyEndPoint = GlobalSettings.UserOptions.CalbemexWebProxyEndPoint
                            ' synch is passed in empty and read back afterwards. Any text means
                            ' the sync reported errors.
                            secwebservice.FullSync(synch)
                            If synch.Length > 0 Then
                                MessageBox.Show("There was an error exporting: " & vbCrLf & synch, "Export Error")
                            End If
                        ElseIf GlobalSettings.UserOptions.ICSWebServiceEnabled Then
                            Dim synch As String = ""
                            ' This service gets no endpoint or site code from this handler, only
                            ' the empty string it fills.
                            Dim icsws As New ICSPhoneTimeWS
                            ' syncstring is filled by the call. An empty string means no errors.
                            icsws.SyncronizeAccounts(synch)
                            If synch.Length > 0 Then
                                MessageBox.Show("There were errors during the account sync:" & vbCrLf & synch, "Export Error")
                            End If
                        ElseIf GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled Then
                            Dim ptws As New CysaRiaWSInterface
                            ' Every credential, endpoint and PIN option is passed as an argument
                            ' here, together with the list loaded before the Try and True as the
                            ' last argument.
                            ptws.Export(fil, GlobalSettings.UserOptions.CysariaWSExportPINType, GlobalSettings.UserOptions.CysariaWSAppendPINToPhoneOrderID, GlobalSettings.UserOptions.CysaRiaPhotosEnabled, GlobalSettings.UserOptions.CysariaWSUserID, GlobalSettings.UserOptions.CysariaWSUserKey, GlobalSettings.UserOptions.CysariaWSEndpoint, True)
                        ElseIf GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled Then
                            Dim syncString As String = ""
                            ' TurnkeyInterface is created without any settings from this handler
                            ' before its sync call.
                            Dim turnKey As New TurnkeyInterface
                            turnKey.SynchronizeAccounts(syncString)
                            If syncString.Length > 0 Then
                                MessageBox.Show("There were errors during the account sync:" & vbCrLf & syncString, "Export Error")
                            End If
                        ElseIf GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled Then
                            Dim syncstring As String = ""
                            Dim compapp As New ComAppWebInterface
                            ' The ComApp object takes the same shared endpoint as the Renmeren
                            ' branch, and the site code goes into a property named ExportSiteCode.
                            compapp.ComAppServiceEndpoint = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                            compapp.ExportSiteCode = GlobalSettings.UserOptions.ExportSiteCode
                            compapp.SynchronizeAccounts(syncstring)
                            If syncstring.Length > 0 Then
                                MessageBox.Show("There were errors during the account sync:" & vbCrLf & syncstring, "Export Error")
                            End If
                        ElseIf GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled Then
                            Dim syncstring As String = ""
                            Dim homewav As New HomeWAVInterface
                            ' HomeWAVEndpoint is the only setting given before SynchronizeAccounts
                            ' runs.
                            homewav.HomeWAVEndpoint = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                            homewav.SynchronizeAccounts()
                            If syncstring.Length > 0 Then
                                MessageBox.Show("There were errors during the account sync:" & vbCrLf & syncstring, "Export Error")
                            End If
                        ElseIf GlobalSettings.UserOptions.CSGDebitInterfaceEnabled Then
                            Dim syncstring As String = ""
                            ' CSG receives no settings from this handler. Its error text becomes
                            ' the result of the call.
                            Dim csg As New CSGPhoneInterface
                            ' CSG returns its error text instead of filling a passed string.
                            syncstring = csg.SynchronizeAccounts
                            If syncstring.Length > 0 Then
                                MessageBox.Show("There were errors during the account sync:" & vbCrLf & syncstring, "Export Error")
                            End If
                        ElseIf GlobalSettings.UserOptions.SyvedexDebitInterfaceEnabled Then
                            Dim syncstring As String = ""
                            ' SyvedexDebitService is created and synchronized with no settings
                            ' passed from this handler.
                            Dim enc As New SyvedexDebitService
                            enc.SynchronizeAccounts()
                            If syncstring.Length > 0 Then
                                MessageBox.Show("There were errors during the account sync:" & vbCrLf & syncstring, "Export Error")
                            End If
                        ElseIf GlobalSettings.UserOptions.TALSALIADebitInterfaceEnabled Then
                            Dim syncstring As String = ""
                            ' A non-null FailureResponse marks a failed sync. The message carries
                            ' its status code and request id.
                            Dim result = TALSALIAPhoneInterface.SynchronizeAccounts()
                            If result.FailureResponse IsNot Nothing Then
                                ' Only the status code and the request id from the failure
                                ' response go into the message. Any other fields of that response
                                ' are not shown.
                                syncstring = $"Sync Failed: Status: {result.FailureResponse.response.output.statusCode}; RequestId: {result.FailureResponse.requestId}"
                            End If
                            If syncstring.Length > 0 Then
                                MessageBox.Show("There were errors during the account sync:" & vbCrLf & syncstring, "Export Error")
                            End If
                        End If
                        ' This runs after every branch that did not throw, including after a
                        ' branch has already shown its own error text. The user can therefore see
                        ' an error box followed by "Export Complete".
                        MessageBox.Show("Export Complete", "Export Complete")
                    Catch ex As Exception
                        ' A thrown exception skips the closing Export Complete box, so the user
                        ' sees only this one message, with the full exception text.
                        MessageBox.Show("There was an error exporting: " & ex.ToString(), "Export Error")
                    End Try

                Case "SyvoniaInventoryImport"
                    ' The Syvonia export format takes priority over EnableATGInventoryImport. If
                    ' neither applies, this tool does nothing.
                    If GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.Syvonia Then
                        Try
                            ' The dialog gets an empty prompt, the site folder and False, with no
                            ' extension filter argument.
                            Dim strInvFile As String = OpenFileDialogPath("", GlobalSettings.StationConfig.SiteFolder, False)
                            ' Cancelling yields an empty or Nothing result. Because VB string
                            ' comparison treats Nothing as equal to "", both skip the import
                            ' without a message.
                            If strInvFile <> "" Then
                                Dim tfio As New SyvoniaInventoryAdjustIO()
                                tfio.FileName = strInvFile
                                ' Adjustments always go to the first inventory location.
                                tfio.Inventory = GlobalSettings.InventoryLocations(0)
                                tfio.Import()
                                ' MsgBox is used here with the Information style instead of
                                ' MessageBox. The text and the outcome are the same as in the ATG
                                ' branch.
                                MsgBox("Inventory Levels Imported.", MsgBoxStyle.Information)
                            End If
                        Catch ex As Exception
                            ' Every failure in this branch, whether from the dialog, the reader or
                            ' Import, gets the same invalid-format wording together with the
                            ' exception message.
                            MsgBox("The file is not in a valid inventory adjustment format: " & ex.Message, MsgBoxStyle.Exclamation)
                        End Try
                    ElseIf GlobalSettings.UserOptions.EnableATGInventoryImport Then
                        Try
                            Dim strInvFile As String = OpenFileDialogPath("", GlobalSettings.StationConfig.SiteFolder, False)
                            If strInvFile <> "" Then
                                Dim tfio As New ATGInventoryAdjustIO()
                                tfio.FileName = strInvFile
                                tfio.Inventory = GlobalSettings.InventoryLocations(0)
                                ' Import runs before any archive step, so the file is still in
                                ' place while it is read.
                                tfio.Import()

                                ' After an ATG import, the file is moved to "ATG Archive" with
                                ' _yyyyMMdd_HHmmss inserted before the extension, so the same file
                                ' name can be imported again. An archive failure is only logged,
                                ' and the import is still reported.
                                If (File.Exists(strInvFile)) Then
                                    Try
                                        Dim dirArchive As DirectoryInfo = New DirectoryInfo(Path.Combine(GlobalSettings.StationConfig.SiteFolder, "ATG Archive"))
                                        If (Not dirArchive.Exists()) Then
                                            dirArchive.Create()
                                        End If
                                        ' File.Move throws if the target name already exists. The
                                        ' per-second stamp makes that unlikely, and such a throw
                                        ' only reaches the logging Catch below.
                                        File.Move(strInvFile, Path.Combine(dirArchive.FullName, Path.GetFileNameWithoutExtension(strInvFile) + "_" + DateTime.Now.ToString("yyyyMMdd_HHmmss") + Path.GetExtension(strInvFile)))
                                    Catch ex As Exception
                                        ' The exception is joined into the log text with ToString
                                        ' and is not passed as a separate argument, as it is in
                                        ' the SDC logging call.
                                        EventLogEntry(Me.GetType, "Could Not Archive File: " & strInvFile & " because: " + ex.ToString(), EventLogType.Error)
                                    End Try
                                End If

                                MsgBox("Inventory Levels Imported.", MsgBoxStyle.Information)
                            End If
                        Catch ex As Exception
                            MsgBox("The file is not in a valid inventory adjustment format: " & ex.Message, MsgBoxStyle.Exclamation)
                        End Try
                    End If

                Case "Interest Distribution"
                    ' Interest distribution only switches the main screen. The list screen does
                    ' all further work.
                    Call DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.BankInterestDistributionList)

                Case "Bond Listing"
                    Call DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.BondListing)
                    ' Exit Sub leaves the handler at once. Since nothing follows the Select, the
                    ' effect is the same as letting the case end.
                    Exit Sub

                Case "Bond Reports"
                    ' Of the three bond screens opened here, only the reports screen gets True as
                    ' a second ShowScreen argument.
                    Call DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.BondPrinting, True)
                    Exit Sub

                Case "Check Export"
                    Dim frm As New frmCheckExport
                    ' The check export form is modal, and this handler does nothing with its
                    ' result.
                    frm.ShowDialog()

                Case "Collection Agency Batch Export"
                    Dim frm As New frmGetDateRange
                    frm.lblPrompt.Text = "Select the date range to export."
                    ' StartDate and EndDate are read only after an OK result. Cancel leaves the
                    ' Select, and nothing is exported or stamped.
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Try
                            Dim debtcollection As New TransactionList
                            Dim strExportFile As String
                            ' The debt transfers to a collection fund within the chosen dates, of
                            ' every resident (the writers take transfers). The TRIP and SDC
                            ' branches then run further DBFind calls on the same list.
                            debtcollection.DBFind(True, TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.ResidentDebtTransfer, 0, frm.StartDate, frm.EndDate)

                            ' objFileIO is typed as the common TFFileFromString base so that its
                            ' FileName can be read after the Select. Each format casts back to its
                            ' own class to call Export.
                            Dim objFileIO As TFFileFromString

                            Select Case GlobalSettings.UserOptions.DebtExportFormat
                                Case DebtExportFormat.PPS
                                    objFileIO = New ProfessionalPlacementExport
                                    ' Both CSV formats write to the same Collections.csv path in
                                    ' DebtExportFolder, so they share one output name.
                                    objFileIO.FileName = IO.Path.Combine(GlobalSettings.UserOptions.DebtExportFolder, "Collections.csv")
                                    CType(objFileIO, ProfessionalPlacementExport).Export(debtcollection)
                                Case DebtExportFormat.HES
                                    objFileIO = New HESDebtExport()
                                    objFileIO.FileName = IO.Path.Combine(GlobalSettings.UserOptions.DebtExportFolder, "Collections.csv")
                                    CType(objFileIO, HESDebtExport).Export(debtcollection)
                                Case DebtExportFormat.TRIP
                                    objFileIO = New TRIPXMLDebtIO()
                                    ' Debt exports alternate with imports. An export is allowed
                                    ' only if no export has happened since the last import, or if
                                    ' no import has ever been recorded (LastTRIPImport equals
                                    ' DefaultDate). Otherwise the exception below is caught at the
                                    ' end of this case and shown as "There was a problem
                                    ' exporting".
                                    If (GlobalSettings.UserOptions.LastTRIPExport <= GlobalSettings.UserOptions.LastTRIPImport OrElse GlobalSettings.UserOptions.LastTRIPImport = DefaultDate) Then
                                        ' One timestamp is taken before the lookups. The query's
                                        ' upper bound and the stored LastTRIPExport are therefore
                                        ' the same instant, and the next window starts exactly
                                        ' where this one ended.
                                        Dim dtTRIPExportTime As DateTime = DateTime.Now
                                        ' The string is converted to a Date for this comparison. A
                                        ' LastTRIPExport at or before that day counts as "never
                                        ' exported", and the export then covers the last 8 days up
                                        ' to now instead of the span since the previous export.
                                        If (GlobalSettings.UserOptions.LastTRIPExport > "1/1/1900") Then
                                            debtcollection.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, GlobalSettings.UserOptions.LastTRIPExport, dtTRIPExportTime)
                                            ' The new export time is written after the file
                                            ' is produced. The next export's window therefore
                                            ' starts where this window ended, and the gate above stays
                                            ' closed until an import moves LastTRIPImport past it.
                                        Else
                                            ' With no earlier export, a run at noon queries debts
                                            ' from noon eight days earlier up to this run's
                                            ' timestamp.
                                            debtcollection.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, dtTRIPExportTime.AddDays(-8), dtTRIPExportTime)
                                        End If

                                        ' DebtsNoTransfer runs after the date lookup, on the same
                                        ' list and with False again, before the file is written.
                                        debtcollection.DBFind(False, TransactionList.DBFindEnum.DebtsNoTransfer)
                                        ' An old TRIPDebtExport.xml in the export folder is
                                        ' deleted first, while the new file is written as
                                        ' TRIPDebtExport.txt in that same folder.
                                        If File.Exists(IO.Path.Combine(GlobalSettings.UserOptions.DebtExportFolder, "TRIPDebtExport.xml")) Then
                                            File.Delete(IO.Path.Combine(GlobalSettings.UserOptions.DebtExportFolder, "TRIPDebtExport.xml"))
                                        End If
                                        objFileIO.FileName = IO.Path.Combine(GlobalSettings.UserOptions.DebtExportFolder, "TRIPDebtExport.txt")
                                        CType(objFileIO, TRIPXMLDebtIO).Export(debtcollection)
                                        GlobalSettings.UserOptions.LastTRIPExport = dtTRIPExportTime
                                    Else
                                        Throw New Exception("You have not recieved an import since your last export")
                                    End If
                                Case DebtExportFormat.SDC
                                    Dim fileIOsdc As New SDCDebtFile
                                    ' StrongerDebtCollection uses the same
                                    ' LastTRIPExport/LastTRIPImport pair as TRIP, so an export
                                    ' from either format closes the gate for both.
                                    If (GlobalSettings.UserOptions.LastTRIPExport <= GlobalSettings.UserOptions.LastTRIPImport OrElse GlobalSettings.UserOptions.LastTRIPImport = DefaultDate) Then
                                        If (GlobalSettings.UserOptions.LastTRIPExport > "1/1/1900") Then
                                            ' This overload takes three leading zeros before the
                                            ' date range, unlike the TRIP call above.
                                            debtcollection.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, 0, 0, GlobalSettings.UserOptions.LastTRIPExport, DateTime.Now)
                                            ' Here LastTRIPExport is stored before the file is
                                            ' written. If the SDC export throws, the stamp has
                                            ' already moved and the gate stays closed until the
                                            ' next import.
                                            GlobalSettings.UserOptions.LastTRIPExport = DateTime.Now
                                        Else
                                            debtcollection.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, 0, 0, DateTime.Now.AddDays(-8), DateTime.Now)
                                            ' In the default-date case, the query and the stamp
                                            ' also call DateTime.Now separately, so the stored
                                            ' time is a moment later than the window's end.
                                            GlobalSettings.UserOptions.LastTRIPExport = DateTime.Now
                                        End If

                                        debtcollection.DBFind(False, TransactionList.DBFindEnum.DebtsNoTransfer)
                                        ' objFileIO stays Nothing on this branch, so the reported
                                        ' path comes from fileIOsdc rather than from the check
                                        ' after the Select.
                                        fileIOsdc.Export(debtcollection)

                                        strExportFile = fileIOsdc.FileName

                                        ' RunSDCErrorsReport receives ExportErrors only after
                                        ' Export has returned. A throw from Export skips it and
                                        ' goes to the Catch.
                                        RunSDCErrorsReport(fileIOsdc.ExportErrors)
                                    Else
                                        Throw New Exception("You have not recieved an import since your last export")
                                    End If
                            End Select

                            ' For ProfessionalPlacement, HES and TRIP the path comes from
                            ' objFileIO. If DebtExportFormat matches no case, both are Nothing and
                            ' the message shows no path.
                            If objFileIO IsNot Nothing Then strExportFile = objFileIO.FileName

                            ' The completion box shows the path chosen above. The file itself is
                            ' not checked for existence here.
                            MessageBox.Show("Exported to " & strExportFile, "Export Complete")
                        Catch ex As Exception
                            ' Only ex.Message is shown. The gate exception from the TRIP and SDC
                            ' branches therefore reaches the user as its plain text.
                            MessageBox.Show("There was a problem exporting: " & ex.Message)
                        End Try
                    End If

                Case "LCP LANDAVEL Import"

                    Try
                        ' The reader is created before the file search, but its FileName is set
                        ' only when exactly one file matches.
                        Dim lcp As New QuanerenResidentImport

                        ' GetFiles throws if ImportFolder does not exist, and that throw reaches
                        ' the Import Error message below.
                        Dim inputDirectory = New DirectoryInfo(GlobalSettings.UserOptions.ImportFolder)
                        ' This first looks for a file ending in today's date with a two-digit day,
                        ' then retries with a one-digit day. The two patterns differ only on days
                        ' 1 to 9, where the day is written as "05-" versus "5-". The month
                        ' abbreviation follows the current culture.
                        Dim files() As FileInfo = inputDirectory.GetFiles("*" + DateTime.Now.ToString("dd-MMM-yyyy") + ".txt")
                        'Search for file formatted as 29-Aug-2011
                        If files.Length = 0 Then
                            files = inputDirectory.GetFiles("*" + DateTime.Now.ToString("d-MMM-yyyy") + ".txt")
                        End If

                        ' Exactly one matching file must exist. None gives a not-found message,
                        ' and two or more are listed so the user can remove the extras.
                        If files.Length = 1 Then
                            lcp.FileName = files(0).FullName
                            ' The progress window attaches to the reader before Import, which is
                            ' called with FileLockParameters.Lock.
                            ProgressBarWait(lcp, "Importing Residents")
                            lcp.Import(TFFileIOBase.FileLockParameters.Lock)
                            Try
                                ' The file is moved into an Archive subfolder of ImportFolder,
                                ' which is not created here. If the move fails, it is only logged,
                                ' and the import is still reported complete.
                                File.Move(lcp.FileName, Path.Combine(GlobalSettings.UserOptions.ImportFolder, Path.Combine("Archive\", files(0).Name)))
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Could not archive LCP resident file: " & ex.Message, EventLogType.Error)
                            End Try

                            ' LastResidentImport is stamped after the archive attempt, whether or
                            ' not the move succeeded.
                            GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
                            MessageBox.Show("Import Complete")
                        ElseIf files.Length = 0 Then
                            MessageBox.Show("No export file exists with today's date.", "File Not Found")
                        Else
                            Dim sb As New System.Text.StringBuilder
                            ' The message lists every matched full path, one per line, after the
                            ' instruction, so the user can see which files to remove.
                            sb.Append("There are multiple export files for today.  Please make sure there is only one file with today's date. ")
                            sb.Append(Environment.NewLine)
                            For Each fi As FileInfo In files
                                sb.Append(fi.FullName)
                                sb.Append(Environment.NewLine)
                            Next

                            MessageBox.Show(sb.ToString(), "Multiple Export Files", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Import Error: " & ex.Message)
                    Finally
                        ' CloseWait runs even when no file was found and the wait box was never
                        ' shown.
                        CloseWait()
                    End Try

                Case "DSI Import"
                    Try
                        ' The wait box opens before the timestamp and the import, and the Finally
                        ' closes it on both paths.
                        ShowWaitBox("Importing Residents")
                        ' The import time is recorded before Import runs, so it is kept even if
                        ' the import throws.
                        GlobalSettings.UserOptions.LastDSIImport = DateTime.Now
                        Dim dsiImport As New DSIResidentImport
                        dsiImport.Import()
                        dsiImport = Nothing
                        MessageBox.Show("Import Complete", "Lockdown")
                    Catch ex As Exception
                        MessageBox.Show("DSI Interface Error: " & ex.ToString() & vbCrLf & ex.StackTrace, "DSI Import Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Finally
                        CloseWait()
                    End Try

                Case "VisionAir Import"
                    Try
                        ' The VisionAir branch mirrors DSI: wait box, timestamp, import, message,
                        ' and a Finally that closes the wait box.
                        ShowWaitBox("Importing Residents")
                        ' As with DSI, the time is stamped before the import itself.
                        GlobalSettings.UserOptions.LastVisionAirRMSImport = DateTime.Now
                        Dim visionairImport As New clVisionairRMSInterface
                        visionairImport.Import()
                        visionairImport = Nothing
                        MessageBox.Show("Import Complete", "Lockdown")
                    Catch ex As Exception
                        MessageBox.Show("VisionAir Interface Error: " & ex.ToString() & vbCrLf & ex.StackTrace, "VisionAir RMS Import Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Finally
                        CloseWait()
                    End Try

                Case "Import Users"
                    ' This dialog call passes only a prompt and the shared folder, with no
                    ' extension filter.
                    Dim strFileName As String = OpenFileDialogPath("Select the User File", GlobalSettings.StationConfig.SharedFolder)
                    If strFileName.Length > 0 Then
                        Try
                            ' The reader is kept in a field while ProgressBarWait reports on it,
                            ' and the field is cleared in Finally on every path.
                            _TFUserIO = New TFUserIO
                            ProgressBarWait(_TFUserIO, "Importing Users")
                            _TFUserIO.FileName = strFileName
                            ' A successful import shows no completion message. Success is visible
                            ' only as the progress window closing in Finally.
                            _TFUserIO.Import()
                        Catch ex As Exception
                            MessageBox.Show("There was a problem importing users: " & ex.ToString(), "Lockdown")
                        Finally
                            CloseWait()
                            _TFUserIO = Nothing
                        End Try
                    End If

                Case "Export Users"
                    Try
                        ' Users are exported to Users.csv in the site folder. The same form field
                        ' used for imports holds the object and is cleared in Finally.
                        _TFUserIO = New TFUserIO
                        _TFUserIO.FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "Users.csv")
                        _TFUserIO.ExportUsers()
                        MessageBox.Show("Users exported to " & _TFUserIO.FileName, "Users Exported")
                    Catch ex As Exception
                        MessageBox.Show("There was a problem exporting users: " & ex.ToString(), "Lockdown")
                    Finally
                        _TFUserIO = Nothing
                    End Try

                Case "Group Money Receipt"
                    ' The group money keys only switch the main screen. Each screen handles its
                    ' own work.
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.GroupReceipt)
                Case "Group Billing"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.BillGroup)

                Case "Group Pay"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.GroupPay)

                Case "Debt Collection"
                    ' Debt collection opens the resident debt list screen. Writing transfers and
                    ' exports is handled by the batch export case.
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentDebtCollectionList)

                Case "Handheld Post Test"
                    ' _TestInProgress stays true for the whole loop and is cleared only when the
                    ' loop ends normally. An exception inside the loop goes to the outer handler
                    ' with the flag still set.
                    _TestInProgress = True
                    Dim testStart As DateTime = DateTime.Now
                    Dim fil As New FinancialEntityList
                    Dim prl As New ProductList
                    ' All residents and all active products are loaded once, before the thread
                    ' starts, and handed to SyncTester together with a connection string built
                    ' from the site's database name.
                    fil.DBFind(True, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.Resident)
                    prl.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)

                    Dim st As New SyncTester(GlobalSettings.StationConfig.DBConnectString(GlobalSettings.Site.DBName), fil, prl)
                    Dim syncThread As New System.Threading.Thread(AddressOf st.TESTSimulateSync)
                    ' The simulated sync is started on a separate thread before the loop, so it
                    ' runs alongside the reposting done on the UI thread.
                    syncThread.Start()

                    ' This test holds the UI thread for 20 minutes. On every pass it marks
                    ' handheld 1201's lines below 500 as unposted again, so the same lines are
                    ' reposted while SyncTester runs on its own thread. DoEvents keeps the window
                    ' painting and lets other toolbar clicks run inside this loop.
                    Do While testStart.AddMinutes(20) > DateTime.Now
                        ' The update statement is a fixed string with no parameters and is sent
                        ' again on every pass.
                        GlobalSettings.Database.SQLNonQuery("update handheldtransactions set isposted = 0 where handheldcode = '1201' and handheldlineid < 500")
                        ' Orders are processed and invoices finalized on every pass, so the
                        ' reposted lines are handled again each time around.
                        ProcessHandheldOrders()
                        AttemptFinalizeInvoices(True)
                        Application.DoEvents()
                    Loop
                    _TestInProgress = False
                    ' The sync thread is aborted only after the 20 minutes have elapsed. The
                    ' Complete box then follows.
                    syncThread.Abort()
                    MessageBox.Show("Complete")

                Case "Bond Funds"
                    Dim bond As New frmBondFundEdit
                    bond.ShowDialog()

                Case "Bondsmen"
                    Dim blist As New frmBondsmanEdit
                    blist.ShowDialog()

                Case "WITS Import"
                    Try
                        Dim msgresp As MsgBoxResult = MsgBoxResult.Yes
                        Dim strWITSFile As String

                        ' The A: drive is preferred over C:. If neither file exists, msgresp stays
                        ' Yes and the import is attempted with the C: path.
                        If IO.File.Exists("A:\WITS.txt") Then
                            strWITSFile = "A:\WITS.txt"
                        Else
                            strWITSFile = "C:\WITS.txt"
                        End If

                        If IO.File.Exists(strWITSFile) Then
                            ' The file's last write time is compared in local time against
                            ' midnight today minus five days.
                            Dim obFile As New FileInfo(strWITSFile)
                            ' A file last written before midnight five days ago needs
                            ' confirmation. Only Yes proceeds, and No or Cancel skip the import.
                            If obFile.LastWriteTime < Date.Today.AddDays(-5) Then
                                msgresp = MsgBox("The WITS file appears old.  Do you want to use it anyway?", MsgBoxStyle.YesNoCancel)
                            Else
                                msgresp = MsgBoxResult.Yes
                            End If
                        End If

                        If msgresp = MsgBoxResult.Yes Then
                            ' _WITS is a form field so that ProgressBarWait can follow it. The
                            ' file name is set after the progress window has attached.
                            _WITS = New WITS
                            ProgressBarWait(_WITS, "WITS Import in Progress")
                            _WITS.FileName = strWITSFile
                            _WITS.Import()
                            ' The WITS file is deleted only after Import returns without throwing.
                            IO.File.Delete(strWITSFile)
                        End If
                        ' HideProgressBar runs on the success path here and again in the Catch,
                        ' and CloseWait then runs in Finally on both paths.
                        HideProgressBar()
                    Catch ex As Exception
                        HideProgressBar()
                        MsgBox(ex.Message)
                    Finally
                        CloseWait()
                    End Try

                Case "SR WITS Import"
                    Try
                        Dim sr As New SRWits
                        ' ClientImportDialog gets the import folder and a default path of WITS.TXT
                        ' inside it, and its result becomes the reader's FileName.
                        sr.FileName = ClientImportDialog(GlobalSettings.UserOptions.ImportFolder, Path.Combine(GlobalSettings.UserOptions.ImportFolder, "WITS.TXT"))
                        ProgressBarWait(sr, "Importing Residents")
                        sr.Import()
                        ' CloseWait is called by hand on each path, before the message box,
                        ' instead of in a Finally.
                        CloseWait()
                        MessageBox.Show("Import Complete")
                    Catch ex As Exception
                        CloseWait()
                        MessageBox.Show("There was a problem with the import." & vbCrLf & vbCrLf & ex.Message)
                    End Try


                Case "Cashless Import"
                    ' The wait window is created before the Try so that both the success path and
                    ' the Catch can close it.
                    Dim wait As New frmWait
                    Try
                        Dim msgresp As MsgBoxResult = MsgBoxResult.Yes
                        ' ClientImportDialog supplies the path, with a default of Cashless.xls in
                        ' the shared folder.
                        Dim strCashlessFile = ClientImportDialog(GlobalSettings.StationConfig.SharedFolder, Path.Combine(GlobalSettings.StationConfig.SharedFolder, "Cashless.xls"))
                        ' If the chosen file does not exist, the age check is skipped, msgresp
                        ' stays Yes, and the import still runs with that path.
                        If System.IO.File.Exists(strCashlessFile) Then
                            Dim fi As New IO.FileInfo(strCashlessFile)
                            ' The same five-day rule as the WITS import applies.
                            If fi.LastWriteTime < Date.Today.AddDays(-5) Then
                                msgresp = MsgBox("The Cashless file appears old.  Do you want to use it anyway?", MsgBoxStyle.YesNoCancel)
                            Else
                                msgresp = MsgBoxResult.Yes
                            End If
                        End If

                        If msgresp = MsgBoxResult.Yes Then
                            Dim krni As New CashlessResidentsXLS
                            wait.Message = "Cashless Import in Progress"
                            wait.Show()
                            ' Refresh paints the wait window straight away. Import runs on the UI
                            ' thread, so without it the window could stay unpainted until the
                            ' import ends.
                            wait.Refresh()
                            krni.FileName = strCashlessFile
                            krni.Import()
                            ' LastResidentImport is stamped only when the import ran.
                            GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
                            ' The wait window is closed after the timestamp, so a failure in the
                            ' stamp would also go to the Catch below.
                            wait.Close()
                        End If
                    Catch ex As Exception
                        wait.Close()
                        HideProgressBar()
                        MsgBox(ex.Message)
                    End Try

                Case "Import Price List"
                    ' Price lists cannot be imported while posting is in progress.
                    If GlobalSettings.UserOptions.BlockOrdering Then
                        MsgBox("Posting in Progress--Import Price List Disabled.")
                    Else
                        Dim frm As New frmImportPricelist
                        frm.ShowDialog()
                    End If

                Case "Generic Excel Import"
                    ' There is no Catch in this case, so import failures reach the outer handler's
                    ' message and log. The Finally still closes and disposes the wait window
                    ' first.
                    Dim wait As New frmWait
                    Try
                        Dim krni As New GenericExcelImport
                        wait.Message = "Import in Progress"
                        wait.Show()
                        wait.Refresh()
                        ' The wait window is already showing when the file dialog opens, so it
                        ' stays visible while the user picks a file.
                        krni.FileName = ClientImportDialog(GlobalSettings.StationConfig.SharedFolder, Path.Combine(GlobalSettings.StationConfig.SharedFolder, "Residents.xls"))
                        krni.Import()
                    Finally
                        wait.Close()
                        wait.Dispose()
                    End Try

                Case "Reprint Receipt"
                    Dim strNumber As String
                    strNumber = InputBox("Enter the receipt number:", "Reprint Receipt")
                    ' IsNumeric also accepts values such as "1.5" or "1e3", which CLng rounds or
                    ' expands. A cancelled InputBox returns an empty string, which fails IsNumeric
                    ' without showing the invalid-number message.
                    If IsNumeric(strNumber) Then
                        ' PrintReceipt gets Print mode, the converted number and the flags False
                        ' and True. IsNumeric has already accepted the text, so CLng will not fail
                        ' on the format.
                        PrintReceipt(ViewPrintEnum.Print, CLng(strNumber), False, True)
                    Else
                        If strNumber.Trim.Length > 0 Then MsgBox("That is not a valid receipt number.")
                    End If

                Case "Batch Receipt Print"
                    Dim frm As New frmBatchReceipts
                    frm.ShowDialog()
                    frm.Dispose()

                Case "WITS Export"
                    Dim strAnswer As String = ""
                    ' InputBox is called without a title and with 1000 as the default, so pressing
                    ' OK at once writes a file with 1000 accounts.
                    strAnswer = InputBox("How many inmate accounts in the file?", , "1000")
                    If IsNumeric(strAnswer) Then
                        Try
                            _WITS = New WITS
                            ProgressBarWait(_WITS, "Importing WITS")
                            _WITS.FileName = "C:\WITSTest.txt"
                            ' The test file is always written to a fixed path on drive C. The
                            ' count is converted with CLng after IsNumeric has accepted the text.
                            _WITS.ExportTestFile(CLng(strAnswer))
                            ' LastResidentImport is stamped after the test file is written, as the
                            ' resident imports do.
                            GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        Finally
                            CloseWait()
                        End Try
                    End If

                Case "Generic LANDAVEL Import 1"
                    Try
                        _SyrevelImport = New SyrevelIO()
                        ' The SyrevelIO reader attaches to the progress window before the dialog
                        ' runs. The timestamp is written only when Import returns without
                        ' throwing.
                        ProgressBarWait(_SyrevelImport, "Importing Residents")
                        _SyrevelImport.FileName = ClientImportDialog(GlobalSettings.UserOptions.ImportFolder, System.IO.Path.Combine(GlobalSettings.UserOptions.ImportFolder, "csdownld.txt"))
                        _SyrevelImport.Import()
                        GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Import Error", MessageBoxButtons.OK)
                    Finally
                        CloseWait()
                    End Try

                Case "Wise Import"
                    ' WiseInterfaceEnabled picks between two readers. Both branches run the same
                    ' dialog, import and stamp steps, and differ only in the class and field used.
                    If GlobalSettings.UserOptions.WiseInterfaceEnabled Then
                        Try
                            _WiseImport = New CylaVelIO()
                            ProgressBarWait(_WiseImport, "Importing Residents")
                            Dim filename As String = OpenFileDialogPath("", GlobalSettings.UserOptions.ImportFolder)
                            ' An empty file name skips the import and the stamp, while the Finally
                            ' still closes the progress window.
                            If filename <> "" Then
                                _WiseImport.FileName = filename
                                _WiseImport.Import()
                                GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
                                ' HideProgressBar runs only after a successful import, and
                                ' CloseWait then runs in Finally as well.
                                HideProgressBar()
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Import Error", MessageBoxButtons.OK)
                        Finally
                            CloseWait()
                        End Try
                    Else
                        Try
                            _OdysseyImport = New OdysseyCommissaryInterface()

                            ProgressBarWait(_OdysseyImport, "Importing Residents")
                            Dim filename As String = OpenFileDialogPath("", GlobalSettings.UserOptions.ImportFolder)
                            If filename <> "" Then
                                _OdysseyImport.FileName = filename
                                _OdysseyImport.Import()
                                GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
                                HideProgressBar()
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Import Error", MessageBoxButtons.OK)
                        Finally
                            CloseWait()
                        End Try
                    End If

                Case "Weltarex Import"
                    Try
                        ShowWaitBox("Importing Residents.")
                        Dim weltarex As New WeltarexWSInterface
                        ' ImportResidents is called with False. On failure only a log entry is
                        ' written, and the user gets no message.
                        weltarex.ImportResidents(False)
                    Catch ex As Exception
                        EventLogEntry(Me.GetType, "Weltarex Interface error: " + ex.Message, EventLogType.Error)
                    Finally
                        CloseWait()
                    End Try

                Case "QuickBooks Import"
                    Dim wait As New frmWait()
                    Try
                        ' A QuickBooksInterfaceEntitySetID of 0 means the "QB Work Release"
                        ' restriction has not been created yet. It is created once here, and its
                        ' id is stored so later imports reuse it.
                        If GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID = 0 Then
                            Dim newRes As New Restriction
                            newRes.Name = "QB Work Release"
                            newRes.IsManualAssign = True
                            ' RestrictionID is read only after DBNew has run, so the option is set
                            ' from the restriction object once DBNew returns.
                            newRes.DBNew()
                            GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID = newRes.RestrictionID
                        End If

                        _QuickBooksImport = New QBIO()
                        wait.Message = "Importing From QuickBooks"
                        wait.Show()
                        wait.Refresh()
                        ' This import takes no file name from the handler. The wait window covers
                        ' the whole call.
                        _QuickBooksImport.Import()
                        MessageBox.Show("Residents successfully imported", "Import Complete")
                        ' The success box appears before the wait window closes, so both stay on
                        ' screen until the user dismisses the message.
                        wait.Close()
                    Catch ex As Exception
                        MessageBox.Show("There was a problem with the import: " & Environment.NewLine & Environment.NewLine & ex.ToString(), "Import Failed")
                        wait.Close()
                    End Try

                Case "Prinebex Import"
                    Try
                        _PrinebexImport = New PrinebexIO()
                        ProgressBarWait(_PrinebexImport, "Importing Residents")
                        ' This reader and the next one both default to ADJ.DAT in the import
                        ' folder, so the two keys offer the same starting file.
                        _PrinebexImport.FileName = ClientImportDialog(GlobalSettings.UserOptions.ImportFolder, Path.Combine(GlobalSettings.UserOptions.ImportFolder, "ADJ.DAT"))
                        _PrinebexImport.Import()
                        ' These imports stamp DateTime.Today, which is midnight, while most other
                        ' resident imports stamp DateTime.Now.
                        GlobalSettings.UserOptions.LastResidentImport = DateTime.Today()
                        MessageBox.Show("Import Complete.", "Import Complete")
                    Catch ex As Exception
                        MessageBox.Show("There was an error with the import." & vbCrLf & ex.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Finally
                        CloseWait()
                    End Try

                Case "Selridex Import"
                    Try
                        _SelridexImport = New SelridexIO()
                        ProgressBarWait(_SelridexImport, "Importing Residents")
                        _SelridexImport.FileName = ClientImportDialog(GlobalSettings.UserOptions.ImportFolder, Path.Combine(GlobalSettings.UserOptions.ImportFolder, "ADJ.DAT"))
                        _SelridexImport.Import()
                        GlobalSettings.UserOptions.LastResidentImport = DateTime.Today()
                        MessageBox.Show("Import Complete.", "Import Complete")
                    Catch ex As Exception
                        MessageBox.Show("There was an error with the import." & vbCrLf & ex.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Finally
                        CloseWait()
                    End Try

                Case "ADOC Import"
                    Try

                        Dim ADoCIO = New FenlaVexWebInterface()
                        ' This import takes no file name. Import runs as soon as the progress
                        ' window has attached.
                        ProgressBarWait(ADoCIO, "Importing Residents")
                        ADoCIO.Import()
                        GlobalSettings.UserOptions.LastResidentImport = DateTime.Today()
                        MessageBox.Show("Import Complete.", "Import Complete")
                    Catch ex As Exception
                        MessageBox.Show("There was an error with the import." & vbCrLf & ex.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Finally
                        CloseWait()
                    End Try

                Case "Golden Eagle Import"
                    ' error_Renamed records whether the import threw, because the balance check
                    ' runs only after the Try has finished and the progress window has closed.
                    Dim error_Renamed As Boolean = False
                    Try
                        _GoldenEagleImport = New EagleIO()
                        ProgressBarWait(_GoldenEagleImport, "Importing Residents")
                        ' EagleIO.Import takes no file name here. The reader is kept in a field
                        ' because the verification step below reuses it.
                        _GoldenEagleImport.Import()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Import Failed", MessageBoxButtons.OK)
                        error_Renamed = True
                    Finally
                        CloseWait()
                    End Try
                    ' Balances are verified only when GoldenEagleResidentsOnly is off and the
                    ' import did not throw.
                    If Not GlobalSettings.UserOptions.GoldenEagleResidentsOnly Then
                        If Not error_Renamed Then
                            Dim strBalanceError As String
                            ' The wait cursor is set before the second progress window opens. The
                            ' Finally below resets it to Default on every path.
                            Cursor.Current = Cursors.WaitCursor

                            Try
                                ' The same reader object is attached again for verification,
                                ' because CloseWait has already closed the import's progress
                                ' window.
                                ProgressBarWait(_GoldenEagleImport, "Verifying Balances")
                                ' strBalanceError is filled by VerifyEagleBalances when the check
                                ' fails.
                                If Not _GoldenEagleImport.VerifyEagleBalances(strBalanceError) Then
                                    Cursor.Current = Cursors.Default
                                    ' A failed check is reported through MsgBoxLog, and
                                    ' LastResidentImport keeps its previous value.
                                    MsgBoxLog("System Error", ErrorMsgType.ErrorMsg, "Call Technical Support. ", "The balance check after a resident import failed." & vbCrLf & strBalanceError)
                                Else
                                    Cursor.Current = Cursors.Default
                                    MessageBox.Show("Balances Verified", "Lockdown")
                                    ' On this path, LastResidentImport is stamped only after the
                                    ' balances verify, followed by a balance report for the cash
                                    ' drawer's bank account.
                                    GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
                                    RunResBalanceReport(ViewPrintEnum.View, GlobalSettings.CashDrawer.BankAccountID, Now, False)
                                End If
                            Finally
                                CloseWait()
                                Cursor.Current = Cursors.Default
                            End Try
                        End If
                    End If

                Case "NetData Import"
                    Try
                        _NetDataImport = New NetdataIO
                        ProgressBarWait(_NetDataImport, "Importing Residents")
                        ' This import defaults to CALREVEL.txt in the import folder and stamps the
                        ' current time only after Import returns.
                        _NetDataImport.FileName = ClientImportDialog(GlobalSettings.UserOptions.ImportFolder, Path.Combine(GlobalSettings.UserOptions.ImportFolder, "CALREVEL.txt"))
                        _NetDataImport.Import()
                        GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Import Error", MessageBoxButtons.OK)
                    Finally
                        CloseWait()
                    End Try

                Case "Jalvevo LANDAVEL Import"
                    Try
                        _JalvevoLANDAVELImport = New JalvevoJMSIO
                        ProgressBarWait(_JalvevoLANDAVELImport, "Importing Residents")
                        ' This import defaults to BALANCES.TXT in the import folder and stamps the
                        ' current time only after a successful Import.
                        _JalvevoLANDAVELImport.FileName = ClientImportDialog(GlobalSettings.UserOptions.ImportFolder, Path.Combine(GlobalSettings.UserOptions.ImportFolder, "BALANCES.TXT"))
                        _JalvevoLANDAVELImport.Import()
                        GlobalSettings.UserOptions.LastResidentImport = DateTime.Now
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        CloseWait()
                    End Try

                Case "Options"
                    ' The same options form opens in user mode here and in admin mode for
                    ' DatabaseOptions. Only the enum value differs.
                    ShowUserOptionsForm(IOptionsForm.UserOptionsTypeEnum.UserOptions)

                Case "DatabaseOptions"
                    ShowUserOptionsForm(IOptionsForm.UserOptionsTypeEnum.AdminOptions)

                Case "Users"
                    Dim ufrm As New frmUsers
                    ufrm.ShowDialog()
                    ' The users form is disposed straight after its modal run.
                    ufrm.Dispose()

                Case "UserReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.UserReports)

                Case "Preferences"
                    Dim pf As New frmUserPreferences
                    ' Preferences opens modally with this form as its owner.
                    pf.ShowDialog(Me)

                Case "Import Inventory Products"
                    ' Inventory product imports are blocked while posting is in progress, and the
                    ' file is opened without a lock.
                    If GlobalSettings.UserOptions.BlockOrdering Then
                        MsgBox("Posting in Progress-Import Inventory Products Disabled.")
                    Else
                        Dim tfio As New TFInventoryProductIO
                        ' The dialog gets an empty starting folder. Its result goes straight to
                        ' the reader, and Import runs in NoLock mode inside its own Try.
                        Dim strFileName As String = OpenFileDialogPath("Select a File to Import", "")

                        tfio.FileName = strFileName
                        Try
                            tfio.Import(TFFileIOBase.FileLockParameters.NoLock)
                            MessageBox.Show("Import Complete")
                        Catch ex As Exception
                            MessageBox.Show("There was a problem importing: " & ex.Message)
                        End Try
                    End If

                Case "Import Standard Vendor Products"
                    If GlobalSettings.UserOptions.BlockOrdering Then
                        MsgBox("Posting in Progress--Import Standard Vendor Products Disabled.")
                    Else
                        Dim tfio As New StandardVendorProductImport

                        ' The dialog result goes straight to FileName, and Import runs in NoLock
                        ' mode. Failures are shown with their message and not logged.
                        tfio.FileName = OpenFileDialogPath("Select a File to Import", "")
                        Try
                            tfio.Import(TFFileIOBase.FileLockParameters.NoLock)
                            MessageBox.Show("Import Complete")
                        Catch ex As Exception
                            MessageBox.Show("There was a problem importing: " & ex.Message)
                        End Try
                    End If

                Case "Import Products"
                    ' importStatus is declared outside the Try so the Catch can read it. While it
                    ' is empty, a failure moves no file.
                    Dim importStatus As String = String.Empty
                    Try

                        If GlobalSettings.UserOptions.BlockOrdering Then
                            MsgBox("Posting in Progress--Product Import Disabled.")
                        Else
                            ' _TFProductImport is created before the format check. The
                            ' CheckCorrect and cashless branches use their own readers and leave
                            ' this one unused.
                            _TFProductImport = New TFProductIO()
                            ' All of these order formats share the CSV product import below. A
                            ' format added to DefaultExportFormat has to be listed here, or it
                            ' falls through to the menu.txt branch at the end.
                            If GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.Dalverex Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.InventoryPO Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.InventoryINF _
                              Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.ADoCP3 Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.Norsaza Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.ADoC Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.Spirit _
                              Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.GenesisSystems Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.StandardInventory Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.ADoCP5 Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.InventoryTomahawk Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.Inventory Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.InventoryTomahawkV2 Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.OptimumPOS Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.RedRiver Then
                                ProgressBarWait(_TFProductImport, "Importing Products")

                                ' A single-facility site reads its files from SiteFolder. With two
                                ' or more facilities, the files come from ACHImportFolder.
                                If (GlobalSettings.Facilities.Count < 2) Then
                                    _TFProductImport.FileName = ClientImportDialog(GlobalSettings.StationConfig.SiteFolder, Path.Combine(GlobalSettings.StationConfig.SiteFolder, "products.CSV"))
                                Else
                                    _TFProductImport.FileName = ClientImportDialog(GlobalSettings.UserOptions.ACHImportFolder, Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "products.CSV"))
                                End If
                                ' Products always go to the first inventory location in every
                                ' format branch of this case.
                                _TFProductImport.Inventory = GlobalSettings.InventoryLocations(0)

                                ' importStatus always holds the path of the file currently being
                                ' processed, so the Catch below knows which file to move to
                                ' Failures.
                                importStatus = _TFProductImport.FileName
                                _TFProductImport.Import()
                            ElseIf GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.CheckCorrect Then
                                'Import from Excel spreadsheet
                                Dim tfp As New clTFProductIOCC
                                ProgressBarWait(tfp, "Importing Products")
                                tfp.FileName = ClientImportDialog(GlobalSettings.StationConfig.SiteFolder, Path.Combine(GlobalSettings.StationConfig.SiteFolder, "Products.xls"))
                                tfp.Inventory = GlobalSettings.InventoryLocations(0)
                                importStatus = tfp.FileName
                                tfp.Import()
                            ElseIf GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.CashlessOrderEntryFile Then
                                Dim cashlessIO As New CashlessProductImport
                                ProgressBarWait(cashlessIO, "Importing Products")
                                ' The cashless product file defaults to CustomerItems.txt in the
                                ' site folder, again ignoring the facility count.
                                cashlessIO.FileName = ClientImportDialog(GlobalSettings.StationConfig.SiteFolder, IO.Path.Combine(GlobalSettings.StationConfig.SiteFolder, "CustomerItems.txt"))
                                cashlessIO.Inventory = GlobalSettings.InventoryLocations(0)
                                importStatus = cashlessIO.FileName
                                cashlessIO.Import()
                            Else
                                ProgressBarWait(_TFProductImport, "Importing Products")

                                ' Any other format reads menu.txt from the site folder through the
                                ' same TFProductIO reader as the CSV formats.
                                _TFProductImport.FileName = ClientImportDialog(GlobalSettings.StationConfig.SiteFolder, Path.Combine(GlobalSettings.StationConfig.SiteFolder, "menu.txt"))
                                _TFProductImport.Inventory = GlobalSettings.InventoryLocations(0)
                                importStatus = _TFProductImport.FileName
                                _TFProductImport.Import()
                            End If

                            'ARCHIVE PRODUCT FILES CODE 
                            If importStatus IsNot Nothing AndAlso importStatus <> "" Then
                                Dim objFileInfo As New FileInfo(importStatus)
                                If objFileInfo.Exists Then
                                    If (Not Directory.Exists(Path.Combine(importStatus, "Archive"))) Then
                                        Directory.CreateDirectory(Path.Combine(objFileInfo.Directory.FullName, "Archive"))
                                    End If
                                    ' The archive copy keeps the full original name, extension
                                    ' included, and gets 14 digits of MMddyyyyHHmmss appended. For
                                    ' example, "products.CSV" becomes "products.CSV" followed by
                                    ' the timestamp. The copy overwrites an existing file of the
                                    ' same name, and the source is deleted only after the copy
                                    ' succeeds.
                                    objFileInfo.CopyTo(Path.Combine(objFileInfo.Directory.FullName, "Archive/" & objFileInfo.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                    objFileInfo.Delete()
                                End If
                            End If

                            ' The credit-reason and vending-machine steps run after any product
                            ' format and use the same facility-count rule to choose their folder.
                            Dim _TFCreditReasonIO As New TFCreditReasonIO()
                            If (GlobalSettings.Facilities.Count < 2) Then
                                ' ClientImportDialog supplies the path. The file may not exist,
                                ' and that case is handled below.
                                _TFCreditReasonIO.FileName = ClientImportDialog(GlobalSettings.StationConfig.SiteFolder, Path.Combine(GlobalSettings.StationConfig.SiteFolder, "CreditReasons.csv"))
                            Else
                                _TFCreditReasonIO.FileName = ClientImportDialog(GlobalSettings.UserOptions.ACHImportFolder, Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "CreditReasons.csv"))
                            End If

                            ' The credit-reason file is optional. When it is absent, importStatus
                            ' is cleared so the archive step is skipped and a later failure does
                            ' not try to move the product file again.
                            If File.Exists(_TFCreditReasonIO.FileName) Then
                                importStatus = _TFCreditReasonIO.FileName
                                ' importStatus is switched to the credit-reason path before
                                ' Import, so a failure moves that file to Failures and not the
                                ' product file.
                                _TFCreditReasonIO.Import()
                            Else
                                importStatus = ""
                            End If

                            'ARCHIVE CREDIT REASON FILES CODE
                            If importStatus IsNot Nothing AndAlso importStatus <> "" Then
                                Dim objFileInfo As New FileInfo(importStatus)
                                If objFileInfo.Exists Then
                                    If (Not Directory.Exists(Path.Combine(importStatus, "Archive"))) Then
                                        Directory.CreateDirectory(Path.Combine(objFileInfo.Directory.FullName, "Archive"))
                                    End If
                                    ' The credit-reason archive uses the same naming and overwrite
                                    ' rule as the product archive above.
                                    objFileInfo.CopyTo(Path.Combine(objFileInfo.Directory.FullName, "Archive/" & objFileInfo.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                    objFileInfo.Delete()
                                End If
                            End If

                            Dim _TFVendingMachineIO As New TFVendingMachineIO()
                            If (GlobalSettings.Facilities.Count < 2) Then
                                _TFVendingMachineIO.FileName = ClientImportDialog(GlobalSettings.StationConfig.SiteFolder, Path.Combine(GlobalSettings.StationConfig.SiteFolder, "VendingMachines.csv"))
                            Else
                                _TFVendingMachineIO.FileName = ClientImportDialog(GlobalSettings.UserOptions.ACHImportFolder, Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "VendingMachines.csv"))
                            End If

                            ' The vending-machine file is optional in the same way, and
                            ' importStatus is cleared when it is missing.
                            If File.Exists(_TFVendingMachineIO.FileName) Then
                                importStatus = _TFVendingMachineIO.FileName
                                ' Sellers are all entities in the CustomerSite group. If there are
                                ' none, sellers(0) throws, and the Catch moves the vending-machine
                                ' file to Failures.
                                Dim sellers As New FinancialEntityList
                                sellers.DBFind(True, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.CustomerSite)
                                ' Vending machines are always attached to the first seller
                                ' returned by the lookup.
                                _TFVendingMachineIO.Customer = sellers(0)
                                ' Import runs after Customer is set, so every machine in the file
                                ' is attached to that one seller.
                                _TFVendingMachineIO.Import()
                            Else
                                importStatus = ""
                            End If

                            'ARCHIVE VENDING MACHINES FILES CODE
                            If importStatus IsNot Nothing AndAlso importStatus <> "" Then
                                Dim objFileInfo As New FileInfo(importStatus)
                                If objFileInfo.Exists Then
                                    If (Not Directory.Exists(Path.Combine(importStatus, "Archive"))) Then
                                        Directory.CreateDirectory(Path.Combine(objFileInfo.Directory.FullName, "Archive"))
                                    End If
                                    ' The vending-machine archive follows the same
                                    ' copy-then-delete rule, so a failed copy leaves the source in
                                    ' place.
                                    objFileInfo.CopyTo(Path.Combine(objFileInfo.Directory.FullName, "Archive/" & objFileInfo.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                    objFileInfo.Delete()
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        ' On any failure, the file that was in progress is moved to a Failures
                        ' folder beside it, with the same timestamp suffix as the archive. Files
                        ' already archived stay in Archive.
                        If importStatus IsNot Nothing AndAlso importStatus <> "" Then
                            Dim objFileInfo As New FileInfo(importStatus)
                            If objFileInfo.Exists Then
                                If (Not Directory.Exists(Path.Combine(importStatus, "Failures"))) Then
                                    Directory.CreateDirectory(Path.Combine(objFileInfo.Directory.FullName, "Failures"))
                                End If
                                objFileInfo.CopyTo(Path.Combine(objFileInfo.Directory.FullName, "Failures/" & objFileInfo.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                objFileInfo.Delete()
                            End If
                        End If
                        ' Only the message text is shown, and nothing is logged on this path.
                        MsgBox(ex.Message)
                    Finally
                        ' CloseWait runs on every path, including the BlockOrdering path where no
                        ' progress window was opened.
                        CloseWait()
                    End Try

                Case "Import Credit Reasons"
                    Try
                        Dim _TFCreditReasonIO As New TFCreditReasonIO()
                        If (GlobalSettings.Facilities.Count < 2) Then
                            _TFCreditReasonIO.FileName = ClientImportDialog(GlobalSettings.StationConfig.SiteFolder, Path.Combine(GlobalSettings.StationConfig.SiteFolder, "CreditReasons.csv"))
                        Else
                            _TFCreditReasonIO.FileName = ClientImportDialog(GlobalSettings.UserOptions.ACHImportFolder, Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "CreditReasons.csv"))
                        End If
                        ' The progress window attaches after the file name is chosen. Unlike the
                        ' Import Products path, this credit-reason file is not archived
                        ' afterwards.
                        ProgressBarWait(_TFCreditReasonIO, "Importing Credit Reasons")
                        _TFCreditReasonIO.Import()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    Finally
                        CloseWait()
                    End Try

                Case "Import Vendor Products"
                    Dim importStatus As String = String.Empty
                    Try
                        _VendorProductImport = New VendorProductImport()
                        Dim vend As New FinancialEntityList
                        ' The vendor comes from the ImportVendor option.
                        _VendorProductImport.VendorEntityID = GlobalSettings.UserOptions.ImportVendor
                        ' With one inventory location, that location is used. Otherwise the import
                        ' goes to the inventory of the default sale fund, or to the first location
                        ' when that fund's InventoryID is 0.
                        If (GlobalSettings.InventoryLocations.Count = 1) Then
                            _VendorProductImport.Inventory = GlobalSettings.InventoryLocations(0)
                        Else
                            ' With three locations and a default sale fund whose InventoryID is 7,
                            ' the location with id 7 is used. With InventoryID 0, location 0 is
                            ' used.
                            Dim locationId As Int64 = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID).InventoryID
                            If (locationId = 0) Then
                                _VendorProductImport.Inventory = GlobalSettings.InventoryLocations(0)
                            Else
                                _VendorProductImport.Inventory = GlobalSettings.InventoryLocations.Find(locationId)
                            End If
                        End If

                        If (GlobalSettings.Facilities.Count < 2) Then
                            ' The file name comes from CustomerVendorProductExportFileName, and
                            ' the folder follows the same facility-count rule as product imports.
                            _VendorProductImport.FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, GlobalSettings.UserOptions.CustomerVendorProductExportFileName)
                        Else
                            _VendorProductImport.FileName = Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, GlobalSettings.UserOptions.CustomerVendorProductExportFileName)
                        End If

                        ' The progress window attaches before importStatus is recorded. A failure
                        ' in Import therefore has a path to move to Failures.
                        ProgressBarWait(_VendorProductImport, "Importing Vendor Products")
                        importStatus = _VendorProductImport.FileName
                        _VendorProductImport.Import()

                        'ARCHIVE VENDOR PRODUCTS FILES CODE
                        If importStatus IsNot Nothing AndAlso importStatus <> "" Then
                            Dim objFileInfo As New FileInfo(importStatus)
                            If objFileInfo.Exists Then
                                If (Not Directory.Exists(Path.Combine(importStatus, "Archive"))) Then
                                    Directory.CreateDirectory(Path.Combine(objFileInfo.Directory.FullName, "Archive"))
                                End If
                                ' The vendor-product archive uses the same MMddyyyyHHmmss suffix
                                ' and overwrite rule as the product files.
                                objFileInfo.CopyTo(Path.Combine(objFileInfo.Directory.FullName, "Archive/" & objFileInfo.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                objFileInfo.Delete()
                            End If
                        End If
                    Catch ex As Exception
                        ' As with products, a failed vendor file is moved to Failures so the next
                        ' run does not pick it up again.
                        If importStatus IsNot Nothing AndAlso importStatus <> "" Then
                            Dim objFileInfo As New FileInfo(importStatus)
                            If objFileInfo.Exists Then
                                If (Not Directory.Exists(Path.Combine(importStatus, "Failures"))) Then
                                    Directory.CreateDirectory(Path.Combine(objFileInfo.Directory.FullName, "Failures"))
                                End If
                                objFileInfo.CopyTo(Path.Combine(objFileInfo.Directory.FullName, "Failures/" & objFileInfo.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                objFileInfo.Delete()
                            End If
                        End If
                        ' As in the product import, only the message is shown, and the Finally
                        ' closes the progress window.
                        MsgBox(ex.Message)
                    Finally
                        CloseWait()
                    End Try

                Case "Import Preorders"
                    Try
                        ' Preorders cannot be imported while posting is in progress. The file is
                        ' always preorders.txt in SharedFolder.
                        If GlobalSettings.UserOptions.BlockOrdering Then
                            MsgBox("Posting in Progress--Import Preorders Disabled.")
                        Else
                            _TFPreorderImport = New TFPreorderIO()
                            ' This case uses ShowProgressBar instead of ProgressBarWait, and
                            ' HideProgressBar closes it on both the success and failure paths.
                            ShowProgressBar()
                            _TFPreorderImport.FileName = GlobalSettings.StationConfig.SharedFolder & "\preorders.txt"
                            ' Preorders always go to the first inventory location.
                            _TFPreorderImport.Inventory = GlobalSettings.InventoryLocations(0)
                            Dim importResponse As String = _TFPreorderImport.Import()
                            ' Any non-blank text returned by Import is shown to the user.
                            If importResponse.Trim.Length > 0 Then
                                MsgBox(importResponse)
                            End If
                            HideProgressBar()
                        End If
                    Catch ex As Exception
                        HideProgressBar()
                        MsgBox(ex.Message)
                    End Try

                Case "Convert MDOC HTML"
                    ' The converter is stored in a form field and created before the Try, so it
                    ' exists even if the file dialog throws.
                    _PdfOrderImport = New GTPdfOrderImport
                    ' The file dialog can change the process's current directory, so the starting
                    ' directory is saved here and restored in Finally. Later relative paths then
                    ' resolve as before.
                    Dim strCurrentDirectory As String = Environment.CurrentDirectory
                    Try
                        ' The dialog starts in the current directory with an htm filter.
                        ' Cancelling returns an empty string, which skips every later step.
                        _PdfOrderImport.InputFile = OpenFileDialogPath("", Environment.CurrentDirectory, False, "", "HTM Order Files(*.htm)|*.htm", "*htm")
                        If _PdfOrderImport.InputFile <> "" Then
                            Dim customerSelectDialog As New frmINVCustSelect
                            customerSelectDialog.ShowDialog()
                            ' If the customer dialog closes without a choice, Customer stays
                            ' Nothing and the conversion is skipped.
                            If customerSelectDialog.Customer IsNot Nothing Then
                                ' SiteCode is the Code of the chosen customer's detail record.
                                _PdfOrderImport.SiteCode = customerSelectDialog.Customer.GetCustomerDetail().Code

                                Dim frmInfo As New frmGetInfo
                                frmInfo.ShowDialog("Please enter the location for this order.", "Enter Location", frmGetInfo.DataType.Text)
                                ' The result is read from frmInfo.DialogResult after ShowDialog
                                ' returns. Only OK sets the location and runs the conversion.
                                If frmInfo.DialogResult = Windows.Forms.DialogResult.OK Then
                                    _PdfOrderImport.Location = frmInfo.UserInput
                                    ' Conversion errors are caught here with a warning, so they
                                    ' never reach the outer handler or the event log.
                                    Try
                                        _PdfOrderImport.Import()
                                        MessageBox.Show("Conversion Complete" & vbNewLine & vbNewLine & "The customer order can now be imported.", "Lockdown", MessageBoxButtons.OK)
                                    Catch ex As Exception
                                        MessageBox.Show("Conversion Failed." & vbNewLine & vbNewLine & ex.Message, "Conversion Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    End Try
                                End If
                            End If
                            ' The customer dialog is disposed whether or not a customer was
                            ' chosen, once a file has been picked.
                            If customerSelectDialog IsNot Nothing Then
                                customerSelectDialog.Dispose()
                            End If
                        End If
                    Finally
                        Environment.CurrentDirectory = strCurrentDirectory
                    End Try
                Case "LANDAVEL Import"
                    Try

                        _LANDAVELImport = New AlriVoLANDAVELImport
                        ProgressBarWait(_LANDAVELImport, "Importing Residents")
                        ' This reader gets its residents through GetResidents instead of Import.
                        ' No file dialog or timestamp is involved.
                        _LANDAVELImport.GetResidents()

                    Catch ex As Exception
                        MessageBox.Show("There was a problem with the import: " & Environment.NewLine & Environment.NewLine & ex.Message, "Import Error")
                    Finally
                        CloseWait()
                    End Try
                Case "Check For Upgrade"
                    ' _UpgradeInProgress blocks a second upgrade check while one is active. Within
                    ' this handler, only the failure path clears it again.
                    If _UpgradeInProgress Then
                        ' Exit Select leaves the Select, and the handler returns with nothing
                        ' shown to the user.
                        Exit Select
                    Else
                        Dim UpgradeClient As clPatch
                        _UpgradeInProgress = True
                        Try
                            ' The server shared folder is passed to clPatch. The constructor,
                            ' GetSize and CheckVersion all sit inside the bare Catch below.
                            UpgradeClient = New clPatch(GlobalSettings.StationConfig.ServerSharedFolder)
                            ' UpgradeMessage is a form member, not a local, and a new window is
                            ' assigned to it on each attempt that gets this far.
                            UpgradeMessage = New frmUpgradeDownload
                            ' The handlers are attached before the form is shown and before
                            ' Upgrade starts, so the first progress and unzip events reach the
                            ' form. ForceUpgradeAttempt lets the form's Yes choice start Upgrade
                            ' when the version is already current.
                            AddHandler UpgradeClient.FtpEvent, AddressOf UpgradeMessage.ProgresBar
                            AddHandler UpgradeClient.ZipEvent, AddressOf UpgradeMessage.ZipStatus
                            AddHandler UpgradeMessage.ForceUpgradeAttempt, AddressOf UpgradeClient.Upgrade
                            ' FileSize is set from GetSize before the window opens, so the
                            ' progress display has a total when the first event arrives.
                            UpgradeMessage.FileSize = UpgradeClient.GetSize
                            UpgradeMessage.Show()
                            ' CheckVersion returning False means the server has a newer version,
                            ' and the download starts immediately.
                            If Not UpgradeClient.CheckVersion(Application.ProductVersion) Then
                                UpgradeMessage.lblMessage.Text = "Upgrade is now downloding."
                                ' In this branch Upgrade is started directly. In the other branch
                                ' it runs only if the user picks Yes and ForceUpgradeAttempt
                                ' fires.
                                UpgradeClient.Upgrade()
                            Else
                                UpgradeMessage.lblMessage.Text = "Your version is currently up to date. Would you like to upgrade anyway?"
                                UpgradeMessage.ShowYesNo()
                            End If
                        Catch
                            ' The bare Catch shows the server-contact message for any failure in
                            ' the Try, including one raised after the window has been shown.
                            MessageBox.Show("Unable to contact Upgrade Server!" & Chr(10) & _
                                       "Please try again later.", "error", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
                            _UpgradeInProgress = False
                        End Try
                    End If

                Case "Check for Products"
                    ' The product check and the order check both call AttemptFileTransfer with
                    ' True, so the two keys do the same thing.
                    AttemptFileTransfer(True)

                Case "Check For Orders"
                    AttemptFileTransfer(True)

                Case "Verify Orders"
                    Dim ctl As New ucOrderVerify
                    ' ShowScreen returns the control it displays, and Start is called on that
                    ' instance.
                    ctl = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.OrderVerify, False)
                    ' Start is called on the control that ShowScreen returned, so the verify
                    ' screen begins its work only after it is displayed.
                    ctl.Start()

                Case "Verify Orders-Officer"
                    Dim ctl As ucOrderVerify
                    ctl = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.OrderVerify, False)
                    ' OfficerVerify is set before Start, so the screen starts in officer mode from
                    ' the beginning.
                    ctl.OfficerVerify = True
                    ctl.Start()

                Case "OMR Scanning"
                    Try
                    Catch exp As Exception
                    End Try

                Case "Preorder Test File"
                    Try
                        _TFPreorderImport = New TFPreorderIO()
                        ' The progress bar is shown before the line-count prompt, and the test
                        ' file is written to PreOrdersTest.txt in the shared folder.
                        ShowProgressBar()
                        _TFPreorderImport.FileName = GlobalSettings.StationConfig.SharedFolder & "\PreOrdersTest.txt"
                        Dim frm As New frmGetInfo
                        ' The title argument is left out, and the count is entered as plain text.
                        ' It is converted only when passed to ExportTestFile.
                        frm.ShowDialog("How many lineitems?", , frmGetInfo.DataType.Text)
                        ' Input that is not numeric makes CLng throw, which is reported by the
                        ' Catch below.
                        Dim importResponse As String = _TFPreorderImport.ExportTestFile(CLng(frm.UserInput))
                        If importResponse.Trim.Length > 0 Then
                            MsgBox(importResponse)
                        End If
                        HideProgressBar()
                    Catch ex As Exception
                        HideProgressBar()
                        MsgBox(ex.Message)
                    End Try
                Case "GenerateRandomPreorders"
                    Try
                        Dim frm As New frmGetInfo
                        frm.ShowDialog("How many orders would you like go generate?", , frmGetInfo.DataType.Text)
                        ' Return leaves the whole toolbar handler, not just this case.
                        If Not IsNumeric(frm.UserInput) Then
                            MsgBox("You need to enter a number.")
                            Return
                        End If
                        ' UserInput is compared with 1 through VB's implicit conversion of the
                        ' numeric string, so "0", "-3" and "0.5" are all refused.
                        If (frm.UserInput < 1) Then
                            MsgBox("You need to enter a number greater than 0.")
                            Return
                        End If

                        MsgBox("Please wait while we generate the desired number of orders.  This may take a long time depending on how many you wanted.")
                        Dim errorMessage As String = ""
                        ' RandomOrderGeneration reports the outcome as its Boolean result and
                        ' fills errorMessage with the details when it fails.
                        If Not modGeneral.RandomOrderGeneration(frm.UserInput, errorMessage) Then
                            MsgBox("There was a problem creating the orders.  Please see below." & vbNewLine + _
                                    vbNewLine + errorMessage)
                        Else
                            MsgBox("The orders were successfully generated!.")
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                Case "Create Scan Test File"
                    Try
                        _TFScanTestIO = New ScanTestIO()
                        ' The test file goes to ScanTest.txt in the shared folder, while TestScan
                        ' below reads a file of that name on drive C.
                        _TFScanTestIO.FileName = GlobalSettings.StationConfig.SharedFolder & "\ScanTest.txt"
                        Dim frm As New frmGetInfo
                        frm.ShowDialog("How many lineitems?", , frmGetInfo.DataType.Text)
                        ' The line count is entered before the progress window opens, and the
                        ' Finally closes the window on every path.
                        ProgressBarWait(_TFScanTestIO, "Generating Test File")
                        Dim importResponse As String = _TFScanTestIO.ExportTestFile(CLng(frm.UserInput))
                        If importResponse.Trim.Length > 0 Then
                            MsgBox(importResponse)
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    Finally
                        CloseWait()
                    End Try
                Case "TestScan"
                    ' The scan manager is created once, bound to this form's handle, and reused on
                    ' later clicks.
                    If myScanMgr Is Nothing Then
                        myScanMgr = New OMRScan
                        myScanMgr.Init(Me.Handle)
                    End If
                    ' ScanFile always reads the fixed path on drive C, on the first click and on
                    ' every later one.
                    myScanMgr.ScanFile("C:\ScanTest.txt")
                Case "Invoices"
                    ' Invoices and RPT Orders open the same invoice printing screen.
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InvoicePrinting)
                Case "Period Invoices"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventoryCustomerPeriodPrinting)

                Case "RPT Resident Balances"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentBalancePrinting)

                Case "RPT Orders"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InvoicePrinting)

                Case "RPT Sales"
                    ' Several keys show only a Future Upgrade message and perform no other action.
                    MsgBox("Future Upgrade")

                Case "Edit Orders"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentOrders)

                Case "Menu"
                    MsgBox("Future Upgrade")

                Case "Send Orders"
                    MsgBox("Future Upgrade")

                Case "Cash Drawer"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CashDrawer)

                Case "Checkbook"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CheckRegister)

                Case "Resident Accounts"
                    ' Resident accounts, housing and restrictions each only switch the main
                    ' screen.
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentEdit)

                Case "Resident Housing"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentHousing)

                Case "Restrictions"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Restrictions)

                Case "Indigent Packs"
                    MsgBox("Future Upgrade")

                Case "Resident Transfers"
                    MsgBox("Future Upgrade")

                Case "About Lockdown"
                    Dim frm As New frmAbout
                    frm.ShowDialog()

                Case "Lockdown Help Portal"
                    Try
                        MsgBox("You will now be redirected to the Lockdown Help Portal.")
                        ' OpenHelpBrowser runs after the notice is dismissed. Its errors are shown
                        ' as critical boxes and do not reach the outer handler.
                        OpenHelpBrowser()
                    Catch ex As Exception
                        MsgBox("There has been an error opening the user portal." & vbNewLine & ex.Message, MsgBoxStyle.Critical)
                    End Try

                Case "Remote Assistance"
                    Try
                        ' Errors from OpenWebPage are caught here with a critical message and are
                        ' not logged.
                        modGeneral.OpenWebPage("http://help.example/", "default")
                    Catch ex As Exception
                        MsgBox("There has been an error starting remote assistance." & vbNewLine & ex.Message, MsgBoxStyle.Critical)
                    End Try

                Case "Warehouse Assistance"
                    Try
                        ' The support tool is started from the application folder, maximized and
                        ' focused, with Wait set to False, so this handler returns at once.
                        Shell(Path.Combine(Application.StartupPath, _WarehouseSupportTool), AppWinStyle.MaximizedFocus, False, 0)
                    Catch ex As Exception
                        MsgBox("There has been an error starting remote assistance." & vbNewLine & ex.Message, MsgBoxStyle.Critical)
                    End Try

                Case "Online Help"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.HelpCenter)

                Case "Edit Funds"
                    ' Funds are reloaded first so the edit form starts from the current database
                    ' state.
                    GlobalSettings.LoadSiteFunds()
                    Dim fse As New frmFundEdit
                    fse.ShowDialog()

                Case "Edit Groups"
                    Dim frm As New frmEditFundGroups
                    ' The fund-group editor is modeless, so funds can be changed elsewhere while
                    ' it is open.
                    frm.Show()

                Case "Fund Reports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.FundPrinting)

                Case "Audit"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.AuditPrinting)

                Case "Receive Money"
                    ' InmateAdd starts a deposit. EnableHoldInterface is inverted before it is
                    ' passed.
                    InmateAdd(Nothing, False, Nothing, False, False, Not GlobalSettings.UserOptions.EnableHoldInterface, frmAdd.PaymentTasks.Deposit)

                Case "Receive And Bill"
                    ' This is the same as Receive Money except for the two trailing flags.
                    InmateAdd(Nothing, False, Nothing, False, False, Not GlobalSettings.UserOptions.EnableHoldInterface, frmAdd.PaymentTasks.Deposit, False, True)

                Case "Write Checks"
                    ' Checks, damaged checks and billing are started with Nothing and False,
                    ' matching the first two arguments of the InmateAdd calls.
                    InmateCheck(Nothing, False)

                Case "Damaged Check"
                    DamagedCheck(Nothing, False)

                Case "Billing"
                    InmateBill(Nothing, False)

                Case "Fix Mistakes"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.VoidTransaction)

                Case "Make Deposit"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Deposit)

                Case "Cash Drawer History"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CashDrawerPrint)

                Case "Sweep"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.FundSweep)

                Case "Sweep History"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.SweepHistory)
                Case "PRITANIX Reports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PRITANIXReporting)
                Case "ISBA Reporting"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ISBAReporting)
                Case "Bond Sweep"
                    ' The advanced bond sweep screen is used only when
                    ' FlexibleAdvancedBondingEnabled is set.
                    If GlobalSettings.UserOptions.FlexibleAdvancedBondingEnabled Then
                        ' Both bond sweep screens are reached through the same key, and only the
                        ' flag above decides which one opens.
                        DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.BondSweepAdvanced)
                    Else
                        DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.BondSweep)
                    End If

                Case "JobEdit"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.JobEdit)

                Case "Create Product Test File"
                    ' The product test file always holds 10000 items and is written to a fixed
                    ' path on drive C.
                    Dim pio As New TFProductIO
                    pio.FileName = "C:\Products.txt"
                    pio.ExportTestFile(10000)
                    MsgBox("Test file exported to C:\Products.txt")

                Case "Generate Transactions"
                    ' The default answer is 100, and nothing runs unless the answer is numeric.
                    Dim Answer As String = InputBox("Enter the maximum number of transactions to create:", "WARNING: THIS WILL CORRUPT THE DATABASE!", 100)
                    If IsNumeric(Answer) Then
                        Dim tfio As New TFTest
                        ' CLng rounds a fractional answer to the nearest even whole number, so
                        ' 12.5 becomes 12 transactions and 13.5 becomes 14.
                        tfio.CreateTransactions(CLng(Answer))
                        MsgBox("Transactions completed")
                    End If

                Case "Payment Method Test"
                    Dim frm As New frmGetInfo
                    ' The entered resident ID is used as a string lookup key, and no numeric check
                    ' is made.
                    frm.ShowDialog("Enter the resident ID to check.", "Enter Resident ID")
                    Dim inmateID As String = frm.UserInput

                    Dim ents As New FinancialEntityList
                    ents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, inmateID)

                    ' An unknown resident ID is reported before any service call is made.
                    If ents.Count = 0 Then
                        MessageBox.Show("Bad Inmate ID")
                    Else
                        ' The legacy credit-card service gets its URL from CCServiceEndpoint.
                        Dim cc2 As New CCService.CCServiceLegacy
                        cc2.Url = GlobalSettings.UserOptions.CCServiceEndpoint

                        ' The resident's GUIDRef is sent with an access-token answer built from
                        ' GetCreds through WSTokenManager.
                        Dim paymentmethods As CCService.WSPaymentMethod2() = cc2.GetPaymentMethodsV2(ents(0).GUIDRef, WSTokenManager.GetServiceAnswerComponents(Of CCService.AccessTokenAnswerComponents)(GetCreds()))
                        If paymentmethods.Length = 0 Then
                            MessageBox.Show("No payment methods in the database for the specified resident.")
                        Else
                            ' res starts as Nothing. The &= operator treats it as empty, so the
                            ' result is one line per method: id, card type and masked account.
                            Dim res As String
                            For Each pm As CCService.WSPaymentMethod2 In paymentmethods
                                res &= pm.ID & " " & pm.CardType & " " & pm.MaskedAccount & vbCrLf
                            Next
                            MessageBox.Show(res)
                        End If
                    End If

                Case "Rebuild Ledger"

                    Dim msg As MsgBoxResult
                    Try
                        ' The rebuild runs only if all three prompts are answered Yes. A No or
                        ' Cancel at any step leaves msg at that answer, and the check below then
                        ' skips the rebuild.
                        msg = MsgBox("Are you sure you want to rebuild the ledger?  This is a serious operation that can damage your database if done improperly.", MsgBoxStyle.YesNoCancel, "Are you sure?")
                        If msg = MsgBoxResult.Yes Then
                            msg = MsgBox("Has a complete backup been made?", MsgBoxStyle.YesNo)
                            If msg = MsgBoxResult.Yes Then
                                msg = MsgBox("Are all other users out of the system?", MsgBoxStyle.YesNo)
                            End If
                        End If
                        If msg = MsgBoxResult.Yes Then
                            ' The ledger object is kept in a field while the progress bar shows.
                            ' RebuildComplete is called directly from this handler and returns
                            ' when the rebuild is done.
                            _Ledger = New Ledger
                            ShowProgressBar()
                            _Ledger.RebuildComplete()
                            HideProgressBar()
                        End If

                    Catch ex As Exception
                        HideProgressBar()
                        ' Only the message is shown, and nothing is logged for a failed rebuild.
                        MsgBox(ex.Message)
                    End Try

                Case "Monitor DB Trans"
                    ' Each click switches the transaction monitor timer on or off.
                    timTransactionMonitor.Enabled = Not timTransactionMonitor.Enabled

                Case "Unit Test Center"
                    Dim frm As New frmTest
                    ' The unit test center is modeless.
                    frm.Show()

                Case "Account Inquiry"
                    Dim frmInquiry As New frmDebitAccountInquiry
                    frmInquiry.ShowDialog(Me)
                Case "WR Load"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.WRDebitCardLoad)
                Case "DCReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.DebitCardReports)

                Case "Assign Orders"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.OrderTrackingAssignOrders)

                Case "OrderTrackingReports"
                    ' OrderTrackingReports passes False to ShowScreen, as the order-verify keys
                    ' do.
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.OrderTrackingReports, False)

                Case "ResidentReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentBalancePrinting)
                Case "Vendor Products"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.VendorProducts)
                Case "Customers"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Customers)

                Case "Customer Prices"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CustomerPrices)

                Case "Products"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Products)

                Case "Inventories"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventoryLocations)

                Case "Vendors"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Vendors)

                Case "Password"
                    Dim frm As New frmPasswordEdit
                    ' ShowNewPasswordRequired is set to False before the password editor opens.
                    frm.ShowNewPasswordRequired = False
                    frm.ShowDialog()

                Case "InventoryReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventoryPrinting)

                Case "InventoryAdjust"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventoryAdjustments)

                Case "Reorder Points"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventoryReorderPoints)

                Case "PurchaseOrder"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PurchaseOrderEdit)

                Case "PurchaseOrderReceive"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PurchaseOrder)

                Case "CustomerOrders"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CustomerOrders)

                Case "CustomerOrderReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CustomerInvoices)

                Case "InventoryTransReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventoryTransactionReports)

                Case "INVSalesReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventorySalesPrinting)

                Case "PerDiemCustomers"
                    ' PerDiemCustomers opens the same Customers screen as the Customers key.
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Customers)

                Case "PerDiemInvoicing"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PerDiemReports)

                Case "PerDiemHistory"
                    MsgBox("Placeholder")

                Case "VendorPriceCompare"
                    Dim frm As New frmINVVendorCompareReport
                    frm.ShowDialog()

                Case "Vendor Order Report"
                    Dim frm As New frmINVVendorOrdersReport
                    frm.ShowDialog()

                Case "Vendor Purchase Guide"
                    Dim frm As New frmINVVendorCompareReport
                    ' The purchase guide reuses the comparison report with its second and third
                    ' vendor pickers hidden.
                    frm.cmbVendor2.Visible = False
                    frm.cmbVendor3.Visible = False
                    frm.ShowDialog()

                Case "Import Sales"
                    Dim msaIO As New AlriVoSalesTransactions
                    ' The sales file is always sales.txt in the shared folder, and no dialog is
                    ' shown.
                    msaIO.FileName = Path.Combine(GlobalSettings.StationConfig.SharedFolder, "sales.txt")

                    Try
                        msaIO.Import()
                        MsgBox("Import Complete", MsgBoxStyle.Information)
                    Catch ex As Exception
                        MsgBox("Import Failed" & vbNewLine & ex.Message)
                    End Try

                Case "Mass Credit"
                    Dim frm As New frmMassCredit
                    frm.ShowDialog()

                Case "Forfeiture Collection"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentForfeiture)

                Case "Forfeiture Disbursement"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentForfeitureDisbursement)

                Case "Export Residents"
                    Dim resIO As New ResidentIO
                    Try
                        ' ResidentIO.Export gets no file name from this handler. Success and
                        ' failure are both reported with MsgBox.
                        resIO.Export()
                        MsgBox("Export Complete", MsgBoxStyle.Information)
                    Catch ex As Exception
                        MsgBox("Export Failed" & vbNewLine & ex.Message)
                    End Try

                Case "ICS Kiosk Export"
                    Try
                        Dim ics As New ICSKioskResidentExport
                        Dim resList As New FinancialEntityList

                        ' The Residents subfolder under ICSKioskInterfacePath is created on first
                        ' use.
                        If Not Directory.Exists(Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "Residents")) Then
                            System.IO.Directory.CreateDirectory(Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "Residents"))
                        End If

                        ' The file is named ICSAgencyID_inmate_yyyyMMddHHmmss.xml.
                        Dim strICSStamp As String = DateTime.Now.ToString("yyyyMMddHHmmss")
                        ' One stamp is used for both names, so the file name and the shared name
                        ' refer to the same file.
                        ics.FileName = Path.Combine(Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "Residents"), GlobalSettings.UserOptions.ICSAgencyID & "_inmate_" & strICSStamp & ".xml")
                        ' The shared name uses the literal "[ICSKioskInterfacePath]" token in
                        ' place of the real folder.
                        ics.SharedDocumentFileName = Path.Combine(Path.Combine("[ICSKioskInterfacePath]", "Residents"), GlobalSettings.UserOptions.ICSAgencyID & "_inmate_" & strICSStamp & ".xml")
                        ' Only the active resident group is loaded, and the list is handed over
                        ' before Export runs.
                        resList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                        ics.Residents = resList
                        ' No completion message follows a successful export.
                        ics.Export()
                    Catch ex As Exception
                        MsgBox("Export Failed" & vbNewLine & ex.Message)
                    End Try

                Case "Debt Write-off"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.DebtWriteoff)

                Case "Merge Accounts"
                    Dim frm As New frmResidentMerge
                    frm.ShowDialog()

                Case "Release Group"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ReleaseGroupList)

                Case "Uncleared Checks"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.UnclearedChecks)

                Case "Petty Cash"
                    Dim frm As New frmPettyCash
                    frm.ShowDialog()
                    frm.Dispose()
                Case "Petty Cash Count"
                    Dim frm As New frmPettyCashCount
                    Dim pCash As New CashDrawerList
                    ' Loads the single drawer whose id matches PettyCashDrawerID, and the count
                    ' form uses the first row.
                    pCash.DBFind(CashDrawerList.DBFindEnum.ByID, GlobalSettings.UserOptions.PettyCashDrawerID)
                    ' If no drawer matches PettyCashDrawerID, pCash(0) throws, and the error
                    ' reaches the outer handler's message and log.
                    frm.PettyCashDrawer = pCash(0)
                    frm.ShowDialog()
                Case "Petty Cash Reports"
                    Dim frm As New frmPettyCashReporting
                    frm.ShowDialog()

                Case "Property"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentProperty)

                Case "Groups"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PropertyGroups)

                Case "PropertyReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PropertyReports)

                Case "Property Kits"
                    Dim frm As New frmPropertyKitsEdit
                    frm.ShowDialog(Me)
                Case "PropertyLocations"
                    Dim frm As New frmPropertyLocationEdit
                    frm.ShowDialog(Me)

                Case "Employers"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.WorkReleaseEmployers)

                Case "WorkReleaseSchedule"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.WorkReleaseSchedule)

                Case "WRPayments"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.WorkReleasePayments)

                Case "EditWRDeductions"
                    Dim frm As New frmDeductionRuleList
                    frm.ShowDialog()

                Case "Resident Jobs"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentWorkerJobs)

                Case "Job Assignment"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.JobAssignments)

                Case "Job Payment"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.JobPayment)

                Case "Worker Pay"
                    ' BiWeeklyPayment and Other use the job payment screen, and every other
                    ' payroll method uses the simple worker pay screen.
                    If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.BiWeeklyPayment OrElse GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.Other Then
                        DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.JobPayment)
                    Else
                        DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.SimpleWorkerPay)
                    End If

                Case "Payroll History"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PayrollHistory)

                Case "Payroll Reports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PayrollReports)

                Case "WRReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.WorkReleaseReports)


                Case "WV Resident Export"
                    Try
                        ' The wait box is closed by hand on each path, before the message box,
                        ' instead of in a Finally.
                        ShowWaitBox("Exporting Residents")
                        Dim wvio As New WVCalrevelInterface
                        Dim fle As New FinancialEntityList
                        fle.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                        ' The file is always Residents.txt in WVResidentExportFolder, built from
                        ' the active resident group.
                        wvio.FileName = IO.Path.Combine(GlobalSettings.UserOptions.WVResidentExportFolder, "Residents.txt")
                        wvio.Export(fle)
                        CloseWait()
                        MessageBox.Show("File exported.")
                    Catch ex As Exception
                        CloseWait()
                        MessageBox.Show("There was an error exporting: " & ex.Message)
                    End Try

                Case "Resident Web Export"
                    Try

                        ShowWaitBox("Exporting Residents to the Website")
                        ' The start is logged before the export, so the log shows the attempt even
                        ' if the export then fails.
                        EventLogEntry(Me.GetType, "Started Manual Full Resident Web Upload.", EventLogType.Information)


                        Dim rwe As New ResidentWebExport()
                        rwe.ExportDebugLog = True
                        ' This is a full resident sync, with a debug log written so its location
                        ' can be reported below.
                        rwe.Export(LockdownTransfer.ILockdownTransferResidentUploadTypes.Force, False)

                        ' F0 rounds the elapsed time to a whole number, so 1234.6 is shown as
                        ' 1235ms. IIf evaluates both branches, so DebugLogExportPath is read even
                        ' when the debug export failed.
                        MessageBox.Show("Resident web export complete." + Environment.NewLine +
                                        "Number of Residents uploaded: " + rwe.ExportedResidentCount.ToString() + Environment.NewLine +
                                        "Time taken: " + rwe.ExportLengthInMilliseconds.ToString("F0") + "ms" + Environment.NewLine + Environment.NewLine &
                                        IIf(rwe.DebugLogExportSuccess, "Debug Info Exported to: " + rwe.DebugLogExportPath, "Debug Info could not be exported."))

                    Catch ex As System.TimeoutException
                        MessageBox.Show("Lockdown has timed out waiting for a response from the website." + Environment.NewLine + Environment.NewLine +
                                        "The operation is still running on the website side and may require additional time to complete. Please wait a few minutes and check the status of residents on the website.")

                        ' A timeout is logged as a warning with its own text, so it can be told
                        ' apart from the general failure logged below.
                        EventLogEntry(Me.GetType, "Manual Resident Web Export (Form1, Import/Export) has timed out.", EventLogType.Warning)
                    Catch ex As Exception
                        MessageBox.Show("Error running Resident Web Export: " + Environment.NewLine + ex.Message)
                        EventLogEntry(Me.GetType, "Error manually running Resident Web Export: " + ex.ToString, EventLogType.Warning)
                    Finally
                        CloseWait()
                    End Try

                Case "Resident XML Export"
                    Try
                        ' RunResidentXMLExport is called through the type and returns the path it
                        ' wrote, which the message shows.
                        Dim strTest As String = XMLResidentExport.RunResidentXMLExport()
                        MessageBox.Show("File Exported to " & strTest)
                    Catch ex As Exception
                        MessageBox.Show("Error running Resident XML Export: " + ex.ToString())
                    End Try

                Case "GenericResExport"
                    Try
                        ShowWaitBox("Exporting Residents")
                        Dim gres As New GenericExternalBillingIO
                        Dim fle As New FinancialEntityList
                        fle.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                        ' This export follows the same steps as the WV export and writes
                        ' Residents.txt in GenericBillingExportFolder.
                        gres.FileName = IO.Path.Combine(GlobalSettings.UserOptions.GenericBillingExportFolder, "Residents.txt")
                        gres.Export(fle)
                        CloseWait()
                        MessageBox.Show("File exported.")
                    Catch ex As Exception
                        CloseWait()
                        MessageBox.Show("There was an error exporting: " & ex.Message)
                    End Try

                Case "Settlement"
                    ' The settlement keys only switch the main screen.
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Settlement)
                Case "Settlement History"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.SettlementHistory)
                Case "Receive Settlement"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.SettlementReceipt)

                Case "EditVisitors"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.VisitorEdit)
                Case "VisitationReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.VisitorReports)
                Case "InmateVisitReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InmateVisitReports)
                Case "Group Restriction Assign"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.RestrictGroup)
                Case "Electronic Monitoring Reports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ElectronicMonitoringReports)
                Case "SmartCardInquiry"
                    Dim cardInquiry As New frmResidentSmartCard()
                    ' Both smart-card keys open the same form and differ only in Mode. The form is
                    ' centered on this one and disposed after its modal run.
                    cardInquiry.Mode = ISmartCard.SmartCardModeEnum.Inquiry
                    cardInquiry.StartPosition = FormStartPosition.CenterParent
                    cardInquiry.ShowDialog(Me)
                    cardInquiry.Dispose()
                Case "Found Card"
                    Dim foundCardInquiry As New frmResidentSmartCard()
                    foundCardInquiry.Mode = ISmartCard.SmartCardModeEnum.FoundCard
                    foundCardInquiry.StartPosition = FormStartPosition.CenterParent
                    foundCardInquiry.ShowDialog(Me)
                    foundCardInquiry.Dispose()
                Case "Create Giftcard Transaction"

                    ' The notice appears on every click, before the password prompt.
                    MsgBox("This function should only be used by LanlaLin Support.")

                    Dim giftCardBillingPasscode As String = ""

                    ' The entered password is compared below. A wrong entry silently does nothing.
                    giftCardBillingPasscode = GetPasswordWithDefaultPrompt()

                    ' The entry is trimmed and upper-cased before the comparison, so case and
                    ' surrounding spaces are ignored.
                    If (giftCardBillingPasscode.Trim.ToUpper = "PASSCODE_PLACEHOLDER") Then
                        Dim GiftCardBilling As New frmInmateBill
                        ' The billing form opens for multiple entries, without the fix button and
                        ' with the gift-card number field shown.
                        GiftCardBilling.SingleEntry = False
                        GiftCardBilling.HideFixButton = True
                        GiftCardBilling.ShowGiftCardNumberEntry = True
                        GiftCardBilling.ShowDialog(Me)
                        GiftCardBilling.Dispose()
                    End If

                Case "Transaction Photo Browser"
                    Dim photoBrowser As New frmTransactionPhotoBrowser()
                    ' The photo browser is modeless and has no owner.
                    photoBrowser.Show()

                Case "EditVendLocations"
                    Dim locationForm As New frmVendingLocationList()
                    ' The vending location list is modal, with this form as its owner.
                    locationForm.ShowDialog(Me)

                Case "VendLocationReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.VendingLocationReports)

                End Select
            Catch ex As Exception
                ' This is the last-resort handler for every case. It shows only ex.Message, and
                ' the full exception goes to the event log.
                MsgBox(ex.Message)
                EventLogEntry(Me.GetType, "Error when loading screen from toolbar.", EventLogType.Error, ex)
            End Try
    End Sub

#End Region

End Class
