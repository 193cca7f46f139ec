' Posts a selling entity's unposted preorders or pending credits into sales invoices, one customer
' site at a time, and issues check disbursements from an entity's account. Invoice runs through
' every customer-site entity and gathers the preorders or credit invoice details that apply. It
' narrows them with DataView filter strings, then checks the user's posting rights. For each site
' with rows left, it joins the database transaction, creates a posting if none was passed, opens
' an invoice and hands it to PostOrders or PostCredits. All GetResidentPrices overloads funnel
' into one that fills and caches _Prices. CheckDisbursement validates rights, check number and
' funds before writing the check inside a transaction.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Security.Permissions
Imports System.Text
Imports clDatabase
Imports clDatabase.Database
Imports libLockdown.Transaction
Imports libLockdown.Posting

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

#Region "Properties"
#End Region

#Region "Methods"

    ''' <summary>
    ''' Same as the full overload, with OnsiteExport passed as False.
    ''' </summary>
    Public Overloads Function Invoice(ByVal Database As Database, ByVal Comment As String, ByVal IsCredit As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal IsOnsite As Boolean, ByVal IsIndigent As Boolean, ByVal PreorderEntityID As Integer, ByVal Finalize As Boolean, ByVal Restriction As Restriction, ByVal PostItemsRestriction As Restriction, ByVal SingleOrderResidentID As Long, ByVal BankAccount As Integer, ByVal PostImmediately As Boolean, ByVal isCollect As Boolean, ByVal PostingID As Integer, ByVal IsVendPost As Boolean) As Long
        Return Invoice(Database, Comment, IsCredit, DateWritten, DatePosted, GUIDReference, IsOnsite, IsIndigent, PreorderEntityID, Finalize, Restriction, PostItemsRestriction, SingleOrderResidentID, BankAccount, PostImmediately, isCollect, PostingID, IsVendPost, False)
    End Function

    ''' <summary>
    ''' Returns the TransactionID of the last customer site that actually posted. It throws
    ''' EmptyOrderPostingException when no site posted anything. The preorder source is chosen in
    ''' this order: SingleOrderResidentID if positive, then PreorderEntityID if positive, otherwise
    ''' this entity's own EntityID. Restriction limits which residents' orders are kept.
    ''' PostItemsRestriction chooses between the PostOnly and NoPostOnly preorder queries.
    ''' </summary>
    Public Overloads Function Invoice(ByVal Database As Database, ByVal Comment As String, ByVal IsCredit As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal IsOnsite As Boolean, ByVal IsIndigent As Boolean, ByVal PreorderEntityID As Integer, ByVal Finalize As Boolean, ByVal Restriction As Restriction, ByVal PostItemsRestriction As Restriction, ByVal SingleOrderResidentID As Long, ByVal BankAccount As Integer, ByVal PostImmediately As Boolean, ByVal isCollect As Boolean, ByVal PostingID As Integer, ByVal IsVendPost As Boolean, ByVal OnsiteExport As Boolean) As Long
        Dim SaleEntities As FinancialEntityList
        Dim SalesInvoice As Invoice

        ' CommentExt starts as Nothing, which concatenates as an empty string. For example, an
        ' onsite credit gives " ONSITE CREDIT", an offsite order gives "".
        Dim CommentExt As String
        ' Despite its name, this builder holds the DataView filter expression for PreOrders, not
        ' comment text. It is cleared at the end of every site.
        Dim CommentOrders As New StringBuilder
        If IsCredit Then CommentExt = " CREDIT"
        If IsOnsite Then CommentExt = " ONSITE" & CommentExt

        Dim TransactionID As Long
        ' Maps entity ID to that entity's indigent flag and is passed to PostOrders. It is filled
        ' only on the indigent order path and is never cleared between sites, so entries from
        ' earlier sites remain.
        Dim IndigentEntities As Dictionary(Of Long, Boolean)

        ' Becomes True once any site gets through posting with something posted; checked after the
        ' loop.
        Dim FoundOnse As Boolean

        Dim CustomerSites As New FinancialEntityList
        Dim OnsiteCustomer As FinancialEntity

        Dim CustomerSite As FinancialEntity

        IndigentEntities = New Dictionary(Of Long, Boolean)

        OnsiteCustomer = GlobalSettings.OnsiteCustomer

        ' Every entity in the CustomerSite group gets one pass of the loop below.
        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)

        Dim InvoiceDetails As New InvoiceDetailList
        Dim PreOrders As New PreorderList
        ' Checked = True means "skip this site". Each test below can set it, and it is reset at
        ' the end of every pass.
        Dim Checked As Boolean

        ' Credit details are loaded once for all sites. Each site later sees them through a
        ' CustomerSiteID filter instead of a new query.
        If IsCredit Then
            InvoiceDetails.DBFindUnpostedCredits(EntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""), IsVendPost)
        End If

        '****************************
        'Main CustomerSite loop
        '****************************
        For Each CustomerSite In CustomerSites
            Dim CustomerSiteDetail As CustomerDetail
            Dim ResidentsInActive As String

            ' The site's PriceListID feeds every SetDBFilterSettings call below, so preorders are
            ' queried per site under that price list.
            CustomerSiteDetail = GlobalSettings.CustomerSiteDetails.Find(CustomerSite.EntityID)

            ' SetDBFilterSettings receives this EntityID as its last argument only when
            ' IsOnsiteCommissaryFund is set, otherwise 0.
            If IsCredit = False Then
                'Get orders
                PreOrders.SetDBFilterSettings(IsOnsite, isCollect, IsIndigent, InventoryID, CustomerSiteDetail.PriceListID, IsVendPost, If(IsOnsiteCommissaryFund, EntityID, 0))

                ' A single-resident post loads only that resident's unposted preorders.
                ' ScanSortByGroup decides whether they come sorted by order priority. SaleEntities
                ' is then exactly that one resident.
                If SingleOrderResidentID > 0 Then
                    If GlobalSettings.UserOptions.ScanSortByGroup("") Then
                        PreOrders.DBFind(True, PreorderList.DBFindEnum.EntityUnpostedSortedByOrderPriorityIncludingWebCommissary, SingleOrderResidentID)
                    Else
                        PreOrders.DBFind(True, PreorderList.DBFindEnum.EntityUnpostedIncludingWebCommissary, SingleOrderResidentID)
                    End If

                    SaleEntities = New FinancialEntityList
                    SaleEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, SingleOrderResidentID)
                Else
                    ' With PreorderEntityID set, preorders are looked up under that entity instead
                    ' of this one.
                    If PreorderEntityID > 0 Then

                        ' Candidate preorders go into a separate list first. Only those whose
                        ' ordering resident matches the restriction are copied into PreOrders.
                        If Not Restriction Is Nothing Then
                            'Some type of restriction has been passed in.


                            Dim RestrictionResidents As New PreorderList
                            RestrictionResidents.SetDBFilterSettings(IsOnsite, isCollect, IsIndigent, InventoryID, CustomerSiteDetail.PriceListID, IsVendPost, If(IsOnsiteCommissaryFund, EntityID, 0))
                            SaleEntities = New FinancialEntityList

                            ' Without PostItemsRestriction the NoPostOnly query runs. With one,
                            ' the PostOnly query runs with its RestrictionID.
                            If PostItemsRestriction Is Nothing Then
                                RestrictionResidents.DBFindUnpostedPreordersNoPostOnly(PreorderEntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""))
                            Else
                                RestrictionResidents.DBFindUnpostedPreordersPostOnly(PreorderEntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""), PostItemsRestriction.RestrictionID)
                            End If


                            ' DBFindByRestriction takes a RestrictionList, so the single
                            ' restriction's row is wrapped in a one-item list.
                            Dim relavantRestrictions As New RestrictionList
                            relavantRestrictions.AddRow(Restriction.DataRow)

                            Dim restrictedEntities As New FinancialEntityList
                            restrictedEntities.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, 0, 0, relavantRestrictions, True, SearchParameterGroup.LogicalOperationEnum.AndOperation, True, True)

                            ' Each ordering resident is added to SaleEntities at most once, and
                            ' only if it passed the restriction. Every preorder of an admitted
                            ' resident is kept. Example: preorders from residents 5, 5 and 7,
                            ' where only 5 matches, give SaleEntities {5} and two PreOrders rows.
                            For Each pOrder As Preorder In RestrictionResidents
                                If SaleEntities.Find(pOrder.OrderEntityID) Is Nothing Then
                                    If Not restrictedEntities.Find(pOrder.OrderEntityID) Is Nothing Then
                                        SaleEntities.AddRow(restrictedEntities.Find(pOrder.OrderEntityID).DataRow)
                                    End If
                                End If
                                If SaleEntities.Find(pOrder.OrderEntityID) IsNot Nothing Then
                                    PreOrders.AddRow(pOrder.DataRow)
                                End If
                            Next

                            If PreOrders.Count < 0 Then
                                GoTo StopHere
                            End If
                        Else
                            If PostItemsRestriction Is Nothing Then
                                PreOrders.DBFindUnpostedPreordersNoPostOnly(PreorderEntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""))
                            Else
                                PreOrders.DBFindUnpostedPreordersPostOnly(PreorderEntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""), PostItemsRestriction.RestrictionID)
                            End If
                        End If
                    Else
                        ' With no PreorderEntityID, this entity's own ID keys the query. A
                        ' Restriction here gets its residents from GetEntitiesByRestriction rather
                        ' than a restriction search.
                        If Not Restriction Is Nothing Then

                            Dim InventoryCollectBuyers As New PreorderList
                            InventoryCollectBuyers.SetDBFilterSettings(IsOnsite, isCollect, IsIndigent, InventoryID, CustomerSiteDetail.PriceListID, IsVendPost, If(IsOnsiteCommissaryFund, EntityID, 0))

                            SaleEntities = New FinancialEntityList

                            SaleEntities = SaleEntities.GetEntitiesByRestriction(Restriction)
                            If PostItemsRestriction Is Nothing Then
                                InventoryCollectBuyers.DBFindUnpostedPreordersNoPostOnly(EntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""))
                            Else
                                InventoryCollectBuyers.DBFindUnpostedPreordersPostOnly(EntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""), PostItemsRestriction.RestrictionID)
                            End If
                            ' Keeps only the preorders whose ordering entity is among the
                            ' restricted residents.
                            For Each pOrder As Preorder In InventoryCollectBuyers
                                If SaleEntities.Find(pOrder.OrderEntityID) IsNot Nothing Then
                                    PreOrders.AddRow(pOrder.DataRow)
                                End If
                            Next
                            If PreOrders.Count < 0 Then
                                GoTo StopHere
                            End If
                        Else
                            ' On this plain path SaleEntities stays Nothing. The indigent branch
                            ' loads it later if needed, or it goes to PostOrders as Nothing.
                            If PostItemsRestriction Is Nothing Then
                                PreOrders.DBFindUnpostedPreordersNoPostOnly(EntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""))
                            Else
                                PreOrders.DBFindUnpostedPreordersPostOnly(EntityID, GlobalSettings.UserOptions.OnsiteCustomerID(""), PostItemsRestriction.RestrictionID)
                            End If
                        End If
                    End If
                End If
            End If
            '*************************************************************
            '**** Build the OrPart of the Customer Site Query
            '*************************************************************
            Try
                ' The onsite customer site also claims rows with CustomerSiteID = 0, so orders and
                ' credits without a site post under it. If GlobalSettings.OnsiteCustomer is not
                ' set, reading its EntityID throws, and that error is replaced by the message
                ' below.
                If (CustomerSite.EntityID = GlobalSettings.OnsiteCustomer.EntityID) Then
                    ResidentsInActive = " OR CustomerSiteID = 0"
                Else
                    ResidentsInActive = ""
                End If
            Catch ex As Exception
                Throw New Exception("The onsite customer has not been set.  Please have an Administrator set this in your Program Options.")
            End Try


            ' When the user lacks the matching posting right: with PostOnsiteOffsiteSeparate on, a
            ' SecurityException is thrown; otherwise the site is quietly skipped. For offsite
            ' credits, either of the two offsite credit rights turns the throw into a skip.
            ' Example: offsite non-collect credit, user lacks OffsiteCreditPost but has
            ' OffsiteWebCreditPosting, option on, so the site is skipped.
            If IsCredit Then
                If IsOnsite And Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteCreditPost) Then
                    If GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate("") Then
                        Throw New SecurityException
                    End If
                    Checked = True
                ElseIf Not IsOnsite AndAlso Not isCollect AndAlso Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditPost) Then
                    If GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate("") Then
                        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteWebCreditPosting) Then
                            Throw New SecurityException
                        Else
                            Checked = True
                        End If
                    Else
                        Checked = True
                    End If
                ElseIf (If(IsOnsite, False, isCollect)) And Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteWebCreditPosting) Then
                    If GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate("") Then
                        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditPost) Then
                            Throw New SecurityException
                        Else
                            Checked = True
                        End If
                    Else
                        Checked = True
                    End If
                End If
            Else
                ' Order posting has one right per mode. Lacking it throws under
                ' PostOnsiteOffsiteSeparate; otherwise the site is skipped.
                If IsOnsite And Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteOrderPost) Then
                    If GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate("") Then
                        Throw New SecurityException
                    End If
                    Checked = True
                ElseIf Not IsOnsite And Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteOrderPost) Then
                    If GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate("") Then
                        Throw New SecurityException
                    End If
                    Checked = True
                End If
            End If

            If IsCredit Then
                ' The per-site filter is only used here to see whether this site has any credit
                ' rows. It is removed again right after the count.
                InvoiceDetails.ActivateFilter("CustomerSiteID = " & CustomerSite.EntityID & ResidentsInActive, "", DataViewRowState.CurrentRows)
                If InvoiceDetails.Count < 1 Then
                    Checked = True
                End If
                InvoiceDetails.DeactivateFilter()
            Else
                ' Example: site 12 gives "(CustomerSiteID = 12)", while the onsite customer site 3
                ' gives "(CustomerSiteID = 3 OR CustomerSiteID = 0)".
                CommentOrders.Append("(CustomerSiteID = " & CustomerSite.EntityID & ResidentsInActive & ")")

                PreOrders.ActivateFilter(CommentOrders.ToString, "", DataViewRowState.CurrentRows)
                If PreOrders.Count < 1 Then
                    Checked = True
                End If
            End If

            ' Only non-collect order posts get this extra check. Collect orders keep just the site
            ' filter.
            If Not IsCredit Then
                If Not isCollect Then
                    If Not Checked AndAlso PreOrders.Count > 0 Then
                        If IsIndigent Then
                            ' On paths that never loaded SaleEntities, it is built from the
                            ' distinct ordering entities of the filtered preorders.
                            If SaleEntities Is Nothing Then
                                SaleEntities = New FinancialEntityList
                                SaleEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, PreOrders.BuildIDList(PreorderList.BuildListEnum.OrderEntityID))
                            End If

                            Dim NonIndigentBuilder As New StringBuilder
                            ' The -1 seed keeps the IN list valid when no entity qualifies.
                            ' Example: indigent residents 5 and 9 give "(-1, 5, 9)".
                            NonIndigentBuilder.Append("(-1")

                            For Each SaleEntity As FinancialEntity In SaleEntities
                                Dim EntityIsIndigent As Boolean = SaleEntity.IsIndigent
                                ' Inside this branch IsIndigent is True, so only entities whose
                                ' own IsIndigent is True are added to the IN list.
                                If (IsIndigent AndAlso EntityIsIndigent) OrElse (IsIndigent = False) Then
                                    NonIndigentBuilder.Append(", ")
                                    NonIndigentBuilder.Append(SaleEntity.EntityID)
                                End If
                                ' Every sale entity's flag is recorded, indigent or not, for
                                ' PostOrders.
                                IndigentEntities(SaleEntity.EntityID) = EntityIsIndigent
                            Next
                            NonIndigentBuilder.Append(")")

                            ' The site filter is replaced by a combined one, for example
                            ' "(CustomerSiteID = 12) AND OrderEntityID IN (-1, 5, 9)".
                            PreOrders.DeactivateFilter()

                            If CommentOrders.ToString <> String.Empty Then
                                CommentOrders.Append(" AND ")
                            End If
                            CommentOrders.Append("OrderEntityID IN " & NonIndigentBuilder.ToString)

                            PreOrders.ActivateFilter(CommentOrders.ToString, "", DataViewRowState.CurrentRows)

                            ' If no indigent resident's orders remain at this site, the site is
                            ' skipped.
                            If PreOrders.Count < 1 Then
                                Checked = True
                            End If
                        End If

                    Else
                        Checked = True
                    End If
                End If
            Else

                Dim pendingCreditEntities As New FinancialEntityList
                ' Credit posting proceeds only if at least one entity has pending credits.
                pendingCreditEntities.DBFind(True, FinancialEntityList.DBFindEnum.WithPendingCredits, 0)
                If pendingCreditEntities.Count > 0 Then
                    Dim excludeBuilder As New StringBuilder
                    Dim foundInvoiceProduct As Boolean
                    excludeBuilder.Append("(-1")

                    Dim inventoryLocation As FinancialEntity
                    inventoryLocation = GlobalSettings.InventoryLocations.Find(InventoryID)

                    Dim inventoryProducts As New InventoryProductList
                    ' Products of this entity's inventory location, used to compare each credited
                    ' product's onsite flag with the posting mode.
                    inventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, inventoryLocation.EntityID)

                    Dim invoices As New InvoiceList
                    ' Loads the parent invoices of all credit details so each detail's invoice
                    ' indigent flag can be checked.
                    invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceIDList, InvoiceDetails.BuildIDList(InvoiceDetailList.BuildListTypeEnum.InvoiceID))

                    ' A detail is excluded when any one of these holds. Onsite inventory is
                    ' enabled and its product's onsite flag differs from IsOnsite. Its parent
                    ' invoice is missing or has a different indigent flag. Its collect state does
                    ' not match: a collect post needs RemoteEntityID > 0, a non-collect post needs
                    ' RemoteEntityID = 0.
                    For Each invoiceDetail As InvoiceDetail In InvoiceDetails
                        foundInvoiceProduct = False

                        If GlobalSettings.UserOptions.EnableOnSiteInventory("") Then
                            Dim inventoryProduct As InventoryProduct
                            inventoryProduct = inventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, invoiceDetail.ProductID)

                            If Not inventoryProduct Is Nothing Then
                                If IsOnsite <> inventoryProduct.IsOnsiteItem Then
                                    foundInvoiceProduct = True
                                End If
                            End If
                        End If

                        Dim detailInvoice As Invoice
                        detailInvoice = invoices.Find(invoiceDetail.InvoiceID)

                        If detailInvoice Is Nothing OrElse (IsIndigent <> detailInvoice.IsIndigent) Then
                            foundInvoiceProduct = True
                        End If

                        ' Example: for a non-collect post, a detail with RemoteEntityID 8 is
                        ' excluded; for a collect post, one with 0 is excluded.
                        If (isCollect And invoiceDetail.RemoteEntityID = 0) OrElse (isCollect = False And invoiceDetail.RemoteEntityID > 0) Then
                            foundInvoiceProduct = True
                        End If

                        If foundInvoiceProduct Then
                            excludeBuilder.Append(",")
                            excludeBuilder.Append(invoiceDetail.InvoiceDetailID)
                        End If
                    Next

                    excludeBuilder.Append(")")

                    ' Example: "InvoiceDetailID NOT IN (-1,44,51)". This filter stays active while
                    ' PostCredits runs, so only the remaining details are offered to it.
                    InvoiceDetails.ActivateFilter("InvoiceDetailID NOT IN " & excludeBuilder.ToString, String.Empty, DataViewRowState.CurrentRows)

                    If InvoiceDetails.Count < 1 Then
                        Checked = True
                    End If
                Else
                    Checked = True
                End If
            End If

            ' Only sites that passed every test reach this posting step, inside a joined database
            ' transaction.
            If Not Checked Then
                Try
                    Dim FundAssignments As New InventoryProductFundAssignmentList
                    ' Loads all fund assignments into the global cache for the posting code to
                    ' read. The Finally block clears the cache whatever the outcome.
                    FundAssignments.DBFind(True, InventoryProductFundAssignmentList.DBFindEnum.All, 0, 0)
                    GlobalSettings.InventoryProductFundAssignmentCache = FundAssignments

                    Database.JoinTransaction()

                    ' When no PostingID is supplied, a completed Standard posting dated DatePosted
                    ' is created. Its ID is stored back into the ByVal parameter, so later sites
                    ' in the same call reuse it instead of creating another.
                    If PostingID = 0 Then
                        Dim PostingList As PostingList = Nothing
                        Dim NewPosting As Posting
                        NewPosting = CType(Posting.NewPosting(PostingList, System.Guid.NewGuid, GlobalSettings.CurrentFacility.FacilityID, DatePosted, Posting.Types.Standard), Posting)

                        NewPosting.Status = Posting.Statuses.Complete
                        NewPosting.DateComplete = DatePosted
                        NewPosting.DBUpdate()
                        PostingID = NewPosting.PostingID
                        ' A Summit pending export is queued only when posting detail export is
                        ' enabled and its format is Summit.
                        If GlobalSettings.UserOptions.PostingDetailExportEnabled("") Then
                            If GlobalSettings.UserOptions.PostingExportFormat("") = PendingExport.ExportTypeEnum.SummitPostingExport Then
                                SummitResidentPostingExport.CreatePendingExport(PostingID)
                            End If
                        End If
                    End If

                    Dim Trans As Transaction

                    Trans = New Transaction

                    ' Each site gets its own open invoice, keyed by the site's EntityID and the
                    ' current posting.
                    SalesInvoice = GetOpenInvoice(GlobalSettings.Database, IsCredit, IsOnsite, IsIndigent, False, GUIDReference, Trans, DateWritten, DatePosted, BankAccount, CustomerSite.EntityID, isCollect, PostingID, IsVendPost)

                    ' The invoice's progress, maximum and failure events are routed to this
                    ' entity's handlers while posting runs. They are detached afterwards.
                    AddHandler SalesInvoice.MaximumChanged, AddressOf MaximumChangedHandler
                    AddHandler SalesInvoice.ProgressUpdate, AddressOf ProgressUpdateHandler
                    AddHandler SalesInvoice.QBPostFailures, AddressOf QBPostFailuresHandler
                    SalesInvoice.SaleEntityID = EntityID
                    SalesInvoice.IsCredit = IsCredit
                    SalesInvoice.IsOnsite = IsOnsite
                    SalesInvoice.IsIndigent = IsIndigent
                    SalesInvoice.IsCollect = isCollect
                    SalesInvoice.IsVending = IsVendPost
                    ' The comment is built after DBNew, so the Reference it reads comes from the
                    ' stored invoice. Example: Name "Main", onsite credit, Reference "R1", Comment
                    ' " x" gives "Main ONSITE CREDIT SALES REF:R1 x".
                    SalesInvoice.DBNew()
                    SalesInvoice.Comment = Name & CommentExt & " SALES REF:" & SalesInvoice.Reference & Comment
                    SalesInvoice.DateFinalized = DatePosted
                    SalesInvoice.DBUpdate()

                    'If the invoice's bank account is locked as of the posting date,
                    'use the primary bank account of the default sale entity.

                    Dim SaleAccount As BankAccount
                    Dim BankAccounts2 As New BankAccountList


                    ' Only the local BankAccount passed to PostCredits or PostOrders changes;
                    ' SalesInvoice.BankAccountID is left as it was. Because BankAccount is a
                    ' parameter variable, a replacement also carries over to later sites.
                    BankAccounts2.DBFind(BankAccountList.DBFindEnum.ByID, SalesInvoice.BankAccountID)

                    If BankAccounts2.Count > 0 Then
                        SaleAccount = BankAccounts2(0)
                        ' Example: a DateFinalized of the 3rd with DateLocked on the 10th switches
                        ' to the default sale entity's primary account.
                        If SalesInvoice.DateFinalized < SaleAccount.DateLocked Then

                            Dim DefaultBankAccount As New FinancialEntityList
                            DefaultBankAccount.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DefaultSaleEntityID(""))

                            If DefaultBankAccount.Count > 0 Then
                                BankAccount = DefaultBankAccount(0).PrimaryBankAccountID
                            End If
                        End If
                    End If

                    PreOrders.DeactivateFilter()

                    SalesInvoice.OnsiteExport = OnsiteExport

                    Dim SitePosted As Boolean
                    If IsCredit Then
                        ' Both post methods report whether anything was posted. False marks the
                        ' site as skipped, but the transaction is still committed.
                        SitePosted = SalesInvoice.PostCredits(Trans, Finalize, BankAccount)
                    Else
                        SitePosted = SalesInvoice.PostOrders(Trans, Finalize, "", CustomerSite, SaleEntities, BankAccount, PostItemsRestriction, PostImmediately, Nothing, IndigentEntities)
                    End If

                    RemoveHandler SalesInvoice.MaximumChanged, AddressOf MaximumChangedHandler
                    RemoveHandler SalesInvoice.ProgressUpdate, AddressOf ProgressUpdateHandler
                    RemoveHandler SalesInvoice.QBPostFailures, AddressOf QBPostFailuresHandler

                    If Not SitePosted Then
                        Checked = True
                    End If

                    ' The transaction is committed even when nothing posted. TransactionID is
                    ' overwritten only by sites that did post.
                    Database.CommitTransaction()

                    If SitePosted Then TransactionID = Trans.TransactionID

                Catch ex As Exception
                    ' An empty site commits above, so any failure here rolls back and is rethrown.
                    Database.RollbackTransaction()
                    ' The exception propagates, which ends the site loop at this site.
                    TransactionID = 0
                    Throw
                Finally
                    ' Runs on success and on failure, so the shared cache never outlives this
                    ' site's posting.
                    GlobalSettings.InventoryProductFundAssignmentCache = Nothing
                End Try
            End If

            ' Checked is False only when this site went through posting and posted something,
            ' because an empty result marks the site as skipped above. Checked is then reset so the
            ' next site starts unskipped.
            If Checked = False Then FoundOnse = True
            ' Per-site state is reset so the next site starts unskipped. Its preorders, filter
            ' text and sale entities are rebuilt from scratch.
            Checked = False
            SalesInvoice = Nothing
            PreOrders.Clear()
            CommentOrders.Clear()
            SaleEntities = Nothing
        Next

        ' Thrown when every site was skipped, for example all lacking rows or all lacking
        ' permission without the separate option.
        If FoundOnse = False Then Throw New EmptyOrderPostingException

        Return TransactionID

' Reaching this label skips the empty-posting check and returns 0, the default Long.
StopHere:
    End Function

    ''' <summary>
    ''' Deposits the difference between Amount and the current primary balance, so the balance ends
    ''' at Amount. Example: balance 300 and Amount 1000 give a deposit of 700. Returns whatever
    ''' CashReceipt returns.
    ''' </summary>
    Public Function ResidentBalanceForward(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long) As Long
        Dim AccountBalance As Integer
        Dim DepositAmount As Long

        AccountBalance = GetPrimaryAccountBalance()

        DepositAmount = Amount - AccountBalance

        ' Recorded as an Import cash receipt, with no parent transaction.
        Return CashReceipt(Database, Nothing, DepositAmount, Comment, Transaction.AddTypeEnum.Import, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, False, Nothing, "", 0, Nothing, "", False, 0)

    End Function

    ' Gets the resident's prices.
    Public Function GetResidentPrices() As ProductPriceList
        ' Whenever _Prices is already set, the cached list comes back without checking the
        ' arguments. For example, a later call with a different indigent flag or site gets the
        ' first result.
        Dim ResidentIsIndigent As Boolean
        If _Prices Is Nothing Then
            ResidentIsIndigent = IsIndigent()
            Return GetResidentPrices(ResidentIsIndigent)
        End If
        Return _Prices
    End Function

    Public Function GetResidentPrices(ByVal IsIndigent As Boolean) As ProductPriceList
        If _Prices Is Nothing Then
            ' NoHistoryCheck and Resident are set here and set again by the full overload.
            Dim RestrictionCheck As New RestrictionCheck With {.NoHistoryCheck = True, .Resident = Me}
            Dim CustomerSite As FinancialEntity = Nothing
            Dim VendMachine As VendingMachine = Nothing
            Return GetResidentPrices(RestrictionCheck, IsIndigent, CustomerSite, VendMachine)
        End If
        Return _Prices
    End Function

    ''' <summary>
    ''' Same as the indigent overload, but the resident's own IsIndigent is computed and the
    ''' caller's CustomerSite is passed through by reference.
    ''' </summary>
    Public Function GetResidentPrices(ByRef CustomerSite As FinancialEntity)
        If _Prices Is Nothing Then
            Dim ResidentIsIndigent As Boolean
            ResidentIsIndigent = IsIndigent()
            Dim RestrictionCheck As New RestrictionCheck With {.NoHistoryCheck = True, .Resident = Me}
            Dim VendMachine As VendingMachine = Nothing
            Return GetResidentPrices(RestrictionCheck, ResidentIsIndigent, CustomerSite, VendMachine)
        End If
        Return _Prices
    End Function

    ' Gets the resident's prices.
    ' @param RestrictionCheck [in, out] The restriction check object.
    ' @param IsIndigent        true if the resident is classified as indigent.
    ' @param CustomerSite      [in, out] If non-null, the customer site.
    ' @param VendMachine       [in, out] If non-null, the vend machine.
    ' @returns The resident's prices.
    Public Function GetResidentPrices(ByRef RestrictionCheck As RestrictionCheck, ByVal IsIndigent As Boolean, ByRef CustomerSite As FinancialEntity, ByRef VendMachine As VendingMachine) As ProductPriceList
        ' Fills _Prices once per instance. A RestrictionCheck the caller supplies is modified in
        ' place. A Nothing argument is not replaced in the caller's variable, because the new
        ' object lives only in the local.
        If _Prices Is Nothing Then
            Dim NewRestrictionCheckLocal As RestrictionCheck
            ' Check if the restriction check object is null or not. If so, instatiate with a new
            ' restriction check object.
            If RestrictionCheck Is Nothing Then
                NewRestrictionCheckLocal = New RestrictionCheck()
            Else
                NewRestrictionCheckLocal = RestrictionCheck
            End If
            ' Tell the restriction check object that no history check is to be made. Set the
            ' reference to the resident.
            NewRestrictionCheckLocal.NoHistoryCheck = True
            NewRestrictionCheckLocal.Resident = Me
            ' Grab the resident's prices based on the restriction check, whether the resident is
            ' indigent or not, whether the resident is associated with a customer site or not, and
            ' whether the resident is attached to a vending machine or not.
            _Prices = NewRestrictionCheckLocal.RestrictionPrices(Me, IsIndigent, CustomerSite, VendMachine)
        End If
        Return _Prices
    End Function

    ''' <summary>
    ''' Defaults: no extra detail fields, not damaged, standard check type.
    ''' </summary>
    Public Function CheckDisbursement(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal PayTo As String, ByVal CheckNumber As Long, ByVal Amount As Long, ByVal Comment As String, ByVal bPrint As Boolean, ByVal IgnoreDebt As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean) As Long
        Return CheckDisbursement(Database, MainTransaction, PayTo, CheckNumber, Amount, Comment, bPrint, IgnoreDebt, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, BankAccountID, IgnoreNSF, False, "", "", "", "", "", "", "", "", False, Transaction.CheckTypes.StandardCheck)
    End Function
    ''' <summary>
    ''' Same defaults as above but with an explicit CheckType.
    ''' </summary>
    Public Function CheckDisbursement(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal PayTo As String, ByVal CheckNumber As Long, ByVal Amount As Long, ByVal Comment As String, ByVal bPrint As Boolean, ByVal IgnoreDebt As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean, ByVal CheckType As Transaction.CheckTypes) As Long
        Return CheckDisbursement(Database, MainTransaction, PayTo, CheckNumber, Amount, Comment, bPrint, IgnoreDebt, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, BankAccountID, IgnoreNSF, False, "", "", "", "", "", "", "", "", False, CheckType)
    End Function
    ''' <summary>
    ''' Forwards all detail fields with the standard check type.
    ''' </summary>
    Public Function CheckDisbursement(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal PayTo As String, ByVal CheckNumber As Long, ByVal Amount As Long, ByVal Comment As String, ByVal bPrint As Boolean, ByVal IgnoreDebt As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean, ByVal CreateTransactionDetail As Boolean, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal VendorID As String, ByVal SocSecNum As String, ByVal StateID As String, ByVal InstitutionName As String, ByVal bDamagedCheck As Boolean) As Long
        Return CheckDisbursement(Database, MainTransaction, PayTo, CheckNumber, Amount, Comment, bPrint, IgnoreDebt, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, BankAccountID, IgnoreNSF, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, SocSecNum, StateID, InstitutionName, bDamagedCheck, Transaction.CheckTypes.StandardCheck)
    End Function
    ''' <summary>
    ''' Returns the new check's TransactionID. The order is: argument checks, permission, factory
    ''' transaction, closed-resident check, check-number uniqueness and funds check, then the
    ''' database writes. Every failure before the Try discards Trans and throws without touching the
    ''' database.
    ''' </summary>
    Public Function CheckDisbursement(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal PayTo As String, ByVal CheckNumber As Long, ByVal Amount As Long, ByVal Comment As String, ByVal bPrint As Boolean, ByVal IgnoreDebt As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean, ByVal CreateTransactionDetail As Boolean, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal VendorID As String, ByVal SocSecNum As String, ByVal StateID As String, ByVal InstitutionName As String, ByVal bDamagedCheck As Boolean, ByVal CheckType As Transaction.CheckTypes) As Long
        Dim Trans As Transaction
        Dim NewID As Long

        Dim FundsAvailible As Boolean
        Dim AmountShort As Long
        Dim TransDetail As TransactionDetail
        Dim bReissue As Boolean

        ' A zero amount is accepted; only negative amounts and blank or whitespace payees are
        ' rejected.
        If Amount < 0 Then Throw New Exception("Check amounts cannot be less than zero.")
        If PayTo.Trim.Length < 1 Then Throw New Exception("Invalid Payable To on check.")

        ' A resident check that is part of a ResidentRelease needs the ReleaseChecks right; any
        ' other resident check needs Checks.
        If EntityGroup = EntityGroupEnum.Resident Then
            If Not MainTransaction Is Nothing AndAlso MainTransaction.Type = Transaction.TransactionType.ResidentRelease Then
                If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ReleaseChecks) = False Then Throw New SecurityException
            Else
                If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Checks) = False Then Throw New SecurityException
            End If
            'Check for booking ID requirements
            If GlobalSettings.UserOptions.DisplayBookingID("") AndAlso GlobalSettings.UserOptions.RequireBookingID("") AndAlso EntityGroup = EntityGroupEnum.Resident Then
                ' Residents whose BookingID is "NonResident" are exempt. Otherwise the ID must be
                ' numeric and non-zero; OrElse ensures the comparison with 0 only runs on numeric
                ' text. Example: "0" or "ABC" throws ZeroBookingIDException.
                If BookingID <> "NonResident" Then
                    If Not IsNumeric(BookingID) OrElse BookingID = 0 Then
                        Throw New ZeroBookingIDException(DisplayName)
                    End If
                    CreateTransactionDetail = True
                End If
            End If
        Else
            'Non-resident entity.  Throw exception if they don't have the right
            'to issue fund checks, or if the user cannot disburse from pre-bookings
            If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FundChecks) = False Then
                ' Without FundChecks, a non-resident can still be paid only when it is the
                ' pre-booking fund and the user has PreBookingDisburse.
                If Not (EntityID = GlobalSettings.UserOptions.PreBookingFundID("")) OrElse Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBookingDisburse) Then
                    Throw New SecurityException
                End If
            End If
        End If


        ' Trans comes from the factory and is handed back with TransactionFactoryDiscard on the
        ' closed-resident, duplicate-number, NSF, commit and rollback paths.
        Trans = GlobalSettings.TransactionFactory.NewTransaction()

        ' A positive ReissueNumber marks a reissue. That changes the check-number verification and
        ' keeps the last check number from advancing.
        If ReissueNumber > 0 Then
            bReissue = True
        Else
            bReissue = False
        End If

        If EntityGroup = EntityGroupEnum.Resident Then
            If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents("") = True Then
                If IsActive = False Then
                    ' A release in progress may still pay a closed resident.
                    If Transaction._ReleaseInProgress = False Then
                        GlobalSettings.TransactionFactoryDiscard(Trans)
                        Throw New Exception("The resident " & DisplayName & " is closed.  You must reopen their account to disburse this check.")
                    End If
                End If
            End If
        End If

        'Check to see if check number is Not already used

        If Transaction.VerifyCheckNumberForIssue(CheckNumber, 0, bReissue, BankAccountID) = False Then
            GlobalSettings.TransactionFactoryDiscard(Trans)
            Throw New Exception("Check #" & CheckNumber.ToString & " has already been written.  No duplicate checks are allowed.")
        End If

        ' The funds check is skipped when either the IgnoreNSF argument or this entity's
        ' IgnoreNSFCheckDisburse is set. The last argument tells SufficientFundsCheck whether this
        ' is part of a resident release.
        If Not IgnoreNSF AndAlso Not IgnoreNSFCheckDisburse Then

            If Not MainTransaction Is Nothing AndAlso MainTransaction.Type = Transaction.TransactionType.ResidentRelease Then
                FundsAvailible = SufficientFundsCheck(Amount, IgnoreDebt, ReissueNumber, BankAccountID, AmountShort, True)
            Else
                FundsAvailible = SufficientFundsCheck(Amount, IgnoreDebt, ReissueNumber, BankAccountID, AmountShort, False)
            End If
            'Check to see if user is disbursing to over/short
            If FundsAvailible = False And ReissueNumber < 1 And Not EntityID = GlobalSettings.UserOptions.OverShortEntityID("") Then
                GlobalSettings.TransactionFactoryDiscard(Trans)
                Throw New NSFException
            End If
        End If
        Try
            Database.JoinTransaction()

            If bDamagedCheck Then
                ' A damaged check moves the counter only when it is exactly the next number.
                ' Example: last 1000 and damaged 1001 sets 1001, while damaged 1005 leaves 1000.
                If GlobalSettings.UserOptions.CheckNumberLast(BankAccountID) + 1 = CheckNumber Then
                    GlobalSettings.UserOptions.SetLastCheckNumber(CheckNumber, BankAccountID)
                End If
            Else
                '
                ' A reissued check does not advance the last check number
                '
                If Not bReissue Then
                    GlobalSettings.UserOptions.SetLastCheckNumber(CheckNumber, BankAccountID)
                End If
            End If

            ' The write and cleared amounts both start at Amount.
            Trans.PrimaryEntityID = EntityID
            Trans.Type = Transaction.TransactionType.Check
            Trans.WriteAmount = Amount
            Trans.ClrAmount = Amount
            Trans.CommentOrig = Comment
            Trans.PayableTo = PayTo
            Trans.CheckNumber = CheckNumber
            Trans.IsPosted = True
            Trans.ReissueNumber = ReissueNumber
            Trans.OrigTransactionID = OrigTransactionID
            Trans.DateWritten = DateWritten
            Trans.DatePosted = DatePosted
            Trans.CheckType = CheckType
            Trans.BankAccountID = BankAccountID

            ' GUIDReference is stored only when it is non-empty.
            If GUIDReference.Length > 0 Then Trans.GUIDReference = GUIDReference
            If Not MainTransaction Is Nothing Then
                Trans.ParentTransactionID = MainTransaction.TransactionID
            End If

            ' DBNew assigns the TransactionID that the parent link, the detail row and NewID all
            ' depend on, so it must come before them.
            Trans.DBNew()

            Trans.Post(True)

            TransDetail = New TransactionDetail
            TransDetail.TransactionID = Trans.TransactionID
            TransDetail.VendorID = VendorID
            TransDetail.BusinessAddress = Address.Trim
            TransDetail.BusinessCity = City
            TransDetail.BusinessState = State
            TransDetail.BusinessZipCode = ZipCode
            TransDetail.StateID = StateID
            TransDetail.SocialSecurityNumber = SocSecNum
            TransDetail.InstitutionName = InstitutionName
            ' Residents carry their trimmed BookingID; NonResident residents and non-residents get
            ' 0.
            If EntityGroup = EntityGroupEnum.Resident AndAlso BookingID <> "NonResident" Then
                TransDetail.BookingID = BookingID.Trim
            Else
                TransDetail.BookingID = 0
            End If

            TransDetail.DBNew()

            ' Repeats the earlier skip conditions, so a loan is made only when funds were actually
            ' checked and found short on a resident's reissue.
            If Not IgnoreNSF And Not IgnoreNSFCheckDisburse And Not FundsAvailible And EntityGroup = EntityGroupEnum.Resident And ReissueNumber > 0 Then
                InsufficentFundLoan(Database, Trans, Trans.BankAccountID, AmountShort, Comment, DateWritten, DatePosted, "", ReissueNumber)
            End If

            ' NewID is taken before the factory transaction is discarded.
            NewID = Trans.TransactionID

            Database.CommitTransaction()

            GlobalSettings.TransactionFactoryDiscard(Trans)
        Catch ex As Exception
            Database.RollbackTransaction()
            GlobalSettings.TransactionFactoryDiscard(Trans)
            Throw
        End Try

        ' The BB&T positive-pay export runs after the commit. It covers all not-yet-exported
        ' checks, voids and reissues for the cash drawer's bank account, and an error there
        ' reaches the caller with the check already saved.
        If GlobalSettings.UserOptions.PositivePayFormat("") = TFFileIOBase.PositivePayFormats.BBandT2 Then
            Dim PositivePay As New PositivePayBBandT2
            Dim CheckList As New TransactionList
            CheckList.DBFind(True, TransactionList.DBFindEnum.AllChecksVoidsReissuesNotExported, GlobalSettings.CashDrawer.BankAccountID)
            If CheckList.Count > 0 Then
                PositivePay.Checks = CheckList
                PositivePay.Export()
            End If
        End If

        Return NewID

    End Function

    ''' <summary>
    ''' Shorter overload that treats the check as not part of a resident release.
    ''' </summary>
    Private Overloads Function SufficientFundsCheck(ByVal Amount As Long, ByVal IgnoreDebt As Boolean, ByVal ReissueNumber As Long, ByVal BankAccountID As Integer, ByRef AmountShort As Long) As Boolean
        Return SufficientFundsCheck(Amount, IgnoreDebt, ReissueNumber, BankAccountID, AmountShort, False)


    End Function

#End Region

End Class
