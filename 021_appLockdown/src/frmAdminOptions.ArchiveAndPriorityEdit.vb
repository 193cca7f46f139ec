' Handles database maintenance and per-control priority editing for the admin options form.
' Archiving runs three stages in order: back up the logged-in site database, restore that backup
' as a new site, then archive the live database. Each stage runs only if the one before it
' succeeded. Priority mode places a picture-box icon beside each editable control on the tab
' pages; clicking an icon opens the priority dialog and saves the choice, keyed by a hash of the
' control's name. _InPriorityMode, _PriorityEditControls and _PriorityEditTypes are shared across
' these handlers, and _PriorityEditTypes must be filled by LoadPriorityEditTypes before icons can
' be built.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports System.IO
Imports System.Windows
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.clsGeneral
Imports System.Drawing.Imaging
Imports System.Threading
Imports clDatabase
Imports clDatabase.Registry


Partial Public Class frmAdminOptions
	Inherits System.Windows.Forms.Form

	Implements IOptionsForm

	Private Sub cmdArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdArchive.Click

		Dim BackupSuccess As Boolean = False
		Dim RestoreSuccess As Boolean = False

		Dim CurrentSite As libLockdown.Site
		' This variable is later reassigned to the new archive site, so the archive name built
		' below reads GlobalSettings.Site rather than this variable.
		CurrentSite = GlobalSettings.Site

		Dim iAns As MsgBoxResult = MessageBox.Show("This archives the currently logged in database (" & CurrentSite.Name & ") and then deletes all transactions.  Are you sure?", "Confirm Archive", MessageBoxButtons.YesNoCancel)

		Dim DoArch As Boolean = True
		' AndAlso means the password prompt appears only after a Yes; No or Cancel skip
		' everything. The typed password is trimmed and upper-cased, so case and surrounding
		' spaces do not matter.
		If iAns = MsgBoxResult.Yes AndAlso GetPasswordWithDefaultPrompt().Trim.ToUpper = "<ARCHIVE_PASSWORD>" Then

			Try

				modWait.ProgressBarWaitIndefinite("Archiving...")

				' The timestamp goes down to the second, so repeated archives get distinct file
				' names. The same name is reused later to build the restore path.
				Dim BackupFileName As String = CurrentSite.Code.Trim & "_ARCHIVE_" & DateTime.Now.ToString("yyyy_MM_dd_HHmmss") & ".bak"

				'8.2.6
				If GlobalSettings.StationConfig.ServerName.Trim = GlobalSettings.Station.Name.Trim Then

					Try

						'Local backup
						GlobalSettings.Database.Backup(CurrentSite.DBName, BackupFileName, GlobalSettings.SiteOptions.DBBackupPath, libLockdown.Site.BackupPassword)
						BackupSuccess = True

					Catch ex As Exception

						BackupSuccess = False
						' The wait window is closed before the message box so it does not cover
						' it; the Finally block closes it again harmlessly.
						CloseWait()
						MsgBox("Backup failed.  Current site not modified" & vbCrLf & ex.Message, MsgBoxStyle.Critical)

					End Try

					If BackupSuccess Then

						Try

							'Restore the database that was just backed up
							'Create a new database 
							Dim SiteList As New SiteList

							' The new site is named "ARCHIVE " plus the current site name, and its
							' RestorePath points at the .bak file just written, which DBNew uses
							' to create the database.
							CurrentSite = SiteList.NewSite
							CurrentSite.Name = "ARCHIVE " & GlobalSettings.Site.Name
							CurrentSite.RestorePath = Path.Combine(GlobalSettings.SiteOptions.DBBackupPath, BackupFileName)

							CurrentSite.DBNew(GlobalSettings.SiteDatabase)
							RestoreSuccess = True

						Catch ex As Exception
							RestoreSuccess = False
							CloseWait()
							MessageBox.Show("Restore Failed.  The current database has not been modified.", "Archive Not Complete")
						End Try

						If RestoreSuccess Then

							Try

								' This runs only after both the backup and the restore succeeded,
								' and it acts on GlobalSettings.Database, not on the new archive
								' site.
								GlobalSettings.Database.ArchiveDatabasee()
								CloseWait()
								MessageBox.Show("Archive Complete.", "Archive Complete")

							Catch ex As Exception

								CloseWait()
								' A retry would perform another backup and restore, which is why
								' the message warns of a second archive copy.
								MessageBox.Show("Archive Failed.  If archiving is attempted again, there will be two copies of the old database.  One can be deleted.", "Archive Failed")

							End Try

						End If

					End If

				Else

					MessageBox.Show("The archive function must be run from the server.", "Lockdown")

				End If

			Finally

				' Closes the wait indicator on every path, including the not-on-server branch and
				' any exception not caught inside.
				CloseWait()

			End Try

		End If

	End Sub

	''' <summary>
	''' Rebuilds indexes for the site picked in cmbActiveSites, which may differ from the logged-in
	''' site.
	''' </summary>
	Private Sub cmdRebuildIndexes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRebuildIndexes.Click

		Dim CurrentSite As libLockdown.Site
		Dim msg As String = ""

		If cmbActiveSites.SelectedIndex >= 0 Then
			CurrentSite = CType(cmbActiveSites.SelectedItem.DataValue, libLockdown.Site)
		Else
			MsgBox("Please select a site first.")
			Exit Sub
		End If

		Try

			' The cursor and wait window are reset in both the success path and the Catch block.
			Cursor.Current() = Cursors.WaitCursor
			modWait.ProgressBarWaitIndefinite("Rebuilding Indexes")
			GlobalSettings.Database.RebuildIndexes(CurrentSite.DBName)

			Cursor.Current() = Cursors.Default
			modWait.CloseWait()
			MessageBox.Show("Index Rebuild complete for " & CurrentSite.Name & ".", "Rebuild Complete")

		Catch ex As Exception

			Cursor.Current() = Cursors.Default
			modWait.CloseWait()
			MessageBox.Show("Error rebuilding indexes: " & ex.Message, "Lockdown")

		End Try


	End Sub

	'NVS7.1.14
	Private Sub cmdEditPriorities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditPriorities.Click

		'Add priority icon next to control
		'When icon clicked, popup the priority edit screen

		Dim sPasswd As String

		' When priority mode is already on, the password is preset to the accepted value, so a
		' second click skips the prompt and falls through to deactivation.
		If _InPriorityMode Then
			'Password already entered to get in
			sPasswd = "<PRIORITY_PASSWORD>"
		Else
			sPasswd = GetPasswordWithDefaultPrompt()
		End If

		' Either of two passwords is accepted here; the input is upper-cased but not trimmed.
		If sPasswd.ToUpper = "<PRIORITY_PASSWORD>" Or sPasswd.ToUpper = "<PRIORITY_MASTER_PASSWORD>" Then

			If Not _InPriorityMode Then

				_InPriorityMode = True

				' History icons are turned off so the two icon sets never show at once.
				If _HistoryActive Then DeactivateHistoryIcons()

				'Has this been done before?

				If _PriorityEditControls.Count > 0 Then

					' Icons built on an earlier activation are reused, each shown only if the
					' control it sits beside is currently visible.
					For Each pic As ucPictureBox In _PriorityEditControls
						pic.Visible = pic.DataValue.Visible
					Next

				Else

					Dim Crtls As New ArrayList
					Dim PanelCrtls As New ArrayList

					Dim tabx As Integer

					' Only the direct children of each tab page, and of panels placed directly on
					' it, are scanned; deeper nesting is not reached.
					For tabx = 0 To UltraTabControl1.Tabs.Count - 1

						Crtls.Clear()

						For Each c As Object In UltraTabControl1.Tabs(tabx).TabPage.Controls

							' The test matches exact types, so subclasses of the listed types get
							' no icon.
							If _PriorityEditTypes.Contains(c.GetType) Then

								Crtls.Add(c)

							ElseIf c.GetType Is GetType(Panel) Then

								'These may not work on the hidden add part panel
								PanelCrtls.Clear()

								For Each cp As Object In c.Controls
									If _PriorityEditTypes.Contains(cp.GetType) Then
										PanelCrtls.Add(cp)
									End If
								Next

								For Each cp As Object In PanelCrtls
									' A panel's controls get icons parented to the panel, so the
									' control's panel-relative coordinates line up with the
									' icon's.
									AddPriorityEditControl(cp, c)
								Next

							ElseIf c.GetType Is GetType(UltraButton) AndAlso DirectCast(c, UltraButton).Name = "cmdAdmitKits" Then
								'Add one picture box for the parent admit kit command button when they click on it @DeviceEdit will open a custom admit kit screen 
								'NVS7.1.30
								Crtls.Add(c)

							End If

						Next

						For Each ctrl In Crtls

							' This name filter applies only to tab-page controls; controls found
							' inside panels skip it.
							If ctrl.Name <> "txtCCFeePercent" And ctrl.Name <> "nmCCFeeMin" Then
								AddPriorityEditControl(ctrl, UltraTabControl1.Tabs(tabx).TabPage)
							End If

						Next

					Next

				End If

			Else

				' A valid click while already in priority mode turns the mode off.
				DeactivatePriorityIcons()

			End If

		End If

	End Sub

	''' <summary>
	''' Hides the icons but keeps them in _PriorityEditControls, so the next activation reuses them
	''' instead of rebuilding.
	''' </summary>
	Private Sub DeactivatePriorityIcons()

		_InPriorityMode = False

		For Each pic As ucPictureBox In _PriorityEditControls
			pic.Visible = False
		Next

	End Sub

	''' <summary>
	''' Controls named in _ControlsToIgnore get no icon. The icon is placed just right of the
	''' control and centred vertically. For example, with Top 100, Height 20 and an icon height of
	''' 16, the icon's Top is 100 + 10 - 8 = 102.
	''' </summary>
	Private Sub AddPriorityEditControl(ByVal Control As Control, ByVal Parent As Control)

		If Not _ControlsToIgnore.Contains(Control.Name) Then

			Dim icon As New ucPictureBox

			' If the stored priority matches none of these cases, the icon is left without an
			' image.
			Select Case GlobalSettings.Registry.GetSettingPriorityDB(GlobalSettings.UserOptions.ControlHash(Control.Name), GlobalSettings.Database)
				Case Priority.User
					icon.Image = picPriorityUserMaster.Image
				Case Priority.Facility
					icon.Image = picPriorityFacilityMaster.Image
				Case Priority.Station
					icon.Image = picPriorityStationMaster.Image
				Case Priority.[Global]
					icon.Image = picPriorityGlobalMaster.Image
				Case Priority.NoneAssigned
					icon.Image = picPriorityNoneMaster.Image

			End Select

			icon.Name = "pic" & Control.Name
			icon.Width = picPriorityFacilityMaster.Width
			icon.Height = picPriorityFacilityMaster.Height

			icon.Left = Control.Left + Control.Width
			icon.Top = CInt(Control.Top + Control.Height / 2 - icon.Height / 2)

			icon.Visible = Control.Visible

			' DataValue links the icon back to its control; EditPriority and re-activation both
			' read it.
			icon.DataValue = Control
			AddHandler icon.Click, AddressOf EditPriority

			AddHandler icon.MouseDown, AddressOf Priority_MouseDown
			AddHandler icon.MouseLeave, AddressOf Priority_MouseLeave
			AddHandler icon.MouseUp, AddressOf Priority_MouseUp
			AddHandler icon.MouseEnter, AddressOf Priority_MouseEnter

			_PriorityEditControls.Add(icon)
			Parent.Controls.Add(icon)
			' Keeps the icon above any overlapping sibling controls.
			icon.BringToFront()

		End If
	End Sub

	''' <summary>
	''' Returns 0 for check editors and 2 for every other control type.
	''' </summary>
	Private Function GetPriorityEditOffset(ByVal Control As Object) As Integer

		If Control.GetType Is GetType(UltraCheckEditor) Then
			GetPriorityEditOffset = 0
		Else
			GetPriorityEditOffset = 2
		End If

	End Function

	Private Sub EditPriority(ByVal sender As Object, ByVal e As System.EventArgs)

		Dim frmEditPriority As New frmEditPriority
		frmEditPriority.Opacity = 0.75

		Dim pic As ucPictureBox = CType(sender, ucPictureBox)
		Dim parent As Control = pic.DataValue

		Dim OriginalColor As Color = parent.BackColor
		' The control stays red while the modal dialog is open, and its original color is restored
		' whatever the result.
		parent.BackColor = Color.Red

		If frmEditPriority.ShowDialog = Windows.Forms.DialogResult.OK Then

			' The admit-kit button stands for several settings, so each one receives the same
			' priority; the button's own name is also saved below.
			If parent.Name = "cmdAdmitKits" Then

				'NVS7.1.42
				GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("AdmitKitEnabled"), frmEditPriority.SelectedPriority, GlobalSettings.Database)
				GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("AdmitKitSalePrice"), frmEditPriority.SelectedPriority, GlobalSettings.Database)
				GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("AdmitKitComment"), frmEditPriority.SelectedPriority, GlobalSettings.Database)

				GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("SecondAdmitKitEnabled"), frmEditPriority.SelectedPriority, GlobalSettings.Database)
				GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("SecondAdmitKitSalePrice"), frmEditPriority.SelectedPriority, GlobalSettings.Database)
				GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("SecondAdmitKitComment"), frmEditPriority.SelectedPriority, GlobalSettings.Database)

				GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("AdmitKitSaleEntityID"), frmEditPriority.SelectedPriority, GlobalSettings.Database)
				GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("SecondAdmitKitSaleEntityID"), frmEditPriority.SelectedPriority, GlobalSettings.Database)

			End If

			GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash(parent.Name), frmEditPriority.SelectedPriority, GlobalSettings.Database)

		End If

		parent.BackColor = OriginalColor

		' The icon is refreshed from SelectedPriority whether or not OK was pressed; NoneAssigned
		' or any other value leaves the image unchanged.
		Select Case frmEditPriority.SelectedPriority

			Case Priority.User
				pic.Image = picPriorityUserMaster.Image
			Case Priority.Station
				pic.Image = picPriorityStationMaster.Image
			Case Priority.Facility
				pic.Image = picPriorityFacilityMaster.Image
			Case Priority.[Global]
				pic.Image = picPriorityGlobalMaster.Image

		End Select

		frmEditPriority.Dispose()

	End Sub

	''' <summary>
	''' Lists the exact control types that priority mode scans for. If this list is empty, only the
	''' cmdAdmitKits button would receive an icon.
	''' </summary>
	Private Sub LoadPriorityEditTypes()

		_PriorityEditTypes.Add(GetType(UltraCheckEditor))
		_PriorityEditTypes.Add(GetType(UltraTextEditor))
		_PriorityEditTypes.Add(GetType(UltraComboEditor))
		_PriorityEditTypes.Add(GetType(ucNumericEdit))
		_PriorityEditTypes.Add(GetType(ucIntegerEdit))
		_PriorityEditTypes.Add(GetType(UltraDateTimeEditor))
		_PriorityEditTypes.Add(GetType(UltraWinMaskedEdit.UltraMaskedEdit))
		_PriorityEditTypes.Add(GetType(CheckedListBox))

	End Sub

	''' <summary>
	''' The sender is late-bound. MouseDown shifts the icon 1 px left and 2 px down with an inset
	''' border, and MouseUp reverses exactly that shift.
	''' </summary>
	Private Sub Priority_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

		sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
		sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)

	End Sub

	Private Sub Priority_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

		sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
		sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)

	End Sub

	''' <summary>
	''' MouseEnter grows the icon by 2 px and moves it right 1 and up 2; MouseLeave undoes both, so
	''' the size and position come back to where they started.
	''' </summary>
	Private Sub Priority_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

		sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
		sender.Width -= 2
		sender.Height -= 2
		sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)

	End Sub

	Private Sub Priority_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)

		sender.Width += 2
		sender.Height += 2
		sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
		sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft

	End Sub


	Private Sub cmdInstallUpgradeService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstallUpgradeService.Click

		MessageBox.Show("This will install the Lockdown Update Service on this computer.  You must be a windows administrator for the install to complete successfully.  It should only be installed on the Lockdown Server.", "Install Service", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)

		If GetPasswordWithDefaultPrompt().Trim.ToUpper = "<SERVICE_PASSWORD>" Then

			Dim myProcess As New Process()
			Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(Application.StartupPath).Parent
			' Searches the parent of the startup folder for directories whose names start with the
			' service name, and uses the first match.
			Dim aryDi As IO.DirectoryInfo() = di.GetDirectories("LockdownUpdateService*")

			If aryDi.Length > 0 Then

				' The path is wrapped in quotes so that spaces survive when it is passed to
				' installutil as a single argument.
				Dim ServiceFile As String = """" & IO.Path.Combine(aryDi(0).FullName, "LockdownUpdateService.exe") & """"

				' Any existing registration of the service is removed before the install.
				DeleteService("LockdownUpdateService", ServiceFile)

				' Runs installutil from the .NET Framework 4 folder under WINDIR.
				Dim psi As New ProcessStartInfo("""" & IO.Path.Combine(Environment.GetEnvironmentVariable("WINDIR"), "Microsoft.NET\Framework\v4.0.30319\installutil.exe") & """")
				psi.Arguments = ServiceFile
				myProcess.StartInfo = psi
				myProcess.Start()

				' Polls every 100 ms on the UI thread until the installer exits. Its exit code is
				' not read, so a failed install only shows up when the service start below fails.
				While Not myProcess.HasExited
					Thread.Sleep(100)
				End While
				myProcess.Dispose()

				Try

					'NVS7.2.4
					Dim sc As New ServiceProcess.ServiceController("LockdownUpdateService")

					' If the service is missing or cannot be started, the exception lands in the
					' Catch block and is reported.
					sc.Start()

					MessageBox.Show("Lockdown Update Service is installed and running.", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)

				Catch ex As Exception

					MessageBox.Show("An error has ocurred.  The service may not have installed correctly. " & vbCrLf & ex.Message, "Service Install Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

				End Try

			Else

				MessageBox.Show("Lockdown Update Service not found.", "Service Install Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

			End If

		End If

	End Sub


End Class
