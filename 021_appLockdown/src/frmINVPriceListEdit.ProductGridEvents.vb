' Keeps each product row's cells, its ProductPrice and the PricelistChanges log in step through a
' single handler that branches on the edited column. Grid values are converted to stored units on
' the way in. For auto-priced products, derived values are written back into cells of the same
' row, which re-enters the handler. _AutoMarkInProgress lets such a nested call store its value
' but not derive further, while _BindInProgress and _InitializeRowInProgress stop loading from
' being recorded. The markup method and the global user options are read on each call, so changing
' them affects only later edits.
Imports Infragistics.Win.UltraWinGrid

Imports libLockdown

Partial Public Class frmINVPriceListEdit
    Inherits System.Windows.Forms.Form

#Region "Product Grid Event Procedures"

    ''' <summary>
    ''' Handles every committed cell edit in the product grid. It copies the new value into the
    ''' matching ProductPrice, converting units where needed. It notes which property changed in
    ''' PricelistChanges under the row's ProductID. When the product is auto-priced, it also
    ''' recalculates the dependent cells for the markup method selected in cmbMarkupMethod.
    ''' </summary>
    Private Sub gridProducts_AfterCellUpdate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridProducts.AfterCellUpdate

        ' Starts empty for a product with no recorded edits. When the product already has an
        ' entry, the dictionary's own list is used and extended in place, since List is a
        ' reference type.
        Dim lAllChanges As New List(Of PricelistChange.Properties)

        ' Every later use of the key reads the same ProductID cell again, including the store at
        ' the end. When the product already has an entry, a nested call made by a derived-cell
        ' write gets the same list object and adds to it.
        If PricelistChanges.ContainsKey(e.Cell.Row.Cells.Item("ProductID").Value) Then lAllChanges = PricelistChanges.Item(e.Cell.Row.Cells.Item("ProductID").Value)

        ' Values pushed in while binding or initialising rows are loaded data, not user edits.
        ' Skipping them keeps PricelistChanges and _WarnOnSave limited to real changes.
        If _BindInProgress = False And _InitializeRowInProgress = False Then

            ' Changes are keyed by ProductID, so a row without a numeric ProductID has nothing to
            ' attach an edit to and is ignored.
            If IsNumeric(e.Cell.Row.Cells.Item("ProductID").Value) = True Then

                ' If no ProductPrice matches, the property assignments below fail, and the Catch
                ' only beeps.
                Dim lProductPrice As ProductPrice = ProductPrices.Find(ProductPriceList.FindEnum.ByProductID, e.Cell.Row.Cells.Item("ProductID").Value)

                ' Any failure in a branch, such as a bad cell value, a missing product or a cast
                ' error, ends here. The changes recorded before it are still written back.
                Dim lAutoMarkOnEntry As Boolean = _AutoMarkInProgress

                ' The Finally below runs however a branch ends. The flag therefore returns to its
                ' entry value even when an exception skips a branch's own reset.
                Try

                    ' A column with no Case here changes nothing on the ProductPrice, but
                    ' lAllChanges is still stored back under the ProductID after the Select.
                    Select Case e.Cell.Column.Key

                        Case "Use"
                            ' Check box cells are assigned straight to the properties, relying on
                            ' VB's implicit conversion of the cell's Object value. A value that
                            ' will not convert throws into the Catch.
                            lProductPrice.IsActive = e.Cell.Row.Cells.Item("Use").Value

                            ' UpdatePricelistChanges is given the shared lAllChanges, which is
                            ' stored under the ProductID at the end of the Try.
                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.IsActive)

                        Case "OutOfStock"
                            ' Out-of-stock, like the active flags, is only stored and noted; it
                            ' derives no price.
                            lProductPrice.OutOfStock = e.Cell.Row.Cells.Item("OutOfStock").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.OutOfStock)

                        ' The resident price has the most paths outward: depending on the method,
                        ' it derives MarkupPercent, SitePrice, WebPrice or VendPrice from the new
                        ' value.
                        Case "ResidentPrice"

                            ' Grid prices are in currency units and ProductPrice keeps them
                            ' multiplied by 100. For example, 2.35 entered in the grid is stored
                            ' as 235.
                            lProductPrice.ResidentPrice = (e.Cell.Row.Cells.Item("ResidentPrice").Value * 100)

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                            ' Price and tax edits set _WarnOnSave. Status flags, pick list, mass
                            ' and volume edits do not.
                            _WarnOnSave = True

                            ' Only auto-priced products recalculate dependent cells. Otherwise
                            ' each price is kept exactly as entered.
                            If lProductPrice.IsAutoPrice = True Then
                                ' A nested call, made when a derived cell is written back, finds
                                ' this flag set and skips the whole block. By then it has already
                                ' stored its own value and noted the change above.
                                If _AutoMarkInProgress = False Then
                                    ' Recalculated values are written back into grid cells, and
                                    ' those cells route through this handler too. The flag stops a
                                    ' derived cell from recalculating the cell that was just
                                    ' edited, so a price edit and its markup edit cannot drive
                                    ' each other in a loop. Every branch that sets it also clears
                                    ' it before leaving.
                                    _AutoMarkInProgress = True

                                    ' With no markup method selected, nothing is derived and only
                                    ' the edited value is stored.
                                    If cmbMarkupMethod.SelectedIndex >= 0 Then

                                        ' Editing the resident price works backwards. For the
                                        ' percentage methods, it recomputes the markup percent
                                        ' that links the existing site price to the new resident
                                        ' price, instead of changing the site price.
                                        Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                            ' Under NoMarkup a resident edit derives nothing.
                                            Case PriceList.MarkupMethodEnum.NoMarkup
                                            Case PriceList.MarkupMethodEnum.MarkonPercentage
                                                ' Both arguments come from lProductPrice in
                                                ' hundredths, so the resident price must be stored,
                                                ' as above, before the percent is derived. Writing
                                                ' MarkupPercent re-enters the handler. Its
                                                ' MarkupPercent branch stores the value divided by
                                                ' 100 and, finding the flag set, does not recompute
                                                ' the resident price.
                                                e.Cell.Row.Cells.Item("MarkupPercent").Value = ProductPrice.MarkonPercentage(lProductPrice.SitePrice, lProductPrice.ResidentPrice)

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.MarkupPercent)

                                            Case PriceList.MarkupMethodEnum.MarkupPercentage
                                                ' Same as the markon case, with the markup formula
                                                ' used to derive the percent.
                                                e.Cell.Row.Cells.Item("MarkupPercent").Value = ProductPrice.MarkupPercentage(lProductPrice.SitePrice, lProductPrice.ResidentPrice)

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.MarkupPercent)

                                            ' Under the copy methods, site and resident prices are
                                            ' kept equal, so a resident edit is pushed back into
                                            ' SitePrice.
                                            Case PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax, PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax, PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax, PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax, PriceList.MarkupMethodEnum.CopySitePriceToResidentAndVendAndTax
                                                ' The write re-enters the SitePrice branch, which
                                                ' stores the value times 100, notes SitePrice and
                                                ' sets _WarnOnSave. With the flag set, it does not
                                                ' copy the price back to the resident cell.
                                                e.Cell.Row.Cells.Item("SitePrice").Value = e.Cell.Row.Cells.Item("ResidentPrice").Value

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.SitePrice)

                                            ' The tax-inclusive methods derive the resident price
                                            ' from the site price. A direct resident edit leaves
                                            ' the other fields as they are.
                                            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax
                                            Case PriceList.MarkupMethodEnum.MarkonPercentageAndTax

                                            ' This method and
                                            ' SitePriceToResidentWebAndVendAutoCalculatedPrice
                                            ' differ only in the column copied below: WebPrice
                                            ' here, VendPrice there. Methods with no Case in this
                                            ' Select, such as SitePriceToResAsResidentPrice and
                                            ' SitePriceToResWebVendAutoCalculatedPrice, derive
                                            ' nothing from a resident edit.
                                            Case PriceList.MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice
                                                ' Both options must hold for a percentage to be
                                                ' recalculated. When site prices are not allowed on
                                                ' web/vend lists, or another calculation method is
                                                ' set, MarkupPercent is left unchanged.
                                                If (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markup) Then
                                                    ' The percent links the stored site price to the
                                                    ' resident price just stored. The nested
                                                    ' MarkupPercent branch divides it by 100 before
                                                    ' keeping it.
                                                    e.Cell.Row.Cells.Item("MarkupPercent").Value = ProductPrice.MarkupPercentage(lProductPrice.SitePrice, lProductPrice.ResidentPrice)

                                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.MarkupPercent)
                                                ElseIf (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon) Then
                                                    ' Markon counterpart; only the helper that derives
                                                    ' the percent differs.
                                                    e.Cell.Row.Cells.Item("MarkupPercent").Value = ProductPrice.MarkonPercentage(lProductPrice.SitePrice, lProductPrice.ResidentPrice)

                                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.MarkupPercent)
                                                End If

                                                ' WebPrice follows the resident price only while its
                                                ' column is shown and read-only, meaning the user
                                                ' cannot set it directly.
                                                If gridProducts.DisplayLayout.Bands(0).Columns.Item("WebPrice").Hidden = False And gridProducts.DisplayLayout.Bands(0).Columns.Item("WebPrice").CellActivation = Activation.NoEdit Then
                                                    ' Both cells hold currency units, so the copy needs
                                                    ' no conversion. The nested WebPrice branch
                                                    ' multiplies the value by 100 and, with the flag
                                                    ' set, does not recompute WebMarkupPercent.
                                                    e.Cell.Row.Cells.Item("WebPrice").Value = e.Cell.Row.Cells.Item("ResidentPrice").Value

                                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebPrice)
                                                End If

                                            Case PriceList.MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice
                                                If (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markup) Then
                                                    ' The option check repeats the one under
                                                    ' SitePriceMarkedUpToResWebVendPrice exactly.
                                                    e.Cell.Row.Cells.Item("MarkupPercent").Value = ProductPrice.MarkupPercentage(lProductPrice.SitePrice, lProductPrice.ResidentPrice)

                                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.MarkupPercent)
                                                ElseIf (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon) Then
                                                    e.Cell.Row.Cells.Item("MarkupPercent").Value = ProductPrice.MarkonPercentage(lProductPrice.SitePrice, lProductPrice.ResidentPrice)

                                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.MarkupPercent)
                                                End If

                                                ' The same rule applies to VendPrice under this
                                                ' method: it is copied only when the column is
                                                ' visible and not editable.
                                                If gridProducts.DisplayLayout.Bands(0).Columns.Item("VendPrice").Hidden = False And gridProducts.DisplayLayout.Bands(0).Columns.Item("VendPrice").CellActivation = Activation.NoEdit Then
                                                    ' The nested VendPrice branch stores the value times
                                                    ' 100 and leaves VendMarkupPercent alone while the
                                                    ' flag is set.
                                                    e.Cell.Row.Cells.Item("VendPrice").Value = e.Cell.Row.Cells.Item("ResidentPrice").Value

                                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.VendPrice)
                                                End If
                                        End Select

                                    End If

                                    ' On the normal path the flag is cleared here. The Finally
                                    ' then sets it to the entry value, which for a top-level edit
                                    ' is also False.
                                    _AutoMarkInProgress = False
                                End If
                            End If

                        ' A site price edit drives the resident price forward from the stored site
                        ' price, and under some methods the web and vend prices too.
                        Case "SitePrice"

                            ' The site price is stored before deriving, since every formula below
                            ' reads lProductPrice.SitePrice rather than the cell.
                            lProductPrice.SitePrice = (e.Cell.Row.Cells.Item("SitePrice").Value * 100)

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.SitePrice)

                            _WarnOnSave = True

                            ' A product that is not auto-priced keeps its resident, web and vend
                            ' prices when its site price changes.
                            If lProductPrice.IsAutoPrice = True Then
                                If _AutoMarkInProgress = False Then
                                    _AutoMarkInProgress = True

                                    If cmbMarkupMethod.SelectedIndex >= 0 Then
                                        Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                            Case PriceList.MarkupMethodEnum.NoMarkup
                                            ' Like MarkupPercentage below, this reads the stored
                                            ' MarkupPercent fraction and ExemptAmount together
                                            ' with the new site price.
                                            Case PriceList.MarkupMethodEnum.MarkonPercentage
                                                ' The derived price helpers work in stored units
                                                ' (hundredths), so the result is divided by 100 for
                                                ' the grid. A stored 235 shows as 2.35.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100

                                                ' The outer call notes ResidentPrice itself, next to
                                                ' the SitePrice noted above.
                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.MarkupPercentage
                                                ' The nested ResidentPrice branch multiplies the
                                                ' shown value by 100 again. With the flag set, it
                                                ' does not derive a new MarkupPercent from it, so a
                                                ' site edit moves the resident price but keeps the
                                                ' percent.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax
                                                ' The tax-inclusive methods use the price list's
                                                ' default tax rate, not the product's TaxPercent.
                                                ' They also take the product's taxable flag and its
                                                ' exempt and tax-exempt amounts into account.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.MarkonPercentageAndTax
                                                ' Tax-inclusive markon counterpart, taking the same
                                                ' six arguments as MarkupPlusTaxPrice.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            ' Under the copy methods, a site price edit copies
                                            ' straight into the resident price, and into the web
                                            ' and vend prices when those are read-only.
                                            Case PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax, PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax, PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax, PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax, PriceList.MarkupMethodEnum.CopySitePriceToResidentAndVendAndTax
                                                ' The copy needs no conversion. The nested
                                                ' ResidentPrice branch stores it times 100 and, with
                                                ' the flag set, does not copy it back to SitePrice.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = e.Cell.Row.Cells.Item("SitePrice").Value

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                                ' Only the column's activation is tested here, not
                                                ' whether it is hidden.
                                                If gridProducts.DisplayLayout.Bands(0).Columns.Item("WebPrice").CellActivation = Activation.NoEdit Then
                                                    e.Cell.Row.Cells.Item("WebPrice").Value = e.Cell.Row.Cells.Item("SitePrice").Value

                                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebPrice)
                                                End If

                                                ' The VendPrice copy is controlled by the WebPrice
                                                ' column's activation, so both prices move together.
                                                If gridProducts.DisplayLayout.Bands(0).Columns.Item("WebPrice").CellActivation = Activation.NoEdit Then
                                                    e.Cell.Row.Cells.Item("VendPrice").Value = e.Cell.Row.Cells.Item("SitePrice").Value

                                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.VendPrice)
                                                End If

                                            Case PriceList.MarkupMethodEnum.SitePriceToResAsResidentPrice
                                                ' Under this method only the resident price follows
                                                ' the site price; web and vend prices stay as they
                                                ' are.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = e.Cell.Row.Cells.Item("SitePrice").Value

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)
                                            Case PriceList.MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice
                                                ' The web/vend auto-calculated methods hand the row
                                                ' to helpers that fill the resident price together
                                                ' with the web and/or vend prices.
                                                Call UpdateResWebPrice(e.Cell.Row, lProductPrice)
                                            ' Vend-side variant: UpdateResVendPrice writes
                                            ' ResidentPrice and VendPrice, and the nested branches
                                            ' for those cells store the values on lProductPrice.
                                            Case PriceList.MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice
                                                Call UpdateResVendPrice(e.Cell.Row, lProductPrice)
                                            ' This method fills both the web and vend sides, so
                                            ' both helpers run, web first.
                                            Case PriceList.MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice
                                                ' Both helpers write ResidentPrice from the same
                                                ' site price, markup percent and exempt amount, so
                                                ' the second write repeats the first value.
                                                Call UpdateResWebPrice(e.Cell.Row, lProductPrice)
                                                Call UpdateResVendPrice(e.Cell.Row, lProductPrice)

                                        End Select
                                    End If

                                    _AutoMarkInProgress = False
                                End If
                            End If

                        Case "CommissionAmount"
                            ' The commission amount is stored in hundredths like the prices, so
                            ' 0.50 is stored as 50. No other cell depends on it here.
                            lProductPrice.CommissionableAmount = e.Cell.Row.Cells.Item("CommissionAmount").Value * 100

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.CommissionableAmount)

                            ' A commission edit sets the save warning like a price edit, though it
                            ' derives nothing.
                            _WarnOnSave = True

                        Case "ExemptAmountUnbound"
                            ' The exempt amount feeds every derived price formula, so changing it
                            ' recomputes the resident price. This happens only for the four
                            ' percentage-based methods.
                            lProductPrice.ExemptAmount = e.Cell.Row.Cells.Item("ExemptAmountUnbound").Value * 100

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ExemptAmount)

                            _WarnOnSave = True

                            If lProductPrice.IsAutoPrice = True Then
                                If _AutoMarkInProgress = False Then
                                    _AutoMarkInProgress = True

                                    If cmbMarkupMethod.SelectedIndex >= 0 Then
                                        Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                            ' The new exempt amount is already on lProductPrice,
                                            ' so each formula reads it directly.
                                            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.MarkonPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            ' The plain percentage methods pass the exempt amount
                                            ' but no tax arguments.
                                            Case PriceList.MarkupMethodEnum.MarkonPercentage
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.MarkupPercentage
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                        End Select
                                    End If

                                    _AutoMarkInProgress = False
                                End If
                            End If

                        Case "TaxExemptAmountUnbound"
                            ' The tax-exempt amount affects only the tax-inclusive formulas, so
                            ' only those two methods recalculate.
                            lProductPrice.TaxExemptAmount = e.Cell.Row.Cells.Item("TaxExemptAmountUnbound").Value * 100

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.TaxExemptAmount)

                            _WarnOnSave = True

                            If lProductPrice.IsAutoPrice = True Then
                                If _AutoMarkInProgress = False Then
                                    _AutoMarkInProgress = True

                                    If cmbMarkupMethod.SelectedIndex >= 0 Then
                                        Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                            ' Only the two tax-inclusive formulas take
                                            ' TaxExemptAmount, which was stored just above.
                                            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                            Case PriceList.MarkupMethodEnum.MarkonPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100
                                        End Select
                                    End If

                                    _AutoMarkInProgress = False
                                End If
                            End If

                        Case "TaxPercent"
                            ' Percent cells hold whole percentages and the model holds fractions.
                            ' For example, 7.5 in the grid is stored as 0.075. Other prices are
                            ' not recalculated here.
                            lProductPrice.TaxRatePercent = e.Cell.Row.Cells.Item("TaxPercent").Value / 100

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.TaxRatePercent)

                            _WarnOnSave = True

                        Case "MarkupPercent"
                            ' A grid value of 20 is stored as 0.2 before any price is derived from
                            ' it.
                            lProductPrice.MarkupPercent = (e.Cell.Row.Cells.Item("MarkupPercent").Value / 100)

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.MarkupPercent)

                            ' Auto-priced rows recompute the resident price from the site price
                            ' and the new percent. A MarkupPercent value pushed by a
                            ' resident-price edit arrives with the flag already set and skips this
                            ' block, so the resident price the user typed stays as entered.
                            If lProductPrice.IsAutoPrice = True Then
                                If _AutoMarkInProgress = False Then
                                    _AutoMarkInProgress = True

                                    If cmbMarkupMethod.SelectedIndex >= 0 Then
                                        Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                            ' Methods listed with no body are deliberate: under
                                            ' them a markup change does not move the resident
                                            ' price.
                                            Case PriceList.MarkupMethodEnum.NoMarkup

                                            Case PriceList.MarkupMethodEnum.MarkonPercentage
                                                ' The nested ResidentPrice branch stores this times
                                                ' 100. With the flag set, it does not derive
                                                ' MarkupPercent back from the rounded price.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100

                                            Case PriceList.MarkupMethodEnum.MarkupPercentage
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax

                                            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                            Case PriceList.MarkupMethodEnum.MarkonPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax

                                            Case PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax

                                            Case PriceList.MarkupMethodEnum.SitePriceToResAsResidentPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice
                                                ' For the web/vend methods, the calculation option
                                                ' decides whether the resident price is a markup or
                                                ' a markon of the site price. If neither option
                                                ' applies, the resident price is not touched.
                                                If (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markup) Then
                                                    e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100
                                                ElseIf (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon) Then
                                                    e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100
                                                End If

                                            ' Same option check as above; under the vend-side
                                            ' method a markup edit still derives only the resident
                                            ' price.
                                            Case PriceList.MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice
                                                If (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markup) Then
                                                    e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100
                                                ElseIf (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon) Then
                                                    e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100
                                                End If

                                            ' The combined web and vend method follows the same
                                            ' rule, deriving only the resident price.
                                            Case PriceList.MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice
                                                If (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markup) Then
                                                    e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100
                                                ElseIf (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon) Then
                                                    e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.ExemptAmount) / 100
                                                End If
                                        End Select
                                    End If

                                    _AutoMarkInProgress = False
                                End If
                            End If

                        ' Turning auto-pricing on recalculates nothing by itself. Prices move at
                        ' the next edit to a source cell, or when cmdAutoFill_Click re-enters the
                        ' site prices.
                        Case "IsAutoPrice"
                            lProductPrice.IsAutoPrice = e.Cell.Row.Cells.Item("IsAutoPrice").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.IsAutoPrice)

                        Case "IsIndigent"
                            ' The indigent flag is only stored and noted.
                            lProductPrice.IsIndigent = e.Cell.Row.Cells.Item("IsIndigent").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.IsIndigent)

                        Case "Tax"
                            lProductPrice.IsTaxable = e.Cell.Row.Cells.Item("Tax").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.IsTaxable)

                            _WarnOnSave = True

                            ' A taxable flag only matters to the tax-inclusive methods. Every
                            ' other method is listed explicitly so that none of them recalculates.
                            If lProductPrice.IsAutoPrice = True Then
                                ' Of the methods listed below, only the two tax-inclusive ones
                                ' have a body.
                                If _AutoMarkInProgress = False Then
                                    _AutoMarkInProgress = True

                                    If cmbMarkupMethod.SelectedIndex >= 0 Then
                                        Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                            Case PriceList.MarkupMethodEnum.NoMarkup

                                            Case PriceList.MarkupMethodEnum.MarkonPercentage

                                            Case PriceList.MarkupMethodEnum.MarkupPercentage

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax

                                            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax
                                                ' The formula reads IsTaxable, stored just above, so
                                                ' the new flag reaches the derived resident price.
                                                ' The nested ResidentPrice branch stores the written
                                                ' value.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                            Case PriceList.MarkupMethodEnum.MarkonPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax

                                            Case PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax

                                            Case PriceList.MarkupMethodEnum.SitePriceToResAsResidentPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice

                                        End Select
                                    End If

                                    _AutoMarkInProgress = False
                                End If
                            End If

                            ' The web taxable flag mirrors the resident one. Writing the WebTax
                            ' cell also stores WebTaxable and sets _WarnOnSave through the WebTax
                            ' branch.
                            e.Cell.Row.Cells.Item("WebTax").Value = e.Cell.Row.Cells.Item("Tax").Value

                            ' The outer call notes WebTaxable as well, after the nested WebTax
                            ' branch has stored the mirrored flag.
                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebTaxable)

                        Case "Tax2"
                            lProductPrice.IsTaxable2 = e.Cell.Row.Cells.Item("Tax2").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.IsTaxable2)

                            _WarnOnSave = True

                            If lProductPrice.IsAutoPrice = True Then
                                If _AutoMarkInProgress = False Then
                                    _AutoMarkInProgress = True

                                    If cmbMarkupMethod.SelectedIndex >= 0 Then
                                        Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                            Case PriceList.MarkupMethodEnum.NoMarkup

                                            Case PriceList.MarkupMethodEnum.MarkonPercentage

                                            Case PriceList.MarkupMethodEnum.MarkupPercentage

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax

                                            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax
                                                ' This uses the second taxable flag in place of
                                                ' IsTaxable. Tax3 and Tax4 do the same with their
                                                ' own flags.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable2, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.MarkonPercentageAndTax
                                                ' Markon counterpart, also using IsTaxable2.
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable2, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax

                                            Case PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax

                                            Case PriceList.MarkupMethodEnum.SitePriceToResAsResidentPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice

                                        End Select
                                    End If

                                    _AutoMarkInProgress = False
                                End If
                            End If

                            ' WebTax2 mirrors Tax2, as WebTax mirrors Tax.
                            e.Cell.Row.Cells.Item("WebTax2").Value = e.Cell.Row.Cells.Item("Tax2").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebTaxable2)

                        ' Tax3 repeats the Tax2 branch with IsTaxable3 and WebTax3.
                        Case "Tax3"
                            lProductPrice.IsTaxable3 = e.Cell.Row.Cells.Item("Tax3").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.IsTaxable3)

                            _WarnOnSave = True

                            If lProductPrice.IsAutoPrice = True Then
                                If _AutoMarkInProgress = False Then
                                    _AutoMarkInProgress = True

                                    If cmbMarkupMethod.SelectedIndex >= 0 Then
                                        Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                            Case PriceList.MarkupMethodEnum.NoMarkup

                                            Case PriceList.MarkupMethodEnum.MarkonPercentage

                                            Case PriceList.MarkupMethodEnum.MarkupPercentage

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax

                                            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable3, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.MarkonPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable3, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax

                                            Case PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax

                                            Case PriceList.MarkupMethodEnum.SitePriceToResAsResidentPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice

                                        End Select
                                    End If

                                    _AutoMarkInProgress = False
                                End If
                            End If

                            ' WebTax3 mirrors Tax3.
                            e.Cell.Row.Cells.Item("WebTax3").Value = e.Cell.Row.Cells.Item("Tax3").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebTaxable3)

                        ' Tax4 follows the same pattern with IsTaxable4 and WebTax4.
                        Case "Tax4"
                            lProductPrice.IsTaxable4 = e.Cell.Row.Cells.Item("Tax4").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.IsTaxable4)

                            _WarnOnSave = True

                            If lProductPrice.IsAutoPrice = True Then
                                If _AutoMarkInProgress = False Then
                                    _AutoMarkInProgress = True

                                    If cmbMarkupMethod.SelectedIndex >= 0 Then
                                        Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                            Case PriceList.MarkupMethodEnum.NoMarkup

                                            Case PriceList.MarkupMethodEnum.MarkonPercentage

                                            Case PriceList.MarkupMethodEnum.MarkupPercentage

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax

                                            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkupPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable4, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.MarkonPercentageAndTax
                                                e.Cell.Row.Cells.Item("ResidentPrice").Value = ProductPrice.MarkonPlusTaxPrice(lProductPrice.SitePrice, lProductPrice.MarkupPercent, lProductPrice.IsTaxable4, lProductPrice.ExemptAmount, _PriceList.TaxRateDefault, lProductPrice.TaxExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.ResidentPrice)

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax

                                            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax

                                            Case PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax

                                            Case PriceList.MarkupMethodEnum.SitePriceToResAsResidentPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice

                                            Case PriceList.MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice

                                        End Select
                                    End If

                                    _AutoMarkInProgress = False
                                End If
                            End If

                            ' WebTax4 mirrors Tax4.
                            e.Cell.Row.Cells.Item("WebTax4").Value = e.Cell.Row.Cells.Item("Tax4").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebTaxable4)

                        ' Web taxable flags derive no price. Whether edited directly or mirrored
                        ' from a Tax column, they are stored, noted and set the save warning.
                        Case "WebTax"
                            lProductPrice.WebTaxable = e.Cell.Row.Cells.Item("WebTax").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebTaxable)

                            _WarnOnSave = True

                        ' WebTax2 to WebTax4 repeat the WebTax branch for the second to fourth tax
                        ' rates.
                        Case "WebTax2"
                            lProductPrice.WebTaxable2 = e.Cell.Row.Cells.Item("WebTax2").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebTaxable2)

                            _WarnOnSave = True

                        Case "WebTax3"
                            lProductPrice.WebTaxable3 = e.Cell.Row.Cells.Item("WebTax3").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebTaxable3)

                            _WarnOnSave = True

                        Case "WebTax4"
                            lProductPrice.WebTaxable4 = e.Cell.Row.Cells.Item("WebTax4").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebTaxable4)

                            _WarnOnSave = True

                        Case "PickList"
                            ' A cleared or non-numeric pick list value is ignored, and the stored
                            ' value and change list stay as they were.
                            If IsNumeric(e.Cell.Row.Cells.Item("PickList").Value) Then
                                ' The assignment runs only after IsNumeric succeeds, so only
                                ' numeric values reach the property.
                                lProductPrice.PickList = e.Cell.Row.Cells.Item("PickList").Value

                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.Picklist)
                            End If
                        Case "DisplayMass"
                            ' The displayed mass is compared with the value recorded for this
                            ' product in _DisplayMassList. A row with no recorded value always
                            ' counts as changed.
                            Dim lNewMass As Double = e.Cell.Row.Cells.Item("DisplayMass").Value

                            Dim blnHasChanged As Boolean = False

                            ' The table is keyed by ProductID. The comparison is exact on Double
                            ' values, so any difference counts as a change.
                            If _DisplayMassList.ContainsKey(lProductPrice.ProductID) Then
                                If _DisplayMassList.Item(lProductPrice.ProductID) <> lNewMass Then
                                    blnHasChanged = True
                                End If
                            Else
                                blnHasChanged = True
                            End If

                            If blnHasChanged Then
                                ' The grid shows mass in display units, and ConvertMassToSave
                                ' turns it into the unit stored on the product.
                                lProductPrice.Mass = ConvertMassToSave(lNewMass)

                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.Mass)
                            End If

                        Case "DisplayVolume"
                            ' Volume follows the same rule as mass: compare it with
                            ' _DisplayVolumeList, then convert with ConvertVolumeToSave only when
                            ' it differs.
                            Dim lNewVolume As Double = e.Cell.Row.Cells.Item("DisplayVolume").Value

                            Dim blnHasChanged As Boolean = False

                            If _DisplayVolumeList.ContainsKey(lProductPrice.ProductID) Then
                                If _DisplayVolumeList.Item(lProductPrice.ProductID) <> lNewVolume Then
                                    blnHasChanged = True
                                End If
                            Else
                                blnHasChanged = True
                            End If

                            If blnHasChanged Then
                                lProductPrice.Volume = ConvertVolumeToSave(lNewVolume)

                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.Volume)
                            End If

                        ' The web and vend active flags are only stored and noted; they set no
                        ' warning.
                        Case "IsActiveWeb"
                            lProductPrice.IsActiveWeb = e.Cell.Row.Cells.Item("IsActiveWeb").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.IsActiveWeb)

                        Case "WebPrice"
                            ' Stored in hundredths: 3.10 in the grid becomes 310.
                            lProductPrice.WebPrice = (e.Cell.Row.Cells.Item("WebPrice").Value * 100)

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebPrice)

                            ' Unlike the resident price, a web price edit recomputes
                            ' WebMarkupPercent whether or not the product is auto-priced, and
                            ' whatever markup method is selected.
                            If _AutoMarkInProgress = False Then
                                ' When this write is a derived copy from the resident or site
                                ' branch, the flag is already set and WebMarkupPercent is left as
                                ' it is.
                                _AutoMarkInProgress = True

                                ' Under the resident-price option, the web markup is a markup from
                                ' the site price. Under the web-price option, it is a markon.
                                If (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markup) Then
                                    ' The percent links the stored site price to the web price
                                    ' just stored. The nested WebMarkupPercent branch keeps it
                                    ' divided by 100 and, with the flag set, does not rewrite
                                    ' WebPrice.
                                    e.Cell.Row.Cells.Item("WebMarkupPercent").Value = ProductPrice.MarkupPercentage(lProductPrice.SitePrice, lProductPrice.WebPrice)

                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebMarkupPercent)
                                ElseIf (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon) Then
                                    e.Cell.Row.Cells.Item("WebMarkupPercent").Value = ProductPrice.MarkonPercentage(lProductPrice.SitePrice, lProductPrice.WebPrice)

                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebMarkupPercent)
                                End If

                                _AutoMarkInProgress = False
                            End If

                        Case "WebMarkupPercent"
                            ' The grid shows a whole percent and the model stores a fraction, so
                            ' 15 is stored as 0.15.
                            lProductPrice.WebMarkupPercent = e.Cell.Row.Cells.Item("WebMarkupPercent").Value / 100

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebMarkupPercent)

                            ' A row that is not auto-priced stores the new web percent and stops
                            ' here.
                            If lProductPrice.IsAutoPrice AndAlso _AutoMarkInProgress = False Then
                                ' This checks the flag first, like the price branches, then sets
                                ' it. The WebPrice cell written below therefore stores its
                                ' value and records its change, but does not turn around and
                                ' recompute WebMarkupPercent from the rounded price.
                                _AutoMarkInProgress = True

                                If cmbMarkupMethod.SelectedIndex >= 0 Then
                                    Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                        ' Only methods that derive a web price from the site price
                                        ' recalculate it. Under any other method, the new
                                        ' percentage is only stored.
                                        Case PriceList.MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice, PriceList.MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice
                                            ' The same two options decide markup or markon. If
                                            ' neither combination holds, the new percent is stored
                                            ' and the web price is left as it was.
                                            If (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markup) Then
                                                e.Cell.Row.Cells.Item("WebPrice").Value = ProductPrice.MarkupPrice(lProductPrice.SitePrice, lProductPrice.WebMarkupPercent, lProductPrice.ExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebPrice)
                                            ElseIf (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon) Then
                                                e.Cell.Row.Cells.Item("WebPrice").Value = ProductPrice.MarkonPrice(lProductPrice.SitePrice, lProductPrice.WebMarkupPercent, lProductPrice.ExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.WebPrice)
                                            End If

                                    End Select
                                End If

                                _AutoMarkInProgress = False
                            End If

                        Case "IsActiveVend"
                            lProductPrice.IsActiveVend = e.Cell.Row.Cells.Item("IsActiveVend").Value

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.IsActiveVend)

                        Case "VendPrice"
                            ' The vend price is stored in hundredths like the other prices.
                            lProductPrice.VendPrice = (e.Cell.Row.Cells.Item("VendPrice").Value * 100)

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.VendPrice)

                            ' As with WebPrice, the vend markup is recomputed for any product and
                            ' method, unless this write is a derived copy arriving while the flag
                            ' is set.
                            If _AutoMarkInProgress = False Then
                                _AutoMarkInProgress = True

                                If (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markup) Then
                                    ' The nested VendMarkupPercent branch divides the percent by
                                    ' 100 before keeping it.
                                    e.Cell.Row.Cells.Item("VendMarkupPercent").Value = ProductPrice.MarkupPercentage(lProductPrice.SitePrice, lProductPrice.VendPrice)

                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.VendMarkupPercent)
                                ElseIf (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon) Then
                                    e.Cell.Row.Cells.Item("VendMarkupPercent").Value = ProductPrice.MarkonPercentage(lProductPrice.SitePrice, lProductPrice.VendPrice)

                                    UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.VendMarkupPercent)
                                End If

                                _AutoMarkInProgress = False
                            End If


                        Case "VendMarkupPercent"
                            ' A grid value of 12 is stored as 0.12, the same scaling as the other
                            ' percent cells.
                            lProductPrice.VendMarkupPercent = e.Cell.Row.Cells.Item("VendMarkupPercent").Value / 100

                            UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.VendMarkupPercent)

                            ' As with the web markup, only auto-priced rows rewrite the vend
                            ' price.
                            If lProductPrice.IsAutoPrice AndAlso _AutoMarkInProgress = False Then
                                ' Same pattern as the web markup branch: the flag is checked, then
                                ' set so that writing VendPrice does not recompute VendMarkupPercent
                                ' from it.
                                _AutoMarkInProgress = True

                                If cmbMarkupMethod.SelectedIndex >= 0 Then
                                    Select Case CType(cmbMarkupMethod.SelectedItem.DataValue, PriceList.MarkupMethodEnum)
                                        ' Only methods that derive a vend price from the site
                                        ' price recalculate it here.
                                        Case PriceList.MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice, PriceList.MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice
                                            ' If neither option combination holds, the new percent
                                            ' is stored and the vend price keeps its value.
                                            If (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markup) Then
                                                e.Cell.Row.Cells.Item("VendPrice").Value = ProductPrice.MarkupPrice(lProductPrice.SitePrice, lProductPrice.VendMarkupPercent, lProductPrice.ExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.VendPrice)
                                            ElseIf (Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = True) And (Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = ProductPrice.CalculateMethod.Markon) Then
                                                e.Cell.Row.Cells.Item("VendPrice").Value = ProductPrice.MarkonPrice(lProductPrice.SitePrice, lProductPrice.VendMarkupPercent, lProductPrice.ExemptAmount) / 100

                                                UpdatePricelistChanges(lAllChanges, PricelistChange.Properties.VendPrice)
                                            End If

                                    End Select
                                End If

                                _AutoMarkInProgress = False
                            End If
                    End Select

                    ' The list is stored back under ProductID. A product's first edit creates its
                    ' entry, and later edits replace it with the same or an extended list.
                    If PricelistChanges.ContainsKey(e.Cell.Row.Cells.Item("ProductID").Value) Then
                        PricelistChanges.Item(e.Cell.Row.Cells.Item("ProductID").Value) = lAllChanges
                    Else
                        ' An edit that noted nothing still adds an empty list, for example a
                        ' non-numeric pick list value on a product with no entry yet.
                        PricelistChanges.Add(e.Cell.Row.Cells.Item("ProductID").Value, lAllChanges)
                    End If

                Catch ex As System.Exception
                    ' Errors are reported to the user by a beep and logged.
                    Beep()
                    ' The exception is logged through EventLogEntry under this form's type.
                    EventLogEntry(Me.GetType, "Error updating a price list cell.", EventLogType.Error, ex)

                    ' Changes noted before the failure are kept, and an empty list is not stored.
                    ' Assigning through Item adds the key when it is missing.
                    If lAllChanges.Count > 0 Then PricelistChanges.Item(e.Cell.Row.Cells.Item("ProductID").Value) = lAllChanges

                Finally
                    ' Restoring the entry value instead of False matters for nested calls. A call
                    ' entered with the flag set leaves it set, so the outer branch still controls
                    ' derivation until it clears the flag itself.
                    _AutoMarkInProgress = lAutoMarkOnEntry

                End Try

            End If
        End If
    End Sub

#End Region

End Class
