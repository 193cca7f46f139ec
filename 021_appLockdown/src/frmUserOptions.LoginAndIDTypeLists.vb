' Fills the user options form's drop-down lists for logon type, Lattice export ID, Cysaria web
' service PIN export and resident ID types. It also shows or hides a logo error label as the
' invoice logo path changes. Each loader clears its combo, adds items whose data values are enum
' members, and preselects the item that matches the value held in Globals.GlobalSettings.
' Preselection uses hard-coded positions, so the index in each check must equal that item's place
' in the order items are added.
Imports libLockdown
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' Receives settings values read at the end of the Lattice loaders, and each call overwrites
    ''' it.
    ''' </summary>
    Private _tempLoadObject As Object

    ''' <summary>
    ''' Runs on every edit of the path, so the label follows the text as it is typed. It is shown
    ''' while IsValidImage rejects the current text and hidden once it accepts it.
    ''' </summary>
    Private Sub txtInvoiceLogoPath_ValueChanged(sender As Object, e As EventArgs) Handles txtInvoiceLogoPath.ValueChanged
        lblLogoError.Visible = Not IsValidImage(txtInvoiceLogoPath.Text)
    End Sub

    ''' <summary>
    ''' The selection is set by position right after each item is added. For example, an LDAPAuth
    ''' setting selects the second item with SelectedIndex 1. If the stored logon type matches none
    ''' of the three members, no index is assigned here.
    ''' </summary>
    Private Sub LoadLoginTypes()
        '   Create a ValueListItem.
        Dim objListItem As New Infragistics.Win.ValueListItem

        ' Clearing first stops repeat calls from duplicating entries and keeps the fixed indices
        ' below lined up with the items.
        cmbLoginTypes.Items.Clear()
        objListItem.DisplayText = "Standard"
        objListItem.DataValue = SiteOptions.LogonTypes.Standard
        cmbLoginTypes.Items.Add(objListItem)

        If (Globals.GlobalSettings.SiteOptions.LogonType = SiteOptions.LogonTypes.Standard) Then
            cmbLoginTypes.SelectedIndex = 0
        End If

        ' A new item is needed because the earlier one is already in the list. Changing its text
        ' and value would alter the Standard entry instead of adding another.
        objListItem = New Infragistics.Win.ValueListItem
        objListItem.DisplayText = "Ldap Auth"
        objListItem.DataValue = SiteOptions.LogonTypes.LDAPAuth
        cmbLoginTypes.Items.Add(objListItem)

        If (Globals.GlobalSettings.SiteOptions.LogonType = SiteOptions.LogonTypes.LDAPAuth) Then
            cmbLoginTypes.SelectedIndex = 1
        End If

        objListItem = New Infragistics.Win.ValueListItem
        objListItem.DisplayText = "SSO"
        objListItem.DataValue = SiteOptions.LogonTypes.SSO
        cmbLoginTypes.Items.Add(objListItem)

        If (Globals.GlobalSettings.SiteOptions.LogonType = SiteOptions.LogonTypes.SSO) Then
            cmbLoginTypes.SelectedIndex = 2
        End If

    End Sub

    ''' <summary>
    ''' Adds two entries, APIN at index 0 and DOCID at index 1, and matches them against the stored
    ''' phone Lattice export ID type.
    ''' </summary>
    Public Sub LoadLatticeIDTypes()
        '   Create a ValueListItem.
        Dim objListItem As Infragistics.Win.ValueListItem

        cmbLatticeExportID.Items.Clear()

        objListItem = New Infragistics.Win.ValueListItem
        objListItem.DisplayText = "APIN"
        objListItem.DataValue = LatticeDebitTimeIO.IdFields.APIN
        cmbLatticeExportID.Items.Add(objListItem)

        If (Globals.GlobalSettings.UserOptions.PhoneLatticeExportIDType = LatticeDebitTimeIO.IdFields.APIN) Then
            cmbLatticeExportID.SelectedIndex = 0
        End If

        objListItem = New Infragistics.Win.ValueListItem
        objListItem.DisplayText = "DOCID"
        objListItem.DataValue = LatticeDebitTimeIO.IdFields.DOCID
        cmbLatticeExportID.Items.Add(objListItem)
        If (Globals.GlobalSettings.UserOptions.PhoneLatticeExportIDType = LatticeDebitTimeIO.IdFields.DOCID) Then
            cmbLatticeExportID.SelectedIndex = 1
        End If

        ' Reads the settings entry keyed by this combo's Name into the shared field. The combo's
        ' selection is not changed by this line.
        _tempLoadObject = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate(cmbLatticeExportID.Name)
    End Sub

    ''' <summary>
    ''' Adds five PIN export formats in a fixed order. Unlike the other loaders, it picks the
    ''' selection after all items exist, in a single assignment.
    ''' </summary>
    Public Sub LoadCysariaWSPINExportTypes()
        '   Create a ValueListItem.
        Dim objListItem As Infragistics.Win.ValueListItem

        cmbCysariaWSPINExport.Items.Clear()

        objListItem = New Infragistics.Win.ValueListItem
        objListItem.DisplayText = "Default"
        objListItem.DataValue = CysaRiaWSInterface.PINExportTypes.DefaultPINFormat
        cmbCysariaWSPINExport.Items.Add(objListItem)

        objListItem = New Infragistics.Win.ValueListItem
        objListItem.DisplayText = "Resident ID Default"
        objListItem.DataValue = CysaRiaWSInterface.PINExportTypes.ResidentIDAppendPINIfAvailable
        cmbCysariaWSPINExport.Items.Add(objListItem)

        objListItem = New Infragistics.Win.ValueListItem
        objListItem.DisplayText = "Resident ID + PIN"
        objListItem.DataValue = CysaRiaWSInterface.PINExportTypes.ResidentIDAndPIN
        cmbCysariaWSPINExport.Items.Add(objListItem)

        objListItem = New Infragistics.Win.ValueListItem
        objListItem.DisplayText = "Alt. ID Only"
        objListItem.DataValue = CysaRiaWSInterface.PINExportTypes.PhoneOrderIDOnly
        cmbCysariaWSPINExport.Items.Add(objListItem)

        objListItem = New Infragistics.Win.ValueListItem
        objListItem.DisplayText = "Alt. ID + PIN"
        objListItem.DataValue = CysaRiaWSInterface.PINExportTypes.PhoneOrderIDAndPIN
        cmbCysariaWSPINExport.Items.Add(objListItem)

        ' The returned value is used directly as a position. The five items above must therefore
        ' keep this order for the stored choice to land on the matching entry.
        cmbCysariaWSPINExport.SelectedIndex = Globals.GlobalSettings.UserOptions.CysariaWSExportPINType(cmbCysariaWSPINExport.Name)

    End Sub

    ''' <summary>
    ''' Fills two combos in lockstep with the same six resident ID types, so each type has the same
    ''' index in both. Each combo is then preselected from its own setting, PhoneLatticeIDType or
    ''' ResidentWristbandIDType, and the two settings may differ. For example, with DocNumber in one
    ''' and SocialSecurityID in the other, the first combo ends at index 2 and the second at index
    ''' 5.
    ''' </summary>
    Public Sub LoadLatticeLockdownIDTypes()
        cmbLatticeLockdownID.Items.Clear()
        cmbResidentWristbandIDType.Items.Clear()

        ' This Add overload takes the data value first and the display text second. The enum
        ' member is what the item carries, and the text is what the user sees.
        cmbLatticeLockdownID.Items.Add(FinancialEntity.ResidentIDTypes.ResidentIDString, "ResidentID")
        cmbResidentWristbandIDType.Items.Add(FinancialEntity.ResidentIDTypes.ResidentIDString, "ResidentID")
        If (Globals.GlobalSettings.UserOptions.PhoneLatticeIDType = FinancialEntity.ResidentIDTypes.ResidentIDString) Then
            cmbLatticeLockdownID.SelectedIndex = 0
        End If

        If (Globals.GlobalSettings.UserOptions.ResidentWristbandIDType = FinancialEntity.ResidentIDTypes.ResidentIDString) Then
            cmbResidentWristbandIDType.SelectedIndex = 0
        End If

        cmbLatticeLockdownID.Items.Add(FinancialEntity.ResidentIDTypes.BookingID, "Booking ID")
        cmbResidentWristbandIDType.Items.Add(FinancialEntity.ResidentIDTypes.BookingID, "Booking ID")
        If (Globals.GlobalSettings.UserOptions.PhoneLatticeIDType = FinancialEntity.ResidentIDTypes.BookingID) Then
            cmbLatticeLockdownID.SelectedIndex = 1
        End If

        If (Globals.GlobalSettings.UserOptions.ResidentWristbandIDType = FinancialEntity.ResidentIDTypes.BookingID) Then
            cmbResidentWristbandIDType.SelectedIndex = 1
        End If

        cmbLatticeLockdownID.Items.Add(FinancialEntity.ResidentIDTypes.DocNumber, "DOC Number")
        cmbResidentWristbandIDType.Items.Add(FinancialEntity.ResidentIDTypes.DocNumber, "DOC Number")
        If (Globals.GlobalSettings.UserOptions.PhoneLatticeIDType = FinancialEntity.ResidentIDTypes.DocNumber) Then
            cmbLatticeLockdownID.SelectedIndex = 2
        End If

        If (Globals.GlobalSettings.UserOptions.ResidentWristbandIDType = FinancialEntity.ResidentIDTypes.DocNumber) Then
            cmbResidentWristbandIDType.SelectedIndex = 2
        End If

        cmbLatticeLockdownID.Items.Add(FinancialEntity.ResidentIDTypes.FederalID, "Federal ID")
        cmbResidentWristbandIDType.Items.Add(FinancialEntity.ResidentIDTypes.FederalID, "Federal ID")
        If (Globals.GlobalSettings.UserOptions.PhoneLatticeIDType = FinancialEntity.ResidentIDTypes.FederalID) Then
            cmbLatticeLockdownID.SelectedIndex = 3
        End If

        If (Globals.GlobalSettings.UserOptions.ResidentWristbandIDType = FinancialEntity.ResidentIDTypes.FederalID) Then
            cmbResidentWristbandIDType.SelectedIndex = 3
        End If

        cmbLatticeLockdownID.Items.Add(FinancialEntity.ResidentIDTypes.PhoneOrderID, "Phone Order ID")
        cmbResidentWristbandIDType.Items.Add(FinancialEntity.ResidentIDTypes.PhoneOrderID, "Phone Order ID")
        If (Globals.GlobalSettings.UserOptions.PhoneLatticeIDType = FinancialEntity.ResidentIDTypes.PhoneOrderID) Then
            cmbLatticeLockdownID.SelectedIndex = 4
        End If

        If (Globals.GlobalSettings.UserOptions.ResidentWristbandIDType = FinancialEntity.ResidentIDTypes.PhoneOrderID) Then
            cmbResidentWristbandIDType.SelectedIndex = 4
        End If

        ' SSN is the last entry, at index 5. A type appended after it would need index 6 in both
        ' of its checks.
        cmbLatticeLockdownID.Items.Add(FinancialEntity.ResidentIDTypes.SocialSecurityID, "SSN")
        cmbResidentWristbandIDType.Items.Add(FinancialEntity.ResidentIDTypes.SocialSecurityID, "SSN")
        If (Globals.GlobalSettings.UserOptions.PhoneLatticeIDType = FinancialEntity.ResidentIDTypes.SocialSecurityID) Then
            cmbLatticeLockdownID.SelectedIndex = 5
        End If

        If (Globals.GlobalSettings.UserOptions.ResidentWristbandIDType = FinancialEntity.ResidentIDTypes.SocialSecurityID) Then
            cmbResidentWristbandIDType.SelectedIndex = 5
        End If

        ' The next assignment replaces this one, so the field ends up holding the value read with
        ' the wristband combo's Name.
        _tempLoadObject = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate(cmbLatticeLockdownID.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.ResidentWristbandIDType(cmbResidentWristbandIDType.Name)
    End Sub

End Class
