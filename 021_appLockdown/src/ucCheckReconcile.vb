Imports libLockdown

''' <summary>
''' Takes the figures of a bank statement, saves them as the reconcile of the chosen bank account
''' and statement date, and hands that reconcile to the check register, which then clears items
''' against it. A statement date that already has a reconcile reopens it.
''' </summary>
Public Class ucCheckReconcile

    Public Event StartReconcile(ByVal Reconcile As Reconcile)

    Private _BankAccountID As Integer
    Private _Reconciles As ReconcileList
    Private _Reconcile As Reconcile

    Public Property BankAccountID() As Integer
        Get
            Return _BankAccountID
        End Get
        Set(ByVal value As Integer)
            _BankAccountID = value
        End Set
    End Property

    Public Sub Start()
        dtStatementDate.Value = Date.Today
        LoadStatement()
    End Sub

    ''' <summary>
    ''' Shows the reconcile of the statement date, or, for a new one, starts from the ending
    ''' balance of the statement before it.
    ''' </summary>
    Private Sub LoadStatement()
        Dim StatementDate As Date = CDate(dtStatementDate.Value).Date
        _Reconciles = New ReconcileList
        _Reconciles.DBFind(ReconcileList.DBFindEnum.ByStatementDate, StatementDate, _BankAccountID)
        If _Reconciles.Count > 0 Then
            _Reconcile = _Reconciles.Item(0)
            txtStartBalance.Text = AmountText(_Reconcile.StartBalanceStatement)
            txtEndBalance.Text = AmountText(_Reconcile.EndBalanceStatement)
            txtAdditions.Text = AmountText(_Reconcile.AmountAdditions)
            txtAdditionComment.Text = _Reconcile.AdditionComment
            txtDeductions.Text = AmountText(_Reconcile.AmountDeductions)
            txtDeductionComment.Text = _Reconcile.DeductionComment
            txtReconcileComment.Text = _Reconcile.ReconcileComment
        Else
            _Reconcile = Nothing
            Dim Prior As New ReconcileList
            Prior.DBFind(ReconcileList.DBFindEnum.PriorTo, StatementDate, _BankAccountID)
            If Prior.Count > 0 Then
                txtStartBalance.Text = AmountText(Prior.Item(0).EndBalanceStatement)
            Else
                txtStartBalance.Text = AmountText(0)
            End If
            txtEndBalance.Text = ""
            txtAdditions.Text = AmountText(0)
            txtAdditionComment.Text = ""
            txtDeductions.Text = AmountText(0)
            txtDeductionComment.Text = ""
            txtReconcileComment.Text = ""
        End If
    End Sub

    Private Function AmountText(ByVal Cents As Long) As String
        Return (Cents / 100).ToString("0.00")
    End Function

    Private Sub dtStatementDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStatementDate.ValueChanged
        If _Reconciles IsNot Nothing Then LoadStatement()
    End Sub

    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        For Each Amount As Infragistics.Win.UltraWinEditors.UltraTextEditor In New Infragistics.Win.UltraWinEditors.UltraTextEditor() {txtStartBalance, txtEndBalance, txtAdditions, txtDeductions}
            If Not IsNumeric(Amount.Text.Trim) Then
                MsgBox("Please enter the statement's amounts.", MsgBoxStyle.Exclamation, "Missing Amount")
                Amount.Focus()
                Exit Sub
            End If
        Next

        If _Reconcile Is Nothing Then _Reconcile = _Reconciles.NewReconcile
        ' Amounts are typed in dollars and stored in cents.
        _Reconcile.StatementDate = CDate(dtStatementDate.Value).Date
        _Reconcile.StartBalanceStatement = CLng(CDec(txtStartBalance.Text.Trim) * 100)
        _Reconcile.EndBalanceStatement = CLng(CDec(txtEndBalance.Text.Trim) * 100)
        _Reconcile.AmountAdditions = CLng(CDec(txtAdditions.Text.Trim) * 100)
        _Reconcile.AdditionComment = txtAdditionComment.Text.Trim
        _Reconcile.AmountDeductions = CLng(CDec(txtDeductions.Text.Trim) * 100)
        _Reconcile.DeductionComment = txtDeductionComment.Text.Trim
        _Reconcile.ReconcileComment = txtReconcileComment.Text.Trim
        _Reconcile.BankAccountID = _BankAccountID
        If _Reconcile.IsNew Then
            _Reconcile.DBNew()
        Else
            _Reconcile.DBUpdate()
        End If
        ' The statement's interest and charges are entered on the bank account's interest fund;
        ' a reopened statement whose amounts changed replaces them.
        Dim Bank As BankAccount = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _BankAccountID)
        Dim InterestFund As FinancialEntity = If(Bank Is Nothing, Nothing, Globals.GlobalSettings.SiteFunds.Find(Bank.InterestFundID))
        If InterestFund IsNot Nothing Then
            InterestFund.BankInterest(Globals.GlobalSettings.Database, _Reconcile.AmountAdditions, _Reconcile.AdditionComment, _Reconcile)
            InterestFund.BankDeduction(Globals.GlobalSettings.Database, _Reconcile.AmountDeductions, _Reconcile.DeductionComment, _Reconcile)
        End If

        RaiseEvent StartReconcile(_Reconcile)
        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
