' A settings form that shows and edits the import, export, picklist and credit-reason options held
' in GlobalSettings.UserOptions for IXVELIO and KSDOCJUV. Loading copies each option into a
' checkbox, text box or masked time editor, then fills the default credit reason combo from a
' CreditReasonList. Saving copies the controls back the other way, but only after all six export
' times parse as dates. The browse buttons change only the text boxes, so nothing reaches the
' options until Save is clicked. The warehouse verification checkbox drives whether the combo is
' enabled, both at load and whenever the checkbox changes.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Documents.Excel
Imports libLockdown
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win
Imports System.Data.SqlClient

Public Class frmIXVELIOInterfaceConfiguration
    ''' <summary>
    ''' Fills every control from the current user options and builds the credit reason combo last;
    ''' no option is changed here.
    ''' </summary>
    Public Sub frmIXVELIOInterfaceConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkIXVELIOBalanceImportEnabled.Checked = GlobalSettings.UserOptions.IXVELIOBalanceImportEnabled
        txtIXVELIOBalanceImportFolder.Text = GlobalSettings.UserOptions.IXVELIOBalanceImportFolder

        txtIXVELIOResidentImportFolder.Text = GlobalSettings.UserOptions.IXVELIOResidentImportFolder
        chkIXVELIOResidentImportEnabled.Checked = GlobalSettings.UserOptions.IXVELIOResidentImportEnabled

        chkIXVELIOPropertyImportEnabled.Checked = GlobalSettings.UserOptions.IXVELIOPropertyImportEnabled
        txtIXVELIOPropertyImportFolder.Text = GlobalSettings.UserOptions.IXVELIOPropertyImportFolder

        ' The editors receive a 12-hour string holding only the time of day, so a stored time of
        ' 14:30 shows as "02:30 PM" and any date part is not carried into the editor.
        tmIXVELIOCreditsExportTime.Value = GlobalSettings.UserOptions.IXVELIOCreditExportTime.ToString("hh:mm tt")
        tmKSDOCJUVCreditsExportTime.Value = GlobalSettings.UserOptions.KSDOCJUVCreditExportTime.ToString("hh:mm tt")

        tmIXVELIOOrdersExportTime.Value = GlobalSettings.UserOptions.IXVELIOOrderExportTime.ToString("hh:mm tt")
        tmKSDOCJUVOrdersExportTime.Value = GlobalSettings.UserOptions.KSDOCJUVOrderExportTime.ToString("hh:mm tt")

        tmIXVELIOGrossSalesExportTime.Value = GlobalSettings.UserOptions.IXVELIOGrossSalesExportTime.ToString("hh:mm tt")
        tmKSDOCJUVGrossSalesExportTime.Value = GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportTime.ToString("hh:mm tt")

        txtIXVELIOOrdersExportFolder.Text = GlobalSettings.UserOptions.IXVELIOOrderExportFolder
        txtKSDOCJUVOrdersExportFolder.Text = GlobalSettings.UserOptions.KSDOCJUVOrderExportFolder
        txtIXVELIOCreditsExportFolder.Text = GlobalSettings.UserOptions.IXVELIOCreditExportFolder
        txtKSDOCJUVCreditsExportFolder.Text = GlobalSettings.UserOptions.KSDOCJUVCreditExportFolder
        txtIXVELIOGrossSalesExportFolder.Text = GlobalSettings.UserOptions.IXVELIOGrossSalesExportFolder
        txtKSDOCJUVGrossSalesExportFolder.Text = GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportFolder

        chkIXVELIOOrdersExportEnabled.Checked = GlobalSettings.UserOptions.IXVELIOOrderExportEnabled
        chkKSDOCJUVOrdersExportEnabled.Checked = GlobalSettings.UserOptions.KSDOCJUVOrderExportEnabled
        chkIXVELIOCreditsExportEnabled.Checked = GlobalSettings.UserOptions.IXVELIOCreditExportEnabled
        chkKSDOCJUVCreditsExportEnabled.Checked = GlobalSettings.UserOptions.KSDOCJUVCreditExportEnabled
        chkIXVELIOGrossSalesExportEnabled.Checked = GlobalSettings.UserOptions.IXVELIOGrossSalesExportEnabled
        chkKSDOCJUVGrossSalesExportEnabled.Checked = GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportEnabled

        chkUseSpecialPicklistSorting.Checked = GlobalSettings.UserOptions.IXVELIOUseSpecialPicklistSorting

        ' Setting Checked here can raise the CheckedChanged handler further down, and the same
        ' Enabled rule is also applied directly below, so the combo state does not depend on that
        ' event firing during load.
        chkWarehouseVerificationCredit.Checked = GlobalSettings.UserOptions.OrderVerificationCreditExport
        chkFacilityCreditImport.Checked = GlobalSettings.UserOptions.OrderVerificationCreditImport

        chkBinLocationsInvCountSheetExt.Checked = GlobalSettings.UserOptions.BinLocationsInvCountSheetExt

        ' The combo is usable only when warehouse verification credit is unchecked and IsWarehouse
        ' is True; otherwise the saved default is still shown but cannot be changed.
        cmbDefaultCreditReason.Enabled = Not chkWarehouseVerificationCredit.Checked And GlobalSettings.UserOptions.IsWarehouse

        chkDisableCommissionInGetTotals.Checked = GlobalSettings.UserOptions.DisableCommissionGetTotals

        txtIXVELIOExportFacilities.Text = GlobalSettings.UserOptions.IXVELIOExportFacilities
        txtKSDOCJUVExportFacilities.Text = GlobalSettings.UserOptions.KSDOCJUVExportFacilities

        chkIXVELIOTelmerioAvgProfitOnPricelistPrint.Checked = GlobalSettings.UserOptions.IXVELIOTelmerioAvgProfitOnPricelistPrint

        ' Reads the saved default GUID from the options rather than from any control, so the
        ' loaded checkbox values above do not affect which reason is selected.
        LoadDefaultCreditReason()
    End Sub
    ''' <summary>
    ''' Rebuilds the combo as a "None" entry followed by the active credit reasons, and selects the
    ''' entry whose GUID matches the saved default.
    ''' </summary>
    Private Sub LoadDefaultCreditReason()
        Dim index As Integer = 0
        Dim selectedIndex As Integer = 0
        Dim vl As Infragistics.Win.ValueListItem

        Dim item As libLockdown.CreditReason
        Dim cl As libLockdown.CreditReasonList

        ' Clearing first means a repeated call never leaves duplicate entries.
        cmbDefaultCreditReason.Items.Clear()

        vl = New Infragistics.Win.ValueListItem
        ' The None entry carries the empty GUID string, which is the same value cmdSave_Click
        ' writes when nothing is selected, so both paths store an identical "no default".
        vl.DataValue = Guid.Empty.ToString
        vl.DisplayText = "None"
        cmbDefaultCreditReason.Items.Add(vl)

        cl = New libLockdown.CreditReasonList
        ' Local active reasons are preferred; the imported active reasons are queried only when
        ' the local query returns none, so the combo never mixes the two sets.
        cl.DBFind(True, CreditReasonList.DBFindEnum.LocalActiveIXVELIOCreditReasons, 1)
        If cl.Count = 0 Then
            cl.DBFind(True, CreditReasonList.DBFindEnum.ImportedActiveIXVELIOCreditReasons, 1)
        End If
        ' The filter keeps current rows sorted by CodeDescription ascending, and it is applied
        ' before the list is enumerated into the combo.
        cl.ActivateFilter("", "CodeDescription asc", DataViewRowState.CurrentRows)

        If cl.Count > 0 Then
            For Each item In cl
                vl = New Infragistics.Win.ValueListItem
                vl.DataValue = item.GUIDRef.ToString
                vl.DisplayText = item.CodeDescription


                cmbDefaultCreditReason.Items.Add(vl)

                ' The index is incremented before the comparison so it matches the item's position
                ' in Items, where "None" sits at 0; with three reasons and the saved GUID on the
                ' second, selectedIndex becomes 2.
                index += 1

                ' When no GUID matches, selectedIndex stays 0 and "None" is selected; when more
                ' than one matches, the last match wins.
                If GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto = item.GUIDRef.ToString Then
                    selectedIndex = index
                End If
            Next
        End If

        cmbDefaultCreditReason.SelectedIndex = selectedIndex

    End Sub
    ''' <summary>
    ''' Validates the six export times, writes every control back into the user options, then
    ''' exports the credit reasons; the form stays open afterwards.
    ''' </summary>
    Public Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        ' AndAlso stops at the first text that fails IsDate, and the method returns before any
        ' option is assigned, so a partly filled editor leaves every setting as it was.
        If Not (IsDate(tmIXVELIOCreditsExportTime.Text) AndAlso IsDate(tmKSDOCJUVCreditsExportTime.Text) AndAlso
                IsDate(tmIXVELIOOrdersExportTime.Text) AndAlso IsDate(tmKSDOCJUVOrdersExportTime.Text) AndAlso
                IsDate(tmIXVELIOGrossSalesExportTime.Text) AndAlso IsDate(tmKSDOCJUVGrossSalesExportTime.Text)) Then
            MsgBox("Please enter a complete time for each export.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        GlobalSettings.UserOptions.IXVELIOBalanceImportEnabled = chkIXVELIOBalanceImportEnabled.Checked
        GlobalSettings.UserOptions.IXVELIOBalanceImportFolder = txtIXVELIOBalanceImportFolder.Text

        GlobalSettings.UserOptions.IXVELIOResidentImportEnabled = chkIXVELIOResidentImportEnabled.Checked
        GlobalSettings.UserOptions.IXVELIOResidentImportFolder = txtIXVELIOResidentImportFolder.Text

        GlobalSettings.UserOptions.IXVELIOPropertyImportFolder = txtIXVELIOPropertyImportFolder.Text
        GlobalSettings.UserOptions.IXVELIOPropertyImportEnabled = chkIXVELIOPropertyImportEnabled.Checked

        ' The masked text is parsed back into a Date, and only the time of day is used. Each text
        ' was checked at the top of this method, so nothing is saved unless all of them parse.
        GlobalSettings.UserOptions.IXVELIOCreditExportTime = CType(tmIXVELIOCreditsExportTime.Text, Date)
        GlobalSettings.UserOptions.KSDOCJUVCreditExportTime = CType(tmKSDOCJUVCreditsExportTime.Text, Date)

        GlobalSettings.UserOptions.IXVELIOOrderExportTime = CType(tmIXVELIOOrdersExportTime.Text, Date)
        GlobalSettings.UserOptions.KSDOCJUVOrderExportTime = CType(tmKSDOCJUVOrdersExportTime.Text, Date)

        GlobalSettings.UserOptions.IXVELIOGrossSalesExportTime = CType(tmIXVELIOGrossSalesExportTime.Text, Date)
        GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportTime = CType(tmKSDOCJUVGrossSalesExportTime.Text, Date)

        GlobalSettings.UserOptions.IXVELIOOrderExportFolder = txtIXVELIOOrdersExportFolder.Text
        GlobalSettings.UserOptions.KSDOCJUVOrderExportFolder = txtKSDOCJUVOrdersExportFolder.Text
        GlobalSettings.UserOptions.IXVELIOCreditExportFolder = txtIXVELIOCreditsExportFolder.Text
        GlobalSettings.UserOptions.KSDOCJUVCreditExportFolder = txtKSDOCJUVCreditsExportFolder.Text
        GlobalSettings.UserOptions.IXVELIOGrossSalesExportFolder = txtIXVELIOGrossSalesExportFolder.Text
        GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportFolder = txtKSDOCJUVGrossSalesExportFolder.Text

        GlobalSettings.UserOptions.IXVELIOOrderExportEnabled = chkIXVELIOOrdersExportEnabled.Checked
        GlobalSettings.UserOptions.KSDOCJUVOrderExportEnabled = chkKSDOCJUVOrdersExportEnabled.Checked
        GlobalSettings.UserOptions.IXVELIOCreditExportEnabled = chkIXVELIOCreditsExportEnabled.Checked
        GlobalSettings.UserOptions.KSDOCJUVCreditExportEnabled = chkKSDOCJUVCreditsExportEnabled.Checked
        GlobalSettings.UserOptions.IXVELIOGrossSalesExportEnabled = chkIXVELIOGrossSalesExportEnabled.Checked
        GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportEnabled = chkKSDOCJUVGrossSalesExportEnabled.Checked

        GlobalSettings.UserOptions.IXVELIOUseSpecialPicklistSorting = chkUseSpecialPicklistSorting.Checked

        GlobalSettings.UserOptions.BinLocationsInvCountSheetExt = chkBinLocationsInvCountSheetExt.Checked

        GlobalSettings.UserOptions.DisableCommissionGetTotals = chkDisableCommissionInGetTotals.Checked

        GlobalSettings.UserOptions.OrderVerificationCreditImport = chkFacilityCreditImport.Checked
        GlobalSettings.UserOptions.OrderVerificationCreditExport = chkWarehouseVerificationCredit.Checked

        GlobalSettings.UserOptions.IXVELIOExportFacilities = txtIXVELIOExportFacilities.Text
        GlobalSettings.UserOptions.KSDOCJUVExportFacilities = txtKSDOCJUVExportFacilities.Text

        ' Takes its value from the same checkbox as OrderVerificationCreditExport, so after a save
        ' the two options always hold the same value.
        GlobalSettings.UserOptions.ShowUnverifiedItemsAsOutOfStock = chkWarehouseVerificationCredit.Checked

        ' A missing selection stores the empty GUID string, matching the DataValue of the None
        ' entry.
        If cmbDefaultCreditReason.SelectedItem Is Nothing Then
            GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto = Guid.Empty.ToString
        Else
            GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto = cmbDefaultCreditReason.SelectedItem.DataValue
        End If
        ' An exception from the export is shown in a message box but not rethrown, so the options
        ' already assigned keep their new values and the assignment below still runs.
        Try
            CreditReason.ExportCreditReasonsToAllCustomers()
        Catch ex As Exception
            MsgBox("Error exporting CreditReasons " + ex.Message + ".", MsgBoxStyle.Critical)
        End Try

        ' This option is assigned after the export call; because the Catch does not exit, it is
        ' saved whether or not the export failed.
        GlobalSettings.UserOptions.IXVELIOTelmerioAvgProfitOnPricelistPrint = chkIXVELIOTelmerioAvgProfitOnPricelistPrint.Checked

    End Sub
    ''' <summary>
    ''' Closes without writing anything back, so edits not yet saved with cmdSave are discarded.
    ''' </summary>
    Public Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The browser starts from the saved option value, not from the text box, so an unsaved edit is
    ''' not the starting folder. An empty result leaves the text box unchanged, and any exception is
    ''' caught with no message, so a failed browse does nothing visible. The eight handlers below
    ''' follow the same pattern for their own folder.
    ''' </summary>
    Public Sub cmdIXVELIOBalanceImportFolder_Click(sender As Object, e As EventArgs) Handles cmdIXVELIOBalanceImportFolder.Click
        Try
            Dim BrowsedLocation As String

            BrowsedLocation = FolderBrowserDialogPath("Select your IXVELIO Balance Import folder.", GlobalSettings.UserOptions.IXVELIOBalanceImportFolder)

            If BrowsedLocation <> "" Then
                txtIXVELIOBalanceImportFolder.Text = BrowsedLocation
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub cmdIXVELIOResidentImportFolder_Click(sender As Object, e As EventArgs) Handles cmdIXVELIOResidentImportFolder.Click
        Try
            Dim BrowsedLocation As String

            BrowsedLocation = FolderBrowserDialogPath("Select your IXVELIO Resident Import folder.", GlobalSettings.UserOptions.IXVELIOResidentImportFolder)

            If BrowsedLocation <> "" Then
                txtIXVELIOResidentImportFolder.Text = BrowsedLocation
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub cmdIXVELIOPropertyImportFolder_Click(sender As Object, e As EventArgs) Handles cmdIXVELIOPropertyImportFolder.Click
        Try
            Dim BrowsedLocation As String

            BrowsedLocation = FolderBrowserDialogPath("Select your IXVELIO Property Import folder.", GlobalSettings.UserOptions.IXVELIOPropertyImportFolder)

            If BrowsedLocation <> "" Then
                txtIXVELIOPropertyImportFolder.Text = BrowsedLocation
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The export folder handlers differ from the import ones only in the dialog title, the option
    ''' used as the start folder and the text box they fill.
    ''' </summary>
    Public Sub cmdIXVELIOOrderExportFolder_Click(sender As Object, e As EventArgs) Handles cmdIXVELIOOrdersExport.Click
        Try
            Dim BrowsedLocation As String

            BrowsedLocation = FolderBrowserDialogPath("Select your IXVELIO Order Export folder.", GlobalSettings.UserOptions.IXVELIOOrderExportFolder)

            If BrowsedLocation <> "" Then
                txtIXVELIOOrdersExportFolder.Text = BrowsedLocation
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub cmdKSDOCJUVOrderExportFolder_Click(sender As Object, e As EventArgs) Handles cmdKSDOCJUVOrdersExport.Click
        Try
            Dim BrowsedLocation As String

            BrowsedLocation = FolderBrowserDialogPath("Select your CYTEDEX Order Export folder.", GlobalSettings.UserOptions.KSDOCJUVOrderExportFolder)

            If BrowsedLocation <> "" Then
                txtKSDOCJUVOrdersExportFolder.Text = BrowsedLocation
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub cmdIXVELIOCreditExportFolder_Click(sender As Object, e As EventArgs) Handles cmdIXVELIOCreditsExport.Click
        Try
            Dim BrowsedLocation As String

            BrowsedLocation = FolderBrowserDialogPath("Select your IXVELIO Credit Export folder.", GlobalSettings.UserOptions.IXVELIOCreditExportFolder)

            If BrowsedLocation <> "" Then
                txtIXVELIOCreditsExportFolder.Text = BrowsedLocation
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub cmdKSDOCJUVCreditExportFolder_Click(sender As Object, e As EventArgs) Handles cmdKSDOCJUVCreditsExport.Click
        Try
            Dim BrowsedLocation As String

            BrowsedLocation = FolderBrowserDialogPath("Select your CYTEDEX Credit Export folder.", GlobalSettings.UserOptions.KSDOCJUVCreditExportFolder)

            If BrowsedLocation <> "" Then
                txtKSDOCJUVCreditsExportFolder.Text = BrowsedLocation
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub cmdIXVELIOGrossSalesExportFolder_Click(sender As Object, e As EventArgs) Handles cmdIXVELIOGrossSalesExport.Click
        Try
            Dim BrowsedLocation As String

            BrowsedLocation = FolderBrowserDialogPath("Select your IXVELIO Gross Sales Export folder.", GlobalSettings.UserOptions.IXVELIOGrossSalesExportFolder)

            If BrowsedLocation <> "" Then
                txtIXVELIOGrossSalesExportFolder.Text = BrowsedLocation
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub cmdKSDOCJUVGrossSalesExportFolder_Click(sender As Object, e As EventArgs) Handles cmdKSDOCJUVGrossSalesExport.Click
        Try
            Dim BrowsedLocation As String

            BrowsedLocation = FolderBrowserDialogPath("Select your CYTEDEX Gross Sales Export folder.", GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportFolder)

            If BrowsedLocation <> "" Then
                txtKSDOCJUVGrossSalesExportFolder.Text = BrowsedLocation
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the combo's Enabled state in step with the checkbox, using the same rule as the Load
    ''' handler; the selected reason itself is not changed.
    ''' </summary>
    Private Sub chkWarehouseVerificationCredit_CheckedChanged(sender As Object, e As EventArgs) Handles chkWarehouseVerificationCredit.CheckedChanged
        cmbDefaultCreditReason.Enabled = Not chkWarehouseVerificationCredit.Checked And GlobalSettings.UserOptions.IsWarehouse
    End Sub

    ''' <summary>
    ''' The handler has no body, so clicking the label has no effect.
    ''' </summary>
    Private Sub UltraLabel1_Click(sender As Object, e As EventArgs) Handles UltraLabel1.Click

    End Sub

    ''' <summary>
    ''' The handler has no body; the new text reaches the options only when cmdSave_Click copies it.
    ''' </summary>
    Private Sub txtKSDOCJUVCreditsExportFolder_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtKSDOCJUVCreditsExportFolder.ValueChanged

    End Sub
End Class
