''' <summary>
''' The bond sweep by bond (Bond Sweep with FlexibleAdvancedBondingEnabled, or "Advanced..." on the
''' bond sweep screen): the paid bonds of the bond funds are listed one by one, and the user picks
''' which of them are remitted. Each agency gets one check for the bonds picked for it; the check
''' is written, linked to each bond and printed as on the bond sweep screen.
''' </summary>
Public Class ucBondSweepAdvanced
    Private _Bonds As libLockdown.TransactionList, _Details As libLockdown.TransactionDetailList
    ''' <summary>
    ''' Bond funds usable from this drawer, keyed by EntityID; BindGrid fills it, the grid rows take
    ''' agency names from it, and cmdSave looks up each picked bond's fund here.
    ''' </summary>
    Private _Funds As New Dictionary(Of Long, libLockdown.FinancialEntity)
    ''' <summary>
    ''' Transaction IDs of the checks WriteCheck has written; cmdSave prints checks and receipts
    ''' from it and closes the screen when it holds any.
    ''' </summary>
    Private _ChecksPrinted As New ArrayList
    Private _CashDrawer As libLockdown.CashDrawer
    ''' <summary>
    ''' Backs the grid; each row is one bond, and the Include column is what the user ticks.
    ''' </summary>
    Private _Table As DataTable

    Public Sub Start()
        ' With the OPUS or StateStreet interface, check printing is turned off and cannot be
        ' turned on.
        If (libLockdown.Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = libLockdown.TFFileIOBase.Interfaces.OPUS) Or (libLockdown.Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = libLockdown.TFFileIOBase.Interfaces.StateStreet) Then
            Me.chkPrintCheck.Enabled = False
            Me.chkPrintCheck.Checked = False
        End If

        _CashDrawer = libLockdown.Globals.GlobalSettings.CashDrawer
        Try
            ' Proposes the bank account's last check number plus one, e.g. last 1040 gives 1041;
            ' if the lookup throws, the box keeps its current value.
            Me.nmCheckNumber.Value = libLockdown.Globals.GlobalSettings.UserOptions.CheckNumberLast(_CashDrawer.BankAccountID) + 1
        Catch ex As Exception
        End Try
        ' Without ChangeCheckNumber permission the proposed number cannot be edited.
        If Not libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.ChangeCheckNumber) Then
            Me.nmCheckNumber.Enabled = False
        End If

        BindGrid()
    End Sub

    ''' <summary>
    ''' Lists the bonds the bond sweep would remit: those with a paid (cleared) amount, of bond funds
    ''' kept in the cash drawer's bank account (or none).
    ''' </summary>
    Private Sub BindGrid()
        Dim FundList As New libLockdown.FinancialEntityList
        FundList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ActiveGroup, libLockdown.FinancialEntity.EntityGroupEnum.SiteFund)
        _Funds.Clear()
        For Each Fund As libLockdown.FinancialEntity In FundList
            ' A fund with no primary bank account (0) counts as usable from any drawer.
            If Fund.IsBondFund AndAlso (Fund.PrimaryBankAccountID = 0 OrElse Fund.PrimaryBankAccountID = _CashDrawer.BankAccountID) Then
                _Funds(Fund.EntityID) = Fund
            End If
        Next

        _Bonds = New libLockdown.TransactionList
        _Details = New libLockdown.TransactionDetailList
        ' BondClosedBeforePay picks the source: paid bonds not yet swept, or all active bonds.
        If libLockdown.Globals.GlobalSettings.UserOptions.BondClosedBeforePay Then
            _Bonds.DBFind(True, libLockdown.TransactionList.DBFindEnum.BondsPaidUnswept, 0)
        Else
            _Bonds.DBFind(True, libLockdown.TransactionList.DBFindEnum.BondsActiveAll, 0)
        End If
        ' Details for every listed bond are loaded in one query; WriteCheck finds each bond's
        ' detail by transaction ID.
        _Details.DBFind(_Bonds, libLockdown.TransactionDetailList.DBFindListEnum.ByTransactionID)

        _Table = New DataTable("Bonds")
        _Table.Columns.Add("Include", GetType(Boolean))
        _Table.Columns.Add("Agency", GetType(String))
        _Table.Columns.Add("Resident", GetType(String))
        ' Display value only; WriteCheck totals ClrAmount from the bond objects, not this column.
        _Table.Columns.Add("Paid", GetType(Decimal))
        _Table.Columns.Add("TransactionID", GetType(Long))
        _Table.Columns.Add("SecEntityID", GetType(Long))

        ' As on the bond sweep, every bond starts included unless the self bond agency options are
        ' on, where the user opts in.
        Dim IncludeDefault As Boolean = Not libLockdown.Globals.GlobalSettings.UserOptions.EnableSelfBondAgencyOptions
        ' Caches resident names so a resident with several bonds is looked up once; a resident not
        ' found shows a blank name.
        Dim Names As New Dictionary(Of Long, String)
        For Each Bond As libLockdown.Transaction In _Bonds
            ' Bonds with nothing cleared, or whose fund is not in _Funds (not a bond fund, or on
            ' another bank account), are left out.
            If Bond.ClrAmount > 0 AndAlso _Funds.ContainsKey(Bond.SecEntityID) Then
                If Not Names.ContainsKey(Bond.PrimaryEntityID) Then
                    Dim Residents As New libLockdown.FinancialEntityList
                    Residents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, Bond.PrimaryEntityID)
                    Names(Bond.PrimaryEntityID) = If(Residents.Count > 0, Residents(0).DisplayName, "")
                End If
                _Table.Rows.Add(IncludeDefault, _Funds(Bond.SecEntityID).DisplayName, Names(Bond.PrimaryEntityID),
                                CDec(modGeneral.MoneyFormat(Bond.ClrAmount)), Bond.TransactionID, Bond.SecEntityID)
            End If
        Next

        gridBonds.DataSource = _Table
        gridBonds.DataBind()
    End Sub

    Private Sub gridBonds_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridBonds.InitializeLayout
        ' Hidden from view but kept in the table, since cmdSave maps rows back to bonds and funds
        ' through them.
        e.Layout.Bands(0).Columns("TransactionID").Hidden = True
        e.Layout.Bands(0).Columns("SecEntityID").Hidden = True
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Pushes pending grid edits, such as a box just ticked, into _Table before Include is
        ' read.
        gridBonds.UpdateData()

        ' The picked bonds, by agency.
        Dim Picked As New Dictionary(Of Long, List(Of libLockdown.Transaction))
        ' Groups ticked rows by fund, e.g. two bonds to fund 5 and one to fund 8 give two keys and
        ' so two checks.
        For Each row As DataRow In _Table.Rows
            If CBool(row("Include")) Then
                Dim FundID As Long = CLng(row("SecEntityID"))
                If Not Picked.ContainsKey(FundID) Then Picked(FundID) = New List(Of libLockdown.Transaction)
                Picked(FundID).Add(_Bonds.Find(CLng(row("TransactionID"))))
            End If
        Next
        If Picked.Count = 0 Then
            MsgBox("Please select one or more bonds before saving.", MsgBoxStyle.Exclamation, "Nothing selected")
            Exit Sub
        End If

        Dim PrintChecks As Boolean = libLockdown.Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface <> libLockdown.TFFileIOBase.Interfaces.OPUS AndAlso Me.chkPrintCheck.Checked
        If PrintChecks Then
            ' Any answer but Yes abandons the save before anything is written; without printing,
            ' checks are written with no confirmation.
            If MsgBox("This will write a check for each agency of the selected bonds.  Are you sure?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Exit Sub
            If libLockdown.Globals.GlobalSettings.UserOptions.CheckPrintPrompt Then
                MsgBox("Load checks into the printer now.  All checks will be written and then you will be prompted to take the checks out before receipts are printed." _
                    & vbNewLine & vbNewLine & "Checks will start to print when you click OK.", MsgBoxStyle.Information, Nothing)
            End If
        End If

        ' The number is threaded through WriteCheck: a written check advances it, and a failed
        ' agency returns it unchanged so the next agency reuses it.
        Dim CheckNumber As Long = Me.nmCheckNumber.Value
        For Each FundID As Long In Picked.Keys
            CheckNumber = WriteCheck(_Funds(FundID), Picked(FundID), CheckNumber, txtComment.Text)
        Next

        If PrintChecks Then
            ' All checks print first in one batch and receipts after, so the load and remove
            ' prompts bracket the checks.
            For Each intTransID As Integer In _ChecksPrinted
                modPrinting.PrintCheck(modPrinting.ViewPrintEnum.Print, intTransID, libLockdown.Globals.GlobalSettings.UserOptions.PrintDuplicateCheck, True, True)
            Next
            If libLockdown.Globals.GlobalSettings.UserOptions.CheckPrintPrompt Then
                MsgBox("Remove checks from the printer now." & vbNewLine & vbNewLine & _
                    "Receipts will start to print when you click OK.", MsgBoxStyle.Information, Nothing)
            End If
        End If

        ' Receipts, and bond sweep reports when enabled, print for each written check even when
        ' check printing is off.
        For Each intTransactionID As Integer In _ChecksPrinted
            modPrinting.PrintReceipt(modPrinting.ViewPrintEnum.Print, intTransactionID, False, False)
            If libLockdown.Globals.GlobalSettings.UserOptions.EnableBondSweepReport Then
                Dim CheckList As New libLockdown.TransactionList
                CheckList.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransBankDisburseAll, intTransactionID)
                ' The report's agency is read back from the written check's SecEntityID.
                If CheckList.Count > 0 Then modReports.RunBondSweepReport(modPrinting.ViewPrintEnum.Print, intTransactionID, CheckList(0).SecEntityID)
            End If
        Next

        ' Once a check has been written the screen closes; if every agency failed, the grid is
        ' rebuilt so the user can try again.
        If _ChecksPrinted.Count > 0 Then
            TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
        Else
            BindGrid()
        End If
    End Sub

    ''' <summary>
    ''' Writes one check to the agency for the picked bonds' paid amounts, in one database
    ''' transaction. A bond with missing payments, or a fund short of money, stops this agency's
    ''' check; the other agencies go on. Returns the next check number.
    ''' </summary>
    Private Function WriteCheck(ByVal Fund As libLockdown.FinancialEntity, ByVal Bonds As List(Of libLockdown.Transaction), ByVal CheckNumber As Long, ByVal BondCheckComment As String) As Long
        Dim intTransID As Integer, Total As Long = 0, ErrorMessage As String = String.Empty
        Dim strComment As String = "Bond Remittance"
        BondCheckComment = BondCheckComment.Trim()
        ' The typed comment goes on its own line below "Bond Remittance" only when it is not
        ' blank.
        If BondCheckComment.Length > 0 Then strComment = String.Concat(strComment, vbNewLine, BondCheckComment)

        For Each Bond As libLockdown.Transaction In Bonds
            Total += Bond.ClrAmount
        Next
        ' Checked before any database transaction opens, e.g. a total of 30000 against a balance
        ' of 25000 in the drawer's bank account shows the message and returns the same check
        ' number.
        If Total > Fund.GetPrimaryAccountBalance(_CashDrawer.BankAccountID) Then
            MsgBox(String.Concat(Fund.DisplayName, " does not have enough funds to complete this transaction."), MsgBoxStyle.Exclamation, "Insufficient Funds")
            Return CheckNumber
        End If

        Try
            ' Everything up to CommitTransaction is one database transaction, so any failure below
            ' undoes the check and any bond links already made.
            libLockdown.Globals.GlobalSettings.Database.JoinTransaction()

            For Each Bond As libLockdown.Transaction In Bonds
                ' Messages from all bonds are gathered first so the user sees every problem at
                ' once; any message then throws to reach the rollback.
                Dim message As String = Bond.CheckForMissingPayments(Nothing, Fund)
                If message <> String.Empty Then ErrorMessage = ErrorMessage & message & vbNewLine
            Next
            If ErrorMessage <> String.Empty Then Throw New Exception(ErrorMessage)

            ' One check to the fund's pay-to name for the whole total, dated now, drawn on the
            ' drawer's bank account.
            intTransID = Fund.CheckDisbursement(libLockdown.Globals.GlobalSettings.Database, Nothing, Fund.CheckPayTo, CheckNumber, Total, strComment, True, True, Date.Now, Date.Now, "", 0, 0, _CashDrawer.BankAccountID, False)

            For Each Bond As libLockdown.Transaction In Bonds
                Dim TD As libLockdown.TransactionDetail = Me._Details.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, Bond.TransactionID)
                ' Each bond's detail row is linked to the new check by its transaction ID.
                TD.DisburseTransactionID = intTransID
                TD.DBUpdate(Nothing)
            Next
            libLockdown.Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            libLockdown.Globals.GlobalSettings.Database.RollbackTransaction()
            ' Zero marks the failure, so below the check is not recorded and the number is not
            ' advanced.
            intTransID = 0
            MessageBox.Show("The disbursement failed for " & Fund.Name & ". Try again after the sweep is complete." & System.Environment.NewLine & ex.Message, "Lockdown")
        End Try

        If intTransID > 0 Then
            Me._ChecksPrinted.Add(intTransID)
            ' The next number comes from the stored last check number of the bank account, not
            ' from the number passed in.
            CheckNumber = libLockdown.Globals.GlobalSettings.UserOptions.CheckNumberLast(_CashDrawer.BankAccountID) + 1
        End If
        Return CheckNumber
    End Function

End Class
