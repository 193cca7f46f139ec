' Routes explorer-bar item clicks either to screens on the display stack or to modal transaction
' dialogs, and drives the status-bar progress panel for the import objects that raise progress
' events. Each dialog method follows one order: DisplayFade closes top-only screens and may cover
' the form, the dialog is built and given its settings and entity, it is shown modally over this
' form, it is disposed, and RemoveFade hides the cover. Several dialogs live in shared fields
' (_AddForm, _CheckForm, _BillForm, _BillComboForm), and each call replaces the one held there.
' Overloads of InmateAdd, InmateBill, ResidentReleaseDisburse and ShowFixScreen fill in defaults
' and pass on to a fuller version. Most methods that do work themselves wrap it in a Try that
' drops any exception, so a failure ends the action without a message; ViewReport instead shows
' and logs it.
Imports libLockdown
Imports libLockdown.Globals
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports ActiveReportsNet
Imports libLockdown.Transaction
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Security.Cryptography
Imports Infragistics.Win.UltraWinTabControl
Imports System.ServiceProcess
Imports libDebitCards
Imports Infragistics.Documents.Excel
Imports System.Text.RegularExpressions
Imports System.Security.Permissions
Imports Infragistics.Excel
Imports Microsoft.Win32
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Properties "

#End Region

#Region " Form Management "

    ''' <summary>
    ''' Keys are matched exactly, case and spaces included, against each item's Key, and a key with
    ''' no Case does nothing. Screens open through DisplayStack.ShowScreen with True, while money
    ''' tasks open modal dialogs through the methods below. Any exception from a screen or dialog is
    ''' caught and dropped here.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            Select Case e.Item.Key
                Case "EditInmate"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentEdit, True)
                Case "ResidentHousing"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentHousing, True)
                Case "InmateTransfer"

                Case "Edit Orders"
                    ShowOrderEditScreen()
                Case "Credit Orders"
                    ShowOrderCreditScreen()
                Case "Invoice Reports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InvoicePrinting, True)
                Case "Cash Drawer"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CashDrawer, True)
                Case "Checkbook"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CheckRegister, True)
                Case "Receive Money"
                    ' Opens the add dialog with no entity and no bills to pay off. Hold funds are
                    ' disabled exactly when the hold-interface option is off: option False gives
                    ' DisableHoldFunds True.
                    InmateAdd(Nothing, False, Nothing, False, False, Not GlobalSettings.UserOptions.EnableHoldInterface(), frmAdd.PaymentTasks.Deposit)
                Case "Receive And Bill"
                    ' Same as Receive Money, but through the nine-argument overload with
                    ' ReceiveAndBill True. KioskEntry stays False, and the chain then adds
                    ' PreBooking Nothing and AllowManualMoneyInput True.
                    InmateAdd(Nothing, False, Nothing, False, False, Not GlobalSettings.UserOptions.EnableHoldInterface(), frmAdd.PaymentTasks.Deposit, False, True)
                Case "Write Checks"
                    InmateCheck(Nothing, False)
                Case "Billing"
                    InmateBill(Nothing, False)
                Case "Fix Mistakes"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.VoidTransaction, True)
                Case "Resident Reports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentBalancePrinting, True)
                Case "Menus"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.MenuPrint, True)

                Case "Make Deposit"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Deposit, True)

                Case "Products"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Products, True)
                Case "INVVendors"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Vendors, True)
                Case "INVPurchase"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PurchaseOrderEdit, True)
                Case "INVReceive"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.PurchaseOrder, True)
                Case "InventoryReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventoryPrinting, True)
                Case "InventoryAdjust"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.InventoryAdjustments, True)

                Case "INVSites"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Customers, True)
                Case "INVSitePrices"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CustomerPrices, True)
                Case "INVSiteOrders"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CustomerOrders, True)
                Case "INVSiteReports"
                    DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CustomerInvoices, True)

                Case "PreBooking"
                    ' Shown modally with no owner and no fade, unlike the transaction dialogs
                    ' below.
                    Dim f As New frmPreBookingMerge
                    f.ShowDialog()

            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The edit and credit entries both use the ResidentOrders screen kind, so each closes that
    ''' kind before showing it. The edit view is shown with True and leaves IsCredit alone.
    ''' </summary>
    Sub ShowOrderEditScreen()
        DisplayStack.CloseScreen(DisplayStack.DisplayScreenEnum.ResidentOrders, False)
        _ucResidentOrders = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentOrders, True)
    End Sub

    ''' <summary>
    ''' Shown with False and then started by hand. The query box is focused last, after Start, so
    ''' typing goes straight into it.
    ''' </summary>
    Sub ShowSQLBrowseScreen()
        DisplayStack.CloseScreen(DisplayStack.DisplayScreenEnum.SQLBrowser, False)
        _ucSQLBrowser = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.SQLBrowser, False)
        _ucSQLBrowser.Start()
        _ucSQLBrowser.txtQuery.Focus()
    End Sub

    Sub ShowOrderCreditScreen()
        Try

            DisplayStack.CloseScreen(DisplayStack.DisplayScreenEnum.ResidentOrders, False)
            _ucResidentCredits = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentOrders, False)

            ' IsCredit is set before Start is called, so the screen starts already in credit mode.
            _ucResidentCredits.IsCredit = True
            _ucResidentCredits.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps one group open: when a group expands, every other group whose Key differs is
    ''' collapsed. A group that shares the expanded group's Key stays as it is.
    ''' </summary>
    Private Sub UltraExplorerBar1_GroupExpanded(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) Handles UltraExplorerBar1.GroupExpanded
        Try
            For Each g As UltraExplorerBarGroup In UltraExplorerBar1.Groups
                If g.Key <> e.Group.Key Then
                    g.Expanded = False
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Readies the "Progress" status panel for a long task: wait cursor, panel shown, value and
    ''' minimum reset to 0, label on. Me.Refresh repaints at once, so the panel is drawn before the
    ''' caller goes on.
    ''' </summary>
    Private Sub ShowProgressBar()
        Try
            Cursor.Current = Cursors.WaitCursor
            UltraStatusBar1.Panels("Progress").Visible = True
            UltraStatusBar1.Panels("Progress").ProgressBarInfo.Value = 0
            UltraStatusBar1.Panels("Progress").ProgressBarInfo.Minimum = 0
            UltraStatusBar1.Panels("Progress").ProgressBarInfo.ShowLabel = True
            Me.Refresh()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Undoes ShowProgressBar by hiding the panel and restoring the default cursor. Value and
    ''' maximum are left as they are.
    ''' </summary>
    Sub HideProgressBar()
        Try
            UltraStatusBar1.Panels("Progress").Visible = False
            Cursor.Current = Cursors.Default
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves every object listed in Handles, so they all share one "Progress" panel,
    ''' and the latest MaximumChanged sets the scale for all later updates. Besides showing the
    ''' panel, it switches off events through both the status bar's event manager and the one
    ''' reached through its StatusBar property.
    ''' </summary>
    Private Sub _WITS_MaximumChanged(ByVal Max As Long) Handles _WITS.MaximumChanged, _SyrevelImport.MaximumChanged, _NetDataImport.MaximumChanged, _JalvevoLANDAVELImport.MaximumChanged, _GoldenEagleImport.MaximumChanged, _OdysseyImport.MaximumChanged, _WiseImport.MaximumChanged, _PrinebexImport.MaximumChanged, _SelridexImport.MaximumChanged, _LANDAVELImport.MaximumChanged, _TFProductImport.MaximumChanged, _VendorProductImport.MaximumChanged, _PriceListImport.MaximumChanged, _TFProductImportTC.MaximumChanged, _TFPreorderImport.MaximumChanged, _TFScanTestIO.MaximumChanged, _TCImport.MaximumChanged, _CalrevelImport.MaximumChanged, _TFUserIO.MaximumChanged
        Try
            UltraStatusBar1.Panels("Progress").ProgressBarInfo.Maximum = Max
            UltraStatusBar1.Panels("Progress").Visible = True
            UltraStatusBar1.Panels("Progress").ProgressBarInfo.ShowLabel = True
            UltraStatusBar1.EventManager.AllEventsEnabled = False
            UltraStatusBar1.EventManager.StatusBar.EventManager.AllEventsEnabled = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Moves the bar to Value and repaints the status bar at once, so progress shows even while the
    ''' caller keeps working.
    ''' </summary>
    Private Sub _WITS_ProgressUpdate(ByVal Value As Long) Handles _WITS.ProgressUpdate, _SyrevelImport.ProgressUpdate, _NetDataImport.ProgressUpdate, _JalvevoLANDAVELImport.ProgressUpdate, _GoldenEagleImport.ProgressUpdate, _OdysseyImport.ProgressUpdate, _WiseImport.ProgressUpdate, _PrinebexImport.ProgressUpdate, _SelridexImport.ProgressUpdate, _LANDAVELImport.ProgressUpdate, _TFProductImport.ProgressUpdate, _VendorProductImport.ProgressUpdate, _PriceListImport.ProgressUpdate, _TFProductImportTC.ProgressUpdate, _TFPreorderImport.ProgressUpdate, _TFScanTestIO.ProgressUpdate, _TCImport.ProgressUpdate, _CalrevelImport.ProgressUpdate, _TFUserIO.ProgressUpdate
        Try
            UltraStatusBar1.Panels("Progress").ProgressBarInfo.Value = Value
            UltraStatusBar1.Refresh()
            ' The panel hides one step before the maximum. With Maximum 100, a Value of 99 or 100
            ' hides it, while 98 leaves it shown.
            If Value >= UltraStatusBar1.Panels("Progress").ProgressBarInfo.Maximum - 1 Then UltraStatusBar1.Panels("Progress").Visible = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _QuickBooksImport_ResidentsNotFound(ByVal ResidentList As ArrayList) Handles _QuickBooksImport.ResidentsNotFound
        ' Lists each unmatched name reported by the import on its own line, joined with CR-LF, in
        ' one message box.
        MessageBox.Show("These QuickBooks residents were not found:" & vbCrLf & String.Join(vbCrLf, ResidentList.ToArray()), "Residents Not Found")
    End Sub

    ''' <summary>
    ''' Closes top-only screens first, then lays the fade form exactly over this form's location and
    ''' size. The fade is shown only when DisplayTransactionFade returns True; otherwise the screens
    ''' are still closed and nothing covers the form.
    ''' </summary>
    Sub DisplayFade()
        Try
            Me.DisplayStack.CloseTopOnlyScreens()
            _frmFade.Location = Me.Location
            _frmFade.Size = Me.Size
            If GlobalSettings.UserOptions.DisplayTransactionFade() = True Then _frmFade.Show()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Hides the fade form whether or not DisplayFade showed it, so callers can pair the two calls
    ''' without checking the option.
    ''' </summary>
    Sub RemoveFade()
        Try
            _frmFade.Hide()
        Catch

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Follows the fade, modal dialog, dispose, unfade order shared by the dialog methods here. The
    ''' dialog is held in a local variable, not in a field.
    ''' </summary>
    Sub NonresidentBond()
        Try
            DisplayFade()
            Dim bondform As New frmNonResidentBondPayment
            ' Centers the dialog on this form: X = Location.X + Width/2 - dialog Width/2. For
            ' example, a form at 100 with width 800 and a dialog 400 wide gives 100 + 400 - 200 =
            ' 300, and Y is worked out the same way. The / gives a Double, which is converted back
            ' to Integer for Point.
            bondform.Location = New Point(Location.X + (Me.Width / 2) - (bondform.Width / 2), Location.Y + (Me.Height / 2) - (bondform.Height / 2))
            ' Whether the dialog stays above other windows comes from the user option.
            bondform.TopMost = GlobalSettings.UserOptions.DisplayTransactionEntryTopMost()
            bondform.ShowDialog(Me)
            bondform.Dispose()
            RemoveFade()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the add dialog without any of the settings InmateAdd applies, so every frmAdd property
    ''' keeps its default.
    ''' </summary>
    Sub FundAdd()
        Try
            DisplayFade()
            Me._AddForm = New frmAdd
            Me._AddForm.Location = New Point(Me.Location.X + (Me.Width / 2) - (Me._AddForm.Width / 2), Me.Location.Y + (Me.Height / 2) - (Me._AddForm.Height / 2))
            Me._AddForm.ShowDialog(Me)
            ' Disposed here, as the bond form above: under Mono a dialog left to the finalizer
            ' takes down the program when it showed a message box (the box stays owned by it).
            Me._AddForm.Dispose()
            Me.RemoveFade()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shortest overload: sets KioskEntry to False and passes on to the eight-argument version.
    ''' </summary>
    Sub InmateAdd(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean, ByVal PayOffBillIDs As Long(), ByVal ShowDepositorEntry As Boolean, ByVal DisableCashDrawerFee As Boolean, ByVal DisableHoldFunds As Boolean, ByVal Type As frmAdd.PaymentTasks)
        InmateAdd(Inmate, SingleEntry, PayOffBillIDs, ShowDepositorEntry, DisableCashDrawerFee, DisableHoldFunds, Type, False)
    End Sub
    ''' <summary>
    ''' Sets ReceiveAndBill to False and passes on.
    ''' </summary>
    Sub InmateAdd(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean, ByVal PayOffBillIDs As Long(), ByVal ShowDepositorEntry As Boolean, ByVal DisableCashDrawerFee As Boolean, ByVal DisableHoldFunds As Boolean, ByVal Type As frmAdd.PaymentTasks, ByVal KioskEntry As Boolean)
        InmateAdd(Inmate, SingleEntry, PayOffBillIDs, ShowDepositorEntry, DisableCashDrawerFee, DisableHoldFunds, Type, KioskEntry, False)
    End Sub
    ''' <summary>
    ''' Sets PreBooking to Nothing and AllowManualMoneyInput to True, reaching the version that does
    ''' the work.
    ''' </summary>
    Sub InmateAdd(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean, ByVal PayOffBillIDs As Long(), ByVal ShowDepositorEntry As Boolean, ByVal DisableCashDrawerFee As Boolean, ByVal DisableHoldFunds As Boolean, ByVal Type As frmAdd.PaymentTasks, ByVal KioskEntry As Boolean, ByVal ReceiveAndBill As Boolean)
        InmateAdd(Inmate, SingleEntry, PayOffBillIDs, ShowDepositorEntry, DisableCashDrawerFee, DisableHoldFunds, Type, KioskEntry, ReceiveAndBill, Nothing, True)
    End Sub
    ''' <summary>
    ''' Builds one frmAdd in _AddForm and copies every argument onto it before ShowDialog, so all
    ''' settings are in place when the dialog opens. Whether signatures can be required comes from
    ''' GlobalSettings, not from the caller.
    ''' </summary>
    Sub InmateAdd(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean, ByVal PayOffBillIDs As Long(), ByVal ShowDepositorEntry As Boolean, ByVal DisableCashDrawerFee As Boolean, ByVal DisableHoldFunds As Boolean, ByVal Type As frmAdd.PaymentTasks, ByVal KioskEntry As Boolean, ByVal ReceiveAndBill As Boolean, ByVal PreBooking As PreBooking, ByVal AllowManualMoneyInput As Boolean)
        Try
            DisplayFade()
            Me._AddForm = New frmAdd
            Me._AddForm.Location = New Point(Me.Location.X + (Me.Width / 2) - (Me._AddForm.Width / 2), Me.Location.Y + (Me.Height / 2) - (Me._AddForm.Height / 2))
            Me._AddForm.SingleEntry = SingleEntry
            Me._AddForm.ShowDepositorEntry = ShowDepositorEntry
            Me._AddForm.UcAdd1.ShowRequireSignature = GlobalSettings.UserOptions.SignatureDeviceAttached
            Me._AddForm.SetPrimaryEntity(Inmate, True)
            Me._AddForm.PayOffBillIDs = PayOffBillIDs
            Me._AddForm.DisableCashDrawerFee = DisableCashDrawerFee
            Me._AddForm.DisableHoldFunds = DisableHoldFunds
            Me._AddForm.StartKioskEntry = KioskEntry
            Me._AddForm.PaymentTask = Type
            Me._AddForm.TransactionPreBooking = PreBooking
            Me._AddForm.ReceiveAndBill = ReceiveAndBill
            Me._AddForm.AllowManualMoneyInput = AllowManualMoneyInput
            Me._AddForm.ShowDialog(Me)
            Me._AddForm.Dispose()
            Me.RemoveFade()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the check-writing dialog for the given entity. Its find dropdown is told not to show
    ''' account forfeiture site funds.
    ''' </summary>
    Sub InmateCheck(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean)
        Try
            DisplayFade()
            _CheckForm = New frmInmateCheck
            _CheckForm.SingleEntry = SingleEntry
            _CheckForm.SetPrimaryEntity(Inmate, True)
            _CheckForm.UcInmateFindDropdown1.ShowAccountForfeitureSiteFunds = False
            _CheckForm.ShowDialog(Me)
            _CheckForm.Dispose()
            RemoveFade()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the same check dialog in damaged-check mode, with fixed payee text, an empty comment,
    ''' printing off by default and amount 0. Its primary entity is the site fund found by the
    ''' GeneralFundID option, not a resident.
    ''' </summary>
    Sub DamagedCheck(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean)
        Try
            DisplayFade()
            _CheckForm = New frmInmateCheck
            _CheckForm.SingleEntry = SingleEntry
            _CheckForm.DamagedCheckMode = True
            _CheckForm.PayTo = "LOST Or DAMAGED CHECK"
            _CheckForm.Comment = ""
            _CheckForm.PrintCheckDefault = False
            _CheckForm.WriteAmount = 0
            _CheckForm.SetPrimaryEntity(GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.GeneralFundID()), True)
            _CheckForm.ShowDialog(Me)
            _CheckForm.Dispose()
            RemoveFade()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets CloseOnly to False.
    ''' </summary>
    Function ResidentReleaseDisburse(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean) As DialogResult
        Return ResidentReleaseDisburse(Inmate, SingleEntry, False)
    End Function

    ''' <summary>
    ''' Returns the release dialog's result, or Cancel when anything throws before ShowDialog
    ''' returns. RemoveFade sits in Finally, so the cover is hidden on that path too.
    ''' </summary>
    Function ResidentReleaseDisburse(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean, ByVal CloseOnly As Boolean) As DialogResult
        Dim result As DialogResult = Windows.Forms.DialogResult.Cancel
        Try
            DisplayFade()
            Dim relForm As New frmResRelease
            relForm.SingleEntry = SingleEntry
            relForm.CloseOnly = CloseOnly
            relForm.SetPrimaryEntity(Inmate, True)
            result = relForm.ShowDialog(Me)
            relForm.Dispose()
        Catch ex As Exception
        Finally
            RemoveFade()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Amount 0 and an empty comment leave the bill form's own defaults in place.
    ''' </summary>
    Sub InmateBill(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean)
        InmateBill(Inmate, SingleEntry, 0, "")
    End Sub
    ''' <summary>
    ''' HideFix defaults to False, so the fix button stays visible.
    ''' </summary>
    Sub InmateBill(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean, ByVal Amount As Long, ByVal Comment As String)
        InmateBill(Inmate, SingleEntry, Amount, Comment, False)
    End Sub
    Sub InmateBill(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean, ByVal Amount As Long, ByVal Comment As String, ByVal HideFix As Boolean)
        Try
            DisplayFade()
            _BillForm = New frmInmateBill
            _BillForm.SingleEntry = SingleEntry
            _BillForm.HideFixButton = HideFix
            ' A comment made only of spaces counts as none, because Trim leaves length 0 and the
            ' form's comment is not set. In the same way, an Amount of 0 or below is not copied.
            If Comment.Trim.Length > 0 Then _BillForm.Comment = Comment
            If Amount > 0 Then _BillForm.Amount = Amount
            _BillForm.SetPrimaryEntity(Inmate, True)
            _BillForm.ShowDialog(Me)
            _BillForm.Dispose()
            RemoveFade()
        Catch ex As Exception
        End Try
    End Sub
    Sub ResidentBillCombo(ByVal Resident As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean)
        Try
            DisplayFade()
            _BillComboForm = New frmRepeatBillCombo
            ' Opens the repeat-bill combination dialog with Resident set before it is shown.
            _BillComboForm.Resident = Resident
            _BillComboForm.ShowDialog(Me)
            _BillComboForm.Dispose()
            RemoveFade()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same release dialog as ResidentReleaseDisburse, but without CloseOnly and without returning
    ''' the dialog's result.
    ''' </summary>
    Sub ResidentRelease(ByVal Inmate As libLockdown.FinancialEntity, ByVal SingleEntry As Boolean)
        Try
            DisplayFade()
            Dim relForm As New frmResRelease
            relForm.SetPrimaryEntity(Inmate, True)
            relForm.SingleEntry = SingleEntry
            relForm.ShowDialog(Me)
            relForm.Dispose()
            RemoveFade()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Shows the report viewer screen without starting it, then runs the report into it.
    ''' </summary>
    Sub ViewReport(ByVal rpt As GrapeCity.ActiveReports.SectionReport)
        Try
            Dim ucRptViewer As ucReportViewer = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ReportViewer, False)
            ' The viewer is bound to rpt.Document before Run, so the pages Run produces go into
            ' the document the viewer already shows.
            ucRptViewer.Viewer1.Document = rpt.Document
            rpt.Run()
            ' When UserData is Nothing or 0 and above, the viewer stays open. A negative value,
            ' for example -1, closes the viewer screen after the run. The Then branch is empty, so
            ' only the Else acts.
            If rpt.UserData Is Nothing OrElse rpt.UserData >= 0 Then
            Else
                DisplayStack.CloseScreen(ucRptViewer, False)
            End If
        Catch ex As Exception
            ' Unlike the other methods here, a failure is shown with the full exception text and
            ' also written to the event log as an error.
            MsgBox(ex.ToString)
            modGeneral.EventLogEntry(Me.GetType, "Error running report.", EventLogType.Error, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Passes 0 as the second argument to the two-argument version.
    ''' </summary>
    Sub ShowFixScreen(ByVal Type As Transaction.TransactionType)
        ShowFixScreen(Type, 0)
    End Sub

End Class
