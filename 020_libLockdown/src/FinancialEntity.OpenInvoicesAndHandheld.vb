' Finds or creates open invoices for a financial entity and posts orders onto them, for single
' handheld batches and for site-wide runs over bank accounts. GetOpenInvoice reuses a matching
' unfinalized invoice or creates one with its invoice transaction and, when needed, a completed
' posting. InvoiceHandheldOrders makes a posting, gets an invoice through GetOpenInvoice, then
' hands its transaction to Invoice.PostOrders. InvoiceAllOrders refreshes interface balances and
' product data, creates one shared posting, then runs offsite, onsite, indigent and credit passes
' through the Invoice overloads for every bank account found. Much of the configuration is read
' from GlobalSettings, and PostingRestrictionID is set there for the length of a run.
Imports System.Data.SqlClient
Imports System
Imports Xceed.Zip
Imports System.IO

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

    ''' <summary>
    ''' Shorter form that passes IsCollect False and PostingID 0. Because 0 is not -1, only invoices
    ''' whose PostingID is 0 can match. Because 0 &gt;= 0, a new invoice gets PostingID 0 rather
    ''' than a freshly created posting.
    ''' </summary>
    Public Function GetOpenInvoice( _
        ByVal Database As clDatabase.Database, _
        ByVal IsCredit As Boolean, _
        ByVal IsOnsite As Boolean, _
        ByVal IsIndigent As Boolean, _
        ByVal IsHandheld As Boolean, _
        ByVal GUIDReference As String, _
        ByRef refInvoiceTransaction As Transaction, _
        ByVal DateWritten As Date, _
        ByVal DatePosted As Date, _
        ByVal BankAccountID As Integer, _
        ByVal CustomerSiteID As Integer) As Invoice
        Return GetOpenInvoice(Database, IsCredit, IsOnsite, IsIndigent, IsHandheld, GUIDReference, refInvoiceTransaction, DateWritten, DatePosted, BankAccountID, CustomerSiteID, False, 0)
    End Function


    ''' <summary>
    ''' Passes IsVending False, so vending invoices are never matched or created through this
    ''' overload.
    ''' </summary>
    Public Function GetOpenInvoice( _
        ByVal Database As clDatabase.Database, _
        ByVal IsCredit As Boolean, _
        ByVal IsOnsite As Boolean, _
        ByVal IsIndigent As Boolean, _
        ByVal IsHandheld As Boolean, _
        ByVal GUIDReference As String, _
        ByRef refInvoiceTransaction As Transaction, _
        ByVal DateWritten As Date, _
        ByVal DatePosted As Date, _
        ByVal BankAccountID As Integer, _
        ByVal CustomerSiteID As Integer, _
        ByVal IsCollect As Boolean, _
        ByVal PostingID As Integer) As Invoice
        Return GetOpenInvoice(Database, IsCredit, IsOnsite, IsIndigent, IsHandheld, GUIDReference, refInvoiceTransaction, DateWritten, DatePosted, BankAccountID, CustomerSiteID, IsCollect, PostingID, False)
    End Function
    ''' <summary>
    ''' Returns the first unfinalized invoice for BankAccountID whose credit, onsite, indigent,
    ''' handheld, customer-site and vending flags all equal the arguments, creating one when none
    ''' matches. PostingID -1 acts as a wildcard when matching; for a new invoice it means a
    ''' completed posting is created here. IsCollect is set on a new invoice but plays no part in
    ''' matching. All work runs between JoinTransaction and CommitTransaction; on any exception the
    ''' transaction is rolled back and the exception rethrown unchanged. refInvoiceTransaction
    ''' receives the invoice's transaction, with conditions noted below.
    ''' </summary>
    Public Function GetOpenInvoice( _
    ByVal Database As clDatabase.Database, _
    ByVal IsCredit As Boolean, _
    ByVal IsOnsite As Boolean, _
    ByVal IsIndigent As Boolean, _
    ByVal IsHandheld As Boolean, _
    ByVal GUIDReference As String, _
    ByRef refInvoiceTransaction As Transaction, _
    ByVal DateWritten As Date, _
    ByVal DatePosted As Date, _
    ByVal BankAccountID As Integer, _
    ByVal CustomerSiteID As Integer, _
    ByVal IsCollect As Boolean, _
    ByVal PostingID As Integer, _
    ByVal IsVending As Boolean) As Invoice
        Dim Invoices As New InvoiceList
        Dim Invoice As Invoice
        Dim ExistingInvoice As Boolean = False
        Dim InvoiceTrans As Transaction
        Try
            Database.JoinTransaction()
            ' Only unfinalized invoices for this bank account are candidates; the flag checks
            ' below narrow them further.
            Invoices.DBFind(InvoiceList.DBFindEnum.AllNotFinalizedWithBankAccountID, BankAccountID)
            For Each Invoice In Invoices
                If Invoice.IsCredit = IsCredit And Invoice.IsOnsite = IsOnsite And Invoice.IsIndigent = IsIndigent And Invoice.IsHandheld = IsHandheld And Invoice.CustomerSiteID = CustomerSiteID _
                    And (Invoice.PostingID = PostingID Or PostingID = -1) AndAlso Invoice.IsVending = IsVending Then
                    ' Exit For leaves Invoice holding the matched row, which is what the method
                    ' returns.
                    ExistingInvoice = True
                    Exit For
                End If
            Next
            If Not ExistingInvoice Then
                ' The new invoice is created through the same list that was searched, with this
                ' entity as both owner and sale entity.
                Invoice = Invoices.NewInvoice(Me.EntityID)
                Invoice.SaleEntityID = Me.EntityID
                Invoice.IsCredit = IsCredit
                Invoice.IsOnsite = IsOnsite
                Invoice.IsIndigent = IsIndigent
                Invoice.IsHandheld = IsHandheld
                Invoice.BankAccountID = BankAccountID
                Invoice.CustomerSiteID = CustomerSiteID
                Invoice.IsCollect = IsCollect
                Invoice.IsVending = IsVending
                ' A caller-supplied posting (0 or above) is attached as is. With -1, a posting is
                ' created here, already marked Complete and dated DatePosted.
                If PostingID >= 0 Then
                    Invoice.PostingID = PostingID
                Else
                    Dim Posting As Posting
                    Posting = DirectCast(Posting.NewPosting(Nothing, System.Guid.NewGuid, GlobalSettings.CurrentFacility.FacilityID, DatePosted, _
                        Posting.Types.Standard), Posting)
                    Posting.Status = Posting.Statuses.Complete
                    Posting.DateComplete = DatePosted
                    Posting.DBUpdate()
                    Invoice.PostingID = Posting.PostingID
                    ' A pending Summit export is queued for the new posting only when detail
                    ' export is on and the export format is Summit.
                    If GlobalSettings.UserOptions.PostingDetailExportEnabled Then
                        If GlobalSettings.UserOptions.PostingExportFormat = PendingExport.ExportTypeEnum.SummitPostingExport Then
                            SummitResidentPostingExport.CreatePendingExport(Posting.PostingID)
                        End If
                    End If
                End If


                ' The invoice is inserted before the transaction is built, because the transaction
                ' needs its InvoiceID.
                Invoice.DBNew()


                InvoiceTrans = New Transaction
                InvoiceTrans.PrimaryEntityID = Me.EntityID
                InvoiceTrans.Type = libLockdown.Transaction.TransactionType.Invoice
                ' Both amounts are taken from the invoice just inserted, before any orders have
                ' been posted to it.
                InvoiceTrans.WriteAmount = Invoice.TotalAmount
                InvoiceTrans.ClrAmount = Invoice.TotalAmount
                InvoiceTrans.CommentOrig = Me.Comment
                InvoiceTrans.InvoiceID = Invoice.InvoiceID
                ' GUIDReference is copied only when it is non-empty; an empty string leaves the
                ' transaction's own value.
                If GUIDReference.Length > 0 Then InvoiceTrans.GUIDReference = GUIDReference
                InvoiceTrans.IsPosted = True
                InvoiceTrans.DateWritten = DateWritten
                InvoiceTrans.DatePosted = DatePosted
                InvoiceTrans.DBNew()
                InvoiceTrans.Post()

                ' The new transaction is handed back only if the caller passed a non-Nothing
                ' reference. Passing Nothing means the caller must look the transaction up by
                ' InvoiceID, as InvoiceHandheldOrders does.
                If refInvoiceTransaction IsNot Nothing Then
                    refInvoiceTransaction = InvoiceTrans
                End If
            Else
                ' For a reused invoice, the first transaction of type invoice for that InvoiceID
                ' is returned. If none is found, refInvoiceTransaction is left as the caller
                ' passed it.
                Dim t As New TransactionList
                t.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, Invoice.InvoiceID)
                If t.Count > 0 Then
                    refInvoiceTransaction = t.Item(0)
                End If
            End If
            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        End Try

        Return Invoice
    End Function

#Region "Handheld Functions"
    Public Sub InvoiceHandheldOrders( _
        ByVal Database As clDatabase.Database, _
        ByVal IsOnsite As Boolean, _
        ByVal BankAccount As Integer, _
        ByVal CustomerSiteID As Integer)
' Uses empty strings for both handheld GUID references.
InvoiceHandheldOrders(Database, IsOnsite, "", "", BankAccount, CustomerSiteID)
    End Sub

    ''' <summary>
    ''' Posts pending handheld orders for this entity onto a new or reused handheld invoice. A fresh
    ''' completed posting is created first and its ID is passed to GetOpenInvoice, so only an
    ''' invoice already tied to that posting could be reused. Everything runs inside one joined
    ''' transaction. Rollback happens, and the exception is rethrown, when the invoice transaction
    ''' is missing or voided, when no onsite customer is configured, when posting fails, or when
    ''' PostOrders reports nothing posted; that last case throws EmptyOrderPostingException.
    ''' </summary>
    Public Sub InvoiceHandheldOrders( _
        ByVal Database As clDatabase.Database, _
        ByVal IsOnsite As Boolean, _
        ByVal HHGUIDReference As String, _
        ByVal HHIndigentGUID As String, _
        ByVal BankAccount As Integer, _
        ByVal CustomerSiteID As Integer)
        Dim Invoices As New InvoiceList
        Dim Invoice As Invoice
        Dim InvoiceTransactions As New TransactionList
        Dim InvoiceTransaction As Transaction
        Dim PostingSuccessful As Boolean
        Dim PostingID As Long
        Try
            Database.JoinTransaction()
            Dim _PostingDate As Date
            Dim _TransDate As Date
            ' The transaction date and the posting date both come from DateNow() at this point, so
            ' every record in this batch shares them.
            _TransDate = DateNow()
            _PostingDate = DateNow()
            Dim Posting As Posting
            Dim NewPostingID As Integer
            Posting = DirectCast(Posting.NewPosting(Nothing, System.Guid.NewGuid, GlobalSettings.CurrentFacility.FacilityID, _PostingDate, _
                Posting.Types.Standard), Posting)
            Posting.Status = Posting.Statuses.Complete
            Posting.DateComplete = _PostingDate
            Posting.DBUpdate()
            NewPostingID = Posting.PostingID
            ' Same Summit pending-export rule that GetOpenInvoice uses when it creates a posting.
            If GlobalSettings.UserOptions.PostingDetailExportEnabled Then
                If GlobalSettings.UserOptions.PostingExportFormat = PendingExport.ExportTypeEnum.SummitPostingExport Then
                    SummitResidentPostingExport.CreatePendingExport(NewPostingID)
                End If
            End If
            ' The argument list is: not credit, handheld, not collect, with the new posting ID.
            ' Nothing is passed for the transaction reference, so the invoice transaction is
            ' fetched separately below.
            Invoice = Me.GetOpenInvoice(Database, False, IsOnsite, False, True, HHGUIDReference, Nothing, _TransDate, _PostingDate, BankAccount, CustomerSiteID, False, NewPostingID)
            ' Progress events raised by the invoice while PostOrders runs are forwarded to this
            ' entity's handlers and detached after it returns.
            AddHandler Invoice.MaximumChanged, AddressOf Me.MaximumChangedHandler
            AddHandler Invoice.ProgressUpdate, AddressOf Me.ProgressUpdateHandler
            InvoiceTransactions.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, Invoice.InvoiceID)
            If InvoiceTransactions.Count > 0 Then
                InvoiceTransaction = InvoiceTransactions.Item(0)
                ' Posting new orders onto an invoice whose transaction has been voided is refused.
                If InvoiceTransaction.IsVoided Then
                    Throw New Exception("Voided invoice transaction cannot handle new handheld transactions.")
                End If
            Else
                Throw New Exception("Missing invoice transaction")
            End If
            Dim CustomerSite As New FinancialEntityList
            Dim CustomerSiteFin As FinancialEntity
            If GlobalSettings.OnsiteCustomer Is Nothing Then
                Throw New Exception("Could not find onsite customer")
            End If
            ' The onsite customer's financial entity is reloaded by EntityID, and the first row is
            ' passed to PostOrders as the customer site.
            CustomerSite.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.OnsiteCustomer.EntityID)
            CustomerSiteFin = CustomerSite.Item(0)
            ' HHIndigentGUID is passed through to PostOrders. A False result means no orders were
            ' posted and turns into EmptyOrderPostingException, which rolls back the posting and
            ' invoice created above.
            PostingSuccessful = Invoice.PostOrders(InvoiceTransaction, False, HHIndigentGUID, CustomerSiteFin, Nothing, BankAccount, Nothing)
            RemoveHandler Invoice.MaximumChanged, AddressOf Me.MaximumChangedHandler
            RemoveHandler Invoice.ProgressUpdate, AddressOf Me.ProgressUpdateHandler
            If Not PostingSuccessful Then
                Throw New EmptyOrderPostingException
            End If
            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        End Try
        Invoice = Nothing
    End Sub

    ''' <summary>
    ''' Re-imports resident data from the generic template file so that interface balances are
    ''' refreshed. InvoiceAllOrders calls this before it posts anything.
    ''' </summary>
    Public Shared Sub UpdateInterfaceBalances()
        ' Balances refresh only for the generic LANDAVEL interface with one of the two commissary
        ' options on. A missing template file throws.
        If GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.TFGeneric Then
            If GlobalSettings.UserOptions.BRISANEXCanteenEnabled OrElse GlobalSettings.UserOptions.CytaToCommissaryEnabled Then
                Dim GenericResidentTemplateFile As FileInfo
                GenericResidentTemplateFile = New FileInfo(GlobalSettings.UserOptions.GenericLANDAVELTemplatePath)
                If Not GenericResidentTemplateFile.Exists Then
                    Throw New Exception("Could not update balances Generic LANDAVEL template file not found at " & GenericResidentTemplateFile.FullName)
                End If
                ' The file is opened for reading by path, and the Finally block closes it even
                ' when parsing or import throws.
                Dim fs As New FileStream(GenericResidentTemplateFile.FullName, FileMode.Open)
                Try
                Dim rt As New GenericImport.ResidentTemplateImporter
                ' GenericJMSWSLastImport is reset to a fixed early date before the template is
                ' parsed.
                GlobalSettings.UserOptions.GenericJMSWSLastImport = #1/1/1900#
                Dim ri As GenericImport.ResidentImport = rt.Parse(fs, False)
                ri.Import()
                Finally
                If fs IsNot Nothing Then
                    fs.Close()
                End If
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shorter form with PostingID 0, so a new shared posting is created. It passes empty offsite
    ''' and onsite test references, which makes the credit passes use the reference "C".
    ''' </summary>
    Public Shared Function InvoiceAllOrders( _
        ByVal Database As clDatabase.Database, _
        ByVal Comment As String, _
        ByVal IsCredit As Boolean, _
        ByVal DateWritten As Date, _
        ByVal DatePosted As Date, _
        ByVal Finalize As Boolean, _
        ByVal PostOffsite As Boolean, _
        ByVal PostOnsite As Boolean, _
        ByRef RemoteOrderPresent As Boolean, _
        ByRef OnsiteOrderPresent As Boolean, _
        ByVal PostingRestriction As Restriction, _
        ByVal PostOnlyItemsRestriction As Restriction) As Object
        Return InvoiceAllOrders(Database, Comment, IsCredit, DateWritten, DatePosted, Finalize, PostOffsite, PostOnsite, RemoteOrderPresent, OnsiteOrderPresent, PostingRestriction, PostOnlyItemsRestriction, 0, String.Empty, String.Empty)
    End Function


    ''' <summary>
    ''' Posts all unposted preorders, or all unposted credits when IsCredit is True, for every bank
    ''' account that has them. Offsite, indigent and onsite passes each go through Invoice and share
    ''' one posting. RemoteOrderPresent and OnsiteOrderPresent are set True by successful offsite
    ''' and onsite passes, and are never reset to False here. When no pass posts anything,
    ''' EmptyOrderPostingException is thrown. Other exceptions propagate, and in every case the
    ''' Finally block clears PostingRestrictionID.
    ''' </summary>
    Public Shared Function InvoiceAllOrders( _
    ByVal Database As clDatabase.Database, _
        ByVal Comment As String, _
        ByVal IsCredit As Boolean, _
        ByVal DateWritten As Date, _
        ByVal DatePosted As Date, _
        ByVal Finalize As Boolean, _
        ByVal PostOffsite As Boolean, _
        ByVal PostOnsite As Boolean, _
        ByRef RemoteOrderPresent As Boolean, _
        ByRef OnsiteOrderPresent As Boolean, _
        ByVal PostingRestriction As Restriction, _
        ByVal PostOnlyItemsRestriction As Restriction, _
        ByVal PostingID As Integer, _
        ByVal OffsiteTestReference As String, _
        ByVal OnsiteTestReference As String) As Object


        Dim CoreCreditsInvoiceID As Long

        Dim OffsiteIndTestReference As String = String.Empty
        Dim OnsiteIndTestReference As String = String.Empty

        Dim Funds As New FinancialEntityList
        Dim Fund As FinancialEntity
        Dim IndigentFund As FinancialEntity
        ' Indigent passes use the test reference with "I" appended. For example, "T1" becomes
        ' "T1I" for indigent and "T1C" for credit. An empty or Nothing reference leaves the
        ' indigent reference empty.
        If Not OffsiteTestReference Is Nothing Then
            If OffsiteTestReference.Length > 0 Then OffsiteIndTestReference = OffsiteTestReference & "I"
        End If

        If Not OnsiteTestReference Is Nothing Then
            If OnsiteTestReference.Length > 0 Then OnsiteIndTestReference = OnsiteTestReference & "I"
        End If
        Dim _PostingRestriction As Restriction
        ' Balances are refreshed before anything is posted. A missing template file throws here,
        ' before any posting is created.
        UpdateInterfaceBalances()
        ' When the caller supplies no restriction and scheduled order posting is on, the
        ' configured posting restriction is used; otherwise the caller's value, which may be
        ' Nothing, is used.
        If PostingRestriction Is Nothing AndAlso GlobalSettings.UserOptions.ScheduledOrderPosting Then
            _PostingRestriction = libLockdown.Restriction.GetPostingRestriction
        Else
            _PostingRestriction = PostingRestriction
        End If
        If PostOnlyItemsRestriction IsNot Nothing Then
            ' This global option carries the items restriction into the invoicing calls. It is
            ' cleared again when posting ends.
            GlobalSettings.UserOptions.PostingRestrictionID = PostOnlyItemsRestriction.RestrictionID
        End If

        Try
            ' The proxy settings and LastTransferDate are read here. Only the proxy values are
            ' used, when the WebServices client is built.
            Dim ProxyDomain As String = GlobalSettings.SiteOptions.ProxyDomain
            Dim ProxyServer As String = GlobalSettings.SiteOptions.ProxyServer
            Dim ProxyPort As String = GlobalSettings.SiteOptions.ProxyPort
            Dim ProxyUser As String = GlobalSettings.SiteOptions.ProxyUser
            Dim ProxyPassword As String = GlobalSettings.SiteOptions.ProxyPassword
            Dim LastTransferDate As Date = GlobalSettings.SiteOptions.LastTransferDate
            ' The product refresh runs only when ordering is not blocked, file transfer is on and
            ' this station is not a warehouse. The file transfer method is WebService or LOFTS,
            ' depending on WebserviceFileTransferEnabled.
            If Not GlobalSettings.UserOptions.BlockOrdering Then
                If GlobalSettings.UserOptions.FileTransferEnabled And Not GlobalSettings.UserOptions.IsWarehouse Then
                    Dim ws As New WebServices(CStr(GlobalSettings.UserOptions.EmailSiteCode), GlobalSettings.UserOptions.LockdownTransferEndpoint, GlobalSettings.UserOptions.LockdownTransferAccessToken, GlobalSettings.UserOptions.EmailSiteCode.ToString(), _
                        If(GlobalSettings.UserOptions.WebserviceFileTransferEnabled, WebServices.FileTransferMethodEnum.WebService, WebServices.FileTransferMethodEnum.LOFTS), _
                        GlobalSettings.UserOptions.CustomerSitePassword, GlobalSettings.UserOptions.WarehouseCode, GlobalSettings.UserOptions.WarehousePassword, GlobalSettings.UserOptions.WebServiceEndpoint, _
                        GlobalSettings.StationConfig.SiteFolder, ProxyServer, ProxyPort, ProxyUser, ProxyPassword, ProxyDomain)
                    ' Lists the files that are available for product download under the site code.
                    Dim Files As String() = ws.GetFiles(GlobalSettings.Site.Code, GlobalSettings.Site.Code, WebServices.FileTransferType.DownloadProducts)
                    Dim ProductFile As String = ""
                    Dim IsCashless As Boolean = False
                    For Each FileName As String In Files
                        ' The product file name depends on the export format: products.csv for the
                        ' TF and Canteen family, products.xls for XLS, customeritems.txt for
                        ' Cashless (which also selects the cashless importer), and menu.txt for
                        ' any other format. The csv and txt names are compared case-insensitively,
                        ' while products.xls and menu.txt must match case exactly. If several
                        ' names match, the last one wins.
                        If GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormat Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.Canteen Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatCalrevel Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV3 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV4 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.CyrelorZip Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV5 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV6 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV7 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV8 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV9 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV2 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV10 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV11 Or _
                            GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TFFormatV12 Then
                            If String.Compare(FileName, "products.csv", True) = 0 Then ProductFile = FileName
                        ElseIf GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.XLSFormat Then
                            If String.Compare(FileName, "products.xls", False) = 0 Then ProductFile = FileName
                        ElseIf GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.Cashless Then
                            If String.Compare(FileName, "customeritems.txt", True) = 0 Then
                                ProductFile = FileName
                                IsCashless = True
                            End If
                        Else
                            If String.Compare(FileName, "menu.txt", False) = 0 Then ProductFile = FileName
                        End If
                        ' Credit reasons are re-imported once for each downloaded file name. The
                        ' file is read from the site folder when there are fewer than two
                        ' facilities, and from the ACH import folder otherwise. A failure is
                        ' logged and the loop continues.
                        Try
                            Dim CreditReasonIO As New TFCreditReasonIO
                            If GlobalSettings.Facilities.Count < 2 Then
                                CreditReasonIO.FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "CreditReasons.csv")
                            Else
                                CreditReasonIO.FileName = Path.Combine(GlobalSettings.UserOptions.ACHImportFolder, "CreditReasons.csv")
                            End If
                            If File.Exists(CreditReasonIO.FileName) Then CreditReasonIO.Import()
                        Catch CreditEx As Exception
                            EventLogEntry(GetType(FinancialEntity), "Error trying to update Credit Reasons on Invoicing all orders. " & CreditEx.Message, EventLogType.Error)
                        End Try
                    Next
                    ' The chosen product file is imported from the site folder into the first
                    ' inventory location. Nothing is imported when no name matched.
                    If ProductFile.Length > 0 Then
                        Dim ProductIO As New TFProductIOBase
                        If Not IsCashless Then
                            ProductIO = New TFProductIO
                        Else
                            ProductIO = New CashlessProductImport
                        End If
                        ProductIO.FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, ProductFile)
                        ProductIO.Inventory = GlobalSettings.InventoryLocations.Item(0)
                        ProductIO.Import()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure in the product refresh is only logged, so posting goes ahead with the
            ' current product data.
            EventLogEntry(GetType(FinancialEntity), "Automatic product update on post failed: " & ex.ToString(), EventLogType.Error)
        End Try

        ' The default sale fund and the indigent sales fund are picked from the site funds. Each
        ' loop relies on Exit For to leave its variable holding the matching fund.
        For Each Fund In GlobalSettings.SiteFunds
            If Fund.EntityID = GlobalSettings.UserOptions.DefaultSaleEntityID Then
                Exit For
            End If
        Next

        For Each IndigentFund In GlobalSettings.SiteFunds
            If IndigentFund.EntityID = GlobalSettings.UserOptions.IndigentSalesEntityID Then
                Exit For
            End If
        Next
        Funds.DBFind(True, FinancialEntityList.DBFindEnum.ActiveOnsiteFunds)
        ' The shared not-processed list on Invoice is emptied so that it reflects only this run.
        libLockdown.Invoice._NotProcessed.Clear()
        Dim OrdersProcessed As Boolean = False
        Dim BankAccounts As New BankAccountList
        ' Only bank accounts that have unposted work of the requested kind are visited: preorders
        ' for a normal run, credits for a credit run.
        If Not IsCredit Then
            BankAccounts.DBFind(BankAccountList.DBFindEnum.WithUnpostedPreorders)
        Else
            BankAccounts.DBFind(BankAccountList.DBFindEnum.WithUnpostedCredits)
        End If
        ' PostingID 0 means the caller has no posting. One completed posting is created and
        ' committed in its own transaction, and every Invoice call below uses it.
        If PostingID = 0 Then

            Try
                Database.JoinTransaction()

                Dim Posting As Posting
                Posting = DirectCast(Posting.NewPosting(Nothing, System.Guid.NewGuid, GlobalSettings.CurrentFacility.FacilityID, DatePosted, _
               Posting.Types.Standard), Posting)
                Posting.Status = Posting.Statuses.Complete
                Posting.DateComplete = DatePosted
                Posting.DBUpdate()
                PostingID = Posting.PostingID
                If GlobalSettings.UserOptions.PostingDetailExportEnabled Then
                    If GlobalSettings.UserOptions.PostingExportFormat = PendingExport.ExportTypeEnum.SummitPostingExport Then
                        SummitResidentPostingExport.CreatePendingExport(PostingID)
                    End If
                End If
                Database.CommitTransaction()
            Catch ex As Exception
                Database.RollbackTransaction()
                Throw ex
            End Try
        End If


        Try
        ' Each pass is wrapped so that EmptyOrderPostingException only means "nothing to post for
        ' this pass" and is skipped. Any other exception ends the run.
        For Each BankAcct As BankAccount In BankAccounts


            ' With PostOnsiteOffsiteSeparate off, both the offsite block and the onsite block run
            ' whatever PostOffsite and PostOnsite say.
            If (Not GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate) OrElse PostOffsite Then
                If GlobalSettings.UserOptions.IndigentItemPurchases Then
                    Try
                        ' Offsite indigent pass: the indigent fund invoices with the default fund
                        ' as preorder entity, and the test reference serves as both comment and
                        ' GUID reference. Every call in this loop passes GlobalSettings.Database
                        ' and DateTime.Now for both dates.
                        CoreCreditsInvoiceID = IndigentFund.Invoice(GlobalSettings.Database, OffsiteIndTestReference, IsCredit, DateTime.Now, DateTime.Now, OffsiteIndTestReference, False, True, Fund.EntityID, True, _PostingRestriction, PostOnlyItemsRestriction, 0, BankAcct.BankAccountID, False, False, PostingID)
                        OrdersProcessed = True
                        RemoteOrderPresent = True
                    Catch nop As EmptyOrderPostingException
                    End Try


                End If
                Try
                    CoreCreditsInvoiceID = Fund.Invoice(GlobalSettings.Database, String.Empty, IsCredit, DateTime.Now, DateTime.Now, OffsiteTestReference, False, False, Fund.EntityID, True, _PostingRestriction, PostOnlyItemsRestriction, 0, BankAcct.BankAccountID, False, False, PostingID)
                    OrdersProcessed = True
                    RemoteOrderPresent = True
                Catch nop As EmptyOrderPostingException
                End Try

                Try
                    If IsCredit Then
                        ' Credit runs add a second offsite pass with the collect flag set and "C"
                        ' appended to the reference. For example, an empty reference becomes "C".
                        CoreCreditsInvoiceID = Fund.Invoice(GlobalSettings.Database, String.Empty, IsCredit, DateTime.Now, DateTime.Now, OffsiteTestReference & "C", False, False, Fund.EntityID, True, _PostingRestriction, PostOnlyItemsRestriction, 0, BankAcct.BankAccountID, False, True, PostingID)
                        OrdersProcessed = True
                        RemoteOrderPresent = True
                    End If
                Catch noc As EmptyOrderPostingException
                End Try
            End If
            If (Not GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate) OrElse PostOnsite Then
                ' An onsite indigent pass also needs onsite inventory enabled, which is checked
                ' inside.
                If GlobalSettings.UserOptions.IndigentItemPurchases AndAlso Not GlobalSettings.UserOptions.DisableOnsiteIndigentPosting Then
                    Try
                        If GlobalSettings.UserOptions.EnableOnsiteInventory Then
                            CoreCreditsInvoiceID = IndigentFund.Invoice(GlobalSettings.Database, OnsiteIndTestReference, IsCredit, DateTime.Now, DateTime.Now, OnsiteIndTestReference, True, True, Fund.EntityID, True, _PostingRestriction, PostOnlyItemsRestriction, 0, BankAcct.BankAccountID, False, False, PostingID)
                            OrdersProcessed = True
                            OnsiteOrderPresent = True
                        End If
                    Catch noi As EmptyOrderPostingException
                    End Try


                End If

                ' The default sale fund's row is added to the active onsite funds, so the onsite
                ' passes below also invoice it.
                Funds.ImportRow(Fund._Baserow)
                For Each OnsiteFund As FinancialEntity In Funds
                    Try
                        ' Onsite inventory-export pass: used only when onsite inventory and its
                        ' export are both enabled. It uses the configured export restriction
                        ' instead of PostOnlyItemsRestriction, and it is skipped when that
                        ' restriction ID is not found.
                        If GlobalSettings.UserOptions.EnableOnsiteInventory AndAlso GlobalSettings.UserOptions.OnsiteInvExportEnabled Then
                            Dim Restriction As Restriction = Nothing
                            Dim Restrictions As New RestrictionList
                            Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.OnsiteInvExportRestrictionID)
                            If Restrictions.Count > 0 Then
                                Restriction = Restrictions.Item(0)
                                CoreCreditsInvoiceID = OnsiteFund.Invoice(GlobalSettings.Database, String.Empty, IsCredit, DateTime.Now, DateTime.Now, OnsiteTestReference, True, False, Fund.EntityID, True, _PostingRestriction, Restriction, 0, BankAcct.BankAccountID, False, False, PostingID, False, True)
                                OrdersProcessed = True
                                OnsiteOrderPresent = True
                            End If
                        End If
                    Catch ex As EmptyOrderPostingException
                    End Try
                    If IsCredit Then
                        Try
                            If GlobalSettings.UserOptions.EnableOnsiteInventory AndAlso GlobalSettings.UserOptions.OnsiteInvExportEnabled Then
                                Dim Restriction As Restriction = Nothing
                                Dim Restrictions As New RestrictionList
                                Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.OnsiteInvExportRestrictionID)
                                If Restrictions.Count > 0 Then
                                    Restriction = Restrictions.Item(0)
                                    CoreCreditsInvoiceID = OnsiteFund.Invoice(GlobalSettings.Database, String.Empty, IsCredit, DateTime.Now, DateTime.Now, OnsiteTestReference & "C", True, False, Fund.EntityID, True, _PostingRestriction, Restriction, 0, BankAcct.BankAccountID, False, True, PostingID, False, True)
                                    OrdersProcessed = True
                                    OnsiteOrderPresent = True
                                End If
                            End If
                        Catch ex As EmptyOrderPostingException
                        End Try
                    End If
                    Try
                        ' Main onsite pass for each fund; it runs only when onsite inventory is
                        ' enabled.
                        If GlobalSettings.UserOptions.EnableOnsiteInventory Then
                            CoreCreditsInvoiceID = OnsiteFund.Invoice(GlobalSettings.Database, String.Empty, IsCredit, DateTime.Now, DateTime.Now, OnsiteTestReference, True, False, Fund.EntityID, True, _PostingRestriction, PostOnlyItemsRestriction, 0, BankAcct.BankAccountID, False, False, PostingID)
                            OrdersProcessed = True
                            OnsiteOrderPresent = True
                        End If
                    Catch nop As EmptyOrderPostingException
                    End Try

                    ' Onsite credit collect pass, with "C" appended to the onsite reference.
                    If IsCredit Then
                        Try
                            If GlobalSettings.UserOptions.EnableOnsiteInventory Then
                                CoreCreditsInvoiceID = OnsiteFund.Invoice(GlobalSettings.Database, String.Empty, IsCredit, DateTime.Now, DateTime.Now, OnsiteTestReference & "C", True, False, Fund.EntityID, True, _PostingRestriction, PostOnlyItemsRestriction, 0, BankAcct.BankAccountID, False, True, PostingID)
                                OrdersProcessed = True
                                OnsiteOrderPresent = True
                            End If
                        Catch noc As EmptyOrderPostingException
                        End Try
                    End If
                Next
            End If
        Next
        ' Thrown inside the outer Try, so the Finally block still resets PostingRestrictionID.
        If Not OrdersProcessed Then
            Throw New EmptyOrderPostingException
        End If


        Try
            ' A financial backup is exported only after offsite posting, and any failure in it is
            ' ignored.
            If PostOffsite AndAlso GlobalSettings.UserOptions.EnableFinancialBackup Then
                Dim FinBackupIO As New clFinancialBackupIO
                FinBackupIO.ExportEntities()
            End If
        Catch ex As Exception

        End Try

        Finally
            ' Clears the items restriction that was set at the start of the run, whether posting
            ' succeeded, found nothing or failed.
            GlobalSettings.UserOptions.PostingRestrictionID = 0
        End Try

    End Function


    ''' <summary>
    ''' Passes PostImmediately False.
    ''' </summary>
    Public Overloads Function Invoice( _
    ByVal Database As clDatabase.Database, _
    ByVal Comment As String, _
    ByVal IsCredit As Boolean, _
    ByVal DateWritten As Date, _
    ByVal DatePosted As Date, _
    ByVal GUIDReference As String, _
    ByVal IsOnsite As Boolean, _
    ByVal IsIndigent As Boolean, _
    ByVal PreorderEntityID As Integer, _
    ByVal Finalize As Boolean, _
    ByVal Restriction As Restriction, _
    ByVal PostItemsRestriction As Restriction, _
    ByVal SingleOrderResidentID As Long, _
    ByVal BankAccount As Integer) As Long

        Return Me.Invoice(Database, Comment, IsCredit, DateWritten, DatePosted, GUIDReference, IsOnsite, IsIndigent, PreorderEntityID, Finalize, Restriction, PostItemsRestriction, SingleOrderResidentID, BankAccount, False)
    End Function

    ''' <summary>
    ''' Passes isCollect False and PostingID 0 on to the overload that takes PostingID.
    ''' </summary>
    Public Overloads Function Invoice( _
    ByVal Database As clDatabase.Database, _
    ByVal Comment As String, _
    ByVal IsCredit As Boolean, _
    ByVal DateWritten As Date, _
    ByVal DatePosted As Date, _
    ByVal GUIDReference As String, _
    ByVal IsOnsite As Boolean, _
    ByVal IsIndigent As Boolean, _
    ByVal PreorderEntityID As Integer, _
    ByVal Finalize As Boolean, _
    ByVal Restriction As Restriction, _
    ByVal PostItemsRestriction As Restriction, _
    ByVal SingleOrderResidentID As Long, _
    ByVal BankAccount As Integer, _
    ByVal PostImmediately As Boolean) As Long

        Return Me.Invoice(Database, Comment, IsCredit, DateWritten, DatePosted, GUIDReference, IsOnsite, IsIndigent, PreorderEntityID, Finalize, Restriction, PostItemsRestriction, SingleOrderResidentID, BankAccount, PostImmediately, False, 0)
    End Function

    ''' <summary>
    ''' Forwards every argument, plus a final False, to the longer Invoice overload that does the
    ''' work.
    ''' </summary>
    Public Overloads Function Invoice( _
       ByVal Database As clDatabase.Database, _
       ByVal Comment As String, _
       ByVal IsCredit As Boolean, _
       ByVal DateWritten As Date, _
       ByVal DatePosted As Date, _
       ByVal GUIDReference As String, _
       ByVal IsOnsite As Boolean, _
       ByVal IsIndigent As Boolean, _
       ByVal PreorderEntityID As Integer, _
       ByVal Finalize As Boolean, _
       ByVal Restriction As Restriction, _
       ByVal PostItemsRestriction As Restriction, _
       ByVal SingleOrderResidentID As Long, _
       ByVal BankAccount As Integer, _
       ByVal PostImmediately As Boolean, _
       ByVal isCollect As Boolean, _
       ByVal PostingID As Integer) As Long

        Return Me.Invoice(Database, Comment, IsCredit, DateWritten, DatePosted, GUIDReference, IsOnsite, IsIndigent, PreorderEntityID, Finalize, Restriction, PostItemsRestriction, SingleOrderResidentID, BankAccount, PostImmediately, isCollect, PostingID, False)
    End Function

#End Region
End Class
