' Writes a purchase order as a semicolon-delimited text file and reads such files back. Type sets
' the direction: a site ordering from the main warehouse, or the main warehouse sending a receipt
' back to a customer site. Export builds a second instance and appends one line per inventory
' detail. It then inserts the header at the start of the buffer, so order lines must be added
' before the header. Import runs through the base class hooks: BeforeImport loads lookups,
' ProcessImportLine parses the header and then checks each line, and AfterImport posts a receipt;
' the events at the end report progress.
Imports System.Text

Public Class TFPurchaseOrderIO
	Inherits TFFileFromString

#Region " Properties "
	''' <summary>
	''' Defaults to the current time. The import header replaces it, and each parsed order line
	''' copies it, so the per-line date check really tests the header date.
	''' </summary>
	Private _DateFinalized As Date = Now

	Private _PurchaseOrderID As String
	Private _PurchaseOrderReference As String
	Private _FileVersion As Integer
	Public Property Inventory As FinancialEntity
	''' <summary>
	''' When true, a FromMainWarehouse import builds receipt details and posts them in AfterImport.
	''' When false, it only raises line events.
	''' </summary>
	Public POReceiptDirectImport As Boolean = True
	Private _Customer As FinancialEntity
	Private _CustomerDetail As CustomerDetail
	Private _InventoryDetails As InventoryDetailList
	''' <summary>
	''' Receipt details are collected line by line during a direct import and passed to
	''' PurchaseOrderReceipt afterwards.
	''' </summary>
	Private _RcptDetails As New InventoryDetailList
	Private _VendorProducts As New VendorProductList

	Private _Details As InventoryDetailList
	Private _Products As ProductList
	Private _ProductGroups As ProductGroupList
	Private _PriceList As PriceList
	Private _Prices As ProductPriceList

	Public Enum ExportType
		ToMainWarehouse
		FromMainWarehouse
	End Enum
	Public Property Type As ExportType
	Public Enum PurchaseOrderFormatEnum
		TFFormat = 1
	End Enum
	Public Property Format As PurchaseOrderFormatEnum

	''' <summary>
	''' Positions of the header fields, in the order AddTFHeader writes them.
	''' </summary>
	Private Enum TFOrderHeader
		VERSION
		SITECODE
		REFERENCE
		PURCHASEORDERID
		DATEFINALIZED
		TYPE
	End Enum
	''' <summary>
	''' Positions of the fields in each order line, in the order AddTFOrderLine writes them.
	''' </summary>
	Public Enum TFFormatEnum
		ID
		ITEMCODE
		QTYORDERED
		VALUE
	End Enum
#End Region

	''' <summary>
	''' Setting a customer also loads its first CustomerDetail, which supplies the site code, the
	''' bulk price list and the transfer settings used elsewhere. Assigning Nothing is ignored and
	''' keeps the previous customer. A customer with no details leaves _CustomerDetail empty and
	''' shows a critical message.
	''' </summary>
	Property ImportCustomer As FinancialEntity
		Get
			Return _Customer
		End Get
		Set(Value As FinancialEntity)
			If Value IsNot Nothing Then
				_Customer = Value
				Dim cd As New CustomerDetailList
				cd.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, _Customer.EntityID)
				If cd.Count > 0 Then
					_CustomerDetail = cd(0)
				Else
					_CustomerDetail = Nothing
					MsgBox("Missing customer details.  Edit this customer's information and save again.", MsgBoxStyle.Critical)
				End If
			End If
		End Set
	End Property

	''' <summary>
	''' Loads the purchase order and its lines, writes them through a fresh instance, then saves the
	''' file either directly or through the shared document folder. Nothing is written unless both
	''' the order and at least one line are found.
	''' </summary>
	Public Function ExportPurchaseOrder(PurchaseOrderID As Long, ByRef streamExport As System.IO.Stream)
		With Globals.GlobalSettings.Database

			Dim pos As New TransactionList
			Dim po As Transaction
			Dim line As InventoryDetail
			Dim lines As New InventoryDetailList

			_VendorProducts.DBFind(VendorProductList.DBFindEnum.All, 0)

			Try
				Dim d As New System.IO.DirectoryInfo(GlobalSettings.StationConfig.SiteFolder)
				' Deletes POrder text files in the site folder last written more than 30 days
				' before today. Any error here is swallowed, so the export still goes ahead.
				For Each inv As System.IO.FileInfo In d.GetFiles("POrder*.txt")
					If inv.LastWriteTime < Date.Today.Subtract(New TimeSpan(30, 0, 0, 0)) Then
						inv.Delete()
					End If
				Next
			Catch ex As Exception

			End Try

			pos.DBFind(True, TransactionList.DBFindEnum.TransactionByID, PurchaseOrderID)
			lines.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, PurchaseOrderID)

			If pos.Count > 0 And lines.Count > 0 Then
				po = pos(0)
				Dim exp As New TFPurchaseOrderIO
				' Orders go to the site folder as POrder<reference>.txt, and receipts go to the
				' customer's IO path as POReceipt<reference>.txt. The shared-document name uses
				' bracketed placeholders in place of the real folder.
				If _Type = ExportType.ToMainWarehouse Then
					exp.FileName = GlobalSettings.StationConfig.SiteFolder & "\POrder" & po.Reference & ".txt"
					exp.SharedDocumentFileName = "[SiteFolder]\POrder" & po.Reference & ".txt"
				ElseIf _Type = ExportType.FromMainWarehouse Then
					exp.FileName = _Customer.GetCustomerIOPath(True) & "\POReceipt" & po.Reference & ".txt"
					exp.SharedDocumentFileName = "[CustomerCreate]" & _Customer.EntityID & "\POReceipt" & po.Reference & ".txt"
				End If

				exp.Type = _Type
				exp.ImportCustomer = _Customer

				' Lines are added first and the header second; because AddTFHeader inserts at
				' position 0, the header still ends up on top.
				For Each line In lines
					exp.AddOrderLine(po, line, _VendorProducts)
				Next

				exp.AddHeader(po, Type)

				' The file is written directly when shared folders are allowed, or for receipts
				' when file transfer is off. Every other case goes through the shared document
				' folder below.
				If GlobalSettings.StationConfig.AllowSharedFolders OrElse (GlobalSettings.UserOptions.FileTransferEnabled("") = False AndAlso _Type = ExportType.FromMainWarehouse) Then
					exp.ExportFile(streamExport)
					If GlobalSettings.UserOptions.FileTransferEnabled("") = True Then
						' An order is transferred only when its vendor is the configured export
						' vendor. A receipt is sent to the customer's code using that customer's
						' own webservice and email settings.
						If Type = ExportType.ToMainWarehouse AndAlso GlobalSettings.UserOptions.POExportVendorID("") = po.PrimaryEntityID Then
							FileTransfer.SendFile(exp.FileName, GlobalSettings.Site.Code, GlobalSettings.UserOptions.WebserviceFileTransferEnabled(""), GlobalSettings.UserOptions.EmailSiteCode(""))
						ElseIf Type = ExportType.FromMainWarehouse Then
							FileTransfer.SendFile(exp.FileName, _CustomerDetail.Code, GlobalSettings.UserOptions.WebserviceFileTransferEnabled("") AndAlso _CustomerDetail.WebserviceFileTransfer, _CustomerDetail.WebPackEmailCode)
						End If
					End If
				Else
					'Use the SharedDocumentfolder

					Dim sendCode As String

					If GlobalSettings.UserOptions.FileTransferEnabled("") = True Then
						If Type = ExportType.ToMainWarehouse AndAlso GlobalSettings.UserOptions.POExportVendorID("") = po.PrimaryEntityID Then
							sendCode = GlobalSettings.Site.Code
						ElseIf Type = ExportType.FromMainWarehouse Then
							sendCode = _CustomerDetail.Code
						End If
					End If

					' sendCode stays empty when transfer is off or neither case matched, and an
					' empty code turns sending off.
					exp.ExportSharedFolder(streamExport, String.IsNullOrEmpty(sendCode) = False, sendCode, False)

				End If

			End If

		End With

	End Function

	Function AddHeader(ByRef PurchaseOrder As Transaction, Type As ExportType)
		AddTFHeader(PurchaseOrder, Type)
	End Function

	''' <summary>
	''' Builds the single header line. For example, site ABC, reference R1, id 55 and type 0 give
	''' "1;ABC;R1;55;&lt;date&gt;;0". Receipts carry the customer's code and the invoice id; orders
	''' carry this site's code and the transaction id.
	''' </summary>
	Function AddTFHeader(ByRef PurchaseOrder As Transaction, Type As ExportType)
		Dim s As Text.StringBuilder

		s = New Text.StringBuilder
		s.Append(StripSemiColon("1") & ";")
		If Type = ExportType.FromMainWarehouse Then
			s.Append(StripSemiColon(_CustomerDetail.Code) & ";")
		Else
			s.Append(StripSemiColon(GlobalSettings.Site.Code) & ";")
		End If
		s.Append(StripSemiColon(PurchaseOrder.Reference) & ";")


		If Type = ExportType.FromMainWarehouse Then
			s.Append(StripSemiColon(PurchaseOrder.InvoiceID) & ";")
		ElseIf Type = ExportType.ToMainWarehouse Then
			s.Append(StripSemiColon(PurchaseOrder.TransactionID) & ";")
		End If
		s.Append(StripSemiColon(PurchaseOrder.DatePosted) & ";")
		' The type is written as its enum number, 0 for ToMainWarehouse and 1 for
		' FromMainWarehouse, and the import reads it back into Type.
		s.Append(StripSemiColon(CInt(Type)) & vbNewLine)

		_FileContents.Insert(0, s.ToString)
	End Function

	Sub AddOrderLine(ByRef PO As Transaction, ByRef Line As InventoryDetail, ByRef VendorProducts As VendorProductList)
		AddTFOrderLine(PO, Line, VendorProducts)
	End Sub

	''' <summary>
	''' Appends id;item;qty;value for one detail. An order names the item by its vendor SKU and
	''' values it as units ordered times vendor price, for example 3 × 2.50 = 7.5. A receipt uses
	''' the product order code and the line's order total.
	''' </summary>
	Sub AddTFOrderLine(ByRef PO As Transaction, ByRef Line As InventoryDetail, ByRef VendorProducts As VendorProductList)

		If _Type = ExportType.FromMainWarehouse Then
			_FileContents.Append(StripSemiColon(PO.InvoiceID) & ";")
		ElseIf _Type = ExportType.ToMainWarehouse Then
			_FileContents.Append(StripSemiColon(PO.TransactionID) & ";")
		End If

		If _Type = ExportType.FromMainWarehouse Then
			_FileContents.Append(StripSemiColon(Line.ProductOrderCode) & ";")
		Else
			Dim VP As VendorProduct
			VP = VendorProducts.Find(VendorProductList.FindEnum.ByVendorProductID, Line.VendorProductID, False)
			' A detail whose vendor product is not in the loaded list stops the whole export.
			If VP Is Nothing Then
				Throw New Exception("Export Error:  Could not find Vendor Product")
			Else
				_FileContents.Append(StripSemiColon(VP.SKU) & ";")
			End If
		End If

		_FileContents.Append(StripSemiColon(Line.UnitsOrdered) & ";")
		If _Type = ExportType.FromMainWarehouse Then
			_FileContents.Append(StripSemiColon(Line.UnitOrderTotalAmount))
		Else
			_FileContents.Append(StripSemiColon(Line.UnitsOrdered * Line.VendorPrice))
		End If

		_FileContents.Append(vbNewLine)

	End Sub

	Private Structure ImportLine
		Dim BatchID As String
		Dim ItemCode As String
		Dim QtyOrdered As String
		Dim DateFinalized As String
		Dim Value As Integer
	End Structure

	''' <summary>
	''' Returns an empty ImportLine when fewer than three fields are present. The fourth field goes
	''' through CInt, which throws on text it cannot convert.
	''' </summary>
	Private Function ParseTFOrderLine(Line As String, LineNumber As Integer) As ImportLine
		Dim Values() As String
		Values = Split(Line, ";")
		If Values.GetUpperBound(0) < 2 Then Exit Function

		Dim L As ImportLine
		L.BatchID = Values(0).Trim
		L.ItemCode = Values(1).Trim
		L.QtyOrdered = Values(2).Trim
		L.Value = CInt(Values(3).Trim)

		L.DateFinalized = _DateFinalized

		Return L
	End Function

	''' <summary>
	''' Checks the header and stores its id, reference and date. Only version 1 is accepted, and a
	''' version-1 header with fewer than five fields returns without storing anything. For
	''' ToMainWarehouse the site code must match the import customer's code; otherwise it must match
	''' this site's code, ignoring case.
	''' </summary>
	Private Function ParseTFOrderHeader(Line As String, LineNumber As Integer) As ImportLine
		Dim Values() As String
		Dim ts As New TransactionList
		Values = Split(Line, ";")

		_FileVersion = Values(0)
		Select Case _FileVersion
			Case 1
				If Values.GetUpperBound(0) < 4 Then Exit Function
			Case Else
				Throw New Exception("Invalid File Version")
		End Select

		If Type = ExportType.ToMainWarehouse Then
			If _CustomerDetail.Code.Trim.ToUpper <> Values(TFOrderHeader.SITECODE).Trim.ToUpper Then
				Throw New Exception("Invalid Site Code")
			End If
		Else
			If GlobalSettings.Site.Code.ToUpper <> Values(TFOrderHeader.SITECODE).Trim.ToUpper Then
				Throw New Exception("This Purchase order is not intended for this site.")
			End If
		End If

		If IsDate(Values(TFOrderHeader.DATEFINALIZED)) Then
			_DateFinalized = Values(TFOrderHeader.DATEFINALIZED)
		Else
			Throw New Exception("Invalid Header Date")
		End If
		_PurchaseOrderID = Values(TFOrderHeader.PURCHASEORDERID).Trim
		_PurchaseOrderReference = Values(TFOrderHeader.REFERENCE).Trim
		' Reloads vendor products for the order's primary entity, so that receipt lines can be
		' matched by vendor SKU.
		ts.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _PurchaseOrderID)
		If ts.Count > 0 Then
			_VendorProducts.DBFind(VendorProductList.DBFindEnum.ByEntityIDAll, ts(0).PrimaryEntityID)
		End If

		' The type in the file replaces the Type set by the caller, converted from its numeric
		' text. The site-code check above has already used the caller's Type.
		Type = Values(TFOrderHeader.TYPE).Trim

		RaiseEvent POHeaderRead(_PurchaseOrderID, _PurchaseOrderReference, _DateFinalized)
	End Function

	Protected Overrides Function ExportContents() As String
		Return _FileContents.ToString
	End Function

	Protected Overrides Function ExportTestLine(LineNumber As Long) As String
		Return ""
	End Function

	''' <summary>
	''' Line numbers below 2 are treated as the header. Every other line is an order line, checked
	''' against the lookups loaded in BeforeImport and ParseTFOrderHeader, and any failed check
	''' throws with the line number.
	''' </summary>
	Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
		With Globals.GlobalSettings
			Dim L As ImportLine
			Select Case _Format
				Case PurchaseOrderFormatEnum.TFFormat
					If LineNumber < 2 Then
						ParseTFOrderHeader(Line, LineNumber)

						' Receipts need the original order details so that each received line can
						' be tied back to the product that was ordered.
						If Type = ExportType.FromMainWarehouse Then
							_InventoryDetails = New InventoryDetailList
							_InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _PurchaseOrderID)
							If _InventoryDetails.Count = 0 Then Throw New Exception("Could not find details for purchase order with internal ID " & _PurchaseOrderID)
						End If

						Exit Function
					End If
					L = ParseTFOrderLine(Line, LineNumber)
				Case Else
					Throw New ArgumentException("Invalid import format.")
			End Select

			If Not IsNumeric(L.ItemCode) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric order code.")

			If Not IsNumeric(L.QtyOrdered) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric qty ordered.")

			If Not IsDate(L.DateFinalized) Then Throw New Exception("Line " & LineNumber.ToString & " has a bad order date.")
			Dim newProduct As Product
			Dim newVendorProduct As VendorProduct
			' Orders arriving at the main warehouse are matched by product order code and need an
			' active product with a price in the customer's bulk price list. Receipts are matched
			' by vendor SKU and need an active vendor product.
			If Me.Type = ExportType.ToMainWarehouse Then
				newProduct = _Products.Find(ProductList.FindEnum.ByOrderCode, L.ItemCode)
				If newProduct Is Nothing Then
					Throw New Exception("Line " & LineNumber.ToString & " has an invalid item code " & L.ItemCode.Trim)
				End If

				Dim newProductPrice As ProductPrice
				newProductPrice = _Prices.Find(ProductPriceList.FindEnum.ByProductID, newProduct.ProductID)
				If newProductPrice Is Nothing Then
					Throw New Exception("Line " & LineNumber.ToString & ": " & L.ItemCode.Trim & " " & newProduct.ShortDescription & " is missing a price.")
				End If

				If newProduct.IsActive = False Then
					Throw New Exception("Line " & LineNumber.ToString & " has an inactive item " & L.ItemCode.Trim & " " & newProduct.ShortDescription)
				End If
			Else
				newVendorProduct = _VendorProducts.Find(VendorProductList.FindEnum.ByVendorSKU, L.ItemCode, False)
				If newVendorProduct Is Nothing Then
					Throw New Exception("Line " & LineNumber.ToString & " has an invalid item code: " & L.ItemCode.Trim)
				End If
				If newVendorProduct.IsActive = False Then
					Throw New Exception("Line " & LineNumber.ToString & " has an inactive vendor product " & L.ItemCode.Trim & " " & newVendorProduct.PurchaseName)
				End If
			End If

			' A direct import builds a receipt detail from the original detail for the same
			' product, then sets the units received and amount from the file.
			If _Type = ExportType.FromMainWarehouse AndAlso POReceiptDirectImport = True Then
				Dim origDetail As InventoryDetail = _InventoryDetails.Find(InventoryDetailList.FindEnum.ByProductID, newVendorProduct.ProductID)
				Dim rcptDetail As InventoryDetail = _RcptDetails.NewPOReceiptDetail(origDetail)
				rcptDetail.UnitRcvTotalAmount = L.Value
				rcptDetail.UnitsReceived = L.QtyOrdered

				RaiseEvent POLineItemRead(newVendorProduct.SKU, L.QtyOrdered, L.Value)
			ElseIf _Type = ExportType.FromMainWarehouse AndAlso POReceiptDirectImport = False Then
				RaiseEvent POLineItemRead(newVendorProduct.SKU, L.QtyOrdered, L.Value)
			Else
				RaiseEvent POLineItemRead(newProduct.OrderCode, CInt(L.QtyOrdered), L.Value)
			End If

		End With

	End Function

	''' <summary>
	''' Loads all products and product groups before any line is read. Prices are loaded only for
	''' ToMainWarehouse, from the import customer's bulk price list, so ImportCustomer must be set
	''' first.
	''' </summary>
	Protected Overrides Function BeforeImport() As String
		_Details = New InventoryDetailList
		_Products = New ProductList
		_Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
		_ProductGroups = New ProductGroupList
		_ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)

		_Prices = New ProductPriceList
		If Type = ExportType.ToMainWarehouse Then
			_Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _CustomerDetail.BulkPriceListID)
		End If
	End Function

	''' <summary>
	''' For a direct receipt import, reloads the order by the header id, sets its reference and an
	''' import comment, and posts the collected receipt details against Inventory with the current
	''' date as the receipt date. ImportComplete is raised either way, and an empty string is
	''' returned.
	''' </summary>
	Protected Overrides Function AfterImport() As String
		Dim err As String = ""

		If _Type = ExportType.FromMainWarehouse And POReceiptDirectImport Then

			Dim DateReceived As Date = DateNow()
			Dim pos As New TransactionList
			pos.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _PurchaseOrderID)
			Dim po As Transaction = pos(0)
			po.Reference = _PurchaseOrderReference
			po.CommentOrig = "Imported" & DateNow()
			po.PurchaseOrderReceipt(po, Nothing, _Inventory, _RcptDetails, "", DateNow, DateReceived)

		End If


		RaiseEvent ImportComplete()

		Return err

	End Function

	Public Event ImportComplete()
	Public Event POLineItemRead(OrderCode As Integer, Qty As Integer, Value As Integer)
	Public Event POHeaderRead(ID As Integer, Reference As Integer, DateOrdered As Date)

End Class
