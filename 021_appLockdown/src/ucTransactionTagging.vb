' Shows one fund's collection transactions and accounts-payable transfers for a date range in a
' grid, optionally with credits, and lets the user change and save each row's tag. Start must run
' first: it loads the tags, builds the Tag dropdown, sets the default dates and preloads the
' site-fund entities. Loading fills _Transactions, then three helper lists whose queries feed one
' another. InitializeRow reads those helper lists for each bound row to fill Account,
' HasBeenRemitted and TranType. Before reloading or closing, unsaved tag edits are found with
' IsFieldModified("Tag") and the user is offered a chance to save them.
Imports libLockdown
Public Class ucTransactionTagging

    ''' <summary>
    ''' Active tags only; these are the choices in the Tag dropdown.
    ''' </summary>
    Private _Tags As New TagList()
    ''' <summary>
    ''' Every tag, active or not, so a row that still carries an inactive tag can show that tag's
    ''' name.
    ''' </summary>
    Private _AllTags As New TagList()
    ''' <summary>
    ''' Filled by the entity grid query for the fund and period; only its parent transaction ID list
    ''' is used, to load tmpTransactions.
    ''' </summary>
    Private tmpPreQueryPayments As New TransactionList()
    ''' <summary>
    ''' Transactions whose parent ID appears in tmpPreQueryPayments; a displayed transaction found
    ''' here is shown as not remitted.
    ''' </summary>
    Private tmpTransactions As New TransactionList()
    ''' <summary>
    ''' Transactions whose original transaction ID is one of the displayed IDs; InitializeRow looks
    ''' them up by parent transaction ID.
    ''' </summary>
    Private tmpParentTransactions As New TransactionList()
    ''' <summary>
    ''' Refilled for each row that has a matching parent transaction, so it only ever holds the last
    ''' row's details.
    ''' </summary>
    Private tmpTransactionDetails As New TransactionDetailList()
    ''' <summary>
    ''' Set only by the account finder event, and Nothing until then; loading and the credits
    ''' checkbox both refuse to run without it.
    ''' </summary>
    Private _Fund As FinancialEntity
    ''' <summary>
    ''' Entity cache; InitializeRow fetches and appends any entity it cannot find here.
    ''' </summary>
    Private _Entities As New FinancialEntityList()

    Public Sub Start()
        _Tags.DBFind(TagList.DBFindEnum.AllActive, 0)
        _AllTags.DBFind(TagList.DBFindEnum.All, 0)
        ' Must follow the _Tags load because the dropdown is built from _Tags.
        CreateTagList()
        dtStartDate.Value = Date.Today
        dtEndDate.Value = MaxDayDate(Date.Today)
        _Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        _Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)

        ' TranType is only shown while credits are included in the list.
        gridTags.DisplayLayout.Bands(0).Columns("TranType").Hidden = True
        gridTags.DisplayLayout.Bands(0).Columns("HasBeenRemitted").MinWidth = 70
        gridTags.DisplayLayout.Bands(0).Columns("HasBeenRemitted").Width = 70

    End Sub

    ''' <summary>
    ''' Rebinds inside BeginUpdate/EndUpdate so the grid repaints once; the rebind makes
    ''' InitializeRow run for every row.
    ''' </summary>
    Private Sub DisplayTransactions()

        With gridTags
            .BeginUpdate()
            .Selected.Rows.Clear()
            .DataSource = _Transactions
            .DataBind()
            .EndUpdate()
        End With

    End Sub

    Private Sub CreateTagList()

        ' Column-wide list of "None" plus the active tags; InitializeRow gives rows with an
        ' inactive tag their own list.
        Dim vlTags As Infragistics.Win.ValueList = GetValueList(Nothing)
        gridTags.DisplayLayout.Bands(0).Columns("Tag").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        gridTags.DisplayLayout.Bands(0).Columns("Tag").ValueList = vlTags

    End Sub

    ''' <summary>
    ''' Order is "None" (value 0), then the optional inactive tag, then each active tag; e.g. active
    ''' tags 3 and 5 with inactive tag 7 give None(0), "name (Inactive)"(7), 3, 5.
    ''' </summary>
    Private Function GetValueList(ByVal InactiveTag As Tag) As Infragistics.Win.ValueList

        Dim vlTags As New Infragistics.Win.ValueList()
        Dim ValueListItem As New Infragistics.Win.ValueListItem
        ValueListItem.DisplayText = "None"
        ValueListItem.DataValue = 0
        vlTags.ValueListItems.Add(ValueListItem)

        If InactiveTag IsNot Nothing Then

            ValueListItem = New Infragistics.Win.ValueListItem
            ValueListItem.DisplayText = InactiveTag.Name & " (Inactive)"
            ValueListItem.DataValue = InactiveTag.TagID
            vlTags.ValueListItems.Add(ValueListItem)

        End If

        For Each dr As Tag In _Tags
            ValueListItem = New Infragistics.Win.ValueListItem
            ValueListItem.DisplayText = dr.Name
            ValueListItem.DataValue = dr.TagID
            vlTags.ValueListItems.Add(ValueListItem)
        Next


        Return (vlTags)

    End Function

    Private Sub gridTags_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTags.InitializeRow

        Dim Tag As Tag = _Tags.Find(TagList.FindEnum.ByTagID, e.Row.Cells("Tag").Value)
        Dim tmpTag As Tag
        ' A tag that is not active gets a per-row list that includes it, so the cell shows a name
        ' instead of a bare ID; if the tag is unknown even in _AllTags, the row gets the same
        ' choices as the column.
        If Tag Is Nothing Then

            tmpTag = _AllTags.Find(TagList.FindEnum.ByTagID, e.Row.Cells("Tag").Value)
            e.Row.Cells("Tag").ValueList = GetValueList(tmpTag)

        End If

        Dim Entity As FinancialEntity
        Dim objTrans As Transaction


        ' Account transfers show the secondary entity and every other type the primary; on a cache
        ' miss that entity is read from the database and appended.
        Select Case CType(e.Row.Cells("Type").Value, Transaction.TransactionType)
            Case Transaction.TransactionType.AccountsPayableTransfer
                Entity = _Entities.Find(e.Row.Cells("SecEntityID").Value)
                If Entity Is Nothing Then
                    _Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, e.Row.Cells("SecEntityID").Value)
                    Entity = _Entities.Find(e.Row.Cells("SecEntityID").Value)
                End If
            Case Else
                Entity = _Entities.Find(e.Row.Cells("PrimaryEntityID").Value)
                If Entity Is Nothing Then
                    _Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, e.Row.Cells("PrimaryEntityID").Value)
                    Entity = _Entities.Find(e.Row.Cells("PrimaryEntityID").Value)
                End If

        End Select

        e.Row.Cells("Account").Value = Entity.DisplayNameID
        objTrans = _Transactions.Find(e.Row.Cells("TransactionID").Value)
        ' A row found among the child transactions of the queried payments is not remitted;
        ' otherwise it counts as remitted only when its parent transaction's first detail has a
        ' nonzero RemittanceTransID.
        If objTrans IsNot Nothing AndAlso tmpTransactions IsNot Nothing AndAlso tmpTransactions.BuildTransactionIDArrayList.Contains(objTrans.TransactionID) Then
            e.Row.Cells("HasBeenRemitted").Value = "False"
        Else
            Dim ObjParentTran As Transaction = tmpParentTransactions.FindByParentTransID(CInt(objTrans.TransactionID))
            If ObjParentTran IsNot Nothing Then
                ' One database query per row that has a parent transaction, run while the grid
                ' binds.
                tmpTransactionDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, ObjParentTran.TransactionID)
                If tmpTransactionDetails.Count > 0 AndAlso tmpTransactionDetails.Item(0).RemittanceTransID <> 0 Then
                    e.Row.Cells("HasBeenRemitted").Value = "True"
                Else
                    e.Row.Cells("HasBeenRemitted").Value = "False"
                End If
            Else
                e.Row.Cells("HasBeenRemitted").Value = "False"
            End If
        End If

        ' Rows whose primary entity is the selected fund are credits; all others are bills.
        If _Fund.EntityID = e.Row.Cells("PrimaryEntityID").Value Then
            e.Row.Cells("TranType").Value = "Credit"
        Else
            e.Row.Cells("TranType").Value = "Bill"
        End If

    End Sub

    Private Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click
        Dim blnContinue As Boolean = True
        If _Fund Is Nothing Then
            MessageBox.Show("Please select a fund first.", "Select Fund")
        Else
            ' Yes saves first, No reloads and drops the edits, and Cancel leaves the current list
            ' untouched.
            If _Transactions.IsFieldModified("Tag") Then
                Dim res As DialogResult = MessageBox.Show("You have unsaved changes to the current list, would you like to save them before continuing?", "Save Changes", MessageBoxButtons.YesNoCancel)
                If res = DialogResult.Yes Then
                    SaveTransactions()
                ElseIf res = DialogResult.Cancel Then
                    blnContinue = False
                End If
            End If
            If blnContinue Then
                ' The first query passes True and the later ones pass False, so the transfers and
                ' credits join the collections.
                _Transactions.DBFind(True, TransactionList.DBFindEnum.dbfCollectionsInPeriod, _Fund.EntityID, 0, dtStartDate.Value, MaxDayDate(dtEndDate.Value))
                _Transactions.DBFind(False, TransactionList.DBFindEnum.GetAllFromAccountsPayableTransfers, _Fund.EntityID, 0, dtStartDate.Value, MaxDayDate(dtEndDate.Value)) 'AP Transfers
                If chkShowCredits.Checked Then
                    _Transactions.DBFind(False, TransactionList.DBFindEnum.GetAllCreditsByReceiptFundID, _Fund.EntityID, 0, dtStartDate.Value, MaxDayDate(dtEndDate.Value))
                    ' The newest-first sort is applied only when credits are appended.
                    _Transactions.ActivateFilter(String.Empty, "DateWritten DESC", DataViewRowState.CurrentRows)
                    gridTags.DisplayLayout.Bands(0).Columns("TranType").Hidden = False
                Else
                    gridTags.DisplayLayout.Bands(0).Columns("TranType").Hidden = True
                End If

                tmpPreQueryPayments.DBFind(True, TransactionList.DBFindEnum.GetByEntityGridQuery, _Fund.EntityID, dtStartDate.Value, MaxDayDate(dtEndDate.Value))
                tmpTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionsByParentTransactionIDList, tmpPreQueryPayments.BuildParentTransIDList)
                tmpParentTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionsByOrigTransactionIDList, _Transactions.BuildTransactionIDList)
                tmpParentTransactions.LoadDetailList()
                ' Binding comes last so InitializeRow sees the new helper lists.
                DisplayTransactions()
            End If
        End If

    End Sub

    Private Sub UcAccountFind1_AccountSelected(Entity As FinancialEntity, Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' The Committed flag is ignored, and picking a fund does not reload the grid.
        _Fund = Entity
    End Sub

    ''' <summary>
    ''' Writes only the transactions whose tag changed, then rebinds so InitializeRow and the bold
    ''' markers reflect the saved state.
    ''' </summary>
    Private Sub SaveTransactions()

        For Each Trans As Transaction In _Transactions
            If Trans.IsFieldModified("Tag") Then
                Trans.UpdateTag(Trans.Tag, True)
            End If
        Next

        DisplayTransactions()

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        SaveTransactions()

    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Starts as Yes so that, with no pending edits, the screen closes directly.
        Dim res As DialogResult = DialogResult.Yes

        If _Transactions.IsFieldModified("Tag") Then
            res = MessageBox.Show("You have unsaved changes.  Would you like to save them before exiting?", "Save Changes", MessageBoxButtons.YesNoCancel)
            If res = DialogResult.Yes Then
                SaveTransactions()
            End If
        End If
        ' No closes without saving; only Cancel keeps the screen open.
        If res <> DialogResult.Cancel Then
            ' Assumes the hosting form is Form1 and lets its display stack remove this screen.
            CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
        End If

    End Sub

    Private Sub gridTags_AfterCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridTags.AfterCellUpdate
        Dim objTran As Transaction

        objTran = _Transactions.Find(e.Cell.Row.Cells("TransactionID").Value)
        ' The bold goes on whichever cell was just updated, and it reflects whether that row's Tag
        ' is modified.
        If objTran.IsFieldModified("Tag") Then
            e.Cell.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        Else
            e.Cell.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
        End If

    End Sub

    ''' <summary>
    ''' The list is reloaded only if one is already showing; otherwise the checkbox applies at the
    ''' next Load. InitializeRow reuses the pre-query lists from the last Load; the parent list is
    ''' rebuilt here so it covers any added credits.
    ''' </summary>
    Private Sub chkShowCredits_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowCredits.CheckedChanged

        Dim blnContinue As Boolean = True
        If _Fund Is Nothing Then
            MessageBox.Show("Please select a fund first.", "Select Fund")
        ElseIf _Transactions.Count > 0 Then
            If _Transactions.IsFieldModified("Tag") Then
                Dim res As DialogResult = MessageBox.Show("You have unsaved changes to the current list, would you like to save them before continuing?", "Save Changes", MessageBoxButtons.YesNoCancel)
                If res = DialogResult.Yes Then
                    SaveTransactions()
                ElseIf res = DialogResult.Cancel Then
                    blnContinue = False
                End If
            End If
            If blnContinue Then
                _Transactions.DBFind(True, TransactionList.DBFindEnum.dbfCollectionsInPeriod, _Fund.EntityID, 0, dtStartDate.Value, MaxDayDate(dtEndDate.Value))
                _Transactions.DBFind(False, TransactionList.DBFindEnum.GetAllFromAccountsPayableTransfers, _Fund.EntityID, 0, dtStartDate.Value, MaxDayDate(dtEndDate.Value)) 'AP Transfers
                If chkShowCredits.Checked Then
                    _Transactions.DBFind(False, TransactionList.DBFindEnum.GetAllCreditsByReceiptFundID, _Fund.EntityID, 0, dtStartDate.Value, MaxDayDate(dtEndDate.Value))
                    _Transactions.ActivateFilter(String.Empty, "DateWritten DESC", DataViewRowState.CurrentRows)
                    gridTags.DisplayLayout.Bands(0).Columns("TranType").Hidden = False
                    ' The width is set again every time the column is revealed here.
                    gridTags.DisplayLayout.Bands(0).Columns("TranType").MinWidth = 70
                    gridTags.DisplayLayout.Bands(0).Columns("TranType").Width = 70
                Else
                    gridTags.DisplayLayout.Bands(0).Columns("TranType").Hidden = True
                End If
                ' Loads details for the displayed list itself, which the Load button does not do.
                _Transactions.LoadDetailList()
                tmpParentTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionsByOrigTransactionIDList, _Transactions.BuildTransactionIDList)
                tmpParentTransactions.LoadDetailList()
                DisplayTransactions()
            End If
        End If

    End Sub
End Class
