' Handles the admin form's debt and outstanding-check imports, the file pickers for the check and
' resident files, and the list of controls added to _ControlsToIgnore. Each import handler reads a
' path from its text box and confirms the file exists with FileInfo. It then picks an importer
' from the DataValue of the selected conversion format. The importer gets FileName, and for
' fund-based formats a DebtFund looked up from cmbImportDebtFund, before Import is called.
' Exceptions raised by Import are caught and shown in a critical message box rather than
' propagating. The check file picker passes its path to cmdImportChecks only through
' txtImportChecksFile.
Imports System.IO
Imports libLockdown


Partial Public Class frmAdminOptions
	Inherits System.Windows.Forms.Form
	Implements IOptionsForm


	''' <summary>
	''' Runs one debt conversion for the file named in txtImportDebtFile. Formats fall into two
	''' groups: those that import the file on its own, and those that need the fund chosen in
	''' cmbImportDebtFund loaded as a FinancialEntityList entry and handed to the importer.
	''' </summary>
	Private Sub cmdImportDebt_Click(sender As System.Object, e As System.EventArgs) Handles cmdImportDebt.Click


		Dim sFilename As String

		sFilename = txtImportDebtFile.Text

		Dim fiFile As FileInfo = New FileInfo(sFilename)

		' A missing file stops the handler before any format or fund is read, and the final Else
		' reports the path exactly as typed.
		If fiFile.Exists Then

			' Expects a conversion format to be selected, since SelectedItem is read directly.
			' Calrevel, Portage and Meldarel do not use a debt fund, so they run before the fund
			' check.
			If cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Calrevel Then
				Dim kDebtConversion As New clCalrevelDebtConversion
				kDebtConversion.FileName = sFilename
				Try
					kDebtConversion.Import()
					MsgBox("Debt import complete.", vbInformation)

				Catch Ex As Exception
					MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)

				End Try

			ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Portage Then
				Try
					' Both conditions are tested: debt transfer export must be enabled and the
					' export format must be TRIP. If either is off, only a warning is shown and
					' execution continues to the import below.
					If Not Globals.GlobalSettings.UserOptions.DebtTransferExportEnabled = True OrElse Not Globals.GlobalSettings.UserOptions.DebtExportFormat = DebtExportFormat.TRIP Then
						MsgBox("The TRIP Debt Export must be fully set up in order for this debt conversion to occur correctly.  Please check your settings and try again.", vbOKCancel)
					End If

					Dim dci As New TRIPDebtImport
					dci.FileName = sFilename
					dci.Import()

					MsgBox("Debt Import Complete.", vbInformation)

				Catch Ex As Exception
					MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)
				End Try

			ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Meldarel Then
				Try
					Dim kNewConversion As New MeldarelDebtConversion

					kNewConversion.FileName = sFilename
					kNewConversion.Import()

					MsgBox("Debt import complete.", vbInformation)
				Catch Ex As Exception
					MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)
				End Try

			Else
				' SelectedIndex is -1 when no fund is chosen, which leads to the "Select a debt
				' fund first" message. A format that matches none of the inner branches does
				' nothing and shows no message.
				If cmbImportDebtFund.SelectedIndex >= 0 Then
					' AlriVo, Cactas and Tiger all use the AlriVoDebt importer. They
					' differ only in the DecimalBalances flag set below.
					If cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.AlriVo Or cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Cactas Or cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Tiger Then
						Dim kDebtFund As New FinancialEntityList
						' Looks up the selected fund by EntityID using the combo item's DataValue.
						' Only the first match is used, and an empty result is reported as
						' "Missing debt fund." instead of running the import.
						Call kDebtFund.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, cmbImportDebtFund.SelectedItem.DataValue, True)

						If kDebtFund.Count > 0 Then
							Dim kMAConversion As New AlriVoDebt

							kMAConversion.FileName = sFilename

							' DebtFund, and for Cactas and Tiger also DecimalBalances, are
							' assigned before Import is called, so the importer has them when it
							' runs.
							kMAConversion.DebtFund = kDebtFund.Item(0)

							If cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Cactas Or cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Tiger Then
								' Only Cactas and Tiger set this. AlriVo keeps the importer's
								' default balance handling.
								kMAConversion.DecimalBalances = True
							End If

							Try
								kMAConversion.Import()

								MsgBox("Debt import complete.", vbInformation)
							Catch Ex As Exception
								MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)
							End Try
						Else
							MsgBox("Missing debt fund.", vbExclamation)
						End If
					ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.CyrelorFilePrint Then
						' Same fund lookup and Count check as the AlriVo branch, feeding the
						' CyrelorFilePrint importer instead.
						Dim kDebtFund As New FinancialEntityList
						Call kDebtFund.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, cmbImportDebtFund.SelectedItem.DataValue, True)

						If kDebtFund.Count > 0 Then
							Dim kSFPConversion As New CyrelorFilePrintDebt

							kSFPConversion.FileName = sFilename

							kSFPConversion.DebtFund = kDebtFund.Item(0)

							Try
								kSFPConversion.Import()

								MsgBox("Debt import complete.", vbInformation)
							Catch Ex As Exception
								MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)
							End Try
						Else
							MsgBox("Missing debt fund.", vbExclamation)
						End If
					ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.DSI Then
						' Same fund lookup as above, here for the DSI importer.
						Dim kDebtFund As New FinancialEntityList
						Call kDebtFund.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, cmbImportDebtFund.SelectedItem.DataValue, True)

						If kDebtFund.Count > 0 Then
							Dim kDSIConversion As New DSIDebtImport

							kDSIConversion.FileName = sFilename

							kDSIConversion.DebtFund = kDebtFund.Item(0)

							Try
								kDSIConversion.Import()

								MsgBox("Debt import complete.", vbInformation)
							Catch Ex As Exception
								MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)
							End Try
						Else
							MsgBox("Missing debt fund.", vbExclamation)
						End If
					ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.ILEADS Then
						' ILEADS sets only FileName; the selected fund is not passed to this
						' importer.
						Dim kILEADSConversion As New ILEADSDebtConversion
						kILEADSConversion.FileName = sFilename
						Try
							kILEADSConversion.Import()

							MsgBox("Debt import complete.", vbInformation)
						Catch Ex As Exception
							MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)
						End Try
					ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.PelteVia Then
						' Same fund lookup and assignment pattern, used with the PelteVia
						' importer.
						Dim kDebtFund As New FinancialEntityList
						Call kDebtFund.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, cmbImportDebtFund.SelectedItem.DataValue, True)

						If kDebtFund.Count > 0 Then
							Dim kMHIConversion As New PelteViaDebtImport

							kMHIConversion.FileName = sFilename

							kMHIConversion.DebtFund = kDebtFund.Item(0)

							Try
								kMHIConversion.Import()

								MsgBox("Debt import complete.", vbInformation)
							Catch Ex As Exception
								MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)
							End Try
						Else
							MsgBox("Missing debt fund.", vbExclamation)
						End If
					End If
				Else
					MsgBox("Select a debt fund first.", vbExclamation)
				End If
			End If
		Else
			MsgBox("File: " & sFilename & " does not exist.", vbExclamation)
		End If
	End Sub

	Private Sub cmdChecksImportFileChoose_Click(sender As Object, e As EventArgs) Handles cmdChecksImportFileChoose.Click
		' Opens the picker with a title, a starting folder of C:\ and False. Either branch leaves
		' the text box equal to the returned path, so an empty return leaves it empty rather than
		' keeping an earlier choice.
		Dim sPath As String = OpenFileDialogPath("Select the outstanding check import file you wish to use.", "C:\", False)
		If sPath <> "" Then
			txtImportChecksFile.Text = sPath
		Else
			txtImportChecksFile.Text = ""
		End If
	End Sub

	''' <summary>
	''' Imports outstanding checks from txtImportChecksFile. It uses the same existence check and
	''' format switch as the debt import, but needs no fund, and a failure inside Import is shown
	''' rather than thrown.
	''' </summary>
	Private Sub cmdImportChecks_Click(sender As Object, e As EventArgs) Handles cmdImportChecks.Click
		Dim sFilename As String

		sFilename = txtImportChecksFile.Text

		Dim fiFile As FileInfo = New FileInfo(sFilename)

		If fiFile.Exists Then

			' Only AlriVo and Meldarel have an outstanding-check import. Any other format does
			' nothing here and shows no message.
			If cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.AlriVo Then
				Dim kCheckConversion As New AlriVoChecks
				kCheckConversion.FileName = sFilename
				Try
					kCheckConversion.Import()
					MsgBox("Check import complete.", vbInformation)

				Catch Ex As Exception
					MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)

				End Try

			ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Meldarel Then
				Dim kNewConversion As New MeldarelOutstandingChecksConversion
				kNewConversion.FileName = sFilename
				Try
					kNewConversion.Import()

					MsgBox("Check import complete.", vbInformation)
				Catch Ex As Exception
					MsgBox("ERROR IMPORTING" & vbNewLine & Ex.Message, vbCritical)
				End Try
			End If
		Else
			MsgBox("File: " & sFilename & " does not exist.", vbExclamation)
		End If
	End Sub

	Private Sub cmdResidentImportFileChoose_Click(sender As Object, e As EventArgs) Handles cmdResidentImportFileChoose.Click
		' Does not start any import; it only stores the chosen path in txtResidentImportFile, with
		' the same empty-result handling as the check picker.
		Dim sPath As String = OpenFileDialogPath("Select the resident import file you wish to use.", "C:\", False)
		If sPath <> "" Then
			txtResidentImportFile.Text = sPath
		Else
			txtResidentImportFile.Text = ""
		End If
	End Sub

#Region " Ignore Control Infrastructure"

	''' <summary>
	''' Adds to _ControlsToIgnore the names of the conversion and import controls, the proxy fields,
	''' and the site, backup and server settings. Names are read from each control's Name property
	''' when this runs, so a control renamed in the designer is still matched. A new control on the
	''' form is only covered if it is added here.
	''' </summary>
	Private Sub LoadIgnoreControlList()
		_ControlsToIgnore.Add(cmbConversionFormat.Name)
		_ControlsToIgnore.Add(txtResidentImportFile.Name)
		_ControlsToIgnore.Add(txtImportChecksFile.Name)
		_ControlsToIgnore.Add(txtImportDebtFile.Name)
		_ControlsToIgnore.Add(cmbImportDebtFund.Name)

		' Proxy connection settings.
		_ControlsToIgnore.Add(txtProxyServer.Name)
		_ControlsToIgnore.Add(txtProxyPort.Name)
		_ControlsToIgnore.Add(txtProxyUser.Name)
		_ControlsToIgnore.Add(txtProxyPass.Name)
		_ControlsToIgnore.Add(txtProxyDomain.Name)

		' Site identity, shared and backup folders, backup options, interfaces and server flag.
		_ControlsToIgnore.Add(txtSiteName.Name)
		_ControlsToIgnore.Add(txtSiteCode.Name)
		_ControlsToIgnore.Add(cmbSites.Name)
		_ControlsToIgnore.Add(chkTrainingSite.Name)
		_ControlsToIgnore.Add(txtSharedFolder.Name)
		_ControlsToIgnore.Add(cmbActiveSites.Name)
		_ControlsToIgnore.Add(chkActiveSiteToggle.Name)
		_ControlsToIgnore.Add(chkHideTimerExceptions.Name)
		_ControlsToIgnore.Add(txtBackupFolder.Name)
		_ControlsToIgnore.Add(txtPartnerCode.Name)
		_ControlsToIgnore.Add(chkDBBackupOnExit.Name)
		_ControlsToIgnore.Add(chkDBBackupDaily.Name)
		_ControlsToIgnore.Add(chkDBBackupWarning.Name)
		_ControlsToIgnore.Add(chkInactiveBackups.Name)
		_ControlsToIgnore.Add(clbInterfaces.Name)
		_ControlsToIgnore.Add(txtImportFolder.Name)
		_ControlsToIgnore.Add(chkAutoBillOnBookin.Name)
		_ControlsToIgnore.Add(chkIsServer.Name)

	End Sub

#End Region

End Class
