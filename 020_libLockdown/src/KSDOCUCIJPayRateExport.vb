' Builds two quoted, comma-separated text exports from canteen transactions for the facilities
' listed in user options. One holds refunded (credit) item lines with per-date resident tax lines;
' the other holds one gross cash sales line per customer. Each ExportBatchFile call names a dated
' file in a configured folder and deletes any existing file of that name. It then loads lookups,
' walks the non-voided orders of the listed facilities and appends body lines to a StringBuilder
' through AddExportLine. Only when at least one line was written does it prefix a header with the
' record count and amount total and hand the text to the inherited ExportFile. The credit export
' traces each credited item back to its original sale through FindCreditOriginalEntity, and it
' marks the handled orders as exported in the database afterwards.
Imports System.IO
Imports System.IO.Compression
Imports libTablefileHelper
Imports clInterface

''' <summary>
''' The three overridable members supply the folder, name suffix and facility list, so a subclass
''' can reuse the whole credit export for another set of facilities.
''' </summary>
Public Class KSDOCJUVCreditDetailsExport
    Inherits TFFileFromString

    Private _RunDate As Date
    ''' <summary>
    ''' All financial entities, loaded once per run; each detail's CustomerSiteID is looked up here
    ''' to reach the site's price list.
    ''' </summary>
    Private _CustomerSites As New FinancialEntityList
    ''' <summary>
    ''' Customer details looked up by a site's EntityID; they give the PriceListID used to load
    ''' _ProductPricingList.
    ''' </summary>
    Private _customerDetails As New CustomerDetailList
    ''' <summary>
    ''' Reloaded for each customer that has details, so it holds the prices of that customer's site;
    ''' for a customer with no filtered details it still holds the previous customer's prices.
    ''' </summary>
    Private _ProductPricingList As New ProductPriceList
    ''' <summary>
    ''' Body lines. Together with _Header and the counters it is never cleared, so a second
    ''' ExportBatchFile call on the same instance would carry over earlier lines and counts.
    ''' </summary>
    Private _OrderDetails As New Text.StringBuilder
    Private _Header As New Text.StringBuilder
    ''' <summary>
    ''' Counts every body line, item lines and RESIDENT TAXES lines alike; it goes into the header
    ''' and decides whether any file is produced.
    ''' </summary>
    Private _NumRecords As Integer = 0
    Private _NumInmates As Integer = 0

    Public Property RunDate() As Date
        Get
            Return _RunDate
        End Get
        Set(ByVal value As Date)
            _RunDate = value
        End Set
    End Property

    ''' <summary>The folder, file name suffix and facility list of the juvenile credit export.</summary>
    Protected Overridable Function ExportFolder() As String
        Return GlobalSettings.UserOptions.KSDOCJUVCreditExportFolder("")
    End Function

    ''' <summary>
    ''' Appended after the MMddyyyy date, so the file name ends in _J with no extension.
    ''' </summary>
    Protected Overridable Function FileSuffix() As String
        Return "_J"
    End Function

    ''' <summary>
    ''' Read as a comma-separated list of facility IDs that an order's PrimaryEntityID must match.
    ''' </summary>
    Protected Overridable Function ExportFacilities() As String
        Return GlobalSettings.UserOptions.KSDOCJUVExportFacilities("")
    End Function

    Public Sub ExportBatchFile()
        'If system.io.file.exists of batchfile then delete it. Overwrite it
        If File.Exists(Path.Combine(ExportFolder(), "BKPUSRFC" & DateTime.Now.ToString("MMddyyyy") & FileSuffix())) Then
            File.Delete(Path.Combine(ExportFolder(), "BKPUSRFC" & DateTime.Now.ToString("MMddyyyy") & FileSuffix()))
        End If
        ' The file name is the folder plus BKPUSRFC, the current date as eight MMddyyyy digits and
        ' FileSuffix.
        _FileName = Path.Combine(ExportFolder(), "BKPUSRFC" & DateTime.Now.ToString("MMddyyyy") & FileSuffix())

        ''Retrieves the information from the database.

        ''Retrieve Resident Orders

        'Get Customer Site Details
        Dim FinancialEntityList As New FinancialEntityList
        _CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        _customerDetails.DBFind(CustomerDetailList.DBFindEnum.All, 0)

        Dim Orders As New TransactionList
        ' Only invoices not yet exported are read; voided ones are filtered out, the rest are
        ' sorted by TransactionID, and LoadDetailList brings in the Detail rows whose export flags
        ' are set below.
        Orders.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesAllUnExported, 0)
        Orders.ActivateFilter("IsVoided = 0", "TransactionID ASC", DataViewRowState.CurrentRows)
        Orders.LoadDetailList()

        Dim Order As Transaction
        Dim SubTotal, Taxes, IndigentSubTotal, IndigentTaxes As Integer
        Dim CustomerEntityList As New CustomerEntityList
        Dim CustomerEntity As CustomerEntity
        Dim InventoryDetailList As New InventoryDetailList
        Dim InventoryDetail As InventoryDetail
        Dim FinancialEntity As FinancialEntity
        Dim TotalAmount As Long = 0
        Dim TotalTaxes As Long = 0
        Dim TotalCanteenTaxes As Long = 0

        ' Customer-site entities, searched by each order's PrimaryEntityID for the FinancialEntity
        ' passed to AddExportLine.
        FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)
        ' An entry that does not parse is skipped by the empty Catch and stays 0 in FacilityList.
        ' Integer.Parse allows surrounding spaces, so "12, 15,x" gives 12, 15 and 0, and an empty
        ' setting gives a single 0.
        Dim FacilityListStrings() As String = ExportFacilities().Split(","c)
        Dim FacilityList(FacilityListStrings.Length - 1) As Integer
        For i As Integer = 0 To FacilityListStrings.Length - 1
            Try
                FacilityList(i) = Integer.Parse(FacilityListStrings(i))
            Catch ex As Exception

            End Try
        Next
        'Loops though orders to report on
        For Each Order In Orders
            ' A linear scan: the order is handled only when its PrimaryEntityID equals one of the
            ' listed IDs.
            Dim FoundFacility As Boolean = False
            'Check to make sure that we are pulling the correct facility.
            For j As Integer = 0 To FacilityList.Length - 1
                If FacilityList(j) = Order.PrimaryEntityID Then FoundFacility = True
            Next
            If FoundFacility = True Then
                If Order.WriteAmount < 0 Then 'Only export for credit transactions!  No taxes from sales
                    ' Resident sale details are tried first; if the credit has none, the inventory
                    ' sale details of the same transaction are used. The same list object is
                    ' refilled for each order.
                    InventoryDetailList.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, Order.TransactionID)
                    If InventoryDetailList.Count < 1 Then
                        InventoryDetailList.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, Order.TransactionID)
                    End If
                    'Load Inmate Information from the orders.  Same person might have multiple orders.
                    CustomerEntityList.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, Order.TransactionID)

                    FinancialEntity = FinancialEntityList.Find(Order.PrimaryEntityID)

                    'gets the inmate information from the customerEntityID
                    For Each CustomerEntity In CustomerEntityList
                        'Only report on inmates.  This routine does not understand orders for different facilties for different entities.
                        If CustomerEntity.SSNString.Trim.Length < 8 Then
                            _NumInmates += 1
                            ' Totals for this customer's details; only Taxes is used afterwards,
                            ' to decide whether tax lines are written and to add into the header
                            ' total.
                            InventoryDetailList.GetResidentTotals("CustomerEntityID = " & CustomerEntity.CustomerEntityID, SubTotal, Taxes, IndigentSubTotal, IndigentTaxes, True)
                            InventoryDetailList.ActivateFilter("CustomerEntityID = " & CustomerEntity.CustomerEntityID, "", DataViewRowState.CurrentRows)
                            ' The column is added only when missing, because adding a second
                            ' column with the same name to a DataTable throws.
                            If Not InventoryDetailList.BaseDataset.Tables(0).Columns.Contains("OrigTranID") Then
                                InventoryDetailList.BaseDataset.Tables(0).Columns.Add(New DataColumn("OrigTranID", GetType(Integer)))
                            End If
                            ' The first pass calls FindCreditOriginalEntity only for its
                            ' OrigTranID output and discards the date. Any failure there throws
                            ' out of ExportBatchFile, so no file is written and no order is
                            ' flagged.
                            For Each InventoryDetail In InventoryDetailList
                                Dim OrigCustomerEntity As CustomerEntity
                                Dim Dummy As Date = #1/1/1900#
                                Dim newOrigTranID As Integer
                                OrigCustomerEntity = FindCreditOriginalEntity(Order, InventoryDetail, CustomerEntity, Dummy, newOrigTranID)
                                InventoryDetail.DataRow("OrigTranID") = newOrigTranID
                            Next
                            ' Sorting by OrigTranID puts the items of one original sale next to
                            ' each other, which the date grouping in the second pass relies on.
                            InventoryDetailList.ActivateFilter("CustomerEntityID = " & CustomerEntity.CustomerEntityID, "OrigTranID ASC", DataViewRowState.CurrentRows)

                            ' The price list comes from the site of the first filtered detail, so
                            ' all of this customer's details are priced from one site.
                            If InventoryDetailList.Count > 0 Then
                                Dim Customer As FinancialEntity = _CustomerSites.Find(InventoryDetailList(0).CustomerSiteID)
                                Dim CustomerDetail As CustomerDetail = _customerDetails.Find(Customer.EntityID)
                                _ProductPricingList.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, CustomerDetail.PriceListID)
                            End If

                            ' RecCount = 1 means no item line has been written yet. A change of
                            ' original posted date between consecutive written items closes a
                            ' group, and ResidentTaxes sums the tax of the open group.
                            Dim PreviousDate As Date = #1/1/1900#
                            Dim RecCount As Integer = 1
                            Dim ResidentTaxes As Integer = 0
                            Dim ReturnCustomerEntity As CustomerEntity
                            Dim PreviousCustomerEntity As CustomerEntity
                            For Each InventoryDetail In InventoryDetailList
                                ' Only products whose trimmed order code is shorter than five
                                ' characters are exported; others affect neither the grouping nor
                                ' the totals.
                                If InventoryDetail.ProductOrderCode.Trim.Length < 5 Then
                                    Dim OrigDatePosted As Date = #1/1/1900#
                                    Dim OrigTranID As Integer
                                    ' Keeps the original-sale entity of the last handled item, so
                                    ' a closing tax line carries the entity of the group it ends
                                    ' rather than the one just found.
                                    PreviousCustomerEntity = ReturnCustomerEntity
                                    ReturnCustomerEntity = FindCreditOriginalEntity(Order, InventoryDetail, CustomerEntity, OrigDatePosted, OrigTranID)
                                    ' Credit subtotals are negative, so negating them makes
                                    ' TotalAmount a positive sum; subtotals of -250 and -100 add
                                    ' 350.
                                    TotalAmount += InventoryDetail.ResidentSubTotalAmount * -1
                                    Dim ProductPrice As ProductPrice = _ProductPricingList.Find(ProductPriceList.FindEnum.ByProductID, InventoryDetail.ProductID)
                                    ' An item joins the open group when it is the first item or
                                    ' has the same original date as the previous one. With dates
                                    ' A, A, B, the first two lines share a group and a tax line
                                    ' for A comes before the third.
                                    If OrigDatePosted = PreviousDate OrElse RecCount = 1 Then
                                        AddExportLine(Order, FinancialEntity, ReturnCustomerEntity, InventoryDetail, InventoryDetail.ResidentSubTotalAmount, InventoryDetail.ResidentTaxAmount, InventoryDetail.ResidentSubTotalAmount, InventoryDetail.ResidentTaxAmount, ProductPrice.IsIndigent, OrigDatePosted, CustomerEntity)
                                        ResidentTaxes += InventoryDetail.ResidentTaxAmount
                                        PreviousDate = OrigDatePosted
                                        RecCount += 1
                                    Else
                                        ' At a date change, a RESIDENT TAXES line for the closed
                                        ' group is written only when this customer's Taxes is
                                        ' non-zero; ResidentTaxes is reset either way.
                                        If Taxes <> 0 Then
                                            _OrderDetails.Append("""" & CustomerEntity.SSNString.Trim & """" & ",")
                                            _OrderDetails.Append("""" & PreviousDate.ToString("yyyy") & """" & ",")
                                            _OrderDetails.Append("""" & PreviousDate.ToString("MM") & """" & ",")
                                            _OrderDetails.Append("""" & PreviousDate.ToString("dd") & """" & ",")
                                            _OrderDetails.Append("""" & PreviousDate.ToString("HHmm") & """" & ",")
                                            ' The entity code is the last four digits of the ID,
                                            ' so 123456 gives 3456, or the ID zero-padded to four,
                                            ' so 42 gives 0042; AddExportLine uses the same rule.
                                            If PreviousCustomerEntity.CustomerEntityID.ToString.Length > 3 Then
                                                _OrderDetails.Append("""" & PreviousCustomerEntity.CustomerEntityID.ToString.Substring(PreviousCustomerEntity.CustomerEntityID.ToString.Length - 4, 4).Trim & """" & ",")
                                            Else
                                                _OrderDetails.Append("""" & PreviousCustomerEntity.CustomerEntityID.ToString.PadLeft(4, "0"c).Trim & """" & ",")
                                            End If
                                            ' Tax lines use a fixed 22-character product code, the
                                            ' description and a quantity of 001. The amount is the
                                            ' negated group tax, so a group tax of -18 is written
                                            ' from 18.
                                            _OrderDetails.Append("""" & "0000000000000000099999" & """" & ",")
                                            _OrderDetails.Append("""" & "RESIDENT TAXES" & """" & ",")
                                            _OrderDetails.Append("""" & "001" & """" & ",")
                                            _OrderDetails.Append("""" & MoneyFormatShort(ResidentTaxes * -1).PadLeft(8, "0"c) & """" & ",")
                                            _OrderDetails.Append("""" & "N" & """")
                                            _OrderDetails.Append(Environment.NewLine)
                                            _NumRecords += 1
                                        End If

                                        ResidentTaxes = 0
                                        AddExportLine(Order, FinancialEntity, ReturnCustomerEntity, InventoryDetail, InventoryDetail.ResidentSubTotalAmount, InventoryDetail.ResidentTaxAmount, InventoryDetail.ResidentSubTotalAmount, InventoryDetail.ResidentTaxAmount, ProductPrice.IsIndigent, OrigDatePosted, CustomerEntity)
                                        ResidentTaxes += InventoryDetail.ResidentTaxAmount
                                        PreviousDate = OrigDatePosted
                                        RecCount += 1
                                    End If
                                End If
                            Next
                            ' The last open group is closed the same way; RecCount > 1 means at
                            ' least one item line was written, and the entity is that of the last
                            ' item's original sale.
                            If Taxes <> 0 AndAlso RecCount > 1 Then
                                _OrderDetails.Append("""" & CustomerEntity.SSNString.Trim & """" & ",")
                                _OrderDetails.Append("""" & PreviousDate.ToString("yyyy") & """" & ",")
                                _OrderDetails.Append("""" & PreviousDate.ToString("MM") & """" & ",")
                                _OrderDetails.Append("""" & PreviousDate.ToString("dd") & """" & ",")
                                _OrderDetails.Append("""" & PreviousDate.ToString("HHmm") & """" & ",")
                                If ReturnCustomerEntity.CustomerEntityID.ToString.Length > 3 Then
                                    _OrderDetails.Append("""" & ReturnCustomerEntity.CustomerEntityID.ToString.Substring(ReturnCustomerEntity.CustomerEntityID.ToString.Length - 4, 4).Trim & """" & ",")
                                Else
                                    _OrderDetails.Append("""" & ReturnCustomerEntity.CustomerEntityID.ToString.PadLeft(4, "0"c).Trim & """" & ",")
                                End If
                                _OrderDetails.Append("""" & "0000000000000000099999" & """" & ",")
                                _OrderDetails.Append("""" & "RESIDENT TAXES" & """" & ",")
                                _OrderDetails.Append("""" & "001" & """" & ",")
                                _OrderDetails.Append("""" & MoneyFormatShort(ResidentTaxes * -1).PadLeft(8, "0"c) & """" & ",")
                                _OrderDetails.Append("""" & "N" & """")
                                _OrderDetails.Append(Environment.NewLine)
                                _NumRecords += 1
                            End If

                            ' Taxes is negated like the amounts. TotalCanteenTaxes is recomputed
                            ' after each customer, so at the end it equals all negated subtotals
                            ' plus all negated taxes.
                            TotalTaxes += Taxes * -1
                            TotalCanteenTaxes = TotalTaxes + TotalAmount
                            ' Clears the customer filter so the next customer's filter starts from
                            ' all of the order's details.
                            InventoryDetailList.DeactivateFilter()

                        End If
                    Next

                End If
                ' Every order of a listed facility is flagged, including non-credit orders that
                ' wrote no lines. The flags reach the database only through the DBUpdate below,
                ' which runs only when at least one line was written.
                Order.Detail.IsExported = True
                Order.Detail.ExportBatchDate = DateTime.Now.ToShortDateString
            End If
        Next

        ' The header holds a quoted title, the record count zero-padded to ten digits and the
        ' total padded to fourteen characters; it is built even when it is not used.
        _Header.Append("""LANVOFEN Refunded Canteen"",""" & _NumRecords.ToString.PadLeft(10, "0"c) & """,""" & MoneyFormatShort(TotalCanteenTaxes).PadLeft(14, "0"c) & """" & Environment.NewLine)

        If _NumRecords > 0 Then
            _FileContents.Append(_Header.ToString)
            _FileContents.Append(_OrderDetails.ToString)

            Dim ExportStream As Stream = Nothing
            ' DBUpdate runs after ExportFile, so if ExportFile throws, the orders stay unflagged
            ' in the database.
            Me.ExportFile(ExportStream)
            Orders.Details.DBUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Writes one quoted item line: the credit order customer's SSN, the original date as year,
    ''' month, day and HHmm, the original-sale entity's four-character code, order code,
    ''' description, quantity, negated subtotal and a flag. The caller passes
    ''' ProductPrice.IsIndigent as IsPropertyItem, so indigent products get E and others N.
    ''' </summary>
    Private Sub AddExportLine(ByVal Order As Transaction, ByVal Customer As FinancialEntity, ByVal CustomerEntity As CustomerEntity, ByVal Detail As InventoryDetail, ByVal SubTotal As Integer, ByVal Taxes As Integer, ByVal ResidentSubTotal As Integer, ByVal ResidentTaxes As Integer, ByVal IsPropertyItem As Boolean, ByVal OrigDatePosted As Date, ByVal OrderEntity As CustomerEntity)
        _OrderDetails.Append("""" & OrderEntity.SSNString.Trim & """" & ",")
        _OrderDetails.Append("""" & OrigDatePosted.ToString("yyyy") & """" & ",")
        _OrderDetails.Append("""" & OrigDatePosted.ToString("MM") & """" & ",")
        _OrderDetails.Append("""" & OrigDatePosted.ToString("dd") & """" & ",")
        _OrderDetails.Append("""" & OrigDatePosted.ToString("HHmm") & """" & ",")
        If CustomerEntity.CustomerEntityID.ToString.Length > 3 Then
            _OrderDetails.Append("""" & CustomerEntity.CustomerEntityID.ToString.Substring(CustomerEntity.CustomerEntityID.ToString.Length - 4, 4).Trim & """" & ",")
        Else
            _OrderDetails.Append("""" & CustomerEntity.CustomerEntityID.ToString.PadLeft(4, "0"c).Trim & """" & ",")
        End If
        ' The order code is zero-padded on the left to 22 characters; longer codes are kept whole.
        _OrderDetails.Append("""" & GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, Detail.ProductID).OrderCode.ToString.PadLeft(22, "0"c) & """" & ",")
        ' Quotes and commas are removed so the field cannot break the quoted comma layout.
        ' PadLeft(20) then Substring(0, 20) keeps the first 20 characters of a longer name, and
        ' Trim drops the padding of a shorter one, so "Candy Bar" stays "Candy Bar".
        _OrderDetails.Append("""" & GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, Detail.ProductID).ShortDescription.Replace("""", "").Replace(",", "").PadLeft(20).Substring(0, 20).Trim & """" & ",")
        ' Credited quantities are negative, so -2 is written as 002; values of 1000 or more keep
        ' all their digits.
        _OrderDetails.Append("""" & (Detail.QtyOrdered * -1).ToString.PadLeft(3, "0"c) & """" & ",")
        _OrderDetails.Append("""" & MoneyFormatShort(Detail.ResidentSubTotalAmount * -1).PadLeft(8, "0"c) & """" & ",")
        If IsPropertyItem Then
            _OrderDetails.Append("""" & "E" & """")
        Else
            _OrderDetails.Append("""" & "N" & """")
        End If
        _OrderDetails.Append(Environment.NewLine)
        _NumRecords += 1
    End Sub
    ''' <summary>
    ''' Finds the customer entity of the original sale a credited detail refers to. It returns,
    ''' through ByRef, the DateOrdered and TransactionID of that entity's first inventory detail.
    ''' Posted invoices are searched by the detail's CreditReference and the order's facility,
    ''' keeping those with a positive WriteAmount.
    ''' </summary>
    Private Function FindCreditOriginalEntity(Order As Transaction, Detail As InventoryDetail, OrderEntity As CustomerEntity, ByRef CreditDate As Date, ByRef OrigTranID As Integer) As CustomerEntity
        Dim TransactionList As New TransactionList
        Dim CreditEntity As CustomerEntity = Nothing
        Dim CustomerEntityList As New CustomerEntityList
        Dim CreditOrderList As New InventoryDetailList
        Try
            TransactionList.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesPostedByInvoiceIDAndPrimaryEntity, Detail.CreditReference, Order.PrimaryEntityID, 0)
            TransactionList.ActivateFilter("WriteAmount > 0", "", DataViewRowState.CurrentRows)
            ' Only an exact single match is used; with zero or several matches, no entities are
            ' loaded for the SSN search below.
            If TransactionList.Count > 0 AndAlso TransactionList.Count < 2 Then
                CustomerEntityList.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, TransactionList(0).TransactionID)
            Else

            End If
            ' The SSN is matched first as stored, then trimmed.
            CreditEntity = CustomerEntityList.Find(CustomerEntityList.FindEnum.BySSNString, OrderEntity.SSNString)

            If CreditEntity Is Nothing Then
                CreditEntity = CustomerEntityList.Find(CustomerEntityList.FindEnum.BySSNString, OrderEntity.SSNString.Trim)
            End If

            ' The first row of this entity's inventory details supplies the date and original
            ' transaction. If there are none, CreditDate falls back to the credit detail's own
            ' date and an exception is raised.
            CreditOrderList.DBFind(True, InventoryDetailList.DBFindEnum.ByCustomerEntityID, CreditEntity.CustomerEntityID)
            If CreditOrderList.Count > 0 Then
                CreditDate = CreditOrderList(0).DateOrdered
            Else
                CreditDate = Detail.DateOrdered
                Throw New Exception("No inventory details found for creditentity id#" & CreditEntity.CustomerEntityID)
            End If

            OrigTranID = CreditOrderList(0).TransactionID
        Catch ex As Exception
            ' Each failure is rethrown as a new exception whose message extends the original; the
            ' event log entry is written only when no entity was found.
            If CreditEntity Is Nothing Then
                EventLogEntry(Me.GetType(), "Credit entity is nothing for " & Detail.CreditReference & " and " & Order.PrimaryEntityID, EventLogType.Information)
            End If
            Throw New Exception(ex.Message & " was nothing inside the find original credit entity function.")
        End Try
        Return CreditEntity
    End Function
End Class

Public Class KSDOCJUVGrossSalesTotalsExport
    Inherits TFFileFromString

    Private _RunDate As Date
    Private _ProductPricingList As New ProductPriceList
    Private _CustomerSites As New FinancialEntityList
    Private _customerDetails As New CustomerDetailList
    Private _OrderDetails As New Text.StringBuilder
    Private _Header As New Text.StringBuilder
    Private _NumRecords As Integer = 0
    ''' <summary>
    ''' Orders is only filtered here and never loaded, so the caller must fill it before calling
    ''' ExportBatchFile.
    ''' </summary>
    Public Orders As New TransactionList

    Public Property RunDate() As Date
        Get
            Return _RunDate
        End Get
        Set(ByVal value As Date)
            _RunDate = value
        End Set
    End Property

    Public Sub ExportBatchFile()
        'If system.io.file.exists of batchfile then delete it. Overwrite it
        If File.Exists(Path.Combine(GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportFolder(""), "BKPUSCTG" & DateTime.Now.ToString("MMddyyyy") & "_J")) Then
            File.Delete(Path.Combine(GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportFolder(""), "BKPUSCTG" & DateTime.Now.ToString("MMddyyyy") & "_J"))
        End If
        ' The file name is the gross sales folder plus BKPUSCTG, the MMddyyyy date and a fixed _J
        ' suffix; an existing file of that name is deleted first.
        _FileName = Path.Combine(GlobalSettings.UserOptions.KSDOCJUVGrossSalesExportFolder(""), "BKPUSCTG" & DateTime.Now.ToString("MMddyyyy") & "_J")

        ''Retrieves the information from the database.

        ''Retrieve Resident Orders

        'Get Customer Site Details
        Dim FinancialEntityList As New FinancialEntityList
        _CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        _customerDetails.DBFind(CustomerDetailList.DBFindEnum.All, 0)

        Orders.ActivateFilter("IsVoided = 0", "TransactionID ASC", DataViewRowState.CurrentRows)

        Dim Order As Transaction
        Dim ResidentSubTotal, ResidentTaxes, IndigentSubTotalAmount, IndigentTaxAmount As Integer
        Dim CustomerEntityList As New CustomerEntityList
        Dim CustomerEntity As CustomerEntity
        Dim InventoryDetailList As New InventoryDetailList
        Dim InventoryDetail As InventoryDetail
        Dim FinancialEntity As FinancialEntity
        Dim TotalAmount As Long = 0

        FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)
        ' Facilities are parsed as in the credit export, from the same setting; unparseable
        ' entries stay 0.
        Dim FacilityListStrings() As String = GlobalSettings.UserOptions.KSDOCJUVExportFacilities("").Split(","c)
        Dim FacilityList(FacilityListStrings.Length - 1) As Integer
        For i As Integer = 0 To FacilityListStrings.Length - 1
            Try
                FacilityList(i) = Integer.Parse(FacilityListStrings(i))
            Catch ex As Exception

            End Try
        Next
        'Loops though orders to report on
        For Each Order In Orders
            Dim FoundFacility As Boolean = False
            'Check to make sure that we are pulling the correct facility.
            For j As Integer = 0 To FacilityList.Length - 1
                If FacilityList(j) = Order.PrimaryEntityID Then FoundFacility = True
            Next
            If FoundFacility = True Then
                If Order.WriteAmount > 0 Then 'Only export for positive order price.  Removes fully refunded orders.
                    ' Resident sale details are tried first, with inventory sale details of the
                    ' same transaction as a fallback.
                    InventoryDetailList.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, Order.TransactionID)
                    If InventoryDetailList.Count < 1 Then
                        InventoryDetailList.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, Order.TransactionID)
                    End If
                    'Load Inmate Information from the orders.  Same person might have multiple orders.
                    CustomerEntityList.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, Order.TransactionID)
                    FinancialEntity = FinancialEntityList.Find(Order.PrimaryEntityID)

                    ' These order-wide totals are passed to AddExportLine, but the amount it
                    ' writes is CashAmount.
                    InventoryDetailList.GetResidentTotals("", ResidentSubTotal, ResidentTaxes, IndigentSubTotalAmount, IndigentTaxAmount, True)

                    'gets the inmate information from the customerEntityID
                    For Each CustomerEntity In CustomerEntityList
                        ' One line per customer on the order, built from that customer's details
                        ' only.
                        InventoryDetailList.ActivateFilter("CustomerEntityID = " & CustomerEntity.CustomerEntityID, "", DataViewRowState.CurrentRows)
                        Dim CashAmount As Long = 0


                        If InventoryDetailList.Count > 0 Then
                            ' Prices come from the site of the first detail; a customer with no
                            ' details keeps the previous prices loaded but writes no line.
                            Dim Customer As FinancialEntity = _CustomerSites.Find(InventoryDetailList(0).CustomerSiteID)
                            Dim CustomerDetail As CustomerDetail = _customerDetails.Find(Customer.EntityID)
                            _ProductPricingList.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, CustomerDetail.PriceListID)
                        End If
                        For Each InventoryDetail In InventoryDetailList
                            Dim Price As ProductPrice = _ProductPricingList.Find(ProductPriceList.FindEnum.ByProductID, InventoryDetail.ProductID)
                            ' CashAmount sums ResidentTotalAmount of non-indigent items whose
                            ' order code is shorter than five characters. Items of 300 and 150
                            ' plus an indigent one of 200 give 450, and TotalAmount sums the same
                            ' values across customers.
                            If Price.IsIndigent = False Then
                                If InventoryDetail.ProductOrderCode.Trim.Length < 5 Then

                                    TotalAmount += InventoryDetail.ResidentTotalAmount
                                    CashAmount += InventoryDetail.ResidentTotalAmount
                                End If
                            End If
                        Next

                        If CashAmount > 0 Then
                            ' InventoryDetail still holds the last detail of the loop, so the
                            ' line's date is that detail's DateOrdered. CashAmount fills the
                            ' ResidentSubTotal slot, the only amount written, and must fit in an
                            ' Integer.
                            AddExportLine(Order, FinancialEntity, CustomerEntity, InventoryDetail, ResidentSubTotal, ResidentTaxes, CashAmount, 0)
                        End If
                        InventoryDetailList.DeactivateFilter()
                    Next
                End If
            End If
        Next

        ' The header holds the count padded to five digits and the total padded to fourteen
        ' characters; unlike the credit export, no orders are flagged as exported.
        If _NumRecords > 0 Then
            _Header.Append("""LANVOFEN Canteen Gross Sales"",""" & _NumRecords.ToString.PadLeft(5, "0"c) & """,""" & MoneyFormatShort(TotalAmount).PadLeft(14, "0"c) & """" & Environment.NewLine)
            _FileContents.Append(_Header.ToString)
            _FileContents.Append(_OrderDetails.ToString)
            Dim ExportStream As Stream = Nothing
            Me.ExportFile(ExportStream)
        End If
    End Sub

    ''' <summary>
    ''' Writes the SSN, Detail's DateOrdered as year, month, day and HHmm, the four-character entity
    ''' code and the ResidentSubTotal argument padded to eight characters.
    ''' </summary>
    Private Sub AddExportLine(ByVal Order As Transaction, ByVal Customer As FinancialEntity, ByVal CustomerEntity As CustomerEntity, ByVal Detail As InventoryDetail, ByVal SubTotal As Integer, ByVal Taxes As Integer, ByVal ResidentSubTotal As Integer, ByVal ResidentTaxes As Integer)
        _OrderDetails.Append("""" & CustomerEntity.SSNString.Trim & """" & ",")
        _OrderDetails.Append("""" & Detail.DateOrdered.ToString("yyyy") & """" & ",")
        _OrderDetails.Append("""" & Detail.DateOrdered.ToString("MM") & """" & ",")
        _OrderDetails.Append("""" & Detail.DateOrdered.ToString("dd") & """" & ",")
        _OrderDetails.Append("""" & Detail.DateOrdered.ToString("HHmm") & """" & ",")
        If CustomerEntity.CustomerEntityID.ToString.Length > 3 Then
            _OrderDetails.Append("""" & CustomerEntity.CustomerEntityID.ToString.Substring(CustomerEntity.CustomerEntityID.ToString.Length - 4, 4).Trim & """" & ",")
        Else
            _OrderDetails.Append("""" & CustomerEntity.CustomerEntityID.ToString.PadLeft(4, "0"c).Trim & """" & ",")
        End If

        _OrderDetails.Append("""" & MoneyFormatShort(ResidentSubTotal).PadLeft(8, "0"c) & """")
        _OrderDetails.Append(Environment.NewLine)
        _NumRecords += 1
    End Sub
End Class
