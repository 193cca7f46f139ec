' Handles the option-form controls that need extra care: checkboxes that turn themselves back off
' unless a password prompt returns a fixed word, label clicks that import or export bond agencies
' and resident phone-card data, buttons that reinstall Windows services through the .NET
' installutil tool, a one-off ATM fee billing run, and the coin acceptor lists. Handlers guarded
' by _LoadInProgress ignore changes made while the form is filling its controls, so only a user's
' own click can prompt. The form's shared state includes _PropertyGroups, the priority and history
' picture-box lists, and _tempLoadObject, which both Display routines set after filling their
' combos.
Imports libLockdown
Imports Infragistics.Win.UltraWinEditors
Imports System.IO
Imports Infragistics

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm


    ''' <summary>
    ''' Only a user's click that turns the box on asks for the password; clearing it is never
    ''' challenged. Trim.ToUpper makes the match ignore case and outer spaces, so the fixed word
    ''' typed in lower case with a trailing space still passes.
    ''' </summary>
    Private Sub chkCreditCardDemoMode_CheckStateChanged(sender As Object, e As EventArgs) Handles chkCreditCardDemoMode.CheckStateChanged
        If Not _LoadInProgress Then
            If chkCreditCardDemoMode.Checked Then
                Dim Pwd As String = ""
                Pwd = GetPasswordWithDefaultPrompt()
                If Pwd.Trim.ToUpper <> "SALES" Then
                    ' Unchecking raises CheckStateChanged again, but that pass sees Checked as
                    ' False and does nothing, so the handler cannot loop.
                    chkCreditCardDemoMode.Checked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same rule as the credit card demo box: only switching it on is checked, and a
    ''' wrong or cancelled password switches it back off.
    ''' </summary>
    Private Sub chkPhoneDepositDemoMode_CheckStateChanged(sender As Object, e As EventArgs) Handles chkPhoneDepositDemoMode.CheckStateChanged
        If Not _LoadInProgress Then
            If chkPhoneDepositDemoMode.Checked Then
                Dim Pwd As String = ""
                Pwd = GetPasswordWithDefaultPrompt()
                If Pwd.Trim.ToUpper <> "SALES" Then
                    chkPhoneDepositDemoMode.Checked = False
                End If
            End If
        End If
    End Sub

    Private Sub chkOldATMUnload_CheckStateChanged(sender As Object, e As EventArgs) Handles chkOldATMUnload.CheckStateChanged
        If Not _LoadInProgress Then
            If chkOldATMUnload.Checked Then
                Dim Pwd As String = String.Empty
                Pwd = GetPasswordWithDefaultPrompt()
                ' String.Compare with ignoreCase set to True gives the same case-insensitive match
                ' that ToUpper gives in the other handlers.
                If String.Compare(Pwd.Trim, "kangaroo", True) <> 0 Then
                    chkOldATMUnload.Checked = False
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' The import runs first and the global bond fund list is reloaded only after it returns, so
    ''' the rest of the program sees the new agencies. Only FileNotFoundException is caught here.
    ''' </summary>
    Private Sub lblImportBond_Click(sender As Object, e As EventArgs) Handles lblImportBond.Click
        Dim bond As New clBondAgencyImportExport()
        Try
            bond.Import()
            MsgBox("Bond Agencies Imported.")
            Globals.GlobalSettings.LoadBondFunds()
        Catch ex As FileNotFoundException
            ' FileName is read from the same object that tried the import, so the message names
            ' the path it looked for.
            MsgBox("File " + bond.FileName + " not found.")
        End Try
    End Sub

    ''' <summary>
    ''' Export has no Try block; the message reports the path from FileName after the export
    ''' returns.
    ''' </summary>
    Private Sub lblExportBond_Click(sender As Object, e As EventArgs) Handles lblExportBond.Click
        Dim bond As New clBondAgencyImportExport()
        bond.Export()
        MsgBox("Bond Agencies Exported to: " + bond.FileName)
    End Sub

    ''' <summary>
    ''' Turns the selected combo item's DataValue into a PropertyGroup, then picks one of two
    ''' importers depending on SolraTecInterfacesEnabled. Both importers get the group's ID and an
    ''' .xls path chosen from the station's shared folder.
    ''' </summary>
    Private Sub lblImport_Click(sender As System.Object, e As System.EventArgs) Handles lblPhoneCardImport.Click

        Dim pg As PropertyGroup, per_file As String
        Dim space As DirectoryInfo

        Try

            ' With no selection pg stays Nothing, and the user is asked to choose a group instead
            ' of importing.
            If cmbPhoneCardGroups.SelectedItem IsNot Nothing Then
                pg = _PropertyGroups.Find(cmbPhoneCardGroups.SelectedItem.DataValue)
            End If

            If pg IsNot Nothing Then

                If Not Globals.GlobalSettings.UserOptions.SolraTecInterfacesEnabled() Then
                    Dim rpi As New clResidentPropertyImport
                    rpi.PropertyGroup = pg.PropertyGroupID

                    per_file = OpenFileDialogPath("Select the file to import:",
                                                  Globals.GlobalSettings.StationConfig.SharedFolder,
                                                  False,
                                                  "",
                                                  "Excel Files (*.xls)|*.xls",
                                                  "*.xls")

                    ' An empty path means the dialog was cancelled, so FileName is cleared and no
                    ' import runs.
                    If per_file <> "" Then
                        rpi.FileName = per_file
                        rpi.Import()
                    Else
                        rpi.FileName = ""
                    End If

                Else
                    Dim PRITANIXImp As New PRITANIXPhoneCardImport

                    PRITANIXImp.PropertyGroup = pg.PropertyGroupID

                    per_file = OpenFileDialogPath("Select the file to import:",
                                                  Globals.GlobalSettings.StationConfig.SharedFolder,
                                                  False,
                                                  "",
                                                  "Excel Files (*.xls)|*.xls",
                                                  "*.xls")

                    If per_file <> "" Then
                        PRITANIXImp.FileName = per_file
                        PRITANIXImp.Import()
                    Else
                        PRITANIXImp.FileName = ""
                    End If
                End If

            Else
                MessageBox.Show("Please select a group to import these products into.", "Import Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As FileNotFoundException
            ' per_file holds the path the user picked, so the message names the file the importer
            ' could not open.
            MessageBox.Show("File was not found here: " + per_file, "File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch ex As Exception
            ' Every other failure from either importer ends here with its message shown.
            MessageBox.Show("Import failed: " + ex.Message, "Import Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then for a password. It looks for the first folder whose name starts
    ''' with PhoneConnector beside the application's own folder and hands the quoted exe path to
    ''' DeleteService. Next it runs installutil from the 4.0.30319 framework folder on that exe,
    ''' waits for it to finish, and then starts the service by name.
    ''' </summary>
    Private Sub cmdInstallPhoneService_Click(sender As Object, e As EventArgs) Handles cmdInstallPhoneService.Click

        Dim response, pwd As String, pcProc As Process, svcDir As DirectoryInfo, DirArray() As DirectoryInfo, svcPath As String, svcProc As ProcessStartInfo, svcController As ServiceProcess.ServiceController

        ' Button3 (Cancel) is the default, so pressing Enter does not start an install.
        If MessageBox.Show("This will install the phone system connector service on this computer.  The machine must have internet access to function properly.  You should also only install the service on one machine.  Are you sure you want to install on this computer? ", "Install Service", MessageBoxButtons.YesNoCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button3) = DialogResult.Yes Then

            pwd = GetPasswordWithDefaultPrompt().Trim.ToUpper
            If pwd = "ELEPHANT" Then

                pcProc = New Process()

                ' Parent of the startup folder: if the program runs from ...\Apps\Lockdown, the
                ' search for PhoneConnector* folders looks in ...\Apps.
                svcDir = (New DirectoryInfo(Application.StartupPath)).Parent
                DirArray = svcDir.GetDirectories("PhoneConnector*")

                If DirArray.Length > 0 Then

                    ' Chr(34) wraps the path in double quotes, so a folder name with spaces
                    ' reaches installutil and DeleteService as one argument.
                    svcPath = Chr(34) + System.IO.Path.Combine(DirArray(0).FullName, "PhoneConnector.exe") + Chr(34)
                    ' The service name passed here must be the same one given to ServiceController
                    ' below.
                    DeleteService("Lockdown Phone Connector", svcPath)

                    svcProc = New System.Diagnostics.ProcessStartInfo(Chr(34) + Path.Combine(Environment.GetEnvironmentVariable("WINDIR"), "Microsoft.NET\Framework\v4.0.30319\installutil.exe") + Chr(34))

                    svcProc.Arguments = svcPath
                    pcProc.StartInfo = svcProc

                    pcProc.Start()

                    ' Polls every 100 ms on the UI thread until installutil exits, so the form
                    ' does not respond meanwhile. The service is started only after registration
                    ' has finished.
                    While Not pcProc.HasExited
                        System.Threading.Thread.Sleep(100)
                    End While
                    Try
                        ' ServiceController.Start throws if the service is not registered or fails
                        ' to start; the Catch below reports this as a possible bad install.
                        svcController = New ServiceProcess.ServiceController("Lockdown Phone Connector")

                        svcController.Start()
                        MessageBox.Show("Lockdown Phone Connector is installed and running.  If you have not set the Site Code and Phone Server Address, enter them to complete phone system setup. " + vbNewLine + "If you do not know your code or server address, contact your vendor to obtain them.", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
                    Catch ex As Exception
                        MessageBox.Show("An error has ocurred.  The service may not have installed correctly. " + vbNewLine + ex.Message, "Service Install Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Try
                End If
            Else
                MessageBox.Show("Lockdown Phone Connector not found.", "Service Install Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Installs two services, but only when the framework folder exists and both a BookingKiosk*
    ''' and a BookingMonitor* folder sit beside the application folder. Each is passed to
    ''' DeleteService, then installutil runs for the kiosk and then for the monitor, one after the
    ''' other. Neither service is started here.
    ''' </summary>
    Private Sub cmdInstallBookingService_Click(sender As Object, e As EventArgs) Handles cmdInstallBookingService.Click

        If MessageBox.Show("This will install the Booking Kiosk service on this computer. You must be a windows administrator for the install to complete successfully. Are you sure?",
                           "Install Service",
                           MessageBoxButtons.YesNoCancel,
                           MessageBoxIcon.None,
                           MessageBoxDefaultButton.Button3) = DialogResult.Yes Then

            Dim NetFolder As String = Path.Combine(Environment.GetEnvironmentVariable("windir"), "Microsoft.Net\Framework\v4.0.30319")
            Dim NetDir As New IO.DirectoryInfo(NetFolder)

            If NetDir.Exists Then
                Dim pcProc As New Process()
                Dim svcDir As DirectoryInfo = (New DirectoryInfo(Application.StartupPath)).Parent
                Dim DirArray1 As DirectoryInfo() = svcDir.GetDirectories("BookingKiosk*")
                Dim DirArray2 As DirectoryInfo() = svcDir.GetDirectories("BookingMonitor*")

                If DirArray1.Length > 0 AndAlso DirArray2.Length > 0 Then
                    Dim BookingKioskPath As String = Path.Combine(DirArray1(0).FullName, "BookingKiosk.exe")
                    Dim BookingMonitorPath As String = Path.Combine(DirArray2(0).FullName, "BookingMonitor.exe")

                    DeleteService("LockdownBookingMonitor", Chr(34) + BookingMonitorPath + Chr(34))
                    DeleteService("BookingKiosk", Chr(34) + BookingKioskPath + Chr(34))

                    ' Process.Start(file, arguments) returns the running process; the wait loop
                    ' makes the monitor install start only after the kiosk install has exited.
                    pcProc = Process.Start(Chr(34) + Path.Combine(NetFolder, "installutil.exe") + Chr(34), Chr(34) + BookingKioskPath + Chr(34))
                    While Not pcProc.HasExited
                        System.Threading.Thread.Sleep(100)
                    End While
                    pcProc = Process.Start(Chr(34) + Path.Combine(NetFolder, "installutil.exe") + Chr(34), Chr(34) + BookingMonitorPath + Chr(34))
                    While Not pcProc.HasExited
                        System.Threading.Thread.Sleep(100)
                    End While

                Else
                    MessageBox.Show("Booking Services not found.",
                            "Service Install Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning)
                End If
            Else
                ' Reached only when the 4.0.30319 framework folder is missing.
                MessageBox.Show("Please Install .Net 4.7!", "Lockdown")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens a folder browser at the saved ImportFolder. A cancelled dialog returns an empty string
    ''' and leaves the text box unchanged, and any exception is ignored.
    ''' </summary>
    Private Sub cmdResidentPhotoFolder_Click(sender As Object, e As EventArgs) Handles cmdResidentPhotoFolder.Click
        Try
            Dim OpenPath As String
            OpenPath = FolderBrowserDialogPath("Select the Folder Containing Resident Photos.", Globals.GlobalSettings.UserOptions.ImportFolder)
            If OpenPath <> "" Then
                txtResidentPhotoFolder.Text = OpenPath
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After a password and three prompts, it loads the cash drawers and the transactions in the
    ''' date range. For each transaction at one of those drawers that has no child Bill to that
    ''' drawer's BankingFeeFundID, the owning entity is collected if its primary balance covers the
    ''' fee. All collected entities are then billed in one group call.
    ''' </summary>
    Private Sub lblFixFees_Click(sender As Object, e As EventArgs) Handles lblFixFees.Click
        Try
            MessageBox.Show("This function can be used to bill residents who were not charged an ATM fee during a time period for a certain amount.  If it is run twice, it will charge twice.", "Lockdown")
            Dim GetInfoForm As New frmGetInfo : Dim PW As String : Dim StartDate, EndDate As Date : Dim FeeAmt As Integer

            PW = GetPasswordWithDefaultPrompt().Trim.ToUpper
            If String.Compare(PW, "WALRUS", True) = 0 Then

                GetInfoForm = New frmGetInfo()
                GetInfoForm.ShowDialog("Enter start date.  mm/dd/yyyy", "Start Date", frmGetInfo.DataType.Text)
                If GetInfoForm.DialogResult = DialogResult.OK Then
                    ' Appending 12:00 AM makes the range start at midnight of the entered day.
                    ' CDate parses with the current culture, and text it cannot read throws, which
                    ' ends in the Catch message.
                    StartDate = CDate(CStr(GetInfoForm.UserInput).Trim + " 12:00 AM")

                    GetInfoForm = New frmGetInfo()
                    GetInfoForm.ShowDialog("Enter end date. mm/dd/yyyy", "End Date", frmGetInfo.DataType.Text)
                    If GetInfoForm.DialogResult = DialogResult.OK Then
                        ' 11:59 PM covers most of the end day; a transaction stamped in its last
                        ' minute falls outside the range.
                        EndDate = CDate(CStr(GetInfoForm.UserInput).Trim + " 11:59 PM")

                        GetInfoForm = New frmGetInfo()
                        GetInfoForm.ShowDialog("Enter fee amount. ", "Fee amount", frmGetInfo.DataType.Money)
                        If GetInfoForm.DialogResult = DialogResult.OK Then
                            ' CInt rounds half to even, so a fee entered as 2.5 becomes 2 and 3.5
                            ' becomes 4. The balance test and the billing both use this integer.
                            FeeAmt = CInt(GetInfoForm.UserInput)
                            Dim cdl As New CashDrawerList
                            cdl.DBFind(CashDrawerList.DBFindEnum.Banking_fee_fund_account, 0, True)

                            Dim transList As New TransactionList
                            transList.DBFind(True, TransactionList.DBFindEnum.ByTransactionType, 0, 0, StartDate, EndDate, -1, -1)

                            Dim pfl As New TransactionList
                            Dim drl As New FinancialEntityList
                            Dim nsfs As New FinancialEntityList
                            Dim pfee As Boolean
                            For Each ct As Transaction In transList
                                Dim CashDrawer As CashDrawer
                                ' Transactions whose CashDrawerID is not among the loaded drawers
                                ' are skipped entirely.
                                CashDrawer = cdl.Find(CashDrawerList.FindEnum.ByID, ct.CashDrawerID)
                                If CashDrawer IsNot Nothing Then
                                    pfee = False
                                    pfl.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, ct.TransactionID)
                                    For Each SubTran As Transaction In pfl
                                        ' A child Bill posted to this drawer's fee fund means the
                                        ' fee was already charged, and that one match is enough to
                                        ' skip the entity.
                                        If SubTran.Type = libLockdown.Transaction.TransactionType.Bill And SubTran.SecEntityID = CashDrawer.BankingFeeFundID Then
                                            pfee = True
                                        End If
                                    Next
                                    If Not pfee Then
                                        drl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ct.PrimaryEntityID, True)
                                        If drl.Count > 0 Then
                                            ' Entities whose primary balance is below the fee are
                                            ' not billed; with a fee of 2, a balance of 1.99 is
                                            ' left out.
                                            If drl.Item(0).GetPrimaryAccountBalance >= FeeAmt Then
                                                ' nsfs gathers the entities that the group bill
                                                ' charges below.
                                                nsfs.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, ct.PrimaryEntityID, True)
                                            End If
                                        End If
                                    End If
                                End If
                                CashDrawer = Nothing
                            Next
                            Dim fel As New FinancialEntityList
                            ' The fee fund of the first loaded drawer receives every charge,
                            ' whichever drawer the original transaction used.
                            fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, cdl(0).BankingFeeFundID, True)

                            ' One GroupBillInternal call bills the whole nsfs list and posts it at
                            ' the current time. Running the routine twice bills the same entities
                            ' twice, as the opening message warns.
                            FinancialEntity.GroupBillInternal(Nothing, fel(0), FeeAmt, "ATM Fee not preveously charged.", Globals.GlobalSettings.CashDrawer.BankAccountID, nsfs, Date.Now, Date.Now, "", 0)
                            MessageBox.Show("Billing complete")
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Parse errors, database errors and empty-list indexing all end here as a plain
            ' message.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the value when focus leaves the box. The range is 2 to 15 inclusive, so 15 is kept
    ''' while 1.5 or 16 brings back the saved ReportFooterSizeInPoints. Non-numeric text is also
    ''' replaced by the saved value.
    ''' </summary>
    Private Sub txtReportFooterSize_Leave(sender As Object, e As EventArgs) Handles txtReportFooterSize.Leave
        Try
            Dim size As Decimal
            If IsNumeric(txtReportFooterSize.Text) Then
                ' Or evaluates both CDec calls; IsNumeric has already ensured both succeed.
                If CDec(txtReportFooterSize.Text) > 15 Or CDec(txtReportFooterSize.Text) < 2 Then
                    size = Globals.GlobalSettings.UserOptions.PrintOptions.ReportFooterSizeInPoints
                    txtReportFooterSize.Text = CStr(size)
                    MessageBox.Show("Report footer size must be from 2 to 15.", "Lockdown")
                End If
            Else
                size = Globals.GlobalSettings.UserOptions.PrintOptions.ReportFooterSizeInPoints
                txtReportFooterSize.Text = CStr(size)
                MessageBox.Show("Report footer size must be numeric.", "Lockdown")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by two checkboxes. Casting sender to UltraCheckEditor lets one body uncheck whichever
    ''' box raised the event when the password does not match.
    ''' </summary>
    Private Sub chkDisableBackorderFills_CheckStateChanged(sender As Object, e As EventArgs) Handles chkDisableBackorderFills.CheckStateChanged, chkCheckForCountsOnCredit.CheckStateChanged
        If Not _LoadInProgress Then
            Dim chk As Infragistics.Win.UltraWinEditors.UltraCheckEditor
            chk = CType(sender, Infragistics.Win.UltraWinEditors.UltraCheckEditor)
            If chk.Checked Then
                Dim Pwd As String = ""
                Pwd = GetPasswordWithDefaultPrompt()
                If Pwd.Trim.ToUpper <> "BACON" Then
                    chk.Checked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation with No as the default, then takes a date and a product filter,
    ''' applies the filter to AllProducts when it is not blank, and shows the elapsed time. The
    ''' Finally block runs whether or not the user confirmed.
    ''' </summary>
    Private Sub lblBackorderFix_Click(sender As Object, e As EventArgs)
        Dim Start As DateTime = DateTime.Now
        Dim finish As DateTime = DateTime.Now
        Try
            If MessageBox.Show("This is a specialized option only to be used at instruction of technical support.  Are you sure?", "Confirm", MessageBoxButtons.YesNoCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                Dim pwd As String = GetPasswordWithDefaultPrompt()
                Dim date_prompt As New frmGetInfo
                Dim filter_prompt As New frmGetInfo
                date_prompt.ShowDialog("Enter the date to perform adjustments (mm/dd/yy)", "", frmGetInfo.DataType.Text)
                filter_prompt.ShowDialog("Enter the product filter to use.  (blank for all)", "", frmGetInfo.DataType.Text)
                Start = DateTime.Now

                ' CDate throws on text it cannot read; the Catch shows the full exception text.
                Dim d As DateTime = CDate(date_prompt.UserInput)
                Dim f As String = CStr(filter_prompt.UserInput)
                If f.Trim.Length > 0 Then
                    ' The filter text is placed inside IN (...), so it must be a comma-separated
                    ' list in DataView filter syntax, such as 'A1','B2'.
                    Globals.GlobalSettings.AllProducts.ActivateFilter("OrderCode IN (" + f + ")", "", DataViewRowState.CurrentRows)
                End If



            End If

            ' If the user declines, Start and finish were both taken on entry, so the elapsed time
            ' shown is close to zero.
            finish = DateTime.Now
            Dim answer As TimeSpan = finish.Subtract(Start)
            MsgBox(answer.ToString, vbOKOnly + vbInformation, "Time Elapsed")

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            ' Re-enables the main form's minute, maintenance and status timers, even after an
            ' error or a declined prompt.
            TFGlobals.MainForm.timMinute.Enabled = True
            TFGlobals.MainForm.timMaintenance.Enabled = True
            TFGlobals.MainForm.UcMainStatus1.timMinuteStatus.Enabled = True
            TFGlobals.MainForm.UcMainStatus1.timStatus.Enabled = True

        End Try
    End Sub

    ''' <summary>
    ''' On every tab change, resets the visibility of each priority and history picture box from its
    ''' DataValue.Visible, but only for lists whose mode flag is set and that have entries.
    ''' </summary>
    Private Sub UltraTabControl1_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged


        If _InPriorityMode Then
            If _PriorityEditControls.Count > 0 Then
                For Each pb As ucPictureBox In _PriorityEditControls
                    pb.Visible = pb.DataValue.Visible
                Next
            End If
        End If


        Dim pbx As ucPictureBox


        If _HistoryActive Then
            If _HistoryControls.Count > 0 Then
                For Each pbx In _HistoryControls
                    pbx.Visible = pbx.DataValue.visible

                Next
            End If
        End If

    End Sub

    Private Sub cmdICSExportFolder_Click(sender As Object, e As EventArgs) Handles cmdICSExportFolder.Click
        Try
            Dim OpenPath As String
            OpenPath = FolderBrowserDialogPath("Select your ICS export folder.  All Lockdown users should have write permissions to this location.", Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath)
            If OpenPath <> "" Then
                txtICSExportFolder.Text = OpenPath
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 hides the port selection and shows the reverse option, while index 1 does the
    ''' opposite. Indexes 2 to 4 leave visibility as it was; DisplayCoinTypes sets it for those
    ''' during load.
    ''' </summary>
    Private Sub cmbCoinType_SelectionChanged(sender As Object, e As EventArgs) Handles cmbCoinType.SelectionChanged
        If cmbCoinType.SelectedIndex = 0 Then
            lblCoinPort.Visible = False
            cmbCoinAcceptorPort.Visible = False
            chkCoinAcceptorReverse.Visible = True
        ElseIf cmbCoinType.SelectedIndex = 1 Then
            chkCoinAcceptorReverse.Visible = False
            lblCoinPort.Visible = True
            cmbCoinAcceptorPort.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Adds ports 1 to 32 in order to an emptied combo, naming each by casting the number to
    ''' ComPorts, and selects the one equal to the saved KioskCoinPort. Because items are added from
    ''' an empty list in order, port n sits at index n - 1; a saved port 3 selects index 2.
    ''' </summary>
    Private Sub DisplayCoinAcceptorPorts()
        cmbCoinAcceptorPort.Clear()
        For ct As Integer = 1 To 32
            Dim i As New Infragistics.Win.ValueListItem
            i.DataValue = ct
            i.DisplayText = CType(ct, ComPorts).ToString
            cmbCoinAcceptorPort.Items.Add(i)
            If i.DataValue = Globals.GlobalSettings.UserOptions.KioskCoinPort Then
                cmbCoinAcceptorPort.SelectedIndex = ct - 1
            End If
        Next
        ' Runs after the list is filled, storing the KioskCoinPort value looked up by the combo's
        ' Name.
        _tempLoadObject = Globals.GlobalSettings.UserOptions.KioskCoinPort(cmbCoinAcceptorPort.Name)
    End Sub

    ''' <summary>
    ''' Adds five fixed coin acceptor types with DataValue 0 to 4 in order, so each DataValue equals
    ''' its index. The one that matches the saved KioskCoinType is selected, and visibility is set
    ''' as in SelectionChanged: type 0 shows the reverse option, types 1 to 4 show the port. If no
    ''' type matches, nothing is selected and visibility stays as it was.
    ''' </summary>
    Private Sub DisplayCoinTypes()

        cmbCoinType.Clear()

        Dim i As New Infragistics.Win.ValueListItem
        i.DataValue = 0
        i.DisplayText = "Hemisphere West 200"
        cmbCoinType.Items.Add(i)
        If i.DataValue = Globals.GlobalSettings.UserOptions.KioskCoinType Then
            cmbCoinType.SelectedIndex = 0
            lblCoinPort.Visible = False
            cmbCoinAcceptorPort.Visible = False
            chkCoinAcceptorReverse.Visible = True
        End If

        i = New Infragistics.Win.ValueListItem
        i.DataValue = 1
        i.DisplayText = "Mei Cashflow CF9500"
        cmbCoinType.Items.Add(i)
        If i.DataValue = Globals.GlobalSettings.UserOptions.KioskCoinType Then
            cmbCoinType.SelectedIndex = 1
            chkCoinAcceptorReverse.Visible = False
            lblCoinPort.Visible = True
            cmbCoinAcceptorPort.Visible = True
        End If

        i = New Infragistics.Win.ValueListItem
        i.DataValue = 2
        i.DisplayText = "Mei Cashflow CF9500 ccTalk"
        cmbCoinType.Items.Add(i)
        If i.DataValue = Globals.GlobalSettings.UserOptions.KioskCoinType Then
            cmbCoinType.SelectedIndex = 2
            chkCoinAcceptorReverse.Visible = False
            lblCoinPort.Visible = True
            cmbCoinAcceptorPort.Visible = True
        End If

        i = New Infragistics.Win.ValueListItem
        i.DataValue = 3
        i.DisplayText = "Eagle ccTalk"
        cmbCoinType.Items.Add(i)
        If i.DataValue = Globals.GlobalSettings.UserOptions.KioskCoinType Then
            cmbCoinType.SelectedIndex = 3
            chkCoinAcceptorReverse.Visible = False
            lblCoinPort.Visible = True
            cmbCoinAcceptorPort.Visible = True
        End If

        i = New Infragistics.Win.ValueListItem
        i.DataValue = 4
        i.DisplayText = "Pelicano ccTalk"
        cmbCoinType.Items.Add(i)
        If i.DataValue = Globals.GlobalSettings.UserOptions.KioskCoinType Then
            cmbCoinType.SelectedIndex = 4
            chkCoinAcceptorReverse.Visible = False
            lblCoinPort.Visible = True
            cmbCoinAcceptorPort.Visible = True
        End If
        ' Runs after all five types are added, storing the KioskCoinType value looked up by the
        ' combo's Name.
        _tempLoadObject = Globals.GlobalSettings.UserOptions.KioskCoinType(cmbCoinType.Name)
    End Sub

End Class
