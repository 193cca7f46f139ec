' Moves money between a resident's account and a debit card, in a direction held by
' _TransferToCard. The constructor fixes that direction for the Caldenex library. The load handler
' checks Resident, sets the amount ceiling through SetMaxAmount and, for Caldenex, reads the card
' balance into _CurrentBalance. The toggle button flips the direction and recomputes the ceiling.
' The OK handler picks the transfer call by library and direction, then prints a receipt when a
' transaction number comes back.
Imports libLockdown
Public Class frmBalanceTransfer

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Icon = My.Resources.MoneyIcon

        ' Caldenex cards only take transfers onto the card, so the direction is fixed here and the
        ' toggle button ignores clicks for this library.
        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex Then
            _TransferToCard = True
            cmdTransferType.Appearance.Image = picLeftArrow.Image
        Else
            ' Only the Caldenex path fills this label, so it is hidden for other libraries.
            lblCardBalance.Visible = False
        End If

    End Sub

#End Region


    ''' <summary>
    ''' True moves money onto the card and false moves it off the card; other libraries therefore
    ''' open in the off-card direction.
    ''' </summary>
    Private _TransferToCard As Boolean = False
    ''' <summary>
    ''' Only set for Caldenex; it stays 0 otherwise and feeds the daily-limit check in cmdOK_Click.
    ''' </summary>
    Private _CurrentBalance As Long = 0

    Private Sub frmBalanceTransfer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Cursor.Current = Cursors.WaitCursor

            ' protect form from mondo-death in vs2008 design mode
            If Not Me.DesignMode Then

                If Resident Is Nothing Then
                    MessageBox.Show("A resident was not specified for the savings transfer.")
                    ' Returning after Close keeps SetMaxAmount from running against a missing
                    ' Resident.
                    Close()
                    Return
                End If

            Else
                ' some stuff is invisible by default but designer needs to see it.
                lblSingleSavings.Visible = True
            End If

            SetMaxAmount()

            If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex Then

                ' For Caldenex, WRProperty must hold at least one item, since the card number is
                ' taken from its first entry.
                _CurrentBalance = DebitCardsTokenized.GetCardBalanceLong(WRProperty.Item(0).ItemNumber)

                lblCardBalance.Text = MoneyFormat(_CurrentBalance)
            End If

        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub


    Private Sub SetMaxAmount()
        If _TransferToCard Then
            ' The account balance is divided by 100 for the amount editor, so a stored 12345 gives
            ' a ceiling of 123.45.
            nmAmount.MaxValue = (Resident.GetPrimaryAccountBalance(GlobalSettings.CashDrawer.BankAccountID) / 100)
        Else
            Try
                If Not GlobalSettings.UserOptions.DebitDemoMode Then
                    If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex Then
                        nmAmount.MaxValue = DebitCardsTokenized.GetCardBalance(WRProperty.Item(0).ItemNumber)
                    Else
                        nmAmount.MaxValue = libDebitCards.ModGeneral.GetvirtualCardBalance(GlobalSettings.UserOptions.CreditCardSiteCode, Resident.GUIDRef, GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.TransysaVirtualANI, GlobalSettings.UserOptions.TransysaVirtualAgentNumber, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds)) / 100
                    End If
                Else
                    ' In demo mode no card service is queried, and the resident's primary bank
                    ' account balance stands in as the ceiling.
                    nmAmount.MaxValue = (Resident.GetPrimaryAccountBalance(Resident.PrimaryBankAccountID) / 100)
                End If
            Catch ex As Exception
                EventLogEntry(Me.GetType, ex.Message, libLockdown.EventLogType.Error)
                ' Any lookup failure leaves a ceiling of 0, so the amount is reset below and
                ' cmdOK_Click rejects it as not greater than zero.
                nmAmount.MaxValue = 0
            End Try
        End If

        ' A value above a lowered ceiling is reset to 0 rather than clamped, so the user must
        ' enter it again.
        If nmAmount.Value > nmAmount.MaxValue Then nmAmount.Value = 0

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim viewTranNumber As Long = 0

        Try
            If nmAmount.Value <= 0 Then
                MessageBox.Show("Amount must be greater than zero", "Invalid Amount")
                Return
            End If

            If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex Then
                If _TransferToCard Then
                    Dim result As DialogResult = DialogResult.Yes
                    Dim maxAmount As Integer = GlobalSettings.UserOptions.WRPhysicalCardAmount
                    ' The limit counts money already on the card: with 40 on the card, 70 entered
                    ' and a limit of 100, the sum of 110 triggers the prompt.
                    If (nmAmount.Value + _CurrentBalance) > maxAmount Then
                        result = MessageBox.Show("Transferring this amount will exceed the daily amount currently set at " & MoneyFormat(maxAmount) & ". Would you like to continue this operation?", "Balance Transfer", MessageBoxButtons.YesNo)
                    End If
                    If result = Windows.Forms.DialogResult.Yes Then
                        Try
                            Cursor.Current = Cursors.WaitCursor
                            Resident.MoveMoneyToWorkReleaseCardCaldenex(viewTranNumber, nmAmount.Value, _CurrentBalance)
                        Finally
                            Cursor.Current = Cursors.Default
                        End Try
                    Else
                        Return
                    End If
                Else
                    ' This lands in the outer Catch, which shows it as a save problem and leaves
                    ' the form open.
                    Throw New NotImplementedException("Transferring from card not supported by Caldenex at this time.")
                End If
            Else
                If _TransferToCard Then
                    viewTranNumber = Resident.MoveMoneyToVirtualCard(nmAmount.Value)
                Else
                    viewTranNumber = Resident.MoveMoneyFromVirtualCard(Resident.PrimarySavingsBankAccountID, False, nmAmount.Value)
                End If
            End If

            ' No receipt is printed when the transaction number is 0, but the form still closes.
            If viewTranNumber > 0 Then PrintReceipt(modPrinting.ViewPrintEnum.Print, viewTranNumber, False, False)

            Close()

        Catch ex As Exception
            ' The form stays open after a failure, so the user can correct the amount and try
            ' again.
            MessageBox.Show("There was a problem saving the transfer: " & ex.Message)
        End Try

    End Sub

    Private Sub cmdTransferType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransferType.Click
        ' Under Caldenex the direction stays fixed on the card, so clicks do nothing.
        If GlobalSettings.UserOptions.DebitCardLibrary <> libDebitCards.ModGeneral.DebitLibrary.Caldenex Then
            _TransferToCard = Not _TransferToCard
            If _TransferToCard Then
                cmdTransferType.Appearance.Image = picLeftArrow.Image
            Else
                cmdTransferType.Appearance.Image = picRightArrow.Image
            End If
            SetMaxAmount()
        End If
    End Sub

    ''' <summary>
    ''' Must be assigned before the form loads, or Load shows a message and closes.
    ''' </summary>
    Public Property Resident() As libLockdown.FinancialEntity

    ''' <summary>
    ''' For Caldenex the first item's ItemNumber serves as the card number.
    ''' </summary>
    Public Property WRProperty() As ResidentPropertyList

End Class
