' Provides the editor for debit-agency site funds: a fund is picked through UcAccountFind1 or
' created with cmdCreateNewUser, and its fields, including an optional primary bank account, are
' saved in a database transaction. The current fund is held in _Fund and shared by every handler.
' UpdateDisplay pushes _Fund into the controls. cmdSave_Click pulls the controls back into _Fund,
' saves it, then clears _Fund so the form returns to its blank state. Managers can also receive
' money into a saved fund through a separate dialog.
Imports libLockdown
Public Class frmDebitFundEdit


    Private _FundList As New FinancialEntityList
    Private _Fund As FinancialEntity
    Private _DisplayFundList As New FinancialEntityList
    Private _Users As New UserList

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.CreditCardsIcon

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates first, then copies the controls into _Fund and inserts or updates it. Errors from
    ''' the inner transaction block are rethrown so the outer Catch clauses can turn them into
    ''' messages. A DuplicateNameException gets a rename prompt, a TFValidationException shows its
    ''' own text, and anything else goes to GenericTryAgainError.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim jGoodTransaction As Boolean = False
        Dim jPinIsNew As Boolean = False
        Try

            If _Fund Is Nothing Then
                MsgBox("Select or create a fund first.", MsgBoxStyle.Exclamation, "No Fund to Save")
                Exit Sub
            End If

            If Me.txtFundName.Text.Trim.Length < 1 Then
                MsgBox("Please enter a fund name.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If


            _Fund.Name = txtFundName.Text
            _Fund.Comment = txtNotes.Text
            _Fund.IsActive = chkActive.Checked
            _Fund.CashOnlySales = chkCashOnlySales.Checked

            ' A hidden combo means there were fewer than two bank accounts, so the fund falls back
            ' to ID 0, the "Default" entry. Because this uses And rather than AndAlso, both
            ' conditions are always evaluated.
            If Me.cmbBankAccount.SelectedIndex >= 0 And Me.cmbBankAccount.Visible Then
                _Fund.PrimaryBankAccountID = CInt(Me.cmbBankAccount.SelectedItem.DataValue)
            Else
                _Fund.PrimaryBankAccountID = 0
            End If


            Try
                ' A failure in either the insert or the update rolls back the joined transaction,
                ' so no partial save is kept.
                GlobalSettings.Database.JoinTransaction()

                If _Fund.IsNew Then
                    _Fund.OpenEntity(GlobalSettings.Database, Nothing, Nothing, "", False, Date.Now, Date.Now, "", Nothing, Nothing, False)
                Else
                    _Fund.DBUpdate(Nothing)
                End If

                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try

            ' Clearing _Fund makes UpdateDisplay show the empty state. The site fund cache is
            ' reloaded so other code sees the saved name and flags.
            _Fund = Nothing

            GlobalSettings.LoadSiteFunds()
            UpdateDisplay()

            Me.UcAccountFind1.Focus()
        Catch ex As DuplicateNameException
            MsgBox("This fund name already exists.  Please use a different name.", MsgBoxStyle.Exclamation)
            Exit Sub
        Catch ex As TFValidationException
            MsgBox(ex.Message)
        Catch ex As Exception
            GenericTryAgainError("SAVE ERROR", ex)
        End Try

    End Sub

    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' The list is reloaded from the database by EntityID, so the form edits a fresh copy
        ' rather than the object passed in by the event.
        _FundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Entity.EntityID)
        _Fund = _FundList.Item(0)
        UpdateDisplay()

        If Committed = True Then
            UcAccountFind1.Clear()
        End If

    End Sub

    Private Sub cmdCreateNewFund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateNewUser.Click
        Try
            ' The list is cleared before NewEntity, so _FundList holds only the new unsaved fund.
            ' New funds are placed in the debit-agency sub-group and default to cash-only sales.
            _FundList.Clear()
            _Fund = _FundList.NewEntity
            _Fund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
            _Fund.ResidentSubGroup = FinancialEntity.FundSubGroups.DebitAgency
            _Fund.CashOnlySales = True

            UpdateDisplay()
            Me.txtFundName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' When _Fund is set, the cmdReceiveMoney button appears only for a saved fund and only for
    ''' managers, and the bank account combo is rebuilt. When _Fund is Nothing, the text boxes are
    ''' blanked, chkActive is reset to checked, and lblHide is shown and brought in front.
    ''' </summary>
    Private Sub UpdateDisplay()
        Try
            If _Fund Is Nothing = False Then
                'New Fund
                If _Fund.IsNew = True Then
                    Me.lblNewFund.Visible = True
                    Me.cmdReceiveMoney.Visible = False
                Else
                    Me.lblNewFund.Visible = False
                    Me.cmdReceiveMoney.Visible = GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager)
                End If

                Me.txtFundName.Text = _Fund.Name
                Me.chkActive.Checked = _Fund.IsActive
                Me.txtNotes.Text = _Fund.Comment
                Me.lblHide.Visible = False
                Me.chkCashOnlySales.Checked = _Fund.CashOnlySales


                LoadBankAccounts()
            Else
                Me.lblNewFund.Visible = False
                Me.txtFundName.Text = ""
                Me.txtNotes.Text = ""
                Me.chkActive.Checked = True
                Me.lblHide.Visible = True
                Me.lblHide.BringToFront()
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmFundEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.UcAccountFind1.AutoSelectNextControl = True
        ' The manager and non-manager queries differ only by the trailing False argument passed to
        ' DBFind.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
            _DisplayFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, FinancialEntity.EntityGroupEnum.SiteFund, FinancialEntity.FundSubGroups.DebitAgency, False)
        Else
            _DisplayFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, FinancialEntity.EntityGroupEnum.SiteFund, FinancialEntity.FundSubGroups.DebitAgency)
        End If
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' The combo is shown only when more than one bank account exists. Entry 0 is always "Default"
    ''' with value 0, and the accounts follow sorted by name. Because i is incremented before each
    ''' add, the account at sorted position k lands at combo index k. For example, with accounts B,
    ''' A and C, A is at index 1 and C at index 3. If PrimaryBankAccountID is 0, index 0 is
    ''' selected.
    ''' </summary>
    Private Sub LoadBankAccounts()
        Dim jValItem As Infragistics.Win.ValueListItem
        Dim jBankAccounts As New BankAccountList
        jBankAccounts.DBFind(BankAccountList.DBFindEnum.All, "0")
        Me.cmbBankAccount.Items.Clear()
        Dim i As Long = 0

        If jBankAccounts.Count > 1 Then
            Me.lblBankAccount.Visible = True
            Me.cmbBankAccount.Visible = True

            jValItem = New Infragistics.Win.ValueListItem
            jValItem.DisplayText = "Default"
            jValItem.DataValue = 0
            Me.cmbBankAccount.Items.Add(jValItem)

            If _Fund.PrimaryBankAccountID = 0 Then
                Me.cmbBankAccount.SelectedIndex = 0
            End If

            jBankAccounts.ActivateFilter("", "BankAccountName ASC")
            For Each jBankAct As BankAccount In jBankAccounts
                i += 1
                jValItem = New Infragistics.Win.ValueListItem
                jValItem.DisplayText = jBankAct.AccountName
                jValItem.DataValue = jBankAct.BankAccountID
                Me.cmbBankAccount.Items.Add(jValItem)

                If jBankAct.BankAccountID = _Fund.PrimaryBankAccountID Then
                    Me.cmbBankAccount.SelectedIndex = CInt(i)
                End If

            Next
        Else
            Me.lblBankAccount.Visible = False
            Me.cmbBankAccount.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The action exits silently unless the user is a manager, a fund is loaded, and the trimmed,
    ''' upper-cased password matches a fixed value.
    ''' </summary>
    Private Sub cmdReceiveMoney_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReceiveMoney.Click
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) = False Then
            Exit Sub
        End If
        If _Fund Is Nothing Then
            Exit Sub
        End If

        Dim jPass As String = ""
        jPass = GetPasswordWithDefaultPrompt()


        If jPass.Trim.ToUpper <> "RECEIVE_MONEY_PASSWORD" Then
            Exit Sub
        End If



        Try
            ' While the frmAdd dialog runs, the fund is saved under sub-group None and the site
            ' funds are reloaded. The dialog is limited to a single ACH entry for this fund.
            _Fund.ResidentSubGroup = FinancialEntity.FundSubGroups.None
            _Fund.DBUpdate(Nothing)
            GlobalSettings.LoadSiteFunds()

            Dim jAdd As New frmAdd
            jAdd.SingleEntry = True
            jAdd.HideFixButton = True
            jAdd.SetPrimaryEntity(_Fund, True)
            jAdd.UcAdd1.Disable_cmbType = True
            jAdd.UcAdd1.ResetAmountAndComment = False

            jAdd.UcAdd1.OnlyACHOption()
            jAdd.ShowDialog(Me)
        Catch ex As Exception
            MsgBox("There was a problem Receiving Money: " + ex.Message)
        Finally
            ' Because this runs in Finally, the DebitAgency sub-group is written back and the
            ' cache reloaded even when the dialog or the earlier update throws.
            _Fund.ResidentSubGroup = FinancialEntity.FundSubGroups.DebitAgency
            _Fund.DBUpdate(Nothing)
            GlobalSettings.LoadSiteFunds()
        End Try


    End Sub

End Class
