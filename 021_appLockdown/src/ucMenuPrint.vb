' Builds an order menu report (rptOrderMenu) and sends it to preview or the printer, keeping its
' layout choices in GlobalSettings.UserOptions. Start must run first: it fills the option combos
' and restores saved values, and the later handlers read those controls. The view, print and
' personal print buttons all go through RunReports. RunReports picks a price list, copies the
' product list, applies the control settings and hands the report to modPrinting.ShowReport. Save
' writes every option back to the user options. Personal print calls RunReports once for each
' qualifying customer.
Imports Infragistics.Win
Imports libLockdown
Imports clDatabase
Imports Infragistics.Win.UltraWinGrid

Public Class ucMenuPrint

    ''' <summary>
    ''' Each combo is filled before the saved values are restored, because the Display routines
    ''' select the saved item as they add each entry. The text, checkbox and column count values are
    ''' then copied straight from the user options.
    ''' </summary>
    Sub Start()
        DisplayMenuSizeTypes()
        DisplayMenuPaperTypes()
        DisplayMenuOrientationTypes()
        DisplayMenuSortTypes()
        DisplayRestrictions()

        txtEndNotes.Text = GlobalSettings.UserOptions.MenuEndNotes(String.Empty)
        txtBoldEndNotes.Text = GlobalSettings.UserOptions.MenuBoldEndNotes(String.Empty)
        chkCategoryHeaders.Checked = GlobalSettings.UserOptions.MenuShowCategories(String.Empty)
        chkPageHeader.Checked = GlobalSettings.UserOptions.MenuShowPageHeader(String.Empty)
        nmColumns.Value = GlobalSettings.UserOptions.MenuPrintColumns(String.Empty)
        chkShortDescriptions.Checked = GlobalSettings.UserOptions.MenuShowShortDescriptions(String.Empty)
        chkRestrictionOnMenu.Checked = GlobalSettings.UserOptions.MenuShowRestriction(String.Empty)


    End Sub

    ''' <summary>
    ''' Resident is Nothing for the general menu, which prints nmCopies copies. A resident gives a
    ''' personalized menu with one copy, named after that resident. The price list stays Nothing
    ''' when none of the lookups below yields an entity, and the report receives it that way.
    ''' </summary>
    Private Sub RunReports(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity)
        Dim nPricelistID As PriceList
        Dim lstCustomers As New FinancialEntityList
        Dim lstAccounts As New AccountList

        ' A default sale entity above zero, with onsite filtering off, takes the price list from
        ' the customer that entity points to. Every other case uses the onsite customer.
        If GlobalSettings.UserOptions.DefaultSaleEntityID(String.Empty) > 0& And GlobalSettings.UserOptions.FilterOrderPostByOnsiteCustomer(String.Empty) = False Then
            Dim lstTobacco As New FinancialEntityList
            Dim EntityTobacco As FinancialEntity
            Dim EntityCustomer As FinancialEntity
            Dim EntityLocation As FinancialEntity

            lstTobacco.dbfind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DefaultSaleEntityID(String.Empty))
            ' The fallback to the onsite customer happens only when the default entity itself is
            ' not found. If it is found but its CustomerID lookup returns nothing, nPricelistID
            ' stays Nothing.
            If lstTobacco.Count > 0 Then
                EntityTobacco = lstTobacco.Item(0)
                ' The same list is searched again by CustomerID, and its first item is then taken
                ' as the customer record.
                lstTobacco.dbfind(True, FinancialEntityList.DBFindEnum.EntityID, EntityTobacco.CustomerID)
                If lstTobacco.Count > 0 Then
                    EntityCustomer = lstTobacco.Item(0)
                    If EntityCustomer IsNot Nothing Then nPricelistID = EntityCustomer.GetPricelist()
                End If
            Else
                EntityLocation = GlobalSettings.OnsiteCustomer
                If EntityLocation IsNot Nothing Then nPricelistID = EntityLocation.GetPricelist()
            End If
        Else
            Dim EntityLocation As FinancialEntity
            EntityLocation = GlobalSettings.OnsiteCustomer
            If EntityLocation IsNot Nothing Then nPricelistID = EntityLocation.GetPricelist()
        End If

        Dim Preview As New rptOrderMenu(-1)
        Preview.ProductGroups = GlobalSettings.SiteProductGroups
        Preview.Products = GlobalSettings.AllProducts
        Preview.PriceList = nPricelistID
        Preview.EndNotes = txtEndNotes.Text
        Preview.BoldEndNotes = txtBoldEndNotes.Text
        Preview.ShowGroupHeaders = chkCategoryHeaders.Checked
        Preview.ShowHeader = chkPageHeader.Checked
        Preview.ShowColumns = nmColumns.Value
        Preview.Resident = Resident
        Preview.SpanishMenu = chkSpanish.Checked
        Preview.ShowTinyDescriptions = chkShortDescriptions.Checked
        Preview.RestrictionOnMenu = chkRestrictionOnMenu.Checked
        Preview.SortOrder = cmbSortOrder.Value

        Dim tmpList As ProductList
        tmpList = New ProductList
        ' The current product rows are copied into a new list's dataset. The Spanish fallback
        ' below edits that list, and that list is what the report receives.
        GlobalSettings.AllProducts.CopyInto(tmpList.BaseDataset, "", DataViewRowState.CurrentRows)
        For Each P As Product In tmpList
            ' Any product with no Spanish short description gets the English one, so a Spanish
            ' menu still shows text for every item.
            If P.ShortDescriptionSpanish = String.Empty Then P.ShortDescriptionSpanish = P.ShortDescription
        Next

        Preview.ProductGroups = GlobalSettings.SiteProductGroups
        Preview.Products = tmpList

        ' Index 0 is the "None" entry added first by DisplayRestrictions. Only a real Restriction
        ' object is ever assigned to the report.
        If cmbRestrictions.SelectedIndex <> 0 Then
            Preview.Restriction = cmbRestrictions.SelectedItem.DataValue
        End If

        ' Each unselected combo falls back to a default: Letter paper, Medium size, or orientation
        ' -1.
        If cmbPaperSize.SelectedIndex >= 0 Then
            Preview.PageSettings.PaperKind = cmbPaperSize.SelectedItem.DataValue
        Else
            Preview.PageSettings.PaperKind = Printing.PaperKind.Letter
        End If

        If cmbListType.SelectedIndex >= 0 Then
            Preview.ProductSize = cmbListType.SelectedItem.DataValue
        Else
            Preview.ProductSize = rptOrderMenu.ProductSizeEnum.Medium
        End If

        If cmbOrientation.SelectedIndex >= 0 Then
            Preview.PageSettings.Orientation = cmbOrientation.SelectedItem.DataValue
        Else
            Preview.PageSettings.Orientation = -1
        End If

        ' Only the end note texts are persisted on every run. The other options are stored only by
        ' cmdSave_Click.
        GlobalSettings.UserOptions.MenuEndNotes(String.Empty) = txtEndNotes.Text
        GlobalSettings.UserOptions.MenuBoldEndNotes(String.Empty) = txtBoldEndNotes.Text

        ' For a general menu, 3 in nmCopies prints three copies named "Menu". For a resident it is
        ' one copy named "Menu " plus the resident's ReceiptName.
        If Resident Is Nothing Then
            Preview.Document.Printer.PrinterSettings.Copies = nmCopies.Value
            Preview.Document.Name = "Menu"
        Else
            Preview.Document.Printer.PrinterSettings.Copies = 1
            Preview.Document.Name = "Menu " & Resident.ReceiptName
        End If

        ' The copy count set just above is passed through again to ShowReport.
        modPrinting.ShowReport(Destination, Preview, False, False, "", Preview.Document.Printer.PrinterSettings.Copies)
    End Sub

    ' ================================================================================================================================
    ' MENU PRINT FUNCTIONS
    ' ================================================================================================================================
    Private Sub DisplayMenuSizeTypes()
        ' Items are added in a fixed order, so index 0 to 4 maps to Small through 2X Large. The
        ' item whose value equals the saved MenuPrintSize is selected. If none matches, nothing is
        ' selected and RunReports uses Medium.
        Dim vlNew As ValueListItem

        Me.cmbListType.Clear()
        vlNew = New ValueListItem
        vlNew.DisplayText = "Small"
        vlNew.DataValue = rptOrderMenu.ProductSizeEnum.Small
        cmbListType.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuPrintSize(String.Empty) Then cmbListType.SelectedIndex = 0

        vlNew = New ValueListItem
        vlNew.DisplayText = "Medium"
        vlNew.DataValue = rptOrderMenu.ProductSizeEnum.Medium
        cmbListType.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuPrintSize(String.Empty) Then cmbListType.SelectedIndex = 1

        vlNew = New ValueListItem
        vlNew.DisplayText = "Large"
        vlNew.DataValue = rptOrderMenu.ProductSizeEnum.Large
        cmbListType.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuPrintSize(String.Empty) Then cmbListType.SelectedIndex = 2

        vlNew = New ValueListItem
        vlNew.DisplayText = "Extra Large"
        vlNew.DataValue = rptOrderMenu.ProductSizeEnum.XLarge
        cmbListType.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuPrintSize(String.Empty) Then cmbListType.SelectedIndex = 3

        vlNew = New ValueListItem
        vlNew.DisplayText = "2X Large"
        vlNew.DataValue = rptOrderMenu.ProductSizeEnum.XXLarge
        cmbListType.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuPrintSize(String.Empty) Then cmbListType.SelectedIndex = 4


    End Sub

    ''' <summary>
    ''' Letter is index 0 and Legal is index 1, matched against the saved MenuPaperSize. With no
    ''' match nothing is selected and RunReports uses Letter.
    ''' </summary>
    Private Sub DisplayMenuPaperTypes()
        Dim vlNew As ValueListItem

        Me.cmbPaperSize.Clear()

        vlNew = New ValueListItem
        vlNew.DisplayText = "Letter"
        vlNew.DataValue = Printing.PaperKind.Letter
        cmbPaperSize.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuPaperSize(String.Empty) Then cmbPaperSize.SelectedIndex = 0

        vlNew = New ValueListItem
        vlNew.DisplayText = "Legal"
        vlNew.DataValue = Printing.PaperKind.Legal
        cmbPaperSize.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuPaperSize(String.Empty) Then cmbPaperSize.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' The values are ActiveReports page orientations, matched against the saved
    ''' MenuPaperOrientation. With no match nothing is selected and RunReports sets orientation to
    ''' -1.
    ''' </summary>
    Private Sub DisplayMenuOrientationTypes()
        Dim vlNew As ValueListItem

        Me.cmbOrientation.Clear()

        vlNew = New ValueListItem
        vlNew.DisplayText = "Landscape"
        vlNew.DataValue = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        cmbOrientation.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuPaperOrientation(String.Empty) Then cmbOrientation.SelectedIndex = 0

        vlNew = New ValueListItem
        vlNew.DisplayText = "Portrait"
        vlNew.DataValue = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        cmbOrientation.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuPaperOrientation(String.Empty) Then cmbOrientation.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' DataValue 0 means item code and 1 means item name. RunReports passes cmbSortOrder.Value to
    ''' the report's SortOrder.
    ''' </summary>
    Private Sub DisplayMenuSortTypes()
        Dim vlNew As ValueListItem

        Me.cmbSortOrder.Clear()

        vlNew = New ValueListItem
        vlNew.DisplayText = "Item Code"
        vlNew.DataValue = 0
        cmbSortOrder.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuSortOrder(String.Empty) Then cmbSortOrder.SelectedIndex = 0

        vlNew = New ValueListItem
        vlNew.DisplayText = "Item Name"
        vlNew.DataValue = 1
        cmbSortOrder.Items.Add(vlNew)
        If vlNew.DataValue = GlobalSettings.UserOptions.MenuSortOrder(String.Empty) Then cmbSortOrder.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' The list always starts with "None" at index 0 and selects it, followed by every restriction
    ''' sorted by name. Each DataValue holds the Restriction object itself. RunReports assigns that
    ''' object to the report, and cmdPersonalPrint reads its RestrictionID.
    ''' </summary>
    Private Sub DisplayRestrictions()
        Dim vlNew As ValueListItem

        vlNew = New ValueListItem
        vlNew.DisplayText = "None"
        vlNew.DataValue = 0
        cmbRestrictions.Items.Add(vlNew)
        cmbRestrictions.SelectedIndex = 0

        Dim lstRestrictions As New RestrictionList
        lstRestrictions.dbfind(RestrictionList.DBFindEnum.All, 0)
        lstRestrictions.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each Restriction As Restriction In lstRestrictions
            vlNew = New ValueListItem
            vlNew.DisplayText = Restriction.Name
            vlNew.DataValue = Restriction
            cmbRestrictions.Items.Add(vlNew)
        Next
    End Sub

    ''' <summary>
    ''' Previews the general menu, with no resident, using the current control settings.
    ''' </summary>
    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        ' ================================================================================================================================
        ' FUNCTION:     View
        ' ================================================================================================================================

        Call Me.RunReports(modPrinting.ViewPrintEnum.View, Nothing)

    End Sub

    ''' <summary>
    ''' Prints the general menu, with no resident, using nmCopies for the copy count.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' ================================================================================================================================
        ' FUNCTION:     Print
        ' ================================================================================================================================

        Call Me.RunReports(modPrinting.ViewPrintEnum.Print, Nothing)

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim MyForm As New frmHelpDisplay

        MyForm.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)

        ' Show opens the help form without blocking this screen.
        MyForm.Show()

    End Sub

    ''' <summary>
    ''' Reveals the advanced layout controls and the Save button, and hides the button that revealed
    ''' them. No handler here hides them again.
    ''' </summary>
    Private Sub cmdAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvanced.Click

        cmdAdvanced.Visible = False
        lblAdvancedTitle.Visible = True
        lblPaperSize.Visible = True
        lblPrintSize.Visible = True
        lblOrientation.Visible = True
        lblSortOrder.Visible = True
        lblPrintColumns.Visible = True
        cmbPaperSize.Visible = True
        cmbListType.Visible = True
        cmbOrientation.Visible = True
        cmbSortOrder.Visible = True
        nmColumns.Visible = True
        chkCategoryHeaders.Visible = True
        chkPageHeader.Visible = True
        cmdSave.Visible = True
        chkSpanish.Visible = True
        chkShortDescriptions.Visible = True
        chkRestrictionOnMenu.Visible = True

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        ' The parent form must be a Form1, otherwise CType throws. Its DisplayStack removes this
        ' screen.
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Stores every option the screen restores in Start, together with the sort order.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        GlobalSettings.UserOptions.MenuEndNotes(String.Empty) = txtEndNotes.Text
        GlobalSettings.UserOptions.MenuBoldEndNotes(String.Empty) = txtBoldEndNotes.Text
        GlobalSettings.UserOptions.MenuShowCategories(String.Empty) = chkCategoryHeaders.Checked
        GlobalSettings.UserOptions.MenuShowPageHeader(String.Empty) = chkPageHeader.Checked
        GlobalSettings.UserOptions.MenuPrintColumns(String.Empty) = nmColumns.Value
        GlobalSettings.UserOptions.MenuShowShortDescriptions(String.Empty) = chkShortDescriptions.Checked
        GlobalSettings.UserOptions.MenuShowRestriction(String.Empty) = chkRestrictionOnMenu.Checked

        ' An unselected combo stores a fixed fallback value: 1 for paper and print size, -1 for
        ' orientation and 0 for sort.
        If cmbPaperSize.SelectedIndex >= 0 Then
            GlobalSettings.UserOptions.MenuPaperSize(String.Empty) = cmbPaperSize.SelectedItem.DataValue
        Else
            GlobalSettings.UserOptions.MenuPaperSize(String.Empty) = 1
        End If

        If cmbListType.SelectedIndex >= 0 Then
            GlobalSettings.UserOptions.MenuPrintSize(String.Empty) = cmbListType.SelectedItem.DataValue
        Else
            GlobalSettings.UserOptions.MenuPrintSize(String.Empty) = 1
        End If

        If cmbOrientation.SelectedIndex >= 0 Then
            GlobalSettings.UserOptions.MenuPaperOrientation(String.Empty) = cmbOrientation.SelectedItem.DataValue
        Else
            GlobalSettings.UserOptions.MenuPaperOrientation(String.Empty) = -1
        End If

        If cmbSortOrder.SelectedIndex >= 0 Then
            GlobalSettings.UserOptions.MenuSortOrder(String.Empty) = cmbSortOrder.SelectedItem.DataValue
        Else
            GlobalSettings.UserOptions.MenuSortOrder(String.Empty) = 0
        End If

    End Sub

    ''' <summary>
    ''' Prints a separate menu for each customer whose primary account balance reaches an entered
    ''' minimum. When a restriction is chosen, only customers matching it are included.
    ''' </summary>
    Private Sub cmdPersonalPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPersonalPrint.Click

        Dim nFilter As Long
        Dim lstCustomers As FinancialEntityList
        Dim eResident As FinancialEntity
        Dim nOK As MsgBoxResult
        Dim nBalance As String

        nOK = MsgBox("This will print a personalized menu for each active resident." & vbNewLine & vbNewLine & _
                     "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm Personal Print")
        ' Only Yes continues. No and Cancel leave without printing anything.
        If nOK = MsgBoxResult.Yes Then
            nBalance = InputBox("What is the minimum balance a resident should have to receive a menu?", , "1")
            If IsNumeric(nBalance) Then
                lstCustomers = New FinancialEntityList
                ' The entered amount is scaled by 100 before it is compared with
                ' GetPrimaryAccountBalance. Entering 1 gives 100, and entering 2.5 gives 250.
                nFilter = nBalance * 100
                Dim lstRestrict As New RestrictionList
                ' The restriction list stays empty when "None" (index 0) is selected. The empty
                ' list sends the search to the plain customer group lookup.
                If cmbRestrictions.SelectedIndex > 0 Then
                    lstRestrict.dbfind(RestrictionList.DBFindEnum.ByID, cmbRestrictions.SelectedItem.DataValue.RestrictionID)
                End If
                If lstRestrict.Count > 0 Then
                    lstCustomers.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer, 0, 0, lstRestrict, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                Else
                    lstCustomers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
                End If
                ' Sorting by Location1 through Location4 makes the menus print in location order.
                lstCustomers.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC", DataViewRowState.CurrentRows)
                For Each eResident In lstCustomers
                    ' Each customer at or above the threshold gets its own RunReports print call.
                    ' That call prints one copy named after the customer's ReceiptName.
                    If eResident.GetPrimaryAccountBalance() >= nFilter Then
                        RunReports(modPrinting.ViewPrintEnum.Print, eResident)
                    End If
                Next
            Else
                ' Non-numeric input prints nothing and only shows an example of the expected
                ' format.
                MsgBox("That is not a valid balance.  Example:  1 for $1.00 minimum balance")
                Exit Sub
            End If
        End If

    End Sub

    Private Sub UltraLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraLabel1.Click

    End Sub
End Class
