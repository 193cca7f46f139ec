' Builds a per-tag balance list for one fund over a date range, lets the user pick which tags to
' include, and then writes, prints and reports remittance checks for them. Start loads the
' options, funds and quarters while _bStartup holds back the selection handlers, and then does one
' BindGrids. BindGrids rebuilds _dctBalances from the bill-payment transactions and adds inclusion
' flags to _dctInclude; both are keyed by tag ID as Long. Binding the grid fires InitializeRow,
' which reads both tables to show or hide rows. cmdSave_Click recomputes the total from the
' visible included rows, has WriteRemittanceCheck fill _ChecksPrinted, and then prints from that
' list.
Imports appLockdown.modGeneral
Imports libLockdown.Globals
Imports appLockdown.modPrinting
Imports appLockdown.modReports
Imports libLockdown.TFFileIOBase
Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Receipt

Public Class ucTagSweep

  ''' <summary>
  ''' True until Start has loaded funds and quarters; combo handlers exit while it is set, and
  ''' BindGrids does nothing, so setting selected indexes during loading triggers no load.
  ''' </summary>
  Private _bStartup As Boolean = True
  ''' <summary>
  ''' Net cleared amount per tag, rebuilt on every BindGrids; a tag with no key here gets its grid
  ''' row hidden.
  ''' </summary>
  Private _dctBalances As New Hashtable
  ''' <summary>
  ''' Inclusion flag per tag; BindGrids only adds missing keys (default True), so selections survive
  ''' rebinds, while a fund change clears them.
  ''' </summary>
  Private _dctInclude As New Hashtable
  Private _BindInProgress As Boolean = False
  ''' <summary>
  ''' Filled by WriteRemittanceCheck and iterated as Integers for check, receipt and report
  ''' printing; cleared when writing fails so nothing is printed.
  ''' </summary>
  Private _ChecksPrinted As New ArrayList
  Private _Funds As New FinancialEntityList
  Private _Transactions As New TransactionList
  Private _TransDetails As New TransactionDetailList
  Private _CashDrawer As CashDrawer
  ''' <summary>
  ''' Set when a remittance already happened today and multiples are not allowed; it stops BindGrids
  ''' from re-enabling cmdSave.
  ''' </summary>
  Private _DisableSaving As Boolean = False
  ''' <summary>
  ''' Range used by every load; set from the quarter combo or, in date mode, from the date pickers.
  ''' </summary>
  Private _StartDate As DateTime
  Private _EndDate As DateTime

  Public Sub Start()

    ' Start must run before use; the steps below rely on _CashDrawer and the dates being set in
    ' this order.
    _bStartup = True

    ' Save availability is decided only when the last remittance is dated today or later;
    ' otherwise cmdSave keeps its current state.
    If GlobalSettings.UserOptions.LastTagRemittance("").Date >= DateNow.Date Then
      If GlobalSettings.UserOptions.AllowMultipleRemittances("") Then
        cmdSave.Enabled = True
        cmdSave.Visible = True
        _DisableSaving = False
      Else
        cmdSave.Enabled = False
        cmdSave.Visible = False
        _DisableSaving = True
      End If
    End If

    'Disable print feature for LANDAVEL Interface
    If GlobalSettings.UserOptions.CurrentLANDAVELInterface("") = TFFileIOBase.Interfaces.ACI_LANDAVEL Or _
      GlobalSettings.UserOptions.CurrentLANDAVELInterface("") = TFFileIOBase.Interfaces.JPS_ST Then
      chkPrintCheck.Enabled = False
      chkPrintCheck.Checked = False
    End If

    _CashDrawer = GlobalSettings.CashDrawer

    ' If the last check number cannot be read, the exception is swallowed and the control keeps
    ' its current value.
    Try
      nmCheckNumber.Value = GlobalSettings.UserOptions.CheckNumberLast(_CashDrawer.BankAccountID) + 1
    Catch ex As Exception
    End Try

    ' Both loads set combo indexes while _bStartup is still True, so their SelectionChanged
    ' handlers exit; clearing the flag first lets BindGrids do the single real load.
    LoadFunds()
    LoadQuarters()

    _bStartup = False
    BindGrids()

    'Modifications for 3.6 Rel
    cmdLoad.Visible = GlobalSettings.UserOptions.TagRemittanceDates("")
    ' TagRemittanceDates switches between a free date range (pickers plus Load button) and the
    ' quarter combo.
    dtStartDate.Visible = GlobalSettings.UserOptions.TagRemittanceDates("")
    dtEndDate.Visible = GlobalSettings.UserOptions.TagRemittanceDates("")
    UltraLabel4.Visible = GlobalSettings.UserOptions.TagRemittanceDates("")
    UltraLabel6.Visible = GlobalSettings.UserOptions.TagRemittanceDates("")
    UltraLabel2.Visible = Not GlobalSettings.UserOptions.TagRemittanceDates("")
    cmbQuarter.Visible = Not GlobalSettings.UserOptions.TagRemittanceDates("")

  End Sub

  Private Sub BindGrids()
    Dim Cursor As New modGeneral.clsWaitCursor

    Try

      ' During startup this whole method is skipped, including the save-button checks.
      If _bStartup = False Then
        _BindInProgress = True
        _dctBalances.Clear()
        _Transactions = Nothing
        _Transactions = New TransactionList

        Dim trnTransactionList As New TransactionList
        ' Three-stage load: the fund's active valid transactions in range, then their original
        ' bill transactions, then the bill payments against those, bounded by the cut-off date.
        ' Only the last list is copied into _Transactions.
        trnTransactionList.DBFind(True, TransactionList.DBFindEnum.LoadActiveValidTransactionsForSite, _
                      cmbFunds.SelectedItem.DataValue, _StartDate.Date, modGeneral.MaxDayDate(_EndDate.Date))

        Dim trnOrigTransactionList As New TransactionList
        trnOrigTransactionList.LoadOriginalTransactions(trnTransactionList, TransactionList.OrigTransFindEnum.Bills, _
                            _StartDate.Date, modGeneral.MaxDayDate(_EndDate.Date), _
                            cmbFunds.SelectedItem.DataValue)


        Dim trnBillPayTransactions As New TransactionList

        trnBillPayTransactions.LoadBillPayments(trnOrigTransactionList, TransactionList.BillPaymentsFindEnum.BillPayments, cmbFunds.SelectedItem.DataValue, _
               _StartDate.Date, GlobalSettings.UserOptions.TagRemittanceCutOffDate(""), modGeneral.MaxDayDate(_EndDate.Date))


        trnBillPayTransactions.CopyInto(_Transactions.BaseDataset, "", DataViewRowState.CurrentRows)

        ' Limits Tags to the tags that the loaded transactions reference, so the grid gets one row
        ' per such tag.
        Tags.DBFind(TagList.DBFindEnum.InList, _Transactions.BuildTagIDList)

        _Transactions.LoadDetailList()
        _TransDetails = _Transactions.Details


        Dim lTotalRemittance As Integer = 0
        Dim objFund As FinancialEntity = _Funds.Find(cmbFunds.SelectedItem.DataValue)

        'get the value of tags
        For Each objTransaction As Transaction In _Transactions
          Dim lAmount As Integer = 0
          ' Amounts where the fund is the primary entity are subtracted as tag payments; all
          ' others add. Example: tag 7 with 500 and 300 collected and a 200 payment nets 600.
          If objTransaction.PrimaryEntityID = objFund.EntityID Then
            'tag payment
            lAmount = -objTransaction.ClrAmount
          Else
            lAmount = objTransaction.ClrAmount
          End If

          ' Keys are always CLng of the tag so lookups from the grid's TagID cell hit the same
          ' entry.
          If _dctBalances.Contains(CLng(objTransaction.Tag)) = False Then
            _dctBalances.Add(CLng(objTransaction.Tag), lAmount)
          Else
            _dctBalances(CLng(objTransaction.Tag)) += lAmount
          End If

          If _dctInclude.Contains(CLng(objTransaction.Tag)) = False Then
            _dctInclude.Add(CLng(objTransaction.Tag), True)
          End If
          ' This running total counts every included tag, even those that InitializeRow later
          ' hides, whereas CalculateRemittanceAmount counts only visible rows.
          If _dctInclude(CLng(objTransaction.Tag)) = True Then lTotalRemittance += lAmount

        Next


        ' DataBind raises InitializeRow for each row, so both tables must be complete before this
        ' point.
        With gridTags
          .BeginUpdate()
          .DataSource = Tags
          .DataBind()
          .EndUpdate()
        End With

        _BindInProgress = False


        ' With enough funds Save is re-enabled; when funds are short and IgnoreNSFCheckDisburse is
        ' set, only the warning is shown and the button keeps its state.
        If _DisableSaving = False Then
          If lTotalRemittance > objFund.GetPrimaryAccountBalance(_CashDrawer.BankAccountID) Then
            MsgBox(objFund.DisplayName & " does not have enough funds to complete this transaction.", MsgBoxStyle.Exclamation, "Insufficient Funds")
            If objFund.IgnoreNSFCheckDisburse = False Then
              cmdSave.Enabled = False
            End If
          Else
            cmdSave.Enabled = True
          End If
        End If

      End If
    Catch
      Throw
    Finally
      Cursor.RestoreCursor()
    End Try
  End Sub


  Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
    Dim tg As New TFGlobals
    TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
  End Sub

  Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
    Dim iCheckNumber As Long
    Dim lTotalRemittance As Long = 0

    Dim response As Microsoft.VisualBasic.MsgBoxResult

    ' The prompt appears only when printing on a non-ACI_LANDAVEL interface. No and Cancel both abort.
    If GlobalSettings.UserOptions.CurrentLANDAVELInterface("") <> TFFileIOBase.Interfaces.ACI_LANDAVEL _
      AndAlso chkPrintCheck.Checked Then
      response = MsgBox("This will write checks for the selected fund.  Are you sure?", MsgBoxStyle.YesNoCancel)
    Else
      response = MsgBoxResult.Yes
    End If

    If response = MsgBoxResult.Yes Then
    Else
      Exit Sub
    End If

    ' WriteRemittanceCheck returns the updated number, which is kept in iCheckNumber.
    iCheckNumber = nmCheckNumber.Value

    Dim objFund As FinancialEntity = _Funds.Find(cmbFunds.SelectedItem.DataValue)

    ' Get the total amount
    Dim objTransList As New ArrayList
    Dim strTransNames As String = ""
    Dim PaidToErrorCount As Integer = 0

    ' The total is recomputed from the grid at save time rather than taken from the last bind.
    lTotalRemittance += CalculateRemittanceAmount()

    If lTotalRemittance > objFund.GetPrimaryAccountBalance(_CashDrawer.BankAccountID) Then
      MsgBox(objFund.DisplayName & " does not have enough funds to complete this transaction.", MsgBoxStyle.Exclamation, "Insufficient Funds")
      ' When the fund ignores NSF for check disbursement, the warning is shown and the save still
      ' goes ahead.
      If objFund.IgnoreNSFCheckDisburse = False Then Return
    End If

    For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridTags.Rows

      ' Same row filter as CalculateRemittanceAmount, so the tag list and the total cover the same
      ' tags.
      If row.Hidden = False AndAlso _dctInclude(CLng(row.Cells("TagID").Value)) = True Then
        Dim objTag As Tag = Tags.Find(TagList.FindEnum.ByTagID, row.Cells("TagID").Value)

        ' In one-check-per-tag mode every tag needs a CheckPaidTo; names are joined with newlines,
        ' and the first name has no leading newline.
        If objTag.CheckPaidTo.Length < 1 AndAlso chkOneCheckPerTag.Checked Then
          PaidToErrorCount = PaidToErrorCount + 1
          If PaidToErrorCount > 1 Then
            strTransNames = strTransNames & vbNewLine & objTag.Name
          Else
            strTransNames = strTransNames & objTag.Name
          End If
        End If

        ' The list holds Tag objects for WriteRemittanceCheck.
        objTransList.Add(Tags.Find(TagList.FindEnum.ByTagID, row.Cells("TagID").Value))
      End If
    Next
    If PaidToErrorCount > 0 Then
      MsgBox("The following tags need to have their 'Pay To' field entered:" & vbNewLine & vbNewLine & _
             strTransNames & vbNewLine & vbNewLine & _
             "If you have already corrected the 'Pay To' field, please close the Tag Remittance screen to reload the information.", MsgBoxStyle.Critical)
      Exit Sub
    End If

    Dim bSuccess As Boolean = True

    Try
      ' Checks are written only for a positive total; zero or negative totals fall to the branches
      ' below.
      If objTransList.Count > 0 AndAlso lTotalRemittance > 0 Then

        If GlobalSettings.UserOptions.CheckPrintPrompt("") AndAlso (GlobalSettings.UserOptions.CurrentLANDAVELInterface("") <> TFFileIOBase.Interfaces.ACI_LANDAVEL) AndAlso chkPrintCheck.Checked Then
          MsgBox("Load checks into the printer now.  All checks will be written and then you will be prompted to take the checks out before receipts are printed." & vbNewLine & vbNewLine & _
                 "Checks will start to print when you click OK.", MsgBoxStyle.Information)
        End If

        ' Per-tag mode passes False, 0 and no payee; single-check mode passes True, the total and
        ' the typed payee.
        If chkOneCheckPerTag.Checked Then
          iCheckNumber = objFund.WriteRemittanceCheck(objTransList, _Transactions, _TransDetails, _ChecksPrinted, _
                      iCheckNumber, _dctBalances, txtComment.Text, _CashDrawer, False, 0, "", _EndDate.Date)
        Else

          'ONE CHECK PER TAG IS OFF WE MUST HAVE A PAID TO
          If txtCheckPaidTo.Text.Trim.Length > 0 Then
            iCheckNumber = objFund.WriteRemittanceCheck(objTransList, _Transactions, _TransDetails, _ChecksPrinted, _
                      iCheckNumber, _dctBalances, txtComment.Text, _CashDrawer, True, CType(lTotalRemittance, Integer), _
                                                        txtCheckPaidTo.Text.Trim, _EndDate.Date)
          Else
            MsgBox("You must enter the Paid To for the check.", MsgBoxStyle.Critical)
            Exit Sub
          End If
        End If
      ElseIf objTransList.Count > 0 Then
        ' A negative total in per-tag mode is reported as nothing selected; any other non-positive
        ' total shows the amount that cannot be remitted.
        If lTotalRemittance < 0 AndAlso chkOneCheckPerTag.Checked Then
          MsgBox("You must select tags to remit to continue.", MsgBoxStyle.Critical)
          Exit Sub
        End If

        MsgBox("You can not remit " & modGeneral.MoneyFormat(lTotalRemittance), MsgBoxStyle.Critical)
        Exit Sub
      Else
        MsgBox("You must select tags to remit to continue.", MsgBoxStyle.Critical)
        Exit Sub
      End If
    Catch nsfEx As NSFException
      ' Clearing the list on either failure and setting bSuccess False skips all printing below.
      _ChecksPrinted.Clear()
      bSuccess = False
      MsgBox(nsfEx.Message)
    Catch ex As Exception
      _ChecksPrinted.Clear()
      bSuccess = False
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try

    If bSuccess Then
      If GlobalSettings.UserOptions.CurrentLANDAVELInterface("") <> TFFileIOBase.Interfaces.ACI_LANDAVEL Then
        If chkPrintCheck.Checked Then

          ' Here we print the checks
          For Each i As Integer In _ChecksPrinted
            Try
              PrintCheck(ViewPrintEnum.Print, i, GlobalSettings.UserOptions.PrintDuplicateCheck(""), True, True)
            Catch ex As Exception
              MsgBox("Check " & CStr(iCheckNumber) & " failed to print.", MsgBoxStyle.Exclamation)
            End Try
          Next

          If GlobalSettings.UserOptions.CheckPrintPrompt("") AndAlso (GlobalSettings.UserOptions.CurrentLANDAVELInterface("") <> TFFileIOBase.Interfaces.ACI_LANDAVEL) AndAlso chkPrintCheck.Checked Then
            MsgBox("Remove checks from the printer now." & vbNewLine & vbNewLine & _
                   "Receipts will start to print when you click OK.", MsgBoxStyle.Information)
          End If
        End If
      End If

      ' Receipts and the sweep report print for every written check, whatever the interface or
      ' print option, with a 750 ms pause between checks.
      For Each i As Integer In _ChecksPrinted
        PrintReceipt(ViewPrintEnum.Print, i, False, False)
        RunTagSweepReport(ViewPrintEnum.Print, i)
        System.Threading.Thread.Sleep(750)
      Next

      ' The screen closes only when at least one check was written.
      If _ChecksPrinted.Count > 0 Then
        Dim tg As New TFGlobals
        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
      Else
        'message box if no tags selected
        MsgBox("Please select one or more tags before saving.", MsgBoxStyle.Exclamation, "Nothing selected")
      End If
    End If
  End Sub

  Private Sub gridTags_CellChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridTags.CellChange
    ' Ignores the cell events raised while the grid is being bound.
    If _BindInProgress Then Exit Sub
    ' Stores the Include cell's text as the flag; the totals are not recomputed until the next
    ' bind or save.
    _dctInclude(CLng(e.Cell.Row.Cells("TagID").Value)) = e.Cell.Row.Cells("Include").Text

  End Sub

  Private Sub ucTagSweep_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      If Not Me.DesignMode Then
        ' Users without ChangeCheckNumber cannot edit the starting check number; any failure is
        ' ignored, leaving the control enabled.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ChangeCheckNumber) = False Then nmCheckNumber.Enabled = False
      End If
    Catch ex As Exception
    End Try
  End Sub

  Private Sub gridTags_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTags.InitializeRow

    ' Rules: no balance entry means hidden and excluded; a positive balance is shown; zero or
    ' negative is shown only when one check per tag is off. Example: -50 is hidden in per-tag
    ' mode, but in single-check mode it stays visible and reduces the combined check.
    If IsNumeric(e.Row.Cells("TagID").Value) Then
      If _dctBalances(CLng(e.Row.Cells("TagID").Value)) Is Nothing Then
        e.Row.Hidden = True
        e.Row.Cells("Include").Value = False
      Else
        If _dctBalances(CLng(e.Row.Cells("TagID").Value)) > 0 Then
          e.Row.Hidden = False
          ' The balance is formatted with MoneyFormat and converted back to Decimal for the cell.
          e.Row.Cells("Balance").Value = CDec(MoneyFormat(_dctBalances(CLng(e.Row.Cells("TagID").Value))))
          e.Row.Cells("Include").Value = CBool(_dctInclude(CLng(e.Row.Cells("TagID").Value)))
        Else
          If chkOneCheckPerTag.Checked = False Then
            e.Row.Hidden = False
            e.Row.Cells("Balance").Value = CDec(MoneyFormat(_dctBalances(CLng(e.Row.Cells("TagID").Value))))
            e.Row.Cells("Include").Value = CBool(_dctInclude(CLng(e.Row.Cells("TagID").Value)))
          Else
            e.Row.Hidden = True
            e.Row.Cells("Include").Value = False
          End If
        End If
      End If

    End If
  End Sub

  Private Sub LoadFunds()
    cmbFunds.Items.Clear()
    _Funds = GlobalSettings.SiteFunds
    ' Only active non-bond funds, sorted by name, are offered.
    _Funds.ActivateFilter("IsActive = 1 and IsBondFund=0", "Name ASC", DataViewRowState.CurrentRows)

    For Each objFund As FinancialEntity In _Funds
      Dim objItem As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
      objItem.DisplayText = objFund.Name
      objItem.DataValue = objFund.EntityID
      cmbFunds.Items.Add(objItem)
    Next

    ' Selecting the first fund raises SelectionChanged, which exits during startup.
    cmbFunds.SelectedIndex = 0
  End Sub

  Private Sub cmbFunds_SelectionChanged(sender As Object, e As EventArgs) Handles cmbFunds.SelectionChanged
    If _bStartup Then Exit Sub
    ' A new fund clears both tables, so inclusion resets to all tags for it.
    _dctBalances.Clear()
    _dctInclude.Clear()

    ' In date mode the pickers are read here; in quarter mode the current _StartDate and _EndDate
    ' are kept.
    If GlobalSettings.UserOptions.TagRemittanceDates("") Then
      _StartDate = CDate(dtStartDate.Text)
      _EndDate = CDate(dtEndDate.Text)
    End If

    BindGrids()
  End Sub

  Private Sub chkOneCheckPerTag_CheckStateChanged(sender As Object, e As EventArgs) Handles chkOneCheckPerTag.CheckStateChanged
    lblCheckPaidTo.Visible = Not chkOneCheckPerTag.Checked
    txtCheckPaidTo.Visible = Not chkOneCheckPerTag.Checked

    ' Declining the prompt sets Checked back to True, which re-enters this handler through its
    ' else branch before the outer call finishes.
    If chkOneCheckPerTag.Checked = False Then
      Dim response As New MsgBoxResult
      response = MsgBox("This will cause all of your selected tags to print on one check.  Would you like to continue?", MsgBoxStyle.YesNo)
      If response = MsgBoxResult.No Then
        chkOneCheckPerTag.Checked = True
        lblCheckNumber.Text = "First Check Number:"
      Else
        lblCheckNumber.Text = "Check Number:"
      End If
    Else
      txtCheckPaidTo.Text = ""
      lblCheckNumber.Text = "First Check Number:"
    End If
    ' Rebinds because InitializeRow's visibility rules depend on this checkbox.
    BindGrids()
  End Sub

  ''' <summary>
  ''' Clears the balances and rebinds with the current _EndDate; it does not read the picker itself.
  ''' </summary>
  Private Sub dtEndDate_ValueChanged(sender As Object, e As EventArgs)
    If _bStartup Then Exit Sub
    _dctBalances.Clear()
    BindGrids()
  End Sub

  Private Sub chkSelectAll_CheckStateChanged(sender As Object, e As EventArgs) Handles chkSelectAll.CheckStateChanged
    If _bStartup Then Exit Sub

    For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In gridTags.Rows
      ' Sets the flag for every grid row, hidden ones included; the rebind then refreshes the
      ' checkboxes through InitializeRow.
      _dctInclude(CLng(r.Cells("TagID").Value)) = chkSelectAll.Checked
    Next
    BindGrids()

  End Sub

  Private Sub lblTagCollectionBreakdown_Click(sender As Object, e As EventArgs) Handles lblTagCollectionBreakdown.Click
    Dim objWaitCursor As New frmWait
    objWaitCursor.Message = "Preparing the report..."
    objWaitCursor.Show()
    objWaitCursor.Refresh()

    Try
      Dim objFund As FinancialEntity = _Funds.Find(cmbFunds.SelectedItem.DataValue)
      ' The -1 seed keeps the IN list valid before any tag is added; tags 12 and 15 give
      ' "(-1,12,15)".
      Dim sFilter As String = "(-1"
      Dim iCount As Integer = 0

      For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridTags.Rows
        If row.Hidden = False AndAlso _dctInclude(CLng(row.Cells("TagID").Value)) = True Then
          sFilter &= "," & CLng(row.Cells("TagID").Value)
          iCount += 1
        End If
      Next
      sFilter &= ")"

      If iCount > 0 Then
        Dim transListTemp As New TransactionList
        ' Only the loaded transactions for the selected tags are copied into the list passed to
        ' the report.
        _Transactions.CopyInto(transListTemp.BaseDataset, "Tag IN " & sFilter, DataViewRowState.CurrentRows)
        modReports.RunUnRemittedTagSweepReport(ViewPrintEnum.View, objFund, sFilter, transListTemp, _EndDate.Date)
      Else
        MsgBox("You must have one or more Tags checked to view this report.")
      End If
    Finally
      objWaitCursor.Close()
    End Try
  End Sub

  Private Sub LoadQuarters()
    Dim iActiveQuarter As Integer = GetCurrentQuarter()
    Dim iIndex As Integer = 0

    Dim iLastCompleteQuarter As Integer

    ' Quarter 1 wraps to 4 as the last complete quarter; for quarter 3 the result is 2.
    If iActiveQuarter = 1 Then
      iLastCompleteQuarter = 4
    Else
      iLastCompleteQuarter = iActiveQuarter - 1
    End If

    ' Sets the default range to the last complete quarter before the combo is filled.
    GetQuarterDates(iLastCompleteQuarter, "", _StartDate, _EndDate)

    cmbQuarter.Items.Clear()
    iIndex = 0
    For i As Integer = 1 To 4
      Dim objItem As Infragistics.Win.ValueListItem
      Dim sText As String = ""
      Dim dtStart As Date = #1/1/1900#
      Dim dtEnd As Date = #1/1/1900#
      ' GetQuarterDates fills sText, dtStart and dtEnd for quarter i, which make up the display
      ' text.
      GetQuarterDates(i, sText, dtStart, dtEnd)
      objItem = New Infragistics.Win.ValueListItem
      objItem.DisplayText = sText & " Quarter: " & dtStart.ToShortDateString & "-" & dtEnd.ToShortDateString
      objItem.DataValue = i
      If i = iLastCompleteQuarter Then
        ' Items are added for quarters 1 to 4 in order, so quarter i sits at index i - 1.
        iIndex = i - 1
      End If
      cmbQuarter.Items.Add(objItem)
    Next
    cmbQuarter.SelectedIndex = iIndex
  End Sub

  Private Sub cmbQuarter_SelectionChanged(sender As Object, e As EventArgs) Handles cmbQuarter.SelectionChanged

    If _bStartup Then Exit Sub

    Dim iQuarter As Integer = CInt(cmbQuarter.SelectedItem.DataValue)
    Dim sText As String = ""

    ' Changing the quarter resets the range but keeps the inclusion flags, which carry over by tag
    ' ID.
    GetQuarterDates(iQuarter, sText, _StartDate, _EndDate)

    BindGrids()
  End Sub

  Private Sub cmdLoad_Click(sender As Object, e As EventArgs) Handles cmdLoad.Click


    ' CDate raises an exception if either picker's text does not parse as a date.
    _StartDate = CDate(dtStartDate.Text)
    _EndDate = CDate(dtEndDate.Text)

    BindGrids()



  End Sub

  ''' <summary>
  ''' Sums the balances of visible, included rows. Example: included balances 300 and -50, both
  ''' visible in single-check mode, give 250.
  ''' </summary>
  Private Function CalculateRemittanceAmount() As Long
    Dim total As Long = 0
    For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridTags.Rows
      If row.Hidden = False AndAlso _dctInclude(CLng(row.Cells("TagID").Value)) = True Then
        total += _dctBalances(CLng(row.Cells("TagID").Value))
      End If
    Next

    Return total
  End Function

End Class
