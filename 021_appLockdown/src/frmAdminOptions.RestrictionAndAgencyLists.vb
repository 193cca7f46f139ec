' Fills the admin options form's drop-down lists for restrictions, bonding agencies, vendors and
' DRABEVO resident ID fields from database lists and the saved user options, and lets the user
' browse for two import folders. Each list loader adds a placeholder entry first, reads the
' records, adds one entry per record and selects the entry whose ID equals the stored option
' value, either by running position or by item reference. After each loop the same option getters
' are called again with each combo's Name, and their results go into the shared _tempLoadObject
' field. Position-based selection holds only while the placeholder is item 0 and record entries
' follow it in loop order. The two folder buttons fill text boxes only; they read the saved folder
' just as a starting point.
Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' Declared WithEvents, so event handlers elsewhere in the partial class can attach to these
    ''' controls with Handles clauses.
    ''' </summary>
    Friend WithEvents cmbGardeNixMedRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbBluhorseDefaultBondAgency As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtBluHorseBondingFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbDRABEVOBulkOMSJMSPrimary As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbDRABEVOBulkOMSJMSSecondary As Infragistics.Win.UltraWinEditors.UltraComboEditor

#Region "Methods"
    ''' <summary>
    ''' Loads every restriction into the restriction combos and selects each combo's saved
    ''' restriction. The weekender and housing combos list only manually assigned restrictions and
    ''' select by item reference, while the others select by position.
    ''' </summary>
    Private Sub DisplayRestrictions()
        Dim oList As New RestrictionList
        Dim oRestriction As Restriction
        Dim lItemIndex As Integer

        ' Only these eight combos are emptied first. The Selvinix, BluHorse and JailTrackerV2
        ' combos get "<None>" added on top of whatever they already hold.
        cmbWVCalrevelLOPRestriction.Items.Clear()
        cmbResidentExportRestrictions.Items.Clear()
        cmbResidentExportRestrictionsExclude.Items.Clear()
        cmbEliorOutsideInsideExcludeRestriction.Items.Clear()
        cmbGardeNixMedRestriction.Items.Clear()
        cmbXJailInmateWorkerRestriction.Items.Clear()
        cmbResidentExportRestrictionsSensitiveID.Items.Clear()
        cmbOnsiteInvExportRestriction.Items.Clear()

        ' Every combo gets a "<None>" entry with data value 0 at this point. For the combos
        ' cleared above, that makes it item 0, so the running index in the loop lines up with the
        ' combo's positions.
        cmbSelvinixNoCommissaryRestriction.Items.Add(0, "<None>")
        cmbSelvinixNoVisiationRestriction.Items.Add(0, "<None>")
        cmbSelvinixNoPhoneRestriction.Items.Add(0, "<None>")
        cmbGardeNixMedRestriction.Items.Add(0, "<None>")
        cmbBluhorseDiabeticRestriction.Items.Add(0, "<None>")
        cmbBluhorseContractRestriction.Items.Add(0, "<None>")
        cmbXJailInmateWorkerRestriction.Items.Add(0, "<None>")
        cmbBluHorseHousingRestriction.Items.Add(0, "<None>")
        cmbBluHorseWeekenderRestriction.Items.Add(0, "<None>")
        cmbJailTrackerV2BookingRestriction.Items.Add(0, "<None>")
        cmbJailTrackerV2HousingRestriction.Items.Add(0, "<None>")
        cmbWVCalrevelLOPRestriction.Items.Add(0, "<None>")
        cmbResidentExportRestrictions.Items.Add(0, "<None>")
        cmbResidentExportRestrictionsExclude.Items.Add(0, "<None>")
        cmbEliorOutsideInsideExcludeRestriction.Items.Add(0, "<None>")
        cmbResidentExportRestrictionsSensitiveID.Items.Add(0, "<None>")
        cmbOnsiteInvExportRestriction.Items.Add(0, "<None>")
        ' Only this combo is forced to "<None>" up front, so it still shows "<None>" when no
        ' restriction matches its saved ID. The other combos get a selection only from a match
        ' inside the loop.
        cmbOnsiteInvExportRestriction.SelectedIndex = 0

        ' Fetches all restrictions, then sorts the view by Name so the display order and the
        ' running index follow the same order.
        oList.dbfind(RestrictionList.DBFindEnum.All, 0)
        oList.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each oRestriction In oList
            ' The index is incremented before use, so the first restriction gets 1, just after
            ' "<None>" at 0. Example: with "Alpha" (ID 7) then "Beta" (ID 3) and a saved ID of 3,
            ' Beta is reached with lItemIndex 2 and becomes the selected entry.
            lItemIndex += 1
            cmbWVCalrevelLOPRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbResidentExportRestrictions.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbResidentExportRestrictionsExclude.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbEliorOutsideInsideExcludeRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbSelvinixNoCommissaryRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbSelvinixNoVisiationRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbSelvinixNoPhoneRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbGardeNixMedRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbBluhorseDiabeticRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbBluhorseContractRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbXJailInmateWorkerRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbJailTrackerV2BookingRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbJailTrackerV2HousingRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbResidentExportRestrictionsSensitiveID.Items.Add(oRestriction.RestrictionID, oRestriction.Name)
            cmbOnsiteInvExportRestriction.Items.Add(oRestriction.RestrictionID, oRestriction.Name)

            ' Only manually assigned restrictions go into the weekender and housing combos. Their
            ' positions there therefore differ from lItemIndex: if only "Beta" qualifies it sits
            ' at 1 while lItemIndex is 2. That is why these two combos select by item reference
            ' rather than by index.
            If oRestriction.IsManualAssign Then
                Dim oItem As ValueListItem

                ' A separate ValueListItem is built for each of the two combos, so each combo
                ' holds and selects its own item instance.
                oItem = New ValueListItem(oRestriction.RestrictionID, oRestriction.Name)
                cmbBluHorseWeekenderRestriction.Items.Add(oItem)

                ' A saved ID that belongs to a restriction without IsManualAssign is never
                ' selected in this combo, because that restriction is not added to it.
                If libLockdown.Globals.GlobalSettings.UserOptions.BluHorseWeekenderRestrictionID("") = oRestriction.RestrictionID Then
                    cmbBluHorseWeekenderRestriction.SelectedItem = oItem
                End If

                ' The housing combo is matched against the BluHorse daily billing option, not an
                ' option named for housing.
                oItem = New ValueListItem(oRestriction.RestrictionID, oRestriction.Name)
                cmbBluHorseHousingRestriction.Items.Add(oItem)

                If libLockdown.Globals.GlobalSettings.UserOptions.BluHorseDailyBillingRestrictionID("") = oRestriction.RestrictionID Then
                    cmbBluHorseHousingRestriction.SelectedItem = oItem
                End If
            End If

            ' Each check compares the stored option, read with an empty argument, to the current
            ' restriction. With duplicate IDs the later restriction in name order wins, since each
            ' match overwrites the selection.
            If libLockdown.Globals.GlobalSettings.UserOptions.SelvinixNoCommissaryRestrictionID("") = oRestriction.RestrictionID Then
                cmbSelvinixNoCommissaryRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.SelvinixNoVisitationRestrictionID("") = oRestriction.RestrictionID Then
                cmbSelvinixNoVisiationRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.SelvinixNoPhoneRestrictionID("") = oRestriction.RestrictionID Then
                cmbSelvinixNoPhoneRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.GardeNixMedicalFundRestrictionID("") = oRestriction.RestrictionID Then
                cmbGardeNixMedRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.BluHorseDiabeticRestrictionID("") = oRestriction.RestrictionID Then
                cmbBluhorseDiabeticRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.BluHorseContractRestrictionID("") = oRestriction.RestrictionID Then
                cmbBluhorseContractRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.XJailInmateWorkerRestriction("") = oRestriction.RestrictionID Then
                cmbXJailInmateWorkerRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.JailTrackerV2BookingRestrictionID("") = oRestriction.RestrictionID Then
                cmbJailTrackerV2BookingRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.JailTrackerV2HousingRestrictionID("") = oRestriction.RestrictionID Then
                cmbJailTrackerV2HousingRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.WVCalrevelLOPRestrictionID("") = oRestriction.RestrictionID Then
                cmbWVCalrevelLOPRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.ResidentXMLExportRestrictionID("") = oRestriction.RestrictionID Then
                cmbResidentExportRestrictions.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.ResidentXMLExportRestrictionIDExclude("") = oRestriction.RestrictionID Then
                cmbResidentExportRestrictionsExclude.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.EliorOutsideInsideRestrictionIDExclude("") = oRestriction.RestrictionID Then
                cmbEliorOutsideInsideExcludeRestriction.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID("") = oRestriction.RestrictionID Then
                cmbResidentExportRestrictionsSensitiveID.SelectedIndex = lItemIndex
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.OnsiteInvExportRestrictionID("") = oRestriction.RestrictionID Then
                cmbOnsiteInvExportRestriction.SelectedIndex = lItemIndex
            End If
        Next

        ' The same option getters are called again, this time passing each combo's Name. Each
        ' result overwrites _tempLoadObject, so after this block it holds only the result of the
        ' last call.
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.WVCalrevelLOPRestrictionID(cmbWVCalrevelLOPRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.ResidentXMLExportRestrictionID(cmbResidentExportRestrictions.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.ResidentXMLExportRestrictionIDExclude(cmbResidentExportRestrictionsExclude.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.EliorOutsideInsideRestrictionIDExclude(cmbEliorOutsideInsideExcludeRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.SelvinixNoCommissaryRestrictionID(cmbSelvinixNoCommissaryRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.SelvinixNoVisitationRestrictionID(cmbSelvinixNoVisiationRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.SelvinixNoPhoneRestrictionID(cmbSelvinixNoPhoneRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.GardeNixMedicalFundRestrictionID(cmbGardeNixMedRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.BluHorseContractRestrictionID(cmbBluhorseContractRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.BluHorseDiabeticRestrictionID(cmbBluhorseDiabeticRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.XJailInmateWorkerRestriction(cmbXJailInmateWorkerRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.BluHorseDailyBillingRestrictionID(cmbBluHorseHousingRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.BluHorseWeekenderRestrictionID(cmbBluHorseWeekenderRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.JailTrackerV2BookingRestrictionID(cmbJailTrackerV2BookingRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.JailTrackerV2HousingRestrictionID(cmbJailTrackerV2HousingRestriction.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID(cmbResidentExportRestrictionsSensitiveID.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.OnsiteInvExportRestrictionID(cmbOnsiteInvExportRestriction.Name)
    End Sub


    ''' <summary>
    ''' Loads bonding agencies into three default-agency combos and selects each saved agency by
    ''' running position, as DisplayRestrictions does.
    ''' </summary>
    Private Sub DisplayBondAgencies()
        Dim oList As New FinancialEntityList
        Dim oAgency As FinancialEntity
        Dim oItem As ValueListItem
        Dim lItemIndex As Integer

        ' These combos are not cleared first, so position-based selection lines up only if they
        ' are empty when this runs; the blank entry with value 0 then sits at index 0.
        cmbSouthernSoftwareSyncDefaultBondAgency.Items.Add(0, " ")
        cmbBluhorseDefaultBondAgency.Items.Add(0, " ")
        cmbJailTrackerDefaultAgency.Items.Add(0, " ")

        ' Requests financial entities of the bonding agency kind, and the filter sorts them by
        ' Name so positions follow display order.
        oList.DBFind(True, FinancialEntityList.DBFindEnum.BondingAgency, 0, True)
        oList.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        For Each oAgency In oList
            ' Incremented before the adds, so the first agency is at index 1, just after the blank
            ' entry. Example: agencies "Acme" and "Zenith" with the saved BluHorse default equal
            ' to Zenith's EntityID give SelectedIndex 2.
            lItemIndex += 1
            cmbSouthernSoftwareSyncDefaultBondAgency.Items.Add(oAgency.EntityID, oAgency.Name)
            cmbBluhorseDefaultBondAgency.Items.Add(oAgency.EntityID, oAgency.Name)
            cmbJailTrackerDefaultAgency.Items.Add(oAgency.EntityID, oAgency.Name)

            ' An agency whose EntityID matches no saved option leaves that combo's selection as it
            ' was. With several matches, the last one in name order stays selected.
            If oAgency.EntityID = libLockdown.Globals.GlobalSettings.UserOptions.SouthernSoftwareDefaultBondingAgency("") Then
                cmbSouthernSoftwareSyncDefaultBondAgency.SelectedIndex = lItemIndex
            End If

            If oAgency.EntityID = libLockdown.Globals.GlobalSettings.UserOptions.BluHorseDefaultBondingAgency("") Then
                cmbBluhorseDefaultBondAgency.SelectedIndex = lItemIndex
            End If

            If oAgency.EntityID = libLockdown.Globals.GlobalSettings.UserOptions.JailTrackerDefaultBondingAgency("") Then
                cmbJailTrackerDefaultAgency.SelectedIndex = lItemIndex
            End If
        Next

        ' Re-reads the three bonding agency options with each combo's Name; only the last result
        ' remains in _tempLoadObject.
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.SouthernSoftwareDefaultBondingAgency(cmbSouthernSoftwareSyncDefaultBondAgency.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.BluHorseDefaultBondingAgency(cmbBluhorseDefaultBondAgency.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.JailTrackerDefaultBondingAgency(cmbJailTrackerDefaultAgency.Name)
    End Sub


    ''' <summary>
    ''' Fills the import vendor and PO export vendor combos with every vendor entity and selects the
    ''' saved vendor of each. Both combos share one running index, so their positions must stay in
    ''' step.
    ''' </summary>
    Private Sub DisplayVendors()
        Dim oList As New FinancialEntityList
        Dim oEntity As FinancialEntity
        Dim lIndex As Integer

        cmbVendors.Items.Clear()
        cmbPOExportVendors.Clear()
        ' The blank entry with value 0 sits at index 0, and lIndex is advanced once here so the
        ' first vendor lands at 1.
        cmbVendors.Items.Add(0, "")
        cmbPOExportVendors.Items.Add(0, "")
        lIndex += 1

        ' No sort filter is applied here, so vendors appear in the order the list returns them.
        oList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor, True)
        For Each oEntity In oList
            ' Vendors are shown by ReceiptName rather than Name, and the EntityID is the value
            ' compared against the saved options.
            cmbVendors.Items.Add(oEntity.EntityID, oEntity.ReceiptName)

            If oEntity.EntityID = GlobalSettings.UserOptions.ImportVendor("") Then
                cmbVendors.SelectedIndex = lIndex
            End If

            cmbPOExportVendors.Items.Add(oEntity.EntityID, oEntity.ReceiptName)

            If oEntity.EntityID = GlobalSettings.UserOptions.POExportVendorID("") Then
                cmbPOExportVendors.SelectedIndex = lIndex
            End If

            ' lIndex is advanced after both adds, so it always names the position of the vendor
            ' just added in each combo. Example: the third vendor is compared while lIndex is 3.
            lIndex += 1
        Next

        ' Re-reads both vendor options with each combo's Name; the second call's result is what
        ' stays in _tempLoadObject.
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.ImportVendor(cmbVendors.Name)
        _tempLoadObject = libLockdown.Globals.GlobalSettings.UserOptions.POExportVendorID(cmbPOExportVendors.Name)
    End Sub


    ''' <summary>
    ''' Builds the primary and secondary resident ID choices for the DRABEVO bulk export and selects the
    ''' saved ones by item reference. Primary offers Permanent Number, Booking Number, System
    ''' Identifier and TID, with no blank entry. Secondary offers the same four after a blank entry.
    ''' </summary>
    Private Sub DisplayDRABEVOInputChoices()
        Dim oItem As ValueListItem

        cmbDRABEVOBulkOMSJMSPrimary.Items.Clear()
        cmbDRABEVOBulkOMSJMSSecondary.Items.Clear()

        ' The blank secondary entry carries TID as its data value, the same value as the "TID"
        ' entry added later.
        oItem = New ValueListItem
        oItem.DisplayText = " "
        oItem.DataValue = libLockdown.DRABEVOBulkOMSJMSInterface.ResidentIdField.TID
        cmbDRABEVOBulkOMSJMSSecondary.Items.Add(oItem)
        ' If the saved secondary ID is TID, this selects the blank item first. The later "TID"
        ' item then replaces that selection, so the combo ends up showing "TID".
        If libLockdown.Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSSecondaryID("") = oItem.DataValue Then
            cmbDRABEVOBulkOMSJMSSecondary.SelectedItem = oItem
        End If

        ' Each choice is built twice as separate items, one per combo, so each combo holds and can
        ' select its own instance.
        oItem = New ValueListItem
        oItem.DisplayText = "Permanent Number"
        oItem.DataValue = libLockdown.DRABEVOBulkOMSJMSInterface.ResidentIdField.PermanentNumber
        cmbDRABEVOBulkOMSJMSPrimary.Items.Add(oItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSPrimaryID("") = oItem.DataValue Then
            cmbDRABEVOBulkOMSJMSPrimary.SelectedItem = oItem
        End If
        ' Secondary options follow the blank entry, so "Permanent Number" sits at index 1 there
        ' but at index 0 in the primary combo. That is one reason selection here goes by item, not
        ' by position.
        oItem = New ValueListItem
        oItem.DisplayText = "Permanent Number"
        oItem.DataValue = libLockdown.DRABEVOBulkOMSJMSInterface.ResidentIdField.PermanentNumber
        cmbDRABEVOBulkOMSJMSSecondary.Items.Add(oItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSSecondaryID("") = oItem.DataValue Then
            cmbDRABEVOBulkOMSJMSSecondary.SelectedItem = oItem
        End If

        oItem = New ValueListItem
        oItem.DisplayText = "Booking Number"
        oItem.DataValue = libLockdown.DRABEVOBulkOMSJMSInterface.ResidentIdField.BookingNumber
        cmbDRABEVOBulkOMSJMSPrimary.Items.Add(oItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSPrimaryID("") = oItem.DataValue Then
            cmbDRABEVOBulkOMSJMSPrimary.SelectedItem = oItem
        End If
        oItem = New ValueListItem
        oItem.DisplayText = "Booking Number"
        oItem.DataValue = libLockdown.DRABEVOBulkOMSJMSInterface.ResidentIdField.BookingNumber
        cmbDRABEVOBulkOMSJMSSecondary.Items.Add(oItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSSecondaryID("") = oItem.DataValue Then
            cmbDRABEVOBulkOMSJMSSecondary.SelectedItem = oItem
        End If

        oItem = New ValueListItem
        oItem.DisplayText = "System Identifier"
        oItem.DataValue = libLockdown.DRABEVOBulkOMSJMSInterface.ResidentIdField.SystemIdentifier
        cmbDRABEVOBulkOMSJMSPrimary.Items.Add(oItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSPrimaryID("") = oItem.DataValue Then
            cmbDRABEVOBulkOMSJMSPrimary.SelectedItem = oItem
        End If
        oItem = New ValueListItem
        oItem.DisplayText = "System Identifier"
        oItem.DataValue = libLockdown.DRABEVOBulkOMSJMSInterface.ResidentIdField.SystemIdentifier
        cmbDRABEVOBulkOMSJMSSecondary.Items.Add(oItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSSecondaryID("") = oItem.DataValue Then
            cmbDRABEVOBulkOMSJMSSecondary.SelectedItem = oItem
        End If

        ' Primary has no blank entry. If the saved primary ID matches none of the four values,
        ' this method sets no primary selection.
        oItem = New ValueListItem
        oItem.DisplayText = "TID"
        oItem.DataValue = libLockdown.DRABEVOBulkOMSJMSInterface.ResidentIdField.TID
        cmbDRABEVOBulkOMSJMSPrimary.Items.Add(oItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSPrimaryID("") = oItem.DataValue Then
            cmbDRABEVOBulkOMSJMSPrimary.SelectedItem = oItem
        End If
        oItem = New ValueListItem
        oItem.DisplayText = "TID"
        oItem.DataValue = libLockdown.DRABEVOBulkOMSJMSInterface.ResidentIdField.TID
        cmbDRABEVOBulkOMSJMSSecondary.Items.Add(oItem)
        If libLockdown.Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSSecondaryID("") = oItem.DataValue Then
            cmbDRABEVOBulkOMSJMSSecondary.SelectedItem = oItem
        End If

    End Sub
    ''' <summary>
    ''' Lets the user pick the BluHorse bonding import folder. The dialog starts from the saved
    ''' folder, and only the text box changes here.
    ''' </summary>
    Private Sub cmdBluHorseBondingImportFolder_Click(sender As Object, e As EventArgs) Handles cmdBluHorseBondingImportFolder.Click
        Try
            ' The dialog helper receives the prompt and the saved folder as its starting path, and
            ' returns the chosen path.
            Dim sFolder As String = FolderBrowserDialogPath("Select the BluHorse Bonding Interface Import Folder.",
                                                            libLockdown.Globals.GlobalSettings.UserOptions.BluHorseBondingImportFolder(""))

            ' An empty result leaves the text box unchanged. Any exception is caught and ignored,
            ' which also leaves the text as it was.
            If sFolder <> "" Then
                txtBluHorseBondingFolder.Text = sFolder
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the BluHorse button, but for the general import folder and its own text box.
    ''' </summary>
    Private Sub cmdImportFolder_Click(sender As Object, e As EventArgs) Handles cmdImportFolder.Click
        Try
            ' The saved ImportFolder option is read only to seed the dialog's starting folder.
            Dim sFolder As String = FolderBrowserDialogPath("Select Import Folder.", libLockdown.Globals.GlobalSettings.UserOptions.ImportFolder(""))

            ' Only a non-empty path replaces the text box contents.
            If sFolder <> "" Then
                txtImportFolder.Text = sFolder
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
