' Adapts the ucInmate control to the site's option settings and the current user's access flags,
' and fills its location drop-downs. SecurityDisplay works through the options and flags, hiding
' or showing explorer-bar items, tabs and buttons. It asks PreBookingSetup whether pre-booking can
' be offered, and finishes with DisableEmptyBarGroups, which hides each group left with no visible
' item. UpdateLocationCombos fills up to four cascading location combos, either from the shared
' GlobalSettings.Locations list filtered by type or from database queries keyed on the text
' already in the higher-level combos. The remaining helpers set the report date range and toggle
' demographic fields; some of them reposition controls according to the visibility other helpers
' have already set.
#Region "Namespace Imports"

Imports SOLROTIALib.General

Imports SOLROTIAControls
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.Database
Imports System.Windows.Forms

Imports System.Drawing
Imports clDatabase.DataGridAddOns
Imports System.Data.SqlClient
Imports libLockdown.libGTLSMS
Imports System.ServiceModel
Imports System.Threading
Imports System.IO
Imports System.Linq
Imports Infragistics.Win.UltraWinExplorerBar

#End Region


Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

#Region "Security"

    ''' <summary>
    ''' Builds the final visibility from many separate checks, most of which only hide. An item
    ''' hidden by any one check stays hidden unless a later line here sets it visible again. For
    ''' example, Sell Crafts disappears when the user lacks Billing, lacks ReceiveMoney, or craft
    ''' sales are off. Store Credit Card is always forced visible. TRIPCertLetter, Debit Disburse,
    ''' the Debt Tasks FixTransaction, Plan Agreement Form, the Bonds and Holds tabs and the two
    ''' pre-booking items are set in both directions.
    ''' </summary>
    Private Sub SecurityDisplay()
        Dim objCurrentUser As User = GlobalSettings.CurrentUser


        'if phone interface is disable hide reset phone pin icon
        If Not GlobalSettings.UserOptions.PhoneInterfaceEnabled Then
            lblResetPhonePassword.Visible = False
        End If

        'if the user can print inmate pins and phone interface is disable print pins item
        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PhonePinReports) OrElse Not GlobalSettings.UserOptions.PhoneInterfaceEnabled Then
            ' The item is hidden when the user lacks PhonePinReports or when the phone interface
            ' is off, so it remains only when both the flag and the interface are present.
            UltraExplorerBar1.Groups("Reports").Items("Print Phone Pin").Visible = False
        End If

        ' Even with the phone interface on, the reset icon is hidden when pins come from DRABEVO with
        ' the debit interface enabled. None of the three checks that hide it ever shows it again.
        If GlobalSettings.UserOptions.GTLVACIGetPinsFromDRABEVO AndAlso GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled Then
            lblResetPhonePassword.Visible = False
        End If

        ' The whole WR Debit Card group goes when either debit option is off or the user lacks
        ' WRDebitCards; for example, DebitCardsEnabled on with DebitWorkReleaseEnabled off hides
        ' it for every user.
        If Not (GlobalSettings.UserOptions.DebitWorkReleaseEnabled AndAlso GlobalSettings.UserOptions.DebitCardsEnabled) OrElse Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.WRDebitCards) Then
            UltraExplorerBar1.Groups("WR Debit Card").Visible = False
        End If


        'remove auto id read only control if auto id not set
        If Not GlobalSettings.UserOptions.ResidentAutoID Then
            lblNewAutoID.Visible = False
        End If

        'if we are not setup to show booking, hide what we need to, and disallow changing it
        If Not GlobalSettings.UserOptions.DisplayBookingID Then
            lblBookingIDDisplay.Visible = False
            lblBookingID.Visible = False
            txtBookingID.Visible = False
            picBookingIDEdit.Visible = False

        Else
            If GlobalSettings.UserOptions.DisplayBookingID Then
                lblBookingID.Visible = True
                lblBookingIDDisplay.Visible = True
                ' Editing is restricted only when a booking ID is required: a user without
                ' EditBookingIDs then loses the text box and the edit picture entirely. With
                ' RequireBookingID off, this method leaves txtBookingID and picBookingIDEdit as
                ' they already were.
                If GlobalSettings.UserOptions.RequireBookingID Then
                    If objCurrentUser.IsAllowed(User.UserAccessFlag.EditBookingIDs) Then
                        txtBookingID.Enabled = True
                        picBookingIDEdit.Visible = True
                    Else
                        txtBookingID.Enabled = False
                        txtBookingID.Visible = False
                        picBookingIDEdit.Visible = False
                    End If
                End If
            End If
        End If

        ' Made visible here with no option or permission check.
        UltraExplorerBar1.Groups("Property Tasks").Items("Store Credit Card").Visible = True


        'disable items from the explorer bar (rest of system disabled automatically)
        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.Billing) Then
            UltraExplorerBar1.Groups("Transactions").Items("Billing").Visible = False
            UltraExplorerBar1.Groups("Transactions").Items("Combo Bill").Visible = False
            UltraExplorerBar1.Groups("Debt Tasks").Items("Pay Off").Visible = False
            UltraExplorerBar1.Groups("Debt Tasks").Items("Writeoff").Visible = False
            UltraExplorerBar1.Groups("Debt Tasks").Items("SendToCollection").Visible = False
            UltraExplorerBar1.Groups("Transactions").Items("Sell Crafts").Visible = False
            ' Without Billing the scheduled-payment buttons are disabled rather than hidden; the
            ' Billing and ScheduledPayments check further down may also hide them.
            cmdNewPayment.Enabled = False
            cmdDisablePayment.Enabled = False
        End If

        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.ResetPhonePins) Then
            lblResetPhonePassword.Visible = False
        End If

        ' Debt Letter is hidden unconditionally, and nothing in this method turns it back on.
        UltraExplorerBar1.Groups("Debt Tasks").Items("Debt Letter").Visible = False

        If GlobalSettings.UserOptions.TripOrSDCEnabled Then

            ' The TRIP letter is looked for in one of two places. With shared folders allowed, a
            ' file must exist at the TRIPDebtLetter path; otherwise SharedDocument.Exists must
            ' find the TRIP debt letter at the configured priority. If it is missing from the
            ' place that applies, the item is hidden; if found, it is shown.
            If (GlobalSettings.StationConfig.AllowSharedFolders AndAlso Not File.Exists(GlobalSettings.UserOptions.TRIPDebtLetter)) OrElse (Not GlobalSettings.StationConfig.AllowSharedFolders AndAlso Not SharedDocument.Exists(SharedDocument.DebtLetterFileNames.TRIPDebtLetter, SharedDocument.FileTypes.DebtLetter, GlobalSettings.UserOptions.TRIPDebtLetterPriority)) Then

                UltraExplorerBar1.Groups("TRIP Tasks").Items("TRIPCertLetter").Visible = False
            Else
                UltraExplorerBar1.Groups("TRIP Tasks").Items("TRIPCertLetter").Visible = True
            End If
        Else
            UltraExplorerBar1.Groups("TRIP Tasks").Items("TRIPCertLetter").Visible = False
        End If

        ' A DebtCollectionFundID of 0 hides SendToCollection even for users who hold Billing.
        If GlobalSettings.UserOptions.DebtCollectionFundID = 0 Then
            UltraExplorerBar1.Groups("Debt Tasks").Items("SendToCollection").Visible = False
        End If

        ' Hidden when both savings options are off, or when the user lacks SavingsTransfers; for
        ' example, VoluntarySavingsEnabled on with SavingsAccountsEnabled off keeps the item for a
        ' user holding the flag.
        If (Not GlobalSettings.UserOptions.SavingsAccountsEnabled AndAlso Not GlobalSettings.UserOptions.VoluntarySavingsEnabled) _
                Or Not objCurrentUser.IsAllowed(User.UserAccessFlag.SavingsTransfers) Then
            UltraExplorerBar1.Groups("Transactions").Items("Savings Transfer").Visible = False
        End If

        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.AutoTransactionWaivers) Then
            UltraExplorerBar1.Groups("Debt Tasks").Items("Waive").Visible = False
        End If

        ' Combo Bill needs both the Billing flag, checked above, and RepeatBillsInUse.
        If Not GlobalSettings.RepeatBillsInUse Then
            UltraExplorerBar1.Groups("Transactions").Items("Combo Bill").Visible = False
        End If

        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.ReceiveMoney) Then
            UltraExplorerBar1.Groups("Transactions").Items("Receive Money").Visible = False
            UltraExplorerBar1.Groups("Transactions").Items("Kiosk Entry").Visible = False
            UltraExplorerBar1.Groups("Debt Tasks").Items("Payment").Visible = False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Bond Payment").Visible = False
            UltraExplorerBar1.Groups("Transactions").Items("Sell Crafts").Visible = False
        End If

        ' Receive And Bill survives only when the user holds both Billing and ReceiveMoney and
        ' ReceiveAndBillEnabled is on.
        If Not (objCurrentUser.IsAllowed(User.UserAccessFlag.Billing) AndAlso objCurrentUser.IsAllowed(User.UserAccessFlag.ReceiveMoney)) OrElse Not GlobalSettings.UserOptions.ReceiveAndBillEnabled Then
            UltraExplorerBar1.Groups("Transactions").Items("Receive And Bill").Visible = False
        End If

        If Not GlobalSettings.UserOptions.EnableCraftSales Then
            UltraExplorerBar1.Groups("Transactions").Items("Sell Crafts").Visible = False
        End If

        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.Release) Then
            UltraExplorerBar1.Groups("Transactions").Items("Release").Visible = False
            UltraExplorerBar1.Groups("Transactions").Items("Close").Visible = False
        End If

        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.Checks) Then
            UltraExplorerBar1.Groups("Transactions").Items("Write Checks").Visible = False
        End If

        ' Both sides of Or are evaluated; the item is shown only when debit cards are enabled and
        ' the user holds DebitCards.
        If Not GlobalSettings.UserOptions.DebitCardsEnabled Or Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.DebitCards) Then
            UltraExplorerBar1.Groups("Transactions").Items("Debit Disburse").Visible = False
        Else
            UltraExplorerBar1.Groups("Transactions").Items("Debit Disburse").Visible = True
        End If

        ' Only the Common Tasks copy of FixTransaction depends on the flag obtained by casting
        ' HighResPosOffset1. The Debt Tasks copy on the next lines follows
        ' EnableDebtCollectionVoids alone, whatever the user's flags.
        If Not objCurrentUser.IsAllowed(CType(HighResPosOffset1, User.UserAccessFlag)) Then
            UltraExplorerBar1.Groups("Common Tasks").Items("FixTransaction").Visible = False
        End If

        UltraExplorerBar1.Groups("Debt Tasks").Items("FixTransaction").Visible = GlobalSettings.UserOptions.EnableDebtCollectionVoids

        'currently no payment plan unless edit personal allowed
        If GlobalSettings.UserOptions.PaymentPlansEnabled AndAlso GlobalSettings.UserOptions.ResidentAddressTracked _
            AndAlso GlobalSettings.UserOptions.UseNewAddressTracking AndAlso GlobalSettings.UserOptions.ResidentSSNTracked _
            AndAlso GlobalSettings.UserOptions.ResidentDriversLicenseTracked AndAlso GlobalSettings.Site.GetPrimaryContact IsNot Nothing Then _PaymentPlansEnabled = True

        'hide payment plan and venture items if not allowed
        If Not _PaymentPlansEnabled Then
            UltraExplorerBar1.Groups("Transactions").Items("Plan Agreement Form").Visible = False
        Else
            ' Once payment plans are enabled, the form is offered only to users with
            ' EditResidents, and only while the inmate is not active.
            If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.EditResidents) Then
                If Not _Inmate.IsActive Then
                    UltraExplorerBar1.Groups("Transactions").Items("Plan Agreement Form").Visible = True
                Else
                    UltraExplorerBar1.Groups("Transactions").Items("Plan Agreement Form").Visible = False
                End If
            Else
                UltraExplorerBar1.Groups("Transactions").Items("Plan Agreement Form").Visible = False
            End If
        End If

        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.DebtWriteOffs) Then
            UltraExplorerBar1.Groups("Debt Tasks").Items("Writeoff").Visible = False
        End If

        ' Either missing flag hides both scheduled-payment buttons, on top of the disabling done
        ' when Billing is missing.
        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.Billing) Or Not objCurrentUser.IsAllowed(User.UserAccessFlag.ScheduledPayments) Then
            cmdNewPayment.Visible = False
            cmdDisablePayment.Visible = False
        End If

        'disable bonds unless bond options enabled
        If Not GlobalSettings.UserOptions.BondOptionsEnabled Then
            UltraTabControl1.Tabs("Bonds").Visible = False
        Else
            UltraTabControl1.Tabs("Bonds").Visible = True
            ' With bonds on but an empty BondTemplatePath, View Form is hidden while the Bonds tab
            ' stays.
            If GlobalSettings.UserOptions.BondTemplatePath.Length = 0 Then
                UltraExplorerBar1.Groups("Bond Tasks").Items("View Form").Visible = False
            End If
        End If

        ' Bond items are split by flag: BondEdit governs creating and cancelling, BondView governs
        ' viewing and printing, BondPayments the payment items, and BondRefunds refunds and
        ' forfeits. Bond Payment may also have been hidden already by the ReceiveMoney check.
        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.BondEdit) Then
            cmdNewBond.Visible = False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Cancel Bond").Visible = False
        End If
        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.BondView) Then
            UltraExplorerBar1.Groups("Bond Tasks").Items("View Bond").Visible = False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Print Bond").Visible = False
        End If
        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.BondPayments) Then
            UltraExplorerBar1.Groups("Bond Tasks").Items("Pay Off Bond").Visible = False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Bond Payment").Visible = False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Bondsman Pay").Visible = False
        End If
        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.BondRefunds) Then
            UltraExplorerBar1.Groups("Bond Tasks").Items("Refund").Visible = False
            UltraExplorerBar1.Groups("Bond Tasks").Items("Forfeit").Visible = False
        End If

        If Not GlobalSettings.UserOptions.WisconsinBondingCR203 Then
            UltraExplorerBar1.Groups("Bond Tasks").Items("View CR203").Visible = False
        End If

        ' A CreditCardStoragePropertyGroupID of 0 hides the bond credit-card payment item.
        If GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID = 0 Then
            UltraExplorerBar1.Groups("Bond Tasks").Items("BondCCPay").Visible = False
        End If

        ' Without EditResidents the save and restriction buttons are disabled and the new-bond
        ' button is hidden, just as the BondEdit check hides it.
        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.EditResidents) Then
            cmdSave.Enabled = False
            cmdAssignRestriction.Enabled = False
            cmdDeleteRestriction.Enabled = False
            cmdNewBond.Visible = False
        End If

        If Not objCurrentUser.IsAllowed(User.UserAccessFlag.PayrollJobEdit) Then
            cmdNewJobAssignment.Visible = False
        End If

        'disable holds unless enable holds selected
        If Not GlobalSettings.UserOptions.EnableHoldInterface Then
            UltraTabControl1.Tabs("Holds").Visible = False
        Else
            UltraTabControl1.Tabs("Holds").Visible = True
        End If

        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PhonePinReports) Then
            chkPinHistory.Visible = False
        End If

        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CreateHolds) Then
            cmdNewHold.Enabled = False
        End If

        ' PreBookingSetup reloads the site funds when its first tests pass, so this call can reach
        ' beyond the control itself.
        If PreBookingSetup() Then
            UltraExplorerBar1.Groups("Common Tasks").Items("PreBookingDetails").Visible = True
            UltraExplorerBar1.Groups("Transactions").Items("PreBookingEdit").Visible = True
        Else
            UltraExplorerBar1.Groups("Common Tasks").Items("PreBookingDetails").Visible = False
            UltraExplorerBar1.Groups("Transactions").Items("PreBookingEdit").Visible = False
        End If

        ' Must stay after every item-visibility decision above, since it judges each group by its
        ' items' final state; it only hides groups and never restores one.
        DisableEmptyBarGroups()

    End Sub

    ''' <summary>
    ''' Checks if Prebooking is setup
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>NOTE should ever be placed in routines so we dont run through this every prebooking record</remarks>
    Private Function PreBookingSetup() As Boolean
        ' The result starts False and becomes True only when pre-booking is enabled,
        ' PreBookingFundID is above 0, the user holds PreBooking, and that fund is found among the
        ' site funds and is active. For example, a fund ID of 0 returns False without loading
        ' funds, because AndAlso stops at that test.
        Dim _PreBookingEnabled As Boolean = False

        If GlobalSettings.UserOptions.PreBookingEnabled AndAlso GlobalSettings.UserOptions.PreBookingFundID > 0 _
            AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBooking) Then
            ' Funds are loaded before the lookup so that Find searches the current site funds; a
            ' fund that is missing or inactive leaves the result False.
            GlobalSettings.LoadSiteFunds()
            Dim objFundToTransferTo As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PreBookingFundID)

            If objFundToTransferTo IsNot Nothing AndAlso objFundToTransferTo.IsActive Then
                _PreBookingEnabled = True
            End If
        End If


        Return _PreBookingEnabled

    End Function

    '''' <summary>
    '''' Disables any button bars that do not have any active items
    '''' </summary>
    '''' <remarks></remarks>
    Private Sub DisableEmptyBarGroups()
        Dim ItemsFound As Boolean
        Dim ItemGroups As UltraExplorerBarGroupsCollection = UltraExplorerBar1.Groups
        Dim ItemGroup As UltraExplorerBarGroup
        For Each ItemGroup In ItemGroups
            ' ItemsFound is reset for each group, so every group is judged only on its own items;
            ' a group with no items at all is hidden too.
            ItemsFound = False
            Dim myItems As UltraExplorerBarItemsCollection = ItemGroup.Items
            Dim myItem As UltraExplorerBarItem
            For Each myItem In myItems
                If myItem.Visible = True Then
                    ItemsFound = True
                End If
            Next
            If ItemsFound = False Then
                ' Groups are only hidden here, never shown, so a group with a visible item keeps
                ' whatever Visible it already had, such as the WR Debit Card group hidden in
                ' SecurityDisplay.
                ItemGroup.Visible = False
            End If
        Next

    End Sub


#End Region

#Region "Locations"

    ''' <summary>
    ''' Fills the combos in order from level 1 downward, because in database mode each lower level
    ''' queries on the text of the levels above it. ResidentLocationFields sets how many are filled:
    ''' a value of 2 fills Location1 and Location2, and any value above 3 fills all four.
    ''' </summary>
    Private Sub UpdateLocationCombos()
        If GlobalSettings.UserOptions.ResidentLocationFields > 0 Then
            UpdateLocation1Combo()
            If GlobalSettings.UserOptions.ResidentLocationFields > 1 Then
                UpdateLocation2Combo()
                If GlobalSettings.UserOptions.ResidentLocationFields > 2 Then
                    UpdateLocation3Combo()
                    If GlobalSettings.UserOptions.ResidentLocationFields > 3 Then
                        UpdateLocation4Combo()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both modes store the location name as DataValue, so the combo's value is the name text
    ''' either way.
    ''' </summary>
    Private Sub UpdateLocation1Combo()
        Dim lngFacilityItem As Infragistics.Win.ValueListItem
        Dim dsLocations As DataSet
        Dim dr As DataRow
        If GlobalSettings.UserOptions.UsePreDefinedLocations Then
            With GlobalSettings.Locations
                Try
                    ' The filter narrows the shared GlobalSettings.Locations list to Location1
                    ' entries sorted by name, and the loop reads that list while the filter is
                    ' active. The Finally removes the filter even if filling fails, so other code
                    ' reading the shared list does not find it still filtered.
                    .ActivateFilter("Type = " & libLockdown.Location.LocationType.Location1, "Name ASC", DataViewRowState.CurrentRows)
                    cmbLocation1.Items.Clear()
                    For Each _Location As Location In GlobalSettings.Locations
                        lngFacilityItem = New Infragistics.Win.ValueListItem
                        lngFacilityItem.DisplayText = _Location.Name
                        lngFacilityItem.DataValue = _Location.Name
                        cmbLocation1.Items.Add(lngFacilityItem)
                    Next
                Finally
                    .DeactivateFilter()
                End Try
            End With
        Else
            ' Database mode takes every Location1 value with no parent key, reading the Location1
            ' column of the first returned table.
            dsLocations = FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.Location1, 0, 0, 0)
            cmbLocation1.Items.Clear()
            For Each dr In dsLocations.Tables(0).Rows
                lngFacilityItem = New Infragistics.Win.ValueListItem
                lngFacilityItem.DisplayText = CStr(dr("Location1"))
                lngFacilityItem.DataValue = dr("Location1")
                cmbLocation1.Items.Add(lngFacilityItem)
            Next
        End If
    End Sub

    Private Sub UpdateLocation2Combo()
        Dim lngFacilityItem As Infragistics.Win.ValueListItem
        Dim dsLocations As DataSet
        Dim dr As DataRow
        If GlobalSettings.UserOptions.UsePreDefinedLocations Then
            With GlobalSettings.Locations
                Try
                    ' In predefined mode every Location2 entry is listed regardless of what
                    ' Location1 holds; only database mode narrows by parent.
                    .ActivateFilter("Type = " & libLockdown.Location.LocationType.Location2, "Name ASC", DataViewRowState.CurrentRows)
                    cmbLocation2.Items.Clear()
                    For Each _Location As Location In GlobalSettings.Locations
                        lngFacilityItem = New Infragistics.Win.ValueListItem
                        lngFacilityItem.DisplayText = _Location.Name
                        lngFacilityItem.DataValue = _Location.Name
                        cmbLocation2.Items.Add(lngFacilityItem)
                    Next
                Finally
                    .DeactivateFilter()
                End Try
            End With
        Else
            cmbLocation2.Items.Clear()
            ' The query is keyed on the current Location1 text, passed through EscapeQuotes, so
            ' cmbLocation1 must already hold its value before this runs.
            dsLocations = FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.Location2By1, EscapeQuotes(cmbLocation1.Text), 0, 0)
            For Each dr In dsLocations.Tables(0).Rows
                lngFacilityItem = New Infragistics.Win.ValueListItem
                lngFacilityItem.DisplayText = CStr(dr("Location2"))
                lngFacilityItem.DataValue = dr("Location2")
                cmbLocation2.Items.Add(lngFacilityItem)
            Next
        End If
    End Sub

    Private Sub UpdateLocation3Combo()
        Dim lngFacilityItem As Infragistics.Win.ValueListItem
        Dim dsLocations As DataSet
        Dim dr As DataRow
        If GlobalSettings.UserOptions.UsePreDefinedLocations Then
            With GlobalSettings.Locations
                Try
                    ' Same filter-and-restore pattern as Location1, here for Location3 entries.
                    .ActivateFilter("Type = " & libLockdown.Location.LocationType.Location3, "Name ASC", DataViewRowState.CurrentRows)
                    cmbLocation3.Items.Clear()
                    For Each _Location As Location In GlobalSettings.Locations
                        lngFacilityItem = New Infragistics.Win.ValueListItem
                        lngFacilityItem.DisplayText = _Location.Name
                        lngFacilityItem.DataValue = _Location.Name
                        cmbLocation3.Items.Add(lngFacilityItem)
                    Next
                Finally
                    .DeactivateFilter()
                End Try
            End With
        Else
            cmbLocation3.Items.Clear()
            ' Narrowed by both the Location1 and Location2 texts, so the list reflects those two
            ' values as they stood when it was filled.
            dsLocations = FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.Location3By2, EscapeQuotes(cmbLocation1.Text), EscapeQuotes(cmbLocation2.Text), 0) 'added Quotes for translation

            For Each dr In dsLocations.Tables(0).Rows
                lngFacilityItem = New Infragistics.Win.ValueListItem
                lngFacilityItem.DisplayText = CStr(dr("Location3"))
                lngFacilityItem.DataValue = dr("Location3")
                cmbLocation3.Items.Add(lngFacilityItem)
            Next
        End If
    End Sub

    Private Sub UpdateLocation4Combo()
        Dim lngFacilityItem As Infragistics.Win.ValueListItem
        Dim dsLocations As DataSet
        Dim dr As DataRow
        If GlobalSettings.UserOptions.UsePreDefinedLocations Then
            With GlobalSettings.Locations
                Try
                    .ActivateFilter("Type = " & libLockdown.Location.LocationType.Location4, "Name ASC", DataViewRowState.CurrentRows)
                    cmbLocation4.Items.Clear()
                    For Each _Location As Location In GlobalSettings.Locations
                        lngFacilityItem = New Infragistics.Win.ValueListItem
                        lngFacilityItem.DisplayText = _Location.Name
                        lngFacilityItem.DataValue = _Location.Name
                        cmbLocation4.Items.Add(lngFacilityItem)
                    Next
                Finally
                    .DeactivateFilter()
                End Try
            End With
        Else
            cmbLocation4.Items.Clear()
            ' Keyed on all three parent texts, each passed through EscapeQuotes before the query.
            dsLocations = FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.Location4By3, EscapeQuotes(cmbLocation1.Text), EscapeQuotes(cmbLocation2.Text), EscapeQuotes(cmbLocation3.Text)) 'added Quotes for translation
            For Each dr In dsLocations.Tables(0).Rows
                lngFacilityItem = New Infragistics.Win.ValueListItem
                lngFacilityItem.DisplayText = CStr(dr("Location4"))
                lngFacilityItem.DataValue = dr("Location4")
                cmbLocation4.Items.Add(lngFacilityItem)
            Next
        End If
    End Sub

#End Region

#Region "Report Tab Control"

    Private Sub UpdateReportDates()
        ' Day and month are both 1, so the string converts to the same date under month-first or
        ' day-first cultures; the range then runs from that date through today.
        dtStartDate.Value = CDate("1/1/1990")
        dtEndDate.Value = Date.Today
    End Sub

#End Region

#Region "Update Tabs"


#Region "Tab Setup"

    Private Sub UpdateGenderDisplay()
        'update the visibility of the gender label and dropdown according to user options
        If GlobalSettings.UserOptions.ResidentGenderTracked Then
            lblGender.Visible = True
            txtGender.Visible = True
        Else
            lblGender.Visible = False
            txtGender.Visible = False
        End If
    End Sub

    Private Sub UpdateBookInDisplay()
        If GlobalSettings.UserOptions.ResidentBookInTracked Then
            lblBookIn.Visible = True
            meBookIn.Visible = True
            ' Reads lblEthnic.Visible, so the ethnic visibility must already be set. When the
            ' ethnic label is hidden, the book-in label and box move left into its column to close
            ' the gap.
            If Not lblEthnic.Visible Then
                lblBookIn.Left = lblEthnic.Left
                meBookIn.Left = cmbEthnic.Left
            End If
        Else
            lblBookIn.Visible = False
            meBookIn.Visible = False
        End If
    End Sub

    Private Sub UpdateEthnicDisplay()
        'update the visibility of the ethnic label and dropdown according to user options
        If GlobalSettings.UserOptions.ResidentEthnicTracked Then
            lblEthnic.Visible = True
            cmbEthnic.Visible = True
        Else
            lblEthnic.Visible = False
            cmbEthnic.Visible = False
        End If
    End Sub

    Private Sub UpdateAddressDisplay()
        'update the visibility of the address label and dropdown according to user options
        If GlobalSettings.UserOptions.ResidentAddressTracked Then
            cmdContacts.Visible = True
            ' New address tracking routes address entry through the contacts button, which moves
            ' to x 584 at its current height, and hides the inline address fields.
            If GlobalSettings.UserOptions.UseNewAddressTracking Then
                cmdContacts.Location = New System.Drawing.Point(584, cmdContacts.Location.Y)
                lblAddress.Visible = False : txtAddress.Visible = False : txtCity.Visible = False : txtState.Visible = False : txtZIP.Visible = False
            Else
                ' The address row moves up to the ethnic row's Top only when the ethnic combo, the
                ' book-in box and the savings checkbox are all hidden, so their visibility must be
                ' set before this runs.
                If Not cmbEthnic.Visible And Not meBookIn.Visible And Not chkSavings.Visible Then
                    lblAddress.Top = cmbEthnic.Top
                    txtAddress.Top = cmbEthnic.Top
                    txtCity.Top = cmbEthnic.Top
                    txtState.Top = cmbEthnic.Top
                    txtZIP.Top = cmbEthnic.Top
                    cmdContacts.Top = cmbEthnic.Top
                End If
                lblAddress.Visible = True : txtAddress.Visible = True : txtCity.Visible = True : txtState.Visible = True : txtZIP.Visible = True
            End If
        Else
            cmdContacts.Visible = False
            lblAddress.Visible = False : txtAddress.Visible = False : txtCity.Visible = False : txtState.Visible = False : txtZIP.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' ResidentSSNTracked is also one of the options SecurityDisplay requires before payment plans
    ''' are enabled, alongside address tracking, new address tracking and driver's license tracking.
    ''' </summary>
    Private Sub UpdateSSNDisplay()
        'update the visibility of the social security label and textbox according to user options
        If GlobalSettings.UserOptions.ResidentSSNTracked Then
            lblSocialSecurity.Visible = True
            txtSocialSecurity.Visible = True
        Else
            lblSocialSecurity.Visible = False
            txtSocialSecurity.Visible = False
        End If

    End Sub

    Private Sub UpdateDriversLicenseDisplay()
        'update the visibility of the driver's license label and dropdown according to user options
        If GlobalSettings.UserOptions.ResidentDriversLicenseTracked Then
            lblDriversLicense.Visible = True
            txtDriversLicense.Visible = True
        Else
            lblDriversLicense.Visible = False
            txtDriversLicense.Visible = False
        End If
    End Sub

#End Region

#End Region


#Region "Pin Reset Functions and picturebox $%* yucky copies"


#End Region

End Class
