' Prepares credits for the detail lines of one finalized invoice, for one product or for the ALL
' PRODUCTS entry. On load it fills a product combo and an invoice combo. The typed invoice
' reference and order code boxes are kept in step with the two combos, and the shared
' _SelectionUpdating flag stops each paired control from firing the other's handler again.
' Choosing an invoice reloads the credit reasons and shows or hides the reason row. OK asks for
' confirmation, then Post gathers the detail lines, stamps the chosen reason and calls MassCredit
' inside a database transaction.
#Region " Imports "
Imports libLockdown
Imports Infragistics.Win
#End Region

Public Class frmMassCredit

#Region "Member Variables"

    ''' <summary>
    ''' Finalized invoices loaded once at form load; they fill the combo and are searched again for
    ''' typed references and for invoices on the same posting.
    ''' </summary>
    Private _Invoices As New InvoiceList
    ''' <summary>
    ''' Re-entrancy guard: each handler sets it while it changes the paired control, so the event
    ''' that change raises returns at once.
    ''' </summary>
    Private _SelectionUpdating As Boolean = False
    ''' <summary>
    ''' True only after the selected invoice's reason list came back non-empty; cmdOK_Click and Post
    ''' then require a reason.
    ''' </summary>
    Private _HaveCreditReasons As Boolean = False
#End Region

#Region "Constructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon

    End Sub
#End Region

    Private Sub frmMassCredit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The reason row stays hidden, with the form 325 high, until an invoice selection loads
        ' reasons.
        EnableCreditReasons(False)

        nmInvoice.Focus()

        Dim itmProduct As Infragistics.Win.ValueListItem = Nothing

        ' Preload all the products
        itmProduct = New Infragistics.Win.ValueListItem
        itmProduct.DisplayText = "ALL PRODUCTS"
        ' DataValue 0 is what Post passes to MassCredit as the product when this entry is
        ' selected.
        itmProduct.DataValue = 0
        cmbProducts.Items.Add(itmProduct)
        cmbProducts.SelectedItem = itmProduct

        Dim objProduct As Product
        For Each objProduct In Globals.GlobalSettings.AllProducts
            ' Keyed by ProductID, which cmbProducts_SelectionChanged uses to look the product up
            ' again; the text shows the order code, then the short description.
            cmbProducts.Items.Add(objProduct.ProductID, objProduct.OrderCode & " " & objProduct.ShortDescription)
        Next

        ' Preload the invoice numbers
        _Invoices.DBFind(InvoiceList.DBFindEnum.OrdersFinalized, 0, True)
        ' Sorted by InvoiceID descending, so SelectedIndex 0 below picks the first invoice in that
        ' order.
        _Invoices.ActivateFilter("", "InvoiceID DESC", DataViewRowState.CurrentRows)
        Dim objInvoice As Invoice
        For Each objInvoice In _Invoices
            itmProduct = New Infragistics.Win.ValueListItem
            ' TotalAmount is divided by 100, so 12345 shows as 123.45 with the culture's currency
            ' sign, two decimals, a leading zero, no parentheses for negatives and no digit
            ' grouping.
            itmProduct.DisplayText = objInvoice.DateFinalized.ToShortDateString & "  " & FormatCurrency(objInvoice.TotalAmount / 100, 2, Microsoft.VisualBasic.TriState.True, Microsoft.VisualBasic.TriState.False, Microsoft.VisualBasic.TriState.False) & "  REF:" & objInvoice.Reference
            itmProduct.DataValue = objInvoice.InvoiceID
            cmbInvoices.Items.Add(itmProduct)
        Next
        cmbInvoices.SelectedIndex = 0

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' The blank entry carries DataValue 0, so leaving it selected counts as no reason.
        If _HaveCreditReasons AndAlso (cmbReason.SelectedItem Is Nothing OrElse cmbReason.SelectedItem.DataValue = 0) Then
            MsgBox("You must select a a reason to continue", MsgBoxStyle.Exclamation)
            Return
        End If

        ' Only Yes goes on; No and Cancel both leave the form open with nothing written.
        Dim vbAns As MsgBoxResult = MsgBox("This will prepare credits for all residents on the selected invoice." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm")
        If vbAns = MsgBoxResult.Yes Then
            ' The form closes only when Post returns True, that is, after the commit succeeded.
            If Post() Then Close()
        End If

    End Sub

    Private Function Post() As Boolean

        ' If either combo has no selection, the Else branch reports which one and puts focus on
        ' its text box.
        If Not cmbInvoices.SelectedItem Is Nothing And Not cmbProducts.SelectedItem Is Nothing Then

            Dim iProduct As Integer = CInt(cmbProducts.SelectedItem.DataValue)
            Dim iInvoice As Integer = CInt(cmbInvoices.SelectedItem.DataValue)

            Dim lstDetails As New InvoiceDetailList

            ' Bring in the invoice detail to credit
            Dim objInvoice As Invoice = _Invoices.Find(iInvoice)
            ' Lines from other invoices on the same posting are loaded into this same list below,
            ' with False as the first argument, so they are credited in the same MassCredit call.
            lstDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, iInvoice)
            ' PostingID is tested as a Boolean here, so any nonzero posting counts.
            If objInvoice.PostingID Then
                ' If part of a posting, also include those invoices
                For Each v_objInvoice As Invoice In _Invoices
                    If v_objInvoice.InvoiceID <> objInvoice.InvoiceID AndAlso _
                        v_objInvoice.PostingID AndAlso v_objInvoice.PostingID = objInvoice.PostingID Then
                        ' The default button is Cancel. Only Yes adds that invoice; No or Cancel
                        ' skips it, and the loop still asks about the rest.
                        If MessageBox.Show("Invoice with Reference " & v_objInvoice.Reference & " is included in this posting.  Do you want to include this invoice in the credit?", "", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3) = Windows.Forms.DialogResult.Yes Then
                            lstDetails.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceID, v_objInvoice.InvoiceID)
                        End If
                    End If
                Next
            End If

            Dim db As clDatabase.Database = Globals.GlobalSettings.Database
            Dim bSuccess As Boolean = False
            Dim objInvoiceDetail As InvoiceDetail
            ' Stamps the selected reason on every collected line before anything is written.
            For Each objInvoiceDetail In lstDetails
                ' Get the credit reason
                If _HaveCreditReasons Then
                    If cmbReason.SelectedItem Is Nothing Then
                        MsgBox("Please select a credit reason.")
                        ' Exit Function returns the default False, so the form stays open and no
                        ' transaction is started.
                        Exit Function
                    Else
                        objInvoiceDetail.CreditReason = cmbReason.SelectedItem.DataValue
                    End If
                End If
            Next

            Try
                ' MassCredit runs between JoinTransaction and CommitTransaction; any exception
                ' rolls back, shows its message and leaves bSuccess False.
                db.JoinTransaction()
                ' iProduct is 0 when ALL PRODUCTS is selected.
                lstDetails.MassCredit(iProduct)
                db.CommitTransaction()
                bSuccess = True
            Catch ex As Exception
                db.RollbackTransaction()
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try

            If bSuccess Then MsgBox("Credits have been prepared and may be reviewed through the order credits screen.  After reviewing the results, post the credits to return money to the resident accounts.", MsgBoxStyle.Information, "Credits Prepared")

            Return bSuccess

        Else

            ' The invoice is checked before the product, so when both are missing only the invoice
            ' message is shown.
            If cmbInvoices.SelectedItem Is Nothing Then
                MessageBox.Show("Select or enter a valid invoice first", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                nmInvoice.Focus()
                Return False
            End If

            If cmbProducts.SelectedItem Is Nothing Then
                MessageBox.Show("Select or enter a valid product first.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                nmProduct.Focus()
                Return False
            End If

        End If

    End Function

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        Me.Close()

    End Sub

    Private Sub nmInvoice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nmInvoice.KeyPress

        ' Enter moves from the invoice box to the product box; Enter there runs the OK path.
        If e.KeyChar = vbCr Then nmProduct.Focus()

    End Sub

    Private Sub nmInvoice_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmInvoice.ValueChanged

        If Not _SelectionUpdating Then

            _SelectionUpdating = True
            Try
                ' A blank box leaves the invoice combo as it is.
                If nmInvoice.Text.Trim <> "" Then
                    Dim objInvoice As Invoice
                    Dim iInvoice As Integer = 0
                    ' Trimmed text must equal Reference exactly. With no match, iInvoice stays 0
                    ' and is searched for below like any other ID.
                    For Each objInvoice In _Invoices
                        If objInvoice.Reference = nmInvoice.Text.Trim Then
                            iInvoice = CInt(objInvoice.InvoiceID)
                            Exit For
                        End If
                    Next

                    Dim bFoundProduct As Boolean = False
                    Dim objItem As Infragistics.Win.ValueListItem
                    For Each objItem In cmbInvoices.Items
                        If objItem.DataValue = iInvoice Then
                            ' The flag is cleared for this assignment, so cmbInvoice_SelectionChanged
                            ' reloads the reason list for this invoice.
                            _SelectionUpdating = False
                            cmbInvoices.SelectedItem = objItem
                            _SelectionUpdating = True
                            bFoundProduct = True
                            Exit For
                        End If
                    Next
                    ' This clearing happens with the flag set, so cmbInvoice_SelectionChanged
                    ' ignores it and the previous invoice's reason list stays. Post then reports
                    ' that no invoice is selected.
                    If Not bFoundProduct Then cmbInvoices.SelectedItem = Nothing
                End If
            Catch ex As Exception

            End Try
            ' The empty Catch ensures the flag is always reset here.
            _SelectionUpdating = False

        End If

    End Sub

    Private Sub nmProduct_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmProduct.ValueChanged

        If Not _SelectionUpdating Then

            _SelectionUpdating = True
            Try
                If nmProduct.Text.Trim <> "" Then
                    Dim bFoundProduct As Boolean = False
                    Dim objItem As Infragistics.Win.ValueListItem
                    For Each objItem In cmbProducts.Items
                        If nmProduct.Text.Trim <> "" Then
                            ' The order-code lookup gives the same product on every pass; the loop
                            ' looks for the combo item whose DataValue equals that ProductID.
                            Dim objProduct As Product = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, nmProduct.Text.Trim)
                            If Not objProduct Is Nothing Then
                                If objItem.DataValue = objProduct.ProductID Then
                                    cmbProducts.SelectedItem = objItem
                                    bFoundProduct = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    ' An unknown order code clears the product combo, so Post asks for a valid
                    ' product.
                    If Not bFoundProduct Then cmbProducts.SelectedItem = Nothing
                End If
            Catch ex As Exception

            End Try
            _SelectionUpdating = False

        End If


    End Sub

    Private Sub nmProduct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nmProduct.KeyPress

        If e.KeyChar = vbCr Then
            ' Enter here goes through cmdOK_Click, with its reason check and Yes/No prompt.
            cmdOK_Click(cmdOK, EventArgs.Empty)
        End If

    End Sub

    Private Sub cmbInvoice_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvoices.SelectionChanged

        If Not _SelectionUpdating Then
            _SelectionUpdating = True
            Try
                If Not cmbInvoices.SelectedItem Is Nothing Then
                    ' The combo's DataValue is an InvoiceID, and it resolves back to the loaded
                    ' invoice.
                    Dim objInvoice As Invoice = _Invoices.Find(cmbInvoices.SelectedItem.DataValue)
                    If Not objInvoice Is Nothing Then
                        nmInvoice.Text = objInvoice.Reference
                        ' Both Text and Value are set while the flag is on, so
                        ' nmInvoice_ValueChanged returns without searching again.
                        nmInvoice.Value = objInvoice.Reference

                        Dim uid As Guid
                        ' Onsite invoices take the default reason from the first customer detail
                        ' of the configured onsite customer. Other invoices parse a user-option
                        ' string as a Guid and fall back to Guid.Empty when parsing fails.
                        If objInvoice.IsOnsite Then
                            Dim dl As CustomerDetailList = New CustomerDetailList()
                            dl.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, Globals.GlobalSettings.UserOptions.OnsiteCustomerID)
                            If dl.Count > 0 Then
                                uid = dl.Item(0).DefaultMassCreditReason
                            Else
                                uid = Guid.Empty
                            End If
                        Else
                            Try
                                uid = New Guid(Globals.GlobalSettings.UserOptions.OrderCreditReasonDefaultMassReason)
                            Catch ex As Exception
                                uid = Guid.Empty
                            End Try
                        End If


                        Dim iCreditReasonID As Integer = 0
                        Dim lstReasons As New CreditReasonList
                        ' Turns the default reason Guid into an integer CreditReasonID; when
                        ' nothing is found it stays 0, which selects the blank entry below.
                        lstReasons.DBFind(True, CreditReasonList.DBFindEnum.AllCurrentByCeditReasonID, uid)
                        If lstReasons.Count > 0 Then
                            iCreditReasonID = lstReasons(0).CreditReasonID
                        Else
                            iCreditReasonID = 0
                        End If

                        lstReasons = New CreditReasonList

                        ' Onsite invoices are offered normal-credit reasons, and all other
                        ' invoices are offered mass-credit reasons.
                        If objInvoice.IsOnsite Then
                            lstReasons.DBFind(True, CreditReasonList.DBFindEnum.FindByCreditReasonsTypeID, CreditReason.CreditTypes.NormalCredit)
                        Else
                            lstReasons.DBFind(True, CreditReasonList.DBFindEnum.FindMassCreditReasonsByAvailabilityID)
                        End If

                        lstReasons.ActivateFilter("", "CodeDescription asc")

                        cmbReason.Items.Clear()
                        If lstReasons.Count > 0 Then

                            Dim itm As Infragistics.Win.ValueListItem
                            itm = New Infragistics.Win.ValueListItem
                            itm.DisplayText = " "   ' changed to " " to allow autoFilter to work even when empty  
                            itm.DataValue = 0
                            ' The blank entry goes first with value 0. It is preselected only when
                            ' no default reason was found.
                            cmbReason.Items.Add(itm)
                            If (iCreditReasonID = 0) Then
                                cmbReason.SelectedItem = itm
                            End If

                            For Each reason As CreditReason In lstReasons
                                itm = New Infragistics.Win.ValueListItem
                                itm.DisplayText = reason.CodeDescription
                                itm.DataValue = reason.CreditReasonID
                                cmbReason.Items.Add(itm)
                                ' If the default ID is nonzero but not in this list, nothing ends
                                ' up selected, and cmdOK_Click then refuses to continue.
                                If (reason.CreditReasonID = iCreditReasonID) Then
                                    cmbReason.SelectedItem = itm
                                End If
                                ' Set on each pass, but it only matters that at least one reason
                                ' was added.
                                _HaveCreditReasons = True
                            Next

                            EnableCreditReasons(True)
                        Else
                            ' With no reasons, the row is hidden and the flag is cleared, so OK
                            ' and Post skip the reason check.
                            EnableCreditReasons(False)
                            _HaveCreditReasons = False
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
            _SelectionUpdating = False
        End If
    End Sub

    Private Sub cmbProducts_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProducts.SelectionChanged
        If Not _SelectionUpdating Then
            _SelectionUpdating = True
            Try
                If Not cmbProducts.SelectedItem Is Nothing Then
                    ' If the selected ID finds no product, as may happen for the ALL PRODUCTS
                    ' value 0, nmProduct keeps its previous text.
                    Dim objProduct As Product = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, cmbProducts.SelectedItem.DataValue)
                    If Not objProduct Is Nothing Then
                        nmProduct.Text = objProduct.OrderCode
                        nmProduct.Value = objProduct.OrderCode
                    End If
                End If
            Catch ex As Exception

            End Try
            _SelectionUpdating = False
        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the reason label and combo together. The form grows to 400 high when they are
    ''' shown and shrinks to 325 when hidden, with the width fixed at 416.
    ''' </summary>
    Private Sub EnableCreditReasons(ByVal Enable As Boolean)
        If Not Enable Then
            cmbReason.Visible = False
            lblReason.Visible = False
            Me.Size = New System.Drawing.Size(416, 325)
        Else
            cmbReason.Visible = True
            lblReason.Visible = True
            Me.Size = New System.Drawing.Size(416, 400)
        End If
    End Sub

End Class
