' A user control that lists price lists in an Infragistics grid and launches the screens that
' create, copy, edit, delete, print, export, import and menu-print them. Start loads every user
' first and then calls LoadPriceLists, which queries, sorts and binds the grid; InitializeRow
' relies on that user list to show who last changed each row. Most actions read the PriceListID of
' the first selected row and then refetch that price list from the database by ID. Actions that
' change data reopen or reload the grid through LoadPriceLists afterwards, so the grid reflects
' the saved state.
Imports clDatabase
Imports libLockdown

Public Class ucINVPriceLists

    ''' <summary>
    ''' Cache of all users, filled in Start, used only to turn LastUpdateUserID into a display name
    ''' when rows are initialised.
    ''' </summary>
    Dim _Users As New UserList
    ''' <summary>
    ''' True while the pointer is over a column header or scroll bar, so the double-click handler
    ''' can ignore double-clicks on those parts instead of opening the editor.
    ''' </summary>
    Dim GridDoubleClickFlag As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub gridPricelists_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridPricelists.MouseEnterElement

        ' Only headers and scroll bars change the flag; entering a cell leaves it as it was.
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = True
        End If

    End Sub

    Private Sub gridPricelists_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles gridPricelists.MouseLeaveElement

        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = False
        End If

    End Sub

    Public Sub Start()

        ' Users must be loaded before the grid is bound, because binding raises InitializeRow,
        ' which looks each row's user up in _Users.
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

        LoadPriceLists()

    End Sub
#Region "DATABASES"

    Public Function LoadPriceLists()

        ' GetAll becomes True only for users with the CustomerPrices access flag, and is passed to
        ' DBFind as its third argument.
        Dim GetAll As Boolean = False

        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CustomerPrices) Then GetAll = True

        PriceLists.DBFind(PriceListList.DBFindEnum.All, 0, GetAll)
        ' Empty filter text with "Name ASC" keeps every current row and sorts the list
        ' alphabetically by name before binding.
        PriceLists.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        BindPriceListGrid()

    End Function

    Private Function BindPriceListGrid()

        ' With no price lists the grid and its double-click hint are hidden rather than bound to
        ' an empty source.
        If PriceLists.Count > 0 Then
            gridPricelists.BeginUpdate()
            ' Any old selection is cleared before rebinding, so a stale row is not left selected
            ' after a reload; BeginUpdate and EndUpdate stop the grid repainting midway.
            If Not gridPricelists.Selected Is Nothing Then
                If gridPricelists.Selected.Rows.Count > 0 Then
                    gridPricelists.Selected.Rows.Clear()
                End If
            End If
            gridPricelists.Visible = True
            Me.lblDoubleClick.Visible = True
            gridPricelists.DataSource = PriceLists
            gridPricelists.DataBind()
            gridPricelists.EndUpdate()
        Else
            gridPricelists.Visible = False
            Me.lblDoubleClick.Visible = False
        End If
    End Function

#End Region

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click

        ' Assumes the control is hosted on a Form1, whose DisplayStack removes this screen; the
        ' cast throws if the parent form is of another type.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click

        Dim NewForm As New frmINVPriceListEdit
        Dim PL As PriceList

        Dim msg As Microsoft.VisualBasic.MsgBoxResult

        msg = MsgBox("This will create a completely new pricelist with zero prices." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel)
        ' Only Yes proceeds; No and Cancel both leave everything unchanged.
        If msg = MsgBoxResult.Yes Then
            PL = New PriceList
            PL.Name = "NEW PRICELIST"
            ' The new record is given a placeholder name and DBNew is called before the editor
            ' opens, so the editor works on a price list that has already gone through DBNew.
            PL.DBNew(Nothing)

            NewForm.PriceList = PL
            NewForm.ShowDialog()
            ' Reloads after the modal editor closes, whether or not the user saved, so the new row
            ' appears in the grid.
            LoadPriceLists()
        End If

    End Sub

    Private Sub gridPriceLists_DoubleClick(sender As Object, e As EventArgs) Handles gridPricelists.DoubleClick

        ' Double-clicks that land on a header or scroll bar are ignored so that sorting or
        ' scrolling does not open the editor.
        If GridDoubleClickFlag Then Exit Sub

        If gridPricelists.Selected.Rows.Count > 0 Then
            Dim NewForm As New frmINVPriceListEdit
            ' The ID cell's text is converted to Long and looked up in the already loaded
            ' PriceLists rather than refetched from the database.
            NewForm.PriceList = PriceLists.Find(PriceListList.FindEnum.ByID, CType(gridPricelists.Selected.Rows(0).Cells.Item("PriceListID").Text, Long))
            NewForm.ShowDialog()
            LoadPriceLists()
        End If

    End Sub

    Private Sub gridPricelists_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPricelists.InitializeRow

        ' Rows whose LastUpdateUserID is not numeric, such as empty values, keep a blank User
        ' cell.
        If IsNumeric(e.Row.Cells.Item("LastUpdateUserID").Value) Then
            Dim U As User = _Users.Find(e.Row.Cells.Item("LastUpdateUserID").Value)
            e.Row.Cells.Item("User").Value = U.DisplayName
        End If

    End Sub

    Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click

        Dim NewForm As New frmINVPriceListEdit
        Dim PL As PriceList

        If gridPricelists.Selected.Rows.Count > 0 Then
            Dim msg As Microsoft.VisualBasic.MsgBoxResult

            msg = MsgBox("This will create a copy of the selected pricelist." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel)
            Dim CloneID As Integer
            ' The source ID is read before the answer is checked, so a non-numeric ID cell raises
            ' an error even when the user then declines.
            CloneID = CType(gridPricelists.Selected.Rows(0).Cells.Item("PriceListID").Text, Integer)
            If msg = MsgBoxResult.Yes Then
                PL = New PriceList
                PL.Name = "NEW PRICELIST"
                ' The copy takes its markup method and default tax rate from the selected grid row
                ' and records the source ID in ClonePriceListID; its name is the same placeholder
                ' used for a new list.
                PL.MarkupMethod = gridPricelists.Selected.Rows(0).Cells.Item("MarkupMethod").Value
                PL.ClonePriceListID = CloneID
                PL.TaxRateDefault = gridPricelists.Selected.Rows(0).Cells.Item("TaxRateDefault").Value
                PL.DBNew(Nothing)

                NewForm.PriceList = PL
                NewForm.ShowDialog()
                LoadPriceLists()
            End If
        Else
            MsgBox("Select a pricelist to copy first.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click

        Dim NewForm As New frmINVPriceListEdit
        Dim PL As PriceList

        If gridPricelists.Selected.Rows.Count > 0 Then
            Dim msg As Microsoft.VisualBasic.MsgBoxResult

            msg = MsgBox("This will permanently delete the selected pricelist." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel)
            Dim PLID As Integer
            PLID = CType(gridPricelists.Selected.Rows(0).Cells.Item("PriceListID").Text, Integer)
            If msg = MsgBoxResult.Yes Then
                Dim Orig As New PriceListList
                ' The record is refetched by ID so the delete acts on the stored price list rather
                ' than on the grid row.
                Orig.DBFind(PriceListList.DBFindEnum.ByID, PLID)
                If Orig.Count < 1 Then
                    MsgBox("Original pricelist cannot be found for deletion.", MsgBoxStyle.Critical)
                Else
                    Try
                        PL = Orig.Item(0)
                        ' Delete is followed by DBUpdate; any exception from either call is shown
                        ' to the user and the method carries on.
                        PL.Delete()
                        PL.DBUpdate(Nothing)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
                ' Runs after any Yes answer, including when the record was missing or the delete
                ' failed, so the grid always shows current data.
                LoadPriceLists()
            End If
        Else
            MsgBox("Select a pricelist to delete first.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click

        Dim NewForm As New frmINVPriceListEdit
        Dim PL As PriceList

        If gridPricelists.Selected.Rows.Count > 0 Then
            Dim PLID As Integer
            PLID = CType(gridPricelists.Selected.Rows(0).Cells.Item("PriceListID").Text, Integer)
            Dim Orig As New PriceListList
            ' Printing also refetches by ID; a missing record stops here with an error, and the
            ' modal print form gets the stored price list.
            Orig.DBFind(PriceListList.DBFindEnum.ByID, PLID)
            If Orig.Count < 1 Then
                MsgBox("Original pricelist cannot be found for printing.", MsgBoxStyle.Critical)
                Exit Sub
            Else
                Try
                    PL = Orig.Item(0)
                    Dim printForm As New frmINVPriceListPrint
                    printForm.PriceList = PL
                    printForm.ShowDialog()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MsgBox("Select a pricelist to print first.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub lblExport_Click(sender As Object, e As EventArgs) Handles lblExport.Click

        Dim PL As PriceList
        Dim PLID As Integer
        Dim customerList As String = ""

        If gridPricelists.Selected.Rows.Count > 0 Then
            PLID = CType(gridPricelists.Selected.Rows(0).Cells.Item("PriceListID").Text, Integer)
            Dim Orig As New PriceListList
            Orig.DBFind(PriceListList.DBFindEnum.ByID, PLID)
            If Orig.Count < 1 Then
                MsgBox("Original pricelist cannot be found for exporting.", MsgBoxStyle.Critical)
                Exit Sub
            Else
                Try
                    PL = Orig.Item(0)

                    ' allFE is reused for every entity lookup below and only its first item is
                    ' used, and feids records the customers already given the full export so the
                    ' vending-machine pass can skip them.
                    Dim allFE As New FinancialEntityList
                    Dim cd As CustomerDetail
                    Dim cds As New CustomerDetailList
                    Dim feids As New List(Of Integer)

                    ' First pass: every customer whose detail record points at this price list
                    ' gets its price list, vending machines and credit reasons exported, and is
                    ' added to the list of names.
                    cds.DBFind(CustomerDetailList.DBFindEnum.ByPriceListID, PL.PriceListID)
                    For Each cd In cds
                        allFE.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, cd.EntityID)
                        If allFE.Count > 0 Then
                            Dim FE As FinancialEntity = allFE(0)
                            FE.ExportCustomerPriceList()
                            FE.ExportCustomerVendingMachines()
                            FE.ExportCustomerCreditReasons()
                            customerList &= FE.DisplayName & vbCrLf
                            feids.Add(FE.EntityID)
                        End If

                    Next

                    ' Second pass repeats the same customer query and exports vendor products; it
                    ' runs only after the first pass has finished for every customer, and a name
                    ' is added only if it is not already in the list.
                    cds.DBFind(CustomerDetailList.DBFindEnum.ByPriceListID, PL.PriceListID)
                    For Each cd In cds
                        allFE.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, cd.EntityID)
                        If allFE.Count > 0 Then
                            Dim FE As FinancialEntity = allFE(0)
                            FE.ExportCustomerVendorProducts()
                            If customerList.IndexOf(FE.DisplayName) = -1 Then customerList &= FE.DisplayName & vbCrLf
                        End If
                    Next

                    Dim VMs As New VendingMachineList
                    ' Third pass covers active machines using this price list whose customer was
                    ' not handled in the first pass; adding the ID to feids stops repeats, so if
                    ' customer 7 owns two such machines, only the first triggers an export.
                    VMs.DBFind(True, VendingMachineList.DBFindEnum.ActiveByPricelistID, PL.PriceListID)
                    For Each VM As VendingMachine In VMs
                        If (From int As Integer In feids Where int = VM.CustomerID).Count = 0 Then
                            allFE.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, VM.CustomerID)
                            If allFE.Count > 0 Then
                                Dim FE As FinancialEntity = allFE(0)
                                FE.ExportCustomerVendingMachines()
                                feids.Add(VM.CustomerID)
                                If customerList.IndexOf(FE.DisplayName) = -1 Then customerList &= FE.DisplayName & vbCrLf
                            End If
                        End If

                    Next
                    MsgBox("Pricelist exported to:" & vbCrLf & customerList, MsgBoxStyle.OkOnly, "Export Complete")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        Else
            MsgBox("Select a pricelist to export first.", MsgBoxStyle.Exclamation)
        End If


    End Sub

    Private Sub lblImport_Click(sender As Object, e As EventArgs) Handles lblImport.Click

        Dim NewForm As New frmINVPriceListEdit
        Dim PL As PriceList

        If gridPricelists.Selected.Rows.Count > 0 Then
            Dim PLID As Integer
            PLID = CType(gridPricelists.Selected.Rows(0).Cells.Item("PriceListID").Text, Integer)
            Dim Orig As New PriceListList
            Orig.DBFind(PriceListList.DBFindEnum.ByID, PLID)
            If Orig.Count < 1 Then
                MsgBox("Original pricelist cannot be found for importing.", MsgBoxStyle.Critical)
                Exit Sub
            Else
                Try
                    PL = Orig.Item(0)

                    Dim IO As TFFileFromString

                    ' The importer class follows the user's default export format: C2K and
                    ' GENERIC_ORDERIO use TFPriceListIO, TriaxiaCSV uses TFPriceListIOTC, and any
                    ' other format stops before a file is requested.
                    If GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.C2K Or GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.GENERIC_ORDERIO Then
                        IO = New TFPriceListIO
                        CType(IO, TFPriceListIO).PriceList = PL
                    ElseIf GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TriaxiaCSV Then
                        IO = New TFPriceListIOTC
                        CType(IO, TFPriceListIOTC).PriceList = PL
                    Else
                        MessageBox.Show("Price list import not supported for current export format.", "Import not supported")
                        Exit Sub
                    End If

                    Dim FN As String

                    FN = OpenFileDialogPath("Select File to Import", "")

                    ' An empty path from the dialog means nothing was chosen, and no import is
                    ' attempted.
                    If FN <> "" Then
                        IO.FileName = FN

                        ' The inner handler reports import errors as a likely file-format problem;
                        ' the outer handler catches failures outside that step. The grid is not
                        ' reloaded afterwards.
                        Try
                            IO.Import()
                            MsgBox("Pricelist imported.", MsgBoxStyle.OkOnly, "Import Complete")
                        Catch ex As Exception
                            MsgBox("There was an error in the import process.  Make sure the file is in the right format: " & ex.Message, MsgBoxStyle.OkOnly, "Import Error")
                        End Try
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        Else
            MsgBox("Select a pricelist to import first.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub lblPrintMenu_Click(sender As Object, e As EventArgs) Handles lblPrintMenu.Click

        Dim PLs As New PriceListList

        If gridPricelists.Selected.Rows.Count > 0 Then
            Dim PL As PriceList
            Dim PLID As Integer
            PLID = CType(gridPricelists.Selected.Rows(0).Cells.Item("PriceListID").Text, Integer)
            ' If the price list cannot be found by ID, the method ends silently without showing a
            ' report.
            PLs.DBFind(PriceListList.DBFindEnum.ByID, PLID)
            If PLs.Count > 0 Then 'Warehouse menu prints regardless of pricelists that don't have products on it
                PL = PLs.Item(0)

                Dim OrderMenu As New rptOrderMenu(0)
                ' The report combines the site product groups and all products with the chosen
                ' price list, while layout, paper size, orientation and end notes come from the
                ' user's menu options.
                OrderMenu.ProductGroups = GlobalSettings.SiteProductGroups
                OrderMenu.Products = GlobalSettings.AllProducts
                OrderMenu.PriceList = PL
                OrderMenu.EndNotes = GlobalSettings.UserOptions.MenuEndNotes
                OrderMenu.BoldEndNotes = GlobalSettings.UserOptions.MenuBoldEndNotes
                OrderMenu.ShowGroupHeaders = GlobalSettings.UserOptions.MenuShowCategories
                OrderMenu.ShowHeader = GlobalSettings.UserOptions.MenuShowPageHeader
                OrderMenu.ShowColumns = GlobalSettings.UserOptions.MenuPrintColumns
                OrderMenu.ShowTinyDescriptions = GlobalSettings.UserOptions.MenuShowShortDescriptions
                OrderMenu.PageSettings.PaperKind = GlobalSettings.UserOptions.MenuPaperSize
                OrderMenu.ProductSize = GlobalSettings.UserOptions.MenuPrintSize
                OrderMenu.PageSettings.Orientation = GlobalSettings.UserOptions.MenuPaperOrientation
                OrderMenu.Document.Name = "Menu"
                ' The report is opened in view mode; printing is left to the viewer.
                ShowReport(ViewPrintEnum.View, OrderMenu)
            End If
        Else
            MessageBox.Show("Please select a price list first.", "Select Price List")
        End If
    End Sub
End Class
