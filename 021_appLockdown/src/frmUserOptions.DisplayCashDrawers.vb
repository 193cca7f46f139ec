' Fills the user-options form's drop-down lists from the settings in
' Globals.GlobalSettings.UserOptions: fixed choices such as receipt formats, bill-acceptor ports,
' adjustment types and weekdays, plus cash drawers and restrictions loaded from the database. Each
' method adds one item per choice and sets SelectedIndex by counting positions as it adds, so
' where a saved value lands depends on the order of the adds and on any leading "None" or
' "<Default>" entry. Many settings are also read with the control's Name as argument, and the
' result is kept in _tempLoadObject. DisplayCashDrawers drives the other drawer lists, each of
' which queries the drawers again and sorts them by name.
Imports libLockdown
Imports libDebitCards
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Net.Mail
Imports libLockdown.Globals
Imports Infragistics.Win.UltraWinMaskedEdit

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' Set True on entry to DisplayResidentRestrictions and back to False only at its last line, so
    ''' an exception during the fill would leave it True.
    ''' </summary>
    Private _WeeklyRestrictionAutoupdating As Boolean

    ''' <summary>
    ''' Builds the receipt-format list in a fixed order; the index set after each add is that item's
    ''' position, so moving or inserting an item means renumbering every later SelectedIndex. If the
    ''' saved format matches none of the eight, the selection is left as it was.
    ''' </summary>
    Private Sub DisplayInventoryReceiptFormats()
        cmbInventoryReceiptFormat.Clear()

        '' add choices to list
        Dim vli As New ValueListItem
        vli.DataValue = InventoryReceiptFormats.InventoryReceiptTypes.DefaultType
        vli.DisplayText = InventoryReceiptFormats.DisplayName(CType(vli.DataValue, InventoryReceiptFormats.InventoryReceiptTypes))
        cmbInventoryReceiptFormat.Items.Add(vli)
        ' DataValue is an Object, so this comparison with the saved format is late-bound rather
        ' than a typed enum comparison.
        If vli.DataValue = Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat Then cmbInventoryReceiptFormat.SelectedIndex = 0

        vli = New ValueListItem
        vli.DataValue = InventoryReceiptFormats.InventoryReceiptTypes.StandardTractor
        vli.DisplayText = InventoryReceiptFormats.DisplayName(CType(vli.DataValue, InventoryReceiptFormats.InventoryReceiptTypes))
        cmbInventoryReceiptFormat.Items.Add(vli)
        If vli.DataValue = Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat Then cmbInventoryReceiptFormat.SelectedIndex = 1

        vli = New ValueListItem
        vli.DataValue = InventoryReceiptFormats.InventoryReceiptTypes.EasyPickTractor
        vli.DisplayText = InventoryReceiptFormats.DisplayName(CType(vli.DataValue, InventoryReceiptFormats.InventoryReceiptTypes))
        cmbInventoryReceiptFormat.Items.Add(vli)
        If vli.DataValue = Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat Then cmbInventoryReceiptFormat.SelectedIndex = 2

        vli = New ValueListItem
        vli.DataValue = InventoryReceiptFormats.InventoryReceiptTypes.ExtendedLaser
        vli.DisplayText = InventoryReceiptFormats.DisplayName(CType(vli.DataValue, InventoryReceiptFormats.InventoryReceiptTypes))
        cmbInventoryReceiptFormat.Items.Add(vli)
        If vli.DataValue = Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat Then cmbInventoryReceiptFormat.SelectedIndex = 3

        vli = New ValueListItem
        vli.DataValue = InventoryReceiptFormats.InventoryReceiptTypes.ContinuousLetter
        vli.DisplayText = InventoryReceiptFormats.DisplayName(CType(vli.DataValue, InventoryReceiptFormats.InventoryReceiptTypes))
        cmbInventoryReceiptFormat.Items.Add(vli)
        If vli.DataValue = Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat Then cmbInventoryReceiptFormat.SelectedIndex = 4

        vli = New ValueListItem
        vli.DataValue = InventoryReceiptFormats.InventoryReceiptTypes.Thermal80MM
        vli.DisplayText = InventoryReceiptFormats.DisplayName(CType(vli.DataValue, InventoryReceiptFormats.InventoryReceiptTypes))
        cmbInventoryReceiptFormat.Items.Add(vli)
        If vli.DataValue = Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat Then cmbInventoryReceiptFormat.SelectedIndex = 5

        vli = New ValueListItem
        vli.DataValue = InventoryReceiptFormats.InventoryReceiptTypes.Mobile55MM
        vli.DisplayText = InventoryReceiptFormats.DisplayName(CType(vli.DataValue, InventoryReceiptFormats.InventoryReceiptTypes))
        cmbInventoryReceiptFormat.Items.Add(vli)
        If vli.DataValue = Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat Then cmbInventoryReceiptFormat.SelectedIndex = 6

        vli = New ValueListItem
        vli.DataValue = InventoryReceiptFormats.InventoryReceiptTypes.EpsonDotMatrix
        vli.DisplayText = InventoryReceiptFormats.DisplayName(CType(vli.DataValue, InventoryReceiptFormats.InventoryReceiptTypes))
        cmbInventoryReceiptFormat.Items.Add(vli)
        ' Only the Epson dot-matrix format shows the printer-name box and the print-delay field.
        ' This branch only ever switches them on; other formats leave their visibility as it
        ' already was.
        If vli.DataValue = Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat Then
            cmbInventoryReceiptFormat.SelectedIndex = 7
            UltraLabel11.Visible = True
            txtReceiptPrinterLDN.Visible = True
            txtReceiptPrinterLDN.Value = Globals.GlobalSettings.UserOptions.ReceiptPrinterLDN
            UltraLabel12.Visible = True
            nmEpsonPrintDelay.Visible = True
        End If

        ' The setting is read a second time with the combo's name as argument, and the result goes
        ' to _tempLoadObject; nothing in these methods reads that field afterwards.
        _tempLoadObject = Globals.GlobalSettings.UserOptions.INVResidentReceiptFormat(cmbInventoryReceiptFormat.Name)
    End Sub

    ''' <summary>
    ''' Offers ports 1 to 32. Item i sits at index i - 1 because the list is zero-based, so a saved
    ''' port 3 selects index 2, and a saved 0 or anything above 32 selects nothing.
    ''' </summary>
    Private Sub DisplayBillAcceptorPorts()
        cmbBillAcceptorPort.Clear()

        '' add choices to list
        For i As Integer = 1 To 32 'Max of 32 serial ports.
            Dim vli As New ValueListItem
            vli.DataValue = i
            ' The display text comes from the ComPorts enum; a number without a matching member
            ' would show as the bare number.
            vli.DisplayText = CType(i, ComPorts).ToString()
            cmbBillAcceptorPort.Items.Add(vli)
            If vli.DataValue = Globals.GlobalSettings.UserOptions.BillAcceptorPort Then cmbBillAcceptorPort.SelectedIndex = i - 1
        Next

        _tempLoadObject = Globals.GlobalSettings.UserOptions.BillAcceptorPort(cmbBillAcceptorPort.Name)
    End Sub

    ''' <summary>
    ''' Two fixed choices; the default type is shown to the user as "Incoming Inventory".
    ''' </summary>
    Private Sub DisplayInvAdjustTypes()
        cmbDefaultInvAdjust.Clear()

        '' add choices to list
        Dim vli As New ValueListItem
        vli.DisplayText = "Incoming Inventory"
        vli.DataValue = Transaction.InventoryAdjustType.DefaultType
        cmbDefaultInvAdjust.Items.Add(vli)
        If vli.DataValue = Globals.GlobalSettings.UserOptions.InvAdjustDefaultType Then cmbDefaultInvAdjust.SelectedIndex = 0

        vli = New ValueListItem
        vli.DisplayText = "Inventory Count"
        vli.DataValue = Transaction.InventoryAdjustType.InventoryCount
        cmbDefaultInvAdjust.Items.Add(vli)
        If vli.DataValue = Globals.GlobalSettings.UserOptions.InvAdjustDefaultType Then cmbDefaultInvAdjust.SelectedIndex = 1

        _tempLoadObject = Globals.GlobalSettings.UserOptions.InvAdjustDefaultType(cmbDefaultInvAdjust.Name)
    End Sub

    ''' <summary>
    ''' Fills the main and bond-agency drawer combos from a single name-sorted query, then fills the
    ''' remaining drawer lists in turn. The kiosk list is not filled from here.
    ''' </summary>
    Private Sub DisplayCashDrawers()
        Dim clist As New CashDrawerList
        Dim found As CashDrawer
        Dim listcount As Long

        Dim methodCashDrawer As Long
        ' A drawer assigned to the current user takes precedence over the saved option. The saved
        ' option is read with the combo's name in both branches: here only into _tempLoadObject,
        ' in the Else as the value to select.
        If Globals.GlobalSettings.CurrentUser.CashDrawerID > 0 Then
            methodCashDrawer = Globals.GlobalSettings.CurrentUser.CashDrawerID
            _tempLoadObject = Globals.GlobalSettings.UserOptions.CashDrawerID(cmbCashDrawers.Name)
        Else
            methodCashDrawer = Globals.GlobalSettings.UserOptions.CashDrawerID(cmbCashDrawers.Name)
        End If


        cmbCashDrawers.Items.Clear()
        cmbBondCashDrawer.Items.Clear()

        clist.DBFind(CashDrawerList.DBFindEnum.All, "0", True)
        ' Sorting by name fixes the item order, and listcount relies on that order to turn a
        ' matching drawer into an index.
        clist.ActivateFilter(, "Name ASC")
        For Each found In clist
            cmbCashDrawers.Items.Add(found.CashDrawerID, found.Name)
            cmbBondCashDrawer.Items.Add(found.CashDrawerID, found.Name)
            ' Both combos get the same items in the same order, so one counter serves both.
            ' Example: drawers sorted Alpha(5), Beta(2), Gamma(9) with user drawer 9 select index
            ' 2.
            If found.CashDrawerID = methodCashDrawer Then cmbCashDrawers.SelectedIndex = listcount
            If found.CashDrawerID = Globals.GlobalSettings.UserOptions.BondAgencyCashDrawerID Then cmbBondCashDrawer.SelectedIndex = listcount
            listcount += 1
        Next

        _tempLoadObject = Globals.GlobalSettings.UserOptions.BondAgencyCashDrawerID(cmbBondCashDrawer.Name)


        ' Each of these builds its own list from a fresh query, so they do not depend on the
        ' combos filled above.
        DisplaySavingCashDrawers()
        DisplayCashDisbursementDrawerOptions()
        DisplayPettyCashDrawerOptions()
        DisplaySettlementCashDrawers()
        DisplayWorkReleaseCashDrawers()

    End Sub

    ''' <summary>
    ''' Index 0 is "None" with value 0, and each drawer sits one place after its sorted position.
    ''' </summary>
    Private Sub DisplayWorkReleaseCashDrawers()
        Dim clist As New CashDrawerList
        Dim found As CashDrawer
        Dim listcounter As Long
        Dim value As ValueListItem

        ' Read before the combo is cleared.
        Dim selectedSetting As Long = Globals.GlobalSettings.UserOptions.WorkReleaseCashDrawerID(cmbWorkReleaseCashDrawer.Name)

        cmbWorkReleaseCashDrawer.Items.Clear()

        clist.DBFind(CashDrawerList.DBFindEnum.All, "0", True)
        clist.ActivateFilter(, "Name ASC")

        value = New ValueListItem
        value.DisplayText = "None"
        value.DataValue = 0
        cmbWorkReleaseCashDrawer.Items.Add(value)
        ' listcounter is still 0 here, so a disabled work-release drawer selects "None". A saved
        ' ID that matches in the loop below still overrides this, because the loop runs later.
        If Not Globals.GlobalSettings.UserOptions.WorkReleaseCashDrawerEnabled Then cmbWorkReleaseCashDrawer.SelectedIndex = listcounter

        For Each found In clist
            ' Incremented before the add, so the first drawer gets index 1, behind "None".
            listcounter += 1
            value = New ValueListItem
            value.DisplayText = found.Name
            value.DataValue = found.CashDrawerID
            cmbWorkReleaseCashDrawer.Items.Add(value)

            If found.CashDrawerID = selectedSetting Then cmbWorkReleaseCashDrawer.SelectedIndex = listcounter
        Next

    End Sub

    ''' <summary>
    ''' "&lt;Default&gt;" (value 0) is selected first and stays selected unless a drawer matches the
    ''' saved ID. Ends by filling the settlement savings list.
    ''' </summary>
    Private Sub DisplaySettlementCashDrawers()
        Dim clist As New CashDrawerList
        Dim found As CashDrawer
        Dim listcounter As Long
        Dim value As ValueListItem
        Dim selectedSetting As Long = Globals.GlobalSettings.UserOptions.SettlementCashDrawerID(cmbSettlementCashDrawers.Name)

        cmbSettlementCashDrawers.Items.Clear()

        value = New ValueListItem
        value.DisplayText = "<Default>"
        value.DataValue = 0
        cmbSettlementCashDrawers.Items.Add(value)
        cmbSettlementCashDrawers.SelectedIndex = 0

        clist.DBFind(CashDrawerList.DBFindEnum.All, "0", True)
        clist.ActivateFilter(, "Name ASC")
        listcounter = 0

        For Each found In clist
            value = New ValueListItem
            value.DisplayText = found.Name
            value.DataValue = found.CashDrawerID
            cmbSettlementCashDrawers.Items.Add(value)
            ' The +1 skips the "<Default>" entry. Example: a match on the third name-sorted drawer
            ' (listcounter 2) selects index 3.
            If found.CashDrawerID = selectedSetting Then cmbSettlementCashDrawers.SelectedIndex = listcounter + 1
            listcounter += 1
        Next

        DisplaySettlementSavingCashDrawers()
    End Sub

    ''' <summary>
    ''' Same layout as the settlement list: "&lt;Default&gt;" at index 0 as the fallback, drawers
    ''' from index 1 in name order.
    ''' </summary>
    Private Sub DisplaySettlementSavingCashDrawers()
        Dim clist As New CashDrawerList
        Dim found As CashDrawer
        Dim listcounter As Long
        Dim value As ValueListItem
        Dim selectedSetting As Long = Globals.GlobalSettings.UserOptions.SettlementSavingsCashDrawerID(cmbSettlementSavingsCashDrawers.Name)

        cmbSettlementSavingsCashDrawers.Items.Clear()

        value = New ValueListItem
        value.DisplayText = "<Default>"
        value.DataValue = 0
        cmbSettlementSavingsCashDrawers.Items.Add(value)
        cmbSettlementSavingsCashDrawers.SelectedIndex = 0

        clist.DBFind(CashDrawerList.DBFindEnum.All, "0", True)
        clist.ActivateFilter(, "Name ASC")
        listcounter = 0

        For Each found In clist
            value = New ValueListItem
            value.DisplayText = found.Name
            value.DataValue = found.CashDrawerID
            cmbSettlementSavingsCashDrawers.Items.Add(value)
            If found.CashDrawerID = selectedSetting Then cmbSettlementSavingsCashDrawers.SelectedIndex = listcounter + 1
            listcounter += 1
        Next
    End Sub

    ''' <summary>
    ''' No placeholder entry, so each drawer's index equals its sorted position, and an unmatched
    ''' saved ID leaves the combo with no selection.
    ''' </summary>
    Private Sub DisplaySavingCashDrawers()
        Dim clist As New CashDrawerList
        Dim found As CashDrawer
        Dim listcounter As Long
        Dim value As ValueListItem

        Dim methodCashDrawer As Long = Globals.GlobalSettings.UserOptions.SavingsCashDrawerID(cmbSavingsCashDrawer.Name)
        cmbSavingsCashDrawer.Items.Clear()

        clist.DBFind(CashDrawerList.DBFindEnum.All, "0", True)
        clist.ActivateFilter(, "Name ASC")

        For Each found In clist
            value = New ValueListItem
            value.DisplayText = found.Name
            value.DataValue = found.CashDrawerID
            cmbSavingsCashDrawer.Items.Add(value)
            If found.CashDrawerID = methodCashDrawer Then cmbSavingsCashDrawer.SelectedIndex = listcounter
            listcounter += 1
        Next

    End Sub

    ''' <summary>
    ''' A kiosk drawer above 0 is selected if saved; otherwise the general cash-drawer option (read
    ''' without a name argument) is used as the fallback selection.
    ''' </summary>
    Private Sub DisplayKioskCashDrawers()
        Dim clist As New CashDrawerList
        Dim found As CashDrawer
        Dim listcounter As Long
        Dim value As ValueListItem
        Dim Selection As Long

        If GlobalSettings.UserOptions.KioskCashDrawer > 0 Then
            Selection = GlobalSettings.UserOptions.KioskCashDrawer
        Else
            Selection = GlobalSettings.UserOptions.CashDrawerID
        End If

        cmbKioskCashDrawer.Items.Clear()
        clist.DBFind(CashDrawerList.DBFindEnum.All, "0", True)
        clist.ActivateFilter(, "Name ASC")

        For Each found In clist
            value = New ValueListItem
            value.DisplayText = found.Name
            value.DataValue = found.CashDrawerID
            cmbKioskCashDrawer.Items.Add(value)
            ' Compares the item's Object DataValue with the Long selection.
            If value.DataValue = Selection Then cmbKioskCashDrawer.SelectedIndex = listcounter
            listcounter += 1
        Next

        _tempLoadObject = Globals.GlobalSettings.UserOptions.KioskCashDrawer(cmbKioskCashDrawer.Name)
    End Sub

    ''' <summary>
    ''' Fills four restriction combos, each starting with "None" (value 0) selected. Three share one
    ''' counter, so a restriction's index is its position in the query result plus 1. No sort is
    ''' applied, so the order is whatever the query returns.
    ''' </summary>
    Private Sub DisplayResidentRestrictions()
        Dim rlist As New RestrictionList
        Dim found As Restriction
        Dim listcounter As Integer = 0
        Dim altIndListIndex As Integer = 0

        _WeeklyRestrictionAutoupdating = True
        cmbPrimaryResidentRestriction.Items.Clear()
        cmbWeeklyRestriction.Items.Clear()
        cmbAltIndRestriction.Items.Clear()
        cmbIndigentRestriction.Items.Clear()

        '' get restrictions list
        rlist.dbfind(RestrictionList.DBFindEnum.All, 0)
        cmbPrimaryResidentRestriction.Items.Add(0, "None")
        cmbPrimaryResidentRestriction.SelectedIndex = 0
        cmbWeeklyRestriction.Items.Add(0, "None")
        cmbWeeklyRestriction.SelectedIndex = 0
        cmbAltIndRestriction.Items.Add(0, "None")
        cmbAltIndRestriction.SelectedIndex = 0
        cmbIndigentRestriction.Items.Add(0, "None")
        cmbIndigentRestriction.SelectedIndex = 0

        For Each found In rlist
            listcounter += 1
            _WeeklyRestrictionAutoupdating = True
            cmbPrimaryResidentRestriction.Items.Add(found.RestrictionID, found.Name)
            cmbWeeklyRestriction.Items.Add(found.RestrictionID, found.Name)
            cmbIndigentRestriction.Items.Add(found.RestrictionID, found.Name)

            ' The alternate-indigent list takes only restrictions that are manual and not
            ' automatic, so it has its own counter. Example: with A (automatic) then B (manual
            ' only), B is at index 2 in the shared combos but at index 1 here.
            If found.IsManualAssign And Not found.IsAutoAssign Then '' only manually assigned restrictions
                altIndListIndex += 1
                cmbAltIndRestriction.Items.Add(found.RestrictionID, found.Name)
                If Globals.GlobalSettings.UserOptions.AltIndBalanceRestrictionID = found.RestrictionID Then
                    cmbAltIndRestriction.SelectedIndex = altIndListIndex
                End If
            End If
            ' Unlike the next two lines, this setting is read with the combo's name on every pass
            ' of the loop.
            If Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction(cmbPrimaryResidentRestriction.Name) = found.RestrictionID Then cmbPrimaryResidentRestriction.SelectedIndex = listcounter
            If Globals.GlobalSettings.UserOptions.WeeklyLimitRestrictionID = found.RestrictionID Then cmbWeeklyRestriction.SelectedIndex = listcounter
            If Globals.GlobalSettings.UserOptions.IndigentRestrictionID = found.RestrictionID Then cmbIndigentRestriction.SelectedIndex = listcounter
        Next

        ' The other three restriction settings are read with their combo names only once the loop
        ' is done.
        _tempLoadObject = Globals.GlobalSettings.UserOptions.WeeklyLimitRestrictionID(cmbWeeklyRestriction.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.AltIndBalanceRestrictionID(cmbAltIndRestriction.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.IndigentRestrictionID(cmbIndigentRestriction.Name)
        _WeeklyRestrictionAutoupdating = False
    End Sub

    ''' <summary>
    ''' Fills weekday and posting-mode combos and sets times from saved dates. 1 January 1900 acts
    ''' as the "not set" value, which selects Monday and 12:00 AM.
    ''' </summary>
    Private Sub DisplayAutoPostingOptions()
        ' Only this combo is cleared; cmbAutoOrderPostDay and cmbAutoOrderPost are appended to, so
        ' they must start empty.
        cmbCommissaryInvoiceEmailDay.Items.Clear()
        Dim myDefaultDateTime As New Date(1900, 1, 1)

        ' Days are added Sunday to Saturday, so each item's index equals its DayOfWeek value
        ' (Sunday 0 … Saturday 6). Later lines rely on this by assigning DayOfWeek straight to
        ' SelectedIndex.
        cmbAutoOrderPostDay.Items.Add(DayOfWeek.Sunday, DayOfWeek.Sunday.ToString)
        cmbCommissaryInvoiceEmailDay.Items.Add(DayOfWeek.Sunday, DayOfWeek.Sunday.ToString)
        cmbAutoOrderPostDay.Items.Add(DayOfWeek.Monday, DayOfWeek.Monday.ToString)
        cmbCommissaryInvoiceEmailDay.Items.Add(DayOfWeek.Monday, DayOfWeek.Monday.ToString)
        cmbAutoOrderPostDay.Items.Add(DayOfWeek.Tuesday, DayOfWeek.Tuesday.ToString)
        cmbCommissaryInvoiceEmailDay.Items.Add(DayOfWeek.Tuesday, DayOfWeek.Tuesday.ToString)

        cmbAutoOrderPostDay.Items.Add(DayOfWeek.Wednesday, DayOfWeek.Wednesday.ToString)
        cmbCommissaryInvoiceEmailDay.Items.Add(DayOfWeek.Wednesday, DayOfWeek.Wednesday.ToString)
        cmbAutoOrderPostDay.Items.Add(DayOfWeek.Thursday, DayOfWeek.Thursday.ToString)
        cmbCommissaryInvoiceEmailDay.Items.Add(DayOfWeek.Thursday, DayOfWeek.Thursday.ToString)
        cmbAutoOrderPostDay.Items.Add(DayOfWeek.Friday, DayOfWeek.Friday.ToString)
        cmbCommissaryInvoiceEmailDay.Items.Add(DayOfWeek.Friday, DayOfWeek.Friday.ToString)
        cmbAutoOrderPostDay.Items.Add(DayOfWeek.Saturday, DayOfWeek.Saturday.ToString)
        cmbCommissaryInvoiceEmailDay.Items.Add(DayOfWeek.Saturday, DayOfWeek.Saturday.ToString)

        Dim vli As ValueListItem
        Dim vli2 As ValueListItem
        Dim vli3 As ValueListItem
        vli = New ValueListItem
        vli2 = New ValueListItem
        vli3 = New ValueListItem

        vli.DisplayText = "Do not Auto Post"
        vli.DataValue = libLockdown.UserOptions.AutoOrderPosting.None
        cmbAutoOrderPost.Items.Add(vli)

        vli2.DisplayText = "Request Post"
        vli2.DataValue = libLockdown.UserOptions.AutoOrderPosting.SemiAuto
        cmbAutoOrderPost.Items.Add(vli2)

        vli3.DisplayText = "Automatic Post"
        vli3.DataValue = libLockdown.UserOptions.AutoOrderPosting.FullAuto
        cmbAutoOrderPost.Items.Add(vli3)

        ' The stored setting is used directly as an index, so it lands on the right item only if
        ' None, SemiAuto and FullAuto equal 0, 1 and 2, the order in which they were added.
        cmbAutoOrderPost.SelectedIndex = GlobalSettings.UserOptions.AutoOrderPostingSetting(cmbAutoOrderPost.Name)


        If GlobalSettings.UserOptions.AutoOrderPostingDate = myDefaultDateTime Then
            cmbAutoOrderPostDay.SelectedIndex = 1
            tmAutoOrderPostTime.Value = "12:00 AM"
        Else
            ' Example: a saved posting date that falls on a Wednesday at 14:30 gives index 3
            ' (Wednesday) and "02:30 PM" from the 12-hour "hh:mm tt" format.
            cmbAutoOrderPostDay.SelectedIndex = GlobalSettings.UserOptions.AutoOrderPostingDate.DayOfWeek
            tmAutoOrderPostTime.Value = GlobalSettings.UserOptions.AutoOrderPostingDate.ToString("hh:mm tt")
        End If

        If GlobalSettings.UserOptions.LastCommissaryReports = myDefaultDateTime Then
            cmbCommissaryInvoiceEmailDay.SelectedIndex = 1
        Else
            cmbCommissaryInvoiceEmailDay.SelectedIndex = GlobalSettings.UserOptions.LastCommissaryReports.DayOfWeek
        End If

        ' The sentinel check reads the setting with the control's name; the Else branch reads it
        ' again without one.
        If Globals.GlobalSettings.UserOptions.PositivePayExportTime(timPositivePayExport.Name) = myDefaultDateTime Then
            timPositivePayExport.Value = "12:00 AM"
        Else
            timPositivePayExport.Value = Globals.GlobalSettings.UserOptions.PositivePayExportTime().ToString("hh:mm tt")
        End If

        If Globals.GlobalSettings.UserOptions.LastVendingPostTime(tmVendingPostTime.Name) = myDefaultDateTime Then
            tmVendingPostTime.Value = "12:00 AM"
        Else
            tmVendingPostTime.Value = Globals.GlobalSettings.UserOptions.LastVendingPostTime().ToString("hh:mm tt")
        End If


        ' One saved date feeds two controls, the time box and the day combo, so it is read once
        ' for each control name.
        _tempLoadObject = GlobalSettings.UserOptions.AutoOrderPostingDate(tmAutoOrderPostTime.Name)
        _tempLoadObject = GlobalSettings.UserOptions.AutoOrderPostingDate(cmbAutoOrderPostDay.Name)
        _tempLoadObject = GlobalSettings.UserOptions.LastCommissaryReports(cmbCommissaryInvoiceEmailDay.Name)
    End Sub


End Class
