' Issues a partial credit against a bill. Setting Transaction loads the credits already recorded
' for that bill and shows their total, so Transaction must be set before Save is used. Save checks
' the comment, the bill's own credit checks, voided state, a positive amount and the overall
' limit, then creates the credit, prints its receipt and closes with Yes; Close returns Cancel.
Imports libLockdown


Public Class frmBillCredit
	' Credits the given amount to the bill 
	Inherits System.Windows.Forms.Form

	Private _Transaction As Transaction
	Private _PriorCredits As New TransactionList

	Public Sub New()

		' This call is required by the Windows Form Designer.
		InitializeComponent()

		Icon = My.Resources.NoteNewIcon()
	End Sub

	Public Property Transaction() As Transaction
		Get
			Return _Transaction
		End Get
		Set(ByVal Value As Transaction)
			_Transaction = Value
			If _Transaction Is Nothing Then
				_PriorCredits.Clear()
			Else
				' Loads the credits already issued against this bill, whose total the label and
				' the save limit both use.
				_PriorCredits.DBFind(True, TransactionList.DBFindEnum.BillCreditsForBillID, _Transaction.TransactionID)
				UpdateDisplay()
			End If
		End Set
	End Property

	Public Property Comment() As String
		Get
			Return txtComment.Text
		End Get
		Set(ByVal Value As String)
			txtComment.Text = Value
		End Set
	End Property

	'---------------------------------------------------------------------
	Private Sub UpdateDisplay()
		If _PriorCredits.Count > 0 Then
			lblPriorCredit.Text = "Prior credits : " & MoneyFormat(_PriorCredits.TotalWriteAmount)
			lblPriorCredit.ForeColor = Color.Red
		Else
			lblPriorCredit.Text = "No prior credits."
			' Uses another label's colour so the no-credit text drops the red warning colour.
			lblPriorCredit.ForeColor = UltraLabel1.ForeColor
		End If
	End Sub

	Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
		DialogResult = System.Windows.Forms.DialogResult.Cancel
		Close()
	End Sub

	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		' Bill Credit (Partial Credit)
		If txtComment.Text.Length < 1 Then
			If GlobalSettings.UserOptions.TransFixCommentRequired Then
				MsgBox("Please enter the reason you are crediting this transaction.")
				txtComment.Focus()
				Exit Sub
			End If
		End If
		Try
			If _Transaction.VerifyBeforeCredit() Then
			End If
		Catch ex As Exception
			' Any exception from the bill's credit checks stops the save and shows its message.
			MsgBox(ex.Message)
			Exit Sub
		End Try

		If _Transaction.IsVoided Then
			MsgBox("The original bill has already been voided so credits cannot be issued against it.")
			Exit Sub
		End If
		If nmAmount.Value <= 0 Then
			MsgBox("The amount must be greater than zero.", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		' Equal totals pass: with a bill of 100 and prior credits of 70, an amount of 30 is
		' allowed but 40 gives 110 and is rejected.
		If (_PriorCredits.TotalWriteAmount + nmAmount.Value) > _Transaction.WriteAmount Then
			MsgBox("Total credits for this bill would exceed original bill amount.")
			Exit Sub
		End If
		' The credit is timestamped now and its result is printed straight away.
		PrintReceipt(ViewPrintEnum.Print, _Transaction.BillCredit(_Transaction, Nothing, nmAmount.Value, -1, txtComment.Text, 0, Date.Now, Date.Now, "", False, False), False, False)
		DialogResult = DialogResult.Yes
		Close()
	End Sub

End Class
