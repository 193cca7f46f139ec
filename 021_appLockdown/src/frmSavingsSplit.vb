' Builds its rows at load time: one amount box for each savings type the resident may receive. On
' OK it turns each box back into cents, checks the sum against SplitAmount and posts each nonzero
' part as its own savings transfer with a printed receipt. Resident and SplitAmount must be set
' before the form is shown, because Load reads both to choose the rows and to cap each box. Load
' and OK pick the bank account the same way, through SavingsBankAccountID.
Imports libLockdown

''' <summary>
''' Splits a savings draw: SplitAmount (in cents), the resident's spendable balance on the savings
''' bank account, is shared out among the savings types offered to the resident (as the savings
''' transfer screen offers them). OK moves each part to its savings type with Comment, as the savings
''' transfer screen moves money to savings; the parts may not add up to more than SplitAmount.
''' </summary>
Public Class frmSavingsSplit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load and OK use this without a null check, so it must be set before the form is shown.
    ''' </summary>
    Public Property Resident As FinancialEntity
    ''' <summary>
    ''' Held in cents: 12345 is shown as $123.45 and caps each box at 123.45.
    ''' </summary>
    Public Property SplitAmount As Long
    Public Property Comment As String = ""

    ''' <summary>
    ''' Pairs each savings type with its amount box in the order Load adds them, so transfers and
    ''' receipts follow that order.
    ''' </summary>
    Private _Parts As New List(Of KeyValuePair(Of ResidentBalanceType.ResidentBalanceTypeEnum, NumericUpDown))
    Private lblTotal As New Label
    Private WithEvents cmdOK As New Button
    Private WithEvents cmdCancel As New Button

    Public Sub New()
        Me.Text = "Split Savings Draw"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        cmdOK.Text = "OK"
        cmdCancel.Text = "Cancel"
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub

    ''' <summary>
    ''' An ID of zero or less means the resident has no primary savings bank account, so the cash
    ''' drawer's account is used instead.
    ''' </summary>
    Private Function SavingsBankAccountID() As Integer
        If Resident.PrimarySavingsBankAccountID > 0 Then Return Resident.PrimarySavingsBankAccountID
        Return GlobalSettings.CashDrawer.BankAccountID
    End Function

    Private Sub frmSavingsSplit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Bank As Integer = SavingsBankAccountID()
        lblTotal.Text = "Amount to split: " & (SplitAmount / 100D).ToString("C")
        lblTotal.SetBounds(10, 10, 300, 20)
        Me.Controls.Add(lblTotal)
        Dim y As Integer = 40
        Dim Types As New List(Of KeyValuePair(Of ResidentBalanceType.ResidentBalanceTypeEnum, String))
        ' A type is offered when its option is on, or when the resident already has a positive
        ' balance of it on this bank, so an existing balance can still be reached with the option
        ' off; mandatory savings also needs the resident's own flag.
        If (GlobalSettings.UserOptions.SavingsAccountsEnabled() AndAlso Resident.SavingsEnabled) OrElse Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, Bank) > 0 Then Types.Add(New KeyValuePair(Of ResidentBalanceType.ResidentBalanceTypeEnum, String)(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, "Mandatory Savings"))
        If GlobalSettings.UserOptions.VoluntarySavingsEnabled() OrElse Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, Bank) > 0 Then Types.Add(New KeyValuePair(Of ResidentBalanceType.ResidentBalanceTypeEnum, String)(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, "Voluntary Savings"))
        If GlobalSettings.UserOptions.MedicalSavingsEnabled() OrElse Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, Bank) > 0 Then Types.Add(New KeyValuePair(Of ResidentBalanceType.ResidentBalanceTypeEnum, String)(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, "Medical Savings"))
        For Each t In Types
            Dim lbl As New Label With {.Text = t.Value}
            ' Each box works in currency units with two decimals, and its maximum limits one box
            ' to the whole amount; only OK checks the sum across boxes.
            Dim nm As New NumericUpDown With {.DecimalPlaces = 2, .Maximum = SplitAmount / 100D, .Minimum = 0}
            lbl.SetBounds(10, y + 3, 140, 20)
            nm.SetBounds(160, y, 120, 22)
            Me.Controls.Add(lbl)
            Me.Controls.Add(nm)
            _Parts.Add(New KeyValuePair(Of ResidentBalanceType.ResidentBalanceTypeEnum, NumericUpDown)(t.Key, nm))
            y += 28
        Next
        cmdOK.SetBounds(120, y + 10, 75, 26)
        cmdCancel.SetBounds(205, y + 10, 75, 26)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(cmdCancel)
        ' The height leaves room for the button row placed below the last type row.
        Me.ClientSize = New Size(295, y + 46)
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim Total As Long = 0
        For Each p In _Parts
            ' Converts each box back to cents: 12.34 becomes 1234.
            Total += CLng(p.Value.Value * 100D)
        Next
        ' A total equal to or below SplitAmount passes; any remainder is simply not moved.
        If Total > SplitAmount Then
            MsgBox("The parts add up to more than " & (SplitAmount / 100D).ToString("C") & ".", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        For Each p In _Parts
            Dim Part As Long = CLng(p.Value.Value * 100D)
            ' Zero parts are skipped, so no empty transfer or receipt is made.
            If Part > 0 Then
                ' Each part becomes a separate transfer tagged with its savings type, and its
                ' receipt is printed before the next part is moved.
                Dim ReceiptID As Long = Resident.TransferToSavings(GlobalSettings.Database, Nothing, Part, Comment, True, Date.Now, Date.Now, "", 0, 0, SavingsBankAccountID(), False, p.Key)
                PrintReceipt(ViewPrintEnum.Print, ReceiptID, False, False)
            End If
        Next
        ' OK is set only after every part has been moved, so the caller can tell a finished split
        ' from a cancel.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
