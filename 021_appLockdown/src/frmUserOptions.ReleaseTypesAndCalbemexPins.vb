' Handlers and loaders for part of the user options form. Several maintenance actions run only
' after a typed confirmation code matches, and file and folder pickers copy the chosen path into a
' text box. Combo loaders clear their list, add fixed or site-supplied items, then select the item
' whose value equals the stored user option. One action rewrites the phone passwords of resident
' entities into six-digit PINs, using NextSecurePin and a database lookup to avoid values already
' in use. All of these read shared state from GlobalSettings.
Imports libLockdown
Imports System.IO

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' The typed code is uppercased but not trimmed before comparison, so case does not matter but
    ''' surrounding spaces make it fail. The import dialog starts in the site folder and offers
    ''' Diff.txt there as the default file.
    ''' </summary>
    Private Sub lblFixImportedDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFixImportedDebt.Click
        If GetPasswordWithDefaultPrompt().ToUpper = "AARDVARK" Then
            Dim oFile As New clCanteenDebtFixImport
            oFile.FileName = ClientImportDialog(GlobalSettings.StationConfig.SiteFolder, Path.Combine(GlobalSettings.StationConfig.SiteFolder, "Diff.txt"))
            oFile.Import()
        End If
    End Sub

    ''' <summary>
    ''' Each Comm_*.csv file in the chosen folder is imported in turn; a failure in one file is
    ''' logged as a warning and the loop moves on to the next file.
    ''' </summary>
    Private Sub lblPRITANIXInventory_Click(ByVal sender As Object, ByVal e As EventArgs)
        'Create a custom importer to do a full processing of inventory.

        Dim fldExport As String = ClientImportDialog(GlobalSettings.UserOptions.ImportFolder, GlobalSettings.UserOptions.ImportFolder)
        Dim diFolder As New DirectoryInfo(fldExport)
        If diFolder.Exists Then
            Dim fiFile As FileInfo

            Dim fImport As New PRITANIXInventoryImport
            For Each fiFile In diFolder.GetFiles("Comm_*.csv")
                LogToLog4Net("Importing: " & fiFile.FullName, EventLogType.Information, New LogWrapper(Me.GetType))
                Try
                    ' Each file gets a new importer, so no file reuses the object from the
                    ' previous iteration.
                    fImport = New PRITANIXInventoryImport
                    fImport.FileName = fiFile.FullName
                    fImport.Import()
                    ' The delete sits inside the Try after Import, so only a file whose import
                    ' returned without throwing is removed; a failed file stays in the folder for
                    ' a later run.
                    If fiFile.Exists Then
                        fiFile.Delete()
                    End If
                Catch exImportFailure As Exception
                    EventLogEntry(Me.GetType, "Inventory import error in file " & fiFile.FullName & vbNewLine & exImportFailure.Message, EventLogType.Warning)
                End Try
            Next
        End If

    End Sub

    Private Sub lblPriceListReporting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim oFrm As New frmPriceListReportingOptions
        oFrm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' An empty result leaves the existing folder text as it was.
    ''' </summary>
    Private Sub cmdICSPhoneTimeFolder_Click(sender As Object, e As EventArgs) Handles cmdICSPhoneTimeFolder.Click
        Dim sPath As String = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)

        If Not sPath = "" Then
            txtICSPhoneTimeFolder.Text = sPath
        End If
    End Sub

    ''' <summary>
    ''' The check runs only while an item is selected, so clearing the selection below does not
    ''' repeat the lookup. A fund whose primary bank account ID is below 1 (for example 0) is
    ''' rejected and the selection is cleared.
    ''' </summary>
    Private Sub cmbGiftCardFund_Click(sender As Object, e As EventArgs) Handles cmbGiftCardFund.SelectionChangeCommitted
        If cmbGiftCardFund.SelectedIndex >= 0 Then
            If GlobalSettings.SiteFunds.Find(CType(cmbGiftCardFund.SelectedItem.DataValue, Long)).PrimaryBankAccountID < 1 Then
                MsgBox("Setting for gift card fund reverted and not saved.  Please select a fund with a bank account set.", MsgBoxStyle.Exclamation, "Setting Not Saved")
                cmbGiftCardFund.SelectedItem = Nothing
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only location rows matching Type=1 are offered. A blank item with value -1 is added first
    ''' and selected, so it stays selected when no location ID equals the stored default.
    ''' </summary>
    Private Sub LoadLocations()
        Dim oSiteLocations As New LocationList
        Dim oLocationItem As New Infragistics.Win.ValueListItem

        GlobalSettings.Locations.CopyInto(oSiteLocations.BaseDataset, "Type=1", DataViewRowState.CurrentRows)

        cmbLocation1.Items.Clear()

        oLocationItem.DisplayText = " "
        oLocationItem.DataValue = -1
        cmbLocation1.Items.Add(oLocationItem)
        cmbLocation1.SelectedIndex = 0

        For Each oLocation As Location In oSiteLocations
            oLocationItem = New Infragistics.Win.ValueListItem
            oLocationItem.DisplayText = oLocation.Name
            oLocationItem.DataValue = oLocation.LocationID
            cmbLocation1.Items.Add(oLocationItem)

            If GlobalSettings.UserOptions.DefaultLocationID = oLocationItem.DataValue Then
                cmbLocation1.SelectedItem = oLocationItem
            End If
        Next

        ' The stored default location is read again here using the combo's Name and kept in
        ' _tempLoadObject.
        _tempLoadObject = GlobalSettings.UserOptions.DefaultLocationID(cmbLocation1.Name)
    End Sub

    ''' <summary>
    ''' Unlike the folder pickers, an empty result clears the image path rather than keeping the old
    ''' one.
    ''' </summary>
    Private Sub cmdCustomHeaderImage_Click(sender As Object, e As EventArgs) Handles cmdCustomHeaderImage.Click
        Dim sPath As String = OpenFileDialogPath("Select the image you wish to use.", Application.StartupPath, False)

        If Not sPath = "" Then
            txtCustomHeaderImage.Text = sPath
        Else
            txtCustomHeaderImage.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The prompt appears only when the box reads unchecked at click time. A matching code
    ''' (trimmed, case-insensitive) leaves it checked, and anything else leaves it unchecked. When
    ''' the box reads checked, no prompt is shown.
    ''' </summary>
    Private Sub chkDebitDemoMode_Click(sender As Object, e As EventArgs) Handles chkDebitDemoMode.Click
        'This option is accessed only by the supervisor
        If chkDebitDemoMode.Checked = False Then
            Dim sGetPassword As String

            'Prompt user to verify their password.
            sGetPassword = GetPasswordWithDefaultPrompt()

            'Check user's password against the supervisor password.
            If sGetPassword.Trim.ToUpper = "WARBLER" Then
                'If the passwords match.
                chkDebitDemoMode.Checked = True
            Else
                'If the passwords aren't the same.
                chkDebitDemoMode.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the debit demo mode box, but with its own confirmation code.
    ''' </summary>
    Private Sub chkIncludeFailuresOnAllReceiptsReport_Click(sender As Object, e As EventArgs) Handles chkIncludeFailuresOnAllReceiptsReport.Click
        'This option is accessed only by the supervisor
        If chkIncludeFailuresOnAllReceiptsReport.Checked = False Then
            Dim sGetPassword As String

            'Prompt user to verify their password.
            sGetPassword = GetPasswordWithDefaultPrompt()

            'Check user's password against the supervisor password.
            If sGetPassword.Trim.ToUpper = "TURNBACK" Then
                'If the passwords match.
                chkIncludeFailuresOnAllReceiptsReport.Checked = True
            Else
                'If the passwords aren't the same.
                chkIncludeFailuresOnAllReceiptsReport.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills six fixed release types with "No Default" first. If no item matches the stored value,
    ''' this method sets no selection.
    ''' </summary>
    Private Sub LoadReleaseTypes()
        Dim oDefaultReleaseTypeItem As Infragistics.Win.ValueListItem

        cmbDefaultReleaseType.Items.Clear()

        oDefaultReleaseTypeItem = New Infragistics.Win.ValueListItem
        oDefaultReleaseTypeItem.DataValue = Transaction.ReleaseType.None
        oDefaultReleaseTypeItem.DisplayText = "No Default"
        cmbDefaultReleaseType.Items.Add(oDefaultReleaseTypeItem)

        oDefaultReleaseTypeItem = New Infragistics.Win.ValueListItem
        oDefaultReleaseTypeItem.DataValue = Transaction.ReleaseType.Check
        oDefaultReleaseTypeItem.DisplayText = "Check"
        cmbDefaultReleaseType.Items.Add(oDefaultReleaseTypeItem)

        oDefaultReleaseTypeItem = New Infragistics.Win.ValueListItem
        oDefaultReleaseTypeItem.DataValue = Transaction.ReleaseType.Cash
        oDefaultReleaseTypeItem.DisplayText = "Cash"
        cmbDefaultReleaseType.Items.Add(oDefaultReleaseTypeItem)

        oDefaultReleaseTypeItem = New Infragistics.Win.ValueListItem
        oDefaultReleaseTypeItem.DataValue = Transaction.ReleaseType.Debit
        oDefaultReleaseTypeItem.DisplayText = "Debit"
        cmbDefaultReleaseType.Items.Add(oDefaultReleaseTypeItem)

        oDefaultReleaseTypeItem = New Infragistics.Win.ValueListItem
        oDefaultReleaseTypeItem.DataValue = Transaction.ReleaseType.NoDisburse
        oDefaultReleaseTypeItem.DisplayText = "No Disburse"
        cmbDefaultReleaseType.Items.Add(oDefaultReleaseTypeItem)

        oDefaultReleaseTypeItem = New Infragistics.Win.ValueListItem
        oDefaultReleaseTypeItem.DataValue = Transaction.ReleaseType.Split
        oDefaultReleaseTypeItem.DisplayText = "Split"
        cmbDefaultReleaseType.Items.Add(oDefaultReleaseTypeItem)


        'Now, select the default from our new list
        For i As Integer = cmbDefaultReleaseType.Items.Count - 1 To 0 Step -1
            If cmbDefaultReleaseType.Items(i).DataValue = GlobalSettings.UserOptions.DefaultReleaseType(cmbDefaultReleaseType.Name) Then
                cmbDefaultReleaseType.SelectedIndex = i
                Exit For
            End If
        Next

    End Sub

    Private Sub chkPGPEncryption_CheckChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles chkPGPEncryptFile.CheckedValueChanged
        'Show or hide extra PGP controls based on show encrypted files setting.

        txtPGPKey.Visible = chkPGPEncryptFile.Checked
        lblPGPKey.Visible = chkPGPEncryptFile.Checked
        lblPGPAppData.Visible = chkPGPEncryptFile.Checked
        txtPGPAddData.Visible = chkPGPEncryptFile.Checked
        btnPGPAppDataSelector.Visible = chkPGPEncryptFile.Checked
    End Sub

    ''' <summary>
    ''' The browser starts at the stored PGP application folder. If the dialog throws, or returns an
    ''' empty path, the text box keeps its current value.
    ''' </summary>
    Private Sub btnPGPAppFolder_Clicked(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnPGPAppDataSelector.Click
        Try
            Dim sPath As String = FolderBrowserDialogPath("Select PGP Application Folder.", GlobalSettings.UserOptions.PGPApplicationDataFolder)

            If Not sPath = "" Then
                txtPGPAddData.Text = sPath
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The custom resident import form opens modally, and only when the trimmed, uppercased code
    ''' matches.
    ''' </summary>
    Private Sub lblCustomResidentImport_Click(sender As Object, e As EventArgs)
        Dim sPass As String = ""
        sPass = GetPasswordWithDefaultPrompt()

        If sPass.Trim.ToUpper = "PANTHER" Then
            Dim frm As New frmCustomResidentImport
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the signature form modally with TestMode set before it is shown.
    ''' </summary>
    Private Sub lblTestSignature_Click(sender As Object, e As EventArgs) Handles lblTestSignature.Click
        Dim frm As New frmSignature
        frm.TestMode = True
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' "Program Default" uses -1 as its value. It is selected before the search, so a stored span
    ''' that matches no item falls back to it.
    ''' </summary>
    Private Sub LoadTransactionSpans()
        Dim oItem As Infragistics.Win.ValueListItem

        cmbDefaultTransactionGridSpan.Items.Clear()

        oItem = New Infragistics.Win.ValueListItem
        oItem.DataValue = -1
        oItem.DisplayText = "Program Default"
        cmbDefaultTransactionGridSpan.Items.Add(oItem)

        oItem = New Infragistics.Win.ValueListItem
        oItem.DataValue = ucTransactionList.DisplayPeriodEnum.Today
        oItem.DisplayText = "Today"
        cmbDefaultTransactionGridSpan.Items.Add(oItem)

        oItem = New Infragistics.Win.ValueListItem
        oItem.DataValue = ucTransactionList.DisplayPeriodEnum.Last7Days
        oItem.DisplayText = "Last 7 Days"
        cmbDefaultTransactionGridSpan.Items.Add(oItem)

        oItem = New Infragistics.Win.ValueListItem
        oItem.DataValue = ucTransactionList.DisplayPeriodEnum.Last30Days
        oItem.DisplayText = "Last 30 Days"
        cmbDefaultTransactionGridSpan.Items.Add(oItem)

        oItem = New Infragistics.Win.ValueListItem
        oItem.DataValue = ucTransactionList.DisplayPeriodEnum.AllDates
        oItem.DisplayText = "All Dates"
        cmbDefaultTransactionGridSpan.Items.Add(oItem)

        cmbDefaultTransactionGridSpan.SelectedIndex = 0

        ' The scan runs from the last item down. For example, a stored value of Last7Days is
        ' reached at index 2 after checking indexes 4 and 3.
        For i As Integer = cmbDefaultTransactionGridSpan.Items.Count - 1 To 0 Step -1
            If cmbDefaultTransactionGridSpan.Items(i).DataValue = GlobalSettings.UserOptions.DefaultTransactionGridSpan(cmbDefaultTransactionGridSpan.Name) Then
                cmbDefaultTransactionGridSpan.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the value-and-text overload of Items.Add. Manual at index 0 is preselected, so it stays
    ''' selected when the stored method matches nothing.
    ''' </summary>
    Private Sub LoadPricelistAutoCalculateMethods()
        Dim i As Integer

        cmbWebVendPricelistAutocalcMethod.Items.Clear()
        cmbWebVendPricelistAutocalcMethod.Items.Add(ProductPrice.CalculateMethod.Manual, "Manual")
        cmbWebVendPricelistAutocalcMethod.Items.Add(ProductPrice.CalculateMethod.Markup, "Markup")
        cmbWebVendPricelistAutocalcMethod.Items.Add(ProductPrice.CalculateMethod.Markon, "Markon")

        cmbWebVendPricelistAutocalcMethod.SelectedIndex = 0
        For i = cmbWebVendPricelistAutocalcMethod.Items.Count - 1 To 0 Step -1
            If cmbWebVendPricelistAutocalcMethod.Items.Item(i).DataValue = GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod(cmbWebVendPricelistAutocalcMethod.Name) Then
                cmbWebVendPricelistAutocalcMethod.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' The typed code is compared after uppercasing only. Every resident entity returned by DBFind
    ''' is checked against three ranges. Passwords from 10,000 to 1,000,000 inclusive, and negative
    ''' ones, match no branch and are left unchanged.
    ''' </summary>
    Private Sub lblGenerateCalbemexPhonePINs_Click(sender As Object, e As EventArgs) Handles lblGenerateCalbemexPINs.Click
        Dim sPass As String = ""

        sPass = GetPassword("Confirmation Code", "Using this option will change every phone password in the system to a 6-digit PIN and should not be used without guidance from Brightline Support Group.  If you're sure you wish to do this, enter the code given by support.")

        If sPass.ToUpper() = "MICROPACHYCEPHALOSAURUS" Then

            Dim com As New FinancialEntityList
            com.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)

            For Each ent As FinancialEntity In com
                ' Values above one million lose 990,000; for example, 1,234,567 becomes 244,567.
                If ent.PhonePassword > 1000000 Then
                    ent.PhonePassword -= 990000
                    ent.DBUpdate(Nothing)
                ElseIf ent.PhonePassword > 0 AndAlso ent.PhonePassword < 10000 Then
                    Dim list As New FinancialEntityList

                    Dim finished As Boolean = False
                    Dim number As Integer = ent.PhonePassword + 990000

                    ' The loop ends only when a lookup by phone password returns zero rows, so the
                    ' value written below is not held by any entity the lookup finds.
                    While Not finished
                        list.DBFind(True, FinancialEntityList.DBFindEnum.FindByPhonePassword, number)
                        If list.Count = 0 Then
                            finished = True
                        Else
                            number = NextSecurePin()
                        End If
                    End While

                    ent.PhonePassword = number
                    ent.DBUpdate(Nothing)
                ElseIf ent.PhonePassword = 0 Then

                    Dim list As New FinancialEntityList

                    Dim finished As Boolean = False
                    Dim number As Integer = NextSecurePin()

                    While Not finished
                        list.DBFind(True, FinancialEntityList.DBFindEnum.FindByPhonePassword, number)
                        If list.Count = 0 Then
                            finished = True
                        Else
                            number = NextSecurePin()
                        End If
                    End While

                    ent.PhonePassword = number
                    ent.DBUpdate(Nothing)

                End If
            Next

            ' The message is shown once after the loop, however many entities were changed.
            MsgBox("The password has been changed for all active inmates in the system.")
        End If
    End Sub

    ''' <summary>
    ''' Reads four bytes from the cryptographic generator as an unsigned 32-bit number. Taking it
    ''' modulo 899,999 gives 0 to 899,998, and adding 100,000 gives 100,000 to 999,998, which is
    ''' always six digits. For example, a raw value of 1,000,000 gives 100,001 and then 200,001. The
    ''' unsigned modulo keeps the result small enough for CInt, and Using disposes the generator on
    ''' every call.
    ''' </summary>
    Private Shared Function NextSecurePin() As Integer
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider
            Dim bytes(3) As Byte
            rng.GetBytes(bytes)
            Return 100000 + CInt(BitConverter.ToUInt32(bytes, 0) Mod 899999UI)
        End Using
    End Function
End Class
