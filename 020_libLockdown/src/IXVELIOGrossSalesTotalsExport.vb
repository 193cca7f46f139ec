' Builds a quoted, comma-separated gross sales file from the caller-filled Orders list, limited to
' a configured set of facilities. ExportBatchFile walks the non-voided orders, loads each order's
' sale details and customer entities from the database, totals qualifying amounts per customer
' entity, and passes each positive total to AddExportLine. AddExportLine appends one line to
' _OrderDetails and counts it in _NumRecords. A header carrying that count and the grand total is
' placed ahead of the lines, and the inherited ExportFile is called only when at least one line
' exists.
Imports System.Text
Imports System.IO

Public Class IXVELIOGrossSalesTotalsExport
    Inherits TFFileFromString

    Private _RunDate As Date
    Private _ProductPricingList As New ProductPriceList
    Private _CustomerSites As New FinancialEntityList
    Private _customerDetails As New CustomerDetailList

    ''' <summary>
    ''' Detail lines are gathered first; the header is built afterwards because it needs the final
    ''' count and total, then both go into _FileContents, header first.
    ''' </summary>
    Private _OrderDetails As New StringBuilder
    Private _Header As New StringBuilder
    ''' <summary>
    ''' Fed by AddExportLine; it supplies the header count and decides whether ExportFile runs at
    ''' all.
    ''' </summary>
    Private _NumRecords As Integer = 0

    Public Orders As New TransactionList


    Public Property RunDate() As Date
        Get
            Return _RunDate
        End Get
        Set(ByVal Value As Date)
            _RunDate = Value
        End Set
    End Property

    Public Sub ExportBatchFile()
        ' The name is a fixed prefix plus today's month, day and four-digit year without
        ' separators. Any file already there is deleted first, so a rerun that finds no records
        ' leaves no file for the day.
        If File.Exists(
            (IO.Path.Combine(GlobalSettings.UserOptions.IXVELIOGrossSalesExportFolder(),
            "BKPUSCTG" & DateTime.Now.ToString("MMddyyyy")))) Then
            File.Delete(
                IO.Path.Combine(GlobalSettings.UserOptions.IXVELIOGrossSalesExportFolder(),
                "BKPUSCTG" & DateTime.Now.ToString("MMddyyyy")))
        End If


        _FileName = IO.Path.Combine(GlobalSettings.UserOptions.IXVELIOGrossSalesExportFolder, "BKPUSCTG" & DateTime.Now.ToString("MMddyyyy"))

        ' Loaded once so each entity's site and customer detail are found in memory inside the
        ' loop.
        _CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.All)
        _customerDetails.DBFind(CustomerDetailList.DBFindEnum.All)

        Orders.ActivateFilter("IsVoided = 0", "TransactionID ASC")


        Dim CustomerEntities As New CustomerEntityList
        Dim CustomerEntity As CustomerEntity
        Dim Details As New InventoryDetailList
        Dim Detail As InventoryDetail
        Dim Order As Transaction
        Dim aProductPrice As ProductPrice

        Dim Food, Supplement, Drug, Other As Integer
        Dim SuperTotal As Long
        Dim NonCantSubTotal As Long

        Dim Customers As New FinancialEntityList

        Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)

        Dim codes() As String = GlobalSettings.UserOptions.IXVELIOExportFacilities.Split(",")
        Dim exportFacilities(codes.Length - 1) As Integer

        Dim i As Integer

        ' An entry that fails Integer.Parse leaves its slot at 0, so "12,x,7" yields {12, 0, 7}.
        For i = 0 To codes.Length - 1
            Try
                exportFacilities(i) = Integer.Parse(codes(i))
            Catch ex As Exception
                'do nothing
            End Try
        Next

        Dim onlist As Boolean
        Dim index As Integer
        For Each Order In Orders
            onlist = False
            ' The order qualifies when its PrimaryEntityID equals any parsed facility code.
            For index = 0 To exportFacilities.Length - 1
                If exportFacilities(index) = Order.PrimaryEntityID Then
                    onlist = True
                End If
            Next

            If onlist = True Then

                If Order.WriteAmount > 0 Then
                    Details.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, Order.TransactionID)

                    ' Resident sale details are tried first; inventory sale details are used only
                    ' when that query returns nothing.
                    If Details.Count < 1 Then
                        Details.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, Order.TransactionID)
                    End If

                    CustomerEntities.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, Order.TransactionID)

                    Dim Customer As FinancialEntity
                    Dim CustomerSite As FinancialEntity
                    Dim CustomerDetail As CustomerDetail

                    Customer = Customers.Find(Order.PrimaryEntityID)
                    Details.GetResidentTotals("", Food, Supplement, Drug, Other, True)

                    For Each CustomerEntity In CustomerEntities
                        ' Restricts the details to this entity; DeactivateFilter after the entity
                        ' restores the full list for the next one.
                        Details.ActivateFilter("CustomerEntityID = " & CustomerEntity.CustomerEntityID)
                        NonCantSubTotal = 0
                        ' Each entity's price list comes from its site's customer detail, reached
                        ' through the first filtered detail's CustomerSiteID.
                        If Details.Count > 0 Then
                            CustomerSite = _CustomerSites.Find(Details(0).CustomerSiteID)
                            CustomerDetail = _customerDetails.Find(CustomerSite.EntityID)
                            _ProductPricingList.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, CustomerDetail.PriceListID)
                        End If

                        For Each Detail In Details

                            aProductPrice = _ProductPricingList.Find(ProductPriceList.FindEnum.ByProductID, Detail.ProductID)

                            ' Counts only lines whose product is not indigent on that price list
                            ' and whose trimmed order code has fewer than five characters. Each
                            ' amount goes into both the file total and this entity's subtotal.
                            If aProductPrice.IsIndigent = False AndAlso Detail.ProductOrderCode.Trim.Length < 5 Then
                                SuperTotal += Detail.ResidentTotalAmount
                                NonCantSubTotal += Detail.ResidentTotalAmount
                            End If
                        Next

                        If NonCantSubTotal > 0 Then
                            AddExportLine(Order, Customer, CustomerEntity, Detail, Food, Supplement, NonCantSubTotal, 0)
                        End If
                        Details.DeactivateFilter()
                    Next
                End If


            End If

        Next

        If _NumRecords > 0 Then
            ' For 3 records the count field reads "00003"; the formatted total is left-padded with
            ' zeros to 14 characters.
            _Header.Append("""KDOC Canteen Gross Sales"",""" & _NumRecords.ToString.PadLeft(5, "0"c) & """,""" & MoneyFormatShort(SuperTotal).PadLeft(14, "0"c) & """" & Environment.NewLine)
            _FileContents.Append(_Header.ToString)
            _FileContents.Append(_OrderDetails.ToString)

            ExportFile()
        End If
    End Sub

    ''' <summary>
    ''' Writes SSN, year, month, day, HHmm time, a four-digit entity number and ResidentSubTotal,
    ''' each quoted and comma-separated.
    ''' </summary>
    Private Sub AddExportLine(ByVal Order As Transaction, ByVal Customer As FinancialEntity, ByVal CustomerEntity As CustomerEntity, ByVal Detail As InventoryDetail, ByVal SubTotal As Integer, ByVal Taxes As Integer, ByVal ResidentSubTotal As Integer, ByVal ResidentTaxes As Integer)
        _OrderDetails.Append("""" & CustomerEntity.SSNString.Trim & """,")
        _OrderDetails.Append("""" & Detail.DateOrdered.ToString("yyyy") & """,")
        _OrderDetails.Append("""" & Detail.DateOrdered.ToString("MM") & """,")
        _OrderDetails.Append("""" & Detail.DateOrdered.ToString("dd") & """,")
        _OrderDetails.Append("""" & Detail.DateOrdered.ToString("HHmm") & """,")

        ' Longer IDs keep their last four digits (123456 gives "3456"); shorter ones are
        ' zero-padded (42 gives "0042").
        If CustomerEntity.CustomerEntityID.ToString.Length > 3 Then
            _OrderDetails.Append("""" & CustomerEntity.CustomerEntityID.ToString.Substring(CustomerEntity.CustomerEntityID.ToString.Length - 4, 4).Trim & """,")
        Else
            _OrderDetails.Append("""" & CustomerEntity.CustomerEntityID.ToString.PadLeft(4, "0"c).Trim & """,")
        End If

        _OrderDetails.Append("""" & MoneyFormatShort(ResidentSubTotal).PadLeft(8, "0"c) & """")
        _OrderDetails.Append(Environment.NewLine)

        _NumRecords += 1
    End Sub
End Class
