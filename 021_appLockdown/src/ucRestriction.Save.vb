' Saves the restriction being edited in this control back to the database. The save button handler
' checks a series of guards, copies every edit control onto the shared Restriction object and
' then, inside one database transaction, either inserts a new restriction or updates an existing
' one. For an existing restriction it also rewrites its rules, limits and funds: the previously
' loaded limit and fund records are deleted and fresh records are built from the grid rows, with
' -1 meaning "no value". The transaction is committed or rolled back, and the list and details are
' then redisplayed.
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.Restriction
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors.UltraCalendarCombo
Imports clDatabase

Partial Public Class ucRestriction
  Inherits System.Windows.Forms.UserControl

  ''' <summary>
  ''' Each guard shows a message and leaves without touching the database; only the checks after
  ''' IsPageValid depend on it passing.
  ''' </summary>
  Private Sub cmdSave_Click(sender As Object, e As System.EventArgs) Handles cmdSave.Click
    Try
      If GlobalSettings.UserOptions.BlockOrdering Then
        MsgBox("Orders are currently posting. Editing of Restrictions has been disabled.")
        Exit Sub
      End If
      If IsPageValid() Then    'Check to make sure no changes to the data is pending
        ' Either timer being enabled is taken to mean a reload is running, and the save is
        ' refused.
        If timStart.Enabled Or timRefresh.Enabled Then
          MsgBox("A refresh of the data is currently in progress.  Please try again in a few seconds.")
          Exit Sub
        End If
        ' A name of only spaces is rejected, but the untrimmed text is what gets stored below.
        If txtName.Text.Trim.Length < 1 Then
          MsgBox("A restriction name must be entered.", MsgBoxStyle.Exclamation, Application.ProductName)
          Exit Sub
        End If

        With GlobalSettings.Database
          Try
            ' Every write from here on, including limits and funds, is in this transaction. Any
            ' exception goes to the catch below, which rolls everything back.
            .JoinTransaction()

            Restriction.Name = txtName.Text
            Restriction.IsActive = chkActive.Checked
            Restriction.IsActiveMonday = chkMonday.Checked
            Restriction.IsActiveTuesday = chkTuesday.Checked
            Restriction.IsActiveWednesday = chkWednesday.Checked
            Restriction.IsActiveThursday = chkThursday.Checked
            Restriction.IsActiveFriday = chkFriday.Checked
            Restriction.IsActiveSaturday = chkSaturday.Checked
            Restriction.IsActiveSunday = chkSunday.Checked
            Restriction.AutoPostEnabled = chkAutoPost.Checked
            Restriction.AutoPostMonday = chkAPMonday.Checked
            Restriction.AutoPostTuesday = chkAPTuesday.Checked
            Restriction.AutoPostWednesday = chkAPWednesday.Checked
            Restriction.AutoPostThursday = chkAPThursday.Checked
            Restriction.AutoPostFriday = chkAPFriday.Checked
            Restriction.AutoPostSaturday = chkAPSaturday.Checked
            Restriction.AutoPostSunday = chkAPSunday.Checked
            Restriction.IsAutoAssign = chkAutoAssign.Checked
            Restriction.IsManualAssign = chkManualAssign.Checked
            Restriction.IsPretax = chkPretax.Checked
            Restriction.IsScanReject = chkScanReject.Checked

            Restriction.ManualAssignDays = nmManualAssignDays.Value
            Restriction.IsOverridable = chkIsOverridable.Checked
            Restriction.ExcludeFromKioskMenuCheck = chkExcludeFromKioskMenuCheck.Checked
            Restriction.PostOnlyItemsWithin = chkOnlyPostItemsWithin.Checked
            Restriction.RemoveOnRelease = chkRemoveOnRelease.Checked
            Restriction.VendingOnly = chkApplyVendingOnly.Checked

            ' A facility must be selected; SelectedItem is read without a check, so an empty
            ' selection throws and the whole save rolls back.
            Restriction.FacilityID = cmbFacility.SelectedItem.DataValue
            Restriction.UseAlternatePostTime = chkEnableAlternatePostingTime.Checked

            ' The priority comes from label text, so a non-numeric label makes CInt throw and the
            ' save roll back.
            Restriction.PriorityLvl = CInt(lblPriorityLvl.Text)

            If chkEnableAlternatePostingTime.Checked Then
              ' Only the time of day matters, so it is stored behind the fixed date 1900/01/01. A
              ' global posting time of 7:30 PM gives "1900/01/01 07:30 PM".
              Restriction.AlternatePostTime = "1900/01/01 " & tmAutoOrderPostTime.Value
            Else
              Restriction.AlternatePostTime = "1900/01/01 " & GlobalSettings.UserOptions.AutoOrderPostingDate.ToString("hh:mm tt")
            End If


            ' Auto-remove follows the manual-assign days: 30 days gives True, 0 gives False.
            If Restriction.ManualAssignDays > 0 Then
              Restriction.IsAutoRemove = True
            Else
              Restriction.IsAutoRemove = False
            End If


            Restriction.Comment = txtComment.Text
            Restriction.PeriodType = cmbPeriodType.SelectedItem.DataValue

            Restriction.AutoBillingFundComment = txtAutoBillingComment.Text
            Restriction.AutoBillingFundAmount = nmAutoBillingRate.Value

            ' When nothing is selected in these combos, the Restriction keeps its previous price
            ' list, customer site and fund values rather than clearing them.
            If cmbPricelist.SelectedIndex >= 0 Then
              Restriction.PriceListID = cmbPricelist.SelectedItem.DataValue
            End If

            If cmbSiteCustomer.SelectedIndex >= 0 Then
              Restriction.CustomerSiteID = cmbSiteCustomer.SelectedItem.DataValue
            End If

            If cmbAutoBillingFund.SelectedIndex >= 0 Then
              Restriction.AutoBillingFundID = cmbAutoBillingFund.SelectedItem.DataValue
            End If

            ' The frequency combo is tested on SelectedItem rather than SelectedIndex, with the
            ' same keep-previous behaviour.
            If cmbAutobillingFrequency.SelectedItem IsNot Nothing Then
              Restriction.AutoBillingFundFrequency = cmbAutobillingFrequency.SelectedItem.DataValue
            End If

            Restriction.NoMoneyReceipts = chkNoMoneyReceipts.Checked
            Restriction.NoEmailCommunication = chkNoEmailCommunication.Checked
            Restriction.NoVideoCommunication = chkNoVideoCommunication.Checked
            Restriction.NoWebOrders = chkNoWebOrders.Checked

            Restriction.NoVending = chkNoVending.Checked

            Restriction.TransactionalRestriction = chkTransactionalRestriction.Checked

            ' Unlike the combos above, the bank account fields are reset to 0 when nothing is
            ' selected.
            If cmbSavingsAccount.SelectedItem IsNot Nothing Then
              Restriction.PrimarySavingsBankAccountID = cmbSavingsAccount.SelectedItem.DataValue
            Else
              Restriction.PrimarySavingsBankAccountID = 0
            End If

            If cmbBankAccount.SelectedItem IsNot Nothing Then
              Restriction.PrimaryBankAccountID = cmbBankAccount.SelectedItem.DataValue
            Else
              Restriction.PrimaryBankAccountID = 0
            End If

            ' A new restriction is only inserted; rules, limits and funds are written only on the
            ' update path.
            If Restriction.IsNew Then
              Restriction.DBNew()
            Else
              Restriction.DBUpdate()
              RestrictionRules.DBUpdate()

              ' Limits are saved before funds. Both use the RestrictionID of the already-saved
              ' restriction.
              SaveRestrictionLimits()
              SaveRestrictionFunds()
            End If

            ' When the saved restriction is the primary resident one, the global rule cache is
            ' reloaded before commit so it reflects the new values.
            If Restriction.RestrictionID = GlobalSettings.UserOptions.PrimaryResidentRestriction Then
              GlobalSettings.LoadResidentRestrictionRules()
            End If

            .CommitTransaction()

          Catch ex As Exception
            .RollbackTransaction()
            MsgBox(ex.Message)
          End Try

        End With
        ' This runs after both a commit and a rollback, so the display always shows what the
        ' database now holds.
        Call UpdateDisplay()

      End If
    Catch ex As Exception
      ' This catches failures outside the transaction block, such as in IsPageValid.
      GenericTryAgainError("SAVE ERROR", ex)
    End Try

  End Sub

  ''' <summary>
  ''' Limits are rewritten by delete-and-reinsert. Every limit in RestrictionLimits is marked
  ''' deleted and written first, then each grid adds its non-empty rows as new records.
  ''' </summary>
  Private Sub SaveRestrictionLimits()

    Dim RestrictionLimitsEnum As RestrictionLimitList.RestrictionLimitsEnumerator
    RestrictionLimitsEnum = RestrictionLimits.GetLockedEnumerator
    Dim RestrictionLimit As RestrictionLimit

    While RestrictionLimitsEnum.MoveNext
      RestrictionLimit = DirectCast(RestrictionLimitsEnum.Current, RestrictionLimit)
      ' Delete only marks the record; DBUpdate is what removes it from the database.
      RestrictionLimit.Delete()
      RestrictionLimit.DBUpdate()
    End While

    ' Each grid maps to its own limit kind. Product, group and property-group limits use fixed
    ' types, while the two totals grids take the type from their rows.
    Call SaveProductLimits()
    Call SaveGroupLimits()
    Call SavePropertyGroupLimits()

    Call SaveTotalLimits()
    Call SavePropertyTotalLimits()

  End Sub

  ''' <summary>
  ''' A fund row is saved when either flag is ticked or any of its three percentages is a
  ''' non-negative number. A row with only CollectPercentInitial = 50 becomes 50, -1, -1, while a
  ''' row with nothing set is skipped.
  ''' </summary>
  Private Sub SaveRestrictionFunds()
    Dim restrictionfundsEnum As RestrictionFundList.restrictionfundsEnumerator
    ' The enumerator over the previously loaded funds is taken before any new fund is created
    ' here, and it is consumed only after the inserts.
    restrictionfundsEnum = _RestrictionFunds.GetLockedEnumerator

    Dim RestrictionFund As RestrictionFund

    Dim row As UltraGridRow
    For Each row In gridRestrictionFunds.Rows
      If row.Cells("BillWarning").Value = True _
      Or row.Cells("NoBilling").Value = True _
      Or IsNonNegativeNumeric(row.Cells("RestrictionCollectPercentInitial").Value) _
      Or IsNonNegativeNumeric(row.Cells("RestrictionCollectPercentOverTime").Value) _
      Or IsNonNegativeNumeric(row.Cells("RestrictionPayrollChargePercent").Value) Then
        RestrictionFund = _RestrictionFunds.NewRestrictionFund

        RestrictionFund.NoBilling = row.Cells("NoBilling").Value
        RestrictionFund.BillWarning = row.Cells("BillWarning").Value
        ' A blank or non-numeric percentage is stored as -1.
        If IsNumeric(row.Cells("RestrictionCollectPercentInitial").Value) Then
          RestrictionFund.CollectPercentInitial = CInt(row.Cells("RestrictionCollectPercentInitial").Value)
        Else
          RestrictionFund.CollectPercentInitial = -1
        End If
        If IsNumeric(row.Cells("RestrictionCollectPercentOverTime").Value) Then
          RestrictionFund.CollectPercentOverTime = CInt(row.Cells("RestrictionCollectPercentOverTime").Value)
        Else
          RestrictionFund.CollectPercentOverTime = -1
        End If
        If IsNumeric(row.Cells("RestrictionPayrollChargePercent").Value) Then
          RestrictionFund.PayrollChargePercent = CInt(row.Cells("RestrictionPayrollChargePercent").Value)
        Else
          RestrictionFund.PayrollChargePercent = -1
        End If

        RestrictionFund.RestrictionID = _Restriction.RestrictionID
        RestrictionFund.FundID = row.Cells("EntityID").Value

        RestrictionFund.DBNew()
      End If

    Next

    ' The old fund records are deleted after the new ones are inserted, all within the caller's
    ' transaction.
    While restrictionfundsEnum.MoveNext
      RestrictionFund = DirectCast(restrictionfundsEnum.Current, RestrictionFund)
      RestrictionFund.Delete()
      RestrictionFund.DBUpdate()
    End While

  End Sub

  ''' <summary>
  ''' A product row is saved when QtySingle, QtyPeriod or Period is a non-negative number. The
  ''' amount columns do not decide this, although RowToLimit still reads them.
  ''' </summary>
  Private Sub SaveProductLimits()
    Dim Limit As RestrictionLimit
    Dim Row As UltraGridRow
    For Each Row In gridProducts.Rows
      If IsNonNegativeNumeric(Row.Cells("QtySingle").Value) Or
      IsNonNegativeNumeric(Row.Cells("QtyPeriod").Value) Or
      IsNonNegativeNumeric(Row.Cells("Period").Value) Then
        Limit = RestrictionLimits.NewRestrictionLimit
        Limit.RestrictionID = _Restriction.RestrictionID
        Limit.LimitType = RestrictionLimit.RestrictionLimitType.SingleProduct
        Limit.ProductID = Row.Cells("ProductID").Value
        RowToLimit(Row, Limit)
        Limit.DBNew()
      End If
    Next

  End Sub

  ''' <summary>
  ''' For groups, either a quantity or an amount is enough to save the row.
  ''' </summary>
  Private Sub SaveGroupLimits()
    Dim Limit As RestrictionLimit
    Dim Row As UltraGridRow
    For Each Row In gridGroups.Rows
      If IsNonNegativeNumeric(Row.Cells("QtySingle").Value) Or
        IsNonNegativeNumeric(Row.Cells("AmountSingle").Value) Or
        IsNonNegativeNumeric(Row.Cells("QtyPeriod").Value) Or
        IsNonNegativeNumeric(Row.Cells("AmountPeriod").Value) Or
        IsNonNegativeNumeric(Row.Cells("Period").Value) Then
        Limit = RestrictionLimits.NewRestrictionLimit
        Limit.RestrictionID = _Restriction.RestrictionID
        Limit.LimitType = RestrictionLimit.RestrictionLimitType.SingleGroup
        Limit.ProductGroupID = Row.Cells("GroupID").Value
        RowToLimit(Row, Limit)
        Limit.DBNew()
      End If
    Next

  End Sub

  Private Sub SavePropertyGroupLimits()
    Dim Limit As RestrictionLimit
    ' The variable holds True when CalculatePropertyInRCheck is off and is passed as
    ' IncludePeriod. So with the option off, the period values are stored; with it on, both are
    ' stored as -1.
    Dim ExcludePeriod As Boolean = Not (GlobalSettings.UserOptions.CalculatePropertyInRCheck)

    Dim Row As UltraGridRow
    For Each Row In gridPropertyGroups.Rows
      If IsNonNegativeNumeric(Row.Cells("QtyMax").Value) Or
      IsNonNegativeNumeric(Row.Cells("QtyPeriod").Value) Or
      IsNonNegativeNumeric(Row.Cells("Period").Value) Then
        Limit = RestrictionLimits.NewRestrictionLimit
        Limit.RestrictionID = _Restriction.RestrictionID
        Limit.LimitType = RestrictionLimit.RestrictionLimitType.SinglePropertyGroup
        Limit.PropertyGroupID = Row.Cells("PropertyGroupID").Value
        RowToLimitProperty(Row, Limit, ExcludePeriod)
        Limit.DBNew()
      End If
    Next

  End Sub

  ''' <summary>
  ''' Copies the limit columns onto Limit, storing -1 for any blank or non-numeric cell. Amounts are
  ''' multiplied by 100, so 12.50 becomes 1250, while quantities and the period go through CInt.
  ''' </summary>
  Private Sub RowToLimit(ByRef row As UltraGridRow, ByRef Limit As RestrictionLimit)
    Try
      If IsNumeric(row.Cells("QtySingle").Value) Then
        Limit.QtySingle = CInt(row.Cells("QtySingle").Value)
      Else
        Limit.QtySingle = -1
      End If
      If IsNumeric(row.Cells("AmountSingle").Value) Then
        Limit.AmountSingle = row.Cells("AmountSingle").Value * 100
      Else
        Limit.AmountSingle = -1
      End If
      If IsNumeric(row.Cells("QtyPeriod").Value) Then
        Limit.QtyPeriod = CInt(row.Cells("QtyPeriod").Value)
      Else
        Limit.QtyPeriod = -1
      End If
      If IsNumeric(row.Cells("AmountPeriod").Value) Then
        Limit.AmountPeriod = row.Cells("AmountPeriod").Value * 100
      Else
        Limit.AmountPeriod = -1
      End If
      If IsNumeric(row.Cells("Period").Value) Then
        Limit.Period = CInt(row.Cells("Period").Value)
      Else
        Limit.Period = -1
      End If

      ' Not every grid has a QtyOrders column, so the row's columns are scanned first. Without
      ' that column, QtyOrders on the limit is left as is.
      Dim includeOrders As Boolean = False
      Dim cell As UltraGridCell
      For Each cell In row.Cells
        If cell.Column.Key = "QtyOrders" Then
          includeOrders = True
          Exit For
        End If
      Next
      If includeOrders Then
        If IsNumeric(row.Cells("QtyOrders").Value) Then
          Limit.QtyOrders = CInt(row.Cells("QtyOrders").Value)
        Else
          Limit.QtyOrders = -1
        End If
      End If

    Catch ex As Exception
      ' The wrapped exception keeps the original as its inner exception and reaches cmdSave_Click,
      ' which rolls back and shows this message.
      Throw New Exception("One of the entries cannot be saved." & vbNewLine & ex.Message, ex)
    End Try

  End Sub

  ''' <summary>
  ''' This is the property-limit version of RowToLimit: QtyMax goes to QtyMaxActive, and the period
  ''' fields are copied only when IncludePeriod is True, otherwise both are -1.
  ''' </summary>
  Private Sub RowToLimitProperty(ByRef row As UltraGridRow, ByRef Limit As RestrictionLimit, ByVal IncludePeriod As Boolean)
    Try
      If IsNumeric(row.Cells("QtyMax").Value) Then
        Limit.QtyMaxActive = CInt(row.Cells("QtyMax").Value)
      Else
        Limit.QtyMaxActive = -1
      End If

      If IncludePeriod Then
        If IsNumeric(row.Cells("QtyPeriod").Value) Then
          Limit.QtyPeriod = CInt(row.Cells("QtyPeriod").Value)
        Else
          Limit.QtyPeriod = -1
        End If
        If IsNumeric(row.Cells("Period").Value) Then
          Limit.Period = CInt(row.Cells("Period").Value)
        Else
          Limit.Period = -1
        End If
      Else
        Limit.QtyPeriod = -1
        Limit.Period = -1
      End If
    Catch ex As Exception
      Throw New Exception("One of the entries cannot be saved." & vbNewLine & ex.Message, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Total rows carry their own limit type in the Type cell, and QtyOrders also counts toward
  ''' whether a row is saved.
  ''' </summary>
  Private Sub SaveTotalLimits()
    Dim Limit As RestrictionLimit
    Dim Row As UltraGridRow
    For Each Row In gridTotals.Rows
      If IsNonNegativeNumeric(Row.Cells("QtySingle").Value) Or
        IsNonNegativeNumeric(Row.Cells("AmountSingle").Value) Or
        IsNonNegativeNumeric(Row.Cells("QtyPeriod").Value) Or
        IsNonNegativeNumeric(Row.Cells("AmountPeriod").Value) Or
        IsNonNegativeNumeric(Row.Cells("Period").Value) Or
      IsNonNegativeNumeric(Row.Cells("QtyOrders").Value) Then
        Limit = RestrictionLimits.NewRestrictionLimit
        Limit.RestrictionID = _Restriction.RestrictionID
        Limit.LimitType = Row.Cells("Type").Value
        RowToLimit(Row, Limit)
        Limit.DBNew()
      End If
    Next

  End Sub

  ''' <summary>
  ''' This works like SavePropertyGroupLimits, with the same period rule, but the limit type is
  ''' taken from each row.
  ''' </summary>
  Private Sub SavePropertyTotalLimits()
    Dim Limit As RestrictionLimit
    Dim ExcludePeriod As Boolean = Not (GlobalSettings.UserOptions.CalculatePropertyInRCheck)

    Dim Row As UltraGridRow
    For Each Row In gridPropertyTotals.Rows
      If IsNonNegativeNumeric(Row.Cells("QtyMax").Value) Or
      IsNonNegativeNumeric(Row.Cells("QtyPeriod").Value) Or
      IsNonNegativeNumeric(Row.Cells("Period").Value) Then
        Limit = RestrictionLimits.NewRestrictionLimit
        Limit.RestrictionID = _Restriction.RestrictionID
        Limit.LimitType = Row.Cells("Type").Value
        RowToLimitProperty(Row, Limit, ExcludePeriod)
        Limit.DBNew()
      End If
    Next

  End Sub

  ''' <summary>
  ''' Errors while redisplaying are shown to the user and not passed on, so a failed refresh does
  ''' not reach the save handler's error path.
  ''' </summary>
  Private Sub UpdateDisplay()
    Try
      DisplayRestrictions()
      ShowRestrictionDetails()
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  Private Sub cmbRestrictions_SelectionChanged(sender As Object, e As EventArgs) Handles cmbRestrictions.SelectionChanged
    ' The flag stays True while the newly chosen restriction is loaded and shown, and is cleared
    ' at the end.
    _SelectingRestriction = True

    ' With no selection the current Restriction is left unchanged.
    If cmbRestrictions.SelectedIndex >= 0 Then
      Restriction = cmbRestrictions.SelectedItem.DataValue
      Call ShowRestrictionDetails()
      Call LoadBankAccounts()
    End If

    _SelectingRestriction = False
  End Sub

End Class
