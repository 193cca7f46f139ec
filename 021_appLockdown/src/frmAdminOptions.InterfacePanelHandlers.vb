' Handles the interface section of the admin options form: picking one interface in clbInterfaces
' shows only that interface's settings panel and decides whether the closing checkboxes appear,
' and the remaining handlers back the buttons and labels on those panels. Several panel actions
' are gated behind a typed password or a confirmation, then run an import, open billing-code or
' bonding dialogs, clear stored booking IDs, or store a bond-type list in user options.
' DisplayChargeInterfaces fills the charge-interface list and checks the active one.
' MassInvoiceResidentCredit turns entered invoice IDs into per-resident credits inside one
' database transaction, and the template handlers pick a resident import template file and
' test-parse it.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports libLockdown
Imports libLockdown.Globals
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports appLockdown.modGeneral
Imports System.ServiceModel
Imports System.IO
Imports libDebitCards
Imports libLockdown.SouthernSoftware

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

#Region " Charge Interfaces "

    ''' <summary>
    ''' ItemCheck is raised before the check state changes, so e.NewValue is the state the clicked
    ''' item is about to take. Clearing every other item makes the list behave as a single choice.
    ''' </summary>
    Private Sub clbInterfaces_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbInterfaces.ItemCheck

        Dim lngThisIndex As Integer

        'Need to Uncheck any checked item except the clicked item
        'We don't want more than one checked at a time
        For lngThisIndex = 0 To (clbInterfaces.Items.Count - 1)
            If lngThisIndex <> e.Index Then
                ' SetItemChecked can raise ItemCheck again for an item that is being unchecked;
                ' that nested call sees NewValue Unchecked, so it only hides panels and shows
                ' nothing before this outer call continues.
                clbInterfaces.SetItemChecked(lngThisIndex, False)
            End If
        Next

        'Hide all panels
        pnlEagleOptions.Visible = False
        pnlSmartOptions.Visible = False
        pnlWITSOptions.Visible = False
        pnlDSIOptions.Visible = False
        pnlSunGardOSSIOptions.Visible = False
        pnlSelvinixOptions.Visible = False
        pnlQuanerenOptions.Visible = False
        pnlWVIMIS.Visible = False
        pnlPRITANIXOptions.Visible = False
        pnlVisionAirOptions.Visible = False
        pnlXJail.Visible = False
        pnlOdysseyInterface.Visible = False
        pnlWeltarex.Visible = False
        pnlILEADS.Visible = False
        pnlVisionairRMS.Visible = False
        pnlOSSIWithBilling.Visible = False
        pnlJailManagement2k.Visible = False
        pnlEmergitech.Visible = False
        pnlSpillmanWS.Visible = False
        pnlSpillmanWS46.Visible = False
        pnlSpillmanWS62Plus.Visible = False
        pnlDSIEvolutionDirect.Visible = False
        pnlGardeNixGenericLANDAVEL.Visible = False
        pnlSmartCop.Visible = False
        pnlLegacy.Visible = False
        pnlSouthernSoftwareSync.Visible = False
        pnlOSSIDirect.Visible = False
        pnlBratevioDirect.Visible = False
        pnlSouthernSoftware.Visible = False
        pnlJailTracker.Visible = False
        pnlBluHorse.Visible = False
        pnlBluHorseBonding.Visible = False
        pnlZuercherWS.Visible = False
        pnlEIS.Visible = False
        pnlEForceLANDAVEL.Visible = False
        pnlICONJMS.Visible = False
        pnlHDI.Visible = False
        pnlPoliceCentral2.Visible = False
        pnlTiburon2.Visible = False
        pnlPTS.Visible = False
        pnlNewWorldMSD.Visible = False
        pnlWellaTec.Visible = False
        pnlRALSAVIA.Visible = False
        pnlWise.Visible = False
        pnlWings.Visible = False
        pnlDRABEVOBulkOMSJMS.Visible = False
        pnlEvtarixZuercherInterface.Visible = False
        pnlSolnotra.Visible = False
        ' The closing checkboxes are hidden together with the panels; DisplayClosingOptions at the
        ' end of this handler decides whether they come back.
        chkEnableClosingWithBalance.Visible = False
        chkEnableClosing.Visible = False
        pnlTac10.Visible = False
        pnlJailTrackerBonding.Visible = False
        pnlJailTrackerV2.Visible = False
        pnlGenericLANDAVEL.Visible = False

        ' When the click unchecks the item, nothing is shown again, so every panel listed above
        ' stays hidden.
        If e.NewValue = CheckState.Checked Then
            'Show selected
            Select Case CType(CType(clbInterfaces.Items(e.Index), ClbItem).DataValue, TFFileIOBase.Interfaces)
                Case TFFileIOBase.Interfaces.Smart
                    pnlSmartOptions.Visible = True
                    pnlSmartOptions.BringToFront()
                Case TFFileIOBase.Interfaces.GoldenEagle
                    pnlEagleOptions.Visible = True
                    pnlEagleOptions.BringToFront()
                Case TFFileIOBase.Interfaces.WITS
                    pnlWITSOptions.Visible = True
                    pnlWITSOptions.BringToFront()
                Case TFFileIOBase.Interfaces.DSI
                    pnlDSIOptions.Visible = True
                    pnlDSIOptions.BringToFront()
                Case TFFileIOBase.Interfaces.SunGardOSSI, TFFileIOBase.Interfaces.SunGardOSSI
                    pnlSunGardOSSIOptions.Visible = True
                    pnlSunGardOSSIOptions.BringToFront()
                Case TFFileIOBase.Interfaces.Selvinix
                    pnlSelvinixOptions.Visible = True
                    pnlSelvinixOptions.BringToFront()
                ' Both Quaneren variants are configured on the same panel.
                Case TFFileIOBase.Interfaces.Quaneren, TFFileIOBase.Interfaces.QuanerenXML
                    pnlQuanerenOptions.Visible = True
                    pnlQuanerenOptions.BringToFront()
                Case TFFileIOBase.Interfaces.WVIMIS
                    pnlWVIMIS.Visible = True
                    pnlWVIMIS.BringToFront()
                Case TFFileIOBase.Interfaces.NewLifeVision
                    pnlPRITANIXOptions.Visible = True
                    pnlPRITANIXOptions.BringToFront()
                Case TFFileIOBase.Interfaces.VisionAir
                    pnlVisionAirOptions.Visible = True
                    pnlVisionAirOptions.BringToFront()
                Case TFFileIOBase.Interfaces.XJail
                    pnlXJail.Visible = True
                    pnlXJail.BringToFront()
                Case TFFileIOBase.Interfaces.Odyssey
                    pnlOdysseyInterface.Visible = True
                    pnlOdysseyInterface.BringToFront()
                Case TFFileIOBase.Interfaces.Weltarex
                    pnlWeltarex.Visible = True
                    pnlWeltarex.BringToFront()
                Case TFFileIOBase.Interfaces.iLEADS
                    pnlILEADS.Visible = True
                    pnlILEADS.BringToFront()
                Case TFFileIOBase.Interfaces.VisionairRMS
                    pnlVisionairRMS.Visible = True
                    pnlVisionairRMS.BringToFront()
                ' These two interfaces share one panel, so their settings are edited in the same
                ' place.
                Case TFFileIOBase.Interfaces.SungardSILRMS, TFFileIOBase.Interfaces.PolicePalRMS
                    pnlOSSIWithBilling.Visible = True
                    pnlOSSIWithBilling.BringToFront()
                Case TFFileIOBase.Interfaces.JailManagement2k
                    pnlJailManagement2k.Visible = True
                    pnlJailManagement2k.BringToFront()
                Case TFFileIOBase.Interfaces.Emergitech
                    pnlEmergitech.Visible = True
                    pnlEmergitech.BringToFront()
                Case TFFileIOBase.Interfaces.Spillman
                    pnlSpillmanWS.Visible = True
                    pnlSpillmanWS.BringToFront()
                ' AIS has no panel of its own and reuses the SunGard OSSI panel.
                Case TFFileIOBase.Interfaces.AIS
                    pnlSunGardOSSIOptions.Visible = True
                    pnlSunGardOSSIOptions.BringToFront()
                Case TFFileIOBase.Interfaces.DSIEvolutionDirect
                    pnlDSIEvolutionDirect.Visible = True
                    pnlDSIEvolutionDirect.BringToFront()
                ' This interface shows two panels; the bonding panel is brought to front last, so
                ' it sits on top wherever the two overlap.
                Case TFFileIOBase.Interfaces.GardeNixGenericLANDAVEL
                    pnlGardeNixGenericLANDAVEL.Visible = True
                    pnlGardeNixGenericLANDAVEL.BringToFront()
                    pnlBluHorseBonding.Visible = True
                    pnlBluHorseBonding.BringToFront()
                Case TFFileIOBase.Interfaces.SmartCop
                    pnlSmartCop.Visible = True
                    pnlSmartCop.BringToFront()
                Case TFFileIOBase.Interfaces.Legacy
                    pnlLegacy.Visible = True
                    pnlLegacy.BringToFront()
                Case TFFileIOBase.Interfaces.SouthernSoftwareSync
                    pnlSouthernSoftwareSync.Visible = True
                    pnlSouthernSoftwareSync.BringToFront()
                Case TFFileIOBase.Interfaces.OSSIDirect
                    pnlOSSIDirect.Visible = True
                    pnlOSSIDirect.BringToFront()
                Case TFFileIOBase.Interfaces.BratevioDirect
                    pnlBratevioDirect.Visible = True
                    pnlBratevioDirect.BringToFront()
                Case TFFileIOBase.Interfaces.SouthernSoftware
                    pnlSouthernSoftware.Visible = True
                    pnlSouthernSoftware.BringToFront()
                Case TFFileIOBase.Interfaces.JailTrackerV2
                    pnlJailTracker.Visible = True
                    pnlJailTracker.BringToFront()
                Case TFFileIOBase.Interfaces.BluHorse
                    pnlBluHorse.Visible = True
                    pnlBluHorse.BringToFront()
                    ' Check For And Display Bondsman Options
                    pnlBluHorseBonding.Visible = True
                    pnlBluHorseBonding.BringToFront()
                Case TFFileIOBase.Interfaces.Zuercher
                    pnlZuercherWS.Visible = True
                    pnlZuercherWS.BringToFront()
                Case TFFileIOBase.Interfaces.eIS
                    pnlEIS.Visible = True
                    pnlEIS.BringToFront()
                Case TFFileIOBase.Interfaces.eForceWeb
                    pnlEForceLANDAVEL.Visible = True
                    pnlEForceLANDAVEL.BringToFront()
                Case TFFileIOBase.Interfaces.ICON
                    pnlICONJMS.Visible = True
                    pnlICONJMS.BringToFront()
                Case TFFileIOBase.Interfaces.HDI
                    pnlHDI.Visible = True
                    pnlHDI.BringToFront()
                Case TFFileIOBase.Interfaces.PoliceCentral2
                    pnlPoliceCentral2.Visible = True
                    pnlPoliceCentral2.BringToFront()
                Case TFFileIOBase.Interfaces.Tiburon2
                    pnlTiburon2.Visible = True
                    pnlTiburon2.BringToFront()
                Case TFFileIOBase.Interfaces.PaidTypeSyncService
                    pnlPTS.Visible = True
                    pnlPTS.BringToFront()
                Case TFFileIOBase.Interfaces.NewWorldMSD
                    pnlNewWorldMSD.Visible = True
                    pnlNewWorldMSD.BringToFront()
                Case TFFileIOBase.Interfaces.SpillmanWS46
                    pnlSpillmanWS46.Visible = True
                    pnlSpillmanWS46.BringToFront()
                Case TFFileIOBase.Interfaces.WellaTecInterface
                    pnlWellaTec.Visible = True
                    pnlWellaTec.BringToFront()
                Case TFFileIOBase.Interfaces.SpillmanWS62Plus
                    pnlSpillmanWS62Plus.Visible = True
                    pnlSpillmanWS62Plus.BringToFront()
                Case TFFileIOBase.Interfaces.RALSAVIAInterface
                    pnlRALSAVIA.Visible = True
                    pnlRALSAVIA.BringToFront()
                Case TFFileIOBase.Interfaces.Wise
                    pnlWise.Visible = True
                    pnlWise.BringToFront()
                Case TFFileIOBase.Interfaces.Wings
                    pnlWings.Visible = True
                    pnlWings.BringToFront()
                Case TFFileIOBase.Interfaces.DRABEVOBulkOMS
                    pnlDRABEVOBulkOMSJMS.Visible = True
                    pnlDRABEVOBulkOMSJMS.BringToFront()
                Case TFFileIOBase.Interfaces.EvtarixZuercher
                    pnlEvtarixZuercherInterface.Visible = True
                    pnlEvtarixZuercherInterface.BringToFront()
                Case TFFileIOBase.Interfaces.Solnotra
                    pnlSolnotra.Visible = True
                    pnlSolnotra.BringToFront()
                Case TFFileIOBase.Interfaces.Tac10
                    pnlTac10.Visible = True
                    pnlTac10.BringToFront()
                Case TFFileIOBase.Interfaces.JailTrackerV2
                    pnlJailTrackerV2.Visible = True
                    pnlJailTrackerV2.BringToFront()
                ' Generic LANDAVEL disables the closing checkboxes rather than hiding them, so
                ' DisplayClosingOptions can still make them visible but they cannot be changed.
                Case TFFileIOBase.Interfaces.GenericLANDAVEL1
                    pnlGenericLANDAVEL.Visible = True
                    pnlGenericLANDAVEL.BringToFront()
                    chkEnableClosing.Enabled = False
                    chkEnableClosingWithBalance.Enabled = False
            End Select
        End If

        ' Runs for every click, unchecks included; it only acts when the new state is Checked.
        DisplayClosingOptions(e)

    End Sub

#End Region

#Region " DSI Options "

    ''' <summary>
    ''' Only a change to checked prompts for the password. On a wrong entry the box is set back to
    ''' unchecked, which raises this event again, but Checked is then False so there is no second
    ''' prompt.
    ''' </summary>
    Private Sub chkDSIImportBalances_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDSIImportBalances.CheckStateChanged
        If chkDSIImportBalances.Checked Then
            ' The entry is trimmed and upper-cased before comparing, so case and surrounding
            ' spaces do not matter.
            If GetPasswordWithDefaultPrompt().Trim.ToUpper <> "AARDVARK" Then
                chkDSIImportBalances.Checked = False
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opens a folder picker that starts in the station's site folder; a blank result, as on
    ''' cancel, leaves the existing path text unchanged.
    ''' </summary>
    Private Sub cmdNewWorldMSDBondingPath_Click(sender As Object, e As EventArgs) Handles cmdNewWorldMSDBondingPath.Click
        Dim sDefaultPath As String = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If sDefaultPath <> "" Then
            txtNewWorldMSDBondingPath.Text = sDefaultPath
        End If
    End Sub

#Region " WVI - Import Balances"

    ''' <summary>
    ''' Returns silently on a wrong password. Otherwise it runs a one-off DSI import that includes
    ''' balances and closed accounts.
    ''' </summary>
    Private Sub lblDSIImportBalances_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDSIImportBalances.Click
        If GetPasswordWithDefaultPrompt().Trim.ToUpper <> "AARDVARK" Then Return
        Try
            Dim imp As New DSIResidentImport
            imp.ImportBalances = True
            imp.ImportClosed = True
            imp.Import()
            imp = Nothing
            MsgBox("DSI Balance Import complete.")
        Catch ex As Exception
            ' Any import exception is shown with its full text and stack trace, and nothing is
            ' undone here.
            MsgBox("DSI Interface Error: " & ex.ToString & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the billing code dialog modally, owned by this form, in its default mode.
    ''' </summary>
    Private Sub lblAddBillingCodes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAddBillingCodes.Click
        Dim frm As New BillingCodeBox
        frm.ShowDialog(Me)
    End Sub

#End Region

#Region " Clear out Smart BookingIDs "

    ''' <summary>
    ''' Two gates come before any change: only a Yes answer continues, since No and Cancel both
    ''' exit, and then the password must match.
    ''' </summary>
    Private Sub lblClearBookingID_Click(sender As Object, e As EventArgs) Handles lblClearBookingID.Click
        If MsgBox("This will clear the booking ID for all resident accounts.  Only do this as directed by technical support." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Exit Sub
        If GetPasswordWithDefaultPrompt().Trim.ToUpper <> "4421" Then Exit Sub

        Dim list As New FinancialEntityList
        ' Loads every financial entity so that each one's booking ID can be reset.
        list.DBFind(True, FinancialEntityList.DBFindEnum.All, 0, True)

        For Each fe As FinancialEntity In list
            fe.BookingID = 0
            ' Each entity is saved on its own, with no enclosing transaction, so a failure part
            ' way through leaves the earlier ones already cleared.
            fe.DBUpdate(Nothing)
        Next

        MsgBox("Operation Complete")
    End Sub

#End Region

#Region " Interface Settings "

    ''' <summary>
    ''' Builds the four charge-interface items and sorts them; ArrayList.Sort relies on ClbItem
    ''' being comparable. Each item is then added checked only if its DataValue equals
    ''' CurrentChargeInterface("").
    ''' </summary>
    Private Sub DisplayChargeInterfaces()
        Dim aryInterfaces As New ArrayList, k As Object, itmItem As ClbItem

        itmItem = New ClbItem : itmItem.DisplayText = "St. Mary's" : itmItem.DataValue = TFFileIOBase.ChargeInterfaces.StMarys
        aryInterfaces.Add(itmItem)

        itmItem = New ClbItem : itmItem.DisplayText = "Selvinix" : itmItem.DataValue = TFFileIOBase.ChargeInterfaces.Selvinix
        aryInterfaces.Add(itmItem)
        itmItem = New ClbItem : itmItem.DisplayText = "Zalnoria" : itmItem.DataValue = TFFileIOBase.ChargeInterfaces.Zalnoria
        aryInterfaces.Add(itmItem)
        itmItem = New ClbItem : itmItem.DisplayText = "Norrofen" : itmItem.DataValue = TFFileIOBase.ChargeInterfaces.Norrofen
        aryInterfaces.Add(itmItem)
        aryInterfaces.Sort()

        For Each k In aryInterfaces
            itmItem = CType(k, ClbItem)
            If GlobalSettings.UserOptions.CurrentChargeInterface("") = itmItem.DataValue Then
                'If the charge interface was active in the list then check it.
                UcChargeInterfaces1.clbChargeInterfaces.Items.Add(itmItem, True)
            Else
                'Set anything else to false.
                UcChargeInterfaces1.clbChargeInterfaces.Items.Add(itmItem, False)
            End If
        Next k

        'Select the active item.
        If UcChargeInterfaces1.clbChargeInterfaces.CheckedIndices.Count > 0 Then
            ' Selecting the last item scrolls to the bottom, setting TopIndex then puts the first
            ' checked item at the top, and selecting it highlights it, so the active interface
            ' ends up both visible and selected.
            UcChargeInterfaces1.clbChargeInterfaces.SelectedIndex = UcChargeInterfaces1.clbChargeInterfaces.Items.Count - 1
            UcChargeInterfaces1.clbChargeInterfaces.TopIndex = UcChargeInterfaces1.clbChargeInterfaces.CheckedIndices(0)
            UcChargeInterfaces1.clbChargeInterfaces.SelectedIndex = UcChargeInterfaces1.clbChargeInterfaces.CheckedIndices(0)
        End If

        ' The current charge interface is read again, this time with the list's Name as the
        ' argument instead of "", and kept in the form-level _tempLoadObject field.
        _tempLoadObject = GlobalSettings.UserOptions.CurrentChargeInterface(UcChargeInterfaces1.clbChargeInterfaces.Name)

    End Sub


    ''' <summary>
    ''' Called at the end of clbInterfaces_ItemCheck after every panel and both closing checkboxes
    ''' were hidden. It shows the checkboxes again only when the newly checked interface is not in
    ''' ListOfJMSsWithDeniedClosingOptions; on an uncheck they stay hidden.
    ''' </summary>
    Private Sub DisplayClosingOptions(e As System.Windows.Forms.ItemCheckEventArgs)
        If e.NewValue = CheckState.Checked Then
            ' The item is read by e.Index because ItemCheck fires before CheckedItems reflects the
            ' new state.
            Dim selectedItem As ClbItem = CType(clbInterfaces.Items(e.Index), ClbItem)
            Dim selectedInterface As TFFileIOBase.Interfaces = CType(selectedItem.DataValue, TFFileIOBase.Interfaces)
            'This is for the controls that need to display if the interface check in above that is checked attempts to enable the close functions checkboxes.
            If ListOfJMSsWithDeniedClosingOptions().Contains(selectedInterface) = False Then
                chkEnableClosingWithBalance.Visible = True
                chkEnableClosing.Visible = True
            End If
        End If
    End Sub

#End Region

#Region "Pennington/Zuercher Bill Codes"

    ''' <summary>
    ''' Opens the same billing code dialog as lblAddBillingCodes, but in PenningtonZuercher mode.
    ''' </summary>
    Private Sub lblEvtarixZuercherHousingPrivileges_Click(sender As Object, e As EventArgs) Handles lblEvtarixZuercherHousingPrivileges.Click
        Dim visibleForm As BillingCodeBox = New BillingCodeBox
        visibleForm.InterfaceMode = BillingCodeBox.InterfaceModeEnum.PenningtonZuercher
        visibleForm.ShowDialog(Me)
    End Sub

#End Region

#Region "Blu Horse Bond Types"

    ''' <summary>
    ''' Edits the comma-separated list of bond types stored in BluHorse10PercentBondTypes, with the
    ''' input prefilled from the saved value.
    ''' </summary>
    Private Sub lblBluHorseBonding10PercentTypes_Click(sender As Object, e As EventArgs) Handles lblBluHorseBonding10PercentTypes.Click

        Dim sInfoQuestion As String = String.Empty
        Dim sDefault As String = String.Empty
        Dim sTitle As String = String.Empty
        Dim sUserResponse As String = String.Empty

        sInfoQuestion = "Please enter the bond types that require a 10% deposit, separated by a comma."
        sDefault = GlobalSettings.UserOptions.BluHorse10PercentBondTypes("")
        sTitle = "Bond Types"

        Dim dr As New DialogResult

        With New frmGetInfo
            ' A DialogResult of 0 is DialogResult.None, so dr starts as "no answer" before the
            ' dialog runs.
            dr = 0
            .DisplayText = sDefault
            dr = .ShowDialog(sInfoQuestion, sTitle, frmGetInfo.DataType.MultiLineText)
            If dr = DialogResult.OK Then
                sUserResponse = .UserInput
            Else
                ' Any result other than OK leaves the stored value untouched.
                Exit Sub
            End If
        End With

        If dr = DialogResult.OK Then
            ' A blank entry over an existing saved list must be confirmed before it clears that
            ' list; a blank entry when nothing was saved is stored without asking.
            If sUserResponse.Length <= 0 AndAlso sDefault.Length > 0 Then
                Dim msgRes As New MsgBoxResult
                msgRes = MsgBox("You didn't enter any bond types, would you like to clear out all saved types?", MsgBoxStyle.YesNo)
                If msgRes <> MsgBoxResult.Yes Then Exit Sub
            End If
        End If
        ' Input is capped at 1000 characters. For example, a 1250-character entry reports 250
        ' extra characters and keeps only the first 1000.
        If sUserResponse.Length > 1000 Then
            Dim i As Integer = sUserResponse.Length - 1000
            MsgBox("The values entered exceed the maximum limit of 1000 characters by " & i & ".  All extra characters will be truncated.", MsgBoxStyle.Critical)
            sUserResponse = sUserResponse.Substring(0, 1000)
        End If
        ' The text is stored exactly as typed, without splitting or trimming the comma-separated
        ' entries.
        GlobalSettings.UserOptions.BluHorse10PercentBondTypes("") = sUserResponse

    End Sub

#End Region

    ''' <summary>
    ''' Credits residents for sales on one or more invoices. Sale amounts and the credits already
    ''' made against them are totalled per resident, and the difference is billed as a credit from
    ''' the default sale fund inside a single database transaction.
    ''' </summary>
    Public Sub MassInvoiceResidentCredit()

        Try
            Dim tlInvoices As New TransactionList
            Dim tlSale As New TransactionList
            Dim invoiceSalesForCredit As New TransactionList
            Dim feSale As FinancialEntity

            Dim ltSale As TransactionList
            Dim sEntity As FinancialEntity
            Dim feEntityList As New FinancialEntityList

            ' The fund found by DefaultSaleEntityID is the entity the credits are billed from and
            ' the one whose unsent credits are loaded below.
            feSale = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID(""))

            Dim saleTotals As New Hashtable
            Dim balanceList As New Hashtable
            Dim manualCredits As New TransactionList

            invoiceSalesForCredit.Clear()
            feEntityList.Clear()

            Dim sInvoiceID As String
            ' Several invoice IDs can be entered, separated by semicolons. On cancel the InputBox
            ' returns an empty string, which has no numeric part.
            sInvoiceID = InputBox("Input an Invoice ID", "InvoiceID")
            Dim sInvoices() As String = sInvoiceID.Split(";")

            For Each i As String In sInvoices
                ' Parts that are not numeric are not looked up.
                If IsNumeric(i) Then
                    tlInvoices.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, i)
                End If

                If tlInvoices.Count > 0 Then
                    ' Sales are found through the first invoice transaction only, tlInvoices(0).
                    ' These calls pass False as their first argument, and the loop below treats
                    ' invoiceSalesForCredit as holding the sales of every entered invoice.
                    invoiceSalesForCredit.DBFind(False, TransactionList.DBFindEnum.ftLoadByPurchaseID, tlInvoices(0).TransactionID)
                End If
            Next

            For Each tSale As Transaction In invoiceSalesForCredit
                Dim transactionWriteAmount As Long = 0
                Dim balanceWriteAmount As Long = 0

                ' transactionWriteAmount is the full sale amount, and balanceWriteAmount collects
                ' the credits already made against that sale.
                transactionWriteAmount = tSale.WriteAmount

                'make sure additional credits are taken into account.
                tlSale.DBFind(True, TransactionList.DBFindEnum.ByCreditOrigTransID, tSale.TransactionID)
                ' Voided credits are left out, so they do not reduce the amount still to credit.
                For Each t As Transaction In tlSale
                    If t.IsVoided = False Then
                        balanceWriteAmount += t.WriteAmount
                    End If
                Next

                ' Totals are kept per resident, keyed by PrimaryEntityID, so several sales for one
                ' resident are summed into a single credit.
                If saleTotals.ContainsKey(tSale.PrimaryEntityID) Then
                    saleTotals(tSale.PrimaryEntityID) += transactionWriteAmount
                    balanceList(tSale.PrimaryEntityID) += balanceWriteAmount
                Else
                    saleTotals.Add(tSale.PrimaryEntityID, transactionWriteAmount)
                    balanceList.Add(tSale.PrimaryEntityID, balanceWriteAmount)
                End If

                ' Loads the resident into feEntityList so that feEntityList.Find(key) can return
                ' it when billing below.
                feEntityList.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, tSale.PrimaryEntityID)
            Next

            Try
                ' Everything from the credit header to the last payment runs in one database
                ' transaction, so any exception in this block undoes the whole batch.
                GlobalSettings.Database.JoinTransaction()

                Dim tBill As Transaction
                ' One header transaction of the mass-reduction type is shared by every resident
                ' credited in this run.
                tBill = manualCredits.NewTransaction
                tBill.Type = Transaction.TransactionType.tlTrustFundMassReduction
                tBill.ComboType = Transaction.ComboTypeEnum.ctCredit
                tBill.CommentOrig = "Automatic Invoice Credits"
                tBill.DatePosted = Date.Now
                tBill.DateWritten = Date.Now
                ' The header is written before the loop, so it is still created and committed even
                ' when no resident qualifies.
                tBill.DBNew(Nothing)

                For Each key As Long In saleTotals.Keys
                    Dim dblSaleAmount As Long = saleTotals(key)
                    Dim dblAdditionalAmount As Long = balanceList(key)
                    ' Example: sales of 500 and 300 for one resident with 200 already credited
                    ' give 800 - 200 = 600 to credit. A result of zero skips that resident.
                    Dim dblCreditAmount As Long = dblSaleAmount - dblAdditionalAmount
                    If dblCreditAmount < 0 Then
                        ' A single over-credited resident throws, which rolls back the credits for
                        ' every resident in the batch.
                        Throw New Exception("This inmate has been over credited: " & key)
                    ElseIf dblCreditAmount > 0 Then
                        sEntity = feEntityList.Find(key)
                        ltSale = New TransactionList
                        ' The resident's unsent credits with the sale fund are loaded before
                        ' BillInternal runs, so the new credit is applied against the credits that
                        ' existed beforehand.
                        ltSale.DBFind(True, TransactionList.DBFindEnum.ftLoadUnsentCredits, sEntity.EntityID, feSale.EntityID, 0)
                        ' Bills the resident's remaining credit amount under the shared header
                        ' transaction.
                        feSale.BillInternal(tBill, sEntity, dblCreditAmount, "Automatic Invoice Credits", Transaction.BillTypeEnum.btDoNotHold, 0, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True, True, 0, True, False, False, Nothing, "", False, Nothing, "", "", 0, 0)
                        Dim dblTotalBilled As Long = 0
                        For Each t As Transaction In ltSale
                            If dblCreditAmount > 0 Then
                                ' Applies the credit as a payment to each unsent credit. The
                                ' positive-amount check is made before each call, and
                                ' dblTotalBilled starts at zero for each resident.
                                t.BillPayment(t, tBill, dblCreditAmount, Date.Now, Date.Now, dblTotalBilled, 0, False)
                            End If
                        Next
                    End If
                Next

                GlobalSettings.Database.CommitTransaction()
                MsgBox("Correction Complete.")

            Catch ex As Exception
                ' Rolls back everything since JoinTransaction, then shows the full exception text.
                GlobalSettings.Database.RollbackTransaction()
                MsgBox(ex.ToString)
            End Try

        Catch ex As Exception
            ' The outer handler covers failures before the transaction starts, such as the
            ' lookups, and shows only the message.
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "Bondsman Interface Button"

    ''' <summary>
    ''' Shows The Selvinix BACK UI
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lblEditBondAgencyBusinessRules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEditBondAgencyBusinessRules.Click
        ' The rules form is shown without a dialog, so the admin form stays usable while it is
        ' open.
        Dim frmSelvinixBack As New frmSelvinixBondingBusinessRules
        frmSelvinixBack.Show()
    End Sub

#End Region

#Region "Genric LANDAVEL Template"

    ''' <summary>
    ''' Checks that the path names an existing file, then schema-validates and parses it, and
    ''' reports either success or the first error.
    ''' </summary>
    Private Sub cmdValidateGenericLANDAVELTemplate_Click(sender As Object, e As EventArgs) Handles cmdValidateGenericLANDAVELTemplate.Click

        Dim fileTemplate As New System.IO.FileInfo(txtGenericLANDAVELTemplatePath.Text)

        If Not fileTemplate.Exists Then
            MessageBox.Show("Could not find template.")
            Exit Sub
        End If

        Dim templateImporter As New GenericImport.ResidentTemplateImporter
        Dim templateStream As System.IO.FileStream = Nothing
        Try

            templateStream = New System.IO.FileStream(fileTemplate.FullName, System.IO.FileMode.Open)
            ' The schema is named by its resource name, and validation reads from the same stream
            ' that Parse then uses.
            templateImporter.ValidateXMLSchema(templateStream, "libLockdown.ResidentImportTemplate.xsd")
            templateImporter.Parse(templateStream, True)
            MessageBox.Show("No parsing errors.")
        Catch ex As System.Exception
            MessageBox.Show("Error parsing template: " & ex.ToString)
        Finally
            ' The Finally block closes the stream whether validation and parsing succeed or throw.
            If templateStream IsNot Nothing Then
                templateStream.Close()
            End If
        End Try

        'Try to find and parse the template. Any errors that come back most likely mean the template wont be accepted.

    End Sub

    Private Sub cmdGenericLANDAVELTemplatePath_Click(sender As Object, e As EventArgs) Handles cmdGenericLANDAVELTemplatePath.Click
        ' The file picker starts at the drive root; a blank result, as on cancel, keeps the
        ' current path text.
        Dim sUserSelectedFile As String = OpenFileDialogPath("Select the template file you wish to use.", "C:\", False)
        If sUserSelectedFile <> "" Then txtGenericLANDAVELTemplatePath.Text = sUserSelectedFile
    End Sub

#End Region

End Class
