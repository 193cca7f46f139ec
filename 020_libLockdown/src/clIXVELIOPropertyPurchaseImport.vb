Public Class clIXVELIOPropertyPurchaseImport
	Inherits TFFileFromString

	Private Structure PropertyItemLine
		Public OffenderID As String
		Public FacilityID As String
		Public ItemDescription As String
		Public NumberPurchased As String
		Public AmountSpent As String
		Public ItemNumber As String
		Public ShoeSize As String
		Public ClothingSize As String
		Public ShoeWidth As String
		Public Color As String
	End Structure

	''' <summary>
	''' These are the column positions in each comma-split line; ParsePropertyItemLine indexes by
	''' them, so a line with fewer than ten columns throws.
	''' </summary>
	Private Enum PropertyItemEnum As Integer
		OffenderID = 0
		FacilityID = 1
		ItemDescription = 2
		NumberPurchased = 3
		AmountSpent = 4
		ItemNumber = 5
		ShoeSize = 6
		ClothingSize = 7
		ShoeWidth = 8
		Color = 9
	End Enum

	Private InventoryProducts As New InventoryProductList
	Private Residents As New FinancialEntityList
	Private Preorders As New PreorderList
	Private OrderTotal As Long = 0
	Public FileErrors As New System.Text.StringBuilder

	Protected Overrides Function BeforeImport() As String

		InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, GlobalSettings.InventoryLocations.Item(0).InventoryID, 0)

		Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
		Preorders.DBFind(True, PreorderList.DBFindEnum.AllUnposted, 0)
		Try
			' The loop ends only when Delete and DBUpdate take the first preorder out of the list;
			' any error is logged and rethrown.
			Do While Preorders.Count > 0
				Preorders(0).Delete()
				Preorders(0).DBUpdate()
			Loop
		Catch ex As Exception
			EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			Throw
		End Try

	End Function
	Protected Overrides Function AfterImport() As String
		Dim OrderSubTotal As Integer = 0
		Preorders.DBFind(True, PreorderList.DBFindEnum.AllUnposted, 0)
		For Each Preorder As Preorder In Preorders
			' Subtotals are summed in cents to match OrderTotal's units, so 12.50 adds 1250.
			OrderSubTotal += Preorder.DisplaySaleSubtotal * 100
		Next

		If Not OrderTotal = OrderSubTotal Then
			FileErrors.Append("Preorder Amount is: " & MoneyFormatShort(OrderSubTotal) & " and Imported Amount is: " & MoneyFormatShort(OrderTotal))
		End If
		' The error text replaces the file buffer, so ExportFile writes the error log instead of
		' the import data.
		_FileContents = FileErrors

		If FileErrors.ToString.Trim.Length > 0 Then


			If Not System.IO.Directory.Exists(System.IO.Path.Combine(GlobalSettings.UserOptions.IXVELIOPropertyImportFolder, "FailureLogs")) Then
				System.IO.Directory.CreateDirectory(System.IO.Path.Combine(GlobalSettings.UserOptions.IXVELIOPropertyImportFolder, "FailureLogs"))
			End If
			_FileName = System.IO.Path.Combine(System.IO.Path.Combine(GlobalSettings.UserOptions.IXVELIOPropertyImportFolder, "FailureLogs"), "ErrorLog-" & DateTime.Now.ToString("MMddyyyyHHmmss") & ".txt")

			ExportFile()

		End If

	End Function

	Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
		If LineNumber > 1 Then
			' Parsing runs outside the Try, so a short or malformed line propagates out instead of
			' being recorded in FileErrors.
			Dim PropertyItem As PropertyItemLine = ParsePropertyItemLine(Line)

			Debug.WriteLine("Processing line " & LineNumber)
			Try
				CreatePreorders(PropertyItem)
			Catch ex As Exception
				FileErrors.Append("Line Number " & LineNumber.ToString & ": " & ex.Message & vbNewLine)
			End Try

		Else
			Dim OrderTotalArray() As String = Line.Split(",")
			' The header's third field holds the total, so "45.50" becomes 4550 cents. Fields are
			' split on every comma before quotes are stripped, so values must not contain commas.
			OrderTotal = OrderTotalArray(2).Trim(Chr(34)).Trim * 100
		End If
	End Function

	Private Function ParsePropertyItemLine(Line As String) As PropertyItemLine
		Dim PropertyParts() As String = Line.Split(",")
		Dim PropertyItem As PropertyItemLine

		PropertyItem.AmountSpent = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.AmountSpent).Trim(Chr(34)).Trim
		PropertyItem.ClothingSize = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.ClothingSize).Trim(Chr(34)).Trim
		PropertyItem.Color = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.Color).Trim(Chr(34)).Trim
		PropertyItem.FacilityID = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.FacilityID).Trim(Chr(34)).Trim
		PropertyItem.ItemDescription = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.ItemDescription).Trim(Chr(34)).Trim
		PropertyItem.NumberPurchased = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.NumberPurchased).Trim(Chr(34)).Trim
		' Leading zeros are dropped so that 00123 matches the order code 123.
		PropertyItem.ItemNumber = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.ItemNumber).Trim(Chr(34)).Trim.TrimStart("0")
		PropertyItem.OffenderID = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.OffenderID).Trim(Chr(34)).Trim
		PropertyItem.ShoeSize = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.ShoeSize).Trim(Chr(34)).Trim
		PropertyItem.ShoeWidth = PropertyParts(clIXVELIOPropertyPurchaseImport.PropertyItemEnum.ShoeWidth).Trim(Chr(34)).Trim

		Return PropertyItem
	End Function

	Private Function CreatePreorders(PropertyItem As PropertyItemLine)
		Dim Resident As FinancialEntity
		Dim Preorder As Preorder
		Dim Product As Product

		' The cached list holds only active residents; the database lookup also finds inactive
		' ones, which are reopened below.
		Resident = Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, PropertyItem.OffenderID)

		If Resident Is Nothing Then
			Dim rl As New FinancialEntityList
			rl.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, PropertyItem.OffenderID)
			If rl.Count > 0 Then
				Resident = rl(0)
			Else
				Throw New Exception("Resident ID# " & PropertyItem.OffenderID & " not found.")
			End If
		End If

		If Not Resident.IsActive Then Resident.ReopenEntity(False, False)

		'Retrieve the product from lockdown
		Product = GlobalSettings.AllProducts.Find(libLockdown.ProductList.FindEnum.ByOrderCode, PropertyItem.ItemNumber)

		If Product Is Nothing Then
			Throw New Exception("Product #" & PropertyItem.ItemNumber & " not found.")
		Else
			' A product named in the file always ends up active and in stock, so it can be
			' ordered.
			If Not Product.IsActive OrElse Product.WarehouseOutOfStock Then
				Product.IsActive = True
				Product.WarehouseOutOfStock = False
				Product.DBUpdate()
			End If

		End If

		'Check to see if there is already a Preorder for the offender.
		Preorder = Preorders.Find(Resident.EntityID, Product.ProductID)

		' BeforeImport deleted the unposted preorders, so a match here comes from an earlier line
		' of this file for the same resident and product. Site and price checks run only when
		' there is no match or the match is still new.
		If Preorder Is Nothing OrElse Preorder.IsNew Then
			If Preorder Is Nothing Then Preorder = Preorders.NewPreorder()
			Preorder.OrderEntityID = Resident.EntityID
			Preorder.SaleEntityID = GlobalSettings.UserOptions.DefaultSaleEntityID
			Preorder.ProductID = Product.ProductID

			Dim rc As New RestrictionCheck
			Dim CustomerSiteAssigned As Boolean = False

			Dim ActiveRestrictions As RestrictionList
			ActiveRestrictions = rc.RestrictionMatches(Resident, False)
			For Each NewRestriction As Restriction In ActiveRestrictions
				' Only the first active auto-assign restriction that yields a site is used;
				' CustomerSiteAssigned stops later restrictions from being considered.
				If NewRestriction.IsActive AndAlso NewRestriction.IsAutoAssign AndAlso Not CustomerSiteAssigned Then

					Debug.WriteLine("Checking Restriction " & NewRestriction.Name & " for " & Resident.DisplayNameID)
					Dim rsr As New RestrictionRuleList
					rsr.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, NewRestriction.RestrictionID)
					For Each r As RestrictionRule In rsr
						' A rule counts only if its Location1 has at least two characters after
						' trimming and the restriction names a positive site ID.
						If r.Location1.Trim.Length > 1 Then
							If NewRestriction.CustomerSiteID > 0 Then
								Debug.WriteLine("Assigning site id " & NewRestriction.CustomerSiteID & " to preorder for " & Resident.DisplayNameID)
								Preorder.CustomerSiteID = NewRestriction.CustomerSiteID
								CustomerSiteAssigned = True
								Dim pl As New ProductPriceList
								Dim PricesList As New PriceListList
								Dim cdl As New CustomerDetailList
								cdl.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, NewRestriction.CustomerSiteID)
								Dim cd As CustomerDetail = cdl.Item(0)
								PricesList.DBFind(PriceListList.DBFindEnum.ByID, cd.PriceListID)
								pl.DBFind(ProductPriceList.DBFindEnum.ByProductID, Product.ProductID)
								For Each NewPrice As ProductPrice In pl
									' Only prices on the site's customer price list are checked,
									' and each is forced active, indigent and in stock before the
									' comparison.
									If PricesList.Item(0).PriceListID = NewPrice.PriceListID Then
										If Not (NewPrice.IsIndigent AndAlso NewPrice.IsActive) OrElse NewPrice.OutOfStock Then
											NewPrice.IsIndigent = True
											NewPrice.IsActive = True
											NewPrice.OutOfStock = False
											NewPrice.DBUpdate()
										End If
										' The file's unit price is AmountSpent in cents divided by
										' NumberPurchased, so 10.00 for 4 gives 250. Both sides
										' are compared as MoneyFormatShort text, and a mismatch
										' throws, failing this line.
										If MoneyFormatShort(NewPrice.ResidentPrice) <> MoneyFormatShort(CLng(CDbl(PropertyItem.AmountSpent) * 100 / CDbl(PropertyItem.NumberPurchased))) Then
											Dim ErrorMessage As String
											Try
												ErrorMessage = "Price on the order " & MoneyFormatShort(CLng(CDbl(PropertyItem.AmountSpent) * 100 / CDbl(PropertyItem.NumberPurchased))) & " does not match price in Lockdown " & MoneyFormatShort(NewPrice.ResidentPrice) & " for product" & Product.ProductID & " on price list " & PricesList.Find(PriceListList.FindEnum.ByID, NewPrice.PriceListID).Name & " ."
											Catch ex As Exception
												' Used when the price list name lookup fails, so the
												' message leaves out the product and the list.
												ErrorMessage = "Price on the order " & MoneyFormatShort(CLng(CDbl(PropertyItem.AmountSpent) * 100 / CDbl(PropertyItem.NumberPurchased))) & " does not match price in Lockdown " & MoneyFormatShort(NewPrice.ResidentPrice) & " ."
											End Try
											Throw New Exception(ErrorMessage)
										End If
									End If
								Next

								' Leaves the rule loop once a site is assigned.
								Exit For
							End If
						End If
					Next
				End If
			Next

		End If
		' A preorder that gets no site from a restriction falls back to the onsite customer.
		If Preorder.CustomerSiteID = 0 Then
			Debug.WriteLine("No site assigned by restriction. Assigning onsite customer " & GlobalSettings.UserOptions.OnsiteCustomerID)
			Preorder.CustomerSiteID = GlobalSettings.UserOptions.OnsiteCustomerID
		End If

		Preorder.CheckRestrictions = False
		' The quantity adds the file's count to any already ordered, so 2 on an earlier line plus
		' 3 here gives 5; restriction checks are turned off first.
		Preorder.SetQuantity(Resident, CInt(CDbl(PropertyItem.NumberPurchased) + Preorder.QtyOrdered), Nothing, InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, Product.ProductID))

		If Preorder.IsNew Then
			Preorder.DBNew()
		Else
			Preorder.DBUpdate()
		End If

	End Function

End Class
