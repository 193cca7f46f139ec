' Partial form code for the administrative options screen, covering export formats, site
' databases, backups, restores, data imports and guarded maintenance actions. The two
' export-format methods fill combo boxes from fixed lists and preselect the stored user option.
' DisplaySites and DisplayActiveSites rebuild the site combos from the site list and are called
' again after actions that add or remove a site. cmbActiveSites holds whole Site objects as item
' values, and the toggle, shrink, delete and recovery handlers read the selected site from it, so
' it must be filled before they run. The new-site, restore, import, delete, activation and
' recovery actions each ask for confirmation before touching a database.
Imports System.Windows.Forms

Imports System.ComponentModel
Imports Infragistics.Documents.Excel
Imports System.Data.SqlClient
Imports LogoSize = libLockdown.TCPrinter.LogoSizeEnum
Imports RouteType = libLockdown.OutgoingTransactionBase.RouteTypeEnum

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level holder written by both export-format display methods; each call overwrites
    ''' whatever the previous one stored.
    ''' </summary>
    Private _tempLoadObject As Object

#Region " Export Settings "

    Private Sub DisplayPOExportFormats()
        '   Purpose: Displays the formats that PO export can take
        '
        '   Inputs:  None
        '   Returns: None
        '   Assumes: None
        '   Effects: None

        Dim dtiItem As Infragistics.Win.ValueListItem

        ' The list is cleared first so that repeated calls do not append duplicate entries.
        cmbPOExportFormat.Clear()

        '   Standard
        dtiItem = New Infragistics.Win.ValueListItem
        dtiItem.DisplayText = "Standard"
        dtiItem.DataValue = libLockdown.TFFileIOBase.POExportFormats.Standard
        cmbPOExportFormat.Items.Add(dtiItem)
        ' The SelectedIndex literals must match the order of the Add calls (Standard 0, SKU & Qty
        ' Only 1, Union 2), so inserting or reordering an item means renumbering these checks. If
        ' no item matches the stored option, none of these lines sets a selection.
        If dtiItem.DataValue = libLockdown.Globals.GlobalSettings.UserOptions.POExportFormat Then cmbPOExportFormat.SelectedIndex = 0

        '   SKU & Qty Only
        dtiItem = New Infragistics.Win.ValueListItem
        dtiItem.DisplayText = "SKU & Qty Only"
        dtiItem.DataValue = libLockdown.TFFileIOBase.POExportFormats.SKUAndQtyOnly
        cmbPOExportFormat.Items.Add(dtiItem)
        If dtiItem.DataValue = libLockdown.Globals.GlobalSettings.UserOptions.POExportFormat Then cmbPOExportFormat.SelectedIndex = 1

        '   Union
        dtiItem = New Infragistics.Win.ValueListItem
        dtiItem.DisplayText = "Union"
        dtiItem.DataValue = libLockdown.TFFileIOBase.POExportFormats.Union
        cmbPOExportFormat.Items.Add(dtiItem)
        If dtiItem.DataValue = libLockdown.Globals.GlobalSettings.UserOptions.POExportFormat Then cmbPOExportFormat.SelectedIndex = 2

        ' Stores the option value looked up with the combo's name in the shared _tempLoadObject
        ' field.
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.POExportFormat(cmbPOExportFormat.Name)

    End Sub

    Private Sub DisplayPostingExportFormats()
        '   Purpose: Displays the formats that posting export can take
        '
        '   Inputs:  None
        '   Returns: None
        '   Assumes: None
        '   Effects: None

        Dim dtiItem As Infragistics.Win.ValueListItem

        ' Only one posting format is offered, so a match here always selects index 0.
        cmbPostingDetailFormat.Clear()

        '   Summit
        dtiItem = New Infragistics.Win.ValueListItem
        dtiItem.DisplayText = TFHttpAccess.SummitFormat
        dtiItem.DataValue = libLockdown.PendingExport.ExportTypeEnum.SummitPostingExport
        cmbPostingDetailFormat.Items.Add(dtiItem)
        If dtiItem.DataValue = libLockdown.Globals.GlobalSettings.UserOptions.PostingExportFormat Then cmbPostingDetailFormat.SelectedIndex = 0

        ' Same pattern as the PO method: the option value looked up with the combo's name is kept
        ' in _tempLoadObject.
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.PostingExportFormat(cmbPostingDetailFormat.Name)

    End Sub

#End Region

#Region " Control Logic "

    Private Sub cmdSharedFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSharedFolder.Click

        Dim dir As String

        Try
            ' The dialog opens at the folder currently saved in the station configuration; an
            ' empty return is treated as cancel and leaves the text box as it was.
            dir = modGeneral.FolderBrowserDialogPath("Select your shared folder.", libLockdown.Globals.GlobalSettings.StationConfig.SharedFolder)

            ' Any exception from the dialog is swallowed in the empty Catch below, so a failure
            ' simply leaves the field unchanged with no message.
            If dir <> "" Then
                txtSharedFolder.Text = dir
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        Dim frmHelpDisplay As New frmHelpDisplay

        ' The help topic is chosen before the window is shown, so the form opens already on the
        ' program-options page.
        frmHelpDisplay.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ProgramOptions)
        frmHelpDisplay.Show()

    End Sub

    ''' <summary>
    ''' Refills cmbSites with every site, using the site ID as the item value, and selects the one
    ''' matching the default site ID from site options.
    ''' </summary>
    Private Sub DisplaySites()

        ' Counts items as they are added so that it equals the new item's position when used as
        ' SelectedIndex.
        Dim intIndex As Long
        Dim tfsSites As New libLockdown.SiteList
        Dim tfsSite As libLockdown.Site
        Dim dtiItem As Infragistics.Win.ValueListItem

        cmbSites.Items.Clear()
        tfsSites.DBFind(libLockdown.SiteList.DBFindEnum.All, "0")
        ' Requests a name-ascending sort over current rows before the loop walks the list.
        tfsSites.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each tfsSite In tfsSites
            dtiItem = New Infragistics.Win.ValueListItem
            dtiItem.DisplayText = tfsSite.Name
            dtiItem.DataValue = tfsSite.SiteID
            cmbSites.Items.Add(dtiItem)
            If tfsSite.SiteID = libLockdown.Globals.GlobalSettings.SiteOptions.DefaultSiteID Then
                ' If several sites shared the default ID, the last match would win; if none match,
                ' no selection is set here.
                cmbSites.SelectedIndex = intIndex
            End If
            intIndex = intIndex + 1
        Next

    End Sub

    ''' <summary>
    ''' Refills cmbActiveSites from the active-site query, storing each Site object itself as the
    ''' item value and tagging it with an active or inactive icon.
    ''' </summary>
    Private Sub DisplayActiveSites()

        Dim intIndex As Long
        Dim tfsSites As New libLockdown.SiteList
        Dim tfsSite As libLockdown.Site
        Dim dtiItem As Infragistics.Win.ValueListItem


        cmbActiveSites.Items.Clear()
        tfsSites.DBFind(libLockdown.SiteList.DBFindEnum.AllActive, "0")
        For Each tfsSite In tfsSites
            dtiItem = New Infragistics.Win.ValueListItem
            ' The ID is appended in angle brackets, e.g. a site named Main with ID 3 shows as
            ' "Main  <3>", so sites with the same name can be told apart.
            dtiItem.DisplayText = tfsSite.Name & "  <" & CStr(tfsSite.SiteID) & ">"
            If tfsSite.IsActive Then
                dtiItem.Appearance.Image = picActive.Image
            Else
                dtiItem.Appearance.Image = picInactive.Image
            End If
            ' The full Site object is stored, so later handlers can read IsActive and DBName and
            ' call update methods without another lookup.
            dtiItem.DataValue = tfsSite
            cmbActiveSites.Items.Add(dtiItem)
            If tfsSite.SiteID = libLockdown.Globals.GlobalSettings.SiteOptions.DefaultSiteID Then
                cmbActiveSites.SelectedIndex = intIndex
                ' The check box is synced only for the default site; after that,
                ' SelectionChangeCommitted keeps it in step with the user's choice.
                chkActiveSiteToggle.Checked = tfsSite.IsActive
            End If
            intIndex = intIndex + 1
        Next

    End Sub

    Private Sub cmdBackupFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackupFolder.Click

        Dim dir As String

        Try
            ' Starts the browser at the currently configured backup path; errors are swallowed as
            ' in the shared-folder handler.
            dir = modGeneral.FolderBrowserDialogPath("Select your backup folder.  This should be on a different physical drive from your database.", libLockdown.Globals.GlobalSettings.SiteOptions.DBBackupPath)

            If dir <> "" Then
                txtBackupFolder.Text = dir
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdOffsiteBackupFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOffsiteBackupFolder.Click

        Dim dir As String

        Try
            ' Unlike the other two folder pickers, failures here are reported in a message box.
            dir = modGeneral.FolderBrowserDialogPath("Select your backup folder.", libLockdown.Globals.GlobalSettings.SiteOptions.DBOffsiteBackupPath)

            If dir <> "" Then
                txtOffsiteBackupFolder.Text = dir
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Setting Folder Path Failed")
        End Try

    End Sub

    Private Sub cmdNewSite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewSite.Click

        Dim result As MsgBoxResult
        Dim tfsSites As New libLockdown.SiteList
        Dim tfsSite As libLockdown.Site
        Dim strSiteName As String

        ' Only an explicit Yes proceeds; No and Cancel both leave everything unchanged.
        result = MsgBox("Creating a new site will make a completely new database for tracking financials." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel)

        If result = MsgBoxResult.Yes Then
            strSiteName = InputBox("Enter the site name:", "Site Name")
            ' InputBox returns an empty string when the user cancels, so this check also covers
            ' cancel.
            If strSiteName.Length > 0 Then
                tfsSite = tfsSites.NewSite
                tfsSite.Name = strSiteName
                ' The new site is created in the site database held in global settings, then both
                ' site lists are rebuilt so it appears immediately.
                tfsSite.DBNew(libLockdown.Globals.GlobalSettings.SiteDatabase)
                DisplaySites()
                DisplayActiveSites()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Asks the user to confirm, then flips the selected site's IsActive flag and saves it.
    ''' </summary>
    Private Sub chkActiveSiteToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActiveSiteToggle.Click

        Dim result As MsgBoxResult
        Dim tfsSite As libLockdown.Site
        Dim activated As Boolean
        Dim activates As String

        ' Takes the negation of the check box's Checked value as read at click time; the prompt
        ' appears only when that differs from the site's stored IsActive.
        activated = Not chkActiveSiteToggle.Checked

        If cmbActiveSites.SelectedIndex >= 0 Then

            tfsSite = cmbActiveSites.SelectedItem.DataValue

            If tfsSite.IsActive <> activated Then
                If activated Then
                    activates = "activate"
                Else
                    activates = "deactivate"
                End If
                result = MsgBox("This will " & activates & " the selected database.  Are you sure?", MsgBoxStyle.YesNoCancel)
                If result = MsgBoxResult.Yes Then
                    tfsSite.IsActive = activated
                    ' Persists the changed flag; the icon and check box are then updated in place
                    ' rather than reloading the whole list.
                    tfsSite.DBUpdate(Nothing)
                    If tfsSite.IsActive Then
                        cmbActiveSites.SelectedItem.Appearance.Image = picActive.Image
                    Else
                        cmbActiveSites.SelectedItem.Appearance.Image = picInactive.Image
                    End If
                    ' Resyncs the check box to the value actually saved on the site.
                    chkActiveSiteToggle.Checked = tfsSite.IsActive
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fires only on user-committed selection changes, keeping the activation check box in line
    ''' with the chosen site's stored state.
    ''' </summary>
    Private Sub cmbActiveSites_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbActiveSites.SelectionChangeCommitted

        Dim tfsSite As libLockdown.Site

        If cmbActiveSites.SelectedIndex >= 0 Then

            tfsSite = cmbActiveSites.SelectedItem.DataValue
            chkActiveSiteToggle.Checked = tfsSite.IsActive
        End If

    End Sub


    ''' <summary>
    ''' Shrinks the log of the selected site's database, unless that database's own registry table
    ''' says offsite backups are enabled.
    ''' </summary>
    Private Sub cmdDBShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBShrink.Click

        Dim tfsSite As libLockdown.Site

        If cmbActiveSites.SelectedIndex >= 0 Then

            tfsSite = cmbActiveSites.SelectedItem.DataValue

            Try

                ' Connects to the selected site's database, not necessarily the one currently
                ' logged into.
                Dim clAccessDB As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER, libLockdown.Globals.GlobalSettings.StationConfig.DBConnectString(tfsSite.DBName))

                'Check Offsite Backups enabled
                Dim SQLQuery As String = "SELECT Value FROM REGISTRY WHERE NAME = 'EnableOffsiteBackups'"
                Dim offsiteSetting As Object = clAccessDB.SQLScalar(SQLQuery)
                ' A missing registry row returns Nothing and is treated as offsite backups
                ' disabled; any other value is converted with CBool.
                If IsNothing(offsiteSetting) Then
                    offsiteSetting = CBool(False)
                Else
                    offsiteSetting = CBool(offsiteSetting)
                End If

                If offsiteSetting = True Then
                    MessageBox.Show("Shrinking not available when Offsite Backups are enabled.")
                Else
                    ' The configured backup path is passed along with the database name to
                    ' ShrinkLog.
                    clAccessDB.ShrinkLog(tfsSite.DBName, libLockdown.Globals.GlobalSettings.SiteOptions.DBBackupPath)
                    System.Windows.Forms.MessageBox.Show("Shrink Successful", "Shrink Successful")

                End If

            Catch ex As System.Exception

                ' The full exception text, including the stack trace, is shown.
                System.Windows.Forms.MessageBox.Show(ex.ToString(), "Shrink failed")

            End Try

        Else

            System.Windows.Forms.MessageBox.Show("Please select a site first", "Select a Site")

        End If

    End Sub

    Private Sub cmdBackupNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackupNow.Click

        ' A manual backup goes through the same BackupDatabase method with the Manual type.
        BackupDatabase(BackupTypeEnum.Manual)


    End Sub

    ''' <summary>
    ''' Restores a backup into a brand-new site: the same DBNew call as new-site creation, but with
    ''' RestorePath set first.
    ''' </summary>
    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click

        Dim result As MsgBoxResult
        Dim tfsSites As New libLockdown.SiteList
        Dim tfsSite As libLockdown.Site
        Dim strSiteName As String
        Dim backupFile As String
        Dim resp As Integer

        result = MsgBox("Restoring a site will load a database backup's information into a new database." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel)

        If result = MsgBoxResult.Yes Then

            strSiteName = InputBox("Enter the new site name:", "Site Name")

            If strSiteName.Length > 0 Then
                ' The folder-or-file choice is offered only when the station name equals the
                ' configured server name (both trimmed); any other station can only type a file
                ' path.
                If libLockdown.Globals.GlobalSettings.StationConfig.ServerName.Trim = libLockdown.Globals.GlobalSettings.Station.Name.Trim Then
                    resp = MessageBox.Show("Choose backup folder instead of backup file? " & vbNewLine & vbNewLine & "Selecting 'Yes', the folder containing the desired full backup and associated differential and log backup files will be used for restoring. " & vbNewLine & vbNewLine & "Choosing 'No', the previous existing functionality is used instead and only the full backup is restored from the file you choose.", "Choose Folder Or File", MessageBoxButtons.YesNoCancel)
                    ' Cancel sets an empty path, which skips the restore below but still falls
                    ' through to the list refresh.
                    If resp = DialogResult.Cancel Then
                        backupFile = ""
                    ElseIf resp = DialogResult.No Then
                        ' The file dialog starts in the configured backup path and filters on .bak
                        ' files by default.
                        backupFile = modGeneral.OpenFileDialogPath("Select the backup file you want to restore.", libLockdown.Globals.GlobalSettings.SiteOptions.DBBackupPath, False, "", "Backup files (*.bak)|*.bak|All files (*.*)|*.*", "")
                    ElseIf resp = DialogResult.Yes Then
                        ' Choosing Yes takes a folder path typed by the user; that folder should
                        ' hold the full backup together with its differential and log backups.
                        backupFile = InputBox("Enter the path to the folder containing the backup files:", "Backup Folder Path")
                    End If
                Else
                    backupFile = InputBox("Enter the path to the backup file (e.g C:\backup.bak):", "Backup Path")
                End If

                If backupFile.Length > 0 Then

                    ' The wait cursor is reset in both the success and failure branches, because
                    ' no Finally block restores it.
                    Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    Try

                        tfsSite = tfsSites.NewSite
                        tfsSite.Name = strSiteName
                        ' RestorePath must be set before DBNew so the new database is loaded from
                        ' the backup instead of created empty.
                        tfsSite.RestorePath = backupFile
                        tfsSite.DBNew(libLockdown.Globals.GlobalSettings.SiteDatabase)

                        Windows.Forms.Cursor.Current = Cursors.Default
                        MsgBox("Restore successful.")


                    Catch ex As Exception

                        Windows.Forms.Cursor.Current = Cursors.Default
                        MsgBox("RESTORE FAILED : " & ex.Message)

                    End Try

                End If

                ' Both lists are rebuilt even after a failed or skipped restore, so the combos
                ' always reflect the current site list.
                DisplaySites()
                DisplayActiveSites()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Wipes the current database and imports data from one of several sources after a chain of
    ''' confirmations.
    ''' </summary>
    Private Sub cmdDBImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBImport.Click

        Dim result As MsgBoxResult

        Try

            result = MsgBox("This will erase your entire database and import data.  ALL EXISTING INFORMATION WILL BE LOST." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel)

            If result = MsgBoxResult.Yes Then

                ' Answering No skips the backup but still proceeds, since only a Cancel result
                ' stops the import.
                result = MsgBox("Would you like to make a backup first?", MsgBoxStyle.YesNoCancel)
                If result = MsgBoxResult.Yes Then
                    Try
                        ' Backs up the site currently logged into; a failure forces the result to
                        ' Cancel so the import is aborted.
                        libLockdown.Globals.GlobalSettings.Site.Backup()
                        result = MsgBox("Backup successful.  Import will begin when you click OK.", MsgBoxStyle.OkCancel)
                    Catch ex As Exception
                        MsgBox("Backup failed. Import aborted." & vbNewLine & ex.Message)
                        result = MsgBoxResult.Cancel
                    End Try
                End If

                If result <> MsgBoxResult.Cancel Then

                    ' The first Yes/No question picks the import that needs server credentials; No
                    ' moves on to the inventory question.
                    result = MsgBox("Is this a Calrevel import?", MsgBoxStyle.YesNo)

                    If result = MsgBoxResult.Yes Then
                        Dim strServer As String = ""
                        Dim strUser As String = ""
                        Dim strPassword As String = ""
                        Dim strDatabase As String = ""

                        strDatabase = InputBox("Enter the DB2 database name to load:")

                        strUser = InputBox("Enter the DB2 username:")

                        ' The password is collected through GetPassword instead of InputBox.
                        strPassword = GetPassword("EnterPassword", "Enter the DB2 password:")

                        strServer = InputBox("Enter the DB2 server name:")

                        ' All four values must be non-blank after trimming; any blank one aborts
                        ' with a warning and nothing is loaded.
                        If strDatabase.Trim.Length < 1 Or strUser.Trim.Length < 1 Or strPassword.Trim.Length < 1 Or strServer.Trim.Length < 1 Then
                            MsgBox("Invalid parameters", MsgBoxStyle.Exclamation)
                        Else
                            ' The import object is kept on the main form, and the main form's
                            ' progress bar is hidden once loading returns.
                            TFGlobals.MainForm._CalrevelImport = New libLockdown.CalrevelDataImport
                            TFGlobals.MainForm._CalrevelImport.LoadCalrevelDatabase(strUser, strPassword, strServer, strDatabase, True)
                            TFGlobals.MainForm.HideProgressBar()
                            MsgBox("Database load complete.  Restart Lockdown before entering any new transactions.")
                        End If


                    Else
                        result = MsgBox("Is this an inventory import?", MsgBoxStyle.YesNo)

                        If result = MsgBoxResult.Yes Then

                            Dim frmTCHI As New libLockdown.TFDataImportInventory
                            ' The inventory import reads from a fixed file path rather than asking
                            ' the user.
                            frmTCHI.LoadTCDatabase("C:\zentalin.mdb")

                        ElseIf result <> MsgBoxResult.Cancel Then

                            result = MsgBox("Is this a WITS import?", MsgBoxStyle.YesNo)
                            Dim gls As New TFGlobals
                            TFGlobals.MainForm._TCImport = New libLockdown.TFDataImport
                            ' Both branches load the same fixed file; only the Boolean flag
                            ' differs, set by the answer to the previous question.
                            If result = MsgBoxResult.Yes Then
                                TFGlobals.MainForm._TCImport.LoadTCDatabase("C:\users\public\customers\sample\tigfacility.mdb", True)
                            Else
                                TFGlobals.MainForm._TCImport.LoadTCDatabase("C:\users\public\customers\sample\tigfacility.mdb", False)
                            End If
                            ' Pending UI messages are processed before the progress bar is hidden.
                            System.Windows.Forms.Application.DoEvents()
                            TFGlobals.MainForm.HideProgressBar()

                        End If


                    End If

                End If

            End If

        Catch ex As Exception

            ' The progress bar is hidden on failure too, so an aborted import does not leave it on
            ' screen.
            TFGlobals.MainForm.HideProgressBar()
            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected site's database and its site record after guarding against deleting the
    ''' site currently in use.
    ''' </summary>
    Private Sub cmdDBDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBDelete.Click

        Dim result As MsgBoxResult
        Dim confirmDelete As String
        Dim tfsSite As libLockdown.Site

        If cmbActiveSites.SelectedIndex >= 0 Then
            tfsSite = cmbActiveSites.SelectedItem.DataValue
        Else
            MsgBox("Please select a site first.")
            Exit Sub
        End If

        ' Compares against the site the user is logged into; that one can only be deleted from a
        ' session in another site.
        If tfsSite.SiteID = libLockdown.Globals.GlobalSettings.Site.SiteID Then

            MsgBox("The current database cannot be deleted.  Log into a different database first.", MsgBoxStyle.Exclamation, "")

        Else

            result = MsgBox("Deleting a site will remove it completely from the system.  It may not be possible to recover and all data will be lost." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm Deletion")

            If result = MsgBoxResult.Yes Then

                ' A second confirmation requires typing the code shown in the prompt; anything
                ' else, including cancel (an empty string), aborts.
                confirmDelete = InputBox("To prevent accidental database deletion, please enter the following code:" & vbNewLine & "ABC123", "Confirmation Code")

                If confirmDelete = "ABC123" Then

                    Cursor.Current = Cursors.WaitCursor

                    Try

                        ' The database is dropped first, then the record is marked deleted and
                        ' saved. If DeleteDatabase throws, the record is never touched and the
                        ' error is shown.
                        tfsSite.DeleteDatabase()
                        tfsSite.Delete()
                        tfsSite.DBUpdate(Nothing)
                        MsgBox("Site backed up and deleted from the server.")
                        DisplaySites()
                        DisplayActiveSites()

                    Catch ex As Exception

                        MsgBox("DELETE FAILED." & vbNewLine & ex.Message, MsgBoxStyle.Critical)

                    End Try

                    ' Placed after the Try so the cursor is reset whether the deletion succeeded
                    ' or failed.
                    Cursor.Current = Cursors.Default

                Else

                    MsgBox("Confirmation code did not match.  Deletion aborted.", MsgBoxStyle.Exclamation)

                End If

            End If

        End If

    End Sub

    Private Sub cmdLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLicense.Click

        Dim result As MsgBoxResult

        result = MsgBox("Updating the license with an invalid license code could lock all users out of the system." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel)

        If result = MsgBoxResult.Yes Then
            Dim tfs As New frmLicenseKey
            ' Shown modally, so the options form waits until the license dialog closes.
            tfs.ShowDialog()
        End If

    End Sub

    Private Sub lblSQLBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSQLBrowser.Click

        Dim result As MsgBoxResult

        result = MsgBox("SQL Browser allows direct access to the database.  Incorrect usage can damage the database beyond repair." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel)

        If result = MsgBoxResult.Yes Then
            ' The entered password is trimmed and upper-cased before comparing, so case and
            ' surrounding spaces do not matter.
            If GetPasswordWithDefaultPrompt.Trim.ToUpper = "TURTLE" Then
                Dim tfs As New TFGlobals
                TFGlobals.MainForm.ShowSQLBrowseScreen()
                ' This form closes once the SQL browse screen is opened on the main form.
                CloseForm()
            End If
        End If

    End Sub

    Private Sub lblSimpleRecovery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSimpleRecovery.Click

        Dim result As MsgBoxResult

        ' Reads the user-option flag, unlike the shrink handler, which reads the setting from the
        ' database's registry table.
        If libLockdown.Globals.GlobalSettings.UserOptions.EnableOffsiteBackups Then
            ' An OkOnly box can never return Yes, so with offsite backups enabled the change below
            ' cannot run.
            result = MsgBox("Changing to the 'Simple' recovery model is not allowed when Offsite Backups are enabled.", MsgBoxStyle.OkOnly)
        Else
            result = MsgBox("This will change your database's recovery model to 'Simple', preventing unnecessary database growth at the expense of the ability to restore your database from logs.  This is not recommended and cannot be undone through Lockdown." & vbNewLine & vbNewLine & "Would you like to make this change?", MsgBoxStyle.YesNoCancel)
        End If

        If result = MsgBoxResult.Yes Then
            If GetPasswordWithDefaultPrompt.Trim.ToUpper = "RABBIT" Then

                Dim tfsSite As libLockdown.Site
                ' Acts on the site selected in cmbActiveSites, not on the current login.
                tfsSite = cmbActiveSites.SelectedItem.DataValue

                Dim accessDB As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER,
                                                     libLockdown.Globals.GlobalSettings.StationConfig.DBConnectString(tfsSite.DBName))
                ' The name is wrapped in brackets and any "]" is doubled so it stays one
                ' identifier; for example a]b becomes [a]]b].
                accessDB.SQLNonQuery("ALTER DATABASE [" & Replace(tfsSite.DBName, "]", "]]") & "] SET RECOVERY SIMPLE")

                accessDB.CloseConnection()

                ' The form closes after the change; there is no success message.
                CloseForm()
            End If
        End If

    End Sub


#End Region

    ''' <summary>
    ''' When the tab changes, restores each picture box's visibility from the Visible value on its
    ''' DataValue, for priority and history controls whose modes are active.
    ''' </summary>
    Private Sub UltraTabControl1_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged


        Dim historyPictureBox As ucPictureBox
        If _InPriorityMode Then

            If _PriorityEditControls.Count > 0 Then
                For Each historyPictureBox In _PriorityEditControls
                    ' Visibility comes from the bound data object, so the controls show or hide
                    ' according to the stored state and not the tab they sit on.
                    historyPictureBox.Visible = historyPictureBox.DataValue.Visible
                Next
            End If

        End If
        If _HistoryActive Then

            If _HistoryControls.Count > 0 Then
                For Each historyPictureBox In _HistoryControls
                    historyPictureBox.Visible = historyPictureBox.DataValue.visible
                Next
            End If

        End If


    End Sub
End Class
