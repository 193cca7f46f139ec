' Dialog for creating or editing one vending machine for a customer, including its link to a
' machine from the web service list. The caller sets VMachine (left Nothing for a new machine),
' Customer and WebMachines before the form loads. Load fills the name and active display, then
' four dropdowns, each preselecting the entry matching VMachine. OK copies the selections back
' onto VMachine, creating one if needed, and inserts or updates it. The active flag lives only in
' which active/inactive pictures are visible, which the web dropdown's handler can change.
Imports libLockdown

Public Class frmVendingMachineEdit

    Public Property VMachine As VendingMachine = Nothing
    Public Property Customer As FinancialEntity = Nothing
    Public Property WebMachines As New List(Of LockdownTransactionsWeb.GetVendingMachinesResult)

    ''' <summary>
    ''' True only while Load fills the dropdowns, so SelectionChanged events raised by setting
    ''' SelectedIndex do not change the active display.
    ''' </summary>
    Private _bLoading As Boolean = False

    ''' <summary>
    ''' With no machine, the name is blank and the display starts as active.
    ''' </summary>
    Private Sub UpdateDisplay()

        If Not IsNothing(VMachine) Then
            txtName.Text = VMachine.MachineName
            If (VMachine.IsActive = True) Then
                ShowActive()
            Else
                ShowInactive()
            End If

        Else
            txtName.Text = String.Empty
            ShowActive()
        End If


    End Sub

    ''' <summary>
    ''' cmdOK reads picActive.Visible as the IsActive value, so these two helpers are what set the
    ''' saved active flag.
    ''' </summary>
    Private Sub ShowActive()
        picActive.Visible = True
        lblActive.Visible = True
        picInactive.Visible = False
        lblInactive.Visible = False
    End Sub

    Private Sub ShowInactive()
        picActive.Visible = False
        lblActive.Visible = False
        picInactive.Visible = True
        lblInactive.Visible = True
    End Sub

    ''' <summary>
    ''' Index 0 is always a -1 "Use Customer" entry, and iCT is the index the next item will get. If
    ''' VMachine.InventoryID matches the third location added, iCT is 3 and that entry is selected;
    ''' with no match the selection stays on 0.
    ''' </summary>
    Private Sub LoadInventoryDropdown()
        Dim arrInventory As FinancialEntityList = Globals.GlobalSettings.InventoryLocations
        Dim iCT As Integer

        cmbInventory.Items.Clear()
        cmbInventory.Items.Add(-1, "Use Customer")
        cmbInventory.SelectedIndex = 0
        iCT = 1

        For Each inventoryFE As FinancialEntity In arrInventory
            cmbInventory.Items.Add(inventoryFE.EntityID, inventoryFE.DisplayName)
            If (Not IsNothing(VMachine)) AndAlso (inventoryFE.EntityID = VMachine.InventoryID) Then cmbInventory.SelectedIndex = iCT
            iCT = iCT + 1
        Next
    End Sub

    Private Sub LoadPricelistDropdown()
        Dim arrPricelist As New PriceListList
        Dim iCT As Integer

        arrPricelist.DBFind(PriceListList.DBFindEnum.All, 0)
        ' Sorted by Name before the loop, so the dropdown lists price lists alphabetically.
        arrPricelist.ActivateFilter(String.Empty, "Name ASC", DataViewRowState.CurrentRows)

        cmbPricelist.Items.Clear()
        cmbPricelist.Items.Add(-1, "Use Customer")
        cmbPricelist.SelectedIndex = 0
        iCT = 1

        For Each Item As PriceList In arrPricelist
            cmbPricelist.Items.Add(Item.PriceListID, Item.Name)
            If (Not IsNothing(VMachine)) AndAlso (Item.PriceListID = VMachine.PriceListID) Then cmbPricelist.SelectedIndex = iCT
            iCT = iCT + 1
        Next

    End Sub

    Private Sub LoadVendingLocations()

        Dim arrLocations As New VendingLocationList
        Dim iVendingID As Integer = -1
        Dim iCT As Integer

        arrLocations.DBFind(True, VendingLocationList.DBFindEnum.All, Nothing)

        If Not IsNothing(VMachine) Then iVendingID = VMachine.VendingLocationID

        ' Keeps active locations plus the machine's current one even if it is inactive, so an
        ' existing assignment stays selectable; a new machine filters with -1.
        arrLocations.ActivateFilter(("IsActive = 1 OR VendingLocationID = " & iVendingID), "LocationName ASC", DataViewRowState.CurrentRows)

        cmbVendingLocations.Items.Clear()
        cmbVendingLocations.Items.Add(-1, "Use Customer")
        cmbVendingLocations.SelectedIndex = 0
        iCT = 1

        For Each Item As VendingLocation In arrLocations
            cmbVendingLocations.Items.Add(Item.VendingLocationID, Item.LocationName)
            If (Not IsNothing(VMachine)) AndAlso (Item.VendingLocationID = VMachine.VendingLocationID) Then cmbVendingLocations.SelectedIndex = iCT
            iCT = iCT + 1
        Next

    End Sub

    ''' <summary>
    ''' Builds the list in this order: an optional "Unknown" entry, then "Not Configured", then
    ''' every web machine. iCT starts at 0 because there is no fixed first entry.
    ''' </summary>
    Private Sub LoadWebVendingMachineDropdown()
        cmbWebVendingMachines.Items.Clear()
        Dim iCT As Integer = 0

        If (Not IsNothing(VMachine)) AndAlso (Not String.IsNullOrEmpty(VMachine.GUIDReference)) AndAlso (VMachine.GUIDReference <> Guid.Empty.ToString("D")) Then
            Dim webMachine As LockdownTransactionsWeb.GetVendingMachinesResult = (From M In WebMachines
                                                                                  Where M.VendingMachineGuid.ToString("D") = VMachine.GUIDReference).FirstOrDefault()
            If IsNothing(webMachine) Then
                ' Shown when the stored GUID is not among WebMachines. Its value "-1" parses as an
                ' integer in cmdOK, so saving with it selected leaves GUIDReference unchanged.
                cmbWebVendingMachines.Items.Add("-1", "Unknown")
                Me.cmbWebVendingMachines.SelectedIndex = iCT
                iCT = iCT + 1
            End If
        End If

        cmbWebVendingMachines.Items.Add(Guid.Empty.ToString("D"), "Not Configured")
        ' Selected when there is no machine or its reference is blank or the empty GUID.
        If (IsNothing(VMachine) OrElse (Not IsNothing(VMachine) AndAlso (String.IsNullOrEmpty(VMachine.GUIDReference) OrElse VMachine.GUIDReference = Guid.Empty.ToString("D")))) Then cmbWebVendingMachines.SelectedIndex = iCT
        iCT = iCT + 1

        For Each mach As LockdownTransactionsWeb.GetVendingMachinesResult In WebMachines
            cmbWebVendingMachines.Items.Add(mach.VendingMachineGuid.ToString("D"), mach.VendingMachineName)
            If (Not IsNothing(VMachine) AndAlso VMachine.GUIDReference = mach.VendingMachineGuid.ToString("D")) Then cmbWebVendingMachines.SelectedIndex = iCT
            iCT = iCT + 1
        Next

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim bForceInactive As Boolean = False
        Dim iWebMachineID As Integer

        ' Choosing "Not Configured" needs confirmation; answering No returns with nothing changed,
        ' and Yes forces the machine inactive.
        If (Me.cmbWebVendingMachines.SelectedItem.DataValue = Guid.Empty.ToString("D")) Then
            ''Need to warn that this vending machine will be saved unlinked, and so will be inactive.
            If (MessageBox.Show(Me, "This vending machine has not been linked to a machine on machineportal.example.  It can not be made active until it has been linked.  Do you wish to continue saving?", "Link Vending Machine", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No) Then Exit Sub
            bForceInactive = True
        End If

        If (IsNothing(VMachine)) Then VMachine = New VendingMachine()

        VMachine.MachineName = txtName.Text

        iWebMachineID = 0
        ' Only non-integer values are stored. GUID strings, including the empty GUID of "Not
        ' Configured", are written, while "-1" for Unknown keeps the existing reference.
        If Not Int32.TryParse(cmbWebVendingMachines.SelectedItem.DataValue, iWebMachineID) Then VMachine.GUIDReference = cmbWebVendingMachines.SelectedItem.DataValue

        ' Customer must be set by the caller before OK is pressed.
        VMachine.CustomerID = Customer.EntityID

        ' A "Use Customer" choice stores -1.
        VMachine.InventoryID = cmbInventory.SelectedItem.DataValue
        VMachine.PriceListID = cmbPricelist.SelectedItem.DataValue

        If (bForceInactive = False) Then
            VMachine.IsActive = picActive.Visible
        Else
            VMachine.IsActive = False
        End If

        VMachine.VendingLocationID = cmbVendingLocations.SelectedItem.DataValue
        VMachine.IsOnsite = Not Globals.GlobalSettings.UserOptions.IsWarehouse

        ' IsNew chooses between inserting and updating the record.
        If (VMachine.IsNew) Then
            VMachine.DBNew()
        Else
            VMachine.DBUpdate()
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Answering No keeps the form open with its edits.
        If MsgBox("Any changes that you may have made will be lost. Do you wish to continue?", vbYesNo) = vbYes Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub frmVendingMachineEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set before the loaders so their SelectedIndex changes do not trigger the web dropdown's
        ' handler.
        _bLoading = True
        UpdateDisplay()
        LoadInventoryDropdown()
        LoadPricelistDropdown()
        LoadVendingLocations()
        LoadWebVendingMachineDropdown()

        ' Only a reference equal to the empty GUID triggers this prompt; a blank reference does
        ' not.
        If (Not IsNothing(VMachine)) AndAlso (VMachine.GUIDReference = Guid.Empty.ToString("D")) Then
            MessageBox.Show(Me, "You need to link this vending machine to one configured on machineportal.example.", "Link Vending Machine", MessageBoxButtons.OK, MessageBoxIcon.None)
            cmbWebVendingMachines.Focus()
        Else
            txtName.Focus()
        End If

        _bLoading = False
    End Sub

    Private Sub cmbWebVendingMachines_SelectionChanged(sender As Object, e As EventArgs) Handles cmbWebVendingMachines.SelectionChanged
        ' Choosing "Not Configured" always shows inactive. Choosing another entry shows active
        ' only for an existing machine, so a new machine keeps its current display.
        If (_bLoading = False) Then
            ' Unlinking always shows inactive. Linking shows active for a saved machine.
            If (Me.cmbWebVendingMachines.SelectedItem.DataValue = Guid.Empty.ToString("D")) Then
                ShowInactive()
            Else
                If (Not IsNothing(VMachine)) Then
                    ShowActive()
                End If
            End If
        End If
    End Sub

End Class
