' Lists aged transactions that are candidates for debt write-off, lets the user pick among them,
' and writes off the chosen ones with a required reason. Start loads the transactions and all
' financial entities, fills the Hashtable of per-transaction choices, binds the grid and refreshes
' the detail panel. As each row is first initialized, it is checked against its payer and agency
' entities, and ineligible rows are hidden. Double-clicking a row flips its choice in both the
' Hashtable and the row's "Select" cell. Save reads the "Select" cells of the visible rows, so the
' grid must stay bound and initialized until then.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports libLockdown
Imports Infragistics.Win.UltraWinScrollBar

Public Class ucDebtWriteoff
    Private _Entities As New libLockdown.FinancialEntityList
    Private _SecEntities As New libLockdown.FinancialEntityList
    ''' <summary>
    ''' Maps TransactionID to a Boolean choice. Every loaded transaction starts as True, ineligible
    ''' rows are set to False, and double-clicks toggle the entry.
    ''' </summary>
    Private _Selected As New Hashtable

    ''' <summary>
    ''' The order matters: InitializeRow looks up the entities loaded in LoadTransactions and reads
    ''' the Hashtable, so data must be loaded before the grid is bound.
    ''' </summary>
    Public Sub Start()
        LoadTransactions()
        BindGrids()
        UpdateTransDisplay()
    End Sub

    Private Sub LoadTransactions()
        Dim tran As Transaction

        Cursor.Current = Cursors.WaitCursor

        Dim FindDate As DateTime
        ' Subtracting one less than the configured age keeps today in the window. For example,
        ' with 90 days the date is Today.AddDays(-89).
        FindDate = Today.AddDays((GlobalSettings.UserOptions.DebtWriteoffBillAgeDays("") * -1) + 1)
        Transactions.DBFind(True, TransactionList.DBFindEnum.DebtWriteoffReport, FindDate)

        _Entities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        For Each tran In Transactions
            ' Hashtable.Add throws on a duplicate key, so a second Start on the same instance
            ' fails here unless the table is cleared first.
            _Selected.Add(CInt(tran.TransactionID), True)
        Next

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BindGrids()
        Cursor.Current = Cursors.WaitCursor

        gridTransactions.BeginUpdate()

        ' An empty list is bound first so the grid rebuilds its rows from Transactions and does
        ' not keep rows from an earlier binding. This runs InitializeRow again for every row.
        gridTransactions.DataSource = New TransactionList
        gridTransactions.DataSource = Transactions

        gridTransactions.EndUpdate()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub UpdateDisplay()
        BindGrids()
        UpdateTransDisplay()
    End Sub

    ''' <summary>
    ''' Every detail control is hidden first and only the ones that fit the first selected row are
    ''' shown. With no selection, the panel stays empty.
    ''' </summary>
    Private Sub UpdateTransDisplay()
        Dim users As UserList
        Dim payee As FinancialEntityList
        Dim agency As FinancialEntityList

        Try
            txtReceiptBack.Visible = False
            lblReceiptLabel.Visible = False
            lblReceiptNumber.Visible = False
            txtOrigNotes.Visible = False
            lblUserLabel.Visible = False
            lblUserName.Visible = False
            lblCheckLabel.Visible = False
            lblCheckNumber.Visible = False
            lblPaidByLabel.Visible = False
            lblPaidBy.Visible = False
            lblPaidToLabel.Visible = False
            lblPaidTo.Visible = False
            lblCommentLabel.Visible = False
            If gridTransactions.Selected.Rows.Count > 0 Then
                txtReceiptBack.Visible = True
                lblReceiptLabel.Visible = True
                lblReceiptNumber.Visible = True
                lblReceiptNumber.Text = CStr(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)

                lblCommentLabel.Visible = True
                txtOrigNotes.Text = CStr(gridTransactions.Selected.Rows(0).Cells("CommentOrig").Value)
                txtOrigNotes.Visible = True

                lblUserLabel.Visible = True
                lblUserName.Visible = True
                users = New UserList
                users.DBFind(UserList.DBFindEnum.ByUserID, gridTransactions.Selected.Rows(0).Cells("UserID").Value)
                ' If no user matches, users(0) throws. The Catch below then hides the whole panel
                ' instead of leaving it half filled.
                lblUserName.Text = users(0).DisplayName

                ' A check number is shown only for bill payments. Payer and payee names are shown
                ' only for adjustments, and each of these costs an extra entity lookup.
                If gridTransactions.Selected.Rows(0).Cells("Type").Value = Transaction.TransactionType.BillPayment Then
                    lblCheckLabel.Visible = True
                    lblCheckNumber.Visible = True
                    lblCheckNumber.Text = CStr(gridTransactions.Selected.Rows(0).Cells("DisplayCheckNumber").Value)
                End If

                If gridTransactions.Selected.Rows(0).Cells("Type").Value = Transaction.TransactionType.AdjustmentTransaction Then
                    lblPaidByLabel.Visible = True
                    lblPaidBy.Visible = True
                    lblPaidToLabel.Visible = True
                    lblPaidTo.Visible = True
                    payee = New FinancialEntityList
                    agency = New FinancialEntityList
                    payee.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, gridTransactions.Selected.Rows(0).Cells("PrimaryEntityID").Value)
                    lblPaidBy.Text = payee(0).DisplayName

                    agency.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, gridTransactions.Selected.Rows(0).Cells("SecEntityID").Value)
                    lblPaidTo.Text = agency(0).DisplayName
                End If
            End If

        Catch ex As Exception
            txtReceiptBack.Visible = False
            lblReceiptLabel.Visible = False
            lblReceiptNumber.Visible = False
            txtOrigNotes.Visible = False
            lblUserLabel.Visible = False
            lblUserName.Visible = False
            lblCheckLabel.Visible = False
            lblCheckNumber.Visible = False
            lblPaidByLabel.Visible = False
            lblPaidBy.Visible = False
            lblPaidToLabel.Visible = False
            lblPaidTo.Visible = False
            lblCommentLabel.Visible = False
        End Try
    End Sub

    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        ' Only the first initialization of a row runs the eligibility checks. A reinitialized row
        ' keeps its earlier visibility and values.
        If e.ReInitialize = False Then
            Dim fin As FinancialEntity
            Dim agency As FinancialEntity

            ' Find returns Nothing when no entity matches the ID text. Each missing entity sends
            ' the row to the hidden, unselected branch.
            fin = _Entities.Find(CStr(e.Row.Cells("PrimaryEntityID").Value))
            agency = _Entities.Find(CStr(e.Row.Cells("SecEntityID").Value))

            'If the transactrion is voided, do not allow it to be written off.
            If e.Row.Cells("IsVoided").Value = True Then
                e.Row.Cells("Select").Value = False
                e.Row.Hidden = True
            Else
                If Not fin Is Nothing Then
                    If Not agency Is Nothing Then
                        'This item checks for the eligibility of writeoff based on threshold of days
                        If agency.OldDebtWriteOffEnabled = True Then
                            If Not fin.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                                _Selected(CInt(e.Row.Cells("TransactionID").Value)) = False
                                e.Row.Cells("Select").Value = False
                                e.Row.Hidden = True
                            Else
                                If fin.IsActive Then
                                    _Selected(CInt(e.Row.Cells("TransactionID").Value)) = False
                                    e.Row.Cells("Select").Value = False
                                    e.Row.Hidden = True
                                Else
                                    ' A row stays visible only when the agency allows old-debt
                                    ' write-off, the payer is a Resident, the payer is inactive,
                                    ' and the payer's close date falls before the cutoff. With 30
                                    ' release days, the cutoff is Today.AddDays(-29), so the
                                    ' account must have closed earlier than that.
                                    If CDate(fin.DateClosed.ToShortDateString) < Today.AddDays((GlobalSettings.UserOptions.DebtWriteoffReleaseDays("") * -1) + 1) Then
                                        e.Row.Cells("Account").Value = fin.DisplayName
                                        e.Row.Cells("FundName").Value = agency.DisplayName
                                        ' An eligible row takes its checkbox from the Hashtable,
                                        ' so it starts ticked unless the user has toggled it.
                                        e.Row.Cells("Select").Value = CBool(_Selected(CInt(e.Row.Cells("TransactionID").Value)))
                                        ' The amount shown is the outstanding balance: WriteAmount
                                        ' minus ClrAmount, each converted with CInt. For example,
                                        ' 5000 and 1200 give MoneyFormat(3800).
                                        e.Row.Cells("Amount").Value = MoneyFormat(CInt(e.Row.Cells("WriteAmount").Value) - CInt(e.Row.Cells("ClrAmount").Value))
                                    Else
                                        _Selected(CInt(e.Row.Cells("TransactionID").Value)) = False
                                        e.Row.Cells("Select").Value = False
                                        e.Row.Hidden = True
                                    End If
                                End If
                            End If
                        Else
                            _Selected(CInt(e.Row.Cells("TransactionID").Value)) = False
                            e.Row.Cells("Select").Value = False
                            e.Row.Hidden = True
                        End If
                    Else
                        _Selected(CInt(e.Row.Cells("TransactionID").Value)) = False
                        e.Row.Cells("Select").Value = False
                        e.Row.Hidden = True
                    End If
                Else
                    _Selected(CInt(e.Row.Cells("TransactionID").Value)) = False
                    e.Row.Cells("Select").Value = False
                    e.Row.Hidden = True
                End If
            End If
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        Dim report As rptTransReceipt = New rptTransReceipt
        Dim trans As TransactionList = New TransactionList
        Dim tran As Transaction
        Dim fincall As FinancialEntityList = New FinancialEntityList

        If gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("First click on the transaction you want to view.")
        Else
            ' The transaction is taken from Transactions at the position of the first selected
            ' grid row, then opened as a receipt in view mode.
            tran = Transactions.Item(gridTransactions.Selected.Rows(0).Index)
            PrintReceipt(ViewPrintEnum.View, tran.TransactionID, False, True)
        End If

    End Sub

    Private Sub gridTransactions_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles gridTransactions.AfterSelectChange
        UpdateTransDisplay()
    End Sub

    Private Sub gridTransactions_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridTransactions.DoubleClick
        ' This is set while the mouse is over a column header or scrollbar. It stops a
        ' double-click there from toggling the selected row.
        If DoubleClickFlag = True Then
            Exit Sub
        End If

        If gridTransactions.Selected.Rows.Count > 0 Then
            ' Toggles the stored choice, then copies it into the "Select" cell. Save reads that
            ' cell, so both must change together.
            _Selected(CInt(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)) = Not CBool(_Selected(CInt(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)))
            gridTransactions.Selected.Rows(0).Cells("Select").Value = CBool(_Selected(CInt(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)))
        End If
    End Sub

#Region " Double Click Flag Routines "
    Private DoubleClickFlag As Boolean

    Private Sub gridTransactions_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridTransactions.MouseEnterElement
        If TypeOf e.Element Is HeaderUIElement Or TypeOf e.Element Is ScrollBarUIElement Then
            DoubleClickFlag = True
        End If
    End Sub

    Private Sub gridTransactions_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridTransactions.MouseLeaveElement
        If TypeOf e.Element Is HeaderUIElement Or TypeOf e.Element Is ScrollBarUIElement Then
            DoubleClickFlag = False
        End If
    End Sub
#End Region

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim wait As frmWait
        Dim comment As String
        Dim trans As Transaction
        Dim result As MsgBoxResult

        result = MsgBox("This will write-off all the selected bills.  No further collection will be performed on these bills." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel)

        ' Only Yes goes on. No and Cancel both leave everything unchanged.
        If result = MsgBoxResult.Yes Then
            wait = New frmWait
            wait.Message = "Performing Write-off"
            wait.Show()
            wait.Refresh()

            comment = ""
            ' Keeps asking until the text is not blank. Cancelling the InputBox returns an empty
            ' string, so the prompt appears again and the write-off cannot be abandoned at this
            ' point.
            Do While comment.Trim.Length < 1
                comment = InputBox("Enter the reason why you are writing off this debt.", "Comment Required")
            Loop

            Try
                For Each row As UltraGridRow In gridTransactions.Rows

                    ' Hidden rows are skipped, so a voided or ineligible transaction is never
                    ' written off, whatever its Hashtable entry holds.
                    If Not row.Hidden Then
                        If CBool(row.Cells("Select").Value) Then
                            trans = Transactions.Find(CInt(row.Cells("TransactionID").Value))
                            ' The same date-time is used for both date arguments, together with
                            ' the one comment entered for the whole batch.
                            trans.BillWriteoff(trans, Nothing, comment, Date.Now, Date.Now, "")
                        End If
                    End If
                Next

                ' The report covers today through tomorrow, so it includes the write-offs just
                ' made.
                RunDebtWriteoffReport(ViewPrintEnum.View, Nothing, Date.Today, Date.Today.AddDays(1))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' The wait form closes and the screen closes whether or not the write-off succeeded.
            wait.Close()
            CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
        End If
    End Sub
End Class
