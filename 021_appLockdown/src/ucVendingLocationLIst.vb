' A user control that lists vending locations in a grid and lets the user add, edit, copy,
' deactivate or reactivate them. LoadVendingLocations refills the shared _VendingLocations list
' from the database and rebinds the grid, and each data-changing action ends by calling it,
' directly or through ShowVendingLocation. Actions find their record by reading the
' VendingLocationID cell of the first selected row and looking it up in _VendingLocations, so the
' grid and the list must stay bound to each other. Editing runs through a modal
' frmVendingLocationEdit, whose VendLocationChanged event triggers a re-export of the vending
' machines of every customer tied to the edited location.
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.Misc

Public Class ucVendingLocationLIst
    ''' <summary>
    ''' Refilled in place by DBFind and bound as the grid's data source, so ID lookups from selected
    ''' rows resolve against exactly what the grid shows.
    ''' </summary>
    Private _VendingLocations As New VendingLocationList
    ''' <summary>
    ''' Declared WithEvents and replaced on each call to ShowVendingLocation, so VendLocationChanged
    ''' from whichever edit form is open reaches the handler at the end of the class.
    ''' </summary>
    Private WithEvents _VendEditScreen As frmVendingLocationEdit = Nothing

    Public Sub LoadVendingLocations()
        ' Warehouse users get the AllOnsite set; everyone else gets the AllActive set.
        If GlobalSettings.UserOptions.IsWarehouse Then
            _VendingLocations.DBFind(True, VendingLocationList.DBFindEnum.AllOnsite, Nothing)
        Else
            _VendingLocations.DBFind(True, VendingLocationList.DBFindEnum.AllActive, Nothing)
        End If
        BindLocationGrid(_VendingLocations)
    End Sub

    ''' <summary>
    ''' Runs for each row as the grid binds and fills the EditedByUser and DisplayName cells from
    ''' other columns, so both columns must exist in the grid layout.
    ''' </summary>
    Private Sub gridVendingLocations_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridVendingLocations.InitializeRow
        Dim User As libLockdown.User

        ' When LastEditedBy matches no known user, the row shows UNKNOWN instead of failing.
        User = GlobalSettings.Users.Find(e.Row.Cells("LastEditedBy").Value)
        If Not IsNothing(User) Then
            e.Row.Cells("EditedByUser").Value = User.DisplayName
        Else
            e.Row.Cells("EditedByUser").Value = "UNKNOWN"
        End If

        Dim displayName As String = String.Empty
        ' For example, an inactive row with LocationName "Main Store" shows "(Inactive) Main
        ' Store", while an active one shows just "Main Store".
        If Not CBool(e.Row.Cells("IsActive").Value) Then displayName = "(Inactive) "
        displayName = displayName & e.Row.Cells("LocationName").Value
        e.Row.Cells("DisplayName").Value = displayName
    End Sub

    Private Function BindLocationGrid(ByVal VendingLocations As VendingLocationList)
        With gridVendingLocations
            ' BeginUpdate and EndUpdate bracket the rebind so the grid repaints once rather than
            ' per row.
            .BeginUpdate()

            'clear rows to reset group by chosen
            If Not IsNothing(.Selected) Then
                If .Selected.Rows.Count > 0 Then
                    .Selected.Rows.Clear()
                End If
            End If

            .DataSource = VendingLocations
            .DataBind()
            .EndUpdate()
        End With
    End Function
    Private Sub lblAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdd.Click
        ' Passing Nothing leaves the edit form's VendingLoc unset, which is how a new location is
        ' requested.
        ShowVendingLocation(Nothing)
    End Sub

    Private Sub lblEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEdit.Click
        ' Only the first selected row is acted on, even if several are selected.
        If gridVendingLocations.Selected.Rows.Count > 0 Then
            Dim VendLoc As VendingLocation = _VendingLocations.FindByType(VendingLocationList.FindEnum.ByVendingLocationID, CInt(gridVendingLocations.Selected.Rows(0).Cells("VendingLocationID").Value))
            ShowVendingLocation(VendLoc)
        Else
            MsgBox("Select a vending machine first.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Handles both the Delete and Enable labels and toggles IsActive; the in-use check runs only
    ''' when an active location is being deactivated, while reactivation goes straight to the
    ''' update.
    ''' </summary>
    Private Sub lblDelete_Click(sender As Object, e As EventArgs) Handles lblEnable.Click, lblDelete.Click
        If gridVendingLocations.Selected.Rows.Count > 0 Then
            Dim VendLoc As VendingLocation = _VendingLocations.FindByType(VendingLocationList.FindEnum.ByVendingLocationID, CInt(gridVendingLocations.Selected.Rows(0).Cells("VendingLocationID").Value))
            If VendLoc.IsActive = True Then
                Dim CustVendCheck As FinancialEntityList
                CustVendCheck = New FinancialEntityList
                Dim VendMachList As VendingMachineList
                VendMachList = New VendingMachineList
                ' A customer counts as using the location either through an active machine placed
                ' there or through a customer detail record that references it; both sources feed
                ' CustVendCheck.
                VendMachList.DBFind(True, VendingMachineList.DBFindEnum.ActiveByVendingLocationID, VendLoc.VendingLocationID)
                If VendMachList.Count > 0 Then
                    CustVendCheck.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, VendMachList.BuildList(VendingMachineList.BuildListEnum.Customers))
                End If

                Dim CustDetList As CustomerDetailList
                CustDetList = New CustomerDetailList
                CustDetList.DBFind(False, CustomerDetailList.DBFindEnum.ByVendingLocationID, VendLoc.VendingLocationID)
                If CustDetList.Count > 0 Then
                    CustVendCheck.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, CustDetList.BuildList(0))
                End If

                ' Any customer found blocks deactivation; the message lists each customer by name
                ' with their machines indented beneath.
                If CustVendCheck.Count > 0 Then
                    CustVendCheck.ActivateFilter("", "Name ASC")

                    Dim strHold As New Text.StringBuilder

                    For Each cust As FinancialEntity In CustVendCheck
                        ' Narrows the machine list to the current customer; a customer found only
                        ' through a customer detail record is listed with no machines under the
                        ' name.
                        VendMachList.ActivateFilter(String.Format("CustomerID = {0}", cust.EntityID), "MachineName ASC")
                        strHold.AppendLine(cust.Name)
                        For Each VendMach As libLockdown.VendingMachine In VendMachList
                            strHold.AppendLine(String.Format("    {0}", VendMach.MachineName))
                        Next
                    Next

                    MessageBox.Show(Me, "The vending location is in use on the following customers and their vending machines and needs to be removed before it can be deactivated." + ControlChars.CrLf + ControlChars.CrLf + strHold.ToString, "Vending Location In Use", MessageBoxButtons.OK, MessageBoxIcon.None)
                    Exit Sub
                End If
            End If

            ' Reached when reactivating, or when deactivating with no customers found.
            VendLoc.IsActive = Not VendLoc.IsActive
            VendLoc.DBUpdate()
            ' Reloading rebinds the grid, so the DisplayName prefix and label visibility reflect
            ' the new state.
            LoadVendingLocations()
        Else
            MsgBox("Select a vending machine first.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the dialog closes with OK; the grid is reloaded whatever the outcome,
    ''' so saves made inside the dialog show up even on cancel.
    ''' </summary>
    Private Function ShowVendingLocation(ByVal VendLoc As libLockdown.VendingLocation) As Boolean
        _VendEditScreen = New frmVendingLocationEdit
        If Not IsNothing(VendLoc) Then
            _VendEditScreen.VendingLoc = VendLoc
        End If

        Dim _result As DialogResult
        _result = _VendEditScreen.ShowDialog(Me)
        LoadVendingLocations()

        Return (_result = Windows.Forms.DialogResult.OK)

    End Function

    ''' <summary>
    ''' Exactly one of Delete and Enable is shown, chosen by the IsActive value of the first
    ''' selected row; with no selection all four action labels are hidden.
    ''' </summary>
    Private Sub gridVendingLocations_AfterSelectChange(sender As Object, e As AfterSelectChangeEventArgs) Handles gridVendingLocations.AfterSelectChange
        If gridVendingLocations.Selected.Rows.Count > 0 Then
            If CBool(gridVendingLocations.Selected.Rows(0).Cells("IsActive").Value) Then
                lblDelete.Visible = True
                lblEnable.Visible = False
            Else
                lblDelete.Visible = False
                lblEnable.Visible = True
            End If
            lblEdit.Visible = True
            lblCopy.Visible = True
        Else
            lblEnable.Visible = False
            lblEdit.Visible = False
            lblDelete.Visible = False
            lblCopy.Visible = False
        End If
    End Sub

    Private Sub gridVendingLocations_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridVendingLocations.DoubleClickRow
        ' Reuses the edit path; lblEdit_Click ignores its arguments, so Nothing is acceptable
        ' there.
        lblEdit_Click(Me, Nothing)
    End Sub
    Private Sub lblCopy_Click(sender As Object, e As EventArgs) Handles lblCopy.Click
        If gridVendingLocations.Selected.Rows.Count > 0 Then
            Dim getLocName As New frmGetInfo
            Dim newLocName As String

            ' Caps the typed name at 50 characters.
            getLocName.MaxInputLength = 50

            If getLocName.ShowDialog("Please enter the name of this new vending location.", "New Vending Location Name", frmGetInfo.DataType.Text) = Windows.Forms.DialogResult.OK Then
                Try
                    ' The copy and anything the edit dialog saves share one transaction, so
                    ' cancelling the dialog rolls back the copied location as well.
                    GlobalSettings.Database.JoinTransaction()
                    newLocName = getLocName.UserInput
                    Dim CurrentLoc As libLockdown.VendingLocation
                    CurrentLoc = _VendingLocations.FindByType(VendingLocationList.FindEnum.ByVendingLocationID, CInt(gridVendingLocations.Selected.Rows(0).Cells("VendingLocationID").Value))
                    Dim newLoc As libLockdown.VendingLocation
                    newLoc = CurrentLoc.CopyVendingLocation(newLocName)
                    If ShowVendingLocation(newLoc) Then
                        GlobalSettings.Database.CommitTransaction()
                    Else
                        GlobalSettings.Database.RollbackTransaction()
                    End If
                Catch ex As Exception
                    ' Any failure rolls back the copy before the exception is rethrown to the
                    ' caller.
                    GlobalSettings.Database.RollbackTransaction()
                    Throw
                End Try
            End If

        Else
            MessageBox.Show(Me, "You need to select a vending location first.", "Select a Vending Location", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Works in two passes: first customers linked through customer detail records, then owners of
    ''' active machines at the location; arrCustList records exported IDs so no customer is exported
    ''' twice.
    ''' </summary>
    Private Sub _VendEditScreen_VendLocationChanged(ByVal VendLocation As libLockdown.VendingLocation) Handles _VendEditScreen.VendLocationChanged
        'When the vending location is changed then the customers should be update for the customers that use the vending machines that use this vending location
        Dim CustList As New FinancialEntityList
        Dim Cust As FinancialEntity
        Dim CustDetList As New CustomerDetailList
        Dim CustDet As CustomerDetail
        Dim arrCustList As New List(Of Integer)

        CustDetList.DBFind(CustomerDetailList.DBFindEnum.ByVendingLocationID, VendLocation.VendingLocationID)
        For Each CustDet In CustDetList
            ' CustList is refilled for each ID, and Item(0) is taken as the single match; IDs with
            ' no match are skipped.
            CustList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, CustDet.EntityID)
            If CustList.Count > 0 Then
                Cust = CustList.Item(0)
                Cust.ExportCustomerVendingMachines()
                arrCustList.Add(Cust.EntityID)
            End If
        Next

        Dim VendMachList As New VendingMachineList

        VendMachList.DBFind(True, VendingMachineList.DBFindEnum.ActiveByVendingLocationID, VendLocation.VendingLocationID)

        For Each VendMach As libLockdown.VendingMachine In VendMachList
            ' For example, customer 12 with both a detail record and a machine here is exported in
            ' the first pass and skipped in this one.
            If (From CustID As Integer In arrCustList Where CustID = VendMach.CustomerID).Count = 0 Then
                CustList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, VendMach.CustomerID)
                If CustList.Count > 0 Then
                    Cust = CustList.Item(0)
                    Cust.ExportCustomerVendingMachines()
                    arrCustList.Add(VendMach.CustomerID)
                End If
            End If
        Next

    End Sub
End Class
