' A dialog that moves money between a resident's cash balance and one of up to three savings
' balances, then prints a receipt. The Resident setter must run before the form loads. It picks
' the bank account that every savings lookup and transfer uses: the resident's primary savings
' account if one exists, otherwise the cash drawer's account. Loading fills the savings type list.
' Each type change or direction toggle recomputes the allowed maximum amount. OK posts the
' transfer in the current direction and closes the form.
Imports libLockdown

Public Class frmSavingsTransfer
    Private _Resident As FinancialEntity
    Private SavingsBankAccountID As Integer
    ''' <summary>
    ''' True means money goes from the cash drawer balance into savings. It starts True and is
    ''' flipped only by cmdTransferType_Click.
    ''' </summary>
    Private _TransferToSavings As Boolean = True


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.MoneyIcon
    End Sub

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
            ' An ID of zero or below means no primary savings account, so the split link stays
            ' hidden.
            If _Resident.PrimarySavingsBankAccountID > 0 Then
                SavingsBankAccountID = _Resident.PrimarySavingsBankAccountID
                ' The split link appears only when the savings account already holds a positive
                ' primary balance.
                If _Resident.GetPrimaryAccountBalance(SavingsBankAccountID) > 0 Then
                    lblSplitSavingsDraw.Visible = True
                End If
            Else
                'funds will be either taken or given from/to the cash drawer
                SavingsBankAccountID = GlobalSettings.CashDrawer.BankAccountID
            End If
        End Set
    End Property


    Private Sub frmSavingsTransfer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            ' Without a resident no balances can be read, so the form closes before anything
            ' loads.
            If _Resident Is Nothing Then
                MessageBox.Show("A resident was not specified for the savings transfer.")
                Me.Close()
                Return
            End If

            Call LoadSavingsTypes()
            ' With one or no type, a plain label replaces the dropdown.
            If cmbSavingsType.Items.Count > 1 Then
                cmbSavingsType.Visible = True
                lblSingleSavings.Visible = False
            Else
                lblSingleSavings.Visible = True
                cmbSavingsType.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Mandatory savings counts as enabled only when both the global option and the resident's own
    ''' flag are on.
    ''' </summary>
    Private Function MandatorySavingsEnabled() As Boolean
        Return GlobalSettings.UserOptions.SavingsAccountsEnabled() AndAlso Resident.SavingsEnabled
    End Function

    Private Sub LoadSavingsTypes()
        cmbSavingsType.Items.Clear()

        ' A type is listed when enabled or when it still holds a positive balance, so money left
        ' in a disabled type can still be withdrawn. Items are added in the order mandatory,
        ' voluntary, medical.
        If MandatorySavingsEnabled() OrElse Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, SavingsBankAccountID) > 0 Then
            Dim item As New Infragistics.Win.ValueListItem
            item.DisplayText = "Mandatory Savings"
            item.DataValue = ResidentBalanceType.ResidentBalanceTypeEnum.Savings
            cmbSavingsType.Items.Add(item)
        End If

        If GlobalSettings.UserOptions.VoluntarySavingsEnabled() OrElse Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, SavingsBankAccountID) > 0 Then
            Dim item As New Infragistics.Win.ValueListItem
            item.DisplayText = "Voluntary Savings"
            item.DataValue = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary
            cmbSavingsType.Items.Add(item)
        End If

        If GlobalSettings.UserOptions.MedicalSavingsEnabled() OrElse Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, SavingsBankAccountID) > 0 Then
            Dim item As New Infragistics.Win.ValueListItem
            item.DisplayText = "Medical Savings"
            item.DataValue = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical
            cmbSavingsType.Items.Add(item)
        End If

        If cmbSavingsType.Items.Count > 0 Then
            ' The first listed type becomes the initial selection.
            cmbSavingsType.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmbSavingsType_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSavingsType.SelectionChanged
        ' A type listed only because of a leftover balance allows withdrawal only. The direction
        ' button is disabled, and if the direction is currently into savings, the click handler
        ' flips it.
        If (cmbSavingsType.SelectedItem.DataValue = ResidentBalanceType.ResidentBalanceTypeEnum.Savings And Not MandatorySavingsEnabled) OrElse _
                (cmbSavingsType.SelectedItem.DataValue = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary And Not GlobalSettings.UserOptions.VoluntarySavingsEnabled) OrElse _
                (cmbSavingsType.SelectedItem.DataValue = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical And Not GlobalSettings.UserOptions.MedicalSavingsEnabled) Then
            cmdTransferType.Enabled = False
            If _TransferToSavings Then
                cmdTransferType_Click(Nothing, Nothing)
            End If
        Else
            cmdTransferType.Enabled = True
        End If
        ' This runs even after a flip, which already called it, so the maximum always matches the
        ' final direction and type.
        Call SetMaxAmount()
    End Sub

    Private Sub SetMaxAmount()
        If _TransferToSavings Then
            ' Balances are divided by 100 for the amount editor, for example 12345 becomes 123.45.
            ' Into savings, the limit is the resident's cash drawer balance. Out of savings, it is
            ' the selected type's balance in the savings account.
            nmAmount.MaxValue = _Resident.GetPrimaryAccountBalance(GlobalSettings.CashDrawer.BankAccountID) / 100
        Else
            nmAmount.MaxValue = _Resident.GetResidentAccountBalance(cmbSavingsType.SelectedItem.DataValue, SavingsBankAccountID) / 100
        End If
        ' An amount above the new maximum is reset to zero, not clamped.
        If nmAmount.Value > nmAmount.MaxValue Then
            nmAmount.Value = 0
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            If nmAmount.Value <= 0 Then
                MessageBox.Show("Amount must be greater than zero", "Invalid Amount")
                Return

            End If

            Dim ReceiptID As Long
            If _TransferToSavings Then
                ' The direction chooses which account is passed: the cash drawer for deposits,
                ' SavingsBankAccountID for withdrawals. Both calls carry the selected savings
                ' type.
                ReceiptID = _Resident.TransferToSavings(GlobalSettings.Database, Nothing, nmAmount.Value, "Manual transfer to savings", True, Date.Now, Date.Now, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, False, cmbSavingsType.SelectedItem.DataValue)
            Else
                ReceiptID = _Resident.TransferFromSavings(GlobalSettings.Database, Nothing, nmAmount.Value, "Manual transfer from savings", Date.Now, Date.Now, "", 0, 0, SavingsBankAccountID, cmbSavingsType.SelectedItem.DataValue)
            End If

            ' A failure in the transfer or the printing shows the message below and leaves the
            ' form open.
            PrintReceipt(ViewPrintEnum.Print, ReceiptID, False, False)

            Me.Close()
        Catch ex As Exception
            MessageBox.Show("There was a problem saving the transfer: " & ex.Message)
        End Try
    End Sub

    Private Sub cmdTransferType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransferType.Click
        _TransferToSavings = Not _TransferToSavings

        If _TransferToSavings Then
            ' The right arrow marks transfers into savings, the left arrow transfers out.
            cmdTransferType.Appearance.Image = picRightArrow.Image
        Else
            cmdTransferType.Appearance.Image = picLeftArrow.Image
        End If
        Call SetMaxAmount()
    End Sub

    Private Sub lblSplitSavingsDraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSplitSavingsDraw.Click
        Dim SavingsSplit As New frmSavingsSplit

        ' The balance is checked again at click time, and the whole balance is offered for
        ' splitting.
        If _Resident.GetPrimaryAccountBalance(SavingsBankAccountID) > 0 Then
            SavingsSplit.SplitAmount = _Resident.GetPrimaryAccountBalance(SavingsBankAccountID)
            SavingsSplit.Resident = Resident
            SavingsSplit.Comment = "Manual savings draw split."
            SavingsSplit.ShowDialog()
        End If
        SavingsSplit.Dispose()
    End Sub
End Class
