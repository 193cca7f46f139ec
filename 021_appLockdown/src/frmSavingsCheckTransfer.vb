''' <summary>
''' Lets the user split a check amount across a resident's voluntary savings, mandatory savings and
''' main balances for one bank account. The caller must set Resident and BankAccount before the form
''' loads, or Load throws, and should set CheckAmount too. Load reads the three balances, caps each
''' amount input, shows what is available and pre-fills the inputs. Save closes with OK only when
''' the three inputs add up to CheckAmount, while Close always returns Cancel.
''' </summary>
Public Class frmSavingsCheckTransfer

    Private _CheckAmount As Int64

    Public Property CheckAmount() As Int64
        Get
            Return _CheckAmount
        End Get
        Set(ByVal value As Int64)
            _CheckAmount = value
        End Set
    End Property

    Private _Resident As libLockdown.FinancialEntity

    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As libLockdown.FinancialEntity)
            _Resident = value
        End Set
    End Property

    Private _BankAccount As libLockdown.BankAccount

    Public Property BankAccount() As libLockdown.BankAccount
        Get
            Return _BankAccount
        End Get
        Set(ByVal value As libLockdown.BankAccount)
            _BankAccount = value
        End Set
    End Property

    Private _VoluntaryBalance As Integer

    Private _MandatoryBalance As Integer

    Private _MainBalance As Integer

    ''' <summary>
    ''' The two Nothing checks must run before any lookup, because every balance query uses both the
    ''' resident and the account's ID.
    ''' </summary>
    Private Sub frmSavingsCheckTransfer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If _Resident Is Nothing Then
            Throw New Exception("Resident not set")
        End If
        If _BankAccount Is Nothing Then
            Throw New Exception("Bank Account not set")
        End If
        ' The formatted amount is appended to the label's existing text, so this line should run
        ' only once per form instance.
        lblSplitAmount.Text = lblSplitAmount.Text + " " + modGeneral.MoneyFormat(_CheckAmount)
        ' Each balance is looked up by its type for this one bank account.
        _VoluntaryBalance = _Resident.GetResidentAccountBalance(libLockdown.ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, _BankAccount.BankAccountID)
        _MandatoryBalance = _Resident.GetResidentAccountBalance(libLockdown.ResidentBalanceType.ResidentBalanceTypeEnum.Savings, _BankAccount.BankAccountID)
        _MainBalance = _Resident.GetResidentAccountBalance(libLockdown.ResidentBalanceType.ResidentBalanceTypeEnum.Main, _BankAccount.BankAccountID)
        ' With /, the cap is the balance divided by 100 and can be fractional: a balance of 2550
        ' caps the input at 25.5.
        nmVoluntaryAmt.MaxValue = _VoluntaryBalance / 100
        nmMandatoryAmt.MaxValue = _MandatoryBalance / 100
        nmMainAmt.MaxValue = _MainBalance / 100
        lblAvailableVoluntary.Text = modGeneral.MoneyFormat(_VoluntaryBalance)
        lblAvailableMandatory.Text = modGeneral.MoneyFormat(_MandatoryBalance)
        lblAvailableMain.Text = modGeneral.MoneyFormat(_MainBalance)
        ' The first matching case wins: an exact match to voluntary, then mandatory, then main,
        ' then voluntary plus mandatory, then all three, then the first single balance larger than
        ' the amount. For example, voluntary 300, mandatory 500 and check 800 fills both savings
        ' inputs. If no case matches, the inputs keep their defaults.
        If _CheckAmount = _VoluntaryBalance Then
            nmVoluntaryAmt.Value = _CheckAmount
        ElseIf _CheckAmount = _MandatoryBalance Then
            nmMandatoryAmt.Value = _CheckAmount
        ElseIf _CheckAmount = _MainBalance Then
            nmMainAmt.Value = _CheckAmount
        ElseIf _CheckAmount = (_VoluntaryBalance + _MandatoryBalance) Then
            nmMandatoryAmt.Value = _MandatoryBalance
            nmVoluntaryAmt.Value = _VoluntaryBalance
        ElseIf _CheckAmount = (_VoluntaryBalance + _MandatoryBalance + _MainBalance) Then
            nmMandatoryAmt.Value = _MandatoryBalance
            nmVoluntaryAmt.Value = _VoluntaryBalance
            nmMainAmt.Value = _MainBalance
        ElseIf _CheckAmount < _VoluntaryBalance Then
            nmVoluntaryAmt.Value = _CheckAmount
        ElseIf _CheckAmount < _MandatoryBalance Then
            nmMandatoryAmt.Value = _CheckAmount
        ElseIf _CheckAmount < _MainBalance Then
            nmMainAmt.Value = _CheckAmount
        End If
    End Sub

    Private Function ValidForm() As Boolean
        Dim total As Integer
        ' The split must equal CheckAmount exactly. Over or under by any amount is rejected.
        total = nmVoluntaryAmt.Value + nmMandatoryAmt.Value + nmMainAmt.Value
        If total <> _CheckAmount Then
            MessageBox.Show("The amounts must total up to " + modGeneral.MoneyFormat(_CheckAmount), "Invalid Amounts", MessageBoxButtons.OK)
            Return False
        Else
            Return True
        End If
    End Function
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' On failure ValidForm has already shown its message, and the dialog stays open for
        ' correction.
        If ValidForm() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Cancel tells the caller that no split was accepted.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
