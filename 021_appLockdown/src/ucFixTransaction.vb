' Voids one or more ledger transactions in a single database transaction and reports back to
' whichever screen opened it. The caller sets either Transaction or TransactionList, then calls
' Start, which lists the chosen rows and fills in the default comment. The Void button checks the
' comment, asks for confirmation, voids every row, and commits all of them or none. On success it
' raises the event that matches the property that was set, then closes through the parent form's
' display stack.
Imports libLockdown

''' <summary>
''' Fix Mistakes, second step: voids the transactions chosen on the list screens with a comment,
''' then tells the screen that opened it (TransactionFixed or TransactionsFixed).
''' </summary>
Public Class ucFixTransaction

    ''' <summary>
    ''' Each property setter clears the other field, so at most one of these two is set at a time.
    ''' </summary>
    Private _Transaction As Transaction
    Private _TransactionList As TransactionList

    Public Event TransactionFixed(ByVal Transaction As Transaction)
    Public Event TransactionsFixed(ByVal TransactionList As TransactionList)

    ''' <summary>A single transaction to fix.</summary>
    Public Property Transaction() As Transaction
        Get
            Return _Transaction
        End Get
        Set(ByVal Value As Transaction)
            _Transaction = Value
            _TransactionList = Nothing
        End Set
    End Property

    ''' <summary>Several transactions fixed together.</summary>
    Public Property TransactionList() As TransactionList
        Get
            Return _TransactionList
        End Get
        Set(ByVal Value As TransactionList)
            _TransactionList = Value
            _Transaction = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a new list from whichever field is set. When neither is set the list is empty, and
    ''' the Void button then does nothing.
    ''' </summary>
    Private Function Selected() As List(Of Transaction)
        Dim l As New List(Of Transaction)
        If _Transaction IsNot Nothing Then l.Add(_Transaction)
        If _TransactionList IsNot Nothing Then
            For Each t As Transaction In _TransactionList
                l.Add(t)
            Next
        End If
        Return l
    End Function

    Public Sub Start()
        lstTransactions.Items.Clear()
        For Each t As Transaction In Selected()
            Dim lvi As New ListViewItem(t.TransactionID.ToString)
            lvi.SubItems.Add(t.DateWritten.ToString)
            lvi.SubItems.Add(t.DisplayType)
            lvi.SubItems.Add(t.DisplayWriteAmount)
            lvi.SubItems.Add(t.CommentOrig)
            lstTransactions.Items.Add(lvi)
        Next
        txtComment.Text = GlobalSettings.UserOptions.TransFixComment
        txtComment.Focus()
    End Sub

    Private Sub cmdVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoid.Click
        Dim Transactions As List(Of Transaction) = Selected()
        ' Returns before any prompt when there is nothing to void.
        If Transactions.Count = 0 Then Exit Sub

        ' A blank or whitespace-only comment is refused only when TransFixCommentRequired is on.
        If txtComment.Text.Trim.Length = 0 AndAlso GlobalSettings.UserOptions.TransFixCommentRequired Then
            MsgBox("Please enter a comment for the void.", MsgBoxStyle.Exclamation, "No Comment")
            txtComment.Focus()
            Exit Sub
        End If

        If MsgBox("Void " & Transactions.Count & " transaction(s)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Fix Mistakes") <> MsgBoxResult.Yes Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            ' All voids are written together or not at all.
            GlobalSettings.Database.JoinTransaction()
            Try
                For Each t As Transaction In Transactions
                    ' Every transaction in the batch gets the same comment text and the same
                    ' original-post-date choice.
                    t.Void(Nothing, txtComment.Text, chkUseOrigPostDate.Checked, Date.Now, Date.Now, "", False, Nothing)
                Next
                GlobalSettings.Database.CommitTransaction()
            Catch
                GlobalSettings.Database.RollbackTransaction()
                ' Rethrowing passes the error to the outer handler, which resets the cursor and
                ' reports it. No event is raised and the screen stays open.
                Throw
            End Try
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBoxLog("Error Voiding Transaction", ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
            Exit Sub
        End Try
        Cursor = Cursors.Default

        ' The event matches the property that was set. When TransactionList was used, the whole
        ' list is passed back.
        If _Transaction IsNot Nothing Then
            RaiseEvent TransactionFixed(_Transaction)
        Else
            RaiseEvent TransactionsFixed(_TransactionList)
        End If
        CloseScreen()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CloseScreen()
    End Sub

    Private Sub CloseScreen()
        ' The host must be a Form1, because the screen closes through that form's DisplayStack.
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
