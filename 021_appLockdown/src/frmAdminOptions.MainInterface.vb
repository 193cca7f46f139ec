Imports libLockdown
Imports libLockdown.GenericImport
Imports Infragistics.Win
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports System.Text
Imports System.IO
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports System.ServiceProcess
Imports bInbound = libLockdown.Inbound.BusinessLayer

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

#Region "Main Interface"

#Region "Site/Connection Info"

#Region "Connection Info"

#Region "Telmate"
    Private Sub cmdTelmateResidentExportPath_Click(sender As System.Object, e As System.EventArgs) Handles cmdTelmateResidentExportPath.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtTelmateResidentExportPath.Text = Path
        End If
    End Sub
    Private Sub lblEditTelmateOrderFreq_Click(sender As System.Object, e As System.EventArgs) Handles lblEditTelmateOrderFreq.Click
        Dim Password As String = GetPasswordWithDefaultPrompt()
        If Password.Trim.ToUpper = "DINGO" Then
            nmTelmateCommissaryCheckFrequency.Enabled = True
        End If
    End Sub

    Private Sub chkTelmateBailEnabled_Click(sender As System.Object, e As System.EventArgs) Handles chkTelmateBailEnabled.Click
        If Not _LoadInProgress Then
            Dim Password As String = GetPasswordWithDefaultPrompt()
            If Password.Trim.ToUpper = "DIDYOUEVERHEARTHETRAGEDYOFDARTHPLAGUEISTHEWISE?" Then
                chkTelmateBailEnabled.Checked = Not chkTelmateBailEnabled.Checked
            End If
        End If
    End Sub
    Private Sub chkTelmateBookingDepositsEnabled_Click(sender As System.Object, e As System.EventArgs) Handles chkTelmateBookingDepositsEnabled.Click
        If Not _LoadInProgress Then
            Dim Password As String = ""
            Password = GetPasswordWithDefaultPrompt()
            If Password.Trim.ToUpper = "ISEETHROUGHTHELIESOFTHEJEDI" Then
                chkTelmateBookingDepositsEnabled.Checked = Not chkTelmateBookingDepositsEnabled.Checked
            End If
        End If
    End Sub
#End Region

#Region "ICS Money at a Distance"
    Private Sub cmdZalnoriaBondImportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdZalnoriaBondImportFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtZalnoriaBondImportFolder.Text = Path
        End If
    End Sub
#End Region

#Region "Inventory Adjustment Interface"
    Private Sub cmdInventoryAdjustInterfaceExportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdInventoryAdjustInterfaceExportFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Inventory Adjustment Import folder.", GlobalSettings.UserOptions.InventoryAdjustmentInterfaceFolder)
        If Path <> "" Then
            txtInventoryAdjustmentInterfaceFolder.Text = Path
        End If
    End Sub
#End Region

#Region "JPay"
    Private Sub cmdJPayDepositImportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdJPayDepositImportFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtJPayDepositImportFolder.Text = Path
        End If
    End Sub
    Private Sub cmdJPayResidentExportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdJPayResidentExportFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtJPayResidentExportFolder.Text = Path
        End If
    End Sub

    Private Sub chkJPayInterface_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkJPayInterface.CheckedChanged
        If chkJPayInterface.Checked Then chkJPayV2Interface.Checked = False
    End Sub

    Private Sub chkAllenCCInterface_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkJPayV2Interface.CheckedChanged
        If chkJPayV2Interface.Checked Then chkJPayInterface.Checked = False
    End Sub
#End Region

#Region "CBM 'Cares"
    Private Sub cmdCBMCaresResidentExportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdCBMCaresResidentExportFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtCBMCaresResidentExportFolder.Text = Path
        End If
    End Sub
#End Region

#Region "Elior"
    Private Sub cmdEliorOutsideInsideExportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdEliorOutsideInsideExportFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtEliorOutsideInsideExportFolder.Text = Path
        End If
    End Sub
#End Region

#Region "HDOC"
    Private Sub lblELVODEXUpdateLastExportNumber_Click(sender As System.Object, e As System.EventArgs) Handles lblELVODEXUpdateLastExportNumber.Click
        Dim ExportNumber As Integer = GlobalSettings.UserOptions.TelmerioOrderExportNumber
        Dim InputNum As String = ""
        MessageBox.Show("Do not edit this value when the export could be running.", "Warning!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        InputNum = InputBox("Enter the new export number:", "Export Number", ExportNumber.ToString)
        If InputNum <> String.Empty AndAlso IsNumeric(InputNum) Then
            GlobalSettings.UserOptions.TelmerioOrderExportNumber = CInt(InputNum)
            MessageBox.Show("Export Number Saved!", "Saved!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Export Number Not Saved!", "Warning!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Private Sub cmdELVODEXOrderExporFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdELVODEXOrderExporFolder.Click
        Try
            Dim Path As String = ""
            Path = modGeneral.FolderBrowserDialogPath("Select your Export folder.", GlobalSettings.StationConfig.SharedFolder)
            If Path <> "" Then
                txtXLSOrderExportFolder.Text = Path
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub cmdELVODEXOrderExportTemplate_Click(sender As System.Object, e As System.EventArgs) Handles cmdELVODEXOrderExportTemplate.Click
        Dim Path As String = modGeneral.OpenFileDialogPath("Select the file to import:", GlobalSettings.StationConfig.SharedFolder, False, "", "Excel Files (*.xls)|*.xls", "*.xls")
        If Path <> "" Then
            txtXLSTemplateLocation.Text = Path
        End If
    End Sub
    Private Sub cmdELVODEXOrderExportTemplateSummary_Click(sender As System.Object, e As System.EventArgs) Handles cmdELVODEXOrderExportTemplateSummary.Click
        Dim Path As String = modGeneral.OpenFileDialogPath("Select the file to import:", GlobalSettings.StationConfig.SharedFolder, False, "", "Excel Files (*.xls)|*.xls", "*.xls")
        If Path <> "" Then
            txtXLSTemplateLocationSummary.Text = Path
        End If
    End Sub
#End Region


#End Region

#Region "Site Configuration"

    Private Sub lblConvertBankAccount_Click(sender As Object, e As EventArgs) Handles lblConvertBankAccount.Click
        Dim Password As String = GetPasswordWithDefaultPrompt()
        Dim message As String
        Dim Result As DialogResult
        If Password.Trim.ToUpper() = "INVERTER" Then
            message = "Are you sure you want to begin the Bank Account conversion operation?" & vbCrLf & _
                  "All Lockdown services pointed to this database must be stopped and " & _
                  "all cash drawers must be counted prior to a bank account conversion."

            Result = MessageBox.Show(message, "Bank Account Conversion", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If Result = DialogResult.Yes Then
                If BackupDatabase(BackupTypeEnum.PreConversion) Then
                    Dim WaitForm As New frmWait
                    Try
                        Globals.GlobalSettings.Database.JoinTransaction()

                        Dim convertBank As New frmBankAccountConvert
                        convertBank.ShowDialog()
                        Dim createdBank = convertBank.CreatedBankAccount
                        Dim oldBank = convertBank.OldBankAccount
                        convertBank.Dispose()
                        If Not IsNothing(createdBank) Then
                            WaitForm.Message = "Bank Account Conversion in Progress"
                            WaitForm.Show()
                            WaitForm.Refresh()

                            Dim sContext As String = oldBank.ConvertBankAccount(createdBank)
                            MessageBox.Show("Bank Account conversion complete." & vbCrLf & vbCrLf & _
                                            "Please verify the amount on the Settlement screen.  " & sContext, _
                                            "Conversion Complete", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            Throw New Exception("Bank Account creation failed or cancelled.")
                        End If
                        Globals.GlobalSettings.Database.CommitTransaction()
                    Catch ex As Exception
                        GlobalSettings.Database.RollbackTransaction()
                        MessageBox.Show(ex.Message, "Bank Account Conversion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Finally
                        WaitForm.Close()
                    End Try
                End If
            End If
        End If
    End Sub

    Private Function BackupDatabase(BackupType As BackupTypeEnum) As Boolean
        Dim Site As Site
        Dim strCustomMessage As String = ""
        Dim FileName As String = ""
        Dim Result As Boolean = False
        Site = GlobalSettings.Site

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try
            Select Case BackupType
                Case BackupTypeEnum.Manual
                    FileName = Site.Code.Trim & "_MAN.bak"
                Case BackupTypeEnum.PreConversion
                    FileName = Site.Code.Trim & "-PreConversion " & Date.Now.ToString("MM-dd-yyyy HHmm") & ".bak"
            End Select
            GlobalSettings.Database.Backup(Site.DBName, FileName, GlobalSettings.SiteOptions.DBBackupPath, Site.BackupPassword)
            MsgBox("Backup of " & Site.Name & " successful." & vbCrLf & vbCrLf & _
                        "Backup File: " & System.IO.Path.Combine(GlobalSettings.SiteOptions.DBBackupPath, FileName))
            Result = True
        Catch ex As Exception
            MsgBox("BACKUP FAILED." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return Result

    End Function

    Private Sub CloseForm()

        Me.Close()

    End Sub

#End Region

#End Region

#Region "Priority Edit"

    Private Sub lblHistory_Click(sender As System.Object, e As System.EventArgs) Handles lblHistory.Click
        Dim ctlList As New ArrayList
        Dim ctlPriorityList As New ArrayList
        Dim intTabIndex As Integer
        If Not _HistoryActive Then
            _HistoryActive = True
            If _InPriorityMode Then DeactivatePriorityIcons()
            If _HistoryControls.Count > 0 Then
                'need to re-enable the controls
                For Each pic As ucPictureBox In _HistoryControls
                    pic.Visible = CBool(pic.DataValue.visible)
                Next
            Else 'need to do it the first time, when they don't exist.
                For intTabIndex = 0 To Me.UltraTabControl1.Tabs.Count - 1
                    ctlList.Clear()
                    'cycle through the tabs, find the ones that the priority list
                    For Each ctl As Control In Me.UltraTabControl1.Tabs(intTabIndex).TabPage.Controls
                        If _PriorityEditTypes.Contains(ctl.GetType) Then
                            ctlList.Add(ctl)
                        ElseIf ctl.GetType Is GetType(Panel) Then
                            'special case: panels are not priority edited, but the controls directly on them, generally speaking, are.
                            ctlPriorityList.Clear()
                            For Each panelChildCtl As Object In ctl.controls
                                If _PriorityEditTypes.Contains(panelChildCtl.GetType) Then
                                    ctlPriorityList.Add(panelChildCtl)
                                End If
                            Next
                            For Each panelChildCtl As Control In ctlPriorityList
                                AddHistoryControl(panelChildCtl, ctl)
                            Next
                        End If
                    Next
                    For Each ctl As Control In ctlList
                        AddHistoryControl(ctl, Me.UltraTabControl1.Tabs(intTabIndex).TabPage)
                    Next
                Next
            End If
        Else
            DeactivateHistoryIcons()
        End If
    End Sub

    Private Sub DeactivateHistoryIcons()
        Me._HistoryActive = False
        For Each pic In _HistoryControls
            pic.Visible = False
        Next
    End Sub

    Private Sub AddHistoryControl(Control As Control, Parent As Control)
        If Not _ControlsToIgnore.Contains(Control.Name) Then
            Dim pbx As New ucPictureBox
            pbx.Name = "picHistory" & Control.Name
            pbx.Width = Me.picPriorityFacilityMaster.Width
            pbx.Height = Me.picPriorityFacilityMaster.Height
            pbx.Left = (Control.Left + Control.Width) - pbx.Width - GetPriorityEditOffset(Control)
            pbx.Top = CInt(Control.Top + (Control.Height / 2) - (pbx.Height / 2))
            pbx.Visible = Control.Visible
            pbx.DataValue = Control
            pbx.Image = My.Resources.Resources.calendar16
            AddHandler pbx.Click, AddressOf Me.HistoryClick
            AddHandler pbx.MouseDown, AddressOf Priority_MouseDown
            AddHandler pbx.MouseLeave, AddressOf Priority_MouseLeave
            AddHandler pbx.MouseUp, AddressOf Priority_MouseUp
            AddHandler pbx.MouseEnter, AddressOf Priority_MouseEnter
            _HistoryControls.Add(pbx)
            Parent.Controls.Add(pbx)
            pbx.BringToFront()
        End If
    End Sub

    Private Sub HistoryClick(sender As Object, e As EventArgs)
        Dim ctl As ucPictureBox = sender
        Dim AuditForm As New frmOptionHistory(GlobalSettings.UserOptions.ControlHash(ctl.DataValue.Name))
        AuditForm.ShowDialog()
        AuditForm.Dispose()
    End Sub

#End Region

#End Region

#Region "ILockdownOptions Interface"
    Friend Shared Sub DeleteService(ServiceName As String, PathToExe As String)
        Dim start As New ProcessStartInfo()
        start.FileName = "net.exe"
        start.CreateNoWindow = True
        start.UseShellExecute = False
        Dim strBuild As New StringBuilder
        strBuild.Append("stop """ & Replace(ServiceName, """", "") & """")
        start.Arguments = strBuild.ToString()
        Using stopProcess As Process = Process.Start(start)
            If stopProcess IsNot Nothing Then stopProcess.WaitForExit()
        End Using

        Dim UninstallComProcess As ProcessStartInfo = New ProcessStartInfo(System.IO.Path.Combine(System.Environment.GetEnvironmentVariable("WINDIR"), "Microsoft.Net\Framework\v4.0.30319\installutil.exe"))
        UninstallComProcess.Arguments = "/u " & PathToExe
        Using uninstallProcess As Process = Process.Start(UninstallComProcess)
            uninstallProcess.WaitForExit()
        End Using
    End Sub

#End Region

#Region " Permit Tracking "

#Region " Generic Billing Template Import (Permit Tracking))"
    Private Sub cmdValidateGenericBillingTemplate_Click(sender As Object, e As EventArgs) Handles cmdValidateGenericBillingTemplate.Click

        Dim billTemplateFile As New FileInfo(txtTFGenericBillingTemplatePath.Text)
        If Not billTemplateFile.Exists Then
            Windows.Forms.MessageBox.Show("Could not find template.")
            Return
        End If
        Dim billTemplatePI As New BillingTemplateImporter
        Dim FS As FileStream = Nothing
        Try
            FS = New IO.FileStream(billTemplateFile.FullName, FileMode.Open)
            billTemplatePI.ValidateXMLSchema(FS, "libLockdown.BillingImportTemplate.xsd")
            billTemplatePI.Parse(FS)
            Windows.Forms.MessageBox.Show("No parsing errors.")
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Error parsing template: " & ex.ToString)
        Finally
            If FS IsNot Nothing Then FS.Close()
        End Try
    End Sub
    Private Sub cmdTFGenericBillingTemplateSelect_Click(sender As Object, e As EventArgs) Handles cmdTFGenericBillingTemplateSelect.Click
        Dim Password As String = ""
        Password = GetPasswordWithDefaultPrompt()
        If Password.Trim.ToUpper = "ANOTHERONE" Then
            'get file path here
            Dim path As String = modGeneral.OpenFileDialogPath("Select the template file you wish to use.", "C:\", False)
            If Not path = "" Then
                txtTFGenericBillingTemplatePath.Text = path
            End If
        End If
    End Sub
    Private Sub chkEnableTFGenericBillingInterface_Click(sender As Object, e As EventArgs) Handles chkEnableTFGenericBillingInterface.Click
        Dim Password As String = ""
        Password = GetPasswordWithDefaultPrompt()
        If Password.Trim.ToUpper = "ANOTHERONE" Then
            chkEnableTFGenericBillingInterface.Checked = Not chkEnableTFGenericBillingInterface.Checked
        End If
    End Sub

    Private Sub txtTFGenericBillingPassword_Enter(sender As Object, e As EventArgs) Handles txtTFGenericBillingPassword.Enter
        If txtTFGenericBillingPassword.ReadOnly Then
            Dim Password As String = ""
            Password = GetPasswordWithDefaultPrompt()
            If Password.Trim.ToUpper = "ANOTHERONE" Then
                txtTFGenericBillingPassword.ReadOnly = False
            End If
        End If
    End Sub
    Private Sub txtTFGenericBillingUsername_Enter(sender As Object, e As EventArgs) Handles txtTFGenericBillingUsername.Enter
        If txtTFGenericBillingUsername.ReadOnly Then
            Dim Password As String = ""
            Password = GetPasswordWithDefaultPrompt()
            If Password.Trim.ToUpper = "ANOTHERONE" Then
                txtTFGenericBillingUsername.ReadOnly = False
            End If
        End If
    End Sub
#End Region
#Region " Web Deposits "

    Private Sub lnkConfigureSensitiveSearchFormat_Click(sender As Object, e As EventArgs) Handles lnkConfigureSensitiveSearchFormat.Click
        Dim searchFormat As New frmSensitiveSearchIDFormat
        searchFormat.ShowDialog(Me)
    End Sub

    Private Sub lnkConfigureSensitiveSearchDataScrub_Click(sender As Object, e As EventArgs) Handles lnkConfigureSensitiveSearchDataScrub.Click
        Dim dataScrub As New frmSensitiveSearchDataScrub
        dataScrub.ShowDialog(Me)
    End Sub


    Private Sub cmdConfigureAccessToken_Click(sender As Object, e As EventArgs) Handles cmdConfigureAccessToken.Click
        If String.IsNullOrEmpty(GlobalSettings.UserOptions.LockdownMailServerAddress) OrElse GlobalSettings.UserOptions.EmailSiteCode = 0 Then
            MessageBox.Show("Email Code and Server Address must be set in order to proceed with Access Token configuration.", "Configuration Incomplete")
            Return
        End If
        Dim Password As String = GetPassword("Access Token Options", "You must enter a password to edit the access token for Lockdown's web interface. These tokens can only be managed by Contoso Labs, Inc. technicians.")
        If Password.Trim.ToUpper = "THANOSDIDNOTHINGWRONG" Then
            Using frm As New frmAccessTokenOptions()
                frm.StartPosition = FormStartPosition.CenterParent
                frm.ShowDialog()
            End Using
        End If
    End Sub


    Private Sub chkWebdepositsFileTransfer_Click(sender As System.Object, e As System.EventArgs) Handles chkWebServiceFileTransfer.Click
        Dim Password As String = GetPassword("Access Restricted", "You must enter a password to change this value. This feature can only be managed by Contoso Labs, Inc. technicians.")
        If (Password.Replace(" ", "").Replace(",", "").ToUpper = "TEAEARLGREYHOT" Or Password.Replace(" ", "").Replace(",", "").ToUpper = "TEAEARLGRAYHOT") Then
            chkWebServiceFileTransfer.Checked = Not chkWebServiceFileTransfer.Checked
        End If
    End Sub


    Private Sub chkWebDepositsUseService_CheckedChanged(sender As Object, e As EventArgs) Handles chkWebDepositsUseService.CheckedChanged
        cmdWebDepositFolder.Enabled = Not chkWebDepositsUseService.Checked
        txtWebDepositFolder.Enabled = Not chkWebDepositsUseService.Checked
        nmWebDepositFileImportOlderThan.Enabled = Not chkWebDepositsUseService.Checked
        If chkWebDepositsUseService.Checked Then
            chkWebDepositsServerConfirmation.Checked = True
        End If
    End Sub


#End Region
#Region " Calendar Event Creation Folder "
    Private Sub cmdCalendarEventFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdCalendarEventFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtCalendarEventFolder.Text = Path
        End If
    End Sub
#End Region
#Region " Posting Detail "
    Private Sub cmdPostingDetailExportFolder_Click(sender As Object, e As EventArgs) Handles cmdPostingDetailExportFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtPostingDetailExportFolder.Text = Path
        End If
    End Sub
#End Region
#Region " Visit Schedule "
    Private Sub cmdVisitScheduleFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdVisitScheduleFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtVisitScheduleFolder.Text = Path
        End If
    End Sub
#End Region
#Region " Issues "
    Private Sub cmdIssueExportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdIssueExportFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtIssueExportFolder.Text = Path
        End If
    End Sub
#End Region

#Region " Inventory "
    Private Sub cmdOnsiteInvExportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdOnsiteInvExportFolder.Click
        Dim Path As String = ""
        Path = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If Path <> "" Then
            txtOnsiteInvExportFolder.Text = Path
        End If
    End Sub
#End Region


#Region "Disable for Clients"

    Private Sub DisableClientFeatures()
        cmdNewSite.Enabled = False
        cmdRestore.Enabled = False
        cmdDBImport.Enabled = False
        cmdArchive.Enabled = False
    End Sub

#End Region

#End Region

#Region "Auto Backup Options"

    Private Sub chkWebDepositsServerConfirmation_CheckedChanged(sender As Object, e As EventArgs) Handles chkWebDepositsServerConfirmation.CheckedChanged
        If chkWebDepositsUseService.Checked Then
            If Not chkWebDepositsServerConfirmation.Checked Then
                chkWebDepositsServerConfirmation.Checked = True
                MessageBox.Show("Web Deposits Server Confirmation must be enabled for the Web Service Deposit import to function correctly.", "Configuration Error")
            End If
        End If
    End Sub

    Private Sub lnkAutoBackupSettings_Click(sender As Object, e As EventArgs) Handles lnkAutoBackupStatus.Click
        Dim autoBackupOptions As New frmOffsiteBackupSettings
        autoBackupOptions.ShowDialog(Me)
    End Sub
    Private Sub lnkTestUpload_Click(sender As Object, e As EventArgs) Handles lnkTestUpload.Click
        Dim backupTester As New frmOffsiteBackupUploadTester
        backupTester.ShowDialog(Me)
    End Sub

#End Region

End Class
