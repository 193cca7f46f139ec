' Fills each product row of the price-list grid from the matching ProductPrice record and converts
' stored values into display units. Mass and volume display values are cached per product ID in
' two hashtables, which the row's cells then read. A flag stays raised while a row's cells are
' being written. A helper records which price-list properties changed, keeping each property at
' most once.
Imports libLockdown
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frmINVPriceListEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while gridProducts_InitializeRow is writing cell values, and cleared again at the
    ''' end of that handler.
    ''' </summary>
    Private _InitializeRowInProgress As Boolean
    Private _AutoMarkInProgress As Boolean
    ''' <summary>
    ''' Keyed by product ID; holds the volume already converted by modMisc.ConvertVolumeToDisplay.
    ''' </summary>
    Private _DisplayVolumeList As Hashtable
    ''' <summary>
    ''' Keyed by product ID; holds the mass already converted by modMisc.ConvertMassToDisplay.
    ''' </summary>
    Private _DisplayMassList As Hashtable
    ''' <summary>
    ''' Source of the per-product price records, looked up by product ID; declared WithEvents so
    ''' this form can handle its events.
    ''' </summary>
    Friend WithEvents ProductPrices As ProductPriceList

#Region "gridProductPrices Controls"

    Private Sub gridProducts_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles gridProducts.InitializeRow
        'should only do the below ONE time. if it's called twice then the RowUpdate()
        'event on textbox will fire, and that's not explicitly causing a problem yet...
        'it does cause it to drop the texted typed after RowUpdate called w/o it's
        'own RowUpdate fired but it doesn't call (no RowLeave firing to call it)
        'the Update() function.

        If e.ReInitialize = True Then Exit Sub
        ' Rows whose ProductID is empty or non-numeric are skipped before any lookup or flag
        ' change.
        If IsNumeric(e.Row.Cells("ProductID").Value) = False Then Exit Sub

        _InitializeRowInProgress = True

        ' The product is found first, and its ProductID is then used to find the price record.
        Dim myProduct As Product = Products.Find(ProductList.FindEnum.ByProductID, e.Row.Cells("ProductID").Value)
        Dim myProductPrice As ProductPrice = ProductPrices.Find(ProductPriceList.FindEnum.ByProductID, myProduct.ProductID)

        e.Row.Cells("Use").Value = myProductPrice.IsActive
        e.Row.Cells("OutOfStock").Value = myProductPrice.OutOfStock
        ' Money values are divided by 100 for display, so 1250 shows as 12.5; rate values are
        ' multiplied by 100, so 0.075 shows as 7.5.
        e.Row.Cells("ResidentPrice").Value = myProductPrice.ResidentPrice / 100.0
        e.Row.Cells("SitePrice").Value = myProductPrice.SitePrice / 100.0
        e.Row.Cells("TaxPercent").Value = myProductPrice.TaxRatePercent * 100.0
        e.Row.Cells("MarkupPercent").Value = myProductPrice.MarkupPercent * 100.0
        e.Row.Cells("CommissionAmount").Value = myProductPrice.CommissionableAmount / 100.0
        e.Row.Cells("ExemptAmountUnbound").Value = myProductPrice.ExemptAmount / 100.0
        e.Row.Cells("TaxExemptAmountUnbound").Value = myProductPrice.TaxExemptAmount / 100.0
        e.Row.Cells("IsAutoPrice").Value = myProductPrice.IsAutoPrice
        e.Row.Cells("IsIndigent").Value = myProductPrice.IsIndigent
        e.Row.Cells("Tax").Value = myProductPrice.IsTaxable
        e.Row.Cells("WebTax").Value = myProductPrice.WebTaxable
        ' When a tax column is hidden, its cell is set to False rather than the stored flag, and
        ' the matching web-tax cell is not written.
        If Not e.Row.Cells("Tax2").Hidden Then
            e.Row.Cells("Tax2").Value = myProductPrice.IsTaxable2
            e.Row.Cells("WebTax2").Value = myProductPrice.WebTaxable2
        Else
            e.Row.Cells("Tax2").Value = False
        End If
        If Not e.Row.Cells("Tax3").Hidden Then
            e.Row.Cells("Tax3").Value = myProductPrice.IsTaxable3
            e.Row.Cells("WebTax3").Value = myProductPrice.WebTaxable3
        Else
            e.Row.Cells("Tax3").Value = False
        End If
        If Not e.Row.Cells("Tax4").Hidden Then
            e.Row.Cells("Tax4").Value = myProductPrice.IsTaxable4
            e.Row.Cells("WebTax4").Value = myProductPrice.WebTaxable4
        Else
            e.Row.Cells("Tax4").Value = False
        End If
        e.Row.Cells("PickList").Value = myProductPrice.PickList
        e.Row.Cells("IsActiveWeb").Value = myProductPrice.IsActiveWeb
        e.Row.Cells("WebPrice").Value = myProductPrice.WebPrice / 100.0
        e.Row.Cells("WebMarkupPercent").Value = myProductPrice.WebMarkupPercent * 100.0
        e.Row.Cells("IsActiveVend").Value = myProductPrice.IsActiveVend
        e.Row.Cells("VendPrice").Value = myProductPrice.VendPrice / 100.0
        e.Row.Cells("VendMarkupPercent").Value = myProductPrice.VendMarkupPercent * 100.0

        Dim dMass As Double = modMisc.ConvertMassToDisplay(myProductPrice.Mass)
        Dim dVolume As Double = modMisc.ConvertVolumeToDisplay(myProductPrice.Volume)

        ' A product ID is added once and overwritten afterwards, because Hashtable.Add throws on a
        ' duplicate key.
        If Not _DisplayMassList.Contains(myProduct.ProductID) Then
            _DisplayMassList.Add(myProduct.ProductID, dMass)
        Else
            _DisplayMassList(myProduct.ProductID) = dMass
        End If

        If Not _DisplayVolumeList.Contains(myProduct.ProductID) Then
            _DisplayVolumeList.Add(myProduct.ProductID, dVolume)
        Else
            _DisplayVolumeList(myProduct.ProductID) = dVolume
        End If

        e.Row.Cells("DisplayMass").Value = _DisplayMassList(myProduct.ProductID)
        e.Row.Cells("DisplayVolume").Value = _DisplayVolumeList(myProduct.ProductID)

        _InitializeRowInProgress = False
    End Sub

#End Region

#Region "Change Notification Functions"

    ''' <summary>
    ''' Adds the property only when it is absent, so repeated edits to the same property leave a
    ''' single entry.
    ''' </summary>
    Private Sub UpdatePricelistChanges(ProductChanges As List(Of PricelistChange.Properties), UpdatedProperty As PricelistChange.Properties)
        If ProductChanges.Contains(UpdatedProperty) = False Then ProductChanges.Add(UpdatedProperty)
    End Sub

#End Region

End Class
