' Shows the debt payments recorded against one bill, lets the user pick some, and voids them
' together under one comment. The constructor accepts only a Bill transaction, loads its payment
' list and pre-fills the comment. Load then reloads the list from the stored bill ID. On OK, the
' selected payments are voided inside one database transaction, and after the commit
' TransactionsFixed hands the selection to listeners before the form closes.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmSelectPaymentsToVoid
    ''' <summary>
    ''' Raised only after a successful commit, carrying every selected payment, including any that
    ''' were already void.
    ''' </summary>
    Public Event TransactionsFixed(TransactionList As TransactionList)

    ''' <summary>
    ''' Bill ID set by the constructor and read by Load and the error log entry.
    ''' </summary>
    Public TransactionID As Integer
    Public Sub New(Transaction As Transaction)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Transaction.Type = libLockdown.Transaction.TransactionType.Bill Then
            UcTransactionList1.StartForBillPayments(CInt(Transaction.TransactionID))
            Me.TransactionID = CInt(Transaction.TransactionID)
            txtComment.Text = "Voiding debt payments for Bill " & Me.TransactionID
        Else
            ' Any other transaction type fails construction, so the form is never shown for it.
            Throw New Exception("This form is only designed for transactions with a type of Bill.")
        End If
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim Comment As String = txtComment.Text

        ' A comment made only of whitespace counts as empty and blocks voiding.
        If Comment.Trim <> "" Then

            If UcTransactionList1.SelectedTransactions.Count = 0 Then
                MsgBox("Select a transaction to void.")
            Else

                ' Button2 is the default, so pressing Enter answers No.
                If MessageBox.Show("This will void all selected debt payments.  The process cannot be reversed.  Are you sure you want to continue?", "", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                    Try
                        ' Joining before the loop lets a failure on any payment roll back the
                        ' voids already done in this batch.
                        GlobalSettings.Database.JoinTransaction()

                        Dim SelectedTransactions As TransactionList = UcTransactionList1.SelectedTransactions

                        For Each Transaction As Transaction In SelectedTransactions
                            If Not Transaction.IsVoided Then
                                Transaction.Void(Nothing, Comment, False, DateNow, DateNow, String.Empty, False, Nothing)
                            End If
                        Next

                        GlobalSettings.Database.CommitTransaction()

                        MsgBox("All selected debt payments have been voided.")
                        RaiseEvent TransactionsFixed(SelectedTransactions)
                        Me.Close()
                    Catch ex As Exception
                        ' The form stays open after a rollback, so the user can retry.
                        GlobalSettings.Database.RollbackTransaction()
                        MsgBox("An error has occured: " & ex.ToString())
                        EventLogEntry(Me.GetType(), "An error occured when voiding bill payments for bill " & Me.TransactionID & " : " & ex.ToString(), EventLogType.Warning)
                    End Try
                End If
            End If
        Else
            MsgBox("Please enter a comment.")
        End If

    End Sub

    Private Sub frmSelectPaymentsToVoid_Load(sender As Object, e As EventArgs) Handles Me.Load
        UcTransactionList1.StartForBillPayments(TransactionID)
    End Sub
End Class
