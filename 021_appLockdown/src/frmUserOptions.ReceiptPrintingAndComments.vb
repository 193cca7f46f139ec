' Copies the receipt-printing and transaction-comment controls of the user options form into
' GlobalSettings.UserOptions, and fills the comment controls back from those settings. Save
' routines write each value with no validation other than the conversions on the footer size and
' the medical-savings rule, so stored options always match what the controls held when saving ran.
' The remaining handlers hand off to other screens (check designer, period close, cash drawer
' editor) or drive the scan manager. The scan handlers share session state, setting an in-progress
' flag before calling it. The min-balance release combo is rebuilt from scratch each time its
' display routine runs.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports libLockdown.Options
Imports libLockdown.BLL
Imports libLockdown.DAL
Imports libLockdown.DTO
Imports libLockdown.Enums
Imports libLockdown.Globals
Imports Infragistics.Win

Imports libLockdown

Partial Public Class frmUserOptions
    Inherits Form

#Region "Receipt Printing"

    ''' <summary>
    ''' Writes each receipt option straight from its control into GlobalSettings.UserOptions or its
    ''' PrintOptions, one check box plus copy-count control per receipt type, with no cross-checks
    ''' between a flag and its count.
    ''' </summary>
    Private Sub SaveReceiptPrintingOptions()
        GlobalSettings.UserOptions.ReceiptCurrentBalance = chkReceiptCurrentBalance.Checked
        GlobalSettings.UserOptions.PrintOptions.ReportFooterText = txtReportFooter.Text

        GlobalSettings.UserOptions.ReportHeaderImagePath = txtCustomHeaderImage.Text

        ' CDec raises an exception when the footer size box is empty or not a number, so the box
        ' must hold a decimal before this routine runs; for example "8.5" is stored as 8.5.
        GlobalSettings.UserOptions.PrintOptions.ReportFooterSizeInPoints = CDec(txtReportFooterSize.Text)

        GlobalSettings.UserOptions.PrintOptions.PrintSummaryReport = chkPrintSummaryReport.Checked

        GlobalSettings.UserOptions.PrintOptions.PrintOpenResidentReceipt = chkOpenRes.Checked
        GlobalSettings.UserOptions.PrintOptions.OpenResidentReceiptCopies = nmOpenRes.Value

        GlobalSettings.UserOptions.PrintOptions.PrintReleaseResidentReceipt = chkReleaseRes.Checked
        GlobalSettings.UserOptions.PrintOptions.ReleaseResidentReceiptCopies = nmReleaseRes.Value

        GlobalSettings.UserOptions.PrintOptions.PrintMoneyRcptResidentReceipt = chkMoneyReceiptRes.Checked
        GlobalSettings.UserOptions.PrintOptions.MoneyRcptResidentReceiptCopies = nmMoneyReceiptRes.Value

        GlobalSettings.UserOptions.PrintOptions.PrintBillResidentReceipt = chkBillRes.Checked
        GlobalSettings.UserOptions.PrintOptions.BillResidentReceiptCopies = nmBillRes.Value

        GlobalSettings.UserOptions.PrintOptions.PrintBondResidentReceipt = chkBondRes.Checked
        GlobalSettings.UserOptions.PrintOptions.BondResidentReceiptCopies = nmBondRes.Value

        GlobalSettings.UserOptions.PrintOptions.PrintCheckResidentReceipt = chkCheckRes.Checked
        GlobalSettings.UserOptions.PrintOptions.CheckResidentReceiptCopies = nmCheckRes.Value

        GlobalSettings.UserOptions.PrintOptions.PrintVoidResidentReceipt = chkVoidRes.Checked
        GlobalSettings.UserOptions.PrintOptions.VoidResidentReceiptCopies = nmVoidRes.Value

        GlobalSettings.UserOptions.PrintOptions.PrintSavingXFERResidentReceipt = chkSavingXFERRes.Checked
        GlobalSettings.UserOptions.PrintOptions.SavingXFERResidentReceiptCopies = nmSavingXFERRes.Value

        GlobalSettings.UserOptions.PrintOptions.PrintOpenFundReceipt = chkOpenFund.Checked
        GlobalSettings.UserOptions.PrintOptions.OpenFundReceiptCopies = nmOpenFund.Value

        GlobalSettings.UserOptions.PrintOptions.PrintReleaseFundReceipt = chkReleaseFund.Checked
        GlobalSettings.UserOptions.PrintOptions.ReleaseFundReceiptCopies = nmReleaseFund.Value

        GlobalSettings.UserOptions.PrintOptions.PrintMoneyRcptFundReceipt = chkMoneyReceiptFund.Checked
        GlobalSettings.UserOptions.PrintOptions.MoneyRcptFundReceiptCopies = nmMoneyReceiptFund.Value

        GlobalSettings.UserOptions.PrintOptions.PrintBillFundReceipt = chkBillFund.Checked
        GlobalSettings.UserOptions.PrintOptions.BillFundReceiptCopies = nmBillFund.Value

        GlobalSettings.UserOptions.PrintOptions.PrintBondFundReceipt = chkBondFund.Checked
        GlobalSettings.UserOptions.PrintOptions.BondFundReceiptCopies = nmBondFund.Value

        GlobalSettings.UserOptions.PrintOptions.PrintCheckFundReceipt = chkCheckFund.Checked
        GlobalSettings.UserOptions.PrintOptions.CheckFundReceiptCopies = nmCheckFund.Value

        GlobalSettings.UserOptions.PrintOptions.PrintVoidFundReceipt = chkVoidFund.Checked
        GlobalSettings.UserOptions.PrintOptions.VoidFundReceiptCopies = nmVoidFund.Value

        GlobalSettings.UserOptions.PrintOptions.PrintDepositReceipt = chkDepositReceipt.Checked
        GlobalSettings.UserOptions.PrintOptions.DepositReceiptCopies = nmDepositReceipt.Value

        GlobalSettings.UserOptions.PrintOptions.PrintMoneyCountReceipt = chkMoneyCountReceipt.Checked
        GlobalSettings.UserOptions.PrintOptions.MoneyCountReceiptCopies = nmMoneyCountReceipt.Value

        GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt = chkWindowReceipt.Checked
        GlobalSettings.UserOptions.PrintOptions.WindowReceiptCopies = nmWindowReceiptCount.Value

        GlobalSettings.UserOptions.PrintOptions.KioskMoneyCountReceiptPrint = chkKioskReceiptPrint.Checked

        ' The onsite posting copy count doubles as the on/off switch: with the check box cleared
        ' the stored count is 0 whatever the numeric control shows, so a control value of 3 with
        ' the box unchecked saves 0.
        If Not chkOnsiteCommReceipts.Checked Then
            GlobalSettings.UserOptions.ImmediateOnsitePostingReceiptCopies = 0
        Else
            GlobalSettings.UserOptions.ImmediateOnsitePostingReceiptCopies = nmOnsiteCommReceipts.Value
        End If

        GlobalSettings.UserOptions.ShowSpendingBalanceOnBalanceDetailsReport = chkDisplaySpendableBalanceonResidentBalanceDetails.Checked

        GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports = chkSubheaderOnPage2.Checked
        GlobalSettings.UserOptions.ShowSubmitLineOnAuthForms = chkShowSubmitLineOnAuthForms.Checked
        GlobalSettings.UserOptions.ShowValueOnPropertyReceipts = chkShowValueOnPropertyReceipts.Checked

        GlobalSettings.UserOptions.UsePrintingLock = chkUsePrintingLock.Checked
        GlobalSettings.UserOptions.PrintingLogging = chkPrintLogging.Checked

        'ReplaceVolWithMedSavings
        If GlobalSettings.UserOptions.MedicalSavingsEnabled Then

            GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports = chkReplaceVolWithMedSavings.Checked
        Else
            GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports = False
            ' Clearing the check box as well keeps the control in step with the stored False, so
            ' the form does not show a setting that was not saved.
            Me.chkReplaceVolWithMedSavings.Checked = False
        End If

        GlobalSettings.UserOptions.DOCNumberOnCollectionsReport = chkDOCOnResidentCollections.Checked
    End Sub
#End Region

#Region "Transaction Comment Stuff"

    ''' <summary>
    ''' Fills the thirteen comment check-box and text-box pairs from UserOptions, reading each
    ''' property with the control's Name as its argument; SaveTransactionCommentOptions writes the
    ''' same thirteen pairs back, so a pair added to one routine must be added to the other.
    ''' </summary>
    Private Sub LoadTransactionCommentOptions()
        chkCashComment.Checked = GlobalSettings.UserOptions.TransAddCashCommentRequired(Me.chkCashComment.Name)
        txtCashComment.Text = GlobalSettings.UserOptions.TransAddCashComment(Me.txtCashComment.Name)


        Me.chkCheckReceiptComment.Checked = GlobalSettings.UserOptions.TransAddCheckCommentRequired(Me.chkCheckReceiptComment.Name)
        Me.txtCheckReceiptComment.Text = GlobalSettings.UserOptions.TransAddCheckComment(Me.txtCheckReceiptComment.Name)


        Me.chkMOReceiptComment.Checked = GlobalSettings.UserOptions.TransAddMOCommentRequired(Me.chkMOReceiptComment.Name)
        Me.txtMOReceiptComment.Text = GlobalSettings.UserOptions.TransAddMOComment(Me.txtMOReceiptComment.Name)


        Me.chkCashDisbComment.Checked = GlobalSettings.UserOptions.TransCashDisburseCommentRequired(Me.chkCashDisbComment.Name)
        Me.txtCashDisbComment.Text = GlobalSettings.UserOptions.TransCashDisburseComment(Me.txtCashDisbComment.Name)


        Me.chkBillingComment.Checked = GlobalSettings.UserOptions.TransBillCommentRequired(Me.chkBillingComment.Name)
        Me.txtBillingComment.Text = GlobalSettings.UserOptions.TransBillComment(Me.txtBillingComment.Name)


        Me.chkCheckComment.Checked = GlobalSettings.UserOptions.TransCheckCommentRequired(Me.chkCheckComment.Name)
        Me.txtCheckComment.Text = GlobalSettings.UserOptions.TransCheckComment(Me.txtCheckComment.Name)


        Me.chkReleaseComment.Checked = GlobalSettings.UserOptions.TransReleaseCommentRequired(Me.chkReleaseComment.Name)
        Me.txtReleaseComment.Text = GlobalSettings.UserOptions.TransReleaseComment(Me.txtReleaseComment.Name)


        Me.chkMoneyCountComment.Checked = GlobalSettings.UserOptions.TransMoneyCountCommentRequired(Me.chkMoneyCountComment.Name)
        Me.txtMoneyCountComment.Text = GlobalSettings.UserOptions.TransMoneyCountComment(Me.txtMoneyCountComment.Name)


        Me.chkDepositComment.Checked = GlobalSettings.UserOptions.TransDepositCommentRequired(Me.chkDepositComment.Name)
        Me.txtDepositComment.Text = GlobalSettings.UserOptions.TransDepositComment(Me.txtDepositComment.Name)


        Me.chkFixComment.Checked = GlobalSettings.UserOptions.TransFixCommentRequired(Me.chkFixComment.Name)
        Me.txtFixComment.Text = GlobalSettings.UserOptions.TransFixComment(Me.txtFixComment.Name)


        Me.chkSweepComment.Checked = GlobalSettings.UserOptions.TransSweepCommentRequired(Me.chkSweepComment.Name)
        Me.txtSweepComment.Text = GlobalSettings.UserOptions.TransSweepComment(Me.txtSweepComment.Name)

        Me.chkCCComment.Checked = GlobalSettings.UserOptions.TransAddCCCommentRequired(Me.chkCCComment.Name)
        Me.txtCCComment.Text = GlobalSettings.UserOptions.TransAddCCComment(Me.txtCCComment.Name)

        ' The invoice pair maps to the PO comment properties, not to a Trans property like the
        ' other pairs.
        Me.chkInvoiceComment.Checked = GlobalSettings.UserOptions.POCommentEnabled(Me.chkInvoiceComment.Name)
        Me.txtInvoiceComment.Text = GlobalSettings.UserOptions.POComment(Me.txtInvoiceComment.Name)

    End Sub

    ''' <summary>
    ''' Mirror of LoadTransactionCommentOptions: each pair's check box sets the Required (or
    ''' Enabled) flag and its text box sets the comment text, with no check that required comments
    ''' have text.
    ''' </summary>
    Private Sub SaveTransactionCommentOptions()
        GlobalSettings.UserOptions.TransAddCashCommentRequired = Me.chkCashComment.Checked
        GlobalSettings.UserOptions.TransAddCashComment = Me.txtCashComment.Text

        GlobalSettings.UserOptions.TransAddCheckCommentRequired = Me.chkCheckReceiptComment.Checked
        GlobalSettings.UserOptions.TransAddCheckComment = Me.txtCheckReceiptComment.Text

        GlobalSettings.UserOptions.TransAddMOCommentRequired = Me.chkMOReceiptComment.Checked
        GlobalSettings.UserOptions.TransAddMOComment = Me.txtMOReceiptComment.Text

        GlobalSettings.UserOptions.TransCashDisburseCommentRequired = Me.chkCashDisbComment.Checked
        GlobalSettings.UserOptions.TransCashDisburseComment = Me.txtCashDisbComment.Text

        GlobalSettings.UserOptions.TransBillCommentRequired = Me.chkBillingComment.Checked
        GlobalSettings.UserOptions.TransBillComment = Me.txtBillingComment.Text

        GlobalSettings.UserOptions.TransCheckCommentRequired = Me.chkCheckComment.Checked
        GlobalSettings.UserOptions.TransCheckComment = Me.txtCheckComment.Text

        GlobalSettings.UserOptions.TransReleaseCommentRequired = Me.chkReleaseComment.Checked
        GlobalSettings.UserOptions.TransReleaseComment = Me.txtReleaseComment.Text

        GlobalSettings.UserOptions.TransMoneyCountCommentRequired = Me.chkMoneyCountComment.Checked
        GlobalSettings.UserOptions.TransMoneyCountComment = Me.txtMoneyCountComment.Text

        GlobalSettings.UserOptions.TransDepositCommentRequired = Me.chkDepositComment.Checked
        GlobalSettings.UserOptions.TransDepositComment = Me.txtDepositComment.Text

        GlobalSettings.UserOptions.TransFixCommentRequired = Me.chkFixComment.Checked
        GlobalSettings.UserOptions.TransFixComment = Me.txtFixComment.Text

        GlobalSettings.UserOptions.TransSweepCommentRequired = Me.chkSweepComment.Checked
        GlobalSettings.UserOptions.TransSweepComment = Me.txtSweepComment.Text


        GlobalSettings.UserOptions.TransAddCCCommentRequired = Me.chkCCComment.Checked
        GlobalSettings.UserOptions.TransAddCCComment = Me.txtCCComment.Text

        GlobalSettings.UserOptions.POCommentEnabled = Me.chkInvoiceComment.Checked
        GlobalSettings.UserOptions.POComment = Me.txtInvoiceComment.Text
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the release combo from empty and selects the entry matching the stored
    ''' LessThanMinBalanceRelease value, so it can be called repeatedly without duplicating items.
    ''' </summary>
    Private Sub DisplayLessThanMinBalanceRelease()
        Dim a As ValueListItem
        ' Clearing first means the items are always added at positions 0, 1, 2 and optionally 3,
        ' which the hard-coded SelectedIndex values below depend on.
        cmbLessthanMinBalanceRelease.Clear()


        a = New ValueListItem
        a.DisplayText = "None"
        a.DataValue = frmResRelease.LessThanMinBalanceReleaseEnum.None
        cmbLessthanMinBalanceRelease.Items.Add(a)
        ' Each SelectedIndex literal must equal the item's insertion position; adding or
        ' reordering an item requires updating these numbers, e.g. a new entry before Cash would
        ' make index 1 select the wrong item.
        If a.DataValue = GlobalSettings.UserOptions.LessThanMinBalanceRelease Then
            Me.cmbLessthanMinBalanceRelease.SelectedIndex = 0
        End If

        a = New ValueListItem
        a.DisplayText = "Cash"
        a.DataValue = frmResRelease.LessThanMinBalanceReleaseEnum.Cash
        cmbLessthanMinBalanceRelease.Items.Add(a)
        If a.DataValue = GlobalSettings.UserOptions.LessThanMinBalanceRelease Then
            Me.cmbLessthanMinBalanceRelease.SelectedIndex = 1
        End If

        a = New ValueListItem
        a.DisplayText = "Donate"
        a.DataValue = frmResRelease.LessThanMinBalanceReleaseEnum.Donate
        cmbLessthanMinBalanceRelease.Items.Add(a)
        If a.DataValue = GlobalSettings.UserOptions.LessThanMinBalanceRelease Then
            Me.cmbLessthanMinBalanceRelease.SelectedIndex = 2
        End If
        ' Debit is offered only while debit cards are enabled; if the stored value is Debit with
        ' debit cards disabled, no branch sets a selection.
        If GlobalSettings.UserOptions.DebitCardsEnabled Then
            a = New ValueListItem
            a.DisplayText = "Debit"
            a.DataValue = frmResRelease.LessThanMinBalanceReleaseEnum.Debit
            cmbLessthanMinBalanceRelease.Items.Add(a)
            If a.DataValue = GlobalSettings.UserOptions.LessThanMinBalanceRelease Then
                Me.cmbLessthanMinBalanceRelease.SelectedIndex = 3
            End If
        End If
        ' Reads the stored release value again, this time with the combo's Name as argument, and
        ' keeps it in _tempLoadObject.
        Me._tempLoadObject = GlobalSettings.UserOptions.LessThanMinBalanceRelease(Me.cmbLessthanMinBalanceRelease.Name)
    End Sub

    ''' <summary>
    ''' Only Yes switches to the check designer; No and Cancel both leave the options form open with
    ''' its edits intact.
    ''' </summary>
    Private Sub cmdCheckDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckDesign.Click
        Dim lTest As MsgBoxResult
        lTest = MsgBox("This will close the options window and open the check designer screen.  " & _
                        "Any changes to the options will be lost." & vbNewLine & vbNewLine & _
                        "Are you sure?", MsgBoxStyle.YesNoCancel)
        If lTest = MsgBoxResult.Yes Then
            Dim mainGlobals As New TFGlobals
            ' The designer screen is shown before this form closes, and nothing is saved first,
            ' which is what the prompt warns about.
            mainGlobals.MainForm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CheckDesigner, True)
            CloseForm()
        End If

    End Sub

    ''' <summary>
    ''' Prepares scanning with the main form, marks a scan as in progress using the flag that
    ''' matches the session's mode, then runs the scan manager's diagnostics with diagnostic mode on
    ''' against COM1.
    ''' </summary>
    Private Sub cmdDiagnose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDiagnose.Click
        Dim lRc As Integer = 0

        Dim mainGlobals As New TFGlobals
        ScanStartup(mainGlobals.MainForm)
        lRc = 2
        ' The flag is raised before Diagnose is called; which flag depends on
        ' mySession.Synchronous, so code that checks for an active scan has to look at both.
        If mySession.Synchronous Then
            SynchronousScanningInProgress = True
        Else
            AsyncScanningInProgress = True
        End If
        myScanMgr.Diagnose(ScanToolsPlusLink.L_DIAGMODE_ENUM.L_DIAGMODE_ON, ScanToolsPlusLink.L_PORT_ENUM.L_PORT_COM1)
    End Sub

    ''' <summary>
    ''' Pushes the stacker and transport-printer check boxes into UserOptions before
    ''' auto-configuring, so those settings are updated even if the options form is later closed
    ''' without saving.
    ''' </summary>
    Private Sub cmdScanConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScanConfigure.Click
        Dim lRc As Integer
        Dim mainGlobals As New TFGlobals

        ScanStartup(mainGlobals.MainForm)

        'scanning options
        GlobalSettings.UserOptions.ScanSelectStacker = chkScanSelectStacker.Checked
        GlobalSettings.UserOptions.ScannerHasTransportPrinter = chkhasTransportPrinter.Checked

        lRc = 2

        If mySession.Synchronous Then
            SynchronousScanningInProgress = True
        Else
            AsyncScanningInProgress = True
        End If
        ' The port comes from the selected combo item's DataValue, so a port must be selected
        ' before pressing Configure; with no selection SelectedItem has no value to read.
        myScanMgr.AutoConfigure(cmbScanPort.SelectedItem.DataValue)
        ' The success message is shown as soon as AutoConfigure returns; its outcome is not
        ' examined here.
        MsgBox("Scanner successfully configured.")
    End Sub

    ''' <summary>
    ''' A click that clears the scan-enabled box is undone: the user gets instructions and the box
    ''' is set back to checked, so this handler never leaves it unchecked.
    ''' </summary>
    Private Sub chkScanEnabled_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkScanEnabled.Click
        If Not chkScanEnabled.Checked Then
            MsgBox("Select the scanner port and select stacker configuration and press the Configure button to prepare the scanner for use.")
            chkScanEnabled.Checked = True
            Return
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a background image, starting in the Backgrounds folder under the
    ''' application's startup path; an empty result leaves the current filename unchanged.
    ''' </summary>
    Private Sub cmdMainImageSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMainImageSelect.Click
        Dim newImage As String
        newImage = OpenFileDialogPath("Select the background you wish to use.", Application.StartupPath & "\Backgrounds")
        If newImage <> "" Then
            txtMainImageFilename.Text = newImage
        End If

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the cash drawer editor closes, so DisplayCashDrawers then reloads
    ''' the list with whatever the editor changed.
    ''' </summary>
    Private Sub lblCashDrawerEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCashDrawerEdit.Click
        Dim newForm As frmCashDrawerEdit
        newForm = New frmCashDrawerEdit
        newForm.ShowDialog()
        DisplayCashDrawers()
    End Sub

    ''' <summary>
    ''' Requires two confirmations: any answer but Yes to the warning about the irreversible period
    ''' close ends the routine, and only Yes to the second prompt opens the period close screen.
    ''' </summary>
    Private Sub cmdClosePeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lTest As MsgBoxResult
        lTest = MsgBox("Closing the accounting period is a very serious operation which cannot be reversed.  " & _
                        "It will update many accounts and lock the financial records for the closed period.  " & _
                        "Are you sure you want to do this?", MsgBoxStyle.YesNoCancel)
        If lTest <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        lTest = MsgBox("This will close the options window and open the period close screen.  " & _
                        "Any changes to the options will be lost." & vbNewLine & vbNewLine & _
                        "Are you sure?", MsgBoxStyle.YesNoCancel)
        If lTest = MsgBoxResult.Yes Then
            Dim mainGlobals As New TFGlobals
            ' As with the check designer, the target screen is shown before this form closes, and
            ' unsaved option changes are discarded.
            mainGlobals.MainForm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PeriodClose, True)
            CloseForm()
        End If

    End Sub

End Class
