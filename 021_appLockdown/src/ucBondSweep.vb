''' <summary>
''' Sweeps the balances held in bond funds into checks drawn on the cash drawer's bank account, then
''' prints those checks, their receipts and optional reports. Start loads site funds and calls
''' BindGrids, which totals the cleared amount of each fund's bonds into _dctBalances and seeds
''' _dctInclude. InitializeRow then shows only bond funds with a positive total whose primary bank
''' account is unset or matches the drawer's. On save, each included fund goes to
''' WriteMultipleChecks (one check per bond) or WriteSingleCheck (one check for the total), each
''' inside a joined database transaction, and each committed check ID is appended to _ChecksPrinted.
''' The save handler then walks _ChecksPrinted twice, first to print checks and then receipts and
''' reports, and closes the screen once any check has been written.
''' </summary>
Public Class ucBondSweep
    ''' <summary>
    ''' _dctBalances maps a fund's entity ID to the summed ClrAmount of its bonds and holds keys
    ''' only for bond funds. _dctInclude maps the same IDs to the strings "True" or "False", and
    ''' later to the grid cell text, which the save loop converts to Boolean. _BindInProgress is
    ''' true only while BindGrids runs, so cell changes raised by data binding are not copied into
    ''' _dctInclude.
    ''' </summary>
    Private _dctBalances As New Hashtable, _dctInclude As New Hashtable, _BindInProgress As Boolean = False
    ''' <summary>
    ''' _Bonds is shared by all the sweep methods, and its active filter decides which bonds a For
    ''' Each sees, so each method sets its own filter right before iterating. _Details holds the
    ''' detail rows of every loaded bond, so a disbursement can be linked back to each bond.
    ''' </summary>
    Private _Bonds As libLockdown.TransactionList, _Details As libLockdown.TransactionDetailList
    ''' <summary>
    ''' Holds check transaction IDs, added only after their database transaction commits. The save
    ''' handler prints from this list, and its count decides whether the screen closes.
    ''' </summary>
    Private _ChecksPrinted As New ArrayList
    ''' <summary>
    ''' Supplies the bank account that checks are drawn on and that the grid matches funds against,
    ''' and whose last check number seeds the next one.
    ''' </summary>
    Private _CashDrawer As libLockdown.CashDrawer

    Public Sub Start()
        ' Funds must be loaded before BindGrids, which iterates this list and binds it to the
        ' grid.
        Me.Funds.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ActiveGroup, libLockdown.FinancialEntity.EntityGroupEnum.SiteFund)

        ' With the OPUS or StateStreet interface the print option is cleared and locked, so no
        ' checks are printed from this screen.
        If (libLockdown.Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = libLockdown.TFFileIOBase.Interfaces.OPUS) Or (libLockdown.Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = libLockdown.TFFileIOBase.Interfaces.StateStreet) Then
            Me.chkPrintCheck.Enabled = False
            Me.chkPrintCheck.Checked = False
        End If

        ' _CashDrawer must be set before BindGrids, because InitializeRow reads its BankAccountID
        ' while the grid binds.
        _CashDrawer = libLockdown.Globals.GlobalSettings.CashDrawer
        Try
            ' Proposes the number after the last one recorded for this account, e.g. a stored 1040
            ' gives 1041. If the lookup throws, the control keeps its current value.
            Me.nmCheckNumber.Value = libLockdown.Globals.GlobalSettings.UserOptions.CheckNumberLast(_CashDrawer.BankAccountID) + 1
        Catch ex As Exception
        End Try

        BindGrids()
    End Sub

    ''' <summary>
    ''' Rebuilds both dictionaries from freshly loaded bond lists and rebinds the grid. Row
    ''' visibility and the Balance and Include cells are then set per row in InitializeRow.
    ''' </summary>
    Private Sub BindGrids()
        Dim Fund As libLockdown.FinancialEntity
        Dim BalanceFrom As Date = Date.Today, BalanceTo As Date = Date.Today
        Dim Bond As libLockdown.Transaction, Amount As Integer = 0

        Me._BindInProgress = True

        _dctInclude.Clear()
        _dctBalances.Clear()

        _Bonds = New libLockdown.TransactionList
        _Details = New libLockdown.TransactionDetailList
        ' When bonds must be closed before payment, only paid bonds not yet swept are loaded;
        ' otherwise every active bond is.
        If libLockdown.Globals.GlobalSettings.UserOptions.BondClosedBeforePay Then
            _Bonds.DBFind(True, libLockdown.TransactionList.DBFindEnum.BondsPaidUnswept, 0)
        Else
            _Bonds.DBFind(True, libLockdown.TransactionList.DBFindEnum.BondsActiveAll, 0)
        End If
        ' Details are loaded for the full, unfiltered bond list before any filter is applied.
        _Details.DBFind(_Bonds, libLockdown.TransactionDetailList.DBFindListEnum.ByTransactionID)

        For Each Fund In Funds
            If Fund.IsBondFund Then
                Amount = 0
                ' Narrows _Bonds to this fund's bonds, and the filter stays active after the loop
                ' until another method resets it. Example: bonds with ClrAmount 500 and 250 store
                ' 750 for the fund.
                Me._Bonds.ActivateFilter("SecEntityID = " & Fund.EntityID)
                For Each Bond In _Bonds
                    Amount += Bond.ClrAmount
                Next
                Me._dctBalances.Add(Fund.EntityID, Amount)

                ' With self-bond agency options on, no fund starts selected; otherwise every bond
                ' fund starts selected.
                If libLockdown.Globals.GlobalSettings.UserOptions.EnableSelfBondAgencyOptions Then
                    Me._dctInclude.Add(Fund.EntityID, "False")
                Else
                    Me._dctInclude.Add(Fund.EntityID, "True")
                End If
            End If
        Next Fund

        ' Binding raises InitializeRow for each fund row, and that handler reads the dictionaries
        ' built above.
        gridFunds.BeginUpdate()
        Me.gridFunds.DataSource = Me.Funds
        Me.gridFunds.DataBind()
        Me.gridFunds.EndUpdate()

        Me._BindInProgress = False
    End Sub

    Private Sub gridFunds_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridFunds.InitializeRow
        ' A fund with no _dctBalances entry is not a bond fund. The Hashtable returns Nothing for
        ' it, and the row is hidden and excluded.
        If IsNumeric(e.Row.Cells("EntityID").Value) Then
            If Me._dctBalances(CLng(e.Row.Cells("EntityID").Value)) Is Nothing Then
                e.Row.Hidden = True
                e.Row.Cells("Include").Value = False
            Else
                ' A primary bank account of 0 means the fund is not tied to an account and stays
                ' eligible. A different nonzero account hides the row.
                If (e.Row.Cells("PrimaryBankAccountID").Value <> 0) AndAlso (e.Row.Cells("PrimaryBankAccountID").Value <> _CashDrawer.BankAccountID) Then
                    e.Row.Hidden = True
                    e.Row.Cells("Include").Value = False
                Else
                    ' Only a positive total is shown. The balance passes through MoneyFormat and
                    ' back to Decimal for display, and Include takes the stored string from
                    ' _dctInclude.
                    If Me._dctBalances(CLng(e.Row.Cells("EntityID").Value)) > 0 Then
                        e.Row.Hidden = False
                        e.Row.Cells("Balance").Value = CDec(modGeneral.MoneyFormat(Me._dctBalances(CLng(e.Row.Cells("EntityID").Value))))
                        e.Row.Cells("Include").Value = Me._dctInclude(CLng(e.Row.Cells("EntityID").Value))
                    Else
                        e.Row.Hidden = True
                        e.Row.Cells("Include").Value = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dim tf As New TFGlobals
        ' Closes this screen without writing anything.
        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Writes the checks fund by fund, then prints all checks in one pass and the receipts and
    ''' reports in a second pass, so the printer prompts can fall between the check stock and the
    ''' receipts.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Funds As New libLockdown.FinancialEntityList, BondFund As libLockdown.FinancialEntity
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow, TempBond As libLockdown.Transaction, TempDetail As libLockdown.TransactionDetail
        Dim CheckID As Integer, CheckNumber As Long, BondBalance As Long
        Dim resp As MsgBoxResult
        Dim TempTrans As libLockdown.Transaction
        Dim CheckList As libLockdown.TransactionList, ReceiptList As libLockdown.TransactionList

        ' Confirmation is asked only when checks will be printed; otherwise the sweep proceeds as
        ' if Yes was chosen. Choosing No or Cancel does nothing.
        If libLockdown.Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface <> libLockdown.TFFileIOBase.Interfaces.OPUS AndAlso Me.chkPrintCheck.Checked Then
            resp = MsgBox("This will write checks for each bond fund.  Are you sure?", MsgBoxStyle.YesNoCancel)
        Else
            resp = MsgBoxResult.Yes
        End If

        If resp = MsgBoxResult.Yes Then
            If libLockdown.Globals.GlobalSettings.UserOptions.CheckPrintPrompt AndAlso
             (libLockdown.Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface <> libLockdown.TFFileIOBase.Interfaces.OPUS AndAlso Me.chkPrintCheck.Checked) Then
                MsgBox("Load checks into the printer now.  All checks will be written and then you will be prompted to take the checks out before receipts are printed." _
                    & vbNewLine & vbNewLine & "Checks will start to print when you click OK.", MsgBoxStyle.Information, Nothing)
            End If

            'Write checks and receipts
            CheckNumber = Me.nmCheckNumber.Value
            ' Rows are read in grid order, hidden ones included. Each write method returns the
            ' next check number, which is passed on to the following fund.
            For Each row In Me.gridFunds.Rows
                ' The stored string converts to Boolean, and a fund with no entry yields Nothing,
                ' which converts to False.
                If _dctInclude(CLng(row.Cells("EntityID").Value)) Then
                    Funds.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, row.Cells("EntityID").Value)
                    BondFund = Funds(0)
                    ' The fund total is compared with the fund's balance in the drawer's bank
                    ' account before anything is written for it.
                    BondBalance = _dctBalances(CLng(row.Cells("EntityID").Value))
                    ' Exit For stops the whole sweep at this fund. Checks already written for
                    ' earlier funds stay committed and are still printed below.
                    If BondBalance > BondFund.GetPrimaryAccountBalance(_CashDrawer.BankAccountID) Then
                        MsgBox(String.Concat(BondFund.DisplayName, " does not have enough funds to complete this transaction."), MsgBoxStyle.Exclamation, "Insufficient Funds")
                        Exit For
                    End If

                    ' Funds set for individual checks get one check per bond. Other funds get one
                    ' check for the whole total, and only when that total is positive.
                    If BondFund.IndividualBondSweepChecks Then
                        CheckNumber = WriteMultipleChecks(BondFund, TempBond, CheckNumber, txtComment.Text)
                    Else
                        If BondBalance > 0 Then
                            CheckNumber = WriteSingleCheck(BondFund, TempBond, CheckNumber, BondBalance, txtComment.Text)
                        End If
                    End If
                End If
            Next row

            'Print checks from the checks printed array
            If libLockdown.Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface <> libLockdown.TFFileIOBase.Interfaces.OPUS AndAlso Me.chkPrintCheck.Checked Then
                Dim intTransID As Integer
                ' All checks are printed before any receipt, so the removal prompt below falls
                ' between the two batches.
                For Each intTransID In _ChecksPrinted
                    modPrinting.PrintCheck(modPrinting.ViewPrintEnum.Print, intTransID, libLockdown.Globals.GlobalSettings.UserOptions.PrintDuplicateCheck, True, True)
                Next
                If libLockdown.Globals.GlobalSettings.UserOptions.CheckPrintPrompt AndAlso
                   (libLockdown.Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface <> libLockdown.TFFileIOBase.Interfaces.OPUS AndAlso Me.chkPrintCheck.Checked) Then
                    MsgBox("Remove checks from the printer now." & vbNewLine & vbNewLine & _
                        "Receipts will start to print when you click OK.", MsgBoxStyle.Information, Nothing)
                End If
            End If

            'Print the receipts, and print checks/receipts if optioned to do so
            Dim intTransactionID As Integer
            ' Each entry gets its receipt, then optionally the sweep report and the per-bond
            ' payment reports or bond receipts.
            For Each intTransactionID In _ChecksPrinted
                modPrinting.PrintReceipt(modPrinting.ViewPrintEnum.Print, intTransactionID, False, False)

                'Print Reports
                CheckList = New libLockdown.TransactionList
                ' Finds the disbursement rows for this check; the first row supplies the fund ID
                ' for the sweep report.
                CheckList.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransBankDisburseAll, intTransactionID)
                TempTrans = CheckList(0)
                If libLockdown.Globals.GlobalSettings.UserOptions.EnableBondSweepReport Then
                    modReports.RunBondSweepReport(modPrinting.ViewPrintEnum.Print, intTransactionID, TempTrans.SecEntityID)
                End If
                If libLockdown.Globals.GlobalSettings.UserOptions.PrintBondReceiptsWithCheck OrElse libLockdown.Globals.GlobalSettings.UserOptions.PrintBondPaymentReportsWithBondCheck Then
                    ReceiptList = New libLockdown.TransactionList
                    If libLockdown.Globals.GlobalSettings.UserOptions.PrintBondPaymentReportsWithBondCheck Then
                        For Each TempTrans In CheckList
                            modReports.ViewBondPaymentReport(modPrinting.ViewPrintEnum.Print, TempTrans.TransactionID)
                            ' Pauses two seconds after each print job in these loops.
                            System.Threading.Thread.Sleep(2000)
                        Next TempTrans
                    End If
                    If libLockdown.Globals.GlobalSettings.UserOptions.PrintBondReceiptsWithCheck Then
                        For Each TempTrans In CheckList
                            ' Looks up the deposit transactions tied to each disbursement row and
                            ' prints a receipt for each.
                            ReceiptList.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransBankDeposit, TempTrans.TransactionID)
                            For Each TempBond In ReceiptList
                                modPrinting.PrintReceipt(modPrinting.ViewPrintEnum.Print, TempBond.TransactionID, False, True)
                                System.Threading.Thread.Sleep(2000)
                            Next
                        Next
                    End If
                End If
            Next intTransactionID

            ' An empty list means no check was committed. This also happens when every selected
            ' fund failed or was stopped by the funds check.
            If _ChecksPrinted.Count > 0 Then
                Dim tf As New TFGlobals
                TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
            Else
                MsgBox("Please select one or more funds before saving.", MsgBoxStyle.Exclamation, "Nothing selected")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one check per bond with a positive cleared amount in the fund, all inside one joined
    ''' database transaction. Bonds that fail CheckForMissingPayments are skipped and listed
    ''' afterwards, while the others still commit. Returns the next check number, or the starting
    ''' number if anything throws.
    ''' </summary>
    Private Function WriteMultipleChecks(ByVal Fund As libLockdown.FinancialEntity, ByVal Bond As libLockdown.Transaction, ByVal CheckNumber As Integer, ByVal BondCheckComment As String) As Integer
        Dim intTransID As Integer, TD As libLockdown.TransactionDetail
        Dim BFEL As New libLockdown.FinancialEntityList, ErrorMessage As String = String.Empty, MissingList As New List(Of String)
        Dim strPayComment As String, strPayAddress As String, strPayCity As String, strPayState As String, strPayZip As String , strPayCtryId As String
        Dim ContactList As libLockdown.ContactList, CurrentContact As libLockdown.Contact
        Dim CheckAgencyDetails As Boolean
        Dim FundChecks As New ArrayList, FirstCheckNumber As Integer = CheckNumber

        Try
            libLockdown.Globals.GlobalSettings.Database.JoinTransaction()

            ' Bonds with a zero cleared amount get no check.
            Me._Bonds.ActivateFilter("SecEntityID = " & Fund.EntityID & " AND ClrAmount > 0")

            ContactList = New libLockdown.ContactList
            ContactList.DBFind(libLockdown.ContactList.DBFindEnum.ByEntityID, Fund.EntityID)
            ContactList.ActivateFilter(, "LastName ASC, FirstName ASC, ContactID ASC")
            ContactList.FilterUpdateEnable()
            ' The first contact, ordered by last name, first name and ID, supplies the payee
            ' address when agency details are used.
            If ContactList.Count > 0 Then CurrentContact = ContactList(0)

            For Each Bond In _Bonds
                ErrorMessage = Bond.CheckForMissingPayments(Nothing, Fund)
                If ErrorMessage = String.Empty Then
                    CheckAgencyDetails = False
                    strPayAddress = ""
                    strPayCity = ""
                    strPayState = ""
                    strPayZip = ""
                    strPayCtryId = ""
                    BondCheckComment = BondCheckComment.Trim()

                    BFEL.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, Bond.PrimaryEntityID)
                    ' The bond's primary entity name heads the memo only when checks are printed.
                    ' The memo then reads the name, "Bond Remittance" and the trimmed comment,
                    ' each on its own line.
                    If BFEL.Count > 0 AndAlso chkPrintCheck.Checked Then
                        strPayComment = String.Concat(BFEL.Item(0).DisplayName, vbNewLine, "Bond Remittance")
                        If BondCheckComment.Length > 0 Then
                            strPayComment = String.Concat(strPayComment, vbNewLine, BondCheckComment)
                        End If
                    Else
                        strPayComment = "Bond Remittance"
                        If BondCheckComment.Length > 0 Then
                            strPayComment = String.Concat(strPayComment, vbNewLine, BondCheckComment)
                        End If
                    End If

                    ' Address fields stay empty unless an agency or address option is on and the
                    ' fund has a contact.
                    If libLockdown.Globals.GlobalSettings.UserOptions.CheckAgencySelect OrElse libLockdown.Globals.GlobalSettings.UserOptions.CheckAddressEntry Then
                        CheckAgencyDetails = True
                        If CurrentContact IsNot Nothing Then
                            strPayAddress = CurrentContact.BusinessStreet
                            strPayCity = CurrentContact.BusinessCity
                            strPayState = CurrentContact.BusinessState
                            strPayZip = CurrentContact.BusinessZIP
                            strPayCtryId = CStr(0)
                        End If
                    End If

                    ' Each check is for this bond's ClrAmount, not the fund total.
                    intTransID = Fund.CheckDisbursement(libLockdown.Globals.GlobalSettings.Database, Nothing, Fund.CheckPayTo, CheckNumber, Bond.ClrAmount, strPayComment, True, True, Date.Now, Date.Now, "", 0, 0, _CashDrawer.BankAccountID, False, CheckAgencyDetails, strPayAddress, strPayCity, strPayState, strPayZip, strPayCtryId, "", "", "", False) 'Multiple Check bond debit memo

                    ' Links the bond's detail row to the new disbursement, so the row records
                    ' which check paid it.
                    TD = Me._Details.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, Bond.TransactionID)
                    TD.DisburseTransactionID = intTransID
                    TD.DBUpdate(Nothing)

                    If intTransID > 0 Then
                        FundChecks.Add(intTransID)
                        ' The next number is read back from the stored last number, e.g. after
                        ' 1041 is written the next bond gets 1042.
                        CheckNumber = libLockdown.Globals.GlobalSettings.UserOptions.CheckNumberLast(_CashDrawer.BankAccountID) + 1
                    End If
                Else
                    MissingList.Add(ErrorMessage)
                End If
            Next Bond

            ' Skipped bonds are reported, but the checks already written in this call are still
            ' committed.
            If MissingList.Count > 0 Then
                Dim sError As String = String.Join(vbNewLine, MissingList)
                MsgBox(sError, MsgBoxStyle.Exclamation, "Bond Agency Payment Error")
            End If

            libLockdown.Globals.GlobalSettings.Database.CommitTransaction()
            ' IDs reach _ChecksPrinted only after commit; on rollback FundChecks is discarded.
            Me._ChecksPrinted.AddRange(FundChecks)
        Catch ex As Exception
            libLockdown.Globals.GlobalSettings.Database.RollbackTransaction()
            ' After a rollback the caller continues from the number this call started with.
            CheckNumber = FirstCheckNumber
            MessageBox.Show("The disbursement failed for " & Fund.Name & ". Try again after the sweep is complete." & System.Environment.NewLine & ex.Message, "Lockdown")
        End Try

        Return CheckNumber
    End Function

    ''' <summary>
    ''' Writes one check for the fund's whole bond total and links every bond of the fund to it,
    ''' inside one joined database transaction. If any bond fails CheckForMissingPayments, an
    ''' exception rolls back the whole fund and the check number is returned unchanged.
    ''' </summary>
    Private Function WriteSingleCheck(ByVal Fund As libLockdown.FinancialEntity, ByVal Bond As libLockdown.Transaction, ByVal CheckNumber As Integer, ByVal BondBalance As Integer, ByVal BondCheckComment As String) As Integer
        Dim intTransID As Integer, TD As libLockdown.TransactionDetail, strComment As String = "Bond Remittance", ErrorMessage As String = String.Empty
        Dim strPayAddress As String, strPayCity As String, strPayState As String, strPayZip As String, strPayCtryId As String
        Dim ContactList As libLockdown.ContactList, CurrentContact As libLockdown.Contact, CheckAgencyDetails As Boolean

        Try
            libLockdown.Globals.GlobalSettings.Database.JoinTransaction()

            BondCheckComment = BondCheckComment.Trim()
            If BondCheckComment.Length > 0 Then
                strComment = String.Concat(strComment, vbNewLine, BondCheckComment)
            End If

            ' Unlike the per-bond path, this filter keeps zero-amount bonds, so they are also
            ' checked and linked to the check.
            Me._Bonds.ActivateFilter("SecEntityID = " & Fund.EntityID)
            For Each Bond In Me._Bonds
                Dim message As String = String.Empty
                message = Bond.CheckForMissingPayments(Nothing, Fund)
                If message <> String.Empty Then
                    ErrorMessage = ErrorMessage & message & vbNewLine
                End If
            Next

            ' Messages from all bonds are gathered first and raised together as one exception.
            If ErrorMessage <> String.Empty Then
                Throw New Exception(ErrorMessage)
            End If

            ' The amount is BondBalance from _dctBalances, the sum of the fund's ClrAmount values.
            intTransID = Fund.CheckDisbursement(libLockdown.Globals.GlobalSettings.Database, Nothing, Fund.CheckPayTo, CheckNumber, BondBalance, strComment, True, True, Date.Now, Date.Now, "", 0, 0, _CashDrawer.BankAccountID, False) 'Single Check bond debit memo

            ContactList = New libLockdown.ContactList
            ContactList.DBFind(libLockdown.ContactList.DBFindEnum.ByEntityID, Fund.EntityID)
            ContactList.ActivateFilter(, "LastName ASC, FirstName ASC, ContactID ASC")
            ContactList.FilterUpdateEnable()
            If ContactList.Count > 0 Then CurrentContact = ContactList(0)

            CheckAgencyDetails = False
            strPayAddress = ""
            strPayCity = ""
            strPayState = ""
            strPayZip = ""
            strPayCtryId = ""
            If libLockdown.Globals.GlobalSettings.UserOptions.CheckAgencySelect OrElse libLockdown.Globals.GlobalSettings.UserOptions.CheckAddressEntry Then
                CheckAgencyDetails = True
                If CurrentContact IsNot Nothing Then
                    strPayAddress = CurrentContact.BusinessStreet
                    strPayCity = CurrentContact.BusinessCity
                    strPayState = CurrentContact.BusinessState
                    strPayZip = CurrentContact.BusinessZIP
                    strPayCtryId = CStr(0)
                End If
            End If
            ' Every bond in the filtered fund points its detail row at the single disbursement.
            For Each Bond In Me._Bonds
                TD = Me._Details.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, Bond.TransactionID)
                TD.DisburseTransactionID = intTransID
                TD.DBUpdate(Nothing)
            Next Bond
            libLockdown.Globals.GlobalSettings.Database.CommitTransaction()

            ' A check ID is queued for printing only when it is positive and committed, and the
            ' next number comes from the stored last number.
            If intTransID > 0 Then
                Me._ChecksPrinted.Add(intTransID)
                CheckNumber = libLockdown.Globals.GlobalSettings.UserOptions.CheckNumberLast(_CashDrawer.BankAccountID) + 1
            End If
        Catch ex As Exception
            ' CheckNumber changes only after commit, so a failure returns the caller's number.
            libLockdown.Globals.GlobalSettings.Database.RollbackTransaction()
            MessageBox.Show("The disbursement failed for " & Fund.Name & ". Try again after the sweep is complete." & System.Environment.NewLine & ex.Message, "Lockdown")
        End Try

        Return CheckNumber
    End Function

    Private Sub gridFunds_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridFunds.CellChange
        ' Copies the checkbox text into _dctInclude so the save loop sees the user's choice.
        ' Changes are ignored while binding.
        If Not _BindInProgress Then
            Me._dctInclude(CLng(e.Cell.Row.Cells("EntityID").Value)) = e.Cell.Row.Cells("Include").Text
        End If
    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BindGrids()
    End Sub

    Private Sub lblAdvancedSweep_Click(sender As Object, e As EventArgs) Handles lblAdvancedSweep.Click
        ' Opens the advanced sweep screen, then closes this one.
        CType(Me.ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.BondSweepAdvanced, True)
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub ucBondSweep_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            ' Only at run time, users without the ChangeCheckNumber right get a check number field
            ' they cannot edit.
            If Not Me.DesignMode Then
                'Permits/Rights Check - Allow Bond Payment Change
                If Not libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.ChangeCheckNumber) Then
                    Me.nmCheckNumber.Enabled = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
