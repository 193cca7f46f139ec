' Receives money into the selected account and saves it as a receipt with a receipt printout.
' Callers set the properties before showing the form, because Load reads StartKioskEntry and
' PrimaryEntity to decide whether to open a kiosk session. While the session is open, a 500 ms
' timer refreshes the amount from the account's pending cash loads. SaveForm checks the form, then
' takes one of three paths: receive-and-bill, ACH, or cash. The ACH and cash paths run inside one
' database transaction that also marks the kiosk loads processed and links any pre-booking.
' FormClosed stops the timer and ends the kiosk session.
Imports libLockdown

''' <summary>
''' Receive Money: money paid into an account (cash, check, money order, credit card, ACH), as a
''' deposit, as a bond payment, or received and billed to a fund at once.
''' </summary>
Public Class frmAdd
    Inherits frmTransactionEntry

    Public Enum PaymentTasks
        Deposit
        Bond
    End Enum

    ''' <summary>
    ''' Passed unchanged to both ACHReceipt and CashReceipt, so it stays Nothing unless a caller
    ''' sets it.
    ''' </summary>
    Private _PayOffBillIDs As Long()
    Private _DisableCashDrawerFee As Boolean = False
    Private _DisableHoldFunds As Boolean = False
    ''' <summary>
    ''' Read only in Load, so setting it after the form is shown has no effect.
    ''' </summary>
    Private _StartKioskEntry As Boolean = False
    Private _PaymentTask As PaymentTasks = PaymentTasks.Deposit
    Private _TransactionPreBooking As PreBooking
    ''' <summary>
    ''' A kiosk entry's session on the booking kiosk service (001): the cash its acceptors take for
    ''' the account, saved by the service as pending cash loads, is polled into the amount.
    ''' </summary>
    Private _Kiosk As BookingKiosk.Communication
    ''' <summary>
    ''' Starts empty, so a save with no kiosk session finds no loads to mark. Each tick that reports
    ''' new credit replaces it, and SaveForm marks whichever list was loaded last.
    ''' </summary>
    Private _KioskLoads As New PendingCashLoadList
    ''' <summary>
    ''' Started only after EnableKiosk succeeds, so the Tick handler can rely on _Kiosk being set.
    ''' </summary>
    Private WithEvents _KioskPoll As New Timer With {.Interval = 500}

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.MoneyIcon

    End Sub

#Region " Properties "

    Public Property ShowDepositorEntry() As Boolean
        Get
            Return UcAdd1.ShowDepositorEntry
        End Get
        Set(ByVal Value As Boolean)
            UcAdd1.ShowDepositorEntry = Value
        End Set
    End Property

    ''' <summary>The bills (or bonds) the money pays off first.</summary>
    Public Property PayOffBillIDs() As Long()
        Get
            Return _PayOffBillIDs
        End Get
        Set(ByVal Value As Long())
            _PayOffBillIDs = Value
        End Set
    End Property

    Public Property DisableCashDrawerFee() As Boolean
        Get
            Return _DisableCashDrawerFee
        End Get
        Set(ByVal Value As Boolean)
            _DisableCashDrawerFee = Value
        End Set
    End Property

    Public Property DisableHoldFunds() As Boolean
        Get
            Return _DisableHoldFunds
        End Get
        Set(ByVal Value As Boolean)
            _DisableHoldFunds = Value
            ' Hides the hold-funds option whenever holding is disabled.
            UcAdd1.ShowHoldFunds = Not Value
        End Set
    End Property

    ''' <summary>The money is counted by the kiosk's acceptor, not typed.</summary>
    Public Property StartKioskEntry() As Boolean
        Get
            Return _StartKioskEntry
        End Get
        Set(ByVal Value As Boolean)
            _StartKioskEntry = Value
        End Set
    End Property

    Public Property PaymentTask() As PaymentTasks
        Get
            Return _PaymentTask
        End Get
        Set(ByVal Value As PaymentTasks)
            _PaymentTask = Value
            ' Only Bond changes the title, so setting Deposit afterwards leaves "Bond Payment" in
            ' place.
            If Value = PaymentTasks.Bond Then Me.Text = "Bond Payment"
        End Set
    End Property

    ''' <summary>The pre-booking the receipt is recorded on, if any.</summary>
    Public Property TransactionPreBooking() As PreBooking
        Get
            Return _TransactionPreBooking
        End Get
        Set(ByVal Value As PreBooking)
            _TransactionPreBooking = Value
        End Set
    End Property

    Public Property ReceiveAndBill() As Boolean
        Get
            Return UcAdd1.ReceiveAndBill
        End Get
        Set(ByVal Value As Boolean)
            UcAdd1.ReceiveAndBill = Value
            If Value Then Me.Text = "Receive And Bill"
        End Set
    End Property

    Public Property AllowManualMoneyInput() As Boolean
        Get
            Return UcAdd1.AllowManualMoneyInput
        End Get
        Set(ByVal Value As Boolean)
            UcAdd1.AllowManualMoneyInput = Value
        End Set
    End Property

#End Region

#Region " Overrides "

    ''' <summary>
    ''' Recent receipts are loaded only for an account that already has an ID. Any exception here is
    ''' swallowed, so a lookup failure leaves the previous display in place.
    ''' </summary>
    Protected Overrides Sub AfterNewInmate(ByVal Committed As Boolean)
        Try
            UcAdd1.Entity = PrimaryEntity
            If PrimaryEntity IsNot Nothing AndAlso PrimaryEntity.EntityID > 0 Then
                Dim recent As New TransactionList
                recent.DBFind(True, TransactionList.DBFindEnum.EntityMoneyReceipts, PrimaryEntity.EntityID)
                UcInmateStatus1.DisplayTransaction = recent
            End If
            If Committed Then UcAdd1.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order: account, then bank account for ACH, then the amount control's own
    ''' rules. The first failure shows its message and stops.
    ''' </summary>
    Protected Overrides Function ValidForm() As Boolean
        If PrimaryEntity Is Nothing OrElse PrimaryEntity.EntityID < 1 Then
            MsgBox("Please select an account.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "No Account Selected")
            Return False
        End If
        If UcAdd1.Type = Transaction.AddTypeEnum.ACH AndAlso _BankAccount Is Nothing Then
            MessageBox.Show("Please select a bank account. ", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return UcAdd1.ValidForm()
    End Function

    ''' <summary>
    ''' The amount control is reset before the base form, and errors from either are ignored.
    ''' </summary>
    Protected Overrides Sub ResetForm()
        Try
            UcAdd1.ResetForm()
            MyBase.ResetForm()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns False if validation fails, if saving fails (after logging a message), or if anything
    ''' later throws. It returns True only after the receipt is printed and the form is reset.
    ''' </summary>
    Protected Overrides Function SaveForm() As Boolean
        Dim TransactionID As Long

        Try
            If Not ValidForm() Then Return False

            Try
                ' This path runs outside JoinTransaction and skips the kiosk-load and pre-booking
                ' steps below.
                If UcAdd1.ReceiveAndBill Then
                    TransactionID = PrimaryEntity.ReceiveAndBill(UcAdd1.Amount, UcAdd1.Comment, UcAdd1.Type, 0, Nothing, UcAdd1.Number, UcAdd1.Depositor, UcAdd1.DepositorAddress, UcAdd1.SelectedFund, Date.Now, Date.Now)
                Else
                    Dim BondPayment As FinancialEntity.BondPaymentActivity = If(_PaymentTask = PaymentTasks.Bond, FinancialEntity.BondPaymentActivity.PayingBonds, FinancialEntity.BondPaymentActivity.NotPayingBonds)
                    ' No hold means zero days. For example, HoldFunds False with HoldDays 5 passes
                    ' 0.
                    Dim HoldDays As Integer = If(UcAdd1.HoldFunds, UcAdd1.HoldDays, 0)

                    ' The receipt, the processed kiosk loads and the pre-booking link commit
                    ' together or roll back together.
                    GlobalSettings.Database.JoinTransaction()
                    Try
                        If UcAdd1.Type = Transaction.AddTypeEnum.ACH Then
                            ' ACH money is received on the ACH path, as the group receipt does.
                            TransactionID = PrimaryEntity.ACHReceipt(GlobalSettings.Database, Nothing, _BankAccount.BankAccountID, UcAdd1.Amount, UcAdd1.Comment,
                                                                     Date.Now, Date.Now, _PayOffBillIDs, "", "", True)
                        Else
                            ' The kiosk's cash drawer is passed only while a kiosk session is
                            ' open, and 0 otherwise. The cash-drawer fee is charged unless
                            ' DisableCashDrawerFee is set.
                            TransactionID = PrimaryEntity.CashReceipt(GlobalSettings.Database, Nothing, UcAdd1.Amount, UcAdd1.Comment, UcAdd1.Type, Date.Now, Date.Now,
                                                                      "", 0, 0, UcAdd1.IgnoreDebt, _PayOffBillIDs, "", If(_Kiosk Is Nothing, 0, GlobalSettings.UserOptions.KioskCashDrawer), Nothing,
                                                                      UcAdd1.Number, True, False, UcAdd1.Depositor, UcAdd1.DepositorAddress,
                                                                      Not _DisableCashDrawerFee, 0, False, UcAdd1.HoldFunds, HoldDays,
                                                                      "", False, False, BondPayment)
                        End If

                        ' The kiosk's cash is in the receipt: its pending loads are processed.
                        For Each CashLoad As PendingCashLoad In _KioskLoads
                            CashLoad.Processed = True
                            CashLoad.DBUpdate(Nothing)
                        Next
                        ' A receipt that returned no positive ID is not linked to the pre-booking.
                        If _TransactionPreBooking IsNot Nothing AndAlso TransactionID > 0 Then
                            ' The receipt is recorded on the pre-booking, which is saved first when new.
                            If _TransactionPreBooking.PreBookingID < 1 Then _TransactionPreBooking.DBNew(Nothing)
                            Dim pbd As New PreBookingDetail
                            pbd.TransactionID = TransactionID
                            pbd.PreBookingID = _TransactionPreBooking.PreBookingID
                            pbd.DBNew(Nothing)
                        End If
                        GlobalSettings.Database.CommitTransaction()
                    Catch
                        GlobalSettings.Database.RollbackTransaction()
                        ' Rethrowing sends the error to the outer handler, which shows the message
                        ' and returns False.
                        Throw
                    End Try
                End If
            Catch ex As Exception
                ' GetBaseException reaches the innermost exception, so a ZeroBookingIDException
                ' wrapped by the data layer still gets its own message.
                If TypeOf ex.GetBaseException Is ZeroBookingIDException Then
                    MsgBoxLog("Error Saving Transaction", ErrorMsgType.ErrorMsg, "The resident mentioned below has an invalid BookingID." & vbCrLf & vbCrLf & "You, or a Lockdown Administrator, need to correct the BookingID in either your LANDAVEL or on the resident's account page.", ex.Message)
                Else
                    MsgBoxLog("Error Saving Transaction", ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
                End If
                Return False
            End Try

            ' The receipt prints only when a transaction ID came back.
            If TransactionID > 0 Then PrintReceipt(ViewPrintEnum.Print, TransactionID, UcAdd1.WindowReceipt, False)

            ResetForm()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Opens the main window's fix screen for Add transactions.
    ''' </summary>
    Protected Overrides Function ShowFix() As Boolean
        TFGlobals.MainForm.ShowFixScreen(Transaction.TransactionType.Add)
        Return True
    End Function

    ''' <summary>
    ''' The account finder gets focus while it is enabled. Otherwise the amount entry does.
    ''' </summary>
    Protected Overrides Function StartFocus() As Boolean
        If UcInmateFindDropdown1.Enabled Then
            UcInmateFindDropdown1.Focus()
        Else
            UcAdd1.Focus()
        End If
        Return True
    End Function

#End Region

    Private Sub frmAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, where GlobalSettings and the kiosk are not available.
        If Me.DesignMode Then Exit Sub
        UcAdd1.SetDefaultComment()
        UcAdd1.CashDrawer = GlobalSettings.CashDrawer
        UcAdd1.ShowWindowReceiptOption = GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt
        ' A kiosk session needs the account already chosen when the form loads.
        If _StartKioskEntry AndAlso PrimaryEntity IsNot Nothing Then
            ' The kiosk takes cash only, into its own cash drawer.
            UcAdd1.Type = Transaction.AddTypeEnum.Cash
            UcAdd1.Disable_cmbType = True
            Try
                _Kiosk = New BookingKiosk.Communication
                ' The account ID is sent as text, together with the display name.
                _Kiosk.EnableKiosk(CStr(PrimaryEntity.EntityID), PrimaryEntity.DisplayName, 0)
                _KioskPoll.Start()
            Catch ex As Exception
                ' With _Kiosk cleared, the form behaves as a normal entry: the timer never starts,
                ' the save passes cash drawer 0, and FormClosed skips the kiosk steps.
                _Kiosk = Nothing
                MsgBox("The booking kiosk did not answer: " & ex.Message, MsgBoxStyle.Exclamation, "Kiosk Entry")
            End Try
        End If
    End Sub

    ''' <summary>On the service's signal of new credit, the account's unprocessed loads at this station make the amount.</summary>
    Private Sub _KioskPoll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _KioskPoll.Tick
        ' Without a new-credit signal, the amount keeps its last value.
        If Not _Kiosk.IsNewCredit Then Exit Sub
        _KioskLoads = New PendingCashLoadList
        _KioskLoads.DBFind(PendingCashLoadList.DBFindEnum.UnprocessedByEntityIDAndStationID, PrimaryEntity.EntityID, GlobalSettings.Station.StationID)
        ' The cents of all loads are summed and replace the amount rather than add to it. For
        ' example, Qty25Cent 3 and Qty5 1 give 75 + 500 = 575 cents. Qty100Cent and Qty1 are both
        ' weighted 100.
        UcAdd1.Amount = _KioskLoads.Cast(Of PendingCashLoad).Sum(Function(l) CLng(l.Qty1Cent + 5 * l.Qty5Cent + 10 * l.Qty10Cent + 25 * l.Qty25Cent + 50 * l.Qty50Cent + 100 * (l.Qty100Cent + l.Qty1) +
                                                                         200 * l.Qty2 + 500 * l.Qty5 + 1000 * l.Qty10 + 2000 * l.Qty20 + 5000 * l.Qty50 + 10000 * l.Qty100))
    End Sub

    Private Sub frmAdd_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs only when a kiosk session was opened in Load.
        If _Kiosk Is Nothing Then Exit Sub
        _KioskPoll.Stop()
        _Kiosk.DisableKiosk()
    End Sub

End Class
