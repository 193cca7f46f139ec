' Handles the property actions on the resident control: retiring, returning to inventory and
' voiding the release of the items selected in gridProperty, plus showing or printing a receipt
' for one selected item. Each action first checks every selected row against the same rules and
' stops at the first problem, then asks for confirmation, then applies the change row by row.
' Retire and return then offer a signature for their batch when settings require one, and the
' actions reload the grid through LoadProperty. Rows are matched to items by the
' ResidentPropertyID cell through _ResidentPropertyList, and items to groups through
' _PropertyGroupList, so both lists must be loaded first. The rest fills combos and cycles the
' debt letter mode shown on lblDebtLetterMode.
Imports System.Text
Imports libLockdown
Imports libLockdown.CommonConstants

Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

#Region "Variables"

#End Region

#Region "Phoenix Property"
    ''' <summary>
    ''' Retires the selected items in two passes. The first pass only validates and totals, so any
    ''' smart card item, missing group or failed ValidateForRetire aborts before anything is
    ''' changed. The second pass retires each item under one batch GUID, which the signature lookup
    ''' and the receipt both use afterwards.
    ''' </summary>
    Private Sub RetireProperty()
        If gridProperty.Selected.Rows.Count > 0 Then
            ' Any selected item in a Work Release Card group blocks the whole action, and this is
            ' checked before any other work.
            If Not AnySelectedPropertyWRDebitCardGroup() Then
                Dim PropertyList As libLockdown.ResidentPropertyList = New libLockdown.ResidentPropertyList
                Dim InmateProperty As libLockdown.ResidentProperty
                ' Running total of OriginalValue over the items that pass validation, used as the
                ' damage bill amount; for example, items worth 10 and 25 give 35.
                Dim UtBillAmount As Integer = 0
                ' The bill text starts with this header and gains one line per item in the form
                ' GroupName : ItemDescription : value formatted by MoneyFormat.
                Dim UtBillDescription As String = "DAMAGED PROPERTY"
                Dim ReqSig As Boolean = False
                Dim ErrString As String

                ReqSig = libLockdown.Globals.GlobalSettings.UserOptions.RequireSignatureForProperty
                ' The batch GUID is requested before the signature device check, with ReqSig
                ' passed along, and every item retired here is tagged with it.
                Dim batchGuid As Guid = GetOpenBatchGUID(_Inmate.EntityID, libLockdown.ResidentProperty.PropertyBatchTypes.ptRetireProperty, ReqSig)

                If ReqSig Then
                    ' Blocks the action only when a signature is required, this station has no
                    ' signature device, and the current user lacks the PropertyOverrides right; a
                    ' user with that right can continue without a device.
                    If ReqSig AndAlso Not libLockdown.Globals.GlobalSettings.UserOptions.SignatureDeviceAttached AndAlso Not libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.PropertyOverrides) Then
                        MsgBox("This station does not have a signature device attached.  You need to either attach one or use a different station to continue.")
                        Exit Sub
                    End If
                End If

                ' Validation pass: nothing is written here, so leaving from inside the loop keeps
                ' every item unchanged. Rows whose ID is not found in _ResidentPropertyList are
                ' skipped without a message.
                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Selected.Rows
                    InmateProperty = _ResidentPropertyList.Find(row.Cells("ResidentPropertyID").Value)
                    If InmateProperty IsNot Nothing Then
                        ' Property in the configured smart card group is refused here, and one
                        ' such item stops the whole retire.
                        If InmateProperty.PropertyGroupID = libLockdown.Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID Then
                            MsgBox("The property " & InmateProperty.ItemDescription & " can not be retired this way.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                        ' ValidateForRetire fills ErrString, which is shown when it fails; one
                        ' failing item cancels the whole batch.
                        If (InmateProperty.ValidateForRetire(ErrString)) Then
                            UtBillAmount += InmateProperty.OriginalValue
                            Dim pg As libLockdown.PropertyGroup = _PropertyGroupList.Find(InmateProperty.PropertyGroupID)
                            If pg Is Nothing Then
                                MessageBox.Show("Missing Property Group", "ERROR")
                                Exit Sub
                            End If
                            UtBillDescription &= vbCrLf & pg.GroupName.Trim & " : " & InmateProperty.ItemDescription.Trim & " : " & MoneyFormat(InmateProperty.OriginalValue)
                        Else
                            MessageBox.Show(ErrString, "Retire Property")
                            Exit Sub
                        End If
                    End If
                Next

                ' Only Yes continues; No and Cancel both leave everything unchanged even though
                ' validation has passed.
                Dim UserChoice As MsgBoxResult = MsgBox("Are you sure you want to Retire this property?", MsgBoxStyle.YesNoCancel)

                If UserChoice = vbYes Then
                    ' The damage bill is only offered when the selected items had a positive total
                    ' value. InmateBill is reached through the parent form, so this control must
                    ' sit on a Form1 or the cast fails.
                    If UtBillAmount > 0 Then
                        If MessageBox.Show("Do you want to bill for property damage?", "Bill for Damage?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            CType(Me.ParentForm, Form1).InmateBill(_Inmate, True, UtBillAmount, UtBillDescription, True)
                        End If
                    End If
                    ' The second pass runs ValidateForRetire again, but here a failing item only
                    ' shows its message and the loop goes on, so the other items are still
                    ' retired.
                    For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Selected.Rows
                        InmateProperty = _ResidentPropertyList.Find(row.Cells("ResidentPropertyID").Value)
                        If InmateProperty IsNot Nothing Then
                            If (InmateProperty.ValidateForRetire(ErrString)) Then
                                InmateProperty.Retire(batchGuid)
                            Else
                                MessageBox.Show(ErrString, "Retire Property")
                            End If
                        End If
                    Next

                    ' After retiring, property recorded against this batch GUID is looked up. If
                    ' any exists, the user may sign now, and SignProperty receives the first item
                    ' found together with the retire batch type.
                    If ReqSig Then
                        Dim taskProperty As New ResidentPropertyList
                        taskProperty.DBFind(True, libLockdown.ResidentPropertyList.DBFindEnum.ByGUIDReceiveBatch, batchGuid, 0, 0)
                        If taskProperty.Count > 0 Then
                            Dim UserChoice1 As New MsgBoxResult
                            UserChoice1 = MsgBox("The resident has property that requires a signature.  Would you like to sign for it now?", MsgBoxStyle.YesNo)
                            If UserChoice1 = MsgBoxResult.Yes Then
                                SignProperty(Nothing, Nothing, taskProperty(0), libLockdown.ResidentProperty.PropertyBatchTypes.ptRetireProperty)
                            End If
                        End If
                    End If

                    ' The receipt report is keyed on the batch GUID as a string, so it covers
                    ' every item retired in this call.
                    If libLockdown.Globals.GlobalSettings.UserOptions.PropertyReleasePrintReceipts Then
                        RunRetiredPropertyReceiptReport(modPrinting.ViewPrintEnum.Print, _Inmate, batchGuid.ToString)
                    End If
                    ' Reload so the grid shows the new state of the retired items.
                    LoadProperty()
                End If
            Else
                MessageBox.Show("Unable to retire property assigned to a Work Release Card group.", "Retire Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("Please select a property to retire.", "Retire Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Returns the selected items to an inventory location. Unlike retire, the write pass runs
    ''' inside a database transaction, so either every selected item is returned or, on any
    ''' exception, none are.
    ''' </summary>
    Private Sub ReturnProperty()
        If gridProperty.Selected.Rows.Count > 0 Then
            If Not AnySelectedPropertyWRDebitCardGroup() Then

                Dim InmateProperty As libLockdown.ResidentProperty
                Dim pg As libLockdown.PropertyGroup
                Dim ErrString As String

                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Selected.Rows
                    InmateProperty = _ResidentPropertyList.Find(row.Cells("ResidentPropertyID").Value)
                    If InmateProperty IsNot Nothing Then
                        If InmateProperty.PropertyGroupID = libLockdown.Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID Then
                            MsgBox("The property " & InmateProperty.ItemDescription & " can not be returned this way.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                        pg = _PropertyGroupList.Find(InmateProperty.PropertyGroupID)
                        If pg Is Nothing Then
                            MessageBox.Show("Missing Property Group", "ERROR")
                            Exit Sub
                        End If
                        ' ValidateForReturn needs the item's property group, which is why a
                        ' missing group aborts above; one failed item cancels the return before
                        ' any change.
                        If Not InmateProperty.ValidateForReturn(pg, ErrString) Then
                            MessageBox.Show(ErrString, "Return Property Errors")
                            Exit Sub
                        End If
                    End If
                Next

                Dim EntityList As New libLockdown.FinancialEntityList
                Dim Inventory As FinancialEntity
                ' Looks up financial entities in the Inventory group. Exactly one means no
                ' question is asked. Zero or several open frmPickInventory, and closing it without
                ' OK ends the action with nothing changed.
                EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Inventory, True)
                If EntityList.Count = 1 Then
                    Inventory = EntityList.Item(0)
                Else
                    Using frmPick As New frmPickInventory
                        frmPick.lblPrompt.Text = "Which Inventory will the property will be returned to?"
                        frmPick.ShowDialog()
                        If frmPick.DialogResult = Windows.Forms.DialogResult.OK Then
                            Inventory = frmPick.SelectedInventoryLocation
                        Else
                            Exit Sub
                        End If
                    End Using
                End If

                Dim InmatePropertyList As libLockdown.ResidentPropertyList = New libLockdown.ResidentPropertyList
                ' One timestamp is taken here so that every item in this batch gets the same
                ' release time.
                Dim ReleaseStateTime As DateTime = libLockdown.modMisc.DateNow
                Dim ReqSig As Boolean = False

                ReqSig = libLockdown.Globals.GlobalSettings.UserOptions.RequireSignatureForProperty
                ' Batch GUID for this return, requested before the signature device check; all
                ' returned items share it.
                Dim batchGuid As Guid = GetOpenBatchGUID(_Inmate.EntityID, libLockdown.ResidentProperty.PropertyBatchTypes.ptReturnProperty, ReqSig)

                If ReqSig Then
                    If ReqSig AndAlso Not libLockdown.Globals.GlobalSettings.UserOptions.SignatureDeviceAttached AndAlso Not libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.PropertyOverrides) Then
                        MsgBox("This station does not have a signature device attached.  You need to either attach one or use a different station to continue.")
                        Exit Sub
                    End If
                End If

                Dim UserChoice As MsgBoxResult = MsgBox("Are you sure you want to Return this property to inventory?", MsgBoxStyle.YesNoCancel)
                If UserChoice = vbYes Then
                    Try
                        ' JoinTransaction, CommitTransaction and RollbackTransaction on the shared
                        ' database object bracket all ReturnProperty calls. An exception rolls
                        ' back the whole batch and is thrown again to the caller, so the signature
                        ' step, receipt and reload are skipped.
                        libLockdown.Globals.GlobalSettings.Database.JoinTransaction()

                        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Selected.Rows
                            InmateProperty = _ResidentPropertyList.Find(row.Cells("ResidentPropertyID").Value)
                            If InmateProperty IsNot Nothing Then
                                ' The group lookup is repeated here; the validation pass already
                                ' showed that it exists for every item found.
                                pg = _PropertyGroupList.Find(InmateProperty.PropertyGroupID)
                                InmateProperty.ReturnProperty(ReleaseStateTime, Inventory, pg, batchGuid)
                            End If
                        Next

                        libLockdown.Globals.GlobalSettings.Database.CommitTransaction()
                    Catch ex As Exception
                        libLockdown.Globals.GlobalSettings.Database.RollbackTransaction()
                        Throw ex
                    End Try

                    If ReqSig Then
                        Dim taskProperty As New ResidentPropertyList
                        ' Property tagged with this GUID as its release batch is looked up. If any
                        ' exists, the user may sign now for the first match, with the return batch
                        ' type.
                        taskProperty.DBFind(True, libLockdown.ResidentPropertyList.DBFindEnum.ByGUIDReleaseBatch, batchGuid, 0, 0)
                        If taskProperty.Count > 0 Then
                            Dim UserChoice1 As New MsgBoxResult
                            UserChoice1 = MsgBox("The resident has property that requires a signature.  Would you like to sign for it now?", MsgBoxStyle.YesNo)
                            If UserChoice1 = MsgBoxResult.Yes Then
                                SignProperty(Nothing, Nothing, taskProperty(0), libLockdown.ResidentProperty.PropertyBatchTypes.ptReturnProperty)
                            End If
                        End If
                    End If


                    If libLockdown.Globals.GlobalSettings.UserOptions.PropertyReleasePrintReceipts Then
                        ' The receipt covers every item returned under this batch GUID.
                        RunReturnedPropertyReceiptReport(modPrinting.ViewPrintEnum.Print, _Inmate, batchGuid.ToString)
                    End If

                    LoadProperty()
                End If
            Else
                MessageBox.Show("Unable to return property assigned to a Work Release Card group.", "Return Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("Please select a property to return.", "Return Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Voids the release of the selected items. Every item is checked with ValidateForVoidRelease
    ''' first, and one failure aborts with its message. After Yes, VoidRelease is called on each
    ''' item that is found.
    ''' </summary>
    Public Sub ActivateProperty()

        If gridProperty.Selected.Rows.Count > 0 Then
            If Not AnySelectedPropertyWRDebitCardGroup() Then
                Dim InmateProperty As libLockdown.ResidentProperty
                Dim ErrString As String = ""

                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Selected.Rows
                    InmateProperty = _ResidentPropertyList.Find(row.Cells("ResidentPropertyID").Value)
                    If InmateProperty IsNot Nothing Then
                        If Not InmateProperty.ValidateForVoidRelease(ErrString) Then
                            MessageBox.Show(ErrString)
                            Exit Sub
                        End If
                    End If
                Next

                ' The warning tells the user that the release record is removed; only Yes
                ' proceeds, and No and Cancel change nothing.
                Dim UserChoice As MsgBoxResult = MsgBox("This will void the release of the property item and remove any record of the property item being released." & vbCrLf & vbCrLf & _
                                    "It should only be done to correct property release mistakes." & vbCrLf & vbCrLf & _
                                    "Are you sure?", MsgBoxStyle.YesNoCancel)
                If UserChoice = vbYes Then
                    For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Selected.Rows
                        InmateProperty = _ResidentPropertyList.Find(row.Cells("ResidentPropertyID").Value)
                        If InmateProperty IsNot Nothing Then
                            InmateProperty.VoidRelease()
                        End If
                    Next
                End If

                ' The reload sits after the confirmation block, so it also runs when the user
                ' answers No or Cancel.
                LoadProperty()
            Else
                MessageBox.Show("Unable to activate property assigned to a Work Release Card group.", "Activate Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("Please select a property to void the release.", "Void Release Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Shows or prints the receipt for the batch that the first selected item belongs to, picking
    ''' the batch GUID that matches the view named in lblView. Only the first selected row is used,
    ''' even when several are selected.
    ''' </summary>
    Sub PropertyReceipt(ByVal IsPrint As Boolean)
        Dim PrintValue As Integer
        Dim PropertyGuid As Guid
        Dim Showrpt As Boolean = False

        ' print value true when selecting print, false when selecting View because of how arguments are checked
        If IsPrint Then
            PrintValue = 1
        Else
            PrintValue = 0
        End If

        ' Check if the SDatagrid has an item selected
        If gridProperty.Selected.Rows.Count > 0 Then
            ' Find returns Nothing when the ID is not in _ResidentPropertyList, which leads to the
            ' message below.
            Dim residentProperty As libLockdown.ResidentProperty = _ResidentPropertyList.Find(gridProperty.Selected.Rows(0).Cells("ResidentPropertyID").Value)

            If residentProperty IsNot Nothing Then
                Dim StrSearch As String
                ' The view is chosen by comparing lblView.Text with the menu caption constants.
                ' The active and received views both use the receive batch, and text that matches
                ' no case does nothing and shows no message.
                Select Case lblView.Text
                    Case Is = ViewActivePropertyMenu
                        RunReceivedPropertyReceiptReport(PrintValue, _Inmate, residentProperty.GUIDReceiveBatch)
                    Case Is = ViewReceivedPropertyMenu
                        RunReceivedPropertyReceiptReport(PrintValue, _Inmate, residentProperty.GUIDReceiveBatch)
                    Case Is = ViewReleasedPropertyMenu
                        ' The Property Item is released 
                        RunReleasedPropertyReceiptReport(PrintValue, _Inmate, residentProperty.GUIDReleaseBatch)
                    Case Is = ViewReturnedPropertyMenu
                        RunReturnedPropertyReceiptReport(PrintValue, _Inmate, residentProperty.GUIDReturnBatch)
                    Case Is = ViewRetiredPropertyMenu
                        RunRetiredPropertyReceiptReport(PrintValue, _Inmate, residentProperty.GUIDRetireBatch)
                End Select
            Else
                MessageBox.Show("Select a property item first.", "PropertyReceipt", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("Please select a property item first.", "Property Receipt", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Controls Code"

    ''' <summary>
    ''' Refills cmbLoc3 with the names of every location of type PropertyLocation1. The list is
    ''' loaded fresh from the database on each selection change and does not use the value picked in
    ''' cmbLoc2.
    ''' </summary>
    Private Sub cmbLoc2_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLoc2.SelectedIndexChanged
        ' update object to be used as source for cmbLoc3
        Dim ResidentPropertyList As New libLockdown.ResidentPropertyList
        Dim loc3 As libLockdown.Location
        Dim LocationList As New libLockdown.LocationList
        LocationList.DBFind(True, libLockdown.LocationList.DBFindEnum.All, 0)
        ' Concatenating the enum gives a filter of the form Type = n, where n is its numeric
        ' value.
        LocationList.ActivateFilter("Type = " & libLockdown.Location.LocationType.PropertyLocation1)
        ' Items are cleared first so that repeated changes do not pile up duplicate names.
        cmbLoc3.Items.Clear()
        For Each loc3 In LocationList
            cmbLoc3.Items.Add(loc3.Name)
        Next
    End Sub

    ''' <summary>
    ''' Each click moves _DebtLetterMode to the next letter type that the current settings allow, in
    ''' the order 1st, 2nd, 3rd, Missed Payment, EM, Supervision and back to 1st, then writes the
    ''' matching caption to the label.
    ''' </summary>
    Private Sub lblDebtLetterMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDebtLetterMode.Click
        ' The 1st letter counts as enabled when DebtLetterHeader is not empty; Supervision needs
        ' EM enabled and a SupervisionFundID above zero.
        Dim HasDebtLetter1InVicinityReports As Boolean = libLockdown.Globals.GlobalSettings.UserOptions.DebtLetterHeader.Length > 0
        Dim HasDebtLetter2InVicinityReports As Boolean = libLockdown.Globals.GlobalSettings.UserOptions.DebtLetter2Enabled
        Dim HasDebtLetter3InVicinityReports As Boolean = libLockdown.Globals.GlobalSettings.UserOptions.DebtLetter3Enabled
        Dim HasPaymentPlansRunning As Boolean = libLockdown.Globals.GlobalSettings.UserOptions.PaymentPlansEnabled
        Dim HasEMOn As Boolean = libLockdown.Globals.GlobalSettings.UserOptions.EnableElectronicMonitoring
        Dim HasSupervision As Boolean = libLockdown.Globals.GlobalSettings.UserOptions.EnableElectronicMonitoring AndAlso libLockdown.Globals.GlobalSettings.UserOptions.SupervisionFundID > 0

        ' increment by one letter to determine what mode to change to
        Select Case _DebtLetterMode
            ' Worked case: from First, with letter 2 off, payment plans off and EM on, the mode
            ' becomes ElectronicMonitoring. From First with nothing else enabled, no branch
            ' matches and the mode stays First.
            Case libLockdown.FinancialEntity.DebtLetterTypes.First
                If HasDebtLetter2InVicinityReports Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.Second
                ElseIf HasPaymentPlansRunning Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.MissedPayment
                ElseIf HasEMOn Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.ElectronicMonitoring
                ElseIf HasSupervision Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.Supervision
                End If
            ' From Second or Third the fallback target is First, so these two always leave their
            ' current mode.
            Case libLockdown.FinancialEntity.DebtLetterTypes.Second
                If HasDebtLetter3InVicinityReports Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.Third
                ElseIf HasPaymentPlansRunning Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.MissedPayment
                ElseIf HasEMOn Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.ElectronicMonitoring
                ElseIf HasSupervision Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.Supervision
                Else
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.First
                End If
            Case libLockdown.FinancialEntity.DebtLetterTypes.Third
                If HasPaymentPlansRunning Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.MissedPayment
                ElseIf HasEMOn Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.ElectronicMonitoring
                ElseIf HasSupervision Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.Supervision
                Else
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.First
                End If
            ' From Missed Payment, EM or Supervision the mode stays as it is when neither a later
            ' type nor a 1st letter header is enabled.
            Case libLockdown.FinancialEntity.DebtLetterTypes.MissedPayment
                If HasEMOn Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.ElectronicMonitoring
                ElseIf HasSupervision Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.Supervision
                ElseIf HasDebtLetter1InVicinityReports Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.First ' coming back full circle to Debtletter1
                End If
            Case libLockdown.FinancialEntity.DebtLetterTypes.ElectronicMonitoring
                If HasSupervision Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.Supervision
                ElseIf HasDebtLetter1InVicinityReports Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.First ' coming back full circle to Debtletter1
                End If
            ' Supervision goes back to 1st when a header exists, and otherwise to EM if EM is
            ' enabled.
            Case libLockdown.FinancialEntity.DebtLetterTypes.Supervision
                If HasDebtLetter1InVicinityReports Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.First
                ElseIf HasEMOn Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.ElectronicMonitoring
                End If
        End Select

        ' The caption follows the final mode; a mode outside these six leaves the label text as it
        ' was.
        Select Case _DebtLetterMode
            Case libLockdown.FinancialEntity.DebtLetterTypes.First
                lblDebtLetterMode.Text = "1st Letter"
            Case libLockdown.FinancialEntity.DebtLetterTypes.Second
                lblDebtLetterMode.Text = "2nd Letter"
            Case libLockdown.FinancialEntity.DebtLetterTypes.Third
                lblDebtLetterMode.Text = "3rd Letter"
            Case libLockdown.FinancialEntity.DebtLetterTypes.MissedPayment
                lblDebtLetterMode.Text = "Missed Payment"
            Case libLockdown.FinancialEntity.DebtLetterTypes.ElectronicMonitoring
                lblDebtLetterMode.Text = "EM Letter"
            Case libLockdown.FinancialEntity.DebtLetterTypes.Supervision
                lblDebtLetterMode.Text = "Supervision"
        End Select
    End Sub

    ''' <summary>
    ''' Fills cmbEMOfficer from _EMOfficers, with a leading None entry of value 0, and selects the
    ''' user given in UserID when present. _EMOfficers must already be loaded; only a filter and a
    ''' sort are applied here.
    ''' </summary>
    Private Sub LoadOfficerCombo(Optional ByVal UserID As Integer = 0)
        ' Starts at 1 because index 0 is the None entry added before the loop, so ItemIndex tracks
        ' each officer's position in the combo.
        Dim ItemIndex As Integer = 1

        Dim filter As System.Text.StringBuilder = New System.Text.StringBuilder

        'Show Inactive users for historical purposes
        If UserID > 0 Then
            ' With a UserID, the filter also admits that user when inactive, so a previously
            ' assigned officer still shows. For example, UserID 42 and facility 3 give (UserID =
            ' 42 OR IsActive = 1) AND DefaultFacilityID = 3.
            filter.Append("(UserID = " & UserID & " OR IsActive = 1)")
        Else
            filter.Append("IsActive = 1")
        End If

        'Get Users Part of Users Department
        If libLockdown.Globals.GlobalSettings.CurrentUser.DefaultFacilityID <> 0 Then
            ' A current user whose DefaultFacilityID is 0 sees officers from every facility.
            filter.Append(" AND DefaultFacilityID = " & libLockdown.Globals.GlobalSettings.CurrentUser.DefaultFacilityID)
        End If

        _EMOfficers.ActivateFilter(filter.ToString, "UserName ASC")

        cmbEMOfficer.Items.Clear()

        Dim itemE As New Infragistics.Win.ValueListItem
        itemE.DisplayText = "None"
        itemE.DataValue = 0
        cmbEMOfficer.Items.Add(itemE)

        cmbEMOfficer.SelectedIndex = 0
        Dim User As libLockdown.User
        For Each User In _EMOfficers
            Dim item As New Infragistics.Win.ValueListItem
            item.DisplayText = User.UserName
            item.DataValue = User.UserID
            cmbEMOfficer.Items.Add(item)
            If UserID > 0 Then
                If User.UserID = UserID Then
                    cmbEMOfficer.SelectedIndex = ItemIndex
                End If
            End If

            ItemIndex += 1
        Next

        ' Final check: if the selected entry's value is not UserID, the selection falls back to
        ' None; with UserID 0 the None entry already matches.
        If UserID <> cmbEMOfficer.SelectedItem.DataValue Then
            cmbEMOfficer.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds cmbJurisdiction from the Jurisdiction column of the first table that DBLoadDS
    ''' returns. The text shown is the value converted with CStr, and the stored value is the raw
    ''' column value.
    ''' </summary>
    Private Sub UpdateJurisdictionCombo()
        Dim dsLoc As DataSet
        Dim row As DataRow

        dsLoc = libLockdown.FinancialEntityList.DBLoadDS(libLockdown.FinancialEntityList.DBLoadEnum.Jurisdiction, Nothing, Nothing, Nothing)

        cmbJurisdiction.Items.Clear()
        For Each row In dsLoc.Tables(0).Rows
            Dim item As New Infragistics.Win.ValueListItem
            item.DisplayText = CStr(row.Item("Jurisdiction"))
            item.DataValue = row.Item("Jurisdiction")
            cmbJurisdiction.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the jurisdiction combo, using the EMType column of the EMType
    ''' load for cmbEMType. Old items are cleared first so that reloading does not duplicate
    ''' entries.
    ''' </summary>
    Private Sub UpdateEMTypeCombo()
        Dim dsLoc As DataSet
        Dim row As DataRow

        dsLoc = libLockdown.FinancialEntityList.DBLoadDS(libLockdown.FinancialEntityList.DBLoadEnum.EMType, Nothing, Nothing, Nothing)

        cmbEMType.Items.Clear()
        For Each row In dsLoc.Tables(0).Rows
            Dim item As New Infragistics.Win.ValueListItem
            item.DisplayText = CStr(row.Item("EMType"))
            item.DataValue = row.Item("EMType")
            cmbEMType.Items.Add(item)
        Next
    End Sub

#End Region

End Class
