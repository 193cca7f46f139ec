' Lists customers in a grid and offers actions on the selected one. Start resets the inactive flag
' and calls LoadCustomers, which queries the database and hands the result to BindCustomerGrid to
' show or hide the grid. Creating, editing or revealing inactive customers all end by calling
' LoadCustomers again, so the grid shows the latest database state. The send-file and print-menu
' handlers re-read the selected customer by EntityID, then either push export files through
' FileTransfer or build an order-menu report from that customer's price list and user options.
Imports System.Drawing.Printing
Imports System.IO
Imports libLockdown
Imports libLockdown.Globals

Public Class ucINVCustomers
    ''' <summary>
    ''' Read by LoadCustomers to choose between all customers and active ones only; once
    ''' lblShowInactive sets it, it stays True until Start runs again.
    ''' </summary>
    Private _ShowInactive As Boolean = False

    Public Sub Start()
        Me.cmdNew.Visible = True

        _ShowInactive = False

        LoadCustomers()

        ' Order matters here: the onsite check runs second, so when onsite inventory is disabled
        ' the send-file label ends up hidden even if file transfer is enabled.
        If GlobalSettings.UserOptions.FileTransferEnabled Then
            Me.lblSendFile.Visible = True
        End If

        If Not (GlobalSettings.UserOptions.EnableOnsiteInventory()) Then
            cmdNew.Visible = True
            lblSendFile.Visible = False
            lblPrintMenu.Visible = False
        End If
    End Sub

    Public Function LoadCustomers()
        Dim bFilter As Boolean

        bFilter = True


        ' Admins pass False as the last DBFind argument and every other user passes True.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then bFilter = False

        If _ShowInactive Then
            Me.Customers.DBFind(True, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.Customer, bFilter)
        Else
            Me.Customers.DBFind(True, FinancialEntityList.DBFindEnum.AllActive, FinancialEntity.EntityGroupEnum.Customer, bFilter)
        End If

        ' An empty filter keeps every loaded row, and the rows are sorted by Name ascending.
        Me.Customers.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        BindCustomerGrid()

    End Function

    Private Function BindCustomerGrid()
        ' With zero customers the grid and its hint label are only hidden; DataSource is not
        ' rebound, so the previous binding stays attached.
        If Me.Customers.Count > 0 Then
            gridCustomers.BeginUpdate()

            ' Any earlier selection is cleared before rebinding, and the work sits inside
            ' BeginUpdate/EndUpdate so the grid redraws once at the end.
            If gridCustomers.Selected Is Nothing = False Then
                If gridCustomers.Selected.Rows.Count > 0 Then
                    gridCustomers.Selected.Rows.Clear()
                End If
            End If

            Me.gridCustomers.Visible = True
            Me.lblDoubleClick.Visible = True

            Me.gridCustomers.DataSource = Me.Customers
            Me.gridCustomers.DataBind()
            gridCustomers.EndUpdate()
        Else
            Me.gridCustomers.Visible = False
            Me.lblDoubleClick.Visible = False
        End If
    End Function

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' The CType cast throws if the parent form is not a Form1.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim custEdit As New frmINVCustomerEdit

        ' A fresh FinancialEntity goes to the edit dialog, which is shown modally, so the reload
        ' below runs only after the dialog closes.
        custEdit.Customer = New FinancialEntity

        custEdit.ShowDialog()

        Me.LoadCustomers()
    End Sub

    Private Sub cmdNewMult_Click(sender As Object, e As EventArgs)
        Dim custEdit As New frmINVCustomerEdit

        custEdit.Customer = New FinancialEntity

        custEdit.ShowDialog()

        Me.LoadCustomers()
    End Sub


    Private Sub gridCustomers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridCustomers.DoubleClick
        If gridCustomers.Selected.Rows.Count > 0 Then
            Dim custEdit As New frmINVCustomerEdit

            ' Only the first selected row is used; its EntityID cell text goes through CLng, which
            ' throws if the text is not numeric, and the lookup searches the list already loaded
            ' in memory.
            custEdit.Customer = Customers.Find(CLng(gridCustomers.Selected.Rows(0).Cells("EntityID").Text))

            custEdit.ShowDialog()

            ' The list is reloaded whatever way the dialog was closed.
            Me.LoadCustomers()
        End If
    End Sub

    Private Sub lblShowInactive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblShowInactive.Click
        _ShowInactive = True

        LoadCustomers()
    End Sub

    Private Sub lblSendFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSendFile.Click
        Dim pWait As New frmWait
        Try
            If gridCustomers.Selected.Rows.Count > 0 Then
                Dim cl As New FinancialEntityList
                ' The customer is fetched again from the database by the selected row's EntityID,
                ' not taken from the grid's list, so the send uses current data.
                cl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, gridCustomers.Selected.Rows(0).Cells("EntityID").Value)
                If cl.Count > 0 Then
                    Dim strExportFolder As String
                    ' The file path is the customer's IO folder joined with the configured export
                    ' file name; for example, folder C:\Out\Cust1 and name products.xml give
                    ' C:\Out\Cust1\products.xml.
                    strExportFolder = System.IO.Path.Combine(cl(0).GetCustomerIOPath(True), GlobalSettings.UserOptions.CustomerProductExportFileName)
                    If File.Exists(strExportFolder) Then
                        ' Webservice transfer is requested only when both the global option and
                        ' the customer's own flag are True; otherwise the last argument is False.
                        libLockdown.FileTransfer.SendFile(strExportFolder, cl(0).GetCustomerDetail.Code, GlobalSettings.UserOptions.WebserviceFileTransferEnabled AndAlso cl(0).GetCustomerDetail.WebserviceFileTransfer, cl(0).GetCustomerDetail().WebPackEmailCode)
                    Else
                        MessageBox.Show("Could not find " & strExportFolder, "File Not Found", MessageBoxButtons.OK)
                    End If

                    'Send Vending Menu
                    Dim machines As New VendingMachineList
                    ' The vending file is tried even when the product file was missing, but only
                    ' if the customer has at least one vending machine.
                    machines.DBFind(True, VendingMachineList.DBFindEnum.ByCustomerID, cl(0).EntityID)
                    If machines.Count > 0 Then
                        Dim strExportFolder2 As String
                        strExportFolder2 = System.IO.Path.Combine(cl(0).GetCustomerIOPath(True), GlobalSettings.UserOptions.CustomerVendingMachineExportFileName)
                        If File.Exists(strExportFolder2) Then
                            libLockdown.FileTransfer.SendFile(strExportFolder2, cl(0).GetCustomerDetail.Code, GlobalSettings.UserOptions.WebserviceFileTransferEnabled AndAlso cl(0).GetCustomerDetail.WebserviceFileTransfer, cl(0).GetCustomerDetail().WebPackEmailCode)
                        Else
                            MessageBox.Show("Could not find " & strExportFolder2, "File Not Found", MessageBoxButtons.OK)
                        End If
                    End If
                Else
                    MessageBox.Show("Could not find customer in the database", "Lockdown", MessageBoxButtons.OK)
                End If
            Else
                MessageBox.Show("You must select a customer to send the file to.", "Lockdown", MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            ' Any exception from the lookup or either send is caught here and shown with its
            ' message as a warning.
            MessageBox.Show("There was a problem sending the file to the customer." & vbCrLf & ex.Message, "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally closes the wait form on every path, including the early message branches and
            ' exceptions.
            pWait.Close()
        End Try
    End Sub

    Private Sub lblPrintMenu_Click(sender As Object, e As EventArgs) Handles lblPrintMenu.Click
        If gridCustomers.Selected.Rows.Count > 0 Then
            Dim cl As New FinancialEntityList
            ' As in the send handler, the customer is re-read from the database using the first
            ' selected row's EntityID.
            cl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, gridCustomers.Selected.Rows(0).Cells("EntityID").Value)

            If cl.Count = 0 Then
                MessageBox.Show("Could not find customer in the database", "Lockdown", MessageBoxButtons.OK)
                Exit Sub
            End If
            Dim p As PriceList = cl(0).GetPricelist
            ' A customer without a price list gets a message and no report is built.
            If p Is Nothing = False Then
                Dim rMenu As New rptOrderMenu(0)
                rMenu.ProductGroups = GlobalSettings.SiteProductGroups
                rMenu.Products = GlobalSettings.AllProducts
                rMenu.PriceList = p
                rMenu.EndNotes = GlobalSettings.UserOptions.MenuEndNotes
                rMenu.BoldEndNotes = GlobalSettings.UserOptions.MenuBoldEndNotes
                rMenu.ShowGroupHeaders = GlobalSettings.UserOptions.MenuShowCategories
                rMenu.ShowHeader = GlobalSettings.UserOptions.MenuShowPageHeader
                rMenu.ShowColumns = GlobalSettings.UserOptions.MenuPrintColumns
                rMenu.ShowTinyDescriptions = GlobalSettings.UserOptions.MenuShowShortDescriptions
                ' Paper size, print size and orientation all come from the user options, so every
                ' printed menu uses the same layout.
                rMenu.PageSettings.PaperKind = GlobalSettings.UserOptions.MenuPaperSize
                rMenu.ProductSize = GlobalSettings.UserOptions.MenuPrintSize
                rMenu.PageSettings.Orientation = GlobalSettings.UserOptions.MenuPaperOrientation
                rMenu.CustomerName = cl(0).Name
                rMenu.Document.Name = "Menu"
                ShowReport(ViewPrintEnum.View, rMenu, "", 1)
            Else
                MessageBox.Show("This customer does not have a price list assigned.", "Lockdown", MessageBoxButtons.OK)
            End If
        Else
            ' This branch is reached when no grid row is selected.
            MessageBox.Show("Select a PriceList First")
        End If
    End Sub
End Class
