' A user control that shows one customer's vending machines from the database in a grid and lets
' the user add, edit, copy, enable or disable them. LoadMachines queries by the Customer's
' EntityID, rebinds the grid, then fills a cache of the customer's web-side machines, which is
' passed to the edit dialog. Edit, copy and toggle actions read the first selected row's
' VendingMachineID and look it up in the loaded list, so LoadMachines must run first. Each saved
' change calls LoadMachines again.
Imports libLockdown
Imports libLockdown.LockdownTransactionsWeb
Imports libLockdown.Globals

Public Class ucVendingMachineList

    Public Event LocationsChanged(ByVal VendingLocationID As Integer)

    ''' <summary>
    ''' Database list that the grid binds to directly; selected rows are resolved back to objects
    ''' here by VendingMachineID.
    ''' </summary>
    Private _VendingMachines As New VendingMachineList
    ''' <summary>
    ''' Web-side machines kept for the control's lifetime. Once it has entries it is never
    ''' refetched; an empty or failed fetch leaves it empty, so the next load tries again.
    ''' </summary>
    Private _WebMachines As New List(Of GetVendingMachinesResult)

    Public Property Customer As FinancialEntity = Nothing

    Public Sub LoadMachines()
        LoadMachines(False)
    End Sub

    Public Sub LoadMachines(ByVal LoadWeb As Boolean)

        ' Customer must be set before this call, because the web loader's customer check comes
        ' after this line.
        _VendingMachines.DBFind(True, VendingMachineList.DBFindEnum.ByCustomerID, Customer.EntityID)
        BindVendingMachineGrid(_VendingMachines)

        ' Runs on every load, but only calls the service while the cache is empty. Errors are
        ' logged there, not raised.
        LoadVendingMachinesFromWeb()

    End Sub

    Private Function BindVendingMachineGrid(ByVal VendingMachines As VendingMachineList)

        ' Painting is suspended while the selection is cleared and the source is swapped, so the
        ' grid redraws once. Selected is checked for Nothing before its rows are read.
        gridVendingMachines.BeginUpdate()
        If Not IsNothing(gridVendingMachines.Selected) Then
            If gridVendingMachines.Selected.Rows.Count > 0 Then gridVendingMachines.Selected.Rows.Clear()
        End If
        gridVendingMachines.DataSource = VendingMachines
        gridVendingMachines.DataBind()
        gridVendingMachines.EndUpdate()

    End Function

    Private Sub lblAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdd.Click
        ShowVendingMachine(Nothing)

    End Sub

    Private Sub lblEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEdit.Click

        If gridVendingMachines.Selected.Rows.Count > 0 Then
            Dim vmToEdit As VendingMachine
            vmToEdit = _VendingMachines.FindByType(VendingMachineList.FindEnum.ByVendingMachineID, CInt(gridVendingMachines.Selected.Rows(0).Cells("VendingMachineID").Value))
            ShowVendingMachine(vmToEdit)
        Else
            MsgBox("Select a vending machine first.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Handles both the Delete and Enable labels. The selection handler shows only the label that
    ''' matches the row's IsActive value, and this code flips IsActive, so one routine disables an
    ''' active machine or enables an inactive one.
    ''' </summary>
    Private Sub lblDelete_Click(sender As Object, e As System.EventArgs) Handles lblDelete.Click, lblEnable.Click

        If gridVendingMachines.Selected.Rows.Count > 0 Then

            ' The vending machine must be linked to the website before it can be enabled.
            Dim vm As VendingMachine
            vm = _VendingMachines.FindByType(VendingMachineList.FindEnum.ByVendingMachineID, CInt(gridVendingMachines.Selected.Rows(0).Cells("VendingMachineID").Value))
            ' GUIDReference is compared as a "D" format string, which is hyphenated with no
            ' braces. Enabling an unlinked machine is refused before any flip or save.
            If Not vm.IsActive AndAlso vm.GUIDReference = Guid.Empty.ToString("D") Then
                MsgBox("This vending machine must be linked to the website before it can be enabled.", MsgBoxStyle.Information)
            Else
                ' The flipped flag is saved, and the reload rebinds the grid so the row and the
                ' labels reflect the database.
                vm.IsActive = Not vm.IsActive
                vm.DBUpdate(Nothing)
                LoadMachines()
            End If

        Else
            MsgBox("Select a vending machine first.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' A Nothing argument leaves the dialog's VMachine unset, which is how Add opens it for a new
    ''' machine. The list reloads only when the dialog returns OK.
    ''' </summary>
    Private Sub ShowVendingMachine(ByVal VMachine As VendingMachine)

        Dim frmVMEdit As New frmVendingMachineEdit
        frmVMEdit.Customer = Customer
        frmVMEdit.WebMachines = _WebMachines

        If Not IsNothing(VMachine) Then
            frmVMEdit.VMachine = VMachine
        End If

        If frmVMEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            LoadMachines()
        End If

    End Sub

    Private Sub gridVendingMachines_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles gridVendingMachines.AfterSelectChange

        If gridVendingMachines.Selected.Rows.Count > 0 Then
            ' For example, a row with IsActive True shows Delete and hides Enable.
            If CBool(gridVendingMachines.Selected.Rows(0).Cells("IsActive").Value) Then
                lblDelete.Visible = True
                lblEnable.Visible = False
            Else
                lblDelete.Visible = False
                lblEnable.Visible = True
            End If
            lblEdit.Visible = True

            lblCopy.Visible = True
        Else
            lblEdit.Visible = False
            lblEnable.Visible = False
            lblDelete.Visible = False
            lblCopy.Visible = False
        End If

    End Sub

    Private Sub gridVendingMachines_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridVendingMachines.DoubleClickRow
        ' Reuses the edit handler, including its check for a selected row.
        lblEdit_Click(Me, Nothing)
    End Sub

    Private Sub lblCopy_Click(sender As Object, e As System.EventArgs) Handles lblCopy.Click

        Dim vmToCopy As VendingMachine
        If gridVendingMachines.Selected.Rows.Count > 0 Then

            Dim frm As New frmGetInfo
            ' The new machine's name is capped at 50 characters.
            frm.MaxInputLength = 50

            If frm.ShowDialog("Please enter the name of your new Vending Machine.", "New Vending Machine Name", frmGetInfo.DataType.Text) = Windows.Forms.DialogResult.OK Then
                Dim newVM As VendingMachine
                vmToCopy = _VendingMachines.FindByType(VendingMachineList.FindEnum.ByVendingMachineID, CInt(gridVendingMachines.Selected.Rows(0).Cells("VendingMachineID").Value))
                newVM = vmToCopy.CopyVendingMachine(CStr(frm.UserInput))

                ' The copy is opened in the edit dialog, so the list reloads only if that dialog
                ' returns OK.
                ShowVendingMachine(newVM)

            Else
                MessageBox.Show(Me, "You need to enter the name of your new vending machine to create a copy.", "Copy Vending Machine", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Else
            MessageBox.Show(Me, "You need to select a vending machine first.", "Select a Vending Machine", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub LoadVendingMachinesFromWeb()
        Try


            If _WebMachines.Count > 0 Then Exit Sub 'we already pulled them

            If IsNothing(Customer) Then
                ' These exceptions end the fetch early; the Catch below logs their message and
                ' leaves the cache empty.
                Throw New ArgumentNullException("No customer is selected.")
            End If

            Dim cusDetail As CustomerDetail = Customer.GetCustomerDetail
            If IsNothing(cusDetail) Then
                Throw New ArgumentNullException(String.Format("No customer detail for customer {0}", Customer.Name))
            End If
            If String.IsNullOrEmpty(cusDetail.WebPackEmailCode) Then
                Throw New ArgumentNullException(String.Format("No web pack email code for customer {0}", Customer.Name))
            End If

            ' The service takes an array of customer codes; only this customer's single code is
            ' sent.
            Dim custCodes As New List(Of String) From {cusDetail.WebPackEmailCode}

            Dim Service As LockdownTransactionsWeb.LockdownWeb
            Dim webVM As LockdownTransactionsWeb.GetVendingMachinesResult()

            Service = GlobalSettings.GetLockdownTransactionWebService
            webVM = Service.GetVendingMachines(GlobalSettings.UserOptions.AlvoZaKioskServiceToken(""), custCodes.ToArray, WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds))

            For Each c As LockdownTransactionsWeb.GetVendingMachinesResult In webVM
                _WebMachines.Add(c)
            Next

        Catch ex As Exception
            ' A failure only writes an error entry, so the grid still shows the database machines
            ' and the edit dialog gets an empty web list.
            EventLogEntry(Me.GetType, String.Format("Error loading vending machines from the website: {0}", ex.Message), EventLogType.Error)
        End Try


    End Sub


End Class
