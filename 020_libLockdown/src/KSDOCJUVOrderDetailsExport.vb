' Writes a quoted, comma-separated file of canteen item rows and per-resident tax rows for
' unvoided, unexported customer invoices whose primary entity is listed in
' KSDOCJUVExportFacilities, then flags those invoices exported. ExportBatchFile loads the lookup
' lists and invoices, walks each matching invoice's customers and their detail rows, and appends
' rows to _OrderDetails through AddExportLine or an inline tax block. _NumRecords counts every
' row. The header, holding the row count and the grand total, is built after the walk and placed
' before the rows. The flags are saved only after the file is written, and neither happens when no
' row was produced.
Option Explicit On

Public Class KSDOCJUVOrderDetailsExport
    Inherits TFFileFromString

#Region " Member Variables "

    Private _RunDate As Date
    ''' <summary>
    ''' All financial entities, searched by the CustomerSiteID of a customer's first detail row to
    ''' find that site's customer detail.
    ''' </summary>
    Private _CustomerSites As FinancialEntityList = New FinancialEntityList
    ''' <summary>
    ''' All customer details, searched by site EntityID to reach the price list used for the
    ''' indigent check.
    ''' </summary>
    Private _customerDetails As CustomerDetailList = New CustomerDetailList
    ''' <summary>
    ''' Reloaded per customer, so each customer's rows are checked against their own site's price
    ''' list.
    ''' </summary>
    Private _ProductPricingList As ProductPriceList = New ProductPriceList
    ''' <summary>
    ''' Rows build up here and are copied after the header, since the header needs the final count
    ''' and total.
    ''' </summary>
    Private _OrderDetails As New Text.StringBuilder
    Private _Header As New Text.StringBuilder
    ''' <summary>
    ''' Counts both item and tax rows; it feeds the header and decides whether a file is written.
    ''' </summary>
    Private _NumRecords As Integer = 0
    Private _NumInmates As Integer = 0

    ''' <summary>
    ''' Its detail list holds the export flags set during the walk and saved at the end.
    ''' </summary>
    Public Orders As New TransactionList

#End Region

#Region " Properties "

    Public Property RunDate() As Date
        Get
            Return Me._RunDate
        End Get
        Set(ByVal Value As Date)
            Me._RunDate = Value
        End Set
    End Property

#End Region

#Region " Functions "

    Public Sub ExportBatchFile()
        ' The file name differs from the one IXVELIOOrderDetailsExport builds only by the _J
        ' suffix. Today's file is overwritten only when a new one is written, so a same-day
        ' rerun replaces it, and a rerun that finds nothing leaves the earlier file in place.
        Me._FileName = System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.KSDOCJUVOrderExportFolder(), "BKPUSCTD" & Date.Now.ToString("MMddyyyy") & "_J")


        Me._CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.All)
        Me._customerDetails.DBFind(CustomerDetailList.DBFindEnum.All)

        ' Only unexported customer invoices are read; voided ones are filtered out and the rest
        ' are sorted by TransactionID.
        orders.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesAllUnExported)
        orders.ActivateFilter("IsVoided = 0", "TransactionID ASC")

        ' Loads the detail records whose IsExported and ExportBatchDate fields are set during the
        ' walk.
        orders.LoadDetailList()

        Dim counter As Integer
        Dim counter2 As Integer
        Dim counter3 As Integer
        Dim counter4 As Integer
        Dim TotalSubTotal As Integer
        Dim TotalTax As Integer
        Dim TotalResidentSubTotal As Integer
        Dim TotalResidentTax As Integer
        Dim Customers As New CustomerEntityList
        Dim Customer As CustomerEntity
        Dim Details As New InventoryDetailList
        Dim Detail As InventoryDetail
        Dim CustomerSites As New FinancialEntityList
        Dim CustomerSite As FinancialEntity
        Dim FinentityIDs() As String
        Dim FinentityIDarray() As Integer
        Dim FinEntID As Integer
        Dim NumInmates As Integer
        Dim TotalDeductions As Long = 0
        Dim TotalRTaxes As Long = 0
        Dim GrandTotal As Long = 0
        Dim isCustFinEntID As Boolean
        Dim DetailSite As FinancialEntity
        Dim SiteDetail As CustomerDetail

        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)
        ' A comma-separated list of entity IDs, such as "7,15" giving {7, 15}.
        FinentityIDs = Globals.GlobalSettings.UserOptions.KSDOCJUVExportFacilities.Split(CChar(","))
        ReDim FinentityIDarray(FinentityIDs.Length - 1)
        For FinEntID = 0 To FinentityIDs.Length - 1
            ' An entry that does not parse is left as 0, and the run continues.
            Try
                FinentityIDarray(FinEntID) = Integer.Parse(FinentityIDs(FinEntID))
            Catch ex As Exception
            End Try
        Next

        For Each trans As Transaction In Orders
            isCustFinEntID = False
            ' The invoice matches only if its PrimaryEntityID equals one of the configured IDs.
            For counter4 = 0 To FinentityIDarray.Length - 1
                If FinentityIDarray(counter4) = trans.PrimaryEntityID Then
                    isCustFinEntID = True
                End If
            Next
            If isCustFinEntID Then
                ' An invoice without a positive amount writes nothing but is still flagged
                ' exported below.
                If trans.WriteAmount > 0 Then
                    'Get Inventory detail for this order...
                    Details.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, trans.TransactionID)
                    ' Inventory sale details are used only when there are no resident sale
                    ' details.
                    If Details.Count < 1 Then
                        Details.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, trans.TransactionID)
                    End If
                    Customers.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, trans.TransactionID)
                    CustomerSite = CustomerSites.Find(trans.PrimaryEntityID)

                    For Each Customer In Customers

                        ' Only TotalTax among these totals is used later, for the tax row and the
                        ' grand total.
                        Details.GetResidentTotals("CustomerEntityID = " & Customer.CustomerEntityID, TotalSubTotal, TotalTax, TotalResidentSubTotal, TotalResidentTax, True)

                        ' The filter must be deactivated at the end of each customer so the next
                        ' filter applies to all rows.
                        Details.ActivateFilter("CustomerEntityID = " & Customer.CustomerEntityID)
                        If Details.Count > 0 Then
                            ' The first row's site picks the price list for all of this customer's
                            ' rows.
                            DetailSite = Me._CustomerSites.Find(Details(0).CustomerSiteID)
                            SiteDetail = Me._customerDetails.Find(CInt(DetailSite.EntityID))
                            Me._ProductPricingList.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, SiteDetail.PriceListID)
                        End If
                        For Each Detail In Details
                            ' Written only when the product is not indigent, its trimmed order
                            ' code has fewer than five characters and the quantity is positive;
                            ' code "77" with quantity 1 passes, quantity 0 does not.
                            If (Not Me._ProductPricingList.Find(ProductPriceList.FindEnum.ByProductID, Detail.ProductID).IsIndigent AndAlso Detail.ProductOrderCode.Trim.Length < 5) And Detail.QtyOrdered > 0 Then
                                Me._NumInmates += 1
                                TotalDeductions += Detail.ResidentSubTotalAmount
                                Me.AddExportLine(trans, CustomerSite, Customer, Detail, Detail.ResidentSubTotalAmount, Detail.ResidentTaxAmount, Detail.ResidentSubTotalAmount, Detail.ResidentTaxAmount)
                            End If
                        Next
                        TotalRTaxes += TotalTax
                        ' Recomputed per customer, so after the last one it equals all written
                        ' subtotals plus all taxes; subtotals 900 and 400 with tax 65 give 1365.
                        GrandTotal = TotalRTaxes + TotalDeductions

                        ' The tax row reuses the date of the last detail the loop visited and a
                        ' fixed code and description.
                        If TotalTax > 0 Then
                            Me._OrderDetails.Append("""" & Customer.SSNString.Trim & """,")
                            Me._OrderDetails.Append("""" & Detail.DateOrdered.ToString("yyyy") & """,")
                            Me._OrderDetails.Append("""" & Detail.DateOrdered.ToString("MM") & """,")
                            Me._OrderDetails.Append("""" & Detail.DateOrdered.ToString("dd") & """,")
                            Me._OrderDetails.Append("""" & Detail.DateOrdered.ToString("HHmm") & """,")
                            ' The ID always takes four characters: 98765 becomes "8765" and 7
                            ' becomes "0007".
                            If Customer.CustomerEntityID.ToString.Length > 3 Then
                                Me._OrderDetails.Append("""" & Customer.CustomerEntityID.ToString.Substring((Customer.CustomerEntityID.ToString.Length) - 4, 4).Trim & """,")
                            Else
                                Me._OrderDetails.Append("""" & Customer.CustomerEntityID.ToString.PadLeft(4, "0"c).Trim & """,")
                            End If
                            Me._OrderDetails.Append(Chr(34) & "0000000000000000099999" & Chr(34) & ",")  'OrderCode
                            Me._OrderDetails.Append(Chr(34) & "RESIDENT TAXES" & Chr(34) & ",")          'Prod description
                            Me._OrderDetails.Append(Chr(34) & "001" & Chr(34) & ",")                    'Qty
                            ' Zero-padded to at least eight characters; longer amounts stay whole.
                            Me._OrderDetails.Append("""" & MoneyFormatShort(TotalTax).PadLeft(8, "0"c) & """")   'Alt tax amount
                            Me._OrderDetails.Append(Environment.NewLine)
                            Me._NumRecords += 1
                        End If
                        Details.DeactivateFilter()
                    Next
                End If

                ' Flagged even when no row was written; saved only by the DBUpdate after the file
                ' is exported.
                trans.Detail.IsExported = True
                ' Going through the short date string stores today's date with no time part.
                trans.Detail.ExportBatchDate = CDate(Date.Now.ToShortDateString)
            End If
        Next

        ' With no rows, nothing is written and nothing saved, so these invoices come back on the
        ' next run.
        If Me._NumRecords > 0 Then
            Me._Header.Append("""" & "LANVOFEN Canteen Detailed Items" & """,")
            ' The row count, including tax rows, is padded to ten digits.
            Me._Header.Append("""" & Me._NumRecords.ToString.PadLeft(10, "0"c) & """,")
            Me._Header.Append("""" & MoneyFormatShort(GrandTotal).PadLeft(14, "0"c) & """")
            Me._Header.Append(Environment.NewLine)

            Me._FileContents.Append(Me._Header.ToString)
            Me._FileContents.Append(Me._OrderDetails.ToString)

            ' A throw from ExportFile skips DBUpdate, leaving the invoices unexported.
            ExportFile(Nothing)
            Me.Orders.Details.DBUpdate()
        End If

    End Sub
#End Region

#Region " Private Functions "

    ''' <summary>
    ''' Appends one quoted item row: SSNString, order date split into year, month, day and HHmm, the
    ''' four-character customer ID, the 22-character order code, the description, the quantity and
    ''' the resident subtotal. It then increments _NumRecords.
    ''' </summary>
    Private Sub AddExportLine(ByVal Order As Transaction, ByVal Customer As FinancialEntity, ByVal CustomerEntity As CustomerEntity, ByVal Detail As InventoryDetail, ByVal SubTotal As Integer, ByVal Taxes As Integer, ByVal ResidentSubTotal As Integer, ByVal ResidentTaxes As Integer)
        Me._OrderDetails.Append(Chr(34) & CustomerEntity.SSNString.Trim & Chr(34) & Chr(44))
        Me._OrderDetails.Append(Chr(34) & Detail.DateOrdered.ToString("yyyy") & Chr(34) & Chr(44))
        Me._OrderDetails.Append(Chr(34) & Detail.DateOrdered.ToString("MM") & Chr(34) & Chr(44))
        Me._OrderDetails.Append(Chr(34) & Detail.DateOrdered.ToString("dd") & Chr(34) & Chr(44))
        Me._OrderDetails.Append(Chr(34) & Detail.DateOrdered.ToString("HHmm") & Chr(34) & Chr(44))
        If CustomerEntity.CustomerEntityID.ToString.Length > 3 Then
            Me._OrderDetails.Append(Chr(34) & CustomerEntity.CustomerEntityID.ToString.Substring((CustomerEntity.CustomerEntityID.ToString.Length) - 4, 4).Trim & Chr(34) & Chr(44))
        Else
            Me._OrderDetails.Append(Chr(34) & CustomerEntity.CustomerEntityID.ToString.PadLeft(4, Chr(48)).Trim & Chr(34) & Chr(44))
        End If
        Me._OrderDetails.Append(Chr(34) & GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, Detail.ProductID).OrderCode.ToString.PadLeft(22, Chr(48)) & Chr(34) & Chr(44))
        ' Quotes and commas are dropped, then the text is right-aligned in 20 characters, cut to
        ' 20 and trimmed, so only names over 20 characters lose anything.
        Me._OrderDetails.Append(Chr(34) & (GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, Detail.ProductID).ShortDescription.Replace(Chr(34), "").Replace(",", "").PadLeft(20).Substring(0, 20)).Trim & Chr(34) & Chr(44))
        Me._OrderDetails.Append(Chr(34) & Detail.QtyOrdered.ToString.PadLeft(3, Chr(48)) & Chr(34) & Chr(44))
        Me._OrderDetails.Append(Chr(34) & MoneyFormatShort(Detail.ResidentSubTotalAmount).PadLeft(8, Chr(48)) & Chr(34))
        Me._OrderDetails.Append(Environment.NewLine)
        Me._NumRecords += 1
    End Sub

#End Region

End Class
