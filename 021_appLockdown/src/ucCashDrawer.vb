' Counts a cash drawer. The station's drawer, or one passed to StartWithPrams, is picked in a
' combo of active drawers that are not petty cash. Picking a drawer loads its uncounted
' transactions and expected total and clears the entry boxes. Count converts the typed dollars to
' cents, asks for confirmation on a mismatch, closes the drawer against the loaded transactions,
' prints the returned count receipt and reloads.
Imports libLockdown
Imports appLockdown.modPrinting

''' <summary>
''' Counts a cash drawer: shows the drawer's uncounted transactions and their total, takes the
''' amount actually counted and closes the drawer with it (CashDrawer.CloseDrawer records the
''' count and any over/short), then prints the count receipt.
''' </summary>
Public Class ucCashDrawer

    ''' <summary>
    ''' Source of the combo; SelectedDrawer maps the combo's DataValue (a CashDrawerID) back to a
    ''' drawer here.
    ''' </summary>
    Private _CashDrawers As CashDrawerList
    ''' <summary>
    ''' The drawer's uncounted transactions; passed to CloseDrawer as the set being counted.
    ''' </summary>
    Private _Transactions As TransactionList

    ''' <summary>
    ''' Opens on the station's cash drawer.
    ''' </summary>
    Public Sub Start()
        StartWithPrams(Globals.GlobalSettings.CashDrawer.CashDrawerID)
    End Sub

    ''' <summary>
    ''' Opens on the given drawer (the savings, bonding or work release drawer of the status
    ''' centre).
    ''' </summary>
    Public Sub StartWithPrams(ByVal CashDrawerID As Long)
        Dim NewestItem As Infragistics.Win.ValueListItem
        _CashDrawers = New CashDrawerList
        _CashDrawers.DBFind(CashDrawerList.DBFindEnum.AllActiveNotPettyCash, 0)
        cmbCashDrawer.Items.Clear()
        For Each Drawer As CashDrawer In _CashDrawers
            NewestItem = New Infragistics.Win.ValueListItem
            NewestItem.DisplayText = Drawer.Name
            NewestItem.DataValue = Drawer.CashDrawerID
            cmbCashDrawer.Items.Add(NewestItem)
            ' If the ID is not among the listed drawers, nothing is selected and LoadTransactions
            ' shows an empty grid and 0.
            If Drawer.CashDrawerID = CashDrawerID Then cmbCashDrawer.SelectedIndex = cmbCashDrawer.Items.Count - 1
        Next
        LoadTransactions()
    End Sub

    Private Function SelectedDrawer() As CashDrawer
        If cmbCashDrawer.SelectedIndex < 0 Then Return Nothing
        For Each Drawer As CashDrawer In _CashDrawers
            If Drawer.CashDrawerID = CLng(cmbCashDrawer.SelectedItem.DataValue) Then Return Drawer
        Next
        Return Nothing
    End Function

    Private Sub LoadTransactions()
        Dim Drawer As CashDrawer = SelectedDrawer()
        Cursor.Current = Cursors.WaitCursor
        _Transactions = New TransactionList
        If Drawer IsNot Nothing Then
            _Transactions.DBFind(True, TransactionList.DBFindEnum.UncountedCashByDrawer, Drawer.CashDrawerID)
            ' The expected amount is the drawer's UncountedAmount, not a sum of the grid rows.
            lblExpected.Text = MoneyFormat(Drawer.UncountedAmount)
        Else
            lblExpected.Text = MoneyFormat(0)
        End If
        gridTransactions.DataSource = _Transactions
        gridTransactions.DataBind()
        ' Cleared on every load, so a count typed for one drawer is not carried to another.
        txtCount.Text = ""
        txtComment.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmbCashDrawer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCashDrawer.SelectionChangeCommitted
        LoadTransactions()
    End Sub

    Private Sub cmdCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCount.Click
        Dim Drawer As CashDrawer = SelectedDrawer()
        If Drawer Is Nothing Then
            MsgBox("Please select a cash drawer.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not IsNumeric(txtCount.Text.Trim) Then
            MsgBox("Please enter the amount counted.", MsgBoxStyle.Exclamation, "Enter Count")
            txtCount.Focus()
            Exit Sub
        End If
        ' Typed in dollars, counted in cents.
        Dim CountAmount As Long = CLng(CDec(txtCount.Text.Trim) * 100)
        ' E.g. 152.35 typed gives 15235 cents; against an uncounted 15300 the mismatch prompt
        ' appears, and because Cancel is the default only Yes goes on.
        If CountAmount <> Drawer.UncountedAmount Then
            If MessageBox.Show("The counted amount does not match the uncounted amount of the cash drawer.  A count adjustment will be recorded with your user name attached.  Are you sure you want to continue?", "Confirm Count Mismatch", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3) <> DialogResult.Yes Then
                Exit Sub
            End If
        End If

        Dim CountTransID As Long = Drawer.CloseDrawer(_Transactions, CountAmount, txtComment.Text.Trim, Now, Now, "")
        ' The receipt prints only when CloseDrawer returns a count transaction ID above 0; the
        ' list reloads either way to show what is still uncounted.
        If CountTransID > 0 Then PrintReceipt(ViewPrintEnum.Print, CountTransID)
        LoadTransactions()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
