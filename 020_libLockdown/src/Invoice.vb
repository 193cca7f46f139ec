' Wraps one row of the dsInvoices Invoices table and posts resident orders and credits into it as
' InvoiceDetail lines. Constructors either build a new row with defaults or adopt an existing one,
' and they keep _row and the base _Baserow on the same row, so base saves act on it. PostOrders
' runs PostOrderLines, which turns unposted preorders into lines, bills residents and saves.
' PostCredits turns pending credits into negative lines and refunds residents, and FinalizeInvoice
' reloads, retotals and dates the invoice. Lines copy InvoiceID when built and LoadOrders finds
' them by it, so the number must be settled before posting.
Imports clDatabase

Public Class Invoice
    Inherits TableBase

    ''' <summary>
    ''' The typed row behind every property; the constructors also store it as the base row so
    ''' base-class saving acts on the same data.
    ''' </summary>
    Protected _row As dsInvoices.InvoicesRow

#Region "Constructors"
    ''' <summary>
    ''' Gives the invoice a dataset of its own, with one new row filled with defaults.
    ''' </summary>
    Public Sub New()
        NewPrep()
        NewData(New dsInvoices)
        NewPost()
    End Sub

    ''' <summary>
    ''' Adopts a row that already exists without applying any defaults; NewPrep and NewPost still
    ''' run around it, as in the other constructors.
    ''' </summary>
    Public Sub New(ByRef row As dsInvoices.InvoicesRow)
        NewPrep()
        _row = row
        MyBase._Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds the new row to the caller's dataset rather than a fresh one, so it shares that
    ''' dataset's Invoices table.
    ''' </summary>
    Public Sub New(ByRef ds As dsInvoices)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Every column set here has a value before AddInvoicesRow, so the row can be added and saved
    ''' without further setup.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsInvoices)
        _row = ds.Invoices.NewInvoicesRow
        MyBase._Baserow = _row
        _row.SaleEntityID = 0
        _row.DateFinalized = Now
        _row.IsFinalized = False
        _row.SubTotalAmount = 0
        _row.TaxAmount = 0
        _row.TotalAmount = 0
        _row.Reference = ""
        ' CheckID, IsPaid and DatePaid are set by column name. CheckID stays 0 until
        ' FinalizeInvoice stores the posting transaction's ID there.
        _row("CheckID") = 0
        _row("IsPaid") = False
        _row("DatePaid") = New Date(1900, 1, 1)
        _row.Comment = ""
        _row.IsCredit = False
        ' A fresh GUID per new invoice; adopted rows keep theirs.
        _row.GUID = System.Guid.NewGuid.ToString
        _row.IsVending = False
        ' The row joins the table only after its defaults are in place and stays unsaved until
        ' DBUpdate runs.
        ds.Invoices.AddInvoicesRow(_row)
    End Sub
#End Region

#Region "Properties"
    Public Property BankAccountID() As Integer
        Get
            Return _row.BankAccountID
        End Get
        Set(ByVal Value As Integer)
            _row.BankAccountID = Value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(ByVal Value As String)
            _row.Comment = TruncateStringForDB(_row, "Comment", Value)
        End Set
    End Property

    Public Property CommissionPercent() As Integer
        Get
            Return _row.CommissionPercent
        End Get
        Set(ByVal Value As Integer)
            _row.CommissionPercent = Value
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

    Public Property DateFinalized() As Date
        Get
            ' A typed-row accessor throws on DBNull, so the column is tested by name first. Null
            ' reads as Date.MinValue; the other guarded getters use False or 0 the same way.
            Return If(IsDBNull(_row("DateFinalized")), Date.MinValue, _row.DateFinalized)
        End Get
        Set(ByVal Value As Date)
            _row.DateFinalized = Value
        End Set
    End Property

    Public Property GuidRef() As String
        Get
            Return _row.GUID
        End Get
        Set(ByVal Value As String)
            _row.GUID = TruncateStringForDB(_row, "GUID", Value)
        End Set
    End Property

    Public Property InvoiceID() As Integer
        Get
            Return _row.InvoiceID
        End Get
        Set(ByVal Value As Integer)
            _row.InvoiceID = Value
        End Set
    End Property

    Public Property IsCollect() As Boolean
        Get
            Return _row.IsCollect
        End Get
        Set(ByVal Value As Boolean)
            _row.IsCollect = Value
        End Set
    End Property

    Public Property IsCredit() As Boolean
        Get
            Return If(IsDBNull(_row("IsCredit")), False, _row.IsCredit)
        End Get
        Set(ByVal Value As Boolean)
            _row.IsCredit = Value
        End Set
    End Property

    Public Property IsFinalized() As Boolean
        Get
            Return If(IsDBNull(_row("IsFinalized")), False, _row.IsFinalized)
        End Get
        Set(ByVal Value As Boolean)
            _row.IsFinalized = Value
        End Set
    End Property

    Public Property IsHandheld() As Boolean
        Get
            Return _row.IsHandheld
        End Get
        Set(ByVal Value As Boolean)
            _row.IsHandheld = Value
        End Set
    End Property

    Public Property IsIndigent() As Boolean
        Get
            Return _row.IsIndigent
        End Get
        Set(ByVal Value As Boolean)
            _row.IsIndigent = Value
        End Set
    End Property

    Public Property IsOnsite() As Boolean
        Get
            Return _row.IsOnsite
        End Get
        Set(ByVal Value As Boolean)
            _row.IsOnsite = Value
        End Set
    End Property

    Public Property IsVending() As Boolean
        Get
            Return If(IsDBNull(_row("IsVending")), False, _row.IsVending)
        End Get
        Set(ByVal Value As Boolean)
            _row.IsVending = Value
        End Set
    End Property

    Public Property PostingID() As Integer
        Get
            Return _row.PostingID
        End Get
        Set(ByVal Value As Integer)
            _row.PostingID = Value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Return _row.Reference
        End Get
        Set(ByVal Value As String)
            _row.Reference = TruncateStringForDB(_row, "Reference", Value)
        End Set
    End Property

    Public Property RestrictionID() As Integer
        Get
            Return _row.RestrictionID
        End Get
        Set(ByVal Value As Integer)
            _row.RestrictionID = Value
        End Set
    End Property

    Public Property SaleEntityID() As Integer
        Get
            Return If(IsDBNull(_row("SaleEntityID")), 0, _row.SaleEntityID)
        End Get
        Set(ByVal Value As Integer)
            _row.SaleEntityID = Value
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

    Public Property TotalAmount() As Integer
        Get
            Return If(IsDBNull(_row("TotalAmount")), 0, _row.TotalAmount)
        End Get
        Set(ByVal Value As Integer)
            _row.TotalAmount = Value
        End Set
    End Property
#End Region

#Region "Posting"
    Public Enum InvoiceTypeEnum
        Commissary = 0
        Credit = 1
        WebOrder = 2
    End Enum

    ''' <summary>
    ''' PostOrderLines raises MaximumChanged with the number of residents, then ProgressUpdate with
    ''' 1, 2 and so on as it reaches each one.
    ''' </summary>
    Public Event MaximumChanged(ByVal Max As Long)
    Public Event ProgressUpdate(ByVal Value As Long)
    Public Event QBPostFailures(ByVal Failures As String)
    Public Event NewMessage(ByVal Message As String)

    ''' <summary>
    ''' The residents whose orders the last postings left alone because their accounts are closed.
    ''' </summary>
    Public Shared _NotProcessed As New List(Of String)

    ''' <summary>
    ''' Whether the posted lines are sent on as an onsite export.
    ''' </summary>
    Public Property OnsiteExport As Boolean = False

    ''' <summary>
    ''' Created on first read of Orders and filled by LoadOrders or by new lines that posting adds.
    ''' </summary>
    Private _Orders As InvoiceDetailList

    ''' <summary>
    ''' The lines of the invoice (LoadOrders reads them).
    ''' </summary>
    Public ReadOnly Property Orders As InvoiceDetailList
        Get
            ' Lazy creation means Orders is never Nothing, even before any load.
            If _Orders Is Nothing Then _Orders = New InvoiceDetailList
            Return _Orders
        End Get
    End Property

    Public Sub LoadOrders()
        ' Finds the lines by this invoice's InvoiceID, so a new invoice must hold its final ID
        ' first.
        Orders.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)
    End Sub

    ''' <summary>
    ''' Sums the lines into the invoice: subtotal, the four taxes and the total.
    ''' </summary>
    Public Sub CalculateTotals()
        ' The sums are Integer and VB checks overflow, so a sum past Integer.MaxValue throws. For
        ' example, lines with subtotals 150 and 275 give a subtotal of 425.
        Dim subTotal As Integer = 0, tax As Integer = 0, tax2 As Integer = 0, tax3 As Integer = 0, tax4 As Integer = 0, total As Integer = 0
        For Each d As InvoiceDetail In Orders
            subTotal += d.SubTotalAmount
            tax += d.TaxAmount
            tax2 += d.TaxAmount2
            tax3 += d.TaxAmount3
            tax4 += d.TaxAmount4
            total += d.TotalAmount
        Next
        ' The totals are assigned through the properties, so they change the row; nothing is saved
        ' until DBUpdate.
        SubTotalAmount = subTotal
        TaxAmount = tax
        TaxAmount2 = tax2
        TaxAmount3 = tax3
        TaxAmount4 = tax4
        TotalAmount = total
    End Sub

    ''' <summary>
    ''' Closes the invoice against its transaction: totals it from its lines, dates it and saves it.
    ''' A collect invoice's onsite units leave stock now, once its holds are settled: a line reset
    ''' because its hold could not cover it ships none.
    ''' </summary>
    Public Sub FinalizeInvoice(ByVal InvoiceTransaction As Transaction)
        ' The totals come from the lines as LoadOrders reads them from the database.
        LoadOrders()
        CalculateTotals()
        IsFinalized = True
        ' The invoice takes the posting transaction's date, which the inventory moves below also
        ' use.
        DateFinalized = InvoiceTransaction.DatePosted
        ' Find may return Nothing. The test below then skips all stock moves, and the invoice is
        ' still finalized.
        Dim saleEntity As FinancialEntity = GlobalSettings.SiteFunds.Find(SaleEntityID)
        If IsCollect AndAlso IsOnsite AndAlso saleEntity IsNot Nothing AndAlso saleEntity.InventoryID > 0 Then
            For Each d As InvoiceDetail In Orders
                ' A line with no shipped units moves no stock. The cost passed is the line's
                ' SubTotalAmount, not a unit price.
                If d.QtyShipped > 0 Then InvoiceTransaction.InventorySaleItem(InvoiceTransaction, saleEntity.InventoryID, d.ProductID, d.QtyShipped, d.SubTotalAmount, 0, "", DateFinalized, DateFinalized, "")
            Next
        End If
        ' CInt throws if the transaction ID exceeds Integer.MaxValue.
        _row("CheckID") = CInt(InvoiceTransaction.TransactionID)
        ' Saves the totals, the flag, the date and CheckID in one update.
        DBUpdate()
    End Sub

    ''' <summary>
    ''' Turns the unposted orders of the invoice's sale entity for the customer site into lines of
    ''' this invoice, at the site's prices, bills each resident the lines he funds himself payable
    ''' to the sale entity (a family's web order is charged to its hold), marks the orders posted
    ''' and totals the invoice. Residents whose accounts are closed are left out (and listed in
    ''' _NotProcessed) when the options say so. True when anything was posted.
    ''' Indigent orders (HHIndigentGUID, IndigentEntities) are posted like the others, at once
    ''' (PostImmediately).
    ''' </summary>
    Public Function PostOrders(ByVal InvoiceTransaction As Transaction, ByVal Finalize As Boolean, ByVal HHIndigentGUID As String, ByVal CustomerSite As FinancialEntity, ByVal Residents As FinancialEntityList, ByVal BankAccount As Integer, Optional ByVal PostItemsRestriction As Restriction = Nothing, Optional ByVal PostImmediately As Boolean = False, Optional ByVal Preorders As PreorderList = Nothing, Optional ByVal IndigentEntities As Dictionary(Of Long, Boolean) = Nothing) As Boolean
        ' Residents and Preorders may be Nothing; PostOrderLines then loads them from the database
        ' for this sale entity and site.
        Return PostOrderLines(InvoiceTransaction, Finalize, CustomerSite, Residents, BankAccount, PostItemsRestriction, Preorders)
    End Function

    ''' <summary>
    ''' Credits the lines of the sale entity's earlier invoices for the customer site that wait for
    ''' a credit: each becomes a negative line of this invoice, the original line counts the units
    ''' credited, and the sale entity pays each resident back. True when anything was credited.
    ''' </summary>
    Public Function PostCredits(ByVal InvoiceTransaction As Transaction, ByVal Finalize As Boolean, ByVal BankAccount As Integer) As Boolean
        ' When no sale entity is found, lines are still credited and saved but no refund is billed
        ' (see the skip below).
        Dim saleEntity As FinancialEntity = GlobalSettings.SiteFunds.Find(SaleEntityID)
        Dim pending As New InvoiceDetailList
        ' Only lines of this sale entity's invoices for this customer site that are waiting for a
        ' credit are read.
        pending.DBFind(True, InvoiceDetailList.DBFindEnum.SaleEntityAndCustomerPendingCredits, SaleEntityID, CustomerSiteID)
        Dim refunds As New Dictionary(Of Integer, Long)
        For Each original As InvoiceDetail In pending
            Dim qty As Integer = original.QtyPendingCredit
            ' A line with nothing pending is left untouched and gets no credit line.
            If qty <= 0 Then Continue For
            Dim d As InvoiceDetail = Orders.NewInvoiceDetail
            d.InvoiceID = InvoiceID
            d.SaleEntityID = SaleEntityID
            d.OrderEntityID = original.OrderEntityID
            d.ProductID = original.ProductID
            d.CustomerSiteID = original.CustomerSiteID
            d.RemoteEntityID = original.RemoteEntityID
            d.ProductOrderCode = original.ProductOrderCode
            d.ProductGroupID = original.ProductGroupID
            d.VendorPrice = original.VendorPrice
            ' The price is negated, so the credit line's totals come out opposite to the
            ' original's.
            d.ResidentPrice = -original.ResidentPrice
            d.TaxRate = original.TaxRate
            d.TaxRate2 = original.TaxRate2
            d.TaxRate3 = original.TaxRate3
            d.TaxRate4 = original.TaxRate4
            d.QtyOrdered = qty
            ' The credited quantity counts as shipped on the credit line, so
            ' ExportOrderToWarehouse includes it.
            d.QtyShipped = qty
            d.CreditReason = original.CreditReason
            d.LineMessage = original.CreditLineMessage
            d.DateFinalized = DateFinalized
            d.CalculateTotals()
            ' A credit whose reason credits inventory puts its units back where the onsite sale took them.
            If IsOnsite AndAlso saleEntity IsNot Nothing AndAlso saleEntity.InventoryID > 0 AndAlso CreditReason.DoesCreditReasonCredit(original.CreditReason) Then InvoiceTransaction.InventorySaleItem(InvoiceTransaction, saleEntity.InventoryID, original.ProductID, -qty, d.SubTotalAmount, 0, "", DateFinalized, DateFinalized, "")
            ' The credit is recorded and the pending count cleared, so a later PostCredits skips
            ' this line through the quantity test above.
            original.QtyCredited += qty
            original.QtyPendingCredit = 0
            original.CreditInvoiceID = InvoiceID
            ' One refund entry per ordering resident, however many of that resident's lines are
            ' credited.
            If Not refunds.ContainsKey(original.OrderEntityID) Then refunds(original.OrderEntityID) = 0
            ' Subtracting the negative line total yields a positive refund. Credit lines totalling
            ' -400 and -150 for one resident give 550.
            refunds(original.OrderEntityID) -= d.TotalAmount
        Next
        ' No entry means no credit line was built, so nothing is saved and the invoice is
        ' unchanged.
        If refunds.Count = 0 Then Return False
        For Each refund In refunds
            ' A refund of zero or less, or a missing sale entity, bills nothing, but the lines are
            ' still saved below.
            If refund.Value <= 0 OrElse saleEntity Is Nothing Then Continue For
            Dim residents As New FinancialEntityList
            ' The resident is looked up by ID; if none is found, the refund is skipped and the
            ' credit lines stay.
            residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, refund.Key, Nothing, Nothing)
            If residents.Count = 0 Then Continue For
            ' Here the sale entity is the payer and the resident the payee, the reverse of a sale;
            ' CInt narrows the Long sum.
            saleEntity.BillInternal(InvoiceTransaction, New BillInternalParameters With {.PayToEntity = residents.Item(0), .NonTaxableAmount = CInt(refund.Value), .Type = Transaction.BillTypeEnum.MerchandiseSale, .BankAccountID = BankAccount, .InvoiceID = InvoiceID, .Comment = Comment, .DatePosted = DateFinalized, .DateWritten = DateFinalized})
        Next
        ' The original lines are saved first, then the new credit lines, then the retotalled
        ' invoice row.
        pending.DBUpdate()
        Orders.DBUpdate()
        CalculateTotals()
        ' Finalize only sets the flag; unlike FinalizeInvoice, it does not set DateFinalized or
        ' CheckID.
        If Finalize Then IsFinalized = True
        DBUpdate()
        RaiseEvent NewMessage("Credit invoice " & Reference & " posted.")
        Return True
    End Function

    Private Function PostOrderLines(ByVal InvoiceTransaction As Transaction, ByVal Finalize As Boolean, ByVal CustomerSite As FinancialEntity, ByVal Residents As FinancialEntityList, ByVal BankAccount As Integer, ByVal PostItemsRestriction As Restriction, ByVal Preorders As PreorderList) As Boolean
        ' With no sale entity found, lines are still posted, but residents are not billed and no
        ' stock moves.
        Dim saleEntity As FinancialEntity = GlobalSettings.SiteFunds.Find(SaleEntityID)
        ' Given preorders are used as passed; otherwise, with a restriction, only that
        ' restriction's unposted preorders are loaded.
        If Preorders Is Nothing Then
            Preorders = New PreorderList
            ' A given CustomerSite wins over the invoice's CustomerSiteID.
            Dim siteID As Integer = If(CustomerSite Is Nothing, CustomerSiteID, CustomerSite.EntityID)
            If PostItemsRestriction IsNot Nothing Then
                Preorders.DBFindUnpostedPreordersPostOnly(SaleEntityID, siteID, PostItemsRestriction.RestrictionID)
            Else
                Preorders.DBFindUnpostedPreorders(SaleEntityID, siteID)
            End If
        End If
        ' By default, the residents are exactly those who own an order among the preorders.
        If Residents Is Nothing Then
            Residents = New FinancialEntityList
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Preorders.BuildIDList(PreorderList.BuildListEnum.OrderEntityID), Nothing, Nothing)
        End If
        Dim posted As Boolean = False
        Dim count As Long = 0
        RaiseEvent MaximumChanged(Residents.Count)
        For Each resident As FinancialEntity In Residents
            count += 1
            RaiseEvent ProgressUpdate(count)
            ' Closed residents are skipped only when the option is on; their preorders stay
            ' unposted for a later run.
            If Not resident.IsActive AndAlso GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents("") Then
                ' _NotProcessed is Shared and only added to here, so names from every invoice's
                ' postings collect in one list.
                _NotProcessed.Add(resident.Name)
                Continue For
            End If
            Dim residentTotal As Long = 0
            ' Collect allowances are read once per resident and reduced locally as lines use them.
            Dim allowances As AccountList = If(IsCollect, resident.GetCollectAllowanceAccounts, New AccountList)
            For Each line As Preorder In Preorders
                ' Each resident scans the whole preorder list and keeps only his own unposted
                ' lines with a positive quantity.
                If line.IsPosted OrElse line.OrderEntityID <> resident.EntityID OrElse line.Quantity <= 0 Then Continue For
                ' A product with no price for the line's customer site gets no line, and its
                ' preorder stays unposted.
                Dim price As ProductPrice = GlobalSettings.GetCustomerPrices(line.CustomerSiteID).Find(ProductPriceList.FindEnum.ByProductID, line.ProductID)
                If price Is Nothing Then Continue For
                ' Find may return Nothing; the line then keeps default order code, group and
                ' vendor price.
                Dim product As Product = GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByProductID, line.ProductID)
                Dim d As InvoiceDetail = Orders.NewInvoiceDetail
                d.InvoiceID = InvoiceID
                d.SaleEntityID = SaleEntityID
                d.OrderEntityID = resident.EntityID
                d.ProductID = line.ProductID
                d.CustomerSiteID = line.CustomerSiteID
                d.IsWebOrder = line.IsWebOrder
                d.RemoteEntityID = line.RemoteEntityID
                d.QtyOrdered = line.QtyOrdered
                d.QtyShipped = line.Quantity
                d.QtyCredited = 0
                d.QtyPendingCredit = 0
                d.LineMessage = line.LineMessage
                d.DateFinalized = DateFinalized
                If product IsNot Nothing Then
                    d.ProductOrderCode = CStr(product.OrderCode)
                    d.ProductGroupID = product.GroupID
                    d.VendorPrice = product.VendorPrice
                End If
                ' A web order takes WebPrice, a line with a vending machine takes VendPrice, and
                ' any other line takes ResidentPrice.
                d.ResidentPrice = If(line.IsWebOrder, price.WebPrice, If(line.VendingMachineID > 0, price.VendPrice, price.ResidentPrice))
                ' A rate applies only when its taxable flag is set; otherwise that tax rate is 0.
                d.TaxRate = If(price.IsTaxable, price.TaxRate, 0)
                d.TaxRate2 = If(price.IsTaxable2, price.TaxRate2, 0)
                d.TaxRate3 = If(price.IsTaxable3, price.TaxRate3, 0)
                d.TaxRate4 = If(price.IsTaxable4, price.TaxRate4, 0)
                d.CalculateTotals()
                ' On a collect invoice the resident's own line is bought from a collect allowance
                ' that covers it, and settled from that family's hold; one none covers is left to
                ' the posting's local post, paid from his balance.
                If IsCollect AndAlso line.RemoteEntityID = 0 Then
                    ' Takes the first allowance whose balance covers the line and is above zero.
                    ' With balances 300 and 800 and a line of 500, the second is used.
                    Dim allowance As Account = allowances.Cast(Of Account).FirstOrDefault(Function(a) a.Balance > 0 AndAlso a.Balance >= d.TotalAmount)
                    ' The new line is deleted and its preorder is not marked posted, so the order
                    ' waits for a later posting.
                    If allowance Is Nothing Then d.Delete() : Continue For
                    resident.CollectAllowanceDisburse(GlobalSettings.Database, InvoiceTransaction, resident, DateFinalized, DateFinalized, d.TotalAmount, allowance.SubAccountKey, Comment, "")
                    ' Lowers the local balance so the resident's later lines see what remains.
                    allowance.Balance -= d.TotalAmount
                    ' A nonzero RemoteEntityID keeps this line out of residentTotal below.
                    d.RemoteEntityID = allowance.SubAccountKey
                End If
                ' An onsite sale takes its units out of the sale entity's inventory location (a
                ' collect one when it is finalized).
                If IsOnsite AndAlso Not IsCollect AndAlso saleEntity IsNot Nothing AndAlso saleEntity.InventoryID > 0 Then InvoiceTransaction.InventorySaleItem(InvoiceTransaction, saleEntity.InventoryID, line.ProductID, line.Quantity, d.SubTotalAmount, 0, "", DateFinalized, DateFinalized, "")
                ' The resident pays for his own lines; what a family funds is charged to its hold.
                If d.RemoteEntityID = 0 Then residentTotal += d.TotalAmount
                ' Posted flags and invoice IDs are set only in memory and saved with the preorders
                ' after the loop.
                line.IsPosted = True
                line.InvoiceID = InvoiceID
                posted = True
            Next
            ' One bill per resident for all his self-funded lines; nothing is billed for a zero
            ' total.
            If residentTotal > 0 AndAlso saleEntity IsNot Nothing Then
                resident.BillInternal(InvoiceTransaction, New BillInternalParameters With {.PayToEntity = saleEntity, .NonTaxableAmount = CInt(residentTotal), .Type = Transaction.BillTypeEnum.MerchandiseSale, .BankAccountID = BankAccount, .InvoiceID = InvoiceID, .Comment = Comment, .DatePosted = DateFinalized, .DateWritten = DateFinalized})
            End If
        Next
        ' If no line was posted, nothing is saved and the invoice row is unchanged.
        If Not posted Then Return False
        ' Lines are saved before preorders, then the row is retotalled and saved.
        Orders.DBUpdate()
        Preorders.DBUpdate()
        CalculateTotals()
        If Finalize Then IsFinalized = True
        DBUpdate()
        RaiseEvent NewMessage("Invoice " & Reference & " posted.")
        Return True
    End Function

    ''' <summary>
    ''' Sends the invoice's lines to the warehouse the site orders from (UserOptions.WarehouseCode)
    ''' as a text file of order code, quantity and price; nothing when no warehouse is set.
    ''' </summary>
    Public Sub ExportOrderToWarehouse()
        Dim warehouse As String = GlobalSettings.UserOptions.WarehouseCode("")
        ' An empty warehouse code stops the export before any file is written.
        If warehouse.Length = 0 Then Return
        LoadOrders()
        Dim sb As New System.Text.StringBuilder
        For Each d As InvoiceDetail In Orders
            ' One comma-joined line per shipped line, such as A100,3,250. Negative credit
            ' quantities are written too; zero quantities are not.
            If d.QtyShipped <> 0 Then sb.AppendLine(String.Join(",", d.ProductOrderCode, d.QtyShipped, d.ResidentPrice))
        Next
        ' Named by InvoiceID in the temp folder, so exporting the same invoice again overwrites
        ' the file.
        Dim fileName As String = IO.Path.Combine(IO.Path.GetTempPath(), "WarehouseOrder" & InvoiceID & ".txt")
        IO.File.WriteAllText(fileName, sb.ToString)
        FileTransfer.SendFile(fileName, warehouse, GlobalSettings.UserOptions.WebserviceFileTransferEnabled(""), GlobalSettings.UserOptions.EmailSiteCode(""))
    End Sub
#End Region

    ''' <summary>
    ''' A new invoice is referred to by its number.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
        ' Only an empty Reference takes the InvoiceID; a Reference set earlier is kept.
        If Reference.Length = 0 Then Reference = InvoiceID.ToString
    End Sub


    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Saves the given rows through the Invoices table adapter of the shared database.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.Invoices.DataAdapter, rows)
    End Sub

End Class
