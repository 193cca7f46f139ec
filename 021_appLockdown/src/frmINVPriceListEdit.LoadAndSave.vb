' Loads, edits and saves a price list together with its per-product prices in a grid. Load fills
' the header fields and starts timLoadGrid. Its single tick loads the active products, adds an
' inactive price row for each product that lacks one, binds the grid and shows only the tax
' columns the user options allow. The check boxes and buttons write cell values, which
' AfterCellUpdate turns into ProductPrice changes. Save writes the list first, then stamps its ID
' onto every price row and saves them. _WarnOnSave makes save ask for confirmation when a saved
' list's prices or tax rate changed.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown

Partial Public Class frmINVPriceListEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while the grid is being bound, so AfterCellUpdate can ignore values written by
    ''' binding rather than by the user.
    ''' </summary>
    Private _BindInProgress As Boolean

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.Product2Icon
    End Sub

    Private Sub frmINVPriceListEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' PriceList must be set before the form loads. The change dictionary and the display mass
        ' and volume tables start empty on each load.
        If PriceList Is Nothing Then Throw New ArgumentException("PriceList is Nothing.")
        PricelistChanges = New Dictionary(Of Long, List(Of PricelistChange.Properties))
        _DisplayMassList = New Hashtable
        _DisplayVolumeList = New Hashtable

        cmbMarkupMethod.Items.Clear()
        ' Every value of the enum is offered, with its name as the text. The item's DataValue is
        ' therefore the enum value that AfterCellUpdate casts back when it picks a pricing
        ' formula.
        For Each method As PriceList.MarkupMethodEnum In [Enum].GetValues(GetType(PriceList.MarkupMethodEnum))
            cmbMarkupMethod.Items.Add(method, method.ToString)
        Next
        txtName.Text = PriceList.Name
        cmbMarkupMethod.Value = CType(PriceList.MarkupMethod, PriceList.MarkupMethodEnum)
        chkSeparateExemptions.Checked = PriceList.SeparateExemptions
        ' The list keeps the rate as a fraction and the box shows a percent: a stored 0.07 shows
        ' as 7.
        txtTaxRate.Text = (PriceList.TaxRatePercentDefault * 100).ToString
        If PriceList.IsNew Then Text = "New Pricelist" Else Text = PriceList.Name & "-Pricelist"
        ' Each load starts with no save warning; only later edits to a saved list set it.
        _WarnOnSave = False
        ' The products and their prices are loaded once the form shows.
        timLoadGrid.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads the active products and this list's prices. A product without a price on this list
    ''' gets a new, unused price row, so every product can be priced here.
    ''' </summary>
    Private Sub timLoadGrid_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timLoadGrid.Tick
        ' The timer is switched off first, so the load runs once however long it takes.
        timLoadGrid.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Try
            Products.DBFind(ProductList.DBFindEnum.AllActiveProducts, 0)
            ' A new list has no saved prices to find, so every product gets a blank row below.
            If Not PriceList.IsNew Then ProductPrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, PriceList.PriceListID)
            For Each product As Product In Products
                ' Products are matched to prices by ProductID. A new row takes the list's current
                ' PriceListID, which the save loop replaces for a new list.
                If ProductPrices.Find(ProductPriceList.FindEnum.ByProductID, product.ProductID) Is Nothing Then
                    Dim price As ProductPrice = ProductPrices.NewProductPrice
                    price.PriceListID = PriceList.PriceListID
                    price.ProductID = product.ProductID
                    price.IsActive = False
                    price.TaxRatePercent = PriceList.TaxRatePercentDefault
                End If
            Next
            ' The flag brackets the bind so that cell values pushed by binding are not taken as
            ' edits or recorded as changes.
            _BindInProgress = True
            gridProducts.DataSource = Products
            gridProducts.DataBind()
            _BindInProgress = False
            ' With one tax rate, the Tax2 to Tax4 columns and their check boxes are all hidden.
            ' With three, only Tax4 is hidden.
            Dim taxRates As Integer = GlobalSettings.UserOptions.NumberOfTaxRates
            With gridProducts.DisplayLayout.Bands(0).Columns
                .Item("Tax2").Hidden = taxRates < 2
                .Item("Tax3").Hidden = taxRates < 3
                .Item("Tax4").Hidden = taxRates < 4
            End With
            chkTax2.Visible = taxRates >= 2
            chkTax3.Visible = taxRates >= 3
            chkTax4.Visible = taxRates >= 4
        Finally
            ' The cursor is reset even when loading throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sets one column on every shown row; each change goes through AfterCellUpdate into the prices.
    ''' </summary>
    Private Sub SetColumnForAllRows(ByVal Column As String, ByVal Value As Object)
        ' Rows hidden by the search keep their values, so a bulk change applies only to the
        ' products currently listed.
        For Each row As UltraGridRow In gridProducts.Rows
            If Not row.Hidden Then row.Cells(Column).Value = Value
        Next
        ' UpdateData commits the pending cell values so that the price rows hold them before
        ' anything else reads them.
        gridProducts.UpdateData()
    End Sub

    Private Sub chkSell_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSell.CheckStateChanged
        SetColumnForAllRows("Use", chkSell.Checked)
    End Sub

    Private Sub chkAuto_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.CheckStateChanged
        SetColumnForAllRows("IsAutoPrice", chkAuto.Checked)
    End Sub

    Private Sub chkSellWeb_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSellWeb.CheckStateChanged
        SetColumnForAllRows("IsActiveWeb", chkSellWeb.Checked)
    End Sub

    Private Sub chkSellVend_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSellVend.CheckStateChanged
        SetColumnForAllRows("IsActiveVend", chkSellVend.Checked)
    End Sub

    Private Sub chkTax_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTax.CheckStateChanged
        SetColumnForAllRows("Tax", chkTax.Checked)
    End Sub

    Private Sub chkTax2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTax2.CheckStateChanged
        SetColumnForAllRows("Tax2", chkTax2.Checked)
    End Sub

    Private Sub chkTax3_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTax3.CheckStateChanged
        SetColumnForAllRows("Tax3", chkTax3.Checked)
    End Sub

    Private Sub chkTax4_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTax4.CheckStateChanged
        SetColumnForAllRows("Tax4", chkTax4.Checked)
    End Sub

    ''' <summary>
    ''' Re-enters each auto-priced row's site price, so AfterCellUpdate recalculates its prices by
    ''' the markup method.
    ''' </summary>
    Private Sub cmdAutoFill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAutoFill.Click
        For Each row As UltraGridRow In gridProducts.Rows
            ' Only visible auto-priced rows are touched, and every other row keeps its prices.
            If Not row.Hidden AndAlso row.Cells("IsAutoPrice").Value = True Then row.Cells("SitePrice").Value = row.Cells("SitePrice").Value
        Next
        gridProducts.UpdateData()
    End Sub

    Private Sub ToggleColumns(ByVal ParamArray Columns() As String)
        For Each name As String In Columns
            ' Each named column flips between shown and hidden, so clicking the same label twice
            ' restores the layout.
            gridProducts.DisplayLayout.Bands(0).Columns(name).Hidden = Not gridProducts.DisplayLayout.Bands(0).Columns(name).Hidden
        Next
    End Sub

    Private Sub lblIndigents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIndigents.Click
        ToggleColumns("IsIndigent")
    End Sub

    Private Sub lblVendorPricing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVendorPricing.Click
        ToggleColumns("VendPrice", "VendMarkupPercent", "IsActiveVend")
    End Sub

    Private Sub lblWeights_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWeights.Click
        ToggleColumns("DisplayMass", "DisplayVolume")
    End Sub

    ''' <summary>
    ''' Shows only the rows whose description or order code holds the search text.
    ''' </summary>
    Private Sub SearchProducts()
        ' The description match ignores case, and an empty box makes every row visible again.
        Dim text As String = txtSearch.Text.Trim.ToUpper
        For Each row As UltraGridRow In gridProducts.Rows
            row.Hidden = text.Length > 0 AndAlso Not (CStr(row.Cells("ShortDescription").Value).ToUpper.Contains(text) OrElse CStr(row.Cells("OrderCode").Value).Contains(text))
        Next
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        SearchProducts()
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the same search that each text change already runs.
        If e.KeyChar = ChrW(Keys.Enter) Then SearchProducts()
    End Sub

    Private Sub txtTaxRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxRate.Leave
        ' Val reads the leading number, so "7.5%" gives 7.5 and a stored 0.075. Text with no
        ' leading number gives 0.
        Dim rate As Double = Val(txtTaxRate.Text) / 100
        If rate <> PriceList.TaxRatePercentDefault Then
            PriceList.TaxRatePercentDefault = rate
            ' A new list never sets the warning here; a saved one does.
            _WarnOnSave = Not PriceList.IsNew
        End If
    End Sub

    ''' <summary>
    ''' Under the site-price methods the resident and web prices are both derived from the site
    ''' price: by markup or markon, as the user options' web/vend calculation method says.
    ''' </summary>
    Private Sub UpdateResWebPrice(ByVal Row As UltraGridRow, ByVal Price As ProductPrice)
        ' The helpers return hundredths, so dividing by 100 gives the grid's currency units.
        ' Writing these cells goes through AfterCellUpdate, which stores them back times 100.
        Row.Cells("ResidentPrice").Value = DerivedPrice(Price.SitePrice, Price.MarkupPercent, Price.ExemptAmount) / 100
        Row.Cells("WebPrice").Value = DerivedPrice(Price.SitePrice, Price.WebMarkupPercent, Price.ExemptAmount) / 100
    End Sub

    Private Sub UpdateResVendPrice(ByVal Row As UltraGridRow, ByVal Price As ProductPrice)
        Row.Cells("ResidentPrice").Value = DerivedPrice(Price.SitePrice, Price.MarkupPercent, Price.ExemptAmount) / 100
        Row.Cells("VendPrice").Value = DerivedPrice(Price.SitePrice, Price.VendMarkupPercent, Price.ExemptAmount) / 100
    End Sub

    ''' <summary>
    ''' Markon is used only when the option is Markon. Any other setting falls back to the markup
    ''' formula.
    ''' </summary>
    Private Function DerivedPrice(ByVal SitePrice As Integer, ByVal Percent As Double, ByVal ExemptAmount As Integer) As Integer
        If GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon Then
            Return ProductPrice.MarkonPrice(SitePrice, Percent, ExemptAmount)
        End If
        Return ProductPrice.MarkupPrice(SitePrice, Percent, ExemptAmount)
    End Function

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If txtName.Text.Trim.Length = 0 Then
            MsgBox("Enter a pricelist name.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The name is checked first, so a blank name stops the save without the question.
        ' Answering No leaves everything unsaved and the form open.
        If Me._WarnOnSave AndAlso MessageBox.Show("Historical reports may be inaccurate if tax rates, commission rate, or pricelist were changed during the reporting period. " &
                "Are you sure you want to save the changes?", "Lockdown", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If
        ' Commits any cell still being edited, so its AfterCellUpdate runs before the prices are
        ' saved.
        gridProducts.UpdateData()
        PriceList.Name = txtName.Text.Trim
        ' With nothing chosen in the combo, the list keeps its existing markup method.
        If cmbMarkupMethod.Value IsNot Nothing Then PriceList.MarkupMethod = CInt(cmbMarkupMethod.Value)
        PriceList.SeparateExemptions = chkSeparateExemptions.Checked
        ' The rate is read from the box again with the same Val conversion as txtTaxRate_Leave.
        PriceList.TaxRatePercentDefault = Val(txtTaxRate.Text) / 100
        PriceList.LastUpdateUserID = GlobalSettings.CurrentUser.UserID
        PriceList.DateLastUpdated = Now
        ' The list is saved before the prices, because the loop below copies its PriceListID onto
        ' each price row.
        If PriceList.IsNew Then PriceList.DBNew() Else PriceList.DBUpdate()
        ' Rows made for a new list get its ID once it is saved.
        For Each price As ProductPrice In ProductPrices
            If price.PriceListID <> PriceList.PriceListID Then price.PriceListID = PriceList.PriceListID
        Next
        ' All price rows are written here, including the inactive ones made at load.
        ProductPrices.DBUpdate()
        ' The customer sites' cached prices are reloaded, as a save to several price lists does.
        GlobalSettings.LoadCustomerSites()
        ' The caller sees OK only after both the list and its prices were written.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
