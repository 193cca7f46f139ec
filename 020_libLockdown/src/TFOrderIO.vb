Imports System.IO
Imports System.Text
Imports System.Xml

''' <summary>
''' Customer order files: ExportInvoice writes a finalized customer invoice for the customer's
''' system, Import reads an order file from a customer into a customer order at the Inventory
''' location. Orders are written and read in the TF order layout: a header line
''' VERSION;SITECODE;REFERENCE;INVOICEID;DATEFINALIZED and one line per item
''' RESIDENTID;ORDERCODE;QTY;AMOUNT (amount in cents), then the resident's
''' LASTNAME;FIRSTNAME;MIDDLENAME;SURNAME;LOCATION1;LOCATION2;LOCATION3;LOCATION4, which an order file
''' may leave off. The XML formats write the same fields as XML (Order with Header attributes and
''' one Item element per line). An imported order is priced at the customer's price list, holds one
''' customer entity per resident of the file with his lines, and is posted. Format names the customer's
''' format; vendor layouts other than these are not known to this class and use the TF layout.
''' </summary>
Public Class TFOrderIO
	Inherits TFFileFromString
	Implements IDisposable

	Public Enum OrderFormatEnum
		TFFormat = 1
		TFFormatV2 = 2
		TFFormatV3 = 3
		TFFormatV4 = 4
		TFFormatV5 = 5
		TFFormatV6 = 6
		TFFormatV7 = 7
		TFFormatV8 = 8
		TFFormatV9 = 9
		TFFormatV10 = 10
		TFFormatV11 = 11
		TFFormatV12 = 12
		ADoC = 13
		ADoCP3 = 14
		ADoCP5 = 15
		AIM14 = 16
		AIM14SingleFile = 17
		BMS = 18
		BelvolinCorrectionalCenter = 19
		C2K = 20
		CASHLESS = 21
		Canteen = 22
		CashlessDrIS_DEF = 23
		CashlessOrderEntryFile = 24
		CheckCorrect = 25
		Cyrelor = 26
		CyrelorZip = 27
		Dalverex = 28
		Dunbar = 29
		GENERIC_ORDERIO = 30
		GETTLE3 = 31
		GETTLE4 = 32
		GETTLE4SELVONIACOUNTY = 33
		GenesisSystems = 34
		HMS = 35
		Inventory = 36
		InventoryINF = 37
		InventoryPO = 38
		InventoryTomahawk = 39
		InventoryTomahawkV2 = 40
		KSS50 = 41
		KSS50n2 = 42
		KSS51 = 43
		KSS52 = 44
		KSS53 = 45
		Norsaza = 46
		OptimumPOS = 47
		RedRiver = 48
		Spirit = 49
		StandardInventory = 50
		Syvonia = 51
		' The one Syvonia format under the names its callers give it: the service's resident export
		' and inventory file (SyvoniaResident) and the options' "Syvonia" item (stdSyvoniaFormat).
		SyvoniaResident = Syvonia
		TAB = 53
		TCFormat = 54
		TFFormatCalrevel = 55
		TriaxiaCSV = 56
		WebCommissaryExport = 57
		WebInventory = 58
		XLSFormat = 59
		XML = 60
		ePetrey = 61
		stdBookingIDFormat = 62
		stdCommissaryFormat1 = 63
		stdNewShortFormat = 64
		stdPrevatekFormat = 65
		' The options' "Cashless" export format: the cashless format the service's product import reads as CASHLESS.
		stdProductOrderCashless = CASHLESS
		stdShortFormat = 67
		stdSyvoniaFormat = Syvonia
		stdTfAlternateFormat = 69
		stdTfAlternateFormatX = 70
		stdTfIvFormat = 71
		stdTfIvFormat10 = 72
		stdTfIvFormat11 = 73
		stdTfIvFormat12 = 74
		stdTfIvFormat2 = 75
		stdTfIvFormat4 = 76
		stdTfIvFormat5 = 77
		stdTfIvFormat6 = 78
		stdTfIvFormat7 = 79
		stdTfIvFormat8 = 80
		stdTfIvFormat9 = 81
		stdTigerFormat = 82
		stdUSF_QC_Format = 83
		stdXlsFormat = 84
		stdXmlFormat = 85
	End Enum

	Private Enum TFOrderHeader
		VERSION
		SITECODE
		REFERENCE
		INVOICEID
		DATEFINALIZED
	End Enum

	Private Enum TFOrderLine
		RESIDENTID
		ORDERCODE
		QTY
		AMOUNT
		LASTNAME
		FIRSTNAME
		MIDDLENAME
		SURNAME
		LOCATION1
		LOCATION2
		LOCATION3
		LOCATION4
	End Enum

	Private Const FileVersion As Integer = 1

	Public Property Format As OrderFormatEnum = OrderFormatEnum.TFFormat
	Public Property Customer As FinancialEntity
	Public Property Inventory As FinancialEntity
	''' <summary>
	''' Refuse an order file whose reference was already imported.
	''' </summary>
	Public Property CheckForDuplicates As Boolean
	''' <summary>
	''' Use the file's invoice ID as the order's GUID reference, so the same invoice is recognised
	''' as a duplicate.
	''' </summary>
	Public Property UseInvoiceIdAsGuid As Boolean

	Private _Reference As String = ""
	Private _InvoiceID As String = ""
	Private _DateFinalized As Date = Now
	Private _Details As InventoryDetailList
	Private _Residents As CustomerEntityList
	Private _Products As New ProductList

	Private ReadOnly Property IsXml As Boolean
		Get
			Return Format = OrderFormatEnum.XML OrElse Format = OrderFormatEnum.stdXmlFormat
		End Get
	End Property

#Region "Export"

	''' <summary>
	''' Writes the invoice to [InvoiceExportFolder]\Invoice{ID}.txt (.xml for the XML formats), or to
	''' FileName when one was set, or to streamExport when given.
	''' </summary>
	Public Function ExportInvoice(ByVal InvoiceID As Long, ByVal streamExport As Stream) As String
		Dim Invoices As New InvoiceList
		Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
		If Invoices.Count = 0 Then Throw New Exception("Invoice " & InvoiceID & " not found.")
		Dim Inv As Invoice = Invoices.Item(0)
		Dim Lines As New InvoiceDetailList
		Lines.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)
		Dim Residents As New FinancialEntityList

		_FileContents.Clear()
		Dim Header() As String = {CStr(FileVersion), GlobalSettings.Site.Code, Inv.Reference, CStr(Inv.InvoiceID), Inv.DateFinalized.ToString("MM/dd/yyyy HH:mm:ss")}
		Dim Items As New List(Of String())
		For Each Line As InvoiceDetail In Lines
			Dim Resident As String() = {"", "", "", "", "", "", "", "", ""}
			Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Line.OrderEntityID)
			If Residents.Count > 0 Then
				With Residents.Item(0)
					Resident = {.ResidentIDString, .LastName, .FirstName, .MiddleName, .SurName, .Location1, .Location2, .Location3, .Location4}
				End With
			End If
			Items.Add(New String() {Resident(0), Line.ProductOrderCode, CStr(Line.QtyOrdered), CStr(Line.TotalAmount)}.Concat(Resident.Skip(1)).ToArray)
		Next

		If IsXml Then
			WriteXml(Header, Items)
		Else
			_FileContents.Append(String.Join(";", Array.ConvertAll(Header, AddressOf StripSemiColon))).Append(vbNewLine)
			For Each Item As String() In Items
				_FileContents.Append(String.Join(";", Array.ConvertAll(Item, AddressOf StripSemiColon))).Append(vbNewLine)
			Next
		End If

		If FileName Is Nothing OrElse FileName.Trim.Length = 0 Then
			FileName = TFFileIOBase.SharedFolderKeys.InvoiceExportFolder & "\Invoice" & InvoiceID & If(IsXml, ".xml", ".txt")
			ReplaceSharedFolderKeysInFileName()
		End If
		Return ExportFile(streamExport)
	End Function

	Private Sub WriteXml(ByVal Header() As String, ByVal Items As List(Of String()))
		Dim Settings As New XmlWriterSettings With {.Indent = True, .OmitXmlDeclaration = True}
		Using Writer As XmlWriter = XmlWriter.Create(_FileContents, Settings)
			Writer.WriteStartElement("Order")
			Writer.WriteStartElement("Header")
			For i As Integer = 0 To Header.Length - 1
				Writer.WriteAttributeString(CType(i, TFOrderHeader).ToString, Header(i))
			Next
			Writer.WriteEndElement()
			For Each Item As String() In Items
				Writer.WriteStartElement("Item")
				For i As Integer = 0 To Item.Length - 1
					Writer.WriteAttributeString(CType(i, TFOrderLine).ToString, Item(i))
				Next
				Writer.WriteEndElement()
			Next
			Writer.WriteEndElement()
		End Using
	End Sub

	Private Shared Function StripSemiColon(ByVal Value As String) As String
		If Value Is Nothing Then Return ""
		Return Value.Replace(";", "")
	End Function

#End Region

#Region "Import"

	Protected Overrides Function BeforeImport() As String
		If Customer Is Nothing OrElse Inventory Is Nothing Then Throw New ArgumentException("The customer and the inventory location must be set before an order import.")
		_Details = New InventoryDetailList
		_Residents = New CustomerEntityList
		If IsXml Then
			' The XML file is read whole here; its lines then carry nothing to parse.
			Dim Doc As New XmlDocument
			Doc.Load(FileName)
			Dim H As XmlElement = CType(Doc.DocumentElement.SelectSingleNode("Header"), XmlElement)
			ReadHeader({H.GetAttribute("VERSION"), H.GetAttribute("SITECODE"), H.GetAttribute("REFERENCE"), H.GetAttribute("INVOICEID"), H.GetAttribute("DATEFINALIZED")})
			Dim n As Integer = 1
			For Each I As XmlElement In Doc.DocumentElement.SelectNodes("Item")
				n += 1
				ReadItem([Enum].GetNames(GetType(TFOrderLine)).Select(Function(Name) I.GetAttribute(Name)).ToArray, n)
			Next
		End If
		Return ""
	End Function

	Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
		If IsXml Then Return ""
		Dim Values() As String = Line.Split(";"c)
		If LineNumber = 1 Then
			ReadHeader(Values)
		Else
			ReadItem(Values, LineNumber)
		End If
		Return ""
	End Function

	Private Sub ReadHeader(ByVal Values() As String)
		If Values.Length <= TFOrderHeader.DATEFINALIZED OrElse Values(TFOrderHeader.VERSION).Trim <> CStr(FileVersion) Then Throw New Exception("Invalid order file version.")
		_Reference = Values(TFOrderHeader.REFERENCE).Trim
		_InvoiceID = Values(TFOrderHeader.INVOICEID).Trim
		If IsDate(Values(TFOrderHeader.DATEFINALIZED)) Then _DateFinalized = CDate(Values(TFOrderHeader.DATEFINALIZED))
	End Sub

	Private Sub ReadItem(ByVal Values() As String, ByVal LineNumber As Integer)
		If Values.Length <= TFOrderLine.QTY Then Exit Sub
		Dim OrderCode As String = Values(TFOrderLine.ORDERCODE).Trim
		Dim Qty As String = Values(TFOrderLine.QTY).Trim
		If Not IsNumeric(OrderCode) Then Throw New Exception("Line " & LineNumber & " has a non-numeric order code.")
		If Not IsNumeric(Qty) OrElse CInt(Qty) <= 0 Then Throw New Exception("Line " & LineNumber & " has a bad quantity.")
		_Products.DBFind(True, ProductList.DBFindEnum.ByOrderCode, OrderCode)
		If _Products.Count = 0 Then Throw New Exception("Line " & LineNumber & ": product " & OrderCode & " not found.")
		Dim P As Product = _Products.Item(0)
		Dim Price As ProductPrice = GlobalSettings.GetCustomerPrices(Customer.EntityID).Find(ProductPriceList.FindEnum.ByProductID, P.ProductID)
		If Price Is Nothing Then Throw New Exception("Line " & LineNumber & ": product " & OrderCode & " is not on the customer's price list.")
		' One customer entity per resident of the file; SaveCustomerResidentOrders matches them by SSNString.
		Dim Resident As CustomerEntity = _Residents.Find(CustomerEntityList.FindEnum.BySSNString, Field(Values, TFOrderLine.RESIDENTID))
		If Resident Is Nothing Then
			Resident = _Residents.NewCustomerEntity()
			Resident.SSNString = Field(Values, TFOrderLine.RESIDENTID)
			Resident.LastName = Field(Values, TFOrderLine.LASTNAME)
			Resident.FirstName = Field(Values, TFOrderLine.FIRSTNAME)
			Resident.MiddleName = Field(Values, TFOrderLine.MIDDLENAME)
			Resident.SurName = Field(Values, TFOrderLine.SURNAME)
			Resident.Location1 = Field(Values, TFOrderLine.LOCATION1)
			Resident.Location2 = Field(Values, TFOrderLine.LOCATION2)
			Resident.Location3 = Field(Values, TFOrderLine.LOCATION3)
			Resident.Location4 = Field(Values, TFOrderLine.LOCATION4)
		End If
		Dim D As InventoryDetail = _Details.NewInventoryDetail()
		D.CustomerEntityID = Resident.CustomerEntityID
		D.ProductID = P.ProductID
		D.ProductOrderCode = OrderCode
		D.QtyOrdered = CInt(Qty)
		' The line total sets the price the customer pays (VendorPrice), the order's total.
		D.UnitOrderTotalAmount = Price.ResidentPrice * D.QtyOrdered
		D.ResidentPrice = Price.ResidentPrice
		D.ResidentSubTotalAmount = Price.ResidentPrice * D.QtyOrdered
		D.DateOrdered = _DateFinalized
	End Sub

	Private Shared Function Field(ByVal Values() As String, ByVal Index As TFOrderLine) As String
		Return If(Values.Length > Index, Values(Index).Trim, "")
	End Function

	''' <summary>
	''' Places and posts the customer order for the residents' items read; an order whose reference
	''' (or invoice ID) was imported before is refused when CheckForDuplicates is on.
	''' </summary>
	Protected Overrides Function AfterImport() As String
		If _Details.Count = 0 Then Return "The order file holds no items." & vbNewLine
		Dim Guid As String = If(UseInvoiceIdAsGuid AndAlso _InvoiceID.Length > 0, _InvoiceID, Customer.EntityID & "-" & _Reference)
		If CheckForDuplicates Then
			Dim Existing As New TransactionList
			Existing.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, Guid)
			If Existing.Count > 0 Then Return "Order " & _Reference & " was already imported." & vbNewLine
		End If
		Dim Warnings As String = ""
		Dim Reference As Integer = 0
		Integer.TryParse(_Reference, Reference)
		Customer.CustomerOrder(GlobalSettings.Database, Nothing, Inventory, Reference, _Details, _Residents, "Imported order " & _Reference, _DateFinalized, DateNow(), Guid, 0, 0, Warnings, _InvoiceID, False, True)
		Return Warnings
	End Function

#End Region

	Public Sub Dispose() Implements IDisposable.Dispose
		_Details = Nothing
		_Residents = Nothing
		_Products = Nothing
	End Sub

End Class
