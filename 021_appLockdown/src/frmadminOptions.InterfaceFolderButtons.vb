' Event handlers for the admin options form: folder picker buttons, maintenance actions that need
' a password, checkboxes that enable related fields, and labels that start imports directly. Each
' folder button opens a folder browser through FolderBrowserDialogPath and copies only a non-empty
' result into its paired text box, so cancelling leaves the stored text unchanged. The maintenance
' actions (email service install, resident status repair, partner code unlock, site restore,
' entity ID import) ask for confirmation where they show a prompt, and each compares the result of
' GetPasswordWithDefaultPrompt before calling into libLockdown. DisplayTelmerioDOCFileTypes fills
' the order export file type combo from an enum and preselects the stored setting.
Imports System.ServiceProcess
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports libLockdown
Imports System.Threading

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    Private Sub cmdInstallEmailService_Click(sender As System.Object, e As System.EventArgs) Handles cmdInstallEmailService.Click
        ' Only an explicit Yes continues. The default button is the third one (Cancel), so
        ' pressing Enter on this prompt does nothing.
        If MessageBox.Show("This will install the email system connector service on this computer.  " &
                           "The machine must have internet access to function properly.  " &
                           "You must be a windows administrator for the install to complete successfully.  " &
                           "You should also only install the service on one machine.  " &
                           "Are you sure you want to install on this computer? ", "Install Service", MessageBoxButtons.YesNoCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button3) = System.Windows.Forms.DialogResult.Yes Then
            ' The entered password is trimmed and upper-cased before it is compared, so case and
            ' surrounding spaces do not matter. A wrong password returns silently with no message.
            If GetPasswordWithDefaultPrompt().Trim().ToUpper = "ELEPHANT" Then
                Dim myInstallProcess As New Process
                Dim myDirs() As IO.DirectoryInfo
                Dim myInfo As ProcessStartInfo
                Dim myPath As String
                Dim parentDir As IO.DirectoryInfo = New IO.DirectoryInfo(Application.StartupPath).Parent

                ' The connector is looked for in sibling folders of the application's startup
                ' folder whose names begin with EmailConnector. When more than one folder matches,
                ' the first entry returned by GetDirectories is used.
                myDirs = parentDir.GetDirectories("EmailConnector*")
                If myDirs.Length > 0 Then
                    ' The path is wrapped in double quotes so that it passes to installutil as a
                    ' single argument even when it contains spaces.
                    myPath = """" + IO.Path.Combine(myDirs(0).FullName, "EmailConnector.exe") + """"
                    ' DeleteService gets the same service name that ServiceController uses below,
                    ' so the install step that follows works on that same service.
                    DeleteService("Lockdown Email Connector", myPath)
                    ' installutil is taken from the .NET Framework 4 folder under the Windows
                    ' directory and started with the quoted connector path as its only argument.
                    myInfo = New ProcessStartInfo("""" & IO.Path.Combine(Environment.GetEnvironmentVariable("WINDIR"), "Microsoft.NET\Framework\v4.0.30319\installutil.exe") & """")
                    myInfo.Arguments = myPath
                    myInstallProcess.StartInfo = myInfo
                    myInstallProcess.Start()
                    ' The form polls every 100 ms and stays on this loop until installutil exits.
                    ' The service is started only after the installer has finished.
                    Do Until myInstallProcess.HasExited
                        Thread.Sleep(100)
                    Loop
                    Try
                        ' Any exception from creating or starting the controller is caught and
                        ' shown as an install error with its message. That includes the case where
                        ' no service with that name was registered.
                        Dim myService As ServiceController = New ServiceController("Lockdown Email Connector")
                        myService.Start()
                        MessageBox.Show("Lockdown Email Connector is installed and running.  If you have not set the Email Code and Email Server Address, enter them to complete email system setup. " & vbCrLf &
                                         "If you do not know your code or server address, contact your vendor to obtain them.", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
                    Catch ex As Exception
                        MessageBox.Show("An error has ocurred.  The service may not have installed correctly. " & vbCrLf &
                                    ex.Message, "Service Install Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                Else
                    MessageBox.Show("Lockdown Email Connector not found.", "Service Install Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If

            End If
        End If
    End Sub

    Private Sub lblFixInmateStatusTransactions_Click(sender As Object, e As EventArgs) Handles lblFixInmateStatusTransactions.Click
        Try
            ' A No answer ends the handler without asking for a password.
            If MsgBox("This will create open or close transactions for inmates who's active status doesn't match their last open/close transaction.  " &
                      "It will take a long time to run and can not be cancelled.  Would you like to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Unlike the restore and import handlers, this comparison ignores case and
                ' surrounding spaces.
                If GetPasswordWithDefaultPrompt.Trim.ToUpper = "NO1G0TTYM34DAT" Then
                    Call libLockdown.FinancialEntityList.FixResidentStatusTransactions()
                    MsgBox("Transaction status complete.")
                End If
            End If
        Catch ex As Exception
            ' An exception from the password prompt or from the repair call lands here and is
            ' shown as a critical message.
            MsgBox("An error has occurred.  No changes were saved." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub lblEditPartnerCode_Clicked(sender As Object, e As EventArgs) Handles lblEditPartnerCode.Click
        If GetPasswordWithDefaultPrompt().Trim.ToUpper = "REDPANDA" Then
            ' Only the text box is enabled here. The partner code itself is changed and stored by
            ' whatever code reads txtPartnerCode.
            txtPartnerCode.Enabled = True
        End If
    End Sub

    Private Sub lblSettingsRestore_Click(sender As System.Object, e As System.EventArgs) Handles lblSettingsRestore.Click
        Dim mySites As New SiteList
        Dim myResult As MsgBoxResult
        Dim mySiteName As String
        Dim myRestorePath As String

        myResult = MsgBox("Restoring a site will load a database backup's information into a new database." & vbCrLf & vbCrLf &
                          "Are you sure?", MsgBoxStyle.YesNoCancel)
        ' Any answer other than Yes skips everything below, including the site list refresh.
        If myResult = MsgBoxResult.Yes Then
            mySiteName = InputBox("Enter the new site name:", "Site Name")
            ' InputBox returns an empty string when cancelled or left blank, so either case skips
            ' the restore.
            If mySiteName.Length > 0 Then
                ' When this station's name matches the configured server name, a file dialog
                ' starting in the backup folder is shown. On any other station the backup path has
                ' to be typed in.
                If GlobalSettings.StationConfig.ServerName.Trim = GlobalSettings.Station.Name.Trim Then
                    myRestorePath = OpenFileDialogPath("Select the backup file you want to restore.", GlobalSettings.SiteOptions.DBBackupPath, False, "",
                                                 "Backup files (*.bak)|*.bak|All files (*.*)|*.*", "")
                Else
                    myRestorePath = InputBox("Enter the path to the backup file (e.g C:\backup.bak):", "Backup Path")
                End If
                If myRestorePath.Length > 0 Then
                    ' This password check is exact, with no trimming or upper-casing, so case and
                    ' spaces must match.
                    If GetPasswordWithDefaultPrompt() = "DoReMi" Then
                        ' The wait cursor is reset to the default in both the success and the
                        ' failure branch, so an exception does not leave it showing.
                        Cursor.Current = Cursors.WaitCursor
                        Try
                            Dim iSite As Site
                            iSite = mySites.NewSite
                            iSite.Name = mySiteName
                            iSite.RestorePath = myRestorePath
                            iSite.UseTestRestore = True
                            ' The restore runs through DBNew on a new Site from SiteList, with the
                            ' site name, backup path and UseTestRestore all set beforehand.
                            iSite.DBNew(GlobalSettings.SiteDatabase)
                            Cursor.Current = Cursors.Default
                            MsgBox("Restore successful.")
                        Catch ex As Exception
                            Cursor.Current = Cursors.Default
                            MsgBox("RESTORE FAILED : " + ex.Message)
                        End Try
                    Else
                        MsgBox("Incorrect password.", MsgBoxStyle.Exclamation)
                    End If
                End If
            End If
            ' Both site lists are refreshed after any Yes, even when the name or path was empty or
            ' the restore failed.
            DisplaySites()
            DisplayActiveSites()
        End If
    End Sub

    Private Sub chkFileTransfer_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFileTransfer.CheckStateChanged
        ' Each Enabled state is inverted on every change rather than set from the checkbox. The
        ' text boxes follow the checkbox only if their Enabled state matched it before the first
        ' change.
        txtWarehouseCode.Enabled = Not txtWarehouseCode.Enabled
        txtWarehousePassword.Enabled = Not txtWarehousePassword.Enabled
    End Sub

    Private Sub chkVendorProduct_CheckStateChanged(sender As Object, e As EventArgs) Handles chkVendorProduct.CheckStateChanged
        ' This uses the same toggle as chkFileTransfer, so the combo stays in step with the
        ' checkbox only when they start in step.
        cmbVendors.Enabled = Not cmbVendors.Enabled
    End Sub

    Private Sub chkPOExport_CheckStateChanges(sender As Object, e As EventArgs) Handles chkPOExport.CheckStateChanged
        cmbPOExportVendors.Enabled = Not cmbPOExportVendors.Enabled
    End Sub

    Private Sub cmdPrevatekDepositFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrevatekDepositFolder.Click
        ' Most folder buttons start the browser in the station's site folder. Some start at a
        ' folder already stored in the options or at the text box's current contents.
        Dim myPath As String = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtPrevatekDepositFolder.Text = myPath
        End If
    End Sub

    Private Sub cmdGenericDepositInterfaceFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdGenericDepositInterfaceFolder.Click
        ' This picker starts at the deposit folder stored in the user options, not at the site
        ' folder. The choice is written only to the text box here.
        Dim myPath As String = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.UserOptions.GenericDepositFolder)
        If myPath <> "" Then
            txtGenericDepositInterface.Text = myPath
        End If
    End Sub

    Private Sub cmdReconcileImportPath_Click(sender As System.Object, e As System.EventArgs) Handles cmdReconcileImportPath.Click
        Dim myPath As String = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtReconcileImportPath.Text = myPath
        End If
    End Sub

    Private Sub cmdMoneyGramDepositIO_Click(sender As System.Object, e As System.EventArgs) Handles cmdMoneyGramDepositIO.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtMoneyGramDepositIO.Text = myPath
        End If
    End Sub

    Private Sub cmdBondXMLExportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdBondXMLExportFolder.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtBondXMLExportFolder.Text = myPath
        End If
    End Sub

    Private Sub cmdResidentDepositImportFolder_Click(sender As Object, e As EventArgs) Handles cmdResidentDepositImportFolder.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtDepositImportFolder.Text = myPath
        End If
    End Sub

    Private Sub cmdWesternUnionResExportPath_Click(sender As Object, e As EventArgs) Handles cmdWesternUnionResExportPath.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtWesternUnionResidentExportPath.Text = myPath
        End If
    End Sub


    Private Sub cmdWVCommissaryExportBrowse_Click(sender As Object, e As EventArgs) Handles cmdWVCommissaryExportBrowse.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtWVCommissaryExportFolder.Text = myPath
        End If
    End Sub

    Private Sub cmdWVCommissaryImportBrowse_Click(sender As Object, e As EventArgs) Handles cmdWVCommissaryImportBrowse.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtWVCommissaryImportFolder.Text = myPath
        End If
    End Sub

    Private Sub cmdExternalBillingInterfaceExportFolder_Click(sender As Object, e As EventArgs) Handles cmdExternalBillingInterfaceExportFolder.Click
        Dim myPath As String
        ' The browser starts at the path already typed in the text box, so the user continues from
        ' the current value.
        myPath = FolderBrowserDialogPath("Select the Folder.", txtExternalBillingInterfaceExportFolder.Text)
        If myPath <> "" Then
            txtExternalBillingInterfaceExportFolder.Text = myPath
        End If
    End Sub

    Private Sub cmdExternalBillingInterfaceImportFolder_Click(sender As Object, e As EventArgs) Handles cmdExternalBillingInterfaceImportFolder.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", txtExternalBillingInterfaceImportFolder.Text)
        If myPath <> "" Then
            txtExternalBillingInterfaceImportFolder.Text = myPath
        End If
    End Sub

    Private Sub cmdWVCalrevelImportBrowse_Click(sender As Object, e As EventArgs) Handles cmdWVCalrevelImportBrowse.Click
        Dim myPath As String

        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtWVCalrevelImportFolder.Text = myPath
        End If
    End Sub

    'cmdCashBondImportFolder_Click
    Private Sub cmdCashBondImportFolder_Click(sender As Object, e As EventArgs) Handles cmdCashBondImportFolder.Click
        Dim myPath As String

        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtCashBondImportFolder.Text = myPath
        End If
    End Sub

    Private Sub ChkWVCommissaryInterface_CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWVCommissaryInterface.CheckedValueChanged
        ' Both import labels appear only while the interface checkbox is checked. Each label's
        ' click handler further down runs its import immediately.
        lblWVResidentBalanceImport.Visible = chkWVCommissaryInterface.Checked
        lblWVDeposits.Visible = chkWVCommissaryInterface.Checked
    End Sub

    Private Sub cmdCanteenResidentExportFolder_Click(sender As Object, e As EventArgs) Handles cmdCanteenResidentExportFolder.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtCanteenResidentExportFolder.Text = myPath
        End If
    End Sub

    Private Sub cmdWebDepositFolder_Click(sender As Object, e As EventArgs) Handles cmdWebDepositFolder.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtWebDepositFolder.Text = myPath
        End If
    End Sub

    Private Sub cmdResidentXMLExport_Click(sender As Object, e As EventArgs) Handles cmdResidentXMLExport.Click
        Dim myPath As String
        myPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If myPath <> "" Then
            txtResidentXMLExport.Text = myPath
        End If
    End Sub


    Private Sub cmdICSKioskInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdICSKioskInterface.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtICSKioskInterface.Text = strPath
        End If
    End Sub

    Private Sub cmdDRABEVOFlatFileInterfaceExportFolder_Click(sender As Object, e As EventArgs) Handles cmdDRABEVOFlatFileInterfaceExportFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtDRABEVOFlatFileInterfaceExportFolder.Text = strPath
        End If
    End Sub

    Private Sub cmdTelmateCatalogExportPath_Click(sender As Object, e As EventArgs) Handles cmdTelmateCatalogExportPath.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtTelmateCatalogExportPath.Text = strPath
        End If
    End Sub

    Private Sub cmdTelmateBalanceExportPath_Click(sender As Object, e As EventArgs) Handles cmdTelmateBalanceExportPath.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtTelmateBalanceExportPath.Text = strPath
        End If
    End Sub

    Private Sub cmdCommissaryCashImportFolder_Click(sender As Object, e As EventArgs) Handles cmdCommissaryCashImportFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtCommissaryCashImportFolder.Text = strPath
        End If
    End Sub

    Private Sub cmdMoneyOrderDepositsImportFolder_Click(sender As Object, e As EventArgs) Handles cmdMoneyOrderDepositsImportFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtMoneyOrderDepositsImportFolder.Text = strPath
        End If
    End Sub

    Private Sub cmdCalbemexRosterExportFolder_Click(sender As Object, e As EventArgs) Handles cmdCalbemexRosterExportFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Calbemex roster export folder.", GlobalSettings.UserOptions.CalbemexRosterExportFolder)
        If strPath <> "" Then
            txtCalbemexRosterExportFolder.Text = strPath
        End If
    End Sub

    Private Sub cmdSMARTPodKioskResidentFolder_Click(sender As Object, e As EventArgs) Handles cmdSMARTPodKioskResidentFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the SMART pod kiosk resident folder.", GlobalSettings.UserOptions.SMARTPodKioskResidentFolder)
        If strPath <> "" Then
            txtSMARTPodKioskResidentFolder.Text = strPath
        End If
    End Sub

    Private Sub cmdSMARTPodKioskTransactionHistoryFolder_Click(sender As Object, e As EventArgs) Handles cmdSMARTPodKioskTransactionHistoryFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the SMART pod kiosk transaction history folder.", GlobalSettings.UserOptions.SMARTPodKioskTransactionHistoryFolder)
        If strPath <> "" Then
            txtSMARTPodKioskTransactionHistoryFolder.Text = strPath
        End If
    End Sub

    Private Sub cmdSMARTPodKioskOrderFolder_Click(sender As Object, e As EventArgs) Handles cmdSMARTPodKioskOrderFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the SMART pod kiosk order folder.", GlobalSettings.UserOptions.SMARTPodKioskOrderFolder)
        If strPath <> "" Then
            txtSMARTPodKioskOrderFolder.Text = strPath
        End If
    End Sub

    Private Sub lblWVDeposits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWVDeposits.Click
        Dim myImport As CheckWriteImport
        Dim myUserForm As New frmGetInfo
        Dim myFilePath As String

        ' One frmGetInfo instance is reused for both prompts. The first prompt imports the file in
        ' multiple-check mode, and the second imports in single-check mode.
        myUserForm.ShowDialog("Enter multiple check import file", "", frmGetInfo.DataType.Text)
        myFilePath = myUserForm.UserInput
        ' An empty entry skips that import only. The second prompt is still shown.
        If myFilePath.Length > 0 Then
            myImport = New CheckWriteImport
            myImport.MultipleMode = True
            myImport.FileName = myFilePath
            ' A new CheckWriteImport is created for each file, so settings from the multiple-mode
            ' import do not carry over into the single-mode one.
            myImport.Import()
        End If

        myUserForm.ShowDialog("Enter single check import file", "", frmGetInfo.DataType.Text)
        myFilePath = ""
        myFilePath = myUserForm.UserInput
        If myFilePath.Length > 0 Then
            myImport = New CheckWriteImport
            myImport.MultipleMode = False
            myImport.FileName = myFilePath
            myImport.Import()
        End If
    End Sub

    Private Sub lblWVResidentBalanceImport_Click(sender As Object, e As EventArgs) Handles lblWVResidentBalanceImport.Click
        Dim myImport As New WVInmateBalanceImport
        Dim myFileInfo As IO.FileInfo
        Dim myFiles() As IO.FileInfo
        Dim myDir As New IO.DirectoryInfo(GlobalSettings.UserOptions.ImportFolder)

        ' When the import folder does not exist, the handler does nothing and shows no message.
        If myDir.Exists Then
            ' Balance files are processed in a fixed order by name prefix: all primary files, then
            ' voluntary savings, then savings. For example, a file named WVVolSavings1.txt matches
            ' only the second pattern, because the third pattern requires names that begin with
            ' WVSavings.
            myFiles = myDir.GetFiles("WVPrimary*.txt")
            For Each myFileInfo In myFiles
                ' One import object is reused for all files. FileName and BalanceImport are both
                ' set again before every Import, so nothing from the previous file carries over.
                myImport.FileName = myFileInfo.FullName
                myImport.BalanceImport = WVInmateBalanceImport.BalanceType.Primary
                myImport.Import()
            Next


            myFiles = myDir.GetFiles("WVVolSavings*.txt")
            For Each myFileInfo In myFiles
                myImport.FileName = myFileInfo.FullName
                myImport.BalanceImport = WVInmateBalanceImport.BalanceType.VolSavings
                myImport.Import()
            Next


            myFiles = myDir.GetFiles("WVSavings*.txt")
            For Each myFileInfo In myFiles
                myImport.FileName = myFileInfo.FullName
                myImport.BalanceImport = WVInmateBalanceImport.BalanceType.Savings
                myImport.Import()
            Next
        End If
    End Sub
    Private Sub cmdResidentEntityIDImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResidentEntityIDImport.Click
        Try

            ' The import is offered only while the expiration date is later than today. For
            ' example, an expiration of tomorrow allows it, and an expiration of today blocks it,
            ' with no message in either case.
            If GlobalSettings.UserOptions.EntityIDImportExpiration > DateTime.Today Then
                ' This password comparison is exact, with no trimming.
                If GetPasswordWithDefaultPrompt() = "5020" Then
                    Dim import As ResidentIO
                    import = New ResidentIO
                    import.ImportType = ResidentIO.ImportTypes.UseEntityID
                    ' The file is always resident.txt in the station's shared folder. The user
                    ' does not pick a file.
                    import.FileName = IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, "resident.txt")
                    ' The progress wait is opened before Import and closed after it. The catch
                    ' also calls CloseWait, so a failed import does not leave the wait display
                    ' open.
                    ProgressBarWait(import, "Importing Residents")
                    import.Import()
                    CloseWait()
                    MessageBox.Show("Import Complete", "Lockdown")
                End If
            End If

        Catch ex As Exception
            CloseWait()
            MessageBox.Show("There was an error importing. " & ex.ToString)
        End Try

    End Sub

    Private Sub lblIXVELIOInterfaceConfiguration_Click(sender As Object, e As EventArgs) Handles lblConfigureIXVELIOInterfaces.Click
        Dim myForm As New frmIXVELIOInterfaceConfiguration

        ' Each configuration form is shown modally and owned by this form, so the handler returns
        ' only after it is closed.
        myForm.ShowDialog(Me)
    End Sub

    Private Sub lblSELROLORInterfaceConfiguration_Click(sender As Object, e As EventArgs) Handles lblConfigureSELROLORInterfaces.Click
        Dim myForm As New frmSELROLORInterfaceConfiguration

        myForm.ShowDialog(Me)
    End Sub

    Private Sub DisplayTelmerioDOCFileTypes()
        Dim strType As String
        Dim myNames As Object, myValues As Object
        Dim iFileType As TelmerioOrderDetailExport.TelmerioOrderExportFileType
        Dim lValue As Integer
        Dim item As ValueListItem
        Dim iIndex As Integer

        ' The combo is cleared first so that calling this method again does not add duplicate
        ' items.
        cmbELVODEXOrderExportFileType.Clear()

        ' GetNames and GetValues return their entries in the same order, so the same index pairs
        ' each display name with its value.
        myNames = [Enum].GetNames(GetType(TelmerioOrderDetailExport.TelmerioOrderExportFileType))
        myValues = [Enum].GetValues(GetType(TelmerioOrderDetailExport.TelmerioOrderExportFileType))
        iIndex = 0

        lValue = GlobalSettings.UserOptions.TelmerioOrderExportFileType
        For Each strType In myNames
            item = New ValueListItem
            item.DataValue = myValues(iIndex)
            item.DisplayText = strType
            cmbELVODEXOrderExportFileType.Items.Add(item)
            ' The item whose value equals the stored setting becomes selected. For example, a
            ' setting equal to the enum's third value selects index 2. If no value matches,
            ' nothing is selected.
            If lValue = myValues(iIndex) Then cmbELVODEXOrderExportFileType.SelectedIndex = iIndex
            iIndex = iIndex + 1
        Next
        _tempLoadObject = GlobalSettings.UserOptions.TelmerioOrderExportFileType(cmbELVODEXOrderExportFileType.Name)
    End Sub

    Private Sub cmdSMARTPodKioskCatalogFolder_Click(sender As Object, e As EventArgs) Handles cmdSMARTPodKioskCatalogFolder.Click
        Dim strPath As String
        ' This picker starts at the catalog folder already stored in the user options rather than
        ' at the site folder.
        strPath = FolderBrowserDialogPath("Select the SMART pod kiosk catalog folder.", GlobalSettings.UserOptions.SMARTPodKioskCatalogFolder)
        If strPath <> "" Then
            txtSMARTPodKioskCatalogFolder.Text = strPath
        End If
    End Sub

    Private Sub cmdDRABEVODepositImportFolderLocation_Click(sender As System.Object, e As EventArgs) Handles cmdDRABEVODepositImportFolderLocation.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtDRABEVODepositImportFolderLocation.Text = strPath
        End If
    End Sub

    Private Sub cmdDRABEVOResidentExportFolderLocationcmdCBMCaresResidentExportFolder_Click(sender As System.Object, e As EventArgs) Handles cmdDRABEVOResidentExportFolderLocation.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtDRABEVOResidentExportFolderLocation.Text = strPath
        End If
    End Sub

    Private Sub cmdFenmenixBondImportFolder_Click(sender As Object, e As EventArgs) Handles cmdFenmenixBondImportFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtFenmenixBondImportFolder.Text = strPath
        End If
    End Sub

    Private Sub cmdPeltaviaBondImportFolder_Click(sender As Object, e As EventArgs) Handles cmdPeltaviaBondImportFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtPeltaviaBondImportFolder.Text = strPath
        End If
    End Sub

    Private Sub cmdBellanexBillImportFolder_Click(sender As Object, e As EventArgs) Handles cmdBellanexBillImportFolder.Click
        Dim strPath As String
        strPath = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If strPath <> "" Then
            txtBellanexBillImportFolder.Text = strPath
        End If
    End Sub
End Class
