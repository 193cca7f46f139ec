' Keeps one posting record and moves it through a persisted status machine, one step per
' AdvancePosting call. The caller must keep calling AdvancePosting until Status is Complete,
' because each step saves its new status with DBUpdate and the next call resumes from it. With the
' commissary service enabled, a step may place holds remotely, turn hold balances into local
' allowances and web preorders, invoice, settle holds, post local orders and upload receipt data.
' With it disabled, the Created step goes straight to ReadyForLocalPost. Most steps read settings,
' facility and price list from Globals.GlobalSettings, and GuidRef identifies the batch both to
' the remote service and to local transactions.
Imports libLockdown.CollectCommissaryWS


''' <summary>
''' Each instance wraps one PostingsRow, and every property reads or writes that row directly. All
''' three constructors run NewPrep, bind a row, then run NewPost, so base-class setup always
''' surrounds the row binding.
''' </summary>
Public Class Posting
    Inherits TableBase

    ''' <summary>
    ''' These values are stored as a byte in the row's Status column, and AdvancePosting picks its
    ''' step by comparing against them. Complete has no handler, so calling AdvancePosting on a
    ''' finished posting only runs the overdue check and the debug log.
    ''' </summary>
    Public Enum Statuses As Byte
        Created = 0

        GettingCollectBalances = 1

        ReadyToPostCollect = 2
        SendingCollectPurchases = 3

        ReadyForLocalPost = 50

        SendingCollectReceiptData = 200

        Complete = 255
    End Enum

    ''' <summary>
    ''' Stored as a byte in the row's Type column. NewData defaults new postings to Standard.
    ''' </summary>
    Public Enum Types As Byte
        Collect = 0
        Standard = 1
        All = 255
    End Enum


    ''' <summary>
    ''' Backing row for every property. It is also assigned to _Baserow, so TableBase saves and
    ''' updates the same row that this class edits.
    ''' </summary>
    Protected _row As clDatabase.dsPostings.PostingsRow
    ''' <summary>
    ''' Debug logger for the AdvancePosting steps, scoped to this type.
    ''' </summary>
    Private Log4NetLog As LogWrapper = New LogWrapper(GetType(Posting))

    ''' <summary>
    ''' Creates its own dsPostings, so a posting built this way owns a dataset holding just its new
    ''' row.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsPostings
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row as is. NewData is not called, so the stored GuidRef, dates, status and
    ''' type are kept.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsPostings.PostingsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds the new row to the caller's dataset, so several postings can share one dataset and be
    ''' saved together.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsPostings)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Gives a new row its defaults: a fresh GuidRef, both dates at 1/1/1900 instead of null,
    ''' status Created, type Standard and FacilityID 0. FacilityID 0 fails Validate, so it has to be
    ''' set before the row is saved. The row is added to the table here, so a later save inserts it.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsPostings)
        _row = ds.Postings.NewPostingsRow
        _Baserow = _row

        _row.GuidRef = Guid.NewGuid
        _row.DateStarted = #1/1/1900#
        _row.DateComplete = #1/1/1900#
        _row.Status = Statuses.Created
        _row.FacilityID = 0
        _row.Type = Posting.Types.Standard
        ds.Postings.AddPostingsRow(_row)
    End Sub

#Region "Properties"
    '********************************************************************************************************************************************************************************
    '* Properties
    '*
    '********************************************************************************************************************************************************************************
#Region "PostingID (Integer)"
    ''' <summary>
    ''' Read from the row only; this class never assigns it. Preorders, invoices and invoice details
    ''' are linked to the posting through this value and looked up by it in later steps.
    ''' </summary>
    ReadOnly Property PostingID() As Integer
        Get
            Return _row.PostingID
        End Get
    End Property
#End Region
#Region "GuidRef (Guid)"
    ''' <summary>
    ''' Set by NewData or overwritten by NewPosting. It is sent to every remote call as the batch
    ''' reference, and in "N" format it tags the combo transaction that
    ''' ProcessGetCollectBalancesAdvance looks for.
    ''' </summary>
    ReadOnly Property GuidRef() As Guid
        Get
            Return _row.GuidRef
        End Get
    End Property

#End Region
#Region "DateStarted (Date)"
    Property DateStarted() As Date
        Get
            Return _row.DateStarted
        End Get
        Set(ByVal value As Date)
            _row.DateStarted = value
        End Set
    End Property
#End Region
#Region "DateComplete (Date)"
    Property DateComplete() As Date
        Get
            Return _row.DateComplete
        End Get
        Set(ByVal value As Date)
            _row.DateComplete = value
        End Set
    End Property
#End Region
#Region "Status (byte)"
    ''' <summary>
    ''' Converts the stored byte back to the enum. A byte with no matching member still casts and
    ''' simply matches no branch in AdvancePosting.
    ''' </summary>
    Property Status() As Statuses
        Get
            Return CType(_row.Status, Statuses)
        End Get
        Set(ByVal value As Statuses)
            _row.Status = value
        End Set
    End Property
#End Region
    Property FacilityID() As Integer
        Get
            Return _row.FacilityID
        End Get
        Set(ByVal value As Integer)
            _row.FacilityID = value
        End Set
    End Property
    Property Type() As Types
        Get
            Return CType(_row.Type, Types)
        End Get
        Set(ByVal value As Types)
            _row.Type = value
        End Set
    End Property
#End Region

#Region "Database Methods"
    '********************************************************************************************************************************************************************************
    '* Database Methods
    '*
    '********************************************************************************************************************************************************************************
    Protected Overrides Sub Validate()
        ' FacilityID is the only field checked. A posting created through NewData keeps 0 until a
        ' caller sets it, so saving it unchanged raises this error.
        If _row.FacilityID = 0 Then
            Throw New ArgumentException("FacilityID must be specified.")
        End If
    End Sub
    'Validate
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Sends the rows to the shared save handler with the Postings table adapter taken from
        ' global settings.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.Postings.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Gets a row from PostingList.NewPosting and overwrites its GuidRef, facility, start date and
    ''' type with the given values. Status is forced back to Created. If PostingList is Nothing, a
    ''' new list is created and handed back through the ByRef parameter. The posting is saved before
    ''' it is returned. No return type is declared, so callers receive it as Object.
    ''' </summary>
    Shared Function NewPosting(ByRef PostingList As PostingList, Guid As Guid, FacilityID As Integer, DateStarted As Date, Type As Types)


        If PostingList Is Nothing Then
            PostingList = New PostingList
        End If
        Dim Posting As Posting = PostingList.NewPosting

        Posting._row.GuidRef = Guid
        Posting._row.FacilityID = FacilityID
        Posting._row.DateStarted = DateStarted
        Posting._row.Status = Statuses.Created
        Posting._row.Type = CByte(Type)

        Posting.DBUpdate(Nothing)

        Return Posting
    End Function

    ''' <summary>
    ''' Runs at most one step per call, chosen by the current Status. ProcessingDate is passed on as
    ''' the posting date. TestingReference1 feeds the offsite invoice reference and
    ''' TestingReference2 the onsite one. Each step either saves a new status or leaves the current
    ''' one, so repeating the call retries a step that made no progress.
    ''' </summary>
    Sub AdvancePosting(Database As clDatabase.Database, ProcessingDate As Date, TestingReference1 As String, TestingReference2 As String)

        ' Overdue check: with DateStarted 10:00 and the option set to 30 minutes, every call from
        ' 10:30 on writes the "still posting" message to the error option. It only records the
        ' message and does not stop the step from running.
        Dim expectedcompletetime As Date = DateStarted.Add(New TimeSpan(0, Globals.GlobalSettings.UserOptions.CollectCommissaryPostingErrorMinutes(), 0))
        If DateTime.Now >= expectedcompletetime Then
            Globals.GlobalSettings.UserOptions.CollectCommissaryPostingError() = "Posting that started at " & Me.DateStarted & " is still posting."
        End If

        libLockdown.modMisc.LogToLog4Net(String.Format("AdvancePosting, Status: {0}", Status), EventLogType.Debug, Log4NetLog)

        ' Complete, and any value not listed here, matches no branch, so nothing more happens on
        ' this call.
        If Status = Statuses.Created Then
            ProcessCreateAdvance()

        ElseIf Status = Statuses.GettingCollectBalances Then
            ProcessGetCollectBalancesAdvance(Database, ProcessingDate)

        ElseIf Status = Statuses.ReadyToPostCollect Then
            ProcessPostCollect(Database, ProcessingDate, TestingReference1, TestingReference2)

        ElseIf Status = Statuses.SendingCollectPurchases Then
            ProcessSendCollectPurchases(Database)

        ElseIf Status = Statuses.ReadyForLocalPost Then
            ProcessPostLocal(Database, ProcessingDate, TestingReference1, TestingReference2)

        ElseIf Status = Statuses.SendingCollectReceiptData Then
            ProcessSendCollectReceiptData(ProcessingDate)


        End If

    End Sub
    ''' <summary>
    ''' Runs the checks for the Created state. When the commissary service is disabled, the posting
    ''' moves straight to ReadyForLocalPost. Otherwise the step throws on a bad restriction setup or
    ''' on leftover web orders, blocks ordering, then either completes (no entities have order
    ''' preorders) or places remote holds. If the price list is not web-enabled, or the hold call
    ''' fails, Status stays Created and the whole check repeats on the next call. Ordering is
    ''' unblocked only on the no-orders path. The final DBUpdate runs whenever no exception is
    ''' raised.
    ''' </summary>
    Private Sub ProcessCreateAdvance()
        If Globals.GlobalSettings.UserOptions.CollectCommissaryEnabled Then
            Dim CollectCommissaryService As ICollectCommissaryService = ServiceWrappers.GetCollectCommissaryService
            'Check Posting Restrictions for a Collect Commissary Restriction

            'Ensure only A single Collect Commissary Restriction applies


            Dim postingrestrictions As New RestrictionList
            ' Restrictions are looked up by the weekday of DateStarted and the globally current
            ' facility, not by this posting's FacilityID. Zero matches is allowed.
            postingrestrictions.dbfind(True, RestrictionList.DBFindEnum.ActivePostingRestrictionsByDayForFacility, DateStarted.DayOfWeek, Globals.GlobalSettings.CurrentFacility.FacilityID)
            For Each postingrestriction As Restriction In postingrestrictions
                If Not postingrestriction.ValidateForAutopostingToday Then
                    Dim err As String = "Cannot advance posting: Autoposting restriction """ & postingrestriction.Name & """ does not contain any rules or is not Active for today."
                    ' The message is stored in the error option before throwing, so it stays
                    ' visible after the exception is handled elsewhere.
                    Globals.GlobalSettings.UserOptions.CollectCommissaryPostingError() = err
                    Throw New Exception(err)
                End If
            Next
            ' The count check runs after every restriction has passed its own validation, so an
            ' invalid restriction is reported before a duplicate one.
            If postingrestrictions.Count > 1 Then
                Dim err As String = "Cannot advance posting: Multiple Autoposting restrictions apply to today. This can cause issues with creating multiple invoices for the same posting."
                Globals.GlobalSettings.UserOptions.CollectCommissaryPostingError() = err
                Throw New Exception(err)
            End If

            'Verify there are no remaining unposted commissary orders

            Dim preorders As New PreorderList
            ' Any unposted web commissary preorder for the default or indigent sale entity stops
            ' the step before ordering is blocked.
            preorders.DBFind(True, PreorderList.DBFindEnum.UnpostedWebCommissary, Globals.GlobalSettings.UserOptions.DefaultSaleEntityID(), Globals.GlobalSettings.UserOptions.IndigentSalesEntityID)

            If preorders.Count > 0 Then
                Throw New Exception("Cannot Advance Positing: Existing Unposted Web Orders exist in the PreOrders table.")
            End If

            'Block new orders
            BlockOrdering(True)

            'This section would Trigger the holds

            Dim fes As New FinancialEntityList
            ' Collects the entities that have order preorders under the day's restrictions. Their
            ' GUIDs are the hold targets sent to the service.
            fes.DBFindByRestriction(False, FinancialEntityList.DBFindEnum.WithOrderPreorders, 0, 0, 0, postingrestrictions, )
            ' With Count 0 this declares an array with upper bound -1, which is a valid empty
            ' array, so the no-orders path below does not fail here.
            Dim entityguids(fes.Count - 1) As Guid

            ' No entity has orders, so nothing needs holds: the posting finishes at once and
            ' ordering is reopened.
            If fes.Count = 0 Then
                Status = Statuses.Complete
                DateComplete = DateNow()
                BlockOrdering(False)
            Else
                For i As Integer = 0 To fes.Count - 1
                    entityguids(i) = fes(i).GUIDRef
                Next

                ' Holds are placed only when the onsite price list's markup method counts as
                ' web-enabled.
                If PriceList.IsWebEnabled(Globals.GlobalSettings.OnsiteCustomer.GetPricelist.MarkupMethod) = True Then
                    'Get Related Allowance Entities
                    Dim allowancefes As New FinancialEntityList
                    ' Active resident entities under the same restrictions become the allowance
                    ' targets. If there are none, entityguidsforallowance stays Nothing and is
                    ' passed to TriggerHolds as Nothing.
                    allowancefes.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, postingrestrictions, )
                    Dim entityguidsforallowance() As System.Guid
                    If allowancefes.Count > 0 Then
                        ReDim entityguidsforallowance(allowancefes.Count - 1)
                        For i As Integer = 0 To allowancefes.Count - 1
                            entityguidsforallowance(i) = allowancefes(i).GUIDRef
                        Next
                    End If

                    'Get Valid Web Enabled Products

                    Dim currentpricelist As PriceList = Globals.GlobalSettings.OnsiteCustomer.GetPricelist
                    Dim products() As libLockdown.CollectCommissaryWS.CollectCommissaryProduct
                    ' The product array is built only when a price list exists and returns
                    ' products. Otherwise products stays Nothing and is sent as Nothing.
                    If Not Globals.GlobalSettings.OnsiteCustomer.GetPricelist Is Nothing Then

                        Dim foundproducts As New ProductList
                        Dim productprices As New ProductPriceList

                        foundproducts.DBFind(True, ProductList.DBFindEnum.ActiveProductsSoldByPriceListID, currentpricelist.PriceListID)
                        productprices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, currentpricelist.PriceListID)

                        If foundproducts.Count > 0 Then
                            ReDim products(foundproducts.Count - 1)

                            For i As Integer = 0 To foundproducts.Count - 1
                                Dim currentproduct As Product = foundproducts(i)
                                ' Every active product on the list must have a price row on the
                                ' same list. A missing price throws before any hold is placed.
                                Dim currentprice As ProductPrice = productprices.Find(ProductPriceList.FindEnum.ByProductID, currentproduct.ProductID)
                                If currentprice Is Nothing Then
                                    Throw New Exception("Product price not found for product " & currentproduct.ProductID & " on pricelist " & currentpricelist.Name)
                                End If
                                Dim Product1 As New libLockdown.CollectCommissaryWS.CollectCommissaryProduct
                                Product1.IsActive = currentproduct.IsActive
                                Product1.IsWebSellable = currentprice.IsActiveWeb
                                Product1.Mass = currentprice.Mass
                                Product1.Name = currentproduct.ShortDescription
                                Product1.OrderCode = currentproduct.OrderCode
                                Product1.OutOfStock = currentprice.OutOfStock
                                Product1.PartnerPrice = currentprice.SitePrice
                                Product1.SalePrice = currentprice.ResidentPrice

                                'set tax rate according to pricelist taxability and whether item is web taxable
                                If currentprice.WebTaxable AndAlso currentpricelist.IsTaxable Then
                                    Product1.Tax1 = currentprice.WebTaxRate
                                Else
                                    Product1.Tax1 = 0
                                End If
                                If currentprice.WebTaxable2 AndAlso currentpricelist.IsTaxable Then
                                    Product1.Tax2 = currentprice.WebTaxRate2
                                Else
                                    Product1.Tax2 = 0
                                End If
                                If currentprice.WebTaxable3 AndAlso currentpricelist.IsTaxable Then
                                    Product1.Tax3 = currentprice.WebTaxRate3
                                Else
                                    Product1.Tax3 = 0
                                End If
                                If currentprice.WebTaxable4 AndAlso currentpricelist.IsTaxable Then
                                    Product1.Tax4 = currentprice.WebTaxRate4
                                Else
                                    Product1.Tax4 = 0
                                End If
                                Product1.Volume = currentprice.Volume
                                Product1.WebPrice = currentprice.WebPrice
                                products(i) = Product1
                            Next
                        End If
                    End If

                    'Create Holds
                    Log4NetLog.Debug("TriggerHolds")
                    ' Places holds for the order entities under this posting's GuidRef, along with
                    ' the allowance entities and the product catalog built above.
                    Dim triggerholdsresult As TriggerHoldsResponse = CollectCommissaryService.TriggerHolds(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey, Globals.GlobalSettings.UserOptions.GetCreditCardCodeForPosting, Me.GuidRef, entityguids, entityguidsforallowance, products)
                    ' Also advances when the service rejects the call because the batch already
                    ' reports HoldsInitiated or HoldsComplete. This lets a repeated call move on
                    ' after an earlier call reached the service but did not save the new status.
                    If triggerholdsresult.Code = Codes.Success OrElse (triggerholdsresult.Code = Codes.BatchNotInValidStatus And (triggerholdsresult.BatchStatus = CollectCommissaryWS.Statuses.HoldsInitiated Or triggerholdsresult.BatchStatus = CollectCommissaryWS.Statuses.HoldsComplete)) Then
                        Status = Statuses.GettingCollectBalances
                    End If
                End If

            End If
        Else
            Status = Statuses.ReadyForLocalPost
        End If
        DBUpdate(Nothing)
    End Sub
    ''' <summary>
    ''' Turns the remote hold balances into local records. A transaction whose GUIDReference equals
    ''' GuidRef in "N" format means this work was already committed, so the step only advances the
    ''' status. Otherwise it fetches the balances and writes, in one database transaction, an
    ''' allowance credit or web preorders for each resident found locally. If the balance call does
    ''' not return Success, nothing changes and the next call retries.
    ''' </summary>
    Private Sub ProcessGetCollectBalancesAdvance(Database As clDatabase.Database, DatePosted As Date)

        'Check if this posting has already created a transaction
        Dim tl As New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, Me.GuidRef.ToString("N"))
        'post an order processed transaction if one does not already exist
        If tl.Count > 0 Then
            Status = Statuses.ReadyToPostCollect
            DBUpdate(Nothing)
        Else

            Dim CollectCommissaryService As ICollectCommissaryService = ServiceWrappers.GetCollectCommissaryService
            Log4NetLog.Debug("GetHoldBalances")

            Dim getholdbalancesresult As GetHoldBalancesResponse = CollectCommissaryService.GetHoldBalances(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey, Globals.GlobalSettings.UserOptions.GetCreditCardCodeForPosting, Me.GuidRef)
            If getholdbalancesresult.Code = Codes.Success Then
                'Get Entities
                Dim entities As New FinancialEntityList
                Dim entityguids As New System.Text.StringBuilder

                ' Builds a parenthesised, quoted list of "D"-format GUIDs, for example ('a…','b…')
                ' for two balances. Right after "(" the length is 1, so no comma goes before the
                ' first entry. With no balances the result is ().
                entityguids.Append("(")
                For Each row As CollectBalance In getholdbalancesresult.Balances
                    If entityguids.Length <> 1 Then
                        entityguids.Append(",")
                    End If
                    entityguids.Append("'")
                    entityguids.Append(row.ResidentGuid.ToString("D"))
                    entityguids.Append("'")
                Next
                entityguids.Append(")")
                entities.DBFind(True, FinancialEntityList.DBFindEnum.ByGUIDList, entityguids.ToString)

                'Create Transaction
                Dim t As New Transaction
                t.Type = Transaction.TransactionType.ComboTransaction
                t.DatePosted = DatePosted
                t.DateWritten = DatePosted
                t.IsPosted = True
                t.GUIDReference = Me.GuidRef.ToString("N")
                ' The transaction row, every allowance and preorder, and the status change commit
                ' together. On any error everything is rolled back, the exception is rethrown and
                ' Status stays GettingCollectBalances.
                Try
                    Database.JoinTransaction()
                    t.DBNew()

                    For Each row As CollectBalance In getholdbalancesresult.Balances
                        Dim fe As FinancialEntity = entities.Find(FinancialEntityList.FindEnum.ByGUID, row.ResidentGuid)
                        ' Balance rows for residents not found in the GUID lookup are skipped
                        ' without error.
                        If fe IsNot Nothing Then
                            ' A balance with no order is credited as collect allowance of
                            ' row.Balance under the row's FundingEntityID.
                            If row.Order Is Nothing Then
                                fe.CollectAllowanceAdd(Database, t, fe, DatePosted, DatePosted, row.Balance, row.FundingEntityID, "Collect Allowance", "")
                            Else
                                If row.Order.ProductList.Length > 0 Then
                                    Dim newpreorders As New PreorderList
                                    For Each item As SelectedProduct In row.Order.ProductList
                                        Dim currentpricelist As PriceList = Globals.GlobalSettings.OnsiteCustomer.GetPricelist
                                        Dim webpreorder As Preorder = Nothing

                                        Dim inventoryproducts As New InventoryProductList
                                        Dim productprices As New ProductPriceList
                                        Dim foundproducts As New ProductList

                                        'Get Product
                                        foundproducts.DBFind(True, ProductList.DBFindEnum.ByOrderCode, item.OrderCode)
                                        ' The order code must match exactly one product. Zero or
                                        ' several matches abort the whole transaction.
                                        If foundproducts.Count <> 1 Then
                                            Throw New Exception("Product " & item.OrderCode & " not found.")
                                        End If

                                        'Get inventory product
                                        inventoryproducts.DBFind(True, InventoryProductList.DBFindEnum.ByActiveProductsSoldByPriceListID, currentpricelist.PriceListID)
                                        productprices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, currentpricelist.PriceListID)

                                        Dim foundinventoryproduct As InventoryProduct
                                        ' When the onsite customer has a positive InventoryID, the
                                        ' inventory product must match both product and inventory.
                                        ' Otherwise the first match by product is used.
                                        If Globals.GlobalSettings.OnsiteCustomer.InventoryID > 0 Then
                                            foundinventoryproduct = inventoryproducts.Find(InventoryProductList.MultiFindEnum.ByProductIDAndInventoryID, foundproducts.Item(0).ProductID, Globals.GlobalSettings.OnsiteCustomer.InventoryID)
                                        Else
                                            foundinventoryproduct = inventoryproducts.Find(InventoryProductList.FindEnum.ByProductID, foundproducts.Item(0).ProductID)
                                        End If


                                        'Properly set the price
                                        Dim currentprice As ProductPrice
                                        If foundinventoryproduct IsNot Nothing Then
                                            currentprice = productprices.Find(ProductPriceList.FindEnum.ByProductID, foundinventoryproduct.ProductID)
                                            If currentprice IsNot Nothing Then
                                                ' The price object passed to SetQuantity carries the
                                                ' price the resident paid remotely as its WebPrice.
                                                currentprice.WebPrice = item.Price
                                            Else
                                                Throw New Exception("Cannot find price for product " & item.OrderCode)
                                            End If
                                        Else
                                            Throw New Exception("Cannot find inventory product " & item.OrderCode)
                                        End If

                                        If Not foundinventoryproduct Is Nothing AndAlso Not foundinventoryproduct Is Nothing Then
                                            webpreorder = newpreorders.NewPreorder
                                            webpreorder.IsWebOrder = True
                                            webpreorder.RemoteEntityID = row.FundingEntityID
                                            webpreorder.OrderEntityID = fe.EntityID
                                            webpreorder.SaleEntityID = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID()
                                            webpreorder.ProductID = foundinventoryproduct.ProductID
                                            webpreorder.CustomerSiteID = Globals.GlobalSettings.OnsiteCustomer.EntityID
                                            ' Restriction checks are turned off for these
                                            ' preorders, because the orders were placed and paid
                                            ' remotely.
                                            webpreorder.CheckRestrictions = False

                                            webpreorder.SetQuantity(fe, item.Quantity, currentprice, foundinventoryproduct)
                                            webpreorder.WebPricePaid = item.Price
                                            ' Linking the preorder to this posting lets
                                            ' ProcessSendCollectReceiptData find any that are
                                            ' still unposted when the posting finishes.
                                            webpreorder.PostingID = Me.PostingID
                                            webpreorder.DBNew()
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    Next
                    ' The status is saved before the commit, so the status change and the new
                    ' records either all persist or all roll back.
                    Status = Statuses.ReadyToPostCollect
                    DBUpdate(Nothing)
                    Database.CommitTransaction()
                Catch ex As Exception
                    Database.RollbackTransaction()
                    Throw
                End Try
            End If
        End If
    End Sub


    ''' <summary>
    ''' Invoices the preorders for this posting, then zeroes resident collect allowances, then moves
    ''' on to SendingCollectPurchases. Invoices are created for each bank account with unposted
    ''' preorders and each restriction active today. An empty invoice raises
    ''' EmptyOrderPostingException, which is logged or ignored so the loops continue. Any other
    ''' exception leaves Status at ReadyToPostCollect.
    ''' </summary>
    Private Sub ProcessPostCollect(Database As clDatabase.Database, DatePosted As Date, TestingOffsiteReference As String, TestingOnsiteReference As String)
        Dim DefaultSaleentity As FinancialEntity
        For Each fe As FinancialEntity In Globals.GlobalSettings.SiteFunds
            If fe.EntityID = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID Then
                DefaultSaleentity = fe
                Exit For
            End If
        Next


        Dim postingrestrictions As New RestrictionList
        postingrestrictions.dbfind(True, RestrictionList.DBFindEnum.ActivePostingRestrictionsByDayForFacility, DateStarted.DayOfWeek, Globals.GlobalSettings.CurrentFacility.FacilityID)

        Dim bankaccounts As New BankAccountList
        bankaccounts.DBFind(BankAccountList.DBFindEnum.WithUnpostedPreorders, 0)

        Dim onsiteFinancialEntities As New FinancialEntityList
        onsiteFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.ActiveOnsiteFunds, Nothing)

        ' The default sale entity must be among SiteFunds, and its row is added to the onsite fund
        ' list. This means the onsite loop below also invoices it, as well as the Collect invoice
        ' above.
        onsiteFinancialEntities.ImportRow(DefaultSaleentity.BaseRow)

        For Each currentbankaccount As BankAccount In bankaccounts
            For Each postingrestriction As Restriction In postingrestrictions
                If postingrestriction.IsActiveToday Then
                    Try
                        Log4NetLog.Debug("Creating Collect Invoice")
                        ' The final PostingID argument ties the invoice to this posting, which is
                        ' how ProcessSendCollectPurchases finds its invoice details.
                        DefaultSaleentity.Invoice(Database, "Collect Invoice", False, DatePosted, DatePosted, TestingOffsiteReference, False, False, DefaultSaleentity.EntityID, False, postingrestriction, Nothing, 0, currentbankaccount.BankAccountID, False, True, PostingID)
                    Catch ex As EmptyOrderPostingException
                        Log4NetLog.Debug("Failed to create Collect Invoice: ", ex)
                    End Try

                    For Each onsiteFinancialEntity As FinancialEntity In onsiteFinancialEntities
                        Try
                            If Globals.GlobalSettings.UserOptions.EnableOnsiteInventory Then
                                ' Onsite invoices are created only when onsite inventory is
                                ' enabled. An EmptyOrderPostingException for one fund is ignored
                                ' silently.
                                onsiteFinancialEntity.Invoice(Database, "Collect Onsite Invoice", False, DatePosted, DatePosted, TestingOnsiteReference, True, False, DefaultSaleentity.EntityID, False, postingrestriction, Nothing, 0, currentbankaccount.BankAccountID, False, True, PostingID)
                            End If
                        Catch ex As EmptyOrderPostingException
                        End Try
                    Next
                End If
            Next
        Next


        'Dismiss All Collect Allowance By Posting Date

        Dim fes As New FinancialEntityList
        ' Every positive collect allowance balance of every active resident is disbursed in full.
        ' For example, a balance of 12.50 is disbursed as 12.50, leaving 0. Zero and negative
        ' balances are left alone.
        fes.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, 0, 0)
        For Each fe As FinancialEntity In fes
            Dim collectaccounts As AccountList = fe.GetCollectAllowanceAccounts
            For Each allowanceaccount As Account In collectaccounts
                If allowanceaccount.Balance > 0 Then
                    fe.CollectAllowanceDisburse(Database, Nothing, fe, DatePosted, DatePosted, allowanceaccount.Balance, allowanceaccount.SubAccountKey, "Zeroing out collect allowance after purchase", "")
                End If
            Next
        Next

        Status = Statuses.SendingCollectPurchases
        DBUpdate(Nothing)


    End Sub
    ''' <summary>
    ''' Polls the remote batch status. At HoldsComplete, it sends settlement totals and leaves
    ''' Status unchanged, so a later call polls again. At SettleComplete, it resets details for
    ''' failed settlements, finalizes each invoice, exports non-zero invoices and moves to
    ''' ReadyForLocalPost, all in one transaction. Any other batch status, or a non-Success
    ''' response, changes nothing.
    ''' </summary>
    Private Sub ProcessSendCollectPurchases(Database As clDatabase.Database)
        Dim CollectCommissaryService As ICollectCommissaryService = ServiceWrappers.GetCollectCommissaryService
        Log4NetLog.Debug("GetBatchStatus")

        Dim getbatchstatusresult As GetBatchStatusResponse = CollectCommissaryService.GetBatchStatus(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey, Globals.GlobalSettings.UserOptions.GetCreditCardCodeForPosting, Me.GuidRef)
        If getbatchstatusresult.Code = Codes.Success Then
            If getbatchstatusresult.BatchStatus = CollectCommissaryWS.Statuses.HoldsComplete Then
                'Get Invoice Details
                Dim invoicedetails As New InvoiceDetailList
                invoicedetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByPostingID, Me.PostingID)

                'Get Entities
                Dim settleholdsrequest As New SettleHoldsRequest
                settleholdsrequest.FacilityCode = Globals.GlobalSettings.UserOptions.GetCreditCardCodeForPosting
                settleholdsrequest.OrderBatchReference = Me.GuidRef
                Dim entities As New FinancialEntityList

                ' The entity list holds only the residents that appear as order entities on this
                ' posting's invoice details.
                entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, invoicedetails.BuildInvoiceOrderEntityIDList)

                Dim ordertotals As New ArrayList
                Dim onsitetotal As Integer = 0
                Dim offsitetotal As Integer = 0
                Dim coll As New Collections.Hashtable

                For Each fe As FinancialEntity In entities
                    ' Narrows the details to one resident, sorted by remote entity.
                    invoicedetails.ActivateFilter("OrderEntityID = " & fe.EntityID, "RemoteEntityID ASC", DataViewRowState.CurrentRows)
                    Dim ronsitetotal As Integer = 0
                    Dim roffsitetotal As Integer = 0
                    Dim rpostedtotal As Integer = 0
                    onsitetotal = 0
                    offsitetotal = 0
                    Dim wononsitetotal As Integer = 0
                    Dim womoffsitetotal As Integer = 0

                    If invoicedetails.Count > 0 Then

                        ' Collects the distinct remote entity IDs for this resident, so one order
                        ' total is produced per resident and remote entity pair.
                        Dim RemoteEntityList As New ArrayList
                        For Each detailrow As InvoiceDetail In invoicedetails
                            If Not RemoteEntityList.Contains(detailrow.RemoteEntityID) Then
                                RemoteEntityList.Add(detailrow.RemoteEntityID)
                            End If
                        Next
                        For Each uniqueremoteid As Integer In RemoteEntityList
                            ' Within one resident and remote entity pair, x counts the rows, and
                            ' the totals are emitted at the last row. For example, details of 300
                            ' (onsite, web) and 200 (offsite, not web) give Amount 500,
                            ' OnsiteWebAmount 300 and OffsiteAmount 200.
                            invoicedetails.ActivateFilter("OrderEntityID = " & fe.EntityID & " and RemoteEntityID = " & uniqueremoteid, "", DataViewRowState.CurrentRows)
                            Dim x As Integer = 0
                            For Each detailrow As InvoiceDetail In invoicedetails
                                ' Caches each invoice's IsOnsite flag by InvoiceID for the whole
                                ' method, so every invoice is loaded at most once, even across
                                ' residents.
                                If Not coll.ContainsKey(detailrow.InvoiceID) Then
                                    Dim il As New InvoiceList
                                    il.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, detailrow.InvoiceID)
                                    coll.Add(detailrow.InvoiceID, il(0).IsOnsite)
                                End If

                                rpostedtotal += detailrow.TotalAmount

                                If coll(detailrow.InvoiceID) = True Then
                                    If detailrow.IsWebOrder = True Then
                                        wononsitetotal += detailrow.TotalAmount
                                    Else
                                        ronsitetotal += detailrow.TotalAmount
                                    End If
                                Else
                                    If detailrow.IsWebOrder = True Then
                                        womoffsitetotal += detailrow.TotalAmount
                                    Else
                                        roffsitetotal += detailrow.TotalAmount
                                    End If
                                End If
                                'check last row
                                If x = invoicedetails.Count - 1 Then

                                    Dim ordertotal As New OrderAmount
                                    ordertotal.Amount = rpostedtotal
                                    ordertotal.ResidentGuid = fe.GUIDRef
                                    ordertotal.RemoteEntityID = detailrow.RemoteEntityID
                                    ordertotal.OnsiteAmount = ronsitetotal
                                    ordertotal.OffsiteAmount = roffsitetotal
                                    ordertotal.OnsiteWebAmount = wononsitetotal
                                    ordertotal.OffsiteWebAmount = womoffsitetotal
                                    ' IsWebCommissary comes from the last detail row of the group.
                                    ordertotal.IsWebCommissary = detailrow.IsWebOrder

                                    ordertotals.Add(ordertotal)
                                    ronsitetotal = 0
                                    roffsitetotal = 0
                                    wononsitetotal = 0
                                    womoffsitetotal = 0
                                    rpostedtotal = 0

                                End If
                                x += 1
                            Next
                        Next


                    End If
                    invoicedetails.DeactivateFilter()
                Next
                ' An empty list gives an array with upper bound -1, so a settle request with no
                ' totals is still well formed.
                Dim ordertotals1(ordertotals.Count - 1) As OrderAmount
                ordertotals.CopyTo(ordertotals1)
                settleholdsrequest.OrderTotals = ordertotals1


                Log4NetLog.Debug("SettleHolds")
                ' The response is not inspected here. Progress depends on a later GetBatchStatus
                ' call reporting SettleComplete.
                CollectCommissaryService.SettleHolds(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey, settleholdsrequest)


            ElseIf getbatchstatusresult.BatchStatus = CollectCommissaryWS.Statuses.SettleComplete Then
                'See if any orders were not ready pickup

                Dim sInvoices As New InvoiceList
                Dim fes As New FinancialEntityList

                sInvoices.DBFind(InvoiceList.DBFindEnum.ByPostingID, Me.PostingID, False)

                Try
                    ' Detail resets, invoice finalization, exports and the status change share one
                    ' database transaction, which is rolled back and rethrown on error.
                    Database.JoinTransaction()

                    For Each i As Invoice In sInvoices
                        'Custom handling of settleholdsfailures
                        'Look up affected financial entities & log this
                        'Reset affected invoice details
                        'Recreate invoice transactions
                        'Redo affected invoice details
                        Try
                            fes.DBFind(False, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, i.InvoiceID)
                            Log4NetLog.Debug("GetSettleHoldFailures")
                            ' The same failure list for this posting's batch is fetched once for
                            ' each invoice and matched against that invoice's details.
                            Dim failures As GetSettleHoldFailuresResponse = CollectCommissaryService.GetSettleHoldFailures(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey(), Globals.GlobalSettings.UserOptions.GetCreditCardCodeForPosting, Me.GuidRef)
                            If Not failures Is Nothing AndAlso failures.Code = Codes.Success Then
                                For Each failure As SettleFailures In failures.Failures
                                    Dim ilist As New InvoiceDetailList()
                                    ilist.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceID, i.InvoiceID)
                                    For Each invdet As InvoiceDetail In ilist
                                        Dim orderentity As FinancialEntity = fes.Find(invdet.OrderEntityID)
                                        ' A detail counts as failed when its order entity's GUID,
                                        ' web-order flag and remote entity all match the failure
                                        ' record. Its shipped quantity is then cleared, saved and
                                        ' logged.
                                        If Not orderentity Is Nothing AndAlso orderentity.GUIDRef = failure.ResidentGuid AndAlso invdet.IsWebOrder = failure.IsWebOrder AndAlso invdet.RemoteEntityID = failure.FundingEntityID Then
                                            'reset amt shipped
                                            invdet.ClearQuantityShipped()
                                            invdet.DBUpdate()
                                            EventLogEntry(Me.GetType, "Detail with ID of " & invdet.InvoiceDetailID & " was reset because of a Settle Hold Failure.", EventLogType.Information)
                                        End If
                                    Next
                                Next

                            Else
                                If failures Is Nothing Then
                                    EventLogEntry(Me.GetType, "Process Send Collect Purchases: SettleHoldsFailuresResponse is nothing on Posting with GUID " & Me.GuidRef.ToString, EventLogType.Error)
                                Else
                                    EventLogEntry(Me.GetType, "Process Send Collect Purchases: SettleHoldsFailuresResponse response of " & CInt(failures.Code) & " on Posting with GUID " & Me.GuidRef.ToString, EventLogType.Error)
                                End If

                            End If
                        Catch ex As Exception
                            ' Errors while handling settlement failures are logged and not
                            ' rethrown, so finalization of this invoice still goes ahead.
                            EventLogEntry(Me.GetType, "Process Send Collect Purchases: SettleHoldsFailuresResponse Failed on Posting " & Me.GuidRef.ToString & " Error : " & ex.ToString, EventLogType.Error)
                        End Try

                        'Finalize invoice for inventory & COGS

                        Dim tl As New TransactionList
                        tl.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, i.InvoiceID)
                        ' Each invoice must already have its invoice transaction. If it is
                        ' missing, the throw rolls back the whole step.
                        If tl.Count = 0 Then
                            Throw New Exception("Invoice transaction not found for invoice " & i.InvoiceID)
                        End If
                        Dim t As Transaction = tl.Item(0)
                        i.FinalizeInvoice(t)


                        'export all entries
                        If i.TotalAmount <> 0 Then
                            i.ExportOrderToWarehouse()
                        End If

                    Next

                    Status = Statuses.ReadyForLocalPost
                    DBUpdate(Nothing)
                    Database.CommitTransaction()
                Catch ex As Exception
                    Database.RollbackTransaction()
                    Throw
                End Try
            End If


        End If


    End Sub
    ''' <summary>
    ''' Posts local orders for each restriction of the posting day, then picks the final status.
    ''' When the SELROLOR interface is on, the balance check described below may return early with
    ''' no changes. The invoicing, status update and reopening of ordering run in one transaction.
    ''' An EmptyOrderPostingException for one restriction is logged and the loop continues.
    ''' </summary>
    Private Sub ProcessPostLocal(Database As clDatabase.Database, DatePosted As Date, OffsiteTestReference As String, OnsiteTestReference As String)

        Dim postingrestrictions As New RestrictionList
        postingrestrictions.dbfind(True, RestrictionList.DBFindEnum.ActivePostingRestrictionsByDayForFacility, DateStarted.DayOfWeek, Globals.GlobalSettings.CurrentFacility.FacilityID)

        If Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then
            Debug.WriteLine("Entering SELROLOR AutoPost Balance Check")
            ' If the last SELROLOR balance import is more than an hour old, a sync is run. For
            ' example, with an import at 09:00 and now 10:30, it syncs. If the timestamp is still
            ' more than an hour old afterwards, the method returns without posting, leaving the
            ' status at ReadyForLocalPost for the next call.
            If Globals.GlobalSettings.UserOptions.SELROLORLastBalanceImport.AddHours(1) < DateNow() AndAlso Globals.GlobalSettings.UserOptions.SELROLORTestingSkipSync = False Then
                Dim BalanceClass As New BratevioBiDirectionalIO
                BalanceClass.SynchronizeAccounts(BratevioBiDirectionalIO.BratevioSync.First)
            End If
            If Globals.GlobalSettings.UserOptions.SELROLORLastBalanceImport.AddHours(1) < DateNow() AndAlso Globals.GlobalSettings.UserOptions.SELROLORTestingSkipSync = False Then
                Return
            End If

        End If

        Dim requiresreceiptupload As Boolean
        Dim invoices As New InvoiceList

        Try
            Database.JoinTransaction()

            For Each postingrestriction As Restriction In postingrestrictions
                Dim postingitemsrestriction As Restriction = Nothing
                ' A restriction is also passed as the item restriction only when it is set to post
                ' only the items within it. Otherwise Nothing is passed.
                If postingrestriction.PostOnlyItemsWithin Then
                    postingitemsrestriction = postingrestriction
                End If

                Try
                    '********************************************************************************************************************************************************************************
                    'Orders
                    'Orders
                    'Orders

                    Dim dummy As Boolean = False
                    Dim dummy2 As Boolean = False


                    ' Invoice dates here come from Date.Now, not from the DatePosted argument, and
                    ' the database comes from global settings instead of the Database parameter.
                    libLockdown.FinancialEntity.InvoiceAllOrders(Globals.GlobalSettings.Database, "", False, Date.Now, Date.Now, True, True, True, dummy, dummy2, postingrestriction, postingitemsrestriction, Me.PostingID, OffsiteTestReference, OnsiteTestReference)
                    '********************************************************************************************************************************************************************************
                    'Orders
                    'Orders
                    'Orders

                Catch ex As EmptyOrderPostingException
                    EventLogEntry(Me.GetType, "Empty collect local post", EventLogType.Error)
                End Try
            Next

            'end posting
            invoices.DBFind(InvoiceList.DBFindEnum.ByPostingID, Me.PostingID, False)
            For Each postedinvoice As Invoice In invoices
                If postedinvoice.IsCollect Then
                    requiresreceiptupload = True
                    Exit For
                End If
            Next

            ' Moves on to receipt upload when the commissary service is on, unless the first
            ' restriction posts only items within and the skip-web option is set. Because AndAlso
            ' short-circuits, Item(0) is evaluated only when the service is enabled.
            If Globals.GlobalSettings.UserOptions.CollectCommissaryEnabled AndAlso Not (postingrestrictions.Item(0).PostOnlyItemsWithin AndAlso Globals.GlobalSettings.UserOptions.AutoPostOnlyItemsWithinSkipWeb) Then
                Status = Statuses.SendingCollectReceiptData
            Else
                Status = Statuses.Complete
                ' Under unit testing, the completion date is the given posting date instead of the
                ' current time.
                If Globals.GlobalSettings.Database.UnitTesting Then
                    DateComplete = DatePosted
                Else
                    DateComplete = DateNow()
                End If
            End If
            DBUpdate(Nothing)

            ' Ordering reopens inside the same transaction as the status change.
            BlockOrdering(False)

            ' The pending export is queued only when the posting finished here and detail export
            ' is enabled in the matching format.
            If Status = Statuses.Complete AndAlso Globals.GlobalSettings.UserOptions.PostingDetailExportEnabled Then
                If Globals.GlobalSettings.UserOptions.PostingExportFormat = PendingExport.ExportTypeEnum.SummitPostingExport Then
                    libLockdown.SummitResidentPostingExport.CreatePendingExport(Me.PostingID)
                End If

            End If
            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        End Try


    End Sub
    ''' <summary>
    ''' Uploads receipt data for this posting's collect invoices, along with the product list
    ''' exported as text lines. Only a Success response completes the posting. It then queues the
    ''' detail export, clears the error option, and marks any web preorders still unposted for this
    ''' posting as orphaned and posted. A null or failed response is logged and Status stays
    ''' SendingCollectReceiptData, so the next call uploads again.
    ''' </summary>
    Private Sub ProcessSendCollectReceiptData(DatePosted As Date)
        Dim CollectCommissaryService As ICollectCommissaryService = ServiceWrappers.GetCollectCommissaryService

        Dim Invoices As New InvoiceList
        Invoices.DBFind(InvoiceList.DBFindEnum.ByPostingID, Me.PostingID)
        ' Only invoices flagged IsCollect contribute receipt data.
        Invoices.ActivateFilter("IsCollect = 1", "", DataViewRowState.CurrentRows)

        ' Both arrays start empty with upper bound -1. If no collect invoice exists, the upload is
        ' still sent, with empty data.
        Dim receiptdata(-1) As ReceiptData
        Dim receiptdatalines(-1) As String

        If Invoices.Count > 0 Then
            Dim Details As New InvoiceDetailList
            Dim FinancialEntities As New FinancialEntityList
            For Each i As Invoice In Invoices
                ' Details and the financial entities with orders are loaded for each collect
                ' invoice.
                Details.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceID, i.InvoiceID)
                FinancialEntities.DBFind(False, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, i.InvoiceID)
            Next
            Dim al As New ArrayList

            For Each detail As InvoiceDetail In Details
                ' Web-order details are always sent, even with nothing shipped. Other details are
                ' sent only when QtyShipped is above 0. For example, a non-web detail with
                ' QtyShipped 0 is left out, while a web detail with QtyShipped 0 is sent with
                ' Quantity 0.
                If detail.IsWebOrder OrElse detail.QtyShipped > 0 Then
                    Dim rd As New ReceiptData
                    rd.OrderCode = detail.ProductOrderCode
                    rd.Quantity = detail.QtyShipped
                    rd.RemoteEntityID = detail.RemoteEntityID

                    Dim fe As FinancialEntity = FinancialEntities.Find(detail.OrderEntityID)
                    rd.ResidentGuid = fe.GUIDRef

                    rd.ResidentTaxes1 = detail.TaxAmount
                    rd.ResidentTaxes2 = detail.TaxAmount2
                    rd.ResidentTaxes3 = detail.TaxAmount3
                    rd.ResidentTaxes4 = detail.TaxAmount4

                    rd.SalePrice = detail.ResidentPrice
                    rd.IsWebOrder = detail.IsWebOrder
                    al.Add(rd)
                End If
            Next

            Dim tpio As New TFProductIO
            Dim MemStream As New IO.MemoryStream
            ' The product export uses the customer site of the first collect invoice.
            Dim entity As FinancialEntity = Globals.GlobalSettings.CustomerSites.Find(Invoices.Item(0).CustomerSiteID)
            tpio.ExportProductList(entity, TFProductIO.TFProductFileType.TFProducts, MemStream, False)
            ' The stream is rewound after writing, so the reader starts at the first byte of the
            ' exported text.
            MemStream.Seek(0, System.IO.SeekOrigin.Begin)
            Dim RS As New System.IO.StreamReader(MemStream)
            Dim all As String
            all = RS.ReadToEnd

            ReDim receiptdata(al.Count - 1)
            al.CopyTo(receiptdata)

            ' Splits the exported text into lines, then strips any carriage return or line feed
            ' characters left in each line.
            receiptdatalines = all.Split(vbCrLf)

            For xx As Integer = 0 To receiptdatalines.Length - 1
                receiptdatalines(xx) = receiptdatalines(xx).Replace(vbCr, "")
                receiptdatalines(xx) = receiptdatalines(xx).Replace(vbLf, "")
            Next

        End If

        'Run command
        Log4NetLog.Debug("UploadReceiptData")


        Dim e As UploadReceiptDataResponse = CollectCommissaryService.UploadReceiptData(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey, Globals.GlobalSettings.UserOptions.GetCreditCardCodeForPosting, Me.GuidRef, receiptdata, receiptdatalines)
        If e Is Nothing Then
            Log4NetLog.Debug("Result Is Nothing")
        Else
            Log4NetLog.Debug(String.Format("Result.Code = {0}", e.Code))
        End If
        If Not e Is Nothing AndAlso e.Code = Codes.Success Then
            'Complete Posting
            Status = Statuses.Complete
            ' The completion date is the given posting date.
            DateComplete = DatePosted
            DBUpdate(Nothing)

            If Globals.GlobalSettings.UserOptions.PostingDetailExportEnabled() Then
                If Globals.GlobalSettings.UserOptions.PostingExportFormat = PendingExport.ExportTypeEnum.SummitPostingExport Then
                    libLockdown.SummitResidentPostingExport.CreatePendingExport(Me.PostingID)
                End If
            End If
            Globals.GlobalSettings.UserOptions.CollectCommissaryPostingError() = String.Empty
            Dim preorders As New PreorderList
            ' Preorders for this posting that are still unposted web commissary orders are marked
            ' orphaned and posted, with one error log entry each.
            preorders.DBFind(True, PreorderList.DBFindEnum.UnpostedWebCommissaryForPosting, Globals.GlobalSettings.UserOptions.DefaultSaleEntityID(), Globals.GlobalSettings.UserOptions.IndigentSalesEntityID, Me.PostingID)
            For Each unpostedpreorder As Preorder In preorders
                'mark them as posted
                unpostedpreorder.IsOrphaned = True
                unpostedpreorder.IsPosted = True
                unpostedpreorder.DBUpdate()
                EventLogEntry(Me.GetType, "Family Web Pack Preorder with Line ID " & unpostedpreorder.LineID & " active after posting and was marked as Posted.", EventLogType.[Error])
            Next
        Else
            If e Is Nothing Then
                EventLogEntry(Me.GetType, "Upload receipt data result is nothing", EventLogType.Error)
            Else
                EventLogEntry(Me.GetType, "Upload receipt data result is " & e.Code.ToString("D") & " " & e.Code.ToString("G"), EventLogType.[Error])
            End If

        End If
    End Sub
#End Region


End Class
