''' <summary>
''' ProductPrice wraps one ProductPricing data row and exposes its columns as typed properties, some
''' range-checked or clamped, holding one product's prices and tax settings on one price list for
''' the resident, web and vending channels. Every constructor runs NewPrep, then either builds a
''' defaulted row or wraps a given one, then NewPost, and always points _Baserow at the same row so
''' the TableBase members act on it. Cost and the shared pricing functions turn stored prices,
''' markups and scaled tax rates into totals. The save hooks refresh tax rates from a customer
''' detail and stamp the change, and after a save on the onsite price list they push the new prices
''' into the Product record and the global product lists. Setting IsActive to False zeroes this
''' pricing on unposted preorders straight away.
''' </summary>
Public Class ProductPrice
    Inherits TableBase
    ''' <summary>
    ''' Typed view of the row; _Baserow in the base class must hold the same object, so any code
    ''' that replaces _row must reset _Baserow too.
    ''' </summary>
    Protected _row As clDatabase.dsProductPricing.ProductPricingRow
    ''' <summary>
    ''' Cache for the Pricelist property, filled on its first successful lookup.
    ''' </summary>
    Private _Pricelist As PriceList
 
    Public Sub New()

        NewPrep()


        ' Each parameterless construction gets its own new dataset, so the row is saved apart from
        ' any other price.
        Dim ds = New clDatabase.dsProductPricing
        NewData( ds)

        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps a row that already exists and keeps its values; NewData is not called, so no defaults
    ''' are applied.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsProductPricing.ProductPricingRow)

        NewPrep()


        ' The row is used as given, so changes made through this object show in the caller's
        ' dataset as well.
        _row = row
        'Base row needs to be set to subtype
        _Baserow = _row

        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new defaulted row to the caller's dataset, so several prices can share one dataset
    ''' and be saved together.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsProductPricing)

        NewPrep()


        NewData( ds)

        NewPost()
    End Sub

    ''' <summary>
    ''' Every column is given a value before AddProductPricingRow, so no column is left unset when
    ''' the row joins the table.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsProductPricing)

        _row = ds.ProductPricing.NewProductPricingRow
        'Base row needs to be set to subtype
        _Baserow = _row

        ' Zero IDs fail Validate, so the caller must set a real PriceListID and ProductID before
        ' the row can be saved.
        _row.PriceListID = 0
        _row.ProductID = 0
        _row.ResidentPrice = 0
        _row.SitePrice = 0
        _row.TaxRate = 0
        _row.TaxRate2 = 0
        _row.TaxRate3 = 0
        _row.TaxRate4 = 0
        _row.IsActive = False
        _row.MarkupPercent = 0
        ' The taxable flags start True while every rate starts at 0; the rates are filled in from
        ' a customer detail by DBNewPrep or DBUpdatePrep when the row is saved.
        _row.IsTaxable = True
        _row.IsTaxable2 = True
        _row.IsTaxable3 = True
        _row.IsTaxable4 = True
        _row.PickList = 0
        _row.CommissionableAmount = 0
        _row.IsAutoPrice = True
        _row.ExemptAmount = 0
        _row.TaxExemptAmount = 0
        _row.IsIndigent = False
        _row.OutOfStock = False

        ' The user and time of creation are stamped here; DBUpdatePrep stamps them again whenever
        ' the row is dirty.
        _row.UserID = CInt(Globals.GlobalSettings.CurrentUser.UserID)
        _row.DateChanged = DateNow()

        _row.Mass = 0
        _row.Volume = 0

        _row.IsActiveWeb = False
        _row.WebPrice = 0
        _row.WebMarkupPercent = 0
        _row.IsActiveVend = False
        _row.VendPrice = 0
        _row.VendMarkupPercent = 0
        _row.WebTaxable = True
        _row.WebTaxable2 = True
        _row.WebTaxable3 = True
        _row.WebTaxable4 = True
        _row.WebTaxRate = 0
        _row.WebTaxRate2 = 0
        _row.WebTaxRate3 = 0
        _row.WebTaxRate4 = 0

        ' From here on the row belongs to ds.ProductPricing and its state is Added.
        ds.ProductPricing.AddProductPricingRow(_row)
    End Sub

    Public ReadOnly Property PricingID As Long
        Get
            Return _row.PricingID
        End Get
    End Property


    ''' <summary>
    ''' Exposed as Long but stored through CInt, so a value above Integer.MaxValue throws an
    ''' OverflowException; negatives throw here, while 0 passes here and is only rejected by
    ''' Validate.
    ''' </summary>
    Public Property PriceListID As Long
        Get
            Return _row.PriceListID
        End Get
        Set(value As Long)
            If value >= 0 Then
                _row.PriceListID = CInt(value)
            Else
                Throw New ArgumentException("PriceListID cannot be negative.")
            End If
        End Set
    End Property


    Public Property ProductID As Integer
        Get
            Return _row.ProductID
        End Get
        Set(value As Integer)
            _row.ProductID = value
        End Set
    End Property


    ''' <summary>
    ''' Cost uses this price for resident and any type other than web or vending, and DBUpdatePost
    ''' copies it into Product.SalePrice.
    ''' </summary>
    Public Property ResidentPrice As Integer
        Get
            Return _row.ResidentPrice
        End Get
        Set(value As Integer)
            _row.ResidentPrice = value
        End Set
    End Property


    ''' <summary>
    ''' DBUpdatePost copies this value into Product.VendorPrice; Cost does not read it.
    ''' </summary>
    Public Property SitePrice As Integer
        Get
            Return _row.SitePrice
        End Get
        Set(value As Integer)
            _row.SitePrice = value
        End Set
    End Property

    Public Property CommissionableAmount As Integer
        Get
            Return _row.CommissionableAmount
        End Get
        Set(value As Integer)
            _row.CommissionableAmount = value
        End Set
    End Property

    ''' <summary>
    ''' Negative values are rejected; DBUpdatePost copies this amount into Product.ExemptAmount.
    ''' </summary>
    Public Property ExemptAmount As Integer
        Get
            Return _row.ExemptAmount
        End Get
        Set(value As Integer)
            If value < 0 Then Throw New ArgumentException("Exempt Amount cannot be negative.")
            _row.ExemptAmount = value
        End Set
    End Property

    ''' <summary>
    ''' Negative values are rejected; Cost does not read this amount.
    ''' </summary>
    Public Property TaxExemptAmount As Integer
        Get
            Return _row.TaxExemptAmount
        End Get
        Set(value As Integer)
            If value < 0 Then Throw New ArgumentException("TaxExemptAmount cannont be negative.")
            _row.TaxExemptAmount = value
        End Set
    End Property

    ''' <summary>
    ''' Raw scaled rate; DBNewPrep and DBUpdatePrep can overwrite all eight rate columns from a
    ''' customer detail, so a value set here may be replaced at save.
    ''' </summary>
    Public Property TaxRate As Integer
        Get
            Return _row.TaxRate
        End Get
        Set(value As Integer)
            _row.TaxRate = value
        End Set
    End Property

    Public Property TaxRate2 As Integer
        Get
            Return _row.TaxRate2
        End Get
        Set(value As Integer)
            _row.TaxRate2 = value
        End Set
    End Property

    Public Property TaxRate3 As Integer
        Get
            Return _row.TaxRate3
        End Get
        Set(value As Integer)
            _row.TaxRate3 = value
        End Set
    End Property

    Public Property TaxRate4 As Integer
        Get
            Return _row.TaxRate4
        End Get
        Set(value As Integer)
            _row.TaxRate4 = value
        End Set
    End Property

    ''' <summary>
    ''' Fraction view of TaxRate: the input is clamped to 0 through 1 and multiplied by
    ''' Product.TaxRateMultiplier, and CInt rounds halves to even. Setting 1.5 stores the same as
    ''' 1.0, and -0.2 stores 0.
    ''' </summary>
    Public Property TaxRatePercent As Double
        Get
            Return CDbl(_row.TaxRate / Product.TaxRateMultiplier)
        End Get
        Set(value As Double)
            Dim val As Double = value
            If val > 1.0# Then val = 1.0#
            If val < 0.0# Then val = 0.0#
            _row.TaxRate = CInt(val * Product.TaxRateMultiplier)
        End Set
    End Property

    ''' <summary>
    ''' Same clamping and scaling as TaxRatePercent, for the second tax slot.
    ''' </summary>
    Public Property TaxRate2Percent As Double
        Get
            Return CDbl(_row.TaxRate2 / Product.TaxRateMultiplier)
        End Get
        Set(value As Double)
            Dim val As Double = value
            If val > 1.0# Then val = 1.0#
            If val < 0.0# Then val = 0.0#
            _row.TaxRate2 = CInt(val * Product.TaxRateMultiplier)
        End Set
    End Property

    ''' <summary>
    ''' Same clamping and scaling as TaxRatePercent, for the third tax slot.
    ''' </summary>
    Public Property TaxRate3Percent As Double
        Get
            Return CDbl(_row.TaxRate3 / Product.TaxRateMultiplier)
        End Get
        Set(value As Double)
            Dim val As Double = value
            If val > 1.0# Then val = 1.0#
            If val < 0.0# Then val = 0.0#
            _row.TaxRate3 = CInt(val * Product.TaxRateMultiplier)
        End Set
    End Property

    ''' <summary>
    ''' Same clamping and scaling as TaxRatePercent, for the fourth tax slot.
    ''' </summary>
    Public Property TaxRate4Percent As Double
        Get
            Return CDbl(_row.TaxRate4 / Product.TaxRateMultiplier)
        End Get
        Set(value As Double)
            Dim val As Double = value
            If val > 1.0# Then val = 1.0#
            If val < 0.0# Then val = 0.0#
            _row.TaxRate4 = CInt(val * Product.TaxRateMultiplier)
        End Set
    End Property


    ''' <summary>
    ''' Setting False, even when the flag is already False, calls RemoveProductFromPreorders at
    ''' once, before this row is saved; that call queries and updates the database and can throw
    ''' after the flag has already changed in the row.
    ''' </summary>
    Public Property IsActive As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(value As Boolean)
            _row.IsActive = value

            If value = False Then
                ' Wipe out any preorders for this product if not active.
                RemoveProductFromPreorders()
            End If
        End Set
    End Property

    Public Property IsTaxable As Boolean
        Get
            Return _row.IsTaxable
        End Get
        Set(value As Boolean)
            _row.IsTaxable = value
        End Set
    End Property

    Public Property IsTaxable2 As Boolean
        Get
            Return _row.IsTaxable2
        End Get
        Set(value As Boolean)
            _row.IsTaxable2 = value
        End Set
    End Property

    Public Property IsTaxable3 As Boolean
        Get
            Return _row.IsTaxable3
        End Get
        Set(value As Boolean)
            _row.IsTaxable3 = value
        End Set
    End Property

    Public Property IsTaxable4 As Boolean
        Get
            Return _row.IsTaxable4
        End Get
        Set(value As Boolean)
            _row.IsTaxable4 = value
        End Set
    End Property

    Public Property IsAutoPrice As Boolean
        Get
            Return _row.IsAutoPrice
        End Get
        Set(value As Boolean)
            _row.IsAutoPrice = value
        End Set
    End Property

    Public Property IsIndigent As Boolean
        Get
            Return _row.IsIndigent
        End Get
        Set(value As Boolean)
            _row.IsIndigent = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as the value times 10000 after clamping to 0 through 100. Setting 0.35 stores 3500
    ''' and reads back 0.35; setting 150 stores 1000000 and reads back 100.
    ''' </summary>
    Public Property MarkupPercent As Double
        Get
            Return _row.MarkupPercent / 10000.0#
        End Get
        Set(value As Double)
            If value < 0.0# Then
                value = 0.0#
            End If
            If value > 100.0# Then
                value = 100.0#
            End If
            _row.MarkupPercent = CInt(value * 10000.0#)
        End Set
    End Property

    Public Property PickList As Integer
        Get
            Return _row.PickList
        End Get
        Set(value As Integer)
            _row.PickList = value
        End Set
    End Property

    Public Property OutOfStock As Boolean
        Get
            Return _row.OutOfStock
        End Get
        Set(value As Boolean)
            _row.OutOfStock = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only here; set by NewData and restamped by DBUpdatePrep when the row is dirty.
    ''' </summary>
    Public ReadOnly Property UserID As Integer
        Get
            Return _row.UserID
        End Get
    End Property


    Public ReadOnly Property DateChanged As Date
        Get
            Return _row.DateChanged
        End Get
    End Property

    Public Enum CalculateMethod
        Manual
        Markup
        Markon
    End Enum

    ''' <summary>
    ''' Chooses which sale price and which set of tax flags and rates Cost uses.
    ''' </summary>
    Public Enum CostTypeEnum
        Resident
        Web
        Vending
    End Enum

    ''' <summary>
    ''' Returns the line total for Quantity units. For a resident cost with ResidentPrice 250,
    ''' Quantity 4 and only IsTaxable set, the base is 1000 and tax is CalculateTax(1000, TaxRate).
    ''' Each tax slot is worked out once on the line amount rather than per unit.
    ''' </summary>
    Public Function Cost(ByVal Quantity As Long, ByVal IncludeTax As Boolean, ByVal CostType As CostTypeEnum) As Long

        Dim BaseCost As Long
        Dim TaxTotal As Long

        Dim SalePrice As Integer

        ' Resident falls to Case Else along with any other value; vending uses VendPrice but,
        ' below, the resident tax flags and rates.
        Select Case CostType
            Case CostTypeEnum.Web : SalePrice = WebPrice
            Case CostTypeEnum.Vending : SalePrice = VendPrice
            Case Else : SalePrice = ResidentPrice
        End Select


        ' In each pair of lines only one can apply: web costs use the WebTaxable flags with the
        ' WebTaxRate columns, and every other type uses the IsTaxable flags with the TaxRate
        ' columns.
        If IsTaxable = True AndAlso CostType <> CostTypeEnum.Web Then TaxTotal += CalculateTax(CInt((SalePrice) * Quantity), TaxRate)
        If WebTaxable = True AndAlso CostType = CostTypeEnum.Web Then TaxTotal += CalculateTax(CInt((SalePrice) * Quantity), WebTaxRate)

        If IsTaxable2 = True AndAlso CostType <> CostTypeEnum.Web Then TaxTotal += CalculateTax(CInt((SalePrice) * Quantity), TaxRate2)
        If WebTaxable2 = True AndAlso CostType = CostTypeEnum.Web Then TaxTotal += CalculateTax(CInt((SalePrice) * Quantity), WebTaxRate2)

        If IsTaxable3 = True AndAlso CostType <> CostTypeEnum.Web Then TaxTotal += CalculateTax(CInt((SalePrice) * Quantity), TaxRate3)
        If WebTaxable3 = True AndAlso CostType = CostTypeEnum.Web Then TaxTotal += CalculateTax(CInt((SalePrice) * Quantity), WebTaxRate3)

        If IsTaxable4 = True AndAlso CostType <> CostTypeEnum.Web Then TaxTotal += CalculateTax(CInt((SalePrice) * Quantity), TaxRate4)
        If WebTaxable4 = True AndAlso CostType = CostTypeEnum.Web Then TaxTotal += CalculateTax(CInt((SalePrice) * Quantity), WebTaxRate4)


        ' CLng widens the price first, so this product is worked out in Long.
        BaseCost += (CLng(SalePrice) * Quantity)

        ' The tax is always worked out; with IncludeTax False it is simply left off the result.
        If IncludeTax = True Then Return BaseCost + TaxTotal Else Return BaseCost

    End Function


    Public Property Mass As Integer
        Get
            Return _row.Mass
        End Get
        Set(value As Integer)
            _row.Mass = value
        End Set
    End Property

    Public Property Volume As Integer
        Get
            Return _row.Volume
        End Get
        Set(value As Integer)
            _row.Volume = value
        End Set
    End Property

    Public Property IsActiveWeb As Boolean
        Get
            Return _row.IsActiveWeb
        End Get
        Set(value As Boolean)
            _row.IsActiveWeb = value
        End Set
    End Property

    Public Property WebPrice As Integer
        Get
            Return _row.WebPrice
        End Get
        Set(value As Integer)
            _row.WebPrice = value
        End Set
    End Property

    ''' <summary>
    ''' Same scale and 0 to 100 clamp as MarkupPercent, for the web channel.
    ''' </summary>
    Public Property WebMarkupPercent As Double
        Get
            Return _row.WebMarkupPercent / 10000.0#
        End Get
        Set(value As Double)
            If value < 0.0# Then
                value = 0.0#
            End If
            If value > 100.0# Then
                value = 100.0#
            End If
            _row.WebMarkupPercent = CInt(value * 10000.0#)
        End Set
    End Property


    Public Property IsActiveVend As Boolean
        Get
            Return _row.IsActiveVend
        End Get
        Set(value As Boolean)
            _row.IsActiveVend = value
        End Set
    End Property

    Public Property VendPrice As Integer
        Get
            Return _row.VendPrice
        End Get
        Set(value As Integer)
            _row.VendPrice = value
        End Set
    End Property

    ''' <summary>
    ''' Same scale and 0 to 100 clamp as MarkupPercent, for the vending channel.
    ''' </summary>
    Public Property VendMarkupPercent As Double
        Get
            Return _row.VendMarkupPercent / 10000.0#
        End Get
        Set(value As Double)
            If value < 0.0# Then
                value = 0.0#
            End If
            If value > 100.0# Then
                value = 100.0#
            End If
            _row.VendMarkupPercent = CInt(value * 10000.0#)
        End Set
    End Property

    Public Property WebTaxable As Boolean
        Get
            Return _row.WebTaxable
        End Get
        Set(value As Boolean)
            _row.WebTaxable = value
        End Set
    End Property

    Public Property WebTaxable2 As Boolean
        Get
            Return _row.WebTaxable2
        End Get
        Set(value As Boolean)
            _row.WebTaxable2 = value
        End Set
    End Property

    Public Property WebTaxable3 As Boolean
        Get
            Return _row.WebTaxable3
        End Get
        Set(value As Boolean)
            _row.WebTaxable3 = value
        End Set
    End Property

    Public Property WebTaxable4 As Boolean
        Get
            Return _row.WebTaxable4
        End Get
        Set(value As Boolean)
            _row.WebTaxable4 = value
        End Set
    End Property


    ''' <summary>
    ''' Raw scaled web rate; may be overwritten from a customer detail at save, like TaxRate.
    ''' </summary>
    Public Property WebTaxRate As Integer
        Get
            Return _row.WebTaxRate
        End Get
        Set(value As Integer)
            _row.WebTaxRate = value
        End Set
    End Property

    Public Property WebTaxRate2 As Integer
        Get
            Return _row.WebTaxRate2
        End Get
        Set(value As Integer)
            _row.WebTaxRate2 = value
        End Set
    End Property

    Public Property WebTaxRate3 As Integer
        Get
            Return _row.WebTaxRate3
        End Get
        Set(value As Integer)
            _row.WebTaxRate3 = value
        End Set
    End Property

    Public Property WebTaxRate4 As Integer
        Get
            Return _row.WebTaxRate4
        End Get
        Set(value As Integer)
            _row.WebTaxRate4 = value
        End Set
    End Property

    ''' <summary>
    ''' Same 0 to 1 clamp and Product.TaxRateMultiplier scaling as TaxRatePercent, applied to the
    ''' web rate column.
    ''' </summary>
    Public Property WebTaxRatePercent As Double
        Get
            Return CDbl(_row.WebTaxRate / Product.TaxRateMultiplier)
        End Get
        Set(value As Double)
            Dim val As Double = value
            If val > 1.0# Then val = 1.0#
            If val < 0.0# Then val = 0.0#
            _row.WebTaxRate = CInt(val * Product.TaxRateMultiplier)
        End Set
    End Property

    Public Property WebTaxRate2Percent As Double
        Get
            Return CDbl(_row.WebTaxRate2 / Product.TaxRateMultiplier)
        End Get
        Set(value As Double)
            Dim val As Double = value
            If val > 1.0# Then val = 1.0#
            If val < 0.0# Then val = 0.0#
            _row.WebTaxRate2 = CInt(val * Product.TaxRateMultiplier)
        End Set
    End Property

    Public Property WebTaxRate3Percent As Double
        Get
            Return CDbl(_row.WebTaxRate3 / Product.TaxRateMultiplier)
        End Get
        Set(value As Double)
            Dim val As Double = value
            If val > 1.0# Then val = 1.0#
            If val < 0.0# Then val = 0.0#
            _row.WebTaxRate3 = CInt(val * Product.TaxRateMultiplier)
        End Set
    End Property

    Public Property WebTaxRate4Percent As Double
        Get
            Return CDbl(_row.WebTaxRate4 / Product.TaxRateMultiplier)
        End Get
        Set(value As Double)
            Dim val As Double = value
            If val > 1.0# Then val = 1.0#
            If val < 0.0# Then val = 0.0#
            _row.WebTaxRate4 = CInt(val * Product.TaxRateMultiplier)
        End Set
    End Property

    ''' <summary>
    ''' Loads the price list by ID on first read and caches it. If the lookup does not return
    ''' exactly one list, the result is Nothing and the next read queries again. The cached list is
    ''' kept even if PriceListID later changes.
    ''' </summary>
    Public ReadOnly Property Pricelist As PriceList
        Get
            If IsNothing(_Pricelist) Then
                Dim pl = New PriceListList
                pl.DBFind(PriceListList.DBFindEnum.ByID, _row.PriceListID)
                If pl.Count = 1 Then _Pricelist = pl(0)
            End If
            Return _Pricelist
        End Get
    End Property

    ''' <summary>
    ''' Both IDs must be at least 1; rows made by NewData hold 0 in both until the caller sets them.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.PriceListID < 1 Then
            Throw New ArgumentException("PriceListID must be specified.")
        End If

        If _row.ProductID < 1 Then
            Throw New ArgumentException("ProductID must be specified.")
        End If
    End Sub

    ''' <summary>
    ''' Hands the rows to the base DBSaveHandler with the ProductPricing data adapter from the
    ''' global database settings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.ProductPricing.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Prices so that the markup is a share of the final price, applied only above ExemptAmount.
    ''' For start 1000, exempt 200 and 0.2: 800 becomes 8, 8 / 0.8 gives 10, times 100 gives 1000,
    ''' plus 200 gives 1200. A percent outside 0 to just under 1 returns 0.
    ''' </summary>
    Public Shared Function MarkupPrice(StartPrice As Integer, MarkPercent As Double, ExemptAmount As Integer) As Integer
        If MarkPercent >= 0.0# And MarkPercent < 1.0# Then
            Dim NewPrice As Double
            Dim ExemptPrice As Double

            ExemptPrice = StartPrice - ExemptAmount
            ' If the exempt amount is larger than the start price, the start price is returned
            ' unchanged with no markup.
            If ExemptPrice < 0 Then Return StartPrice

            ExemptPrice /= 100.0#
            NewPrice = ExemptPrice / (1.0# - MarkPercent)

            ' CInt rounds to the nearest whole value, with halves going to the even one.
            Return CInt(NewPrice * 100.0# + ExemptAmount)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Adds the markon as a share of the cost above ExemptAmount, using Decimal arithmetic. For
    ''' start 1000, exempt 200 and 0.25: 800 becomes 8, 8 plus 2 gives 10, and 1000 plus 200 gives
    ''' 1200 before MoneyRounding. The percent has no range check.
    ''' </summary>
    Public Shared Function MarkonPrice(StartPrice As Integer, MarkPercent As Decimal, ExemptAmount As Integer) As Integer

        Dim NewPrice As Decimal
        Dim ExemptPrice As Decimal

        ExemptPrice = StartPrice - ExemptAmount
        If ExemptPrice < 0 Then Return StartPrice

        ExemptPrice = ExemptPrice / 100
        NewPrice = ExemptPrice + ExemptPrice * MarkPercent

        Return CInt(MoneyRounding(CDbl(NewPrice * 100 + ExemptAmount)))

    End Function

    ''' <summary>
    ''' Marks up the price with MarkupPrice, then adds tax on the part above TaxExemptAmount. For
    ''' markprice 1200, TaxExemptAmount 200 and TaxRate 5000: 1000 times 5000 divided by 100000
    ''' gives 50, so the result is 1250.
    ''' </summary>
    Public Shared Function MarkupPlusTaxPrice(StartPrice As Integer, MarkPercent As Double, IsTaxable As Boolean, ExemptAmount As Integer, TaxRate As Integer, TaxExemptAmount As Integer) As Integer
        Dim markprice As Integer = MarkupPrice(StartPrice, MarkPercent, ExemptAmount)
        Dim tax As Integer
        If IsTaxable Then
            tax = CInt(MoneyRounding((markprice - TaxExemptAmount) * TaxRate / 100000.0#))
        Else
            tax = 0
        End If
        Return markprice + tax
    End Function

    ''' <summary>
    ''' Same as MarkupPlusTaxPrice, but the price comes from MarkonPrice, with the percent converted
    ''' to Decimal by CDec.
    ''' </summary>
    Public Shared Function MarkonPlusTaxPrice(StartPrice As Integer, MarkPercent As Double, IsTaxable As Boolean, ExemptAmount As Integer, TaxRate As Integer, TaxExemptAmount As Integer) As Integer
        Dim markprice As Integer = MarkonPrice(StartPrice, CDec(MarkPercent), ExemptAmount)
        Dim tax As Integer
        If IsTaxable Then
            tax = CInt(MoneyRounding((markprice - TaxExemptAmount) * TaxRate / 100000.0#))
        Else
            tax = 0
        End If
        Return markprice + tax
    End Function

    ''' <summary>
    ''' Works back from two prices and ignores any exempt amount; start 800 and final 1000 give (1 -
    ''' 0.8) times 100 = 20. The result is a whole-number percentage, not a fraction, and a final
    ''' price of 0 returns 0.
    ''' </summary>
    Public Shared Function MarkupPercentage(StartPrice As Integer, FinalPrice As Integer) As Double
        Dim Start As Double = StartPrice
        Dim Final As Double = FinalPrice

        If Final <> 0.0# Then
            Return (1.0# - (Start / Final)) * 100.0#
        Else
            Return 0.0#
        End If
    End Function


    ''' <summary>
    ''' Start 800 and final 1000 give (1.25 - 1) times 100 = 25. A start of 0 returns 0 instead of
    ''' dividing by zero.
    ''' </summary>
    Public Shared Function MarkonPercentage(StartPrice As Integer, FinalPrice As Integer) As Double

        Dim Start As Double = StartPrice
        Dim Final As Double = FinalPrice

        If Start <> 0.0# Then
            Return ((Final / Start) - 1.0#) * 100.0#
        Else
            Return 0.0#
        End If

    End Function


    ''' <summary>
    ''' Sets this product's quantity to 0 on every unposted preorder that holds this pricing, then
    ''' saves all those preorders with one DBUpdate. Any lookup failure throws before DBUpdate, so
    ''' none of the preorders are saved, even ones already changed in memory.
    ''' </summary>
    Private Sub RemoveProductFromPreorders()
        Dim Msg As String
        Msg = "Removing ProductID " & CStr(ProductID) & " from preorders. "

        Dim pl As New PreorderList

        ' The preorders are matched by PricingID, not ProductID.
        pl.DBFind(True, PreorderList.DBFindEnum.AllUnpostedContainingProductPrice, PricingID)

        If pl.Count > 0 Then

            Dim ipl As New InventoryProductList
            ' SetQuantity needs the inventory product; if none is found for ProductID, an
            ' exception is thrown before any preorder is touched.
            ipl.DBFind(True, InventoryProductList.DBFindEnum.ByProductID, ProductID)

            Dim ip As InventoryProduct

            If ipl.Count > 0 Then
                ip = ipl(0)
            Else
                Throw New Exception(Msg & "Could not find the inventory product.")
            End If


            ' The financial entities for every preorder are loaded in one query from a built ID
            ' list, and then found in memory inside the loop.
            Dim tmp As String = pl.BuildIDList(PreorderList.BuildListEnum.OrderEntityID)
            Dim fl As New FinancialEntityList
            fl.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, tmp)

            Dim f As FinancialEntity

            For Each p As Preorder In pl
                f = fl.Find(CLng(p.OrderEntityID))
                If f IsNot Nothing Then
                    ' Restriction checks are turned off on each preorder before the quantity is
                    ' set to 0.
                    p.CheckRestrictions = False
                    p.SetQuantity(f, 0, Me, ip)
                Else
                    Throw New Exception(Msg & "Could not find resident with EntityID " & CStr(p.OrderEntityID) & ".")
                End If
            Next


            pl.DBUpdate()
        End If
    End Sub

    ''' <summary>
    ''' When an onsite customer detail exists and this row's price list is the onsite one, copies
    ''' the prices, the first tax slot, the exempt amount and the out-of-stock flag into the Product
    ''' record and saves it. It then copies them into the matching entries of SiteProducts and
    ''' AllProducts so the in-memory lists agree with the database.
    ''' </summary>
    Protected Overrides Function DBUpdatePost() As Object

        If Globals.GlobalSettings.OnsiteCustomerDetail IsNot Nothing Then
            ' AndAlso stops PriceListID from being read on a detached row.
            If _row.RowState <> DataRowState.Detached AndAlso PriceListID = Globals.GlobalSettings.OnsiteCustomerDetail.PriceListID Then

                ' We have updated the current price list..

                Dim pl As New ProductList
                pl.DBFind(True, ProductList.DBFindEnum.ByProductID, ProductID)

                Dim p As Product = Nothing
                If pl.Count > 0 Then p = pl(0)

                If p IsNot Nothing Then
                    p.SalePrice = ResidentPrice
                    ' Only the first tax slot reaches the product: the onsite TaxRate when
                    ' IsTaxable is set, otherwise 0.
                    If IsTaxable Then p.TaxRate = Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate Else p.TaxRate = 0
                    p.VendorPrice = SitePrice
                    p.ExemptAmount = ExemptAmount
                    p.WarehouseOutOfStock = OutOfStock
                    p.DBUpdate()
                End If

                Dim ps As Product
                ps = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByProductID, ProductID)
                ' The cached lists change only when the Product record was found and updated
                ' above.
                If ps IsNot Nothing AndAlso p IsNot Nothing Then
                    ps.SalePrice = p.SalePrice
                    ps.TaxRate = p.TaxRate
                    ps.VendorPrice = p.VendorPrice
                    ps.ExemptAmount = p.ExemptAmount
                    ps.WarehouseOutOfStock = p.WarehouseOutOfStock
                End If

                ' AllProducts is updated the same way as SiteProducts, from the saved product's
                ' values.
                ps = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, ProductID)
                If ps IsNot Nothing AndAlso p IsNot Nothing Then
                    ps.SalePrice = p.SalePrice
                    ps.TaxRate = p.TaxRate
                    ps.VendorPrice = p.VendorPrice
                    ps.ExemptAmount = p.ExemptAmount
                    ps.WarehouseOutOfStock = p.WarehouseOutOfStock
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' A new row on the onsite price list sets the product's price as an updated one does.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
        DBUpdatePost()
    End Sub

    ''' <summary>
    ''' Before an insert, fills all eight rate columns from the onsite customer detail, giving 0 to
    ''' any slot whose flag is off. Unlike DBUpdatePrep, this does not check that the price list
    ''' matches.
    ''' </summary>
    Protected Overrides Sub DBNewPrep()
        If Globals.GlobalSettings.OnsiteCustomerDetail IsNot Nothing Then
            TaxRate = If(IsTaxable, Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate, 0)
            TaxRate2 = If(IsTaxable2, Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate2, 0)
            TaxRate3 = If(IsTaxable3, Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate3, 0)
            TaxRate4 = If(IsTaxable4, Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate4, 0)
            WebTaxRate = If(WebTaxable, Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate, 0)
            WebTaxRate2 = If(WebTaxable2, Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate2, 0)
            WebTaxRate3 = If(WebTaxable3, Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate3, 0)
            WebTaxRate4 = If(WebTaxable4, Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate4, 0)

        End If
    End Sub
   
    ''' <summary>
    ''' Fallback rate source for DBUpdatePrep when this row's price list is not the onsite one.
    ''' </summary>
    Public Property CustomerDetail As CustomerDetail

    ''' <summary>
    ''' Deleted rows are skipped. Rates come from the onsite detail when its PriceListID matches,
    ''' otherwise from CustomerDetail if set, and are left alone if neither applies. For price list
    ''' 7, onsite list 3 and CustomerDetail set, CustomerDetail's rates are used.
    ''' </summary>
    Protected Overrides Function DBUpdatePrep() As Object
        If Not IsDeleted Then

            Dim CD As CustomerDetail = Nothing
            If Globals.GlobalSettings.OnsiteCustomerDetail IsNot Nothing AndAlso Globals.GlobalSettings.OnsiteCustomerDetail.PriceListID = PriceListID Then
                CD = Globals.GlobalSettings.OnsiteCustomerDetail
            ElseIf CustomerDetail IsNot Nothing Then
                CD = CustomerDetail
            End If

            If CD IsNot Nothing Then
                TaxRate = If(IsTaxable, CD.TaxRate, 0)
                TaxRate2 = If(IsTaxable2, CD.TaxRate2, 0)
                TaxRate3 = If(IsTaxable3, CD.TaxRate3, 0)
                TaxRate4 = If(IsTaxable4, CD.TaxRate4, 0)
                WebTaxRate = If(WebTaxable, CD.WebTaxRate, 0)
                WebTaxRate2 = If(WebTaxable2, CD.WebTaxRate2, 0)
                WebTaxRate3 = If(WebTaxable3, CD.WebTaxRate3, 0)
                WebTaxRate4 = If(WebTaxable4, CD.WebTaxRate4, 0)
            End If


            ' Clean rows keep their earlier user and date.
            If IsDirty Then
                _row.DateChanged = DateNow()
                _row.UserID = CInt(Globals.GlobalSettings.CurrentUser.UserID)
            End If
        End If
    End Function


End Class
