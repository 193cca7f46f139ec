' Shows a form that refunds or forfeits a cleared bond: writing a check for the uncleared balance,
' printing it and a receipt. The Bond property setter must run before the form loads: it checks
' the bond, loads the resident, agency, earlier refunds, bond payments and their funding
' transactions, and fills the payee list. The Load handler then sets up the check control from the
' agency's bank account and shows any earlier refunds in a panel. Saving builds the refund
' transaction and closes the form.
Imports libLockdown
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frmBondRefund
    
    ''' <summary>
    ''' Picks the check type at save time and whether the payee list is shown when the form loads;
    ''' set it before showing the form.
    ''' </summary>
    Public Enum Modes As Integer
        Refund = 0
        Forfeit = 1
    End Enum

    Private _Bond As Transaction
    Private _BondPayments As New TransactionList
    Private _BondPaymentFundingTransactions As New TransactionList
    Private _BondingEntity As FinancialEntity
    Private _BondAgency As FinancialEntity
    Private _PreviousRefunds As New TransactionList

    Private _Mode As Modes
    Public Property Mode() As Modes
        Get
            Return _Mode
        End Get
        Set(ByVal value As Modes)
            _Mode = value
        End Set
    End Property

    Public Property Bond() As Transaction
        Get
            Return _Bond
        End Get
        Set(ByVal value As Transaction)
            _Bond = value
            ' These checks run before any lookup, so a bond that fails them leaves the other lists
            ' empty and the payee combo unfilled.
            If _Bond.Detail Is Nothing Then Throw New Exception("Bond Details must be loaded prior to refund/forfeit")
            If Not _Bond.IsCleared Then Throw New Exception("Only cleared bonds may be refunded.")
            ' A bond counts as fully refunded only when the refunded total equals the cleared
            ' amount exactly.
            If _Bond.Detail.BondRefundAmount = _Bond.ClrAmount Then Throw New Exception("This bond has already been fully refunded.")
            
            'One entitiy is loaded into the collection
            Dim Entities As New FinancialEntityList
            Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Bond.PrimaryEntityID)
            If Entities.Count = 0 Then Throw New Exception("Could not load resident for the specified bond")
            _BondingEntity = Entities(0)

            'Two entities are loaded into the collection
            Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, _Bond.SecEntityID)
            ' The resident stays in the list from the first lookup, so a count still at one means
            ' the agency lookup added nothing, and index 1 is then the agency.
            If Entities.Count = 1 Then Throw New Exception("Could not load agency for bond.")
            _BondAgency = Entities(1)

            Dim PreviousRefundDetailsTransIDs As New TransactionDetailList
            PreviousRefundDetailsTransIDs.DBFind(True, TransactionDetailList.DBFindEnum.ByRefundedBondID, _Bond.TransactionID)
            ' The earlier refunds are found in two steps: details tied to this bond give the
            ' transaction IDs, which then select the refund transactions.
            _PreviousRefunds.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, PreviousRefundDetailsTransIDs.BuildTransactionIDList)

            'Get bond disbursements that deducted money from the bond
            _BondPayments.DBFind(True, TransactionList.DBFindEnum.BondPaymentsForBondIDNoVoids, _Bond.TransactionID)
            _BondPayments.LoadDetailList()
            'Get the usermoney funding for the bond disbursement transactions
            _BondPaymentFundingTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, _BondPayments.BuildParentTransIDList)
            _BondPaymentFundingTransactions.LoadDetailList()

            ' The check starts at what is left unrefunded; for example, a cleared amount of 50000
            ' with 20000 already refunded gives 30000.
            UcCheck1.Amount = _Bond.ClrAmount - _Bond.Detail.BondRefundAmount

            LoadPayeesCombo()
        End Set
    End Property

    Private Sub LoadPreviousRefundsGrid()
        If _Bond Is Nothing Then Throw New Exception("Bond must be loaded prior to previous refund load.")
        If _PreviousRefunds.Count > 0 Then
            TogglePreviousRefundDisplay()
            gridRefunds.DataSource = _PreviousRefunds
            gridRefunds.DataBind()
        End If
    End Sub

    Private Sub LoadPayeesCombo()
        If _Bond Is Nothing Then Throw New Exception("Bond must be loaded prior to payee load.")

        ' Each depositor name is kept once, so several funding transactions from one person give
        ' one payee.
        Dim AlreadyAddedPayees As New ArrayList
        For Each Payment As Transaction In _BondPaymentFundingTransactions
            If Not AlreadyAddedPayees.Contains(Payment.Detail.DepositorName) Then
                AlreadyAddedPayees.Add(Payment.Detail.DepositorName)
            End If
        Next

        ' When some bond payments have no funding transaction, or no depositor name was found, the
        ' resident's pay-to name is added; for example, three payments with two funding
        ' transactions add it. This ensures the list is never empty, so index 0 below exists.
        If _BondPayments.Count <> _BondPaymentFundingTransactions.Count OrElse AlreadyAddedPayees.Count = 0 Then
            AlreadyAddedPayees.Add(_BondingEntity.CheckPayTo)
        End If
        AlreadyAddedPayees.Sort()

        For Each Payee As String In AlreadyAddedPayees
            Dim ComboItem As New Infragistics.Win.ValueListItem
            ComboItem.DisplayText = Payee
            ComboItem.DataValue = Payee
            cmbPayees.Items.Add(ComboItem)
        Next
        cmbPayees.SelectedIndex = 0
    End Sub

    Private Sub cmbPayees_SelectionChanged(sender As Object, e As EventArgs) Handles cmbPayees.SelectionChanged
        ' Copies the chosen payee onto the check, so the check's payee follows the combo.
        UcCheck1.PayTo = cmbPayees.SelectedItem.DataValue
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim RefundType As Transaction.CheckTypes
        Select Case _Mode
            Case Modes.Forfeit
                RefundType = Transaction.CheckTypes.BondForfeiture
            Case Modes.Refund
                RefundType = Transaction.CheckTypes.BondRefund
            Case Else
                Throw New Exception("Invalid Bond Refund Mode")
        End Select
        Dim RefundTransactionID As Long
        ' RefundTransactionID is passed into RefundBond and then used to print both the check and
        ' the receipt.
        Dim CheckAmount As Long = Bond.RefundBond(UcCheck1.Amount, UcCheck1.Comment, RefundType, UcCheck1.PayTo, _
                                                  RefundTransactionID, UcCheck1.CheckNumber)

        If UcCheck1.PrintCheck Then
            Try
                modPrinting.PrintCheck(modPrinting.ViewPrintEnum.Print, RefundTransactionID, _
                                       GlobalSettings.UserOptions.PrintDuplicateCheck, UcCheck1.PrintAddress, UcCheck1.PrintAccountInfo)
            Catch Notgoingtostopexecution As Exception
                MsgBox("Check " & UcCheck1.CheckNumber & " failed to print.", MsgBoxStyle.Exclamation, "Lockdown")
            End Try
        End If

        modPrinting.PrintReceipt(modPrinting.ViewPrintEnum.Print, RefundTransactionID, True, False)
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmBondRefund_Load(sender As Object, e As EventArgs) Handles Me.Load
        If _Bond Is Nothing Then Throw New Exception("Bond must be loaded prior to Refund/Forfeit screen load")

        ' The next check number is one past the last one used on the agency's primary account, for
        ' example 1042 after 1041.
        UcCheck1.CheckNumber = GlobalSettings.UserOptions.CheckNumberLast(_BondAgency.PrimaryBankAccountID) + 1
        UcCheck1.BankAccount = GlobalSettings.BankAccountsAll.Find(libLockdown.BankAccountList.FindEnum.ByID, _BondAgency.PrimaryBankAccountID)
        UcCheck1.PrintCheck = GlobalSettings.UserOptions.CheckPrintDefault Or GlobalSettings.UserOptions.PrintCheckByDefault
        UcCheck1.Start()
        UcCheck1.IsBondRefund = True

        Select Case Mode
            Case Modes.Forfeit
                'No payee combo list and no payee text associated with check
                cmbPayees.Visible = False
                lblPayee.Visible = False
                ' This runs after the Bond setter picked a payee, so forfeiture checks end up with
                ' a blank payee.
                UcCheck1.PayTo = ""
            Case Modes.Refund
                cmbPayees.Visible = True
        End Select

        ' The earlier-refunds panel opens only when there are earlier refunds, and it disables the
        ' rest of the form until OK is clicked.
        LoadPreviousRefundsGrid()
    End Sub

    Private Sub cmdPreviousRefundOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreviousRefundOK.Click
        TogglePreviousRefundDisplay()
    End Sub
    
    Private Sub TogglePreviousRefundDisplay()
        If Not Panel1.Visible Then
            Panel1.Visible = True
            Panel1.BringToFront()
        Else
            Panel1.Visible = False
        End If

        'Disable all buttons and drawers so form can't be interacted with while previous refund dialog box is modal
        For Each oControl As Control In Controls
            ' Each control's Enabled state is flipped rather than set, so opening and then closing
            ' the panel with two calls puts the controls back as they were.
            If Not oControl Is Panel1 Then oControl.Enabled = Not oControl.Enabled
        Next
    End Sub

End Class
