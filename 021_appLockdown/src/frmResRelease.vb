' Extends the transaction entry form with a release. A disbursement option picks check, cash or
' none, and the check control is shown only for a check. Whenever the resident or the bank account
' changes, the check control gets the account, the bank account and the maximum disbursable
' amount. SaveForm validates, maps the option to a ResidentReleaseType, calls ReleaseResidentOrig,
' and then prints the check and the receipt as the options allow. A print failure is logged and
' does not undo the release.
Imports libLockdown

''' <summary>
''' Releases a resident: pays out the balance by check or cash (or not at all) and closes the
''' account. With CloseOnly the account is closed without a payout.
''' </summary>
Public Class frmResRelease
    Inherits frmTransactionEntry

    ''' <summary>What a release does with a balance below the minimum (user option LessThanMinBalanceRelease).</summary>
    Public Enum LessThanMinBalanceReleaseEnum
        None = 0
        Cash = 1
        Donate = 2
        Debit = 3
    End Enum

    Private _CloseOnly As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon

    End Sub

    Public Property CloseOnly() As Boolean
        Get
            Return _CloseOnly
        End Get
        Set(ByVal Value As Boolean)
            _CloseOnly = Value
            ' Setting CloseOnly forces the option at index 2 and locks the choice. Clearing it
            ' unlocks the choice but keeps the current selection.
            If Value Then optDisburse.CheckedIndex = 2
            optDisburse.Enabled = Not Value
        End Set
    End Property

    Private ReadOnly Property DisburseBy() As String
        Get
            ' CloseOnly, or no checked item, yields "None", which SaveForm maps to NoDisburse.
            ' Otherwise the checked item's DataValue is returned, and only "Check" and "Cash" are
            ' recognised later.
            If _CloseOnly OrElse optDisburse.CheckedItem Is Nothing Then Return "None"
            Return CStr(optDisburse.CheckedItem.DataValue)
        End Get
    End Property

    Private Sub UpdateDisplay()
        ' Runs on load and on every option change.
        UcCheck1.Visible = (DisburseBy = "Check")
    End Sub

    ''' <summary>
    ''' Runs after an account is picked and when the bank account changes. It refreshes the check
    ''' control and the release amount label.
    ''' </summary>
    Protected Overrides Sub AfterNewInmate(ByVal Committed As Boolean)
        ' Any exception here is ignored, so a failed lookup leaves the label as it was.
        Try
            UcCheck1.Entity = PrimaryEntity
            UcCheck1.BankAccount = _BankAccount
            ' The amount comes from GetMaxDisbursement for the selected bank account and feeds
            ' both the check and the label.
            If PrimaryEntity IsNot Nothing AndAlso PrimaryEntity.EntityID > 0 AndAlso _BankAccount IsNot Nothing Then
                ' The whole balance that may leave the account on release is paid out.
                Dim Amount As Long = PrimaryEntity.GetMaxDisbursement(_BankAccount.BankAccountID, False, True)
                UcCheck1.Amount = Amount
                lblBalance.Text = "Release amount: " & MoneyFormat(Amount)
            Else
                lblBalance.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Function ValidForm() As Boolean
        If PrimaryEntity Is Nothing OrElse PrimaryEntity.EntityID < 1 Then
            MsgBox("Please select an account.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "No Account Selected")
            Return False
        End If
        If _BankAccount Is Nothing Then
            MessageBox.Show("Please select a bank account. ", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' Check details are validated only when a check is to be written for a positive amount. A
        ' zero balance, cash or none passes.
        If DisburseBy = "Check" AndAlso UcCheck1.Amount > 0 Then Return UcCheck1.ValidForm(_BankAccount.BankAccountID)
        Return True
    End Function

    Protected Overrides Function SaveForm() As Boolean
        If Not ValidForm() Then Return False

        Dim Type As FinancialEntity.ResidentReleaseType
        Select Case DisburseBy
            Case "Check"
                Type = FinancialEntity.ResidentReleaseType.CheckDisburse
            Case "Cash"
                Type = FinancialEntity.ResidentReleaseType.CashDisburse
            Case Else
                Type = FinancialEntity.ResidentReleaseType.NoDisburse
        End Select

        ' A check release takes its comment from the check control; other releases take it from
        ' the comment box.
        Dim Comment As String = If(Type = FinancialEntity.ResidentReleaseType.CheckDisburse, UcCheck1.Comment, txtComment.Text)
        Dim CheckTransactionID As Long = 0
        Dim SavingsCheckTransactionID As Long = 0
        ' These start at zero and go to ReleaseResidentOrig. CheckTransactionID is read afterwards
        ' to decide whether a check is printed.
        Dim ReleaseAmount As Integer = 0
        Dim SavingsReleaseAmount As Integer = 0
        Dim CardNumber As String = ""
        Dim ReleaseID As Object

        Try
            ReleaseID = PrimaryEntity.ReleaseResidentOrig(Type, UcCheck1.PayTo, Comment, UcCheck1.CheckNumber, 0, UcCheck1.PrintCheck,
                                                          CheckTransactionID, SavingsCheckTransactionID, False, Date.Now, Date.Now, "", 0, 0,
                                                          Nothing, ReleaseAmount, SavingsReleaseAmount, Nothing, 0, 0, "", "", True,
                                                          UcCheck1.Address1, UcCheck1.City, UcCheck1.State, UcCheck1.ZipCode, UcCheck1.txtVendorID.Text,
                                                          UcCheck1.txtStateID.Text, UcCheck1.txtSSN.Text, "", UcCheck1.Address2, "", CardNumber,
                                                          False, _CloseOnly, False)
        Catch ex As Exception
            ' A failed release shows an error and returns False, so nothing is printed.
            MsgBoxLog("Error Releasing Resident", ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
            Return False
        End Try

        Try
            ' A check is printed only when the release produced a check transaction and printing
            ' was requested.
            If CheckTransactionID > 0 AndAlso UcCheck1.PrintCheck Then
                PrintCheck(ViewPrintEnum.Print, CheckTransactionID, GlobalSettings.UserOptions.PrintDuplicateCheck, UcCheck1.chkPrintAddress.Checked, UcCheck1.chkPrintAccountInfo.Checked)
            End If
            ' The receipt uses the ID returned by the release, which must convert to a number
            ' greater than zero.
            If GlobalSettings.UserOptions.PrintOptions.PrintReleaseResidentReceipt("") AndAlso CLng(ReleaseID) > 0 Then
                PrintReceipt(ViewPrintEnum.Print, CLng(ReleaseID), False, False)
            End If
        Catch ex As Exception
            ' Print errors are only logged, because the release is already saved and SaveForm
            ' still returns True.
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error, ex)
        End Try

        ' One resident is released per dialog.
        SingleEntry = True
        Return True
    End Function

    Protected Overrides Function ShowFix() As Boolean
        ' Opens the main form's correction screen for resident releases.
        TFGlobals.MainForm.ShowFixScreen(Transaction.TransactionType.ResidentRelease)
        Return True
    End Function

    Private Sub frmResRelease_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        ' The first option becomes the default unless CloseOnly has already set one.
        If Not _CloseOnly AndAlso optDisburse.CheckedIndex < 0 Then optDisburse.CheckedIndex = 0
        txtComment.Text = GlobalSettings.UserOptions.TransReleaseComment
        UcCheck1.Comment = GlobalSettings.UserOptions.TransReleaseComment
        ' Or on the two Boolean settings turns printing on if either of them is set.
        UcCheck1.PrintCheck = GlobalSettings.UserOptions.CheckPrintDefault Or GlobalSettings.UserOptions.PrintCheckByDefault
        UcCheck1.BankAccount = _BankAccount
        UcCheck1.Start()
        UpdateDisplay()
    End Sub

    Private Sub frmResRelease_BankAccountSelectionChanged() Handles MyBase.BankAccountSelectionChanged
        ' Recomputes the release amount for the new bank account, then gives the check control
        ' that bank account and a fresh check number.
        If PrimaryEntity IsNot Nothing Then AfterNewInmate(True)
        UcCheck1.BankAccount = _BankAccount
        UcCheck1.AssignCheckNumber()
    End Sub

    Private Sub optDisburse_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optDisburse.ValueChanged
        UpdateDisplay()
    End Sub

End Class
