''' <summary>
''' Replenishes a petty cash drawer either with cash or by writing a check against the drawer's bank
''' account. On load it finds the drawer named by the user options, shows its primary account
''' balance and sets up the check control; if no drawer is found, the form closes. The
''' replenish-from option switches between the plain amount and comment fields and the check
''' control, carrying entered values across. Saving records and prints a petty cash receipt. The
''' check path also prints the check and advances the account's last check number inside one
''' database transaction. A successful save or the count link closes the form.
''' </summary>
Public Class frmPettyCash

    ''' <summary>
    ''' Set only in Load, and every later handler reads it without a Nothing check.
    ''' </summary>
    Private _PettyCashDrawer As libLockdown.CashDrawer

    Public Sub New()
        InitializeComponent()
        Icon = My.Resources.MoneyEnvelopeIcon
    End Sub

    Private Sub frmPettyCash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cdl As New libLockdown.CashDrawerList
        ' Searches by ID, and only the first match is used.
        cdl.DBFind(libLockdown.CashDrawerList.DBFindEnum.ByID, libLockdown.Globals.GlobalSettings.UserOptions.PettyCashDrawerID)
        If cdl.Count > 0 Then
            _PettyCashDrawer = cdl(0)
            lblBalance.Text = MoneyFormat(_PettyCashDrawer.PrimaryAccount.Balance)
        Else
            MessageBox.Show("No petty cash drawer specified.", "Lockdown")
            ' Exit Sub matters here, because InitCheck reads the drawer's BankAccountID and would
            ' fail on a Nothing drawer.
            Close()
            Exit Sub
        End If
        ' Defaults to the first option because cmdSave_Click and the ValueChanged handler read
        ' CheckedItem.DataValue without a Nothing check.
        If optReplishFrom.CheckedItem Is Nothing Then optReplishFrom.CheckedIndex = 0
        InitCheck()
    End Sub

    Private Sub InitCheck()
        'control setup
        UcCheck1.BankAccount = libLockdown.Globals.GlobalSettings.BankAccountsAll.Find(libLockdown.BankAccountList.FindEnum.ByID, _PettyCashDrawer.BankAccountID)
        ' Check printing is turned on if either of the two user options is set.
        UcCheck1.PrintCheck = libLockdown.Globals.GlobalSettings.UserOptions.CheckPrintDefault Or _
                                libLockdown.Globals.GlobalSettings.UserOptions.PrintCheckByDefault

        UcCheck1.nmAmount.Visible = True
        UcCheck1.nmAmount.Enabled = True
        ' Hidden because the check path in cmdSave_Click always prints the check.
        UcCheck1.chkPrintCheck.Visible = False

        UcCheck1.Start()
        UcCheck1.chkPrintAccountInfo.Visible = False
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        If optReplishFrom.CheckedItem.DataValue = "Cash" Then
            'cash
            If ValidForm() Then
                ' CInt rounds to a whole number with banker's rounding, so 12.50 is recorded as 12
                ' and 13.50 as 14.
                PrintReceipt(ViewPrintEnum.Print, libLockdown.Transaction.PettyCashReceipt(_PettyCashDrawer.CashDrawerID, CInt(nmAmount.Value), txtComment.Text, Now, Now, ""), False, True)
                Close()
            End If
        Else
            'check
            If UcCheck1.ValidForm(_PettyCashDrawer.BankAccountID) Then
                If UcCheck1.nmAmount.Value <= 0 Then
                    MessageBox.Show("You must enter an amount greater than zero.", "Enter an Amount")
                Else
                    With libLockdown.Globals.GlobalSettings.Database
                        Try
                            ' Joins a transaction so the check number update and the receipt
                            ' either commit together or roll back together. On failure the
                            ' exception is rethrown, and the form stays open.
                            .JoinTransaction()

                            Dim fel As New libLockdown.FinancialEntityList
                            Dim fe As libLockdown.FinancialEntity
                            Dim tl As New libLockdown.TransactionList
                            ' This vendor entity has an empty name and gives the check report the
                            ' drawer's bank account as its primary account.
                            fe = fel.NewEntity
                            fe.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Vendor
                            fe.Name = ""
                            fe.PrimaryBankAccountID = _PettyCashDrawer.BankAccountID

                            Dim trns As libLockdown.Transaction = tl.NewTransaction
                            trns.CheckNumber = UcCheck1.CheckNumber
                            trns.CommentOrig = UcCheck1.Comment
                            trns.DateWritten = Now
                            trns.PayableTo = UcCheck1.PayTo
                            trns.PrimaryEntityID = fe.EntityID
                            trns.Type = libLockdown.Transaction.TransactionType.BankAdjustment
                            trns.WriteAmount = UcCheck1.Amount
                            trns.BankAccountID = _PettyCashDrawer.BankAccountID

                            Dim r As New rptCheckPrint
                            r.Residents = fel
                            r.Transactions = tl
                            r.IsTestPrint = False
                            ShowReport(ViewPrintEnum.Print, r, "", 1)

                            ' The account's check number is advanced only after the check has
                            ' printed, and it is saved within the same transaction.
                            UcCheck1.BankAccount.LastCheckNumber += 1
                            UcCheck1.BankAccount.DBUpdate(Nothing)

                            'print petty cash receipt
                            Dim lID = libLockdown.Transaction.PettyCashReceipt(_PettyCashDrawer.CashDrawerID, CInt(UcCheck1.Amount), UcCheck1.Comment, Now, Now, "", UcCheck1.PayTo, UcCheck1.CheckNumber)
                            ' The receipt amount is also passed through CInt, so any cents on the
                            ' check amount are rounded away. The receipt also carries the payee
                            ' and the check number.
                            PrintReceipt(ViewPrintEnum.Print, lID, False, True)

                            .CommitTransaction()
                        Catch ex As Exception
                            .RollbackTransaction()
                            Throw
                        End Try
                        Close()
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub lblCount_Click(sender As Object, e As EventArgs) Handles lblCount.Click
        Dim pc As New frmPettyCashCount
        pc.PettyCashDrawer = _PettyCashDrawer
        pc.ShowDialog()
        ' Closes once the count dialog returns, whatever its result.
        Close()
    End Sub

    Private Function ValidForm() As Boolean
        ' Every check runs before returning, so a blank comment and a zero amount each show their
        ' own message.
        Dim iValid As Boolean = True
        If nmAmount.Value <= 0 Then
            MessageBox.Show("You must enter an amount greater than zero.", "Enter an Amount")
            iValid = False
        End If
        If txtComment.Text.Length = 0 Then
            MessageBox.Show("Please enter a comment", "Enter a Comment")
            iValid = False
        End If
        Return iValid
    End Function

    Private Sub optReplishFrom_ValueChanged(sender As Object, e As EventArgs) Handles optReplishFrom.ValueChanged
        If optReplishFrom.CheckedItem.DataValue = "Check" Then
            'check
            UcCheck1.Visible = True
            lblAmount.Visible = False
            nmAmount.Visible = False
            lblComment.Visible = False
            txtComment.Visible = False
            ' Copies values across only when they are non-empty or positive, so switching modes
            ' never overwrites input with blanks or zero.
            If Not String.IsNullOrEmpty(txtComment.Text) Then UcCheck1.Comment = txtComment.Text
            If nmAmount.Value > 0 Then UcCheck1.Amount = nmAmount.Value
        Else
            'cash
            UcCheck1.Visible = False
            lblAmount.Visible = True
            nmAmount.Visible = True
            lblComment.Visible = True
            txtComment.Visible = True
            ' Mirrors the check-to-cash case, applying the same non-empty and positive tests.
            If Not String.IsNullOrEmpty(UcCheck1.Comment) Then txtComment.Text = UcCheck1.Comment
            If UcCheck1.Amount > 0 Then nmAmount.Value = UcCheck1.Amount
        End If
    End Sub

End Class
