' Wraps one typed InventoryDetails data row so that callers read and write a product line through
' properties instead of raw columns. Several setters also recompute dependent columns in the same
' row: quantities from units and pieces per unit, unit and vendor prices from line totals,
' subtotal, the four taxes and the total from quantity, price and tax rates, and the tax share of
' shipped items. Tax rates are stored as integers scaled by TaxRateMultiplier, and all amounts are
' integers. The Receipt Hopper properties compute receipt figures on demand from a global user
' option and write nothing back. Validate and DBSave hook the row into the inherited save path of
' TableBase.
Option Explicit On

Public Class InventoryDetail
    Inherits TableBase
    ' A single product detail in a transaction
    Protected _row As clDatabase.dsInventoryDetails.InventoryDetailsRow
    ''' <summary>
    ''' The list this detail belongs to. The parameterless constructor gives it a new, empty list
    ''' instead of a caller-supplied one.
    ''' </summary>
    Protected _ParentList As InventoryDetailList

#Region "CreateDestroy"
    ''' <summary>
    ''' Builds a standalone detail backed by its own new dataset, so it can be filled in before any
    ''' list or transaction exists.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim dsTemp As New clDatabase.dsInventoryDetails
        _ParentList = New InventoryDetailList ' Orphan the entity
        ' NewData creates the row inside the private dataset, fills in defaults and adds it to
        ' that dataset's table.
        NewData(dsTemp)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps a row that already exists, for example one loaded from the database. No defaults are
    ''' applied, so the row keeps every value it already has.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsInventoryDetails.InventoryDetailsRow, ByRef ParentList As InventoryDetailList)
        NewPrep()
        _row = row

        ' The inherited _Baserow must point at the same row as _row, so that base-class code and
        ' these properties act on one set of values.
        _Baserow = _row
        _ParentList = ParentList
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a fresh default row inside the caller's dataset, so the new line sits beside that
    ''' dataset's other detail rows.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsInventoryDetails, ByRef ParentList As InventoryDetailList)
        NewPrep()
        NewData(ds)
        _ParentList = ParentList
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a row in the given dataset's InventoryDetails table, assigns every column a starting
    ''' value, and only then adds the row to the table. Until AddInventoryDetailsRow runs, the row
    ''' is detached from the table.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsInventoryDetails)
        _row = ds.InventoryDetails.NewInventoryDetailsRow

        _Baserow = _row

        ' Typed-row getters throw when a value-type column holds DBNull, so each column gets a
        ' concrete value here before any property can read it.
        _row.CustomerSiteID = 0
        _row.TransactionID = 0
        _row.CustomerEntityID = 0
        _row.ProductID = 0
        _row.QtyOrdered = 0
        _row.QtyReceived = 0
        _row.QtyShipped = 0
        _row.ResidentQtyRequested = 0
        _row.UnitsOrdered = 0
        _row.UnitsReceived = 0
        _row.UnitPrice = 0
        _row.UnitRcvTotalAmount = 0
        _row.UnitOrderTotalAmount = 0
        _row.ResidentPrice = 0
        _row.VendorPrice = 0
        _row.SubTotalAmount = 0
        _row.TaxAmount = 0
        _row.TaxAmount2 = 0
        _row.TaxAmount3 = 0
        _row.TaxAmount4 = 0
        _row.TotalAmount = 0
        _row.LineMessage = ""
        _row.ProductOrderCode = 0
        _row.DateReceived = Now()
        _row.DateOrdered = Now()
        _row.VendorProductID = 0
        _row.PurchaseName = ""
        _row.PurchaseNameSpanish = ""
        _row.SKU = ""
        _row.PurchaseUnit = 0
        ' SalePiecesPerUnit multiplies units into quantities, and the QtyReceived and QtyShipped
        ' setters only act while it equals 1. Starting at 1 makes quantities equal units until a
        ' real pack size is set.
        _row.SalePiecesPerUnit = 1 'cannot be zero
        _row.TaxRate = 0
        _row.TaxRate2 = 0
        _row.TaxRate3 = 0
        _row.TaxRate4 = 0
        _row.Type = 0
        _row.PurchaseGroupCode = 0
        _row.PurchaseGroupName = ""
        _row.RequestQty = 0
        _row.QtyScanShipped = 0
        _row.CreditReference = String.Empty
        _row.AccountNumber = ""
        _row.SubAccount = ""
        _row.BlanketAward = ""
        _row.ExpiryDate = CDate("1/1/1800")
        _row.TaxAmountShipped = 0
        _row.TaxAmountPriority = False
        _row.CreditReason = 0
        _row.VendingMachineID = 0

        ' Adding the row to the table only after the defaults are in place means the table never
        ' holds a half-initialised row.
        ds.InventoryDetails.AddInventoryDetailsRow(_row)
    End Sub
#End Region

#Region "Data Access"

    Public ReadOnly Property InventoryDetailID() As Long
        Get
            Return _row.InventoryDetailID
        End Get
    End Property

    ''' <summary>
    ''' Kept as a number in the row's Type column. The Type property converts between that number
    ''' and this enum.
    ''' </summary>
    Public Enum InventoryDetailType
        Unspecified = 0
        PurchaseOrder = 1
        InventoryReceipt = 2
        InventoryAdjustmentCount = 3
        InventorySale = 4
        ResidentOrder = 5
        InventoryBackorder = 6
        InventoryBackorderFill = 7
        InventoryAdjustmentReceipt = 8
        InventoryAdjustmentKitBuild = 9
        InventoryAdjustmenVendorReturn = 10
    End Enum
    Public Property Type() As InventoryDetailType
        Get
            Return _row.Type
        End Get
        Set(value As InventoryDetailType)
            _row.Type = value
        End Set
    End Property

    Public Property ProductID() As Integer
        Get
            Return _row.ProductID
        End Get
        Set(ByVal Value As Integer)
            _row.ProductID = Value
        End Set
    End Property

    Public Property CustomerSiteID() As Integer
        Get
            Return _row.CustomerSiteID
        End Get
        Set(ByVal Value As Integer)
            _row.CustomerSiteID = Value
        End Set
    End Property

    Public Property TransactionID() As Integer
        Get
            Return _row.TransactionID
        End Get
        Set(ByVal Value As Integer)
            _row.TransactionID = Value
        End Set
    End Property

    Public Property CustomerEntityID() As Integer
        Get
            Return _row.CustomerEntityID
        End Get
        Set(ByVal Value As Integer)
            _row.CustomerEntityID = Value
        End Set
    End Property

    Public Property VendorProductID() As Integer
        Get
            Return _row.VendorProductID
        End Get
        Set(ByVal Value As Integer)
            _row.VendorProductID = Value
        End Set
    End Property

    Public Property DateReceived() As Date
        Get
            Return _row.DateReceived
        End Get
        Set(ByVal Value As Date)
            _row.DateReceived = Value
        End Set
    End Property

    Public Property DateOrdered() As Date
        Get
            Return _row.DateOrdered
        End Get
        Set(ByVal Value As Date)
            _row.DateOrdered = Value
        End Set
    End Property

    Public Property ProductOrderCode() As String
        Get
            Return _row.ProductOrderCode
        End Get
        Set(ByVal Value As String)
            _row.ProductOrderCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the negated count, so 3 becomes -3, then recomputes totals. SubTotalAmount, the taxes
    ''' and TotalAmount therefore come out negative for a credit line.
    ''' </summary>
    Public Function SetCreditQuantity(Quantity As Integer) As Boolean
        _row.QtyOrdered = 0 - Quantity
        CalculateTotals()

    End Function

    ''' <summary>
    ''' Writes QtyOrdered straight into the row instead of through the QtyOrdered property.
    ''' PurchaseUnit, UnitsOrdered and TaxAmountShipped are left as they were, and only the totals
    ''' are recomputed.
    ''' </summary>
    Public Function SetQuantity(ByRef Resident As FinancialEntity, ByRef Product As Product, ByVal Quantity As Integer) As SetQuantityResponse
        _row.QtyOrdered = Quantity
        CalculateTotals()

    End Function

    Public Property QtyScanShipped() As Integer
        Get
            Return _row.QtyScanShipped
        End Get
        Set(ByVal Value As Integer)
            _row.QtyScanShipped = Value
        End Set
    End Property

    ''' <summary>
    ''' QtyOrdered in number of each sold, do not use with UnitsOrdered
    ''' </summary>
    Public Property QtyOrdered() As Integer
        Get
            Return _row.QtyOrdered
        End Get
        Set(ByVal Value As Integer)
            ' Assigning a piece count switches the line to the Each unit and makes UnitsOrdered
            ' equal the quantity. CalculateTotals is not called here, so SubTotalAmount and
            ' TotalAmount keep their old values until a setter that does call it runs.
            _row.QtyOrdered = Value
            Me.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Each
            _row.UnitsOrdered = _row.QtyOrdered
            ' The shipped tax share depends on QtyOrdered, so it is refreshed against the new
            ' count using the tax amounts already stored.
            CalculateTaxAmountShipped()
        End Set
    End Property

    ''' <summary>
    ''' QtyReceived, do not use with UnitsReceived can only be set when sale PiecesPerUnit is 1
    ''' </summary>
    Public Property QtyReceived() As Integer
        Get
            Return _row.QtyReceived
        End Get
        Set(ByVal Value As Integer)
            ' A write is silently ignored when a sale unit holds more than one piece. In that case
            ' the received count comes only from UnitsReceived multiplied by SalePiecesPerUnit.
            If _row.SalePiecesPerUnit <> 1 Then Exit Property

            _row.QtyReceived = Value
        End Set
    End Property

    ''' <summary>
    ''' QtyShipped in number of each sold, do not use with UnitsOrdered can only be set when sale PiecesPerUnit is 1
    ''' </summary>
    Public Property QtyShipped() As Integer
        Get
            Return _row.QtyShipped
        End Get
        Set(ByVal Value As Integer)
            ' As with QtyReceived, a write is dropped unless SalePiecesPerUnit is 1. When the
            ' write is accepted, the shipped tax share is recomputed from the new count.
            If _row.SalePiecesPerUnit <> 1 Then Exit Property
            _row.QtyShipped = Value
            CalculateTaxAmountShipped()
        End Set
    End Property

    ''' <summary>
    ''' The number of items the resident requested gets set by the webserver when the order is placed.
    ''' </summary>
    ''' <value>The number of items the resident requested from the web order</value>
    Public Property ResidentQtyRequested() As Integer
        Get
            Return _row.ResidentQtyRequested
        End Get
        Set(ByVal value As Integer)
            _row.ResidentQtyRequested = value
        End Set
    End Property

    ''' <summary>
    ''' UnitsOrdered do not use with QtyOrdered
    ''' </summary>
    Public Property UnitsOrdered() As Double
        Get
            Return _row.UnitsOrdered
        End Get
        Set(ByVal Value As Double)
            _row.UnitsOrdered = Value

            ' The product is converted back to an integer piece count. For example, 2.5 units of
            ' 12 pieces gives QtyOrdered 30. Totals and taxes are not recomputed by this setter.
            _row.QtyOrdered = _row.UnitsOrdered * _row.SalePiecesPerUnit
            ' Prices are derived from the order total already stored. With UnitOrderTotalAmount
            ' 3000, 2.5 units and 12 pieces, UnitPrice becomes 1200 and VendorPrice becomes 100.
            CalculateUnitPriceOrder()
            CalculateVendorPriceOrder()
        End Set
    End Property

    ''' <summary>
    ''' UnitsReceived, do not use with QtyReceived
    ''' </summary>
    Public Property UnitsReceived() As Double
        Get
            Return _row.UnitsReceived
        End Get
        Set(ByVal Value As Double)
            _row.UnitsReceived = Value

            ' Writes QtyReceived directly, so the SalePiecesPerUnit = 1 guard in the QtyReceived
            ' setter does not apply here. For example, 2 units of 6 pieces gives 12.
            _row.QtyReceived = _row.UnitsReceived * _row.SalePiecesPerUnit
            CalculateUnitPriceRcv()
            CalculateVendorPriceRcv()
        End Set
    End Property

    Public Property UnitPrice() As Integer
        Get
            Return _row.UnitPrice
        End Get
        Set(ByVal Value As Integer)
            ' Only this setter enforces the non-negative rule. The internal price calculations
            ' write UnitPrice to the row directly.
            If Value < 0 Then Throw (New ArgumentException("Unit price cannot be negative."))
            _row.UnitPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Gives the price per single piece on the receipt side: UnitRcvTotalAmount divided by the
    ''' total pieces received. A zero units or pieces value yields 0 instead of a division.
    ''' </summary>
    Private Sub CalculateVendorPriceRcv()
        If _row.UnitsReceived <> 0 And _row.SalePiecesPerUnit <> 0 Then
            _row.VendorPrice = _row.UnitRcvTotalAmount / (_row.UnitsReceived * _row.SalePiecesPerUnit)
            ' A negative receipt total, such as from a return, would make the per-piece price
            ' negative, so it is floored at 0. The order-side calculation has no such floor.
            If _row.VendorPrice < 0 Then _row.VendorPrice = 0
        Else
            _row.VendorPrice = 0
        End If
    End Sub

    ''' <summary>
    ''' Gives the price per purchase unit received, not per piece. For example, a total of 600 over
    ''' 2 units gives 600 / 2 = 300.
    ''' </summary>
    Private Sub CalculateUnitPriceRcv()
        If _row.UnitsReceived <> 0 Then
            _row.UnitPrice = _row.UnitRcvTotalAmount / _row.UnitsReceived
        Else
            _row.UnitPrice = 0
        End If
    End Sub

    ''' <summary>
    ''' Same per-piece formula as the receipt side, but it uses the order total and UnitsOrdered. A
    ''' negative result is kept as it is.
    ''' </summary>
    Private Sub CalculateVendorPriceOrder()
        If _row.UnitsOrdered <> 0 And _row.SalePiecesPerUnit <> 0 Then
            _row.VendorPrice = _row.UnitOrderTotalAmount / (_row.UnitsOrdered * _row.SalePiecesPerUnit)
        Else
            _row.VendorPrice = 0
        End If

    End Sub

    ''' <summary>
    ''' Gives the price per purchase unit ordered. For example, a total of 900 over 3 units gives
    ''' 300, and 0 units gives 0.
    ''' </summary>
    Private Sub CalculateUnitPriceOrder()
        If _row.UnitsOrdered <> 0 Then
            _row.UnitPrice = _row.UnitOrderTotalAmount / _row.UnitsOrdered
        Else
            _row.UnitPrice = 0
        End If

    End Sub

    Public Property UnitRcvTotalAmount() As Integer
        Get
            Return _row.UnitRcvTotalAmount
        End Get
        Set(ByVal Value As Integer)
            ' Setting the received total re-derives both UnitPrice and VendorPrice from the
            ' current UnitsReceived and SalePiecesPerUnit.
            _row.UnitRcvTotalAmount = Value
            CalculateUnitPriceRcv()
            CalculateVendorPriceRcv()
        End Set
    End Property

    Public Property UnitOrderTotalAmount() As Integer
        Get
            Return _row.UnitOrderTotalAmount
        End Get
        Set(ByVal Value As Integer)
            ' Setting the order total re-derives UnitPrice and VendorPrice from the current
            ' UnitsOrdered and SalePiecesPerUnit.
            _row.UnitOrderTotalAmount = Value
            CalculateUnitPriceOrder()
            CalculateVendorPriceOrder()
        End Set
    End Property

    Public Property ResidentPrice() As Integer
        Get
            Return _row.ResidentPrice
        End Get
        Set(ByVal Value As Integer)
            _row.ResidentPrice = Value
        End Set
    End Property

    Public ReadOnly Property DisplayResidentPrice As String
        Get
            ' Formats the integer price with the shared MoneyFormat helper for display.
            Return MoneyFormat(_row.ResidentPrice)
        End Get
    End Property


    Public Property VendorPrice() As Integer
        Get
            Return _row.VendorPrice
        End Get
        Set(ByVal Value As Integer)
            _row.VendorPrice = Value
        End Set
    End Property

    Public ReadOnly Property DisplayVendorPrice As String
        Get
            Return MoneyFormat(_row.VendorPrice)
        End Get
    End Property

#Region "Receipt Hopper"

    ReadOnly Property ReceiptQtyOrdered As Integer
        Get
            ' With the option on, the expression QtyOrdered - (QtyOrdered - QtyShipped) simplifies
            ' to QtyShipped. For example, 5 ordered and 3 shipped gives 3, so items not yet
            ' shipped drop off the receipt.
            If GlobalSettings.UserOptions.ShowUnverifiedItemsAsOutOfStock Then
                Return _row.QtyOrdered - (_row.QtyOrdered - _row.QtyShipped)
            Else
                Return _row.QtyOrdered
            End If
        End Get
    End Property

    ReadOnly Property ReceiptTotalAmount As Integer
        Get
            If GlobalSettings.UserOptions.ShowUnverifiedItemsAsOutOfStock Then
                ' Rebuilds the total from the receipt subtotal and receipt tax, so both follow the
                ' shipped count instead of the stored ordered totals.
                Return ReceiptSubtotalAmount + ReceiptTaxAmount
            Else
                Return _row.TotalAmount
            End If
        End Get
    End Property

    ReadOnly Property ReceiptSubtotalAmount As Integer
        Get
            If GlobalSettings.UserOptions.ShowUnverifiedItemsAsOutOfStock Then
                ' Uses ResidentPrice times the receipt quantity. For example, a price of 250 with
                ' 3 shipped gives 750, whatever SubTotalAmount holds.
                Return _row.ResidentPrice * ReceiptQtyOrdered
            Else
                Return _row.SubTotalAmount
            End If
        End Get
    End Property

    ReadOnly Property ReceiptTaxAmount As Integer
        Get

            If GlobalSettings.UserOptions.ShowUnverifiedItemsAsOutOfStock Then
                Dim TotalTax As Integer
                ' When tax amounts were set directly, there are no rates to apply, so the stored
                ' taxes are prorated over the shipped count through ResidentTaxAmountShipped.
                If _row.TaxAmountPriority Then
                    TotalTax += Me.ResidentTaxAmountShipped
                Else
                    ' Each of the four rates is applied and rounded on its own, then the results
                    ' are summed. For example, a subtotal of 750 at rate 8000 gives 750 * 8000 /
                    ' 100000 = 60.
                    TotalTax += MoneyRounding(ReceiptSubtotalAmount * _row.TaxRate / 100000.0)
                    TotalTax += MoneyRounding(ReceiptSubtotalAmount * _row.TaxRate2 / 100000.0)
                    TotalTax += MoneyRounding(ReceiptSubtotalAmount * _row.TaxRate3 / 100000.0)
                    TotalTax += MoneyRounding(ReceiptSubtotalAmount * _row.TaxRate4 / 100000.0)
                End If
                Return TotalTax
            Else
                Return _row.TaxAmount + _row.TaxAmount2 + _row.TaxAmount3 + _row.TaxAmount4
            End If
        End Get
    End Property

#End Region

#End Region

#Region "Data Access interfaces"

    ''' <summary>
    ''' Subtotal is QtyOrdered times ResidentPrice. Each tax is the subtotal times its scaled rate
    ''' divided by 100000, rounded by MoneyRounding. For example, 4 at 250 gives 1000, rate 8250
    ''' gives 82.5 before rounding, and the total is the subtotal plus all four taxes.
    ''' </summary>
    Private Sub CalculateTotals()
        _row.SubTotalAmount = _row.QtyOrdered * _row.ResidentPrice
        ' If _row.TaxAmountPriority = 1, then
        ' We do not calculate tax on the subtotal amount, as the tax is set as the order price.
        If Not _row.TaxAmountPriority Then
            _row.TaxAmount = MoneyRounding(_row.SubTotalAmount * _row.TaxRate / 100000.0)
            _row.TaxAmount2 = MoneyRounding(_row.SubTotalAmount * _row.TaxRate2 / 100000.0)
            _row.TaxAmount3 = MoneyRounding(_row.SubTotalAmount * _row.TaxRate3 / 100000.0)
            _row.TaxAmount4 = MoneyRounding(_row.SubTotalAmount * _row.TaxRate4 / 100000.0)
        End If
        ' The total is rebuilt in every case, so tax amounts set directly under TaxAmountPriority
        ' are still included.
        _row.TotalAmount = _row.SubTotalAmount + _row.TaxAmount + _row.TaxAmount2 + _row.TaxAmount3 + _row.TaxAmount4
    End Sub

    ''' <summary>
    ''' Splits the line's stored tax in proportion to the shipped quantity. Nothing shipped or
    ''' nothing ordered gives 0, a full or larger shipment gives all the tax, and a partial shipment
    ''' gives a proportional share.
    ''' </summary>
    Private Sub CalculateTaxAmountShipped()
        If _row.QtyOrdered = 0 OrElse _row.QtyShipped = 0 Then
            _row.TaxAmountShipped = 0
        ElseIf _row.QtyShipped < _row.QtyOrdered Then
            Dim TempTaxAmountShipped As Integer = 0
            ' The division is floating point, and each += is converted back to Integer, so every
            ' tax rounds on its own step. For example, a tax of 10 with 3 ordered and 2 shipped
            ' gives 6.67, which is stored as 7.
            TempTaxAmountShipped += (_row.TaxAmount / _row.QtyOrdered) * _row.QtyShipped
            TempTaxAmountShipped += (_row.TaxAmount2 / _row.QtyOrdered) * _row.QtyShipped
            TempTaxAmountShipped += (_row.TaxAmount3 / _row.QtyOrdered) * _row.QtyShipped
            TempTaxAmountShipped += (_row.TaxAmount4 / _row.QtyOrdered) * _row.QtyShipped
            _row.TaxAmountShipped = TempTaxAmountShipped
            ' Per-step rounding can push the sum above the real tax, so the result is capped at
            ' the sum of the four taxes.
            If _row.TaxAmountShipped > _row.TaxAmount + _row.TaxAmount2 + _row.TaxAmount3 + _row.TaxAmount4 Then
                _row.TaxAmountShipped = _row.TaxAmount + _row.TaxAmount2 + _row.TaxAmount3 + _row.TaxAmount4
            End If
        Else
            _row.TaxAmountShipped = _row.TaxAmount + _row.TaxAmount2 + _row.TaxAmount3 + _row.TaxAmount4
        End If
    End Sub

    ''' <summary>
    ''' Lets a caller supply the subtotal directly instead of quantity times price. The taxes and
    ''' total are then rebuilt from it. A later CalculateTotals call will replace this subtotal with
    ''' QtyOrdered times ResidentPrice.
    ''' </summary>
    Public Property ResidentSubTotalAmount() As Integer
        Get
            Return _row.SubTotalAmount
        End Get
        Set(ByVal Value As Integer)
            _row.SubTotalAmount = Value
            ' If _row.TaxAmountPriority = 1 then
            ' We do not calculate tax on the subtotal amount, as the tax is set as the order price.
            If Not _row.TaxAmountPriority Then
                _row.TaxAmount = MoneyRounding(_row.SubTotalAmount * _row.TaxRate / 100000.0)
                _row.TaxAmount2 = MoneyRounding(_row.SubTotalAmount * _row.TaxRate2 / 100000.0)
                _row.TaxAmount3 = MoneyRounding(_row.SubTotalAmount * _row.TaxRate3 / 100000.0)
                _row.TaxAmount4 = MoneyRounding(_row.SubTotalAmount * _row.TaxRate4 / 100000.0)
            End If
            _row.TotalAmount = _row.SubTotalAmount + _row.TaxAmount + _row.TaxAmount2 + _row.TaxAmount3 + _row.TaxAmount4
        End Set
    End Property

    Property TaxAmountPriority As Boolean
        Get
            Return _row.TaxAmountPriority
        End Get
        Set(value As Boolean)
            _row.TaxAmountPriority = value
        End Set
    End Property

    ''' <summary>
    ''' The assigned tax survives only when TaxAmountPriority is True. Otherwise CalculateTotals
    ''' immediately recomputes TaxAmount from TaxRate. The total and shipped share are refreshed in
    ''' either case.
    ''' </summary>
    Public Property ResidentTaxAmount() As Integer
        Get
            Return _row.TaxAmount
        End Get
        Set(ByVal Value As Integer)
            _row.TaxAmount = Value
            CalculateTotals()
            CalculateTaxAmountShipped()
        End Set
    End Property

    ''' <summary>
    ''' Uses the same proportional formula as CalculateTaxAmountShipped, but it is computed on each
    ''' read. It is not capped at the full tax, so shipping more than was ordered yields more than
    ''' the stored tax. It returns 0 unless something has shipped.
    ''' </summary>
    Public ReadOnly Property ResidentTaxAmountShipped() As Integer
        Get
            Dim TempTaxAmountShipped As Integer = 0
            If _row.QtyShipped > 0 AndAlso _row.QtyOrdered <> 0 Then
                TempTaxAmountShipped += (_row.TaxAmount / _row.QtyOrdered) * _row.QtyShipped
                TempTaxAmountShipped += (_row.TaxAmount2 / _row.QtyOrdered) * _row.QtyShipped
                TempTaxAmountShipped += (_row.TaxAmount3 / _row.QtyOrdered) * _row.QtyShipped
                TempTaxAmountShipped += (_row.TaxAmount4 / _row.QtyOrdered) * _row.QtyShipped
            End If
            Return TempTaxAmountShipped
        End Get
    End Property

    Public Property ResidentTaxAmount2() As Integer
        Get
            Return _row.TaxAmount2
        End Get
        Set(ByVal Value As Integer)
            ' As with ResidentTaxAmount, this value persists only under TaxAmountPriority.
            ' Otherwise it is recomputed from TaxRate2.
            _row.TaxAmount2 = Value
            CalculateTotals()
            CalculateTaxAmountShipped()
        End Set
    End Property

    Public Property ResidentTaxAmount3() As Integer
        Get
            Return _row.TaxAmount3
        End Get
        Set(ByVal Value As Integer)
            _row.TaxAmount3 = Value
            CalculateTotals()
            CalculateTaxAmountShipped()
        End Set
    End Property

    Public Property ResidentTaxAmount4() As Integer
        Get
            Return _row.TaxAmount4
        End Get
        Set(ByVal Value As Integer)
            _row.TaxAmount4 = Value
            CalculateTotals()
            CalculateTaxAmountShipped()
        End Set
    End Property

    Public ReadOnly Property ResidentTotalAmount As Integer
        Get
            Return _row.TotalAmount
        End Get
    End Property

    Public Property LineMessage() As String
        Get
            Return _row.LineMessage
        End Get
        Set(ByVal Value As String)
            ' Values are cut to the column's length through TruncateStringForDB, which is given
            ' the row and the column name.
            _row.LineMessage = TruncateStringForDB(_row, "LineMessage", Value, False)
        End Set
    End Property

    Public Property PurchaseName() As String
        Get
            Return _row.PurchaseName
        End Get
        Set(ByVal Value As String)
            _row.PurchaseName = TruncateStringForDB(_row, "PurchaseName", Value)
        End Set
    End Property

    Public Property PurchaseNameSpanish() As String
        Get
            Return _row.PurchaseNameSpanish
        End Get
        Set(ByVal Value As String)
            _row.PurchaseNameSpanish = TruncateStringForDB(_row, "PurchaseNameSpanish", Value)
        End Set
    End Property

    Public Property PurchaseGroupCode() As Integer
        Get
            Return _row.PurchaseGroupCode
        End Get
        Set(ByVal Value As Integer)
            _row.PurchaseGroupCode = Value
        End Set
    End Property

    Public Property PurchaseGroupName() As String
        Get
            ' Trailing and leading spaces are stripped on read only. The stored value keeps them.
            Return _row.PurchaseGroupName.Trim
        End Get
        Set(ByVal Value As String)
            _row.PurchaseGroupName = TruncateStringForDB(_row, "PurchaseGroupName", Value)
        End Set
    End Property

    Public Property SKU() As String
        Get
            Return _row.SKU
        End Get
        Set(ByVal value As String)
            _row.SKU = TruncateStringForDB(_row, "SKU", value)
        End Set
    End Property

    Public Property PurchaseUnit() As ProductUnits.ProductUnitTypes
        Get
            Return _row.PurchaseUnit
        End Get
        Set(ByVal Value As ProductUnits.ProductUnitTypes)
            _row.PurchaseUnit = Value
        End Set
    End Property

    Public ReadOnly Property DisplayPurchaseUnit() As String
        Get
            ' Converts the stored unit code to text through ProductUnits.DisplayUnitType.
            Return ProductUnits.DisplayUnitType(_row.PurchaseUnit)
        End Get
    End Property

    ''' <summary>
    ''' SalePiecesPerUnit is the number of instances in the sale unit.
    ''' </summary>
    ''' <value>The number of instances in the sale unit.</value>
    Public Property SalePiecesPerUnit() As Integer
        Get
            Return _row.SalePiecesPerUnit
        End Get
        Set(ByVal Value As Integer)
            ' Changing the pack size rescales both piece counts from the stored units. For
            ' example, 2 units ordered going from 6 to 12 pieces moves QtyOrdered from 12 to 24.
            ' UnitPrice does not depend on pieces, so it is left alone.
            _row.SalePiecesPerUnit = Value

            _row.QtyOrdered = _row.UnitsOrdered * _row.SalePiecesPerUnit
            _row.QtyReceived = _row.UnitsReceived * _row.SalePiecesPerUnit
            ' A nonzero receipt total shows the line has been received, so the receipt-side
            ' per-piece price is recomputed. Otherwise the order-side price is.
            If _row.UnitRcvTotalAmount <> 0 Then
                CalculateVendorPriceRcv()
            Else
                CalculateVendorPriceOrder()
            End If
        End Set
    End Property

    Public Property TaxRate() As Integer
        Get
            Return _row.TaxRate
        End Get
        Set(ByVal Value As Integer)
            ' Rates are stored scaled by 100000. For example, 8250 means 8.25%. A negative rate is
            ' rejected, and any accepted rate immediately recomputes the taxes and total.
            If Value >= 0 Then
                _row.TaxRate = Value
                CalculateTotals()
            Else
                Throw (New ArgumentException("Negative Tax Rate not allowed."))
            End If
        End Set
    End Property

    Public Property TaxRate2() As Integer
        Get
            Return _row.TaxRate2
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.TaxRate2 = Value
                CalculateTotals()
            Else
                Throw (New ArgumentException("Negative Tax Rate 2 not allowed."))
            End If
        End Set
    End Property

    Public Property TaxRate3() As Integer
        Get
            Return _row.TaxRate3
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.TaxRate3 = Value
                CalculateTotals()
            Else
                Throw (New ArgumentException("Negative Tax Rate 3 not allowed."))
            End If
        End Set
    End Property

    Public Property TaxRate4() As Integer
        Get
            Return _row.TaxRate4
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.TaxRate4 = Value
                CalculateTotals()
            Else
                Throw (New ArgumentException("Negative Tax Rate 4 not allowed."))
            End If
        End Set
    End Property

    Public Property TaxRatePercent() As Double
        Get
            Return _row.TaxRate / TaxRateMultiplier
        End Get
        Set(ByVal Value As Double)
            ' Accepts a fraction clamped to the range 0 to 1, then scales it. For example, 0.0825
            ' is stored as 8250, and 1.5 is stored as 100000.
            If Value > 1.0 Then Value = 1.0
            If Value < 0.0 Then Value = 0.0
            _row.TaxRate = Value * TaxRateMultiplier
            CalculateTotals()
        End Set
    End Property

    Public Property TaxRate2Percent() As Double
        Get
            Return _row.TaxRate2 / TaxRateMultiplier
        End Get
        Set(ByVal Value As Double)
            If Value > 1.0 Then Value = 1.0
            If Value < 0.0 Then Value = 0.0
            _row.TaxRate2 = Value * TaxRateMultiplier
            CalculateTotals()
        End Set
    End Property

    Public Property TaxRate3Percent() As Double
        Get
            Return _row.TaxRate3 / TaxRateMultiplier
        End Get
        Set(ByVal Value As Double)
            If Value > 1.0 Then Value = 1.0
            If Value < 0.0 Then Value = 0.0
            _row.TaxRate3 = Value * TaxRateMultiplier
            CalculateTotals()
        End Set
    End Property

    Public Property TaxRate4Percent() As Double
        Get
            Return _row.TaxRate4 / TaxRateMultiplier
        End Get
        Set(ByVal Value As Double)
            If Value > 1.0 Then Value = 1.0
            If Value < 0.0 Then Value = 0.0
            _row.TaxRate4 = Value * TaxRateMultiplier
            CalculateTotals()
        End Set
    End Property

    ''' <summary>
    ''' The scale shared by the stored integer rates. The tax calculations divide by the literal
    ''' 100000.0, which has the same value.
    ''' </summary>
    Public Shared ReadOnly Property TaxRateMultiplier() As Double
        Get
            Return 100000.0
        End Get
    End Property

    Public Property RequestQty() As Integer
        Get
            Return _row.RequestQty
        End Get
        Set(ByVal Value As Integer)
            _row.RequestQty = Value
        End Set
    End Property

    Public Property CreditReference As String
        Get
            Return _row.CreditReference
        End Get
        Set(value As String)
            _row.CreditReference = TruncateStringForDB(_row, "CreditReference", value, False)
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return _row.AccountNumber
        End Get
        Set(ByVal Value As String)
            _row.AccountNumber = TruncateStringForDB(_row, "AccountNumber", Value, False)
        End Set
    End Property

    Public Property SubAccountNumber() As String
        Get
            Return _row.SubAccount
        End Get
        Set(ByVal Value As String)
            _row.SubAccount = TruncateStringForDB(_row, "SubAccount", Value, False)
        End Set
    End Property

    Public Property BlanketAward() As String
        Get
            Return _row.BlanketAward
        End Get
        Set(ByVal Value As String)
            _row.BlanketAward = TruncateStringForDB(_row, "BlanketAward", Value, False)
        End Set
    End Property

    Public Property ExpiryDate() As Date
        Get
            Return _row.ExpiryDate
        End Get
        Set(ByVal Value As Date)
            _row.ExpiryDate = Value
        End Set
    End Property

    Public Property CreditReason() As Integer
        Get
            Return _row.CreditReason
        End Get
        Set(ByVal Value As Integer)
            _row.CreditReason = Value
        End Set
    End Property

    Public Property VendingMachineID() As Integer
        Get
            Return _row.VendingMachineID
        End Get
        Set(ByVal Value As Integer)
            _row.VendingMachineID = Value
        End Set
    End Property


#Region "SaveAdd"

    Protected Overrides Sub Validate()
        ' NewData defaults both IDs to 0, so a freshly created detail fails this check until a
        ' real transaction and product are assigned.
        If _row.TransactionID < 1 Then Throw (New ArgumentException("TransactionID must be specified."))
        If _row.ProductID < 1 Then Throw (New ArgumentException("Product must be specified."))
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Saves the given rows through the InventoryDetails adapter held in GlobalSettings, via
        ' the inherited DBSaveHandler.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.InventoryDetails.DataAdapter, rows)
    End Sub

#End Region


#End Region

End Class
