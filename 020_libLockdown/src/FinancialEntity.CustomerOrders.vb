' Creates customer invoice transactions from order lines and, when asked, posts them against
' inventory. CustomerOrder inserts the invoice header and a transaction detail row, links the
' passed customer entities to it, and then attaches the lines. When any entities were linked, it
' saves each resident line and sums them into one sale line per product through
' SaveCustomerResidentOrders; otherwise it attaches each line directly through
' AddItemToCustomerOrder. With immediate posting, FinalizeCustomerOrder recomputes totals, posts
' the header, splits each line into sale and backorder items in ProcessOrderDetail, and may
' reverse stock for credit lines in ProcessCreditCountReversals. Database work runs in one joined
' transaction; shared state lives in GlobalSettings (invoice counter, product, vending, location
' and account caches).
Imports libLockdown.clDatabase
Imports System.Data.SqlClient
Imports System.Web.Services
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Data.Linq.Mapping
Imports libLockdown.ClassMisc
Imports Newtonsoft.Json

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

#Region "Customer Orders"
    ''' <summary>
    ''' Returns the TransactionID of the committed invoice, or rethrows after rollback. Details is
    ''' ByRef and its lines are stamped and saved in place; Warnings gains one out-of-stock line per
    ''' backordered product when the order is posted immediately.
    ''' </summary>
    Public Function CustomerOrder(Database As clDatabase.Database, _
                    MainTransaction As Transaction, _
                    InventoryLocation As FinancialEntity, _
                    ByVal Reference As Integer, _
                    ByRef Details As InventoryDetailList, _
                    CustomerEntities As CustomerEntityList, _
                    Comment As String, _
                    DateWritten As Date, _
                    DatePosted As Date, _
                    GUIDReference As String, _
                    ReissueNumber As Long, _
                    OrigTransactionID As Long, _
                    ByRef Warnings As String, _
                    InvoiceID As String, _
                    IsIndigent As Boolean, _
                    ImmediatePosting As Boolean, _
                    IsCollect As Boolean, _
                    PostingID As Integer,
                    IsVending As Boolean) As Long

        Dim inventoryDetailOrders As New InventoryDetailList
        Dim inventoryDetail As InventoryDetail
        Dim TransactionID As Long
        Dim AccountList As New AccountList
        Dim Products As New ProductList

        ' An empty order is rejected before any database transaction is joined, so there is
        ' nothing to roll back.
        If Details.Count <= 0 Then
            Throw New Exception("Invalid order details.")
        End If


        Dim QtyOrdered As Long
        Dim SubTotalAmount As Long
        Dim TaxableSubTotalAmount As Long
        Dim TotalTax As Long
        Dim TotalAmount As Integer

        Try
            ' Everything from here to CommitTransaction is one unit; any exception in the header,
            ' detail, entity, line or finalize steps rolls all of it back.
            Database.JoinTransaction()
            ' GetWholesaleTotals fills the ByRef totals from the lines; only the subtotal is used,
            ' as both write and clear amount, and FinalizeCustomerOrder recomputes it before
            ' posting.
            Details.GetWholesaleTotals("", SubTotalAmount, QtyOrdered, TaxableSubTotalAmount, TotalTax, True)

            Dim NewOrder As New Transaction

            NewOrder.PrimaryEntityID = EntityID
            NewOrder.Type() = Transaction.TransactionType.CustomerInvoice
            NewOrder.WriteAmount() = SubTotalAmount
            NewOrder.ClrAmount() = SubTotalAmount
            NewOrder.CommentOrig = Comment
            NewOrder.ReissueNumber = ReissueNumber
            NewOrder.OrigTransactionID = OrigTransactionID
            ' The invoice ID is copied only when it is present and parses as an integer; anything
            ' else leaves the header's own value.
            If InvoiceID IsNot Nothing AndAlso IsInteger(InvoiceID) = True Then
                NewOrder.InvoiceID = InvoiceID
            End If

            NewOrder.InventoryID = InventoryLocation.EntityID

            ' A non-positive reference draws the next number from the global counter: with
            ' CustomerInvoiceNumberLast at 1041 the order gets 1042 and the counter becomes 1042.
            ' A positive reference is used as given and the counter is left alone.
            If Reference <= 0 Then
                NewOrder.Reference = GlobalSettings.UserOptions.CustomerInvoiceNumberLast + 1
                GlobalSettings.UserOptions.CustomerInvoiceNumberLast += 1
            Else
                NewOrder.Reference = Reference
            End If

            NewOrder.DateWritten() = DateWritten
            NewOrder.DatePosted() = DatePosted
            If ImmediatePosting = True Then
                NewOrder.IsPosted = True
            Else
                NewOrder.IsPosted = False
            End If
            ' GUIDReference must not be Nothing, since its Length is read; an empty string leaves
            ' the header's GUID unset.
            If GUIDReference.Length > 0 Then
                NewOrder.GUIDReference = GUIDReference
            End If
            If MainTransaction IsNot Nothing Then
                NewOrder.ParentTransactionID = MainTransaction.TransactionID
            End If
            ' DBNew inserts the header and gives it the TransactionID that the detail row, the
            ' customer entities and every line below are stamped with, so it must come first.
            NewOrder.DBNew()
            ' The header is posted right after insert when posting immediately;
            ' FinalizeCustomerOrder posts it again with recalculated totals.
            If ImmediatePosting = True Then
                NewOrder.Post(True)
            End If

            ' One detail row per order carries the posting ID and the indigent, collect and
            ' vending flags; a flag is only written when True, so False leaves the row's default.
            Dim tDetail As New TransactionDetail

            tDetail.TransactionID = NewOrder.TransactionID
            tDetail.PostingID = PostingID

            If IsIndigent = True Then
                tDetail.IsIndigent = True
            End If
            If IsCollect = True Then
                tDetail.IsCollect = IsCollect
            End If
            If IsVending = True Then
                tDetail.IsVending = IsVending
            End If
            tDetail.DBNew()

            Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)

            ' CustomerEntities2 receives a copy of each passed entity after it is stamped with the
            ' new transaction and site, and is saved on every pass, so its rows carry the new
            ' order's IDs.
            Dim CustomerEntities2 As New CustomerEntityList

            If CustomerEntities IsNot Nothing Then
                For Each CustomerEntity As CustomerEntity In CustomerEntities
                    CustomerEntity.TransactionID = NewOrder.TransactionID
                    CustomerEntity.CustomerSiteID = NewOrder.PrimaryEntityID
                    ' The entity is stamped before CopyInto so the copied row, selected by its
                    ' CustomerEntityID, already holds the new TransactionID and CustomerSiteID.
                    CustomerEntities.CopyInto(CustomerEntities2.BaseDataset, "CustomerEntityID = " & CustomerEntity.CustomerEntityID)

                    CustomerEntities2.DBUpdate()
                Next
            End If

            Dim isResidentOrderGroup As Boolean

            ' Any linked entity makes this a resident order group: lines are saved per resident
            ' and summed per product into new sale lines. With no entities the passed lines
            ' themselves become the sale lines.
            If CustomerEntities2.Count > 0 Then
                ' The original list is passed for finding each line's entity and the saved copies
                ' for matching it by SSN string.
                inventoryDetailOrders = SaveCustomerResidentOrders(NewOrder, Details, CustomerEntities, CustomerEntities2)

                'Return total of all summed resident orders
                isResidentOrderGroup = True
            Else
                'Return total of all summed SDI orders
                isResidentOrderGroup = False


                inventoryDetailOrders = Details
                For Each inventoryDetail In inventoryDetailOrders
                    AddItemToCustomerOrder(NewOrder, inventoryDetail)
                Next
            End If


            ' Finalize gets the per-product sale lines to post and the original Details as
            ' CustomerEntityDetails, which the credit passes search for per-resident credit
            ' references.
            If ImmediatePosting Then
                FinalizeCustomerOrder(NewOrder, InventoryLocation, inventoryDetailOrders, Comment, NewOrder.Reference, DatePosted, Warnings, Details)
            End If
            Database.CommitTransaction()
            TransactionID = NewOrder.TransactionID
        Catch ex As Exception
            ' The global account cache is cleared and the transaction rolled back before
            ' rethrowing; because the exception propagates, the zero TransactionID is never
            ' returned.
            Globals.GlobalSettings.AccountCache = Nothing
            Database.RollbackTransaction()
            TransactionID = 0
            Throw
        End Try

        ' The export runs after commit, outside the transaction, and any exception it raises is
        ' swallowed, so it never changes the returned ID.
        If GlobalSettings.UserOptions.PickRightExportEnabled = True Then
            Try
                Dim TransactionList As New TransactionList
                TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
                Dim Transaction As Transaction = TransactionList.Item(0)
                Dim CustomerEntityList As New CustomerEntityList
                CustomerEntityList.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, Transaction.TransactionID)
                ' One export is made per entity linked to the transaction, numbered from 1; with
                ' none, a single export is made with Nothing and line number 0.
                If CustomerEntityList.Count > 0 Then
                    Dim lineNumber As Integer = 0
                    For Each customerEntity As CustomerEntity In CustomerEntityList
                        lineNumber += 1
                        Dim exportPickRight As New PickRightExport()
                        exportPickRight.Export(Transaction, customerEntity, lineNumber)
                    Next
                Else
                    Dim exportPickRight As New PickRightExport()
                    exportPickRight.Export(Transaction, Nothing, 0)
                End If
            Catch exc2 As Exception
                'Suppress pick right export exceptions
            End Try
        End If

        ' Inserts a FinancialInterface row of type TFCustomerOrder for the committed invoice; a
        ' failure is written to the event log and the ID is still returned.
        If GlobalSettings.UserOptions.CustomerOrderUploadsEnabled = True Then
            Try
                Dim TransactionList As New TransactionList
                Dim FinancialInterface As New FinancialInterface

                TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
                Dim Transaction As Transaction = TransactionList.Item(0)

                FinancialInterface.EntityID = Transaction.PrimaryEntityID
                FinancialInterface.TransactionID = Transaction.TransactionID
                FinancialInterface.Type = FinancialInterface.FinancialInterfaceTypes.TFCustomerOrder
                FinancialInterface.DBNew()
            Catch exc As Exception
                EventLogEntry(Me.GetType, "Could not create customer order upload. " & exc.ToString, EventLogType.Error)
            End Try
        End If

        Return TransactionID

    End Function


    ''' <summary>
    ''' Turns an order line into a sale line of the given order: stamped with its TransactionID, its
    ''' post date as the order date, and its site. The order must already have been inserted so its
    ''' TransactionID is set. A new line is inserted, an existing one updated.
    ''' </summary>
    Public Shared Sub AddItemToCustomerOrder(Order As Transaction, Detail As InventoryDetail)

        Detail.TransactionID = Order.TransactionID
        Detail.DateOrdered = Order.DatePosted
        Detail.Type = InventoryDetail.InventoryDetailType.InventorySale
        Detail.CustomerSiteID = Order.PrimaryEntityID

        If Detail.IsNew Then
            Detail.DBNew()
        Else
            Detail.DBUpdate()
        End If

    End Sub
    ''' <summary>
    ''' Recomputes the order's write and clear amounts from the lines' wholesale subtotal; quantity,
    ''' taxable subtotal and tax are computed but discarded.
    ''' </summary>
    Public Shared Sub CalcultateOrderTotals(CustomerOrder As Transaction, Details As InventoryDetailList)

        Dim QtyOrdered As Integer
        Dim SubTotalAmount As Integer
        Dim TaxableSubTotalAmount As Integer
        Dim TotalTax As Integer

        Details.GetWholesaleTotals("", SubTotalAmount, QtyOrdered, TaxableSubTotalAmount, TotalTax, True)

        CustomerOrder.WriteAmount() = SubTotalAmount
        CustomerOrder.ClrAmount() = SubTotalAmount
    End Sub
    ''' <summary>
    ''' Finalizes a stored invoice by ID: loads the header and its sale lines, then delegates. The
    ''' ID must exist, since Item(0) is read without a count check.
    ''' </summary>
    Public Shared Sub FinalizeCustomerOrder(TransactionID As Long, InventoryLocation As FinancialEntity, _
                                            Comment As String, reference As Integer, Dateposted As Date, ByRef Warnings As String, CustomerEntityDetails As InventoryDetailList)

        Dim transactionList As New TransactionList
        transactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
        Dim transaction As Transaction = transactionList.Item(0)

        Dim importSDIOrderDetails As New InventoryDetailList
        importSDIOrderDetails.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, TransactionID)

        FinalizeCustomerOrder(transaction, InventoryLocation, importSDIOrderDetails, Comment, reference, Dateposted, Warnings, CustomerEntityDetails)
    End Sub
    ''' <summary>
    ''' Posts an order inside its own joined transaction, which nests in the caller's when called
    ''' from CustomerOrder. Steps run in this order: optional account cache, totals, header post and
    ''' save, per-line sale and backorder, backorder fill for credits, up to two credit reversal
    ''' passes, cache flush, commit.
    ''' </summary>
    Public Shared Sub FinalizeCustomerOrder(CustomerOrder As Transaction, InventoryLocation As FinancialEntity, _
                                                OrderDetails As InventoryDetailList, Comment As String, _
                                                Reference As Integer, DatePosted As Date, ByRef Warnings As String, CustomerEntityDetails As InventoryDetailList)

        Dim ProductList As New ProductList
        Dim Counter As Integer
        Dim AccountList As AccountList
        Dim QtyOrdered As Integer
        Dim cacheOwned As Boolean = False

        Try
            Globals.GlobalSettings.Database.JoinTransaction()
            ' With InvoiceAccountCache on, all accounts are held in a global cache while the order
            ' posts. A cache already present means another finalize has not finished, so this one
            ' stops rather than share it. Every exit must clear a cache this call set.
            If GlobalSettings.UserOptions.InvoiceAccountCache = True Then
                If GlobalSettings.AccountCache IsNot Nothing Then
                    Throw New ApplicationException("AccountCache Concurrency problem.")
                Else
                    AccountList = New AccountList
                    AccountList.DBFind(True, AccountList.DBFindEnum.All, 0)
                    GlobalSettings.AccountCache = AccountList
                    cacheOwned = True
                End If
            End If

            Dim cDetail As InventoryDetail

            ' Totals come from OrderDetails as passed, before ProcessOrderDetail trims backordered
            ' quantities and amounts from the lines.
            CalcultateOrderTotals(CustomerOrder, OrderDetails)

            CustomerOrder.DatePosted = DatePosted
            CustomerOrder.CommentOrig = Comment
            CustomerOrder.Reference = Reference
            CustomerOrder.IsPosted = True

            ' Post runs before DBUpdate so the saved header holds the posted state along with the
            ' new date, comment and reference.
            CustomerOrder.Post(True)
            CustomerOrder.DBUpdate()

            ' Progress events report the line count as maximum, then 1 through n as each line is
            ' processed.
            RaiseEvent INVMaximumChanged(OrderDetails.Count)
            Dim reversalProcessed As Boolean
            Dim TransactionList As New TransactionList
            For Each cDetail In OrderDetails
                Counter += 1
                RaiseEvent INVProgressUpdate(Counter)
                Dim BackorderQty As Integer

                ' ProcessOrderDetail may lower cDetail's quantity and amount in place and returns
                ' the shortfall in BackorderQty.
                ProcessOrderDetail(cDetail, InventoryLocation, QtyOrdered, BackorderQty, CustomerOrder, True)
                If BackorderQty > 0 Then
                    ' Each shortfall adds a line such as "OUT OF STOCK : Soap    NEED 3",
                    ' separated from earlier warnings by a newline; any exception while building
                    ' it, such as a product missing from the cache, is ignored so posting
                    ' continues.
                    Dim CProduct As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, cDetail.ProductID)
                    Try
                        If Warnings IsNot Nothing AndAlso Warnings.Length > 0 Then
                            Warnings = Warnings & vbNewLine
                        End If
                        Warnings = Warnings & "OUT OF STOCK : " & CProduct.ShortDescription & "    NEED " & BackorderQty
                    Catch ex As Exception

                    End Try
                End If
            Next

            ' reversalProcessed stays False unless the count-check pass below reverses at least
            ' one line; it decides whether the credit reason pass runs.
            reversalProcessed = False
            'Should the shopper return product not received for full credit?
            If CustomerOrder.WriteAmount < 0 Then
                ' A negative write amount marks a credit invoice; a backorder fill is attempted
                ' for it, labelled with the invoice ID and using the order's dates.
                CustomerOrder.AttemptBackorderFill(CustomerOrder, "Backorder Fill for credit " & CustomerOrder.InvoiceID,
                                                   CustomerOrder.DateWritten, CustomerOrder.DatePosted, True)

            End If


            ' First credit pass: each negative line is matched, by product, to the per-resident
            ' lines, and each with a numeric credit reference is reversed only if an inventory
            ' count was taken since the original invoice posted.
            If GlobalSettings.UserOptions.CheckForCountsOnCreditAdjust = True Then
                For Each cDetail In OrderDetails

                    Dim originalTransaction As Transaction = Nothing


                    'Processing credit reversal from original inventory count.
                    If cDetail.QtyOrdered < 0 AndAlso CustomerEntityDetails IsNot Nothing Then
                        CustomerEntityDetails.ActivateFilter("ProductID = " & cDetail.ProductID)
                        For Each creditDetail As InventoryDetail In CustomerEntityDetails
                            If IsNumeric(creditDetail.CreditReference) Then

                                ' The original invoice is looked up in a list that grows across
                                ' iterations; only on a miss is the site's most recent invoice
                                ' with that ID queried and the list searched again.
                                originalTransaction = TransactionList.FindByInvoiceID(creditDetail.CreditReference)
                                If originalTransaction Is Nothing Then
                                    TransactionList.DBFind(False, TransactionList.DBFindEnum.CustomerInvoiceMostRecentByInvoiceID, CustomerOrder.PrimaryEntityID, creditDetail.CreditReference)
                                    originalTransaction = TransactionList.FindByInvoiceID(creditDetail.CreditReference)
                                End If
                                ' Any resident line reversed here keeps reversalProcessed True,
                                ' so the credit reason pass below does not run.
                                reversalProcessed = ProcessCreditCountReversals(CustomerOrder, creditDetail, GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, creditDetail.ProductID), InventoryLocation, originalTransaction, CreditReversalTypes.CheckForInventoryCount) OrElse reversalProcessed
                            End If
                        Next
                    End If
                Next
            End If


            ' Second credit pass runs only when the first reversed nothing (or was switched off)
            ' and credit reasons are in use; it reverses lines without checking for an inventory
            ' count.
            If reversalProcessed = False Then
                If GlobalSettings.UserOptions.OrderCreditReasonInventoryUseCreditReasons = True Then
                    For Each cDetail In OrderDetails
                        ' Only lines whose credit reason does not itself credit are reversed here.
                        If CreditReason.DoesCreditReasonCredit(cDetail.CreditReason) = False Then

                            Dim originalTransaction As Transaction = Nothing

                            'Processing credit reversal from original inventory count.
                            If cDetail.QtyOrdered < 0 AndAlso CustomerEntityDetails IsNot Nothing Then
                                CustomerEntityDetails.ActivateFilter("ProductID = " & cDetail.ProductID)
                                For Each creditDetail As InventoryDetail In CustomerEntityDetails
                                    If IsNumeric(creditDetail.CreditReference) Then

                                        originalTransaction = TransactionList.FindByInvoiceID(creditDetail.CreditReference)
                                        If originalTransaction Is Nothing Then
                                            TransactionList.DBFind(False, TransactionList.DBFindEnum.CustomerInvoiceMostRecentByInvoiceID, CustomerOrder.PrimaryEntityID, creditDetail.CreditReference)
                                            originalTransaction = TransactionList.FindByInvoiceID(creditDetail.CreditReference)
                                        End If
                                        reversalProcessed = ProcessCreditCountReversals(CustomerOrder, creditDetail, GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, creditDetail.ProductID), InventoryLocation, originalTransaction, CreditReversalTypes.DoNotCheckForInventoryCount)
                                    End If
                                Next
                            End If
                        End If

                    Next
                End If
            End If

            ' A cache present at the end is released and its account list saved in one DBUpdate
            ' with DBSaveReload off, before the commit.
            If GlobalSettings.AccountCache IsNot Nothing Then
                GlobalSettings.AccountCache = Nothing
                AccountList.DBSaveReload = False
                AccountList.DBUpdate()
            End If

            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            ' A cache this call set is cleared on failure so the next finalize does not find a
            ' stale cache and throw.
            If cacheOwned Then
                GlobalSettings.AccountCache = Nothing
            End If
            ' Rollback undoes everything this call and, when nested, its caller wrote in the
            ' transaction, and the exception is rethrown to the caller.
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Sub


#Region "Customer Orders Internals"

    ''' <summary>
    ''' Splits one line into a sale item and, when stock is short, a backorder item at the resolved
    ''' location. InvDetail is changed in place; QtyOrdered returns the line's quantity before any
    ''' trim and BackorderQty the shortfall, or 0.
    ''' </summary>
    Friend Shared Sub ProcessOrderDetail(ByVal InvDetail As InventoryDetail, _
        InventoryLocation As FinancialEntity _
        , ByRef QtyOrdered As Integer, _
        ByRef BackorderQty As Integer, CustomerOrder As Transaction, UseCurrentAccounts As Boolean)

        Dim QtyOnHand As Integer
        Dim BackorderTotalAmount As Integer

        ' A line from a vending machine is posted to the machine's own inventory location when it
        ' has one that differs; an unknown machine ID throws, which rolls back the finalize.
        If InvDetail.VendingMachineID > 0 Then
            Dim VendingMachine As VendingMachine = GlobalSettings.VendingMachines.FindByType(VendingMachineList.FindEnum.ByVendingMachineID, InvDetail.VendingMachineID)
            If IsNothing(VendingMachine) = True Then
                Throw New Exception("Could not locate vending machine with ID " & InvDetail.VendingMachineID)
            End If
            If VendingMachine.InventoryID > 0 Then
                If VendingMachine.InventoryID <> InventoryLocation.EntityID Then
                    InventoryLocation = GlobalSettings.InventoryLocations.Find(VendingMachine.InventoryID)
                End If
            End If
        End If

        Dim Product As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, InvDetail.ProductID)

        QtyOrdered = InvDetail.QtyOrdered

        ' Stock on hand is read at the location as of the order's post date; for a kit it is
        ' replaced by the count BuildKits returns for this line.
        QtyOnHand = Product.GetQtyOnHand(Nothing, InventoryLocation, CustomerOrder.DatePosted)

        BackorderQty = 0

        If Product.IsKit = True Then
            QtyOnHand = CustomerOrder.BuildKits(CustomerOrder, InventoryLocation, InvDetail.ProductID, InvDetail.QtyOrdered, InvDetail.InventoryDetailID)
        End If

        ' Only positive quantities can be backordered; zero and credit (negative) lines go to the
        ' sale item unchanged.
        If InvDetail.QtyOrdered > 0 Then

            ' Worked case: 10 ordered for 500 with 7 on hand gives backorder 3, backorder amount
            ' 500 / 10 * 3 = 150, and the line becomes 7 for 350. The division is floating point
            ' and rounds on assignment: 100 for 3 with 1 short gives 33, leaving 67.
            BackorderQty = InvDetail.QtyOrdered - QtyOnHand

            If BackorderQty <= 0 Then
                BackorderQty = 0
                BackorderTotalAmount = 0
            Else
                BackorderTotalAmount = InvDetail.UnitOrderTotalAmount / InvDetail.QtyOrdered * BackorderQty
                InvDetail.QtyOrdered -= BackorderQty
                InvDetail.UnitOrderTotalAmount -= BackorderTotalAmount

                ' Negative stock can make the shortfall exceed the order: 5 ordered with -2 on
                ' hand gives backorder 7 and a line of -2, clamped here to 0; the amount is
                ' clamped the same way.
                If InvDetail.QtyOrdered < 0 Then
                    InvDetail.QtyOrdered = 0
                End If
                If InvDetail.UnitOrderTotalAmount < 0 Then
                    InvDetail.UnitOrderTotalAmount = 0
                End If
            End If

        End If

        ' The sale item is always written, even when a full backorder has left the line at
        ' quantity 0.
        CustomerOrder.InventorySaleItem(CustomerOrder, InventoryLocation.EntityID, InvDetail.ProductID, _
                                        InvDetail.QtyOrdered, InvDetail.UnitOrderTotalAmount, _
                                        InvDetail.InventoryDetailID, "", CustomerOrder.DateWritten, CustomerOrder.DatePosted, "")

        ' The shortfall becomes a backorder item that shares the line's InventoryDetailID.
        If BackorderQty > 0 Then
            CustomerOrder.InventoryBackorderItem(CustomerOrder, InventoryLocation.EntityID, InvDetail.ProductID, BackorderQty, BackorderTotalAmount, InvDetail.InventoryDetailID, "", CustomerOrder.DateWritten, CustomerOrder.DatePosted, "")
        End If

    End Sub
    ''' <summary>
    ''' Reverses stock for one credit line by posting inventory count adjustments, per kit part or
    ''' for the product itself. Returns True when at least one adjustment with a nonzero quantity
    ''' was posted.
    ''' </summary>
    Private Shared Function ProcessCreditCountReversals(CustomerOrder As Transaction, InvDetail As InventoryDetail, Product As Product, InventoryLocation As FinancialEntity, CreditOrigInvoice As Transaction, CreditReversalType As CreditReversalTypes) As Boolean

        Dim ItemCredited As Boolean = False

        Dim LineItemTotal As Integer
        Dim NewCreditDetail As InventoryDetail = New InventoryDetail

        Dim kitProductsList As New KitProductsList

        Dim CreditedProductList As New ArrayList

        ' Same location redirection as in ProcessOrderDetail: a vending machine's own inventory
        ' location wins, and an unknown machine throws.
        If InvDetail.VendingMachineID > 0 Then
            Dim VendingMachine As VendingMachine = GlobalSettings.VendingMachines.FindByType(VendingMachineList.FindEnum.ByVendingMachineID, InvDetail.VendingMachineID)
            If IsNothing(VendingMachine) = True Then
                Throw New Exception("Could not locate vending machine with ID " & InvDetail.VendingMachineID)
            End If
            If VendingMachine.InventoryID > 0 Then
                If VendingMachine.InventoryID <> InventoryLocation.EntityID Then
                    InventoryLocation = GlobalSettings.InventoryLocations.Find(VendingMachine.InventoryID)
                End If
            End If
        End If

        ' A kit is credited through its parts; parts missing from the product cache are left out.
        If Product.IsKit = True Then
            kitProductsList.DBFind(KitProductsList.DBFindEnum.ByKitID, Product.ProductID)
            For Each kitPart As KitProducts In kitProductsList
                Dim CreditProduct As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, kitPart.PartProductID)
                If CreditProduct IsNot Nothing Then
                    CreditedProductList.Add(CreditProduct.ProductID)
                End If
            Next
        Else
            CreditedProductList.Add(Product.ProductID)
        End If

        For Each partsProductID As Integer In CreditedProductList
            Dim CreditProduct As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, partsProductID)
            Dim reverseItemCredit As Boolean = False
            Dim kitMultiplier As Integer = 0

            ' With no original invoice passed, the site's most recent invoice carrying the line's
            ' credit reference is loaded once and kept for the remaining parts.
            If CreditOrigInvoice Is Nothing Then
                Dim TransactionList As New TransactionList
                TransactionList.DBFind(True, TransactionList.DBFindEnum.CustomerInvoiceMostRecentByInvoiceID, CustomerOrder.PrimaryEntityID, InvDetail.CreditReference)
                If TransactionList.Count > 0 Then
                    CreditOrigInvoice = TransactionList.Item(0)
                End If
            End If

            Select Case CreditReversalType

                ' Reversal happens only when a count adjustment for this part lies between the
                ' original invoice's post date and one second before this order's post date; with
                ' no original invoice found, nothing is reversed.
                Case CreditReversalTypes.CheckForInventoryCount
                    If CreditOrigInvoice IsNot Nothing Then
                        Dim originalInventoryCount As New InventoryDetailList
                        originalInventoryCount.DBFindWithDatesNoInvoices(True, InventoryDetailList.DBFindEnum.ByTypeAndProductID, InventoryDetail.InventoryDetailType.InventoryAdjustmentCount, CreditProduct.ProductID, CreditOrigInvoice.DatePosted, CustomerOrder.DatePosted.AddSeconds(-1))
                        If originalInventoryCount.Count > 0 Then
                            reverseItemCredit = True
                        Else
                            reverseItemCredit = False
                        End If
                    End If

                Case CreditReversalTypes.DoNotCheckForInventoryCount
                    reverseItemCredit = True

                ' An unrecognised type is logged and the part is not reversed.
                Case Else
                    EventLogEntry(GetType(FinancialEntity), "Unknown credit reversal type on processing credit count reversal. " & CreditReversalType.ToString, EventLogType.Error)
                    reverseItemCredit = False
            End Select


            If reverseItemCredit = True Then


                ' The multiplier is the part's quantity per kit: crediting -2 kits of 3 parts each
                ' gives an adjustment of -6, valued at average cost times -6.
                If Product.IsKit Then
                    kitMultiplier = kitProductsList.Find(KitProductsList.FindEnum.ByPartProductID, CreditProduct.ProductID).Qty
                Else
                    kitMultiplier = 1
                End If

                LineItemTotal = CreditProduct.GetAverageCost(Nothing, InventoryLocation, Now()) * (InvDetail.QtyOrdered * kitMultiplier)

                Dim AdjustmentQty As Integer = InvDetail.QtyOrdered * kitMultiplier
                Dim qtyOnHand As Integer = CreditProduct.GetQtyOnHand(Nothing, InventoryLocation, CustomerOrder.DatePosted)

                ' When more would be removed than is on hand, count-check mode removes only what
                ' is on hand (-6 with 4 on hand becomes -4); any other mode throws, rolling back
                ' the finalize.
                If System.Math.Abs(AdjustmentQty) > qtyOnHand Then
                    Select Case CreditReversalType
                        Case CreditReversalTypes.CheckForInventoryCount
                            AdjustmentQty = qtyOnHand * -1
                            LineItemTotal = CreditProduct.GetAverageCost(Nothing, InventoryLocation, Now()) * AdjustmentQty
                        Case Else
                            If Product IsNot Nothing Then
                                Throw New Exception("Credit cannot be processed until all backorders are filled for " & Product.OrderCode & "-" & Product.ShortDescription)
                            Else
                                Throw New Exception("Credit cannot be processed until all backorders are filled.")
                            End If
                    End Select
                End If


                ' A zero adjustment, for example from capping at zero stock, posts nothing and
                ' does not count as credited.
                If AdjustmentQty <> 0 Then

                    NewCreditDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentCount
                    NewCreditDetail.SalePiecesPerUnit = 1
                    NewCreditDetail.DateReceived = CustomerOrder.DatePosted
                    NewCreditDetail.DateOrdered = CustomerOrder.DatePosted
                    ' The same adjustment object is reused for every part, with its fields
                    ' overwritten before each is processed against the order and location.
                    NewCreditDetail.ProductID = CreditProduct.ProductID
                    NewCreditDetail.ProductOrderCode = CreditProduct.OrderCode
                    NewCreditDetail.UnitsReceived = AdjustmentQty
                    NewCreditDetail.UnitRcvTotalAmount = LineItemTotal

                    Dim InventoryDetailList As New InventoryDetailList
                    InventoryDetailList.ProcessInventoryAdjustmentDetail(CustomerOrder, InventoryLocation, NewCreditDetail, GlobalSettings.AllProducts)
                    ItemCredited = True
                End If

            End If

        Next
        Return ItemCredited
    End Function

#End Region

    ''' <summary>
    ''' For each resident line: stamps it with the order as a ResidentOrder, moves its
    ''' CustomerEntityID from the caller's entity to the saved copy with the same SSN string, saves
    ''' that line alone, and folds it into one InventorySale line per product, saved after each
    ''' addition. Returns the summed lines.
    ''' </summary>
    Private Function SaveCustomerResidentOrders(ByRef MainTransaction As Transaction, ByRef ResidentOrders As InventoryDetailList, ByRef UnlinkedEntities As CustomerEntityList, ByRef Entities As CustomerEntityList) As InventoryDetailList

        Dim SummedOrders As New InventoryDetailList
        Dim TmpOrders As New InventoryDetailList
        Dim UnlinkedEntity As CustomerEntity
        Dim SummedDetail As InventoryDetail
        Dim ResidentOrder As InventoryDetail
        Dim CustomerEntity As CustomerEntity

        Dim Count As Integer

        RaiseEvent MaximumChanged(ResidentOrders.Count)
        For Each ResidentOrder In ResidentOrders
            Count += 1
            RaiseEvent ProgressUpdate(Count)
            ResidentOrder.TransactionID = MainTransaction.TransactionID
            ResidentOrder.DateOrdered = MainTransaction.DatePosted
            ResidentOrder.Type = InventoryDetail.InventoryDetailType.ResidentOrder
            ResidentOrder.CustomerSiteID = MainTransaction.PrimaryEntityID
            ' Entity lookups are repeated only when a line's entity differs from the previous
            ' line's, so lines grouped by resident need one lookup per resident.
            If UnlinkedEntity Is Nothing OrElse UnlinkedEntity.CustomerEntityID <> ResidentOrder.CustomerEntityID Then
                UnlinkedEntity = UnlinkedEntities.Find(CustomerEntityList.FindEnum.ByID, ResidentOrder.CustomerEntityID)
            End If
            ' Every line's entity must be found in UnlinkedEntities and its SSN string in
            ' Entities, since both results are read without a Nothing check.
            If CustomerEntity Is Nothing OrElse CustomerEntity.SSNString <> UnlinkedEntity.SSNString Then
                CustomerEntity = Entities.Find(CustomerEntityList.FindEnum.BySSNString, UnlinkedEntity.SSNString)
            End If
            ResidentOrder.CustomerEntityID = CustomerEntity.CustomerEntityID

            ' TmpOrders is cleared and given only the current row, so DBUpdate writes just this
            ' resident line.
            TmpOrders.Clear()
            ResidentOrders.CopyInto(TmpOrders.BaseDataset, "InventoryDetailID = " & ResidentOrder.InventoryDetailID)
            TmpOrders.DBUpdate()

            ' Sum the order amounts into sdi invoice.
            SummedDetail = SummedOrders.Find(InventoryDetailList.FindEnum.ByProductID, ResidentOrder.ProductID)
            ' The first line of a product seeds the summed line with its fields, forcing each-unit
            ' pricing and one piece per unit; the credit reason is kept only when credit reasons
            ' are in use, else set to 0.
            If SummedDetail Is Nothing Then
                SummedDetail = SummedOrders.NewInventoryDetail
                SummedDetail.Type = InventoryDetail.InventoryDetailType.InventorySale
                SummedDetail.TransactionID = ResidentOrder.TransactionID
                SummedDetail.CustomerSiteID = ResidentOrder.CustomerSiteID
                SummedDetail.DateOrdered = ResidentOrder.DateOrdered
                SummedDetail.ProductID = ResidentOrder.ProductID
                SummedDetail.ProductOrderCode = ResidentOrder.ProductOrderCode
                SummedDetail.PurchaseName = ResidentOrder.PurchaseName
                SummedDetail.PurchaseNameSpanish = ResidentOrder.PurchaseNameSpanish
                SummedDetail.PurchaseGroupCode = ResidentOrder.PurchaseGroupCode
                SummedDetail.PurchaseGroupName = ResidentOrder.PurchaseGroupName
                SummedDetail.PurchaseUnit = libLockdown.ProductUnits.ProductUnitTypes.Unit_Each
                SummedDetail.QtyOrdered = ResidentOrder.QtyOrdered
                SummedDetail.SalePiecesPerUnit = 1
                SummedDetail.UnitOrderTotalAmount = ResidentOrder.UnitOrderTotalAmount
                SummedDetail.UnitsOrdered = ResidentOrder.UnitsOrdered
                SummedDetail.ResidentPrice = ResidentOrder.ResidentPrice
                SummedDetail.ResidentSubTotalAmount = ResidentOrder.ResidentSubTotalAmount
                SummedDetail.LineMessage = ResidentOrder.LineMessage
                If GlobalSettings.UserOptions.OrderCreditReasonInventoryUseCreditReasons = True Then
                    SummedDetail.CreditReason = ResidentOrder.CreditReason
                Else
                    SummedDetail.CreditReason = 0
                End If
                SummedDetail.VendingMachineID = ResidentOrder.VendingMachineID
            Else
                ' Differing prices become an average weighted by units: 2 units at 150 (subtotal
                ' 300) plus 1 at 120 gives (300 + 120) / 3 = 140. Units summing to zero give price
                ' 0 instead of dividing by zero.
                If SummedDetail.ResidentPrice <> ResidentOrder.ResidentPrice Then
                    If ResidentOrder.UnitsOrdered + SummedDetail.UnitsOrdered <> 0 Then
                        SummedDetail.ResidentPrice = Math.Abs((SummedDetail.ResidentSubTotalAmount + _
                          ResidentOrder.ResidentSubTotalAmount) / (SummedDetail.UnitsOrdered + ResidentOrder.UnitsOrdered))
                    Else
                        SummedDetail.ResidentPrice = 0
                    End If
                End If
                ' Later lines of the same product add their units, order amount and resident
                ' subtotal to the summed line.
                SummedDetail.UnitsOrdered += ResidentOrder.UnitsOrdered
                SummedDetail.UnitOrderTotalAmount += ResidentOrder.UnitOrderTotalAmount
                SummedDetail.ResidentSubTotalAmount += ResidentOrder.ResidentSubTotalAmount
            End If
            ' The summed line is saved after every resident line, so its stored row grows with
            ' each addition.
            SummedDetail.DBUpdate()

        Next

        Return SummedOrders

    End Function


    ''' <summary>
    ''' Forwards to the full overload with an empty GUID reference and Nothing for its extra
    ''' argument.
    ''' </summary>
    Public Function GetOpenInvoice(Database As clDatabase.Database, IsCredit As Boolean, _
                                    IsOnsite As Boolean, IsIndigent As Boolean, IsHandheld As Boolean, _
                                    DateWritten As Date, DatePosted As Date, BankAccountID As Integer, CustomerSiteID As Integer) As Invoice

        Return GetOpenInvoice(Database, IsCredit, IsOnsite, IsIndigent, IsHandheld, "", Nothing, DateWritten, DatePosted, BankAccountID, CustomerSiteID)
    End Function


    ''' <summary>
    ''' Same as above but passes the caller's GUID reference through.
    ''' </summary>
    Public Function GetOpenInvoice(Database As clDatabase.Database, IsCredit As Boolean, _
                                    IsOnsite As Boolean, IsIndigent As Boolean, IsHandheld As Boolean, _
                                   GUIDReference As String, DateWritten As Date, DatePosted As Date, BankAccountID As Integer, CustomerSiteID As Integer) As Invoice

        Return GetOpenInvoice(Database, IsCredit, IsOnsite, IsIndigent, IsHandheld, GUIDReference, Nothing, DateWritten, DatePosted, BankAccountID, CustomerSiteID)
    End Function

#End Region
End Class
