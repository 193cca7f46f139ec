' Wraps one invoice-detail row as an object whose properties read and write the row's columns.
' Every constructor runs NewPrep, then sets the row, then runs NewPost. The row is either an
' existing typed row or a new one that NewData fills with defaults and adds to a dataset. Many
' integer getters turn a database null into 0, and string setters pass the value through
' TruncateStringForDB with its column name. CalculateTotals and the SetTaxAmount methods keep
' SubTotalAmount, the four tax amounts and TotalAmount consistent with one another. DBSave hands
' changed rows to the invoice-details data adapter.
Imports clDatabase

Public Class InvoiceDetail
    Inherits TableBase

    ''' <summary>
    ''' The typed row that every property works on; each constructor also stores it in the base
    ''' class's _Baserow, so the base class saves this same row.
    ''' </summary>
    Protected _row As dsInvoiceDetails.InvoiceDetailsRow
    ''' <summary>
    ''' The owning list, if any; it is Nothing when the default constructor is used or when no list
    ''' is passed, and nothing in this class reads it.
    ''' </summary>
    Protected _ParentList As InvoiceDetailList

#Region "Constructors"
    ''' <summary>
    ''' Creates a fresh dataset, so the new row is the only row in its own InvoiceDetails table.
    ''' </summary>
    Public Sub New()
        NewPrep()
        NewData(New dsInvoiceDetails)
        NewPost()
    End Sub

    ''' <summary>
    ''' Adopts a row that already exists without changing any of its values; ByRef does not matter
    ''' here because the reference is only copied into the fields.
    ''' </summary>
    Public Sub New(ByRef row As dsInvoiceDetails.InvoiceDetailsRow, Optional ByVal ParentList As InvoiceDetailList = Nothing)
        NewPrep()
        _row = row
        MyBase._Baserow = _row
        _ParentList = ParentList
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new defaulted row to the caller's dataset, so several details built this way share
    ''' one table.
    ''' </summary>
    Public Sub New(ByRef ds As dsInvoiceDetails, Optional ByVal ParentList As InvoiceDetailList = Nothing)
        NewPrep()
        NewData(ds)
        _ParentList = ParentList
        NewPost()
    End Sub

    ''' <summary>
    ''' Sets defaults before AddInvoiceDetailsRow, so the row joins the table with these values.
    ''' Columns not set here, such as TaxRate2 to TaxRate4, TaxAmount2 to TaxAmount4, CreditReason,
    ''' UserID, CustomerSiteID and the credit and location strings, keep whatever default the
    ''' dataset gives them.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsInvoiceDetails)
        _row = ds.InvoiceDetails.NewInvoiceDetailsRow
        MyBase._Baserow = _row
        _row.SaleEntityID = 0
        _row.OrderEntityID = 0
        _row.ProductID = 0
        _row.QtyShipped = 0
        _row.QtyOrdered = 0
        _row.QtyCredited = 0
        _row.InvoiceID = 0
        _row.ResidentPrice = 0
        _row.VendorPrice = 0
        _row.TaxRate = 0
        _row.SubTotalAmount = 0
        _row.TaxAmount = 0
        _row.TotalAmount = 0
        _row.LineMessage = ""
        _row.ProductOrderCode = ""
        _row.BalanceAfter = 0
        _row.QtyPendingCredit = 0
        _row.CreditInvoiceID = 0
        _row.ProductGroupID = 0
        ' A new line is stamped with the current local time rather than left empty.
        _row.DateFinalized = Now
        ' Set by column name because no property of this class exposes IsVendOrder.
        _row("IsVendOrder") = False
        _row.VendingMachineID = 0
        ds.InvoiceDetails.AddInvoiceDetailsRow(_row)
    End Sub
#End Region

#Region "Properties"
    Public Property BalanceAfter() As Integer
        Get
            ' The typed getter of a typed dataset throws on a null column, so the column is
            ' checked by name first and a null reads as 0. The other getters that use
            ' If(IsDBNull(...)) follow the same pattern; getters without it read the typed column
            ' directly.
            Return If(IsDBNull(_row("BalanceAfter")), 0, _row.BalanceAfter)
        End Get
        Set(ByVal Value As Integer)
            _row.BalanceAfter = Value
        End Set
    End Property

    Public Property CreditInvoiceID() As Integer
        Get
            Return If(IsDBNull(_row("CreditInvoiceID")), 0, _row.CreditInvoiceID)
        End Get
        Set(ByVal Value As Integer)
            _row.CreditInvoiceID = Value
        End Set
    End Property

    Public Property CreditLineMessage() As String
        Get
            Return _row.CreditLineMessage
        End Get
        Set(ByVal Value As String)
            ' The value is passed through TruncateStringForDB with its column name before it is
            ' stored, as every string setter in this class does.
            _row.CreditLineMessage = TruncateStringForDB(_row, "CreditLineMessage", Value)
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

    Public Property DateFinalized() As Date
        Get
            Return _row.DateFinalized
        End Get
        Set(ByVal Value As Date)
            _row.DateFinalized = Value
        End Set
    End Property

    Public Property HHReceiptNumber() As Long
        Get
            Return _row.HHReceiptNumber
        End Get
        Set(ByVal Value As Long)
            _row.HHReceiptNumber = Value
        End Set
    End Property

    Public Property InvoiceDetailID() As Integer
        Get
            Return _row.InvoiceDetailID
        End Get
        Set(ByVal Value As Integer)
            _row.InvoiceDetailID = Value
        End Set
    End Property

    Public Property InvoiceID() As Integer
        Get
            Return If(IsDBNull(_row("InvoiceID")), 0, _row.InvoiceID)
        End Get
        Set(ByVal Value As Integer)
            _row.InvoiceID = Value
        End Set
    End Property

    Public Property IsWebOrder() As Boolean
        Get
            Return _row.IsWebOrder
        End Get
        Set(ByVal Value As Boolean)
            _row.IsWebOrder = Value
        End Set
    End Property

    Public Property LineMessage() As String
        Get
            Return _row.LineMessage
        End Get
        Set(ByVal Value As String)
            _row.LineMessage = TruncateStringForDB(_row, "LineMessage", Value)
        End Set
    End Property

    Public Property OrderEntityID() As Integer
        Get
            Return If(IsDBNull(_row("OrderEntityID")), 0, _row.OrderEntityID)
        End Get
        Set(ByVal Value As Integer)
            _row.OrderEntityID = Value
        End Set
    End Property

    Public Property ProductGroupID() As Integer
        Get
            Return If(IsDBNull(_row("ProductGroupID")), 0, _row.ProductGroupID)
        End Get
        Set(ByVal Value As Integer)
            _row.ProductGroupID = Value
        End Set
    End Property

    Public Property ProductID() As Integer
        Get
            Return If(IsDBNull(_row("ProductID")), 0, _row.ProductID)
        End Get
        Set(ByVal Value As Integer)
            _row.ProductID = Value
        End Set
    End Property

    Public Property ProductOrderCode() As String
        Get
            Return _row.ProductOrderCode
        End Get
        Set(ByVal Value As String)
            _row.ProductOrderCode = TruncateStringForDB(_row, "ProductOrderCode", Value)
        End Set
    End Property

    Public Property QtyCredited() As Integer
        Get
            Return If(IsDBNull(_row("QtyCredited")), 0, _row.QtyCredited)
        End Get
        Set(ByVal Value As Integer)
            _row.QtyCredited = Value
        End Set
    End Property

    Public Property QtyOrdered() As Integer
        Get
            Return If(IsDBNull(_row("QtyOrdered")), 0, _row.QtyOrdered)
        End Get
        Set(ByVal Value As Integer)
            _row.QtyOrdered = Value
        End Set
    End Property

    Public Property QtyPendingCredit() As Integer
        Get
            Return If(IsDBNull(_row("QtyPendingCredit")), 0, _row.QtyPendingCredit)
        End Get
        Set(ByVal Value As Integer)
            _row.QtyPendingCredit = Value
        End Set
    End Property

    Public Property QtyShipped() As Integer
        Get
            Return If(IsDBNull(_row("QtyShipped")), 0, _row.QtyShipped)
        End Get
        Set(ByVal Value As Integer)
            _row.QtyShipped = Value
        End Set
    End Property

    Public Property RemoteEntityID() As Integer
        Get
            Return _row.RemoteEntityID
        End Get
        Set(ByVal Value As Integer)
            _row.RemoteEntityID = Value
        End Set
    End Property

    Public Property ResidentPrice() As Integer
        Get
            Return If(IsDBNull(_row("ResidentPrice")), 0, _row.ResidentPrice)
        End Get
        Set(ByVal Value As Integer)
            _row.ResidentPrice = Value
        End Set
    End Property

    Public ReadOnly Property DisplayResidentPrice As String
        Get
            ' Formats the integer ResidentPrice with MoneyFormat; a null price shows as the
            ' formatted 0.
            Return MoneyFormat(ResidentPrice)
        End Get
    End Property

    Public Property SaleEntityID() As Integer
        Get
            Return If(IsDBNull(_row("SaleEntityID")), 0, _row.SaleEntityID)
        End Get
        Set(ByVal Value As Integer)
            _row.SaleEntityID = Value
        End Set
    End Property

    Public Property SaleLocation1() As String
        Get
            Return _row.SaleLocation1
        End Get
        Set(ByVal Value As String)
            _row.SaleLocation1 = TruncateStringForDB(_row, "SaleLocation1", Value)
        End Set
    End Property

    Public Property SubTotalAmount() As Integer
        Get
            Return If(IsDBNull(_row("SubTotalAmount")), 0, _row.SubTotalAmount)
        End Get
        Set(ByVal Value As Integer)
            _row.SubTotalAmount = Value
        End Set
    End Property

    Public Property TaxAmount() As Integer
        Get
            Return If(IsDBNull(_row("TaxAmount")), 0, _row.TaxAmount)
        End Get
        Set(ByVal Value As Integer)
            _row.TaxAmount = Value
        End Set
    End Property

    Public Property TaxAmount2() As Integer
        Get
            Return _row.TaxAmount2
        End Get
        Set(ByVal Value As Integer)
            _row.TaxAmount2 = Value
        End Set
    End Property

    Public Property TaxAmount3() As Integer
        Get
            Return _row.TaxAmount3
        End Get
        Set(ByVal Value As Integer)
            _row.TaxAmount3 = Value
        End Set
    End Property

    Public Property TaxAmount4() As Integer
        Get
            Return _row.TaxAmount4
        End Get
        Set(ByVal Value As Integer)
            _row.TaxAmount4 = Value
        End Set
    End Property

    Public Property TaxRate() As Integer
        Get
            Return If(IsDBNull(_row("TaxRate")), 0, _row.TaxRate)
        End Get
        Set(ByVal Value As Integer)
            _row.TaxRate = Value
        End Set
    End Property

    Public Property TaxRate2() As Integer
        Get
            Return _row.TaxRate2
        End Get
        Set(ByVal Value As Integer)
            _row.TaxRate2 = Value
        End Set
    End Property

    Public Property TaxRate3() As Integer
        Get
            Return _row.TaxRate3
        End Get
        Set(ByVal Value As Integer)
            _row.TaxRate3 = Value
        End Set
    End Property

    Public Property TaxRate4() As Integer
        Get
            Return _row.TaxRate4
        End Get
        Set(ByVal Value As Integer)
            _row.TaxRate4 = Value
        End Set
    End Property

    Public Property TotalAmount() As Integer
        Get
            Return If(IsDBNull(_row("TotalAmount")), 0, _row.TotalAmount)
        End Get
        Set(ByVal Value As Integer)
            _row.TotalAmount = Value
        End Set
    End Property

    Public Property UserID() As Integer
        Get
            Return _row.UserID
        End Get
        Set(ByVal Value As Integer)
            _row.UserID = Value
        End Set
    End Property

    Public Property VendorPrice() As Integer
        Get
            Return If(IsDBNull(_row("VendorPrice")), 0, _row.VendorPrice)
        End Get
        Set(ByVal Value As Integer)
            _row.VendorPrice = Value
        End Set
    End Property
#End Region

#Region "Taxes and totals"
    ''' <summary>
    ''' Tax rates are stored scaled: 8250 means 0.0825 (see InventoryDetail.TaxRateMultiplier).
    ''' </summary>
    Public Property TaxRatePercent() As Double
        Get
            ' The scaled integer is divided by the multiplier, so a stored 8250 comes back as
            ' 0.0825.
            Return TaxRate / InventoryDetail.TaxRateMultiplier
        End Get
        Set(ByVal Value As Double)
            ' The value is clamped to the range 0 to 1 before scaling. For example, 1.5 is stored
            ' as the multiplier itself, -0.2 is stored as 0, and 0.0825 is stored as 8250. Totals
            ' are then recomputed, so the amounts follow the new rate.
            TaxRate = CInt(Math.Min(Math.Max(Value, 0.0), 1.0) * InventoryDetail.TaxRateMultiplier)
            CalculateTotals()
        End Set
    End Property

    ''' <summary>
    ''' These rates have no percent setter. Changing TaxRate2 to TaxRate4 through their integer
    ''' properties does not recompute the totals.
    ''' </summary>
    Public ReadOnly Property TaxRate2Percent() As Double
        Get
            Return TaxRate2 / InventoryDetail.TaxRateMultiplier
        End Get
    End Property

    Public ReadOnly Property TaxRate3Percent() As Double
        Get
            Return TaxRate3 / InventoryDetail.TaxRateMultiplier
        End Get
    End Property

    Public ReadOnly Property TaxRate4Percent() As Double
        Get
            Return TaxRate4 / InventoryDetail.TaxRateMultiplier
        End Get
    End Property

    Public Property CustomerSiteID() As Integer
        Get
            ' The column is read by name without a null check. Unlike the other ID getters, a null
            ' value here makes CInt raise an exception instead of returning 0.
            Return CInt(_row("CustomerSIteID"))
        End Get
        Set(ByVal Value As Integer)
            _row("CustomerSIteID") = Value
        End Set
    End Property

    ''' <summary>
    ''' Figures the line from its shipped quantity: subtotal at the resident price, each of the four
    ''' taxes on the subtotal, and their sum.
    ''' </summary>
    Public Sub CalculateTotals()
        ' The subtotal uses only the shipped quantity and the resident price; credited and ordered
        ' quantities play no part. For example, a price of 250 and 3 shipped gives 750. Both
        ' values come through the null-mapping getters.
        Dim subTotal As Integer = ResidentPrice * QtyShipped
        _row.SubTotalAmount = subTotal
        ' Each tax is computed from the same subtotal, so the taxes do not compound on one
        ' another.
        _row.TaxAmount = CalculateTax(subTotal, TaxRate)
        _row.TaxAmount2 = CalculateTax(subTotal, TaxRate2)
        _row.TaxAmount3 = CalculateTax(subTotal, TaxRate3)
        _row.TaxAmount4 = CalculateTax(subTotal, TaxRate4)
        ' The total is summed only after all four tax amounts are written, so it reflects the new
        ' values.
        SumTotal()
    End Sub

    Private Sub SumTotal()
        ' For example, a subtotal of 750 with tax amounts 62, 0, 0 and 0 gives 812. SubTotalAmount
        ' and TaxAmount read null as 0, while TaxAmount2 to TaxAmount4 are read from the typed
        ' columns directly.
        _row.TotalAmount = SubTotalAmount + TaxAmount + TaxAmount2 + TaxAmount3 + TaxAmount4
    End Sub

    ''' <summary>
    ''' Sets one tax amount as given (rounding corrections) and the total with it.
    ''' </summary>
    Public Sub SetTaxAmount(ByVal Amount As Integer)
        ' Only this tax amount and the total change; the subtotal and the other taxes keep their
        ' values. A later CalculateTotals overwrites the amount set here.
        _row.TaxAmount = Amount
        SumTotal()
    End Sub

    Public Sub SetTaxAmount2(ByVal Amount As Integer)
        _row.TaxAmount2 = Amount
        SumTotal()
    End Sub

    Public Sub SetTaxAmount3(ByVal Amount As Integer)
        _row.TaxAmount3 = Amount
        SumTotal()
    End Sub

    Public Sub SetTaxAmount4(ByVal Amount As Integer)
        _row.TaxAmount4 = Amount
        SumTotal()
    End Sub

    ''' <summary>
    ''' Nothing shipped: the line keeps what was ordered and totals nothing.
    ''' </summary>
    Public Sub ClearQuantityShipped()
        ' QtyOrdered is left untouched; with 0 shipped, the subtotal becomes 0 and the taxes are
        ' computed on 0.
        QtyShipped = 0
        CalculateTotals()
    End Sub

    ''' <summary>
    ''' Credits the quantity back (no more than was shipped).
    ''' </summary>
    Public Sub SetCreditQuantity(ByVal Quantity As Long)
        ' The quantity is capped at QtyShipped and then floored at 0. For example, 7 with 5
        ' shipped gives 5, and -2 gives 0. Totals and QtyPendingCredit are not changed.
        QtyCredited = CInt(Math.Max(0, Math.Min(Quantity, QtyShipped)))
    End Sub

    ''' <summary>
    ''' Empties the line: no quantities, no amounts.
    ''' </summary>
    Public Sub ZeroOutDetail()
        ' Shipped, credited and pending-credit quantities are cleared before the recompute, while
        ' QtyOrdered and the prices stay as they are.
        QtyShipped = 0
        QtyCredited = 0
        QtyPendingCredit = 0
        CalculateTotals()
    End Sub
#End Region


    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Overrides the base save hook so that DBSaveHandler writes the given rows through the
        ' invoice-details data adapter of the global database.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.InvoiceDetails.DataAdapter, rows)
    End Sub

End Class
