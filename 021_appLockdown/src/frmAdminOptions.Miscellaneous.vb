' Handles miscellaneous controls on the admin options form: folder pickers copy the chosen path
' into a text box, one-off maintenance actions update database records, and restricted settings
' are gated behind a password prompt. The shared _LoadInProgress flag suppresses those prompts
' while the form is being filled, so loading saved values does not ask for a password. When a
' password is wrong, several CheckedChanged handlers detach themselves, restore the checkbox and
' reattach, so the restore does not fire the prompt again. DisplayExportFormats fills the onsite
' inventory export combo and records the current default in _tempLoadObject.
Imports Infragistics.Win
Imports libLockdown

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' BackupDatabase picks the backup file name from this value: Manual gives the site code plus
    ''' "_MAN.bak", and PreConversion adds "-PreConversion" and a timestamp.
    ''' </summary>
    Private Enum BackupTypeEnum
        Manual
        PreConversion
    End Enum

    Private Enum ConversionTypeEnum
        AlriVo
        SmartSoftware
        Generic
        GoldenEagle
        CCW
        CoffeeXLS
        CyrelorFilePrint
        Cactas
        Tiger
        Canteen
        DSI
        CustomLANDAVEL1
        EDOC
        EvtaTix
        Calrevel
        NorthernAccess
        Portage
        Generic2
        PelteVia
        ILEADS
        Meldarel
    End Enum

    'Miscellaneous
    Private Sub lblPurgeSharedDocs_Click(ByVal sender As System.Object, _
            ByVal e As EventArgs) _
            Handles lblPurgeSharedDocs.Click
        Dim strpw As String = GetPasswordWithDefaultPrompt()

        ' The entry is trimmed and lower-cased before it is compared; any other entry exits before
        ' any record is read or changed.
        If Not strpw.Trim.ToLower.Equals("capybara") Then Exit Sub

        Dim intCounter As Integer = 0
        Dim entities As New FinancialEntityList
        ' Loads the financial entities in the Resident entity group; each entity's PhotoFile name
        ' is then looked up among the photo-folder shared documents.
        entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, False)

        For Each fe As FinancialEntity In entities
            Dim docs As New SharedDocumentList
            docs.DBFindByNameAndType(fe.PhotoFile, SharedDocument.FileTypes.PhotoFolder)
            ' Only the first matching document is deleted for each resident, so the counter grows
            ' by at most one per entity.
            If docs.Count > 0 Then
                With docs(0)
                    .Delete()
                    .DBUpdate(Nothing)
                    intCounter += 1
                End With
            End If
        Next
        MsgBox(String.Format("{0} photo file(s) removed", intCounter))
    End Sub

    Private Sub cmdCorrecTekBillingFolder_Click(sender As Object, e As EventArgs) Handles cmdCorrecTekBillingFolder.Click
        Dim strReturn As String
        ' An empty result leaves the text box unchanged.
        strReturn = FolderBrowserDialogPath("Select the Folder.", Globals.GlobalSettings.StationConfig.SiteFolder)
        If Not strReturn = "" Then
            txtCorrecTekBillingFolder.Text = strReturn
        End If

    End Sub

    Private Sub cmdMoneyGramV2Path_Click(sender As Object, e As EventArgs) Handles cmdMoneyGramV2Path.Click
        Dim strReturn As String
        strReturn = FolderBrowserDialogPath("Select the Folder.", Globals.GlobalSettings.StationConfig.SiteFolder)
        If Not strReturn = "" Then
            txtMoneyGramDepositV2Path.Text = strReturn
        End If

    End Sub

    Private Sub chkEncryptEmailConnectorTrafficV2_CheckedChanged(sender As Object, e As EventArgs) Handles chkEncryptEmailConnectorTrafficV2.CheckedChanged

        If Not _LoadInProgress Then
            ' Only unchecking asks for a password; checking the box is never restricted.
            If Not chkEncryptEmailConnectorTrafficV2.Checked Then
                Dim pass As String = ""
                pass = GetPasswordWithDefaultPrompt()

                If Not pass.Trim.ToLower = "antiquing" Then
                    ' Setting Checked back to True fires this handler again, but because the box
                    ' is now checked, no second prompt appears.
                    chkEncryptEmailConnectorTrafficV2.Checked = True
                End If

            End If
        End If
    End Sub

    Private Sub cmdServerSharedFolder_Click(sender As Object, e As EventArgs) Handles cmdServerSharedFolder.Click
        Try
            Dim strReturn As String
            strReturn = FolderBrowserDialogPath("Select your server shared folder.", _
                    Globals.GlobalSettings.StationConfig.ServerSharedFolder)
            If Not strReturn = "" Then
                txtServerSharedFolder.Text = strReturn
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbWesternUnionDepositFileFormat_ValueChanged(sender As Object, e As EventArgs) Handles cmbWesternUnionDepositFileFormat.ValueChanged
        ' The closed-account deposit option is enabled only for the WADS file format and disabled
        ' for every other format.
        If cmbWesternUnionDepositFileFormat.SelectedItem.DataValue = UserOptions.WesternUnionFileFormatEnum.WesternUnionWADS Then
            chkWUDIAllowDepositsToClosedAccounts.Enabled = True
        Else
            chkWUDIAllowDepositsToClosedAccounts.Enabled = False
        End If
    End Sub

    Private Sub lnkConfigureOMS_Click(sender As Object, e As EventArgs) Handles lnkConfigureOMS.Click
        Dim frmOMS As New frmOMSConfig
        frmOMS.ShowDialog(Me)
    End Sub

    Private Sub chkIsServer_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsServer.CheckedChanged
        If _LoadInProgress Then Exit Sub

        Dim strPassword As String = GetPassword("Machine Is Server", "You must enter a password to change whether this machine is the server.")
        If strPassword.Trim.ToUpper = "AGATHAALLALONG" Then
        Else
            ' The handler is detached so that restoring the value does not re-enter it and prompt
            ' again.
            RemoveHandler chkIsServer.CheckedChanged, AddressOf chkIsServer_CheckedChanged
            ' Restores the stored station setting rather than toggling, so the box matches what is
            ' saved.
            chkIsServer.Checked = Globals.GlobalSettings.StationConfig.IsServer
            AddHandler chkIsServer.CheckedChanged, AddressOf chkIsServer_CheckedChanged
            MessageBox.Show("Incorrect password.")
        End If
    End Sub

    Private Sub chkUseSecureFileDialog_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseSecureFileDialog.CheckedChanged
        If _LoadInProgress Then Exit Sub

        Dim strPassword As String = GetPassword("Enter Password", "You must eneter a password. This option should only be used for Graphon facilities and will make the C:\ drive unreachable in the file browser.")
        If Not strPassword.Trim.ToUpper = "GRAPHONONLY" Then
            RemoveHandler chkUseSecureFileDialog.CheckedChanged, AddressOf chkUseSecureFileDialog_CheckedChanged
            ' On a wrong password the change is undone by toggling; the right password keeps the
            ' new state and shows no message.
            chkUseSecureFileDialog.Checked = Not chkUseSecureFileDialog.Checked
            AddHandler chkUseSecureFileDialog.CheckedChanged, AddressOf chkUseSecureFileDialog_CheckedChanged
        End If
    End Sub

    Private Sub chkEnableBondVoiding_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableBondVoiding.CheckedChanged
        If Not _LoadInProgress Then
            Dim strPassword As String = GetPassword("Enter Password", "You must enter a password to change bond voiding.")
            If strPassword.Trim.ToUpper = "SERPENT" Then
            Else
                RemoveHandler chkEnableBondVoiding.CheckedChanged, AddressOf chkEnableBondVoiding_CheckedChanged
                chkEnableBondVoiding.Checked = Not chkEnableBondVoiding.Checked
                AddHandler chkEnableBondVoiding.CheckedChanged, AddressOf chkEnableBondVoiding_CheckedChanged
                MessageBox.Show("Incorrect password.")
            End If
        End If
    End Sub

    Private Sub lblMaxResdientPurchaseAmountEdit_Click(sender As Object, e As EventArgs) Handles lblMaxResdientPurchaseAmountEdit.Click
        Dim strpw As String = GetPasswordWithDefaultPrompt()
        ' This only unlocks the numeric editor; nothing is saved here.
        If strpw.Trim.ToUpper = "PULLTHELEVERKRONK" Then
            nmMaxResidentPurchaseAmount.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on Click; after the setup dialog closes, the checkbox is set from the saved option,
    ''' whatever the click itself did.
    ''' </summary>
    Private Sub chkEnableCalrevelDeposit_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableCalrevelDeposit.Click
        Dim calrevelSetup As New frmCalrevelWebUploadSetup
        calrevelSetup.ShowDialog()
        chkEnableCalrevelDeposit.Checked = GlobalSettings.UserOptions.CalrevelDepositsEnabled
    End Sub

    Private Sub lblClearPendingCashloads_Click(ByVal sender As Object, e As EventArgs) Handles lblClearPendingCashloads.Click
        Try
            ' The user must confirm first; cancelling or entering a wrong password leaves every
            ' row untouched.
            If MessageBox.Show("Warning: this will clear all pendingcashloads. Make sure any transactions not completed, are entered on the resident accounts.", "Warning!", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                If GetPasswordWithDefaultPrompt().Trim.ToUpper = "WRONGLEVER!" Then
                    Dim PendingCashLoads As New PendingCashLoadList
                    PendingCashLoads.DBFind(PendingCashLoadList.DBFindEnum.Unprocessed, "")

                    ' Each row is updated on its own, so an exception partway leaves the earlier
                    ' rows marked and shows only the error message.
                    For Each pcl As PendingCashLoad In PendingCashLoads
                        pcl.Processed = True
                        pcl.DBUpdate(Nothing)
                    Next

                    MsgBox(String.Format("Marked {0} Row(s)", PendingCashLoads.Count))
                End If
            End If

        Catch exc As Exception
            MsgBox(String.Format("Error: {0}", exc.Message))
        End Try
    End Sub

    Private Sub DisplayExportFormats()
        cmbOnsiteInvExportFormat.Clear()
        Dim vliExportFormat As ValueListItem
        ' Names are sorted, so the combo lists formats alphabetically rather than in enum value
        ' order.
        Dim enums As Array = System.[Enum].GetNames(GetType(TFOrderIO.OrderFormatEnum))
        Array.Sort(enums)
        For Each enumName As String In enums
            vliExportFormat = New ValueListItem()
            vliExportFormat.DisplayText = enumName

            ' The parsed enum value becomes DataValue, so the selection can be compared with and
            ' stored as the enum, not its name.
            vliExportFormat.DataValue = System.[Enum].Parse(GetType(TFOrderIO.OrderFormatEnum), enumName)
            cmbOnsiteInvExportFormat.Items.Add(vliExportFormat)
            ' Selects the entry matching the saved default format while the list is being built.
            If vliExportFormat.DataValue = GlobalSettings.UserOptions.DefaultOnsiteInvExportFormat Then cmbOnsiteInvExportFormat.SelectedText = enumName

        Next

        _tempLoadObject = GlobalSettings.UserOptions.DefaultOnsiteInvExportFormat
    End Sub


End Class
