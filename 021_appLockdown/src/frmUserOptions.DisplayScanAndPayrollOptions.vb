' Fills the user options form's scan format, payroll method, cash disbursement drawer, petty cash
' drawer and credit card storage group combo boxes, and its receipt printing check boxes and copy
' counters, from Globals.GlobalSettings.UserOptions. Each list method builds Infragistics
' ValueListItem entries whose DataValue holds the stored value. It then selects the entry equal to
' the current setting by its position in the list. Drawer, restriction and property group entries
' come from database lookups made before the items are built. Five of the seven methods end by
' reading a setting through an indexed form that takes the control's Name and storing the result
' in the shared _tempLoadObject field, so each such call overwrites the value the previous one
' left.
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports libLockdown

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' Adds sixteen scan formats in a fixed order and selects the one equal to
    ''' UserOptions.ScanFormat. Each SelectedIndex literal is the position the item just received, 0
    ''' through 15, so inserting or reordering an entry means renumbering every later literal. If
    ''' the stored format matches no entry, nothing here selects an item.
    ''' </summary>
    Private Sub DisplayScanFormats()
        Dim itm As New Infragistics.Win.ValueListItem
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "LanlaLin"
        itm.DataValue = ScanFormatEnum.LanlaLin
        Me.cmbScanFormat.Items.Add(itm)
        ' The comparison runs right after each Add, so the index set here always points at the
        ' item just appended while the list is built in this order.
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 0
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Custom 1"
        itm.DataValue = ScanFormatEnum.Custom1
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 1
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Custom 2"
        itm.DataValue = ScanFormatEnum.Custom2
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 2
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "MDOC"
        itm.DataValue = ScanFormatEnum.MDOC
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 3
        itm = New Infragistics.Win.ValueListItem
        ' The label "LanlaLin (Non Numeric)" maps to LanlaLinKeepLeadingZeros. Text and enum name
        ' differ, so anything reading the choice back should go by DataValue rather than
        ' DisplayText.
        itm.DisplayText = "LanlaLin (Non Numeric)"
        itm.DataValue = ScanFormatEnum.LanlaLinKeepLeadingZeros
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 4
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "LanlaLin Front Side"
        itm.DataValue = ScanFormatEnum.LanlaLinFrontSideOnly
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 5
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "LanlaLin 10 Digit ID"
        itm.DataValue = ScanFormatEnum.LanlaLinTenDigitID
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 6
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "PRITANIX"
        itm.DataValue = ScanFormatEnum.PRITANIX
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 7
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Custom 3"
        itm.DataValue = ScanFormatEnum.Custom3
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 8
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "LanlaLin (Non Numeric) 2"
        itm.DataValue = ScanFormatEnum.LanlaLinKeepLeadingZerosNoDuplicates
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 9
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Custom 4"
        itm.DataValue = ScanFormatEnum.Custom4
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 10
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "MDOC Numeric Only"
        itm.DataValue = ScanFormatEnum.MDOCNumericOnly
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 11
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "LanlaLin Replace"
        itm.DataValue = ScanFormatEnum.LanlaLinReplace
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 12
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Telmerio DOC"
        itm.DataValue = ScanFormatEnum.TelmerioDOC
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 13
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Cook Co DOC"
        itm.DataValue = ScanFormatEnum.CookCoDOC
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 14
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Cook Co DOC 700c Scanner"
        itm.DataValue = ScanFormatEnum.CookCoDOC700cScanner
        Me.cmbScanFormat.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.ScanFormat = itm.DataValue Then Me.cmbScanFormat.SelectedIndex = 15
        ' Reads the scan format again through the indexed form keyed by the combo's Name and keeps
        ' the result in _tempLoadObject, replacing whatever an earlier Display or Load call stored
        ' there.
        Me._tempLoadObject = Globals.GlobalSettings.UserOptions.ScanFormat(Me.cmbScanFormat.Name)
    End Sub

    ''' <summary>
    ''' Same pattern as the scan formats: three payroll types at indexes 0, 1 and 2, with the entry
    ''' equal to UserOptions.PayrollMethod selected. A new type needs both an Add and its matching
    ''' index literal.
    ''' </summary>
    Private Sub DisplayPayrollMethods()
        Dim itm As New Infragistics.Win.ValueListItem
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Job Assignment"
        itm.DataValue = Transaction.PayrollType.ByJobAssignment
        Me.cmbPayrollMethod.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.PayrollMethod = itm.DataValue Then Me.cmbPayrollMethod.SelectedIndex = 0
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Manual Entry"
        itm.DataValue = Transaction.PayrollType.ManualEntry
        Me.cmbPayrollMethod.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.PayrollMethod = itm.DataValue Then Me.cmbPayrollMethod.SelectedIndex = 1
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "Fixed Month Assignments"
        itm.DataValue = Transaction.PayrollType.ByJobAssignmentFixedMonth
        Me.cmbPayrollMethod.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.PayrollMethod = itm.DataValue Then Me.cmbPayrollMethod.SelectedIndex = 2
        ' Stores the payroll method read by the combo's Name in _tempLoadObject, overwriting the
        ' previous value.
        Me._tempLoadObject = Globals.GlobalSettings.UserOptions.PayrollMethod(Me.cmbPayrollMethod.Name)
    End Sub

    ''' <summary>
    ''' Loads every active restriction and an entity set list, then walks the restrictions. Only
    ''' those with IsManualAssign True produce an item, with Name as text and RestrictionID as
    ''' value, and z counts them.
    ''' </summary>
    Private Sub DisplayQBInterfaceGroups()
        Dim itm As New Infragistics.Win.ValueListItem
        Dim z As Integer

        Dim oRestrictions As New RestrictionList
        oRestrictions.dbfind(RestrictionList.DBFindEnum.AllActive, 0)
        Dim oEntities As New EntitySetList
        oEntities.DBFind(EntitySetList.DBFindEnum.ByID, "IT DOESNT MATTER WHAT I PUT HERE!!!! YAY!!!")
        Dim oEntityset As EntitySet

        For Each oRestriction As Restriction In oRestrictions
            ' Restrictions that are not manually assignable are passed over entirely and do not
            ' advance z.
            If oRestriction.IsManualAssign = True Then
                z += 1
                itm = New Infragistics.Win.ValueListItem
                itm.DisplayText = oRestriction.Name
                itm.DataValue = oRestriction.RestrictionID
                If oRestriction.RestrictionID = Globals.GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID Then
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists "&lt;Default&gt;" plus every active cash drawer for cash disbursements and selects the
    ''' drawer stored in UserOptions.CashDisbursementDrawerID. If that drawer is the user's own
    ''' drawer, the selection falls back to "&lt;Default&gt;".
    ''' </summary>
    Public Sub DisplayCashDisbursementDrawerOptions()
        Dim i As Integer
        Dim itm As Infragistics.Win.ValueListItem
        Dim p As CashDrawer

        Dim oCashDrawers As New CashDrawerList
        Dim lngOriginalCashDrawer As Long
        ' A positive CashDrawerID on the current user takes precedence. Otherwise the drawer from
        ' UserOptions is used, so a user drawer of 0 or less defers to the options value.
        If Globals.GlobalSettings.CurrentUser.CashDrawerID > 0 Then
            lngOriginalCashDrawer = Globals.GlobalSettings.CurrentUser.CashDrawerID
        Else
            lngOriginalCashDrawer = Globals.GlobalSettings.UserOptions.CashDrawerID
        End If
        ' Clearing first lets this public method be called again without duplicating entries.
        Me.cmbCashDisbursementDrawer.Items.Clear()
        oCashDrawers.DBFind(CashDrawerList.DBFindEnum.AllActive, 0, True)
        ' Requests the drawers ordered by Name ascending over current rows, with an empty filter
        ' string, so the combo lists them alphabetically.
        oCashDrawers.ActivateFilter("", "Name ASC", System.Data.DataViewRowState.CurrentRows)

        ' The "<Default>" entry carries 0 and always sits at index 0. A stored disbursement drawer
        ' ID of 0 selects it.
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = "<Default>"
        itm.DataValue = 0
        Me.cmbCashDisbursementDrawer.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.CashDisbursementDrawerID = itm.DataValue Then Me.cmbCashDisbursementDrawer.SelectedIndex = 0

        ' i is incremented before each Add, so it equals the new item's index because "<Default>"
        ' occupies 0. With drawers A and B, A gets index 1 and B gets index 2.
        For Each p In oCashDrawers
            i = i + 1
            itm = New Infragistics.Win.ValueListItem
            itm.DisplayText = p.Name
            itm.DataValue = p.CashDrawerID
            Me.cmbCashDisbursementDrawer.Items.Add(itm)
            If itm.DataValue = Globals.GlobalSettings.UserOptions.CashDisbursementDrawerID Then Me.cmbCashDisbursementDrawer.SelectedIndex = i
        Next
        ' Runs after the loop so it overrides any match found there. Example: the user's drawer is
        ' 5 and the disbursement drawer is also 5, so the loop selects drawer 5, and this line
        ' then moves the selection back to "<Default>" at index 0.
        If lngOriginalCashDrawer = Globals.GlobalSettings.UserOptions.CashDisbursementDrawerID Then Me.cmbCashDisbursementDrawer.SelectedIndex = 0
        ' Stores the disbursement drawer setting read by the combo's Name in _tempLoadObject.
        Me._tempLoadObject = Globals.GlobalSettings.UserOptions.CashDisbursementDrawerID(Me.cmbCashDisbursementDrawer.Name)
    End Sub

    ''' <summary>
    ''' Lists a blank entry plus the petty cash drawers, leaving out the user's own drawer, and
    ''' selects the one stored in UserOptions.PettyCashDrawerID.
    ''' </summary>
    Private Sub DisplayPettyCashDrawerOptions()
        Me.cmbPettyCashDrawer.Items.Clear()

        Dim i As Integer
        Dim itm As Infragistics.Win.ValueListItem

        Dim lngOriginalCashDrawer As Long

        ' Same rule as for cash disbursement: the current user's drawer if positive, otherwise the
        ' drawer from UserOptions.
        If Globals.GlobalSettings.CurrentUser.CashDrawerID > 0 Then
            lngOriginalCashDrawer = Globals.GlobalSettings.CurrentUser.CashDrawerID
        Else
            lngOriginalCashDrawer = Globals.GlobalSettings.UserOptions.CashDrawerID
        End If

        Dim p As CashDrawer
        Dim oCashDrawers As New CashDrawerList
        ' Only drawers found by the AllPettyCash lookup are listed, ordered by Name ascending.
        oCashDrawers.DBFind(CashDrawerList.DBFindEnum.AllPettyCash, 0, True)
        oCashDrawers.ActivateFilter("", "Name ASC", System.Data.DataViewRowState.CurrentRows)
        ' The blank entry has DisplayText " " and value 0, and it always sits at index 0 as the
        ' "no petty cash drawer" choice.
        itm = New Infragistics.Win.ValueListItem
        itm.DisplayText = " "
        itm.DataValue = 0

        Me.cmbPettyCashDrawer.Items.Add(itm)
        If Globals.GlobalSettings.UserOptions.PettyCashDrawerID = itm.DataValue Then Me.cmbPettyCashDrawer.SelectedIndex = 0
        ' After the blank entry i is 1, the item count. From here i tracks the count, so the last
        ' added item is at i - 1.
        i += 1
        For Each p In oCashDrawers
            itm = New Infragistics.Win.ValueListItem
            itm.DisplayText = p.Name
            itm.DataValue = p.CashDrawerID
            ' The user's own drawer is skipped and i is left unchanged, so later indexes stay
            ' aligned with what was actually added.
            If itm.DataValue <> lngOriginalCashDrawer Then
                Me.cmbPettyCashDrawer.Items.Add(itm)
                i += 1
            End If
            ' This check also runs for a skipped drawer, but then i - 1 points at the previously
            ' added item. Example: blank, A(3), B(5), C(7) with the user's drawer 5 and petty cash
            ' 7: A goes to index 1, B is skipped, C goes to index 2, and 2 is selected.
            If itm.DataValue = Globals.GlobalSettings.UserOptions.PettyCashDrawerID Then Me.cmbPettyCashDrawer.SelectedIndex = i - 1
        Next
        If lngOriginalCashDrawer = Globals.GlobalSettings.UserOptions.PettyCashDrawerID Then Me.cmbPettyCashDrawer.SelectedIndex = 0
        ' Stores the petty cash setting read by the combo's Name in _tempLoadObject.
        Me._tempLoadObject = Globals.GlobalSettings.UserOptions.PettyCashDrawerID(Me.cmbPettyCashDrawer.Name)
    End Sub

    ''' <summary>
    ''' Fills _PropertyGroups with the active facility-provided property groups and lists them after
    ''' a "None" entry with value 0. The group equal to UserOptions.CreditCardStoragePropertyGroupID
    ''' is selected.
    ''' </summary>
    Private Sub LoadPropertyGroups()
        _PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.AllActiveFacilityProvided, 0)

        ' Items.Add(dataValue, displayText) puts 0 at index 0. No group ID is compared against 0
        ' here, so "None" is only selected if something else chooses it.
        cmbCCStorageGroup.Items.Add(0, "None")
        For Each oPropertyGroup As PropertyGroup In _PropertyGroups
            cmbCCStorageGroup.Items.Add(oPropertyGroup.PropertyGroupID, oPropertyGroup.GroupName)
            ' Count - 1 is the index of the item added on the line before. If several groups share
            ' the stored ID, the last one wins.
            If Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID = oPropertyGroup.PropertyGroupID Then cmbCCStorageGroup.SelectedIndex = cmbCCStorageGroup.Items.Count - 1
        Next

        ' Stores the credit card storage group setting read by the combo's Name in
        ' _tempLoadObject.
        Me._tempLoadObject = Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID(Me.cmbCCStorageGroup.Name)
    End Sub

    ''' <summary>
    ''' Copies each receipt, print and payroll setting into its control. Each value is read through
    ''' the indexed form keyed by the receiving control's Name, and the value goes straight into
    ''' Checked, Value or Text. Unlike the list methods, it does not touch _tempLoadObject.
    ''' </summary>
    Private Sub LoadReceiptPrintingOptions()
        Me.chkReceiptCurrentBalance.Checked = Globals.GlobalSettings.UserOptions.ReceiptCurrentBalance(Me.chkReceiptCurrentBalance.Name)
        Me.txtReportFooter.Text = Globals.GlobalSettings.UserOptions.PrintOptions.ReportFooterText(Me.txtReportFooter.Name)
        ' The footer size comes back in points and is converted with CType so it can be shown as
        ' text in the text box.
        Me.txtReportFooterSize.Text = CType(Globals.GlobalSettings.UserOptions.PrintOptions.ReportFooterSizeInPoints(Me.txtReportFooterSize.Name), String)
        Me.txtCustomHeaderImage.Text = Globals.GlobalSettings.UserOptions.ReportHeaderImagePath(Me.txtCustomHeaderImage.Name)
        Me.chkPrintSummaryReport.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintSummaryReport(Me.chkPrintSummaryReport.Name)
        Me.chkOpenRes.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintOpenResidentReceipt(Me.chkOpenRes.Name)
        ' Each copies counter takes its value directly from the setting, so the setting must fall
        ' within the range the numeric control accepts.
        Me.nmOpenRes.Value = Globals.GlobalSettings.UserOptions.PrintOptions.OpenResidentReceiptCopies(Me.nmOpenRes.Name)
        Me.chkReleaseRes.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintReleaseResidentReceipt(Me.chkReleaseRes.Name)
        Me.nmReleaseRes.Value = Globals.GlobalSettings.UserOptions.PrintOptions.ReleaseResidentReceiptCopies(Me.nmReleaseRes.Name)
        Me.chkMoneyReceiptRes.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintMoneyRcptResidentReceipt(Me.chkMoneyReceiptRes.Name)
        Me.nmMoneyReceiptRes.Value = Globals.GlobalSettings.UserOptions.PrintOptions.MoneyRcptResidentReceiptCopies(Me.nmMoneyReceiptRes.Name)
        Me.chkBillRes.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintBillResidentReceipt(Me.chkBillRes.Name)
        Me.nmBillRes.Value = Globals.GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies(Me.nmBillRes.Name)
        Me.chkBondRes.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintBondResidentReceipt(Me.chkBondRes.Name)
        Me.nmBondRes.Value = Globals.GlobalSettings.UserOptions.PrintOptions.BondResidentReceiptCopies(Me.nmBondRes.Name)
        Me.chkCheckRes.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintCheckResidentReceipt(Me.chkCheckRes.Name)
        Me.nmCheckRes.Value = Globals.GlobalSettings.UserOptions.PrintOptions.CheckResidentReceiptCopies(Me.nmCheckRes.Name)
        Me.chkVoidRes.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintVoidResidentReceipt(Me.chkVoidRes.Name)
        Me.nmVoidRes.Value = Globals.GlobalSettings.UserOptions.PrintOptions.VoidResidentReceiptCopies(Me.nmVoidRes.Name)
        Me.chkSavingXFERRes.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintSavingXFERResidentReceipt(Me.chkSavingXFERRes.Name)
        Me.nmSavingXFERRes.Value = Globals.GlobalSettings.UserOptions.PrintOptions.SavingXFERResidentReceiptCopies(Me.nmSavingXFERRes.Name)
        Me.chkOpenFund.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintOpenFundReceipt(Me.chkOpenFund.Name)
        Me.nmOpenFund.Value = Globals.GlobalSettings.UserOptions.PrintOptions.OpenFundReceiptCopies(Me.nmOpenFund.Name)
        Me.chkReleaseFund.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintReleaseFundReceipt(Me.chkReleaseFund.Name)
        Me.nmReleaseFund.Value = Globals.GlobalSettings.UserOptions.PrintOptions.ReleaseFundReceiptCopies(Me.nmReleaseFund.Name)
        Me.chkMoneyReceiptFund.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintMoneyRcptFundReceipt(Me.chkMoneyReceiptFund.Name)
        Me.nmMoneyReceiptFund.Value = Globals.GlobalSettings.UserOptions.PrintOptions.MoneyRcptFundReceiptCopies(Me.nmMoneyReceiptFund.Name)
        Me.chkBillFund.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintBillFundReceipt(Me.chkBillFund.Name)
        Me.nmBillFund.Value = Globals.GlobalSettings.UserOptions.PrintOptions.BillFundReceiptCopies(Me.nmBillFund.Name)
        Me.chkBondFund.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintBondFundReceipt(Me.chkBondFund.Name)
        Me.nmBondFund.Value = Globals.GlobalSettings.UserOptions.PrintOptions.BondFundReceiptCopies(Me.nmBondFund.Name)
        Me.chkCheckFund.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintCheckFundReceipt(Me.chkCheckFund.Name)
        Me.nmCheckFund.Value = Globals.GlobalSettings.UserOptions.PrintOptions.CheckFundReceiptCopies(Me.nmCheckFund.Name)
        Me.chkVoidFund.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintVoidFundReceipt(Me.chkVoidFund.Name)
        Me.nmVoidFund.Value = Globals.GlobalSettings.UserOptions.PrintOptions.VoidFundReceiptCopies(Me.nmVoidFund.Name)
        Me.chkDepositReceipt.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintDepositReceipt(Me.chkDepositReceipt.Name)
        Me.nmDepositReceipt.Value = Globals.GlobalSettings.UserOptions.PrintOptions.DepositReceiptCopies(Me.nmDepositReceipt.Name)
        Me.chkMoneyCountReceipt.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintMoneyCountReceipt(Me.chkMoneyCountReceipt.Name)
        Me.nmMoneyCountReceipt.Value = Globals.GlobalSettings.UserOptions.PrintOptions.MoneyCountReceiptCopies(Me.nmMoneyCountReceipt.Name)
        Me.chkWindowReceipt.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt(Me.chkWindowReceipt.Name)
        Me.nmWindowReceiptCount.Value = Globals.GlobalSettings.UserOptions.PrintOptions.WindowReceiptCopies(Me.nmWindowReceiptCount.Name)
        Me.chkKioskReceiptPrint.Checked = Globals.GlobalSettings.UserOptions.PrintOptions.KioskMoneyCountReceiptPrint(Me.chkKioskReceiptPrint.Name)
        Me.chkPrintReceiptAfterATMUnload.Checked = Globals.GlobalSettings.UserOptions.PrintATMCashTransactionOnUnload(Me.chkPrintReceiptAfterATMUnload.Name)
        Me.chkResidentPayrollReceipt.Checked = Globals.GlobalSettings.UserOptions.ResidentPayrollReceiptPrint(Me.chkResidentPayrollReceipt.Name)
        Me.nmMaxJobsPerInmate.Value = Globals.GlobalSettings.UserOptions.MaxJobsPerInmate(Me.nmMaxJobsPerInmate.Name)
        Me.chkRequirePayrollBeforeRelease.Checked = Globals.GlobalSettings.UserOptions.RequirePayrollBeforeRelease(Me.chkRequirePayrollBeforeRelease.Name)
        Me.chkEnableBarcodePayrollAssignment.Checked = Globals.GlobalSettings.UserOptions.JobAssignmentByBarcodeEnable(Me.chkEnableBarcodePayrollAssignment.Name)
        Me.nmOnsiteCommReceipts.Value = Globals.GlobalSettings.UserOptions.ImmediateOnsitePostingReceiptCopies(Me.nmOnsiteCommReceipts.Name)
        ' The check box is derived rather than stored: it is checked whenever the onsite posting
        ' copies setting is not 0. For example, 2 copies gives checked and 0 gives unchecked. This
        ' read uses the plain property rather than the Name-keyed form used on the line above.
        Me.chkOnsiteCommReceipts.Checked = Globals.GlobalSettings.UserOptions.ImmediateOnsitePostingReceiptCopies <> 0
    End Sub
End Class
