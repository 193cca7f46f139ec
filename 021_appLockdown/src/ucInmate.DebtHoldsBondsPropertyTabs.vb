' Manages a resident's restriction assignments and the Debt, Holds, Bonds, Payments and Property
' tabs of the ucInmate control. Each tab's Start method calls its Display or Load method, which
' queries a list by the resident's EntityID, keeps it in a class field (UnpaidBills, Holds, Bonds,
' _ResidentPropertyList) and rebinds the tab's grid. On the Property tab, lblView.Text selects
' which property is loaded, so LoadProperty must run after the label is set and after
' _PropertyGroupList is filled. Each property-entry handler follows the same order: get a batch
' GUID, check the signature rule, show the entry dialog, offer to sign the batch, print a receipt,
' then reload property and restore the ticked view menu item.
Option Explicit On
Imports libLockdown
Imports libLockdown.TransactionList
Imports libLockdown.TransactionDetailList
Imports libLockdown.TransactionDetail
Imports libLockdown.AutoTransactionList
Imports appLockdown.Globals
Imports libLockdown.GlobalSettings
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown.PropertyGroupList
Imports libLockdown.ResidentPropertyList
Imports libLockdown.GlobalStyles
Imports libLockdown.ResidentProperty
Imports libLockdown.TableBase
Imports System.Windows.Forms
Imports System.Drawing
Imports clDatabase.Database
Imports libLockdown.User.UserAccessFlag
Imports libLockdown.Restriction
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports libLockdown.PropertyGroupList.PropertyGroupDetail
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fills the display-only Restriction and User cells by looking up the row's IDs in the cached
    ''' _Restrictions and _RestrictionUsers lists. Either lookup is skipped when its cache is
    ''' Nothing or holds no match, which leaves the cell as it was bound.
    ''' </summary>
    Private Sub gridRestrictions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridRestrictions.InitializeRow
        If _Restrictions IsNot Nothing Then
            Dim currentRestriction As Restriction = _Restrictions.Find(e.Row.Cells("RestrictionID").Value)
            If currentRestriction IsNot Nothing Then
                e.Row.Cells("Restriction").Value = currentRestriction.Name
                ' A restriction that is not active today is drawn in red. Every other matched
                ' restriction is reset to black, because rows can be re-initialized.
                If currentRestriction.IsActiveToday = False Then
                    e.Row.CellAppearance.ForeColor = Color.Red
                Else
                    e.Row.CellAppearance.ForeColor = Color.Black
                End If
            End If
        End If
        If _RestrictionUsers IsNot Nothing Then
            Dim currentUser As User = _RestrictionUsers.Find(CInt(e.Row.Cells("UserID").Value))
            If currentUser IsNot Nothing Then
                e.Row.Cells("User").Value = currentUser.DisplayName
            End If
        End If
        ' DateRemove is only filled for auto-remove assignments (see cmdAssignRestriction_Click),
        ' so the cell's alpha level is switched on IsAutoRemove.
        If e.Row.Cells("IsAutoRemove").Value = False Then
            e.Row.Cells("DateRemove").Appearance.AlphaLevel = 1
        Else
            e.Row.Cells("DateRemove").Appearance.AlphaLevel = 0
        End If
    End Sub
    Private Sub gridrestrictions_InitializeGrid(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridRestrictions.InitializeLayout
        ' The Comment column is shown only when the user option enables it. AutoFree row sizing
        ' lets individual rows grow, for example to fit a long comment.
        e.Layout.Bands(0).Columns("Comment").Hidden = Not GlobalSettings.UserOptions.EnableRestrictionCommentColumn("")
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
    End Sub
    Private Sub cmdAssignRestriction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAssignRestriction.Click
        ' 1/1/1900 is the sentinel for no removal date. Any date later than it marks the
        ' assignment as auto-remove further down.
        Dim RemoveDate As Date = #1/1/1900#
        If cmbRestrictions.SelectedIndex < 0 Then
            MsgBox("Please select a valid restriction first.", MsgBoxStyle.Exclamation, Nothing)
            Return
        End If
        ' The removal date comes either from the date picker or from a day count, depending on the
        ' user option. For example, a count of 3 gives today plus 3 days, while a count of 0 keeps
        ' the sentinel and the assignment never auto-removes.
        If GlobalSettings.UserOptions.AssignRestrictionRemoveByDate("") Then
            If dtRestrictionRemove.Value IsNot Nothing Then
                RemoveDate = CDate(dtRestrictionRemove.Value)
            End If
        Else
            If nmManualAssignDays.Value > 0 Then
                RemoveDate = Date.Today.AddDays(nmManualAssignDays.Value)
            End If
        End If
        ' Only a real date is checked. A removal date of today or earlier is rejected, but the
        ' sentinel passes.
        If RemoveDate > #1/1/1900# And RemoveDate <= Date.Today Then
            MessageBox.Show("The remove date must be in the future", "Assignment Error")
            Return
        End If
        Dim CommentText As String = ""
        If GlobalSettings.UserOptions.RequireCommentForManualRestriction("") Then
            ' The comment dialog has no close button, and a non-OK result just loops. The user can
            ' only leave by entering non-blank text.
            Do While CommentText.Trim.Length < 1
                Dim enterComment As New frmGetInfo
                enterComment.DisplayCloseButton = False
                enterComment.ShowDialog("Enter the reason you are assigning this restriction", "Comment Required", frmGetInfo.DataType.MultiLineText)
                If enterComment.DialogResult = Windows.Forms.DialogResult.OK Then
                    CommentText = CStr(enterComment.UserInput)
                End If
            Loop
        End If

        Dim tmpRest As Restriction
        ' The SelectedIndex check above guarantees an item is selected before its DataValue is
        ' cast to Restriction.
        tmpRest = CType(cmbRestrictions.SelectedItem.DataValue, Restriction)

        ' The list is only used to create the new RestrictionAssignment. Nothing else is loaded
        ' into it.
        Dim currentRestrictionAssignments As New RestrictionAssignmentList
        Dim NewAssignment As RestrictionAssignment = currentRestrictionAssignments.NewRestrictionAssignment()
        NewAssignment.RestrictionID = tmpRest.RestrictionID
        NewAssignment.EntityID = CInt(Inmate.EntityID)
        If CommentText.Trim.Length > 0 Then
            NewAssignment.Comment = CommentText
        End If
        ' The sentinel decides whether the assignment auto-removes, and DateRemove is set only in
        ' that case.
        If RemoveDate > #1/1/1900# Then
            NewAssignment.IsAutoRemove = True
            NewAssignment.DateRemove = RemoveDate
        Else
            NewAssignment.IsAutoRemove = False
        End If
        ' The new assignment is inserted, then the grid is reloaded so it shows the new row.
        NewAssignment.DBNew()
        Call DisplayAssignedRestrictions()
    End Sub
    ''' <summary>
    ''' Only the first selected row is acted on, even when several rows are selected. Answering No
    ''' or Cancel leaves everything unchanged.
    ''' </summary>
    Private Sub cmdDeleteRestriction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteRestriction.Click
        If gridRestrictions.Selected.Rows.Count > 0 Then
            Dim result As MsgBoxResult = MsgBox("Delete the selected restriction?", MsgBoxStyle.YesNoCancel)
            If result = MsgBoxResult.Yes Then
                Dim TheDeletion As New RestrictionAssignmentList
                TheDeletion.DBFind(RestrictionAssignmentList.DBFindEnum.ByID, gridRestrictions.Selected.Rows(0).Cells("RestrictionAssignmentID").Value)
                If TheDeletion.Count > 0 Then
                    Dim TheOne As RestrictionAssignment = TheDeletion(0)
                    ' The assignment is marked with RemoveAssignment and saved through DBUpdate
                    ' instead of a delete call. The grid is reloaded even if no assignment was
                    ' found for the ID.
                    TheOne.RemoveAssignment()
                    TheOne.DBUpdate()
                End If
                DisplayAssignedRestrictions()
            End If
        Else
            MsgBox("Select an assigned restriction first.", MsgBoxStyle.Exclamation, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Picking an entry in the duplicate list loads that resident through the account finder,
    ''' returns focus to the first-name box and hides the list.
    ''' </summary>
    Private Sub ucDuplicateList_AccountSelected(ByVal Entity As libLockdown.FinancialEntity) Handles ucDuplicateList.AccountSelected
        UcAccountFind1.FindResident(Entity.ResidentIDString, Entity.IsActive, True)
        txtFirstName.Focus()
        ucDuplicateList.Visible = False
    End Sub

#Region " Debt Tab "

    Private Sub StartDebtTab()
        Call DisplayDebt()
    End Sub

    ''' <summary>
    ''' Reloads the resident's uncleared bills into UnpaidBills. The grid is first pointed at an
    ''' empty list and then at the loaded one, both inside BeginUpdate/EndUpdate.
    ''' </summary>
    Private Sub DisplayDebt()
        UnpaidBills = New TransactionList

        UnpaidBills.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, Inmate.EntityID)
        gridDebt.BeginUpdate()
        gridDebt.DataSource = New TransactionList
        gridDebt.DataSource = UnpaidBills
        gridDebt.EndUpdate()
    End Sub


#End Region

#Region " Holds Tab "

    Private Sub StartHoldsTab()
        Call DisplayHolds()
    End Sub

    ''' <summary>
    ''' Holds also load their detail list, so the grid can show detail data alongside each
    ''' unreleased hold.
    ''' </summary>
    Private Sub DisplayHolds()
        Holds = New TransactionList
        Holds.DBFind(True, TransactionList.DBFindEnum.UnreleasedHoldsByEntityID, Inmate.EntityID)
        Holds.LoadDetailList()

        gridHolds.BeginUpdate()
        gridHolds.DataSource = New TransactionList
        gridHolds.DataSource = Holds
        gridHolds.EndUpdate()
    End Sub

#End Region

#Region " Bonds Tab "

    Private Sub StartBondsTab()
        Call DisplayBonds()
    End Sub

    ''' <summary>
    ''' Loads all bonds for the resident plus the bond refund checks for the same entity, each with
    ''' its detail rows, before any filtering.
    ''' </summary>
    Private Sub DisplayBonds()
        Bonds = New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsByEntityID, Inmate.EntityID)
        Bonds.LoadDetailList()
        BondRefundTransactions.DBFind(True, TransactionList.DBFindEnum.BondRefundChecksByBondEntityID, Inmate.EntityID)
        BondRefundTransactions.LoadDetailList()

        ' Unless all bonds are requested, a bond is removed if it is voided, was posted before the
        ' resident's DateOpened, or has a detail row whose BondStatus is Complete. The ElseIf
        ' order means the detail lookup only runs for bonds that pass the first two tests. A bond
        ' with no detail row is kept.
        If _ShowAllBonds = False Then
            Dim myBond As Transaction
            Dim bondDetail As TransactionDetail
            Dim RemoveMe As Boolean = False
            ' Bonds are removed from the list while the enumerator from GetLockedEnumerator walks
            ' it.
            Dim BondEnumerator As TransactionList.TransactionsEnumerator = CType(Bonds.GetLockedEnumerator(), TransactionList.TransactionsEnumerator)
            Do While BondEnumerator.MoveNext()
                RemoveMe = False
                myBond = BondEnumerator.Current
                If myBond.IsVoided Then
                    RemoveMe = True
                ElseIf myBond.DatePosted < Inmate.DateOpened Then
                    RemoveMe = True
                Else
                    bondDetail = Bonds.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, myBond.TransactionID)
                    If bondDetail IsNot Nothing Then
                        If bondDetail.BondStatus = BondStatuses.Complete Then
                            RemoveMe = True
                        End If
                    End If
                End If
                If RemoveMe Then
                    Bonds.Remove(myBond)
                End If
            Loop
        End If

        gridBonds.BeginUpdate()

        gridBonds.DataSource = Bonds
        ' ReloadData makes the grid rows re-read their values from the filtered list.
        gridBonds.Rows.Refresh(RefreshRow.ReloadData)

        gridBonds.EndUpdate()
        ' The bond total is shown from the final list, and the bond update timer is enabled after
        ' every display.
        DisplayBondTotal()
        timBondUpdate.Enabled = True
    End Sub


#End Region

    Private Sub cmdNewPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewPayment.Click
        Dim tmpPay As New frmPayment
        'Have to always pass an autotransaction if you create a transaction
        Dim MyRecList As New AutoTransactionList
        ' The AutoTransaction is created in memory with only EntityID set. frmPayment receives it,
        ' and the payments grid is reloaded only when the dialog returns OK.
        Dim newrec As AutoTransaction = MyRecList.NewAutoTransaction

        newrec.EntityID = Me.Inmate.EntityID
        tmpPay.AutoTransaction = newrec
        If tmpPay.ShowDialog() = DialogResult.OK Then
            DisplayPayments()
        End If
        tmpPay.Dispose()
    End Sub

#Region "Property Tab"
    Private Sub btnNewProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewProperty.Click
        Dim frmProp As New frmPropertyEdit
        Dim PropResult As DialogResult
        Dim cnt As Integer = 0
        Dim MenuItem As System.Windows.Forms.MenuItem

        Dim RequiresSignature As Boolean = False

        ' When property requires a signature, entry is allowed only if a signature device is
        ' attached or the user has the PropertyOverrides right. Otherwise the warning below is
        ' shown and no dialog opens.
        RequiresSignature = GlobalSettings.UserOptions.RequireSignatureForProperty("")
        Dim BatchGUID As Guid = GetOpenBatchGUID(CInt(_Inmate.EntityID), libLockdown.ResidentProperty.PropertyBatchTypes.New, RequiresSignature)

        If RequiresSignature = False OrElse (RequiresSignature AndAlso GlobalSettings.UserOptions.SignatureDeviceAttached("")) OrElse GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PropertyOverrides) Then
            frmProp.Resident = _Inmate

            ' lblView.Text holds either one of five fixed view captions or a group view caption.
            ' For a group view, the first six characters are a prefix, so a caption of length N
            ' gives its last N-6 characters as the group name pre-selected in the dialog.
            If lblView.Text <> ViewActivePropertyMenu AndAlso lblView.Text <> ViewReleasedPropertyMenu AndAlso lblView.Text <> ViewRetiredPropertyMenu AndAlso lblView.Text <> ViewReturnedPropertyMenu AndAlso lblView.Text <> ViewReceivedPropertyMenu Then
                frmProp.SelectedGroup = lblView.Text.Substring(6, lblView.Text.Length - 6)
            End If

            ' PropResult starts as DialogResult.None (0), so the dialog opens at least once. It is
            ' re-shown with the same batch GUID until it returns OK or Cancel.
            Do While PropResult <> DialogResult.OK AndAlso PropResult <> DialogResult.Cancel
                frmProp.GUIDReceiveBatch = BatchGUID
                PropResult = frmProp.ShowDialog(_PropertyGroupList, _ResidentPropertyList, False, cmbLoc1.SelectedItem, cmbLoc2.SelectedItem, cmbLoc3.SelectedItem)
            Loop
            ' After entry, the batch's items of type New are queried. If any exist, the user may
            ' sign for them now, and the first item is passed to SignProperty to represent the
            ' batch.
            If RequiresSignature Then
                Dim PropToBeSigned As New ResidentPropertyList
                PropToBeSigned.DBFind(True, ResidentPropertyList.DBFindEnum.ByGUIDReceiveBatch, BatchGUID, CInt(libLockdown.ResidentProperty.PropertyBatchTypes.New), 0)
                If PropToBeSigned.Count > 0 Then
                    Dim SignResponse As New MsgBoxResult
                    SignResponse = MsgBox("The resident has property that requires a signature.  Would you like to sign for it now?", MsgBoxStyle.YesNo)
                    If SignResponse = MsgBoxResult.Yes Then
                        Call SignProperty(Nothing, Nothing, PropToBeSigned(0), libLockdown.ResidentProperty.PropertyBatchTypes.New, "")
                    End If
                End If
            End If
            ' A receipt for the whole batch GUID is printed unless the dialog was cancelled and
            ' the print-receipts option is on.
            If PropResult <> DialogResult.Cancel Then
                If GlobalSettings.UserOptions.PropertyReleasePrintReceipts("") Then
                    Call RunReceivedPropertyReceiptReport(modPrinting.ViewPrintEnum.Print, _Inmate, BatchGUID.ToString)
                End If
            End If
        Else
            MsgBox("This station does not have a signature device attached.  You need to either attach one or use a different station to continue.")
        End If
        ' Property is reloaded for the current view. The index of the ticked context menu item is
        ' captured before DisplayPropertyGroups and ticked again after it. If none was ticked, cnt
        ' stays 0 and the first item is ticked.
        Call LoadProperty("")
        For Each MenuItem In lblView.ContextMenu.MenuItems
            If MenuItem.Checked Then cnt = MenuItem.Index
        Next
        Call DisplayPropertyGroups()
        lblView.ContextMenu.MenuItems(cnt).Checked = True
    End Sub
    ''' <summary>
    ''' Follows the same signature gate, signing offer, receipt and reload sequence as
    ''' btnNewProperty_Click. Here the kit form gets the batch GUID and the three locations as
    ''' properties and is shown once, not in a loop.
    ''' </summary>
    Private Sub btnPropertyKits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropertyKits.Click
        Dim frm As New frmResidentPropertyKits
        Dim propDisp As DialogResult
        Dim cnt As Integer = 0
        Dim MenuItem As System.Windows.Forms.MenuItem

        Dim RequiresSignature As Boolean = False

        RequiresSignature = GlobalSettings.UserOptions.RequireSignatureForProperty("")
        Dim BatchGUID As Guid = GetOpenBatchGUID(CInt(_Inmate.EntityID), libLockdown.ResidentProperty.PropertyBatchTypes.New, RequiresSignature)

        If RequiresSignature = False OrElse (RequiresSignature AndAlso GlobalSettings.UserOptions.SignatureDeviceAttached("")) OrElse GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PropertyOverrides) Then

            frm.Resident = _Inmate
            frm.GUIDReceiveBatch = BatchGUID
            frm.Location1 = cmbLoc1.SelectedItem
            frm.Location2 = cmbLoc2.SelectedItem
            frm.Location3 = cmbLoc3.SelectedItem
            propDisp = frm.ShowDialog(_ResidentPropertyList)
            If RequiresSignature Then
                Dim PropToBeSigned As New ResidentPropertyList
                PropToBeSigned.DBFind(True, ResidentPropertyList.DBFindEnum.ByGUIDReceiveBatch, BatchGUID, CInt(libLockdown.ResidentProperty.PropertyBatchTypes.New), 0)
                If PropToBeSigned.Count > 0 Then
                    Dim SignResponse As New MsgBoxResult
                    SignResponse = MsgBox("The resident has property that requires a signature.  Would you like to sign for it now?", MsgBoxStyle.YesNo)
                    If SignResponse = MsgBoxResult.Yes Then
                        Call SignProperty(Nothing, Nothing, PropToBeSigned(0), libLockdown.ResidentProperty.PropertyBatchTypes.New, "")
                    End If
                End If
            End If
            If propDisp <> DialogResult.Cancel Then
                If GlobalSettings.UserOptions.PropertyReleasePrintReceipts("") Then
                    Call RunReceivedPropertyReceiptReport(modPrinting.ViewPrintEnum.Print, _Inmate, BatchGUID.ToString)
                End If
            End If
        Else
            MsgBox("This station does not have a signature device attached.  You need to either attach one or use a different station to continue.")
        End If
        Call LoadProperty("")
        For Each MenuItem In lblView.ContextMenu.MenuItems
            If MenuItem.Checked Then cnt = MenuItem.Index
        Next
        Call DisplayPropertyGroups()
        lblView.ContextMenu.MenuItems(cnt).Checked = True
    End Sub

    ''' <summary>
    ''' Follows the same sequence as btnNewProperty_Click. The differences are that all property
    ''' groups are offered and the receive date can be edited.
    ''' </summary>
    Private Sub PropertyTransferIn()
        Dim frmProp As New frmPropertyEdit
        Dim PropResult As DialogResult
        Dim cnt As Integer = 0
        Dim MenuItem As System.Windows.Forms.MenuItem

        Dim BatchGUID As Guid = System.Guid.NewGuid

        Dim RequiresSignature As Boolean = False

        RequiresSignature = GlobalSettings.UserOptions.RequireSignatureForProperty("")
        ' The batch GUID actually used comes from GetOpenBatchGUID, which replaces the value
        ' created by NewGuid above.
        BatchGUID = GetOpenBatchGUID(CInt(_Inmate.EntityID), libLockdown.ResidentProperty.PropertyBatchTypes.New, RequiresSignature)

        If RequiresSignature = False OrElse (RequiresSignature AndAlso GlobalSettings.UserOptions.SignatureDeviceAttached("")) OrElse GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PropertyOverrides) Then
            frmProp.Resident = _Inmate
            If lblView.Text <> ViewActivePropertyMenu AndAlso lblView.Text <> ViewReleasedPropertyMenu AndAlso lblView.Text <> ViewRetiredPropertyMenu AndAlso lblView.Text <> ViewReturnedPropertyMenu AndAlso lblView.Text <> ViewReceivedPropertyMenu Then
                frmProp.SelectedGroup = lblView.Text.Substring(6, lblView.Text.Length - 6)
            End If
            frmProp.ShowAllPropertyGroups = True
            frmProp.EnableReceiveDate = True
            Do While PropResult <> DialogResult.OK AndAlso PropResult <> DialogResult.Cancel
                frmProp.GUIDReceiveBatch = BatchGUID
                PropResult = frmProp.ShowDialog(_PropertyGroupList, _ResidentPropertyList, False, cmbLoc1.SelectedItem, cmbLoc2.SelectedItem, cmbLoc3.SelectedItem)
            Loop
            If RequiresSignature Then
                Dim PropToBeSigned As New ResidentPropertyList
                PropToBeSigned.DBFind(True, ResidentPropertyList.DBFindEnum.ByGUIDReceiveBatch, BatchGUID, CInt(libLockdown.ResidentProperty.PropertyBatchTypes.New), 0)
                If PropToBeSigned.Count > 0 Then
                    Dim SignResponse As New MsgBoxResult
                    SignResponse = MsgBox("The resident has property that requires a signature.  Would you like to sign for it now?", MsgBoxStyle.YesNo)
                    If SignResponse = MsgBoxResult.Yes Then
                        Call SignProperty(Nothing, Nothing, PropToBeSigned(0), libLockdown.ResidentProperty.PropertyBatchTypes.New, "")
                    End If
                End If
            End If
            If PropResult <> DialogResult.Cancel Then
                If GlobalSettings.UserOptions.PropertyReleasePrintReceipts("") Then
                    Call RunReceivedPropertyReceiptReport(modPrinting.ViewPrintEnum.Print, _Inmate, BatchGUID.ToString)
                End If
            End If
        Else
            MsgBox("This station does not have a signature device attached.  You need to either attach one or use a different station to continue.")
        End If
        Call LoadProperty("")
        For Each MenuItem In lblView.ContextMenu.MenuItems
            If MenuItem.Checked Then cnt = MenuItem.Index
        Next
        Call DisplayPropertyGroups()
        lblView.ContextMenu.MenuItems(cnt).Checked = True
    End Sub


    ''' <summary>
    ''' Chooses the query from lblView.Text. The Received view uses the same active-property query
    ''' as the Active view.
    ''' </summary>
    Private Sub LoadProperty(Optional ByVal SelectedGUIDReference As String = "")
        Dim res As New ResidentPropertyList
        If lblView.Text = ViewActivePropertyMenu Then
            res.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, _Inmate.EntityID, 0, 0)
        ElseIf lblView.Text = ViewRetiredPropertyMenu Then
            res.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDRetired, _Inmate.EntityID, 0, 0)
        ElseIf lblView.Text = ViewReleasedPropertyMenu Then
            res.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDReleased, _Inmate.EntityID, 0, 0)
        ElseIf lblView.Text = ViewReturnedPropertyMenu Then
            res.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDReturned, _Inmate.EntityID, 0, 0)
        ElseIf lblView.Text = ViewReceivedPropertyMenu Then
            res.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, _Inmate.EntityID, 0, 0)
        Else
            ' The group name is the caption minus its six-character prefix. If no group in
            ' _PropertyGroupList matches, no query runs and an empty list is displayed.
            Dim FindPropGroup As String = lblView.Text.Substring(6, lblView.Text.Length - 6)
            Dim FoundGroup As PropertyGroup = _PropertyGroupList.Find(FindPropGroup)
            If FoundGroup IsNot Nothing Then
                res.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupAndEntityID, FoundGroup.PropertyGroupID, _Inmate.EntityID, 0)
            End If
        End If
        ' Sorts the current rows by GUIDReference ascending before the list replaces
        ' _ResidentPropertyList. SelectedGUIDReference is passed on to DisplayProperty.
        res.ActivateFilter("", "GUIDReference ASC", DataViewRowState.CurrentRows)

        _ResidentPropertyList = res
        Call DisplayProperty(SelectedGUIDReference)
    End Sub

    Private Sub StartPropertyTab()
        ' The view caption must be reset and the groups loaded before LoadProperty, because
        ' LoadProperty reads lblView.Text and, for group views, _PropertyGroupList.
        lblView.Text = ViewActivePropertyMenu
        _PropertyGroupList = New PropertyGroupList
        _PropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.All, 0)

        Call LoadProperty("")
        Call DisplayPropertyGroups()
        Call LoadPropertyLocations()

    End Sub

    Private Sub lblView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblView.MouseDown
        ' Any mouse button pressed on the label opens its context menu at the press point.
        lblView.ContextMenu.Show(lblView, New System.Drawing.Point(e.X, e.Y))
    End Sub

#End Region

#Region " Payments Tab "

    Private Sub StartPaymentsTab()
        Call DisplayPayments()
    End Sub
    ''' <summary>
    ''' The grid is pointed at an empty list before the query runs, then bound to the loaded
    ''' scheduled payments for the resident.
    ''' </summary>
    Private Sub DisplayPayments()
        Dim recurs As New AutoTransactionList

        gridPayments.DataSource = New AutoTransactionList
        recurs.DBFind(AutoTransactionList.DBFindEnum.ByEntityID, Me.Inmate.EntityID)
        gridPayments.DataSource = recurs

    End Sub

    Private Sub gridPayments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridPayments.DoubleClick
        ' Editing requires the ScheduledPayments right. The selected row's AutoTransactionID is
        ' read from the cell text and reloaded from the database.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ScheduledPayments) Then
            If gridPayments.Selected.Rows.Count > 0 Then
                Dim DisableRecurringTransaction As New frmPayment
                Dim recurring As New AutoTransactionList
                recurring.DBFind(AutoTransactionList.DBFindEnum.ByID, CLng(gridPayments.Selected.Rows(0).Cells("AutoTransactionID").Text))
                If recurring.Count > 0 Then
                    Dim EditTrigger As AutoTransaction = recurring(0)
                    ' Only users at the facility that owns the payment, or admins, may edit it.
                    ' Because Or does not short-circuit, both conditions are evaluated. Changes
                    ' are saved only when the dialog returns OK.
                    If GlobalSettings.CurrentFacility.FacilityID = EditTrigger.FacilityID Or GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then
                        DisableRecurringTransaction.AutoTransaction = EditTrigger
                        If DisableRecurringTransaction.ShowDialog = DialogResult.OK Then
                            EditTrigger.DBUpdate()
                            Call DisplayPayments()
                        End If
                        DisableRecurringTransaction.Dispose()
                    Else
                        MessageBox.Show("This payment was created at a different facility.  Contact someone at that facility or an Administrator to edit it.")
                        Exit Sub
                    End If
                End If

            End If
        Else
            MsgBox("Your current security level does not allow you to update billing information.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Security Violation")
        End If
    End Sub

    Private Sub cmdDisablePayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDisablePayment.Click
        ' Nothing happens when no row is selected. Answering No or Cancel also leaves the payment
        ' unchanged.
        If gridPayments.Selected.Rows.Count > 0 Then
            Dim ans As MsgBoxResult
            ans = MsgBox("Are you sure you want to disable this payment?", MsgBoxStyle.YesNoCancel, "Confirm Disable")
            If ans = MsgBoxResult.Yes Then
                Dim recurring As New AutoTransactionList
                recurring.DBFind(AutoTransactionList.DBFindEnum.ByID, CLng(gridPayments.Selected.Rows(0).Cells("AutoTransactionID").Text))
                If recurring.Count > 0 Then
                    Dim DisableTrigger As AutoTransaction = recurring(0)
                    ' The same facility-or-admin rule applies. Disabling sets IsActive to False
                    ' and saves, so the payment record stays and the grid is reloaded.
                    If GlobalSettings.CurrentFacility.FacilityID = DisableTrigger.FacilityID Or GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then
                        DisableTrigger.IsActive = False
                        DisableTrigger.DBUpdate()
                        Call DisplayPayments()
                    Else
                        MessageBox.Show("This payment was created at a different facility.  Contact someone at that facility or an Administrator to disable it.")
                        Exit Sub
                    End If
                End If
            End If
        End If
    End Sub
#End Region

End Class
