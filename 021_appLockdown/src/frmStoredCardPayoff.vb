' Charges a resident's stored credit card to pay down a bond. The caller must set _BondTransaction
' and _Resident before the form is shown, because Load reads both. Load fills the card combo,
' defaults the amount to the full owed balance and shows the fee and total. The amount field's
' Enter and Leave handlers keep _Amount in step and refuse overpayment. OK re-validates, prints
' the agreement, requires a signature, authorizes the charge, then records the bond payment
' against the processor transaction it finds.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmStoredCardPayoff
    ''' <summary>
    ''' Read by Load, the amount handlers and OK to get the owed balance that caps every payment.
    ''' </summary>
    Public _BondTransaction As Transaction
    Public _Resident As FinancialEntity
    ''' <summary>
    ''' Filled by LoadStoredCards; each element is also the DataValue of one combo item.
    ''' </summary>
    Private _PaymentMethods() As libLockdown.CCService.WSPaymentMethod2
    Private _SelectedMethod As New libLockdown.CCService.WSPaymentMethod2
    ''' <summary>
    ''' Payment applied to the bond, excluding the convenience fee; set to the owed amount on Load
    ''' and from the amount field on Enter and Leave.
    ''' </summary>
    Private _Amount As Integer

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim SignForm As New frmCCSignform
        Dim Transactions As New libLockdown.TransactionList
        Dim Fee As Integer
        Dim TotalCharge As Integer
        Dim CCResult As Integer
        Dim CCProcessor As Integer
        Dim CardRef As String
        Dim AuthNo As String
        Dim ValidationCode As String
        Dim Result As DialogResult
        Dim SendReceipt As Boolean
        Dim PaymentTicket As Guid = Nothing
        Dim GiftCardFund As libLockdown.FinancialEntity
        Dim ReportAddress As String = ""
        Dim ReportZip As String = ""

        CCResult = 4                'assume problem card processing gateway connection

        If IsNothing(cmbStoredCC.SelectedItem) Then
            MsgBox("You must select a stored card to use.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If _Amount < 1 Then
            MsgBox("You must enter a valid amount to charge.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The balance is read again here, so an amount accepted earlier is still rejected if the
        ' owed amount is now lower; for example, owed 500 and _Amount 600 stops here.
        If _Amount > (_BondTransaction.GetBondOwedAmount) Then
            MsgBox("You can not over pay a bond.  The maximum you will be able to charge is " & MoneyFormat((_BondTransaction.GetBondOwedAmount)) & ".", MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            ' The DataValue is the WSPaymentMethod2 that LoadStoredCards attached to the item.
            _SelectedMethod = cmbStoredCC.SelectedItem.DataValue
        End If

        If _Amount > 0 Then
            If Not IsNothing(_SelectedMethod) Then
                ' The fee is computed on the bond amount alone and added on top, so the card is
                ' charged _Amount plus Fee while only _Amount reaches the bond.
                Fee = libLockdown.CreditCard.GetConvenienceFee(_Amount)
                TotalCharge = _Amount + Fee
                ' The address is built only when Address1 has text; with Address1 "1 Main", an
                ' empty Address2 and City/State/ZIP "Town", "ST", "12345" it becomes "1 Main", a
                ' line break, then "Town, ST 12345". The ZIP is kept either way.
                If _SelectedMethod.Address1.Length > 0 Then
                    ReportAddress = _SelectedMethod.Address1 & vbCrLf
                    If _SelectedMethod.Address2.Length > 0 Then
                        ReportAddress = ReportAddress & _SelectedMethod.Address2 & vbCrLf
                    End If
                    ReportAddress = ReportAddress & _SelectedMethod.City & ", " & _SelectedMethod.State & " " & _SelectedMethod.ZIP
                End If
                ReportZip = _SelectedMethod.ZIP

                'print credit card receipt report.
                RunCreditAgreementReport(ViewPrintEnum.Print, _Resident, _Amount, Fee, "", ReportAddress)

                ' The card is charged only if the signature dialog returns OK; any other result
                ' leaves the form open with nothing charged.
                Result = SignForm.ShowDialog
                If Result = Windows.Forms.DialogResult.OK Then
                    If GlobalSettings.UserOptions.GiftCardEntityID = 0 Then
                        ' This throw is outside the Try below, so it leaves the click handler
                        ' rather than reaching the processing-error message.
                        Throw New Exception("There is no gift card fund selected.  Set a gift card fund before processing credit card transactions.")
                    Else
                        GiftCardFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.GiftCardEntityID)
                    End If

                    ' The stored card's ticket is what the authorization uses to identify the
                    ' card.
                    PaymentTicket = _SelectedMethod.PaymentTicket
                    Try
                        ' Amount, fee and total are passed separately. CCProcessor starts unset
                        ' here and is the value the success branch uses to find the recorded
                        ' transaction.
                        CCResult = libLockdown.CreditCard.CCAuthorizeWSPhone(GlobalSettings.UserOptions.CreditCardDemoMode, _Resident, _Resident.Name, _Amount, Fee, TotalCharge, CardRef, AuthNo, _SelectedMethod.ZIP, ValidationCode, PaymentTicket, GiftCardFund, True, CCProcessor, ReportAddress, ReportZip, "Stored Card Bond Payment GC#:", libLockdown.CCService.SourceTypes.EmbeddedLockdown)

                        ' Codes used here: 1 success, 2 declined, 0, 3 and 4 connection or
                        ' purchase problems; anything else gets the generic message.
                        Select Case CCResult
                            Case 3, 4, 0        'problems connecting or purchasing
                                MsgBox("Problem attempting the transaction.  Please contact customer support with the contents of this message." & vbCrLf & vbCrLf & ValidationCode)
                            Case 1          'success
                                ' The first transaction whose processor reference matches
                                ' CCProcessor becomes the source transaction for the bond payment.
                                Transactions.DBFind(True, libLockdown.TransactionList.DBFindEnum.fnProcessorReference, CCProcessor)
                                If Not IsNothing(Transactions) Then
                                    If Transactions.Count > 0 Then
                                        Try
                                            ' Only _Amount is applied, so the fee never reduces
                                            ' the bond balance; funds are tied to the resident's
                                            ' primary bank account.
                                            Transaction.BondPayment(_BondTransaction, Transactions.Item(0), _Amount, "Bond Payment with stored Credit Card.", Date.Now, Date.Now, _Resident.PrimaryBankAccountID, "")

                                            Result = MsgBox("The payment has been applied toward the bond.", MsgBoxStyle.OkOnly)
                                            ' The form closes with OK only after the user
                                            ' acknowledges the message.
                                            If Result = Windows.Forms.DialogResult.OK Then
                                                DialogResult = Windows.Forms.DialogResult.OK
                                                Me.Close()
                                            End If
                                        Catch ex As Exception
                                            ' At this point the charge has already gone through,
                                            ' so the operator is told to apply the funds manually,
                                            ' and the form closes as Cancel.
                                            MsgBoxLog("Bond Payment Error", ErrorMsgType.ErrorMsg, "There has been a problem processing the bond payment.  The card has already been charged.  Attempt to manually apply the funds toward the bond, if you are unable to then call Technical Support.", ex.Message)
                                            DialogResult = Windows.Forms.DialogResult.Cancel
                                            Me.Close()
                                        End Try
                                    End If
                                End If
                            Case 2              'credit card transaction failure
                                MsgBox("The transaction has been declined.  Please contact your bank or the card issuer for more information." & vbCrLf & vbCrLf & ValidationCode)
                            Case Else       'problem connecting to gateway or user cancel.
                                MsgBox("Problem attempting the transaction.  If the problem continues, please contact customer support." & vbCrLf & vbCrLf & ValidationCode)
                        End Select
                    Catch ex As Exception
                        ' Catches failures from the authorization and from the result handling not
                        ' caught above; ex.ToString keeps the stack trace in the log.
                        MsgBoxLog("Credit Card Processing Error", ErrorMsgType.ErrorMsg, "There has been a problem processing the credit card.  Please check your internet connection.  If the problem persists contact Technical Support.", ex.ToString)
                        DialogResult = Windows.Forms.DialogResult.Cancel
                        Me.Close()
                    End Try
                End If
            Else
                MsgBox("You need to select a payment method before continuing.")
            End If
        Else
            MsgBox("You can not charge an amount of 0 or less.")
        End If
    End Sub

    Private Sub frmStoredCardPayoff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BringToFront()

        lblPrompt.Text = "Please enter the amount you wish you pay on the bond and select the desired payment method from the drop down."

        ' On an error LoadStoredCards closes the form, but the rest of Load still runs and fills
        ' the labels.
        LoadStoredCards()

        ' The amount defaults to the full owed balance; with an owed amount of 200 and a fee f,
        ' the labels show 200, f and 200 + f.
        _Amount = _BondTransaction.GetBondOwedAmount

        'amount to pay transfer
        Dim Fee As Integer = libLockdown.CreditCard.GetConvenienceFee(_Amount)

        nmBondPaymentAmount.Text = MoneyFormat(_Amount)
        lblAmount.Text = MoneyFormat(_Amount)
        lblFeeAmount.Text = MoneyFormat(Fee)
        lblTotalAmount.Text = MoneyFormat(_Amount + Fee)
    End Sub
    Private Sub LoadStoredCards()
        Dim Item As Infragistics.Win.ValueListItem

        ' Cleared first so a reload does not duplicate the entries.
        cmbStoredCC.Items.Clear()
        Try
            _PaymentMethods = libLockdown.CreditCard.GetStoredPaymentMethods(_Resident)
            If Not IsNothing(_PaymentMethods) Then
                For Each Method As libLockdown.CCService.WSPaymentMethod2 In _PaymentMethods
                    Item = New Infragistics.Win.ValueListItem
                    ' The text shows only the card type and masked number; the full method object
                    ' travels in DataValue.
                    Item.DisplayText = Method.CardType & " " & Method.MaskedAccount
                    Item.DataValue = Method
                    cmbStoredCC.Items.Add(Item)
                Next
            End If
        Catch ex As Exception
            MsgBoxLog("Payment Method Error", ErrorMsgType.ErrorMsg, "There has been a problem accessing the stored credit cards for this inmate.  Check your internet connection.  If the problem persists contact Technical support.", ex.Message)
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes fee and total whenever focus leaves the amount field, which keeps the labels
    ''' matching what OK will charge.
    ''' </summary>
    Private Sub nmBondPaymentAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmBondPaymentAmount.Leave
        Dim Fee As Integer = 0
        Dim TotalAmount As Integer = 0
        Dim PaymentAmount As Integer = 0

        PaymentAmount = nmBondPaymentAmount.Value

        'check to make sure the amount is allowed.
        If (_BondTransaction.GetBondOwedAmount - PaymentAmount) < 0 Then
            MsgBox("You can not over pay a bond.  The maximum you will be able to charge is " & MoneyFormat((_BondTransaction.GetBondOwedAmount)) & ".", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Fee = libLockdown.CreditCard.GetConvenienceFee(PaymentAmount)
        TotalAmount = PaymentAmount + Fee
        lblAmount.Text = MoneyFormat(PaymentAmount)
        lblFeeAmount.Text = MoneyFormat(Fee)
        lblTotalAmount.Text = MoneyFormat(TotalAmount)

        _Amount = PaymentAmount
        ' Writes the accepted amount back into the field.
        nmBondPaymentAmount.Value = _Amount
    End Sub

    Private Sub nmBondPaymentAmount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmBondPaymentAmount.Enter
        ' Captures the value already in the field when it gains focus, so _Amount matches the
        ' display even if the user leaves without editing.
        _Amount = nmBondPaymentAmount.Value
    End Sub
End Class
