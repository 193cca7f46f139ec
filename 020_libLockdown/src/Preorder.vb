' Wraps one row of the Preorders table of a typed dataset as an order line, with most properties
' reading and writing that row's columns directly. Product, order code and price values are looked
' up from global product and customer price lists by the row's ProductID and CustomerSiteID.
' SetQuantity is the main logic: it records the requested amount, then may lower it through
' account, stock, spending-limit and restriction checks. Those checks use the parent PreorderList
' for availability, order totals and the restriction checker. Validate and DBSave are the
' TableBase hooks used when the row is saved.
Imports clDatabase.dsPreorders.PreordersRow
Imports System.Web.Services.Protocols
Imports libLockdown.Product
Imports libLockdown.LaundryMat

Public Class Preorder
	Inherits TableBase
	''' <summary>
	''' Unposted sale record layer.
	''' </summary>
	''' <remarks></remarks>

#Region "Internal (module) privates and properties used to aid execution"
	''' <summary>
	''' The dataset row behind every property; it is also assigned to _Baserow so TableBase works on
	''' the same row.
	''' </summary>
	Protected _row As clDatabase.dsPreorders.PreordersRow
	''' <summary>
	''' The list this line belongs to; SetQuantity uses it for stock availability, order totals and
	''' restriction checks, so it should hold the sibling lines of the same order.
	''' </summary>
	Protected _ParentList As PreorderList
#End Region

#Region "Public flags to change behaviors"
	''' <summary>
	''' Flag to indicate whether SetQuantity will actually check warehouse amounts or restrictions
	''' </summary>
	''' <remarks></remarks>
	Public CheckRestrictions As Boolean = True


#End Region

#Region "Constructors and properties used to initialize/identify each instance of the class"
	''' <summary>
	''' Builds its own dataset and an empty PreorderList, so this line is not linked to any existing
	''' order; NewPrep and NewPost bracket the setup as in the other constructors.
	''' </summary>
	Public Sub New() 'Blank customer
		NewPrep()
		Dim ds As New clDatabase.dsPreorders
		_ParentList = New PreorderList
		NewData(ds)
		NewPost()
		_IsOrphaned = False
	End Sub

	''' <summary>
	''' Wraps an existing row as it is, with no defaults applied.
	''' </summary>
	Public Sub New(ByRef row As clDatabase.dsPreorders.PreordersRow, ParentList As PreorderList)
		NewPrep()
		_row = row
		Me._Baserow = _row
		_ParentList = ParentList
		NewPost()
		_IsOrphaned = False
	End Sub

	''' <summary>
	''' Adds a new row with default values to the given dataset and attaches it to the given parent
	''' list.
	''' </summary>
	Public Sub New(ByRef ds As clDatabase.dsPreorders, ParentList As PreorderList)
		NewPrep()
		NewData(ds)
		_ParentList = ParentList
		NewPost()
		_IsOrphaned = False
	End Sub

	''' <summary>
	''' Sets every column to a zero, False or empty default, so Validate rejects the row until
	''' SaleEntityID, OrderEntityID and ProductID are set to 1 or more; creation and update are
	''' stamped with the current time and user.
	''' </summary>
	Public Sub NewData(ByRef ds As clDatabase.dsPreorders)
		_row = ds.Preorders.NewPreordersRow
		Me._Baserow = _row
		_row.SaleEntityID = 0
		_row.OrderEntityID = 0
		_row.ProductID = 0
		_row.Quantity = 0
		_row.QtyOrdered = 0
		_row.IsPosted = False
		_row.InvoiceID = 0
		_row.CreditInvoiceID = 0
		_row.LineMessage = ""
		_row.HandheldLineID = 0
		_row.CustomerSiteID = 0
		_row.DateCreated = DateNow()
		_row.DateUpdated = DateNow()
		_row.UserUpdated = Globals.GlobalSettings.CurrentUser.UserID
		_row.IsWebOrder = False
		_row.RemoteEntityID = 0
		_row.VendingMachineID = 0
		_row.WebPricePaid = 0

		' The row joins the table at once, so it is part of the dataset before any save.
		ds.Preorders.AddPreordersRow(_row)
		_IsOrphaned = False
	End Sub

	Public ReadOnly Property LineID() As Int64
		Get
			Return _row.LineID
		End Get
	End Property
#End Region

#Region "Personal Info section"
	Public Property SaleEntityID() As Integer
		Get
			Return _row.SaleEntityID
		End Get
		Set(ByVal Value As Integer)
			_row.SaleEntityID = Value
		End Set
	End Property

	Public Property OrderEntityID() As Integer
		Get
			Return _row.OrderEntityID
		End Get
		Set(ByVal Value As Integer)
			_row.OrderEntityID = Value
		End Set
	End Property
#End Region

#Region "Product Info/Sale informatition"
	Public Property ProductID() As Integer
		Get
			Return _row.ProductID
		End Get
		Set(ByVal Value As Integer)
			_row.ProductID = Value
		End Set
	End Property

	Public Property HandheldLineID As Integer
		Get
			Return _row.HandheldLineID
		End Get
		Set(value As Integer)
			_row.HandheldLineID = value
		End Set
	End Property

	''' <summary>
	''' Get returns 0 when no product has the row's ProductID; set resolves an order code to its
	''' ProductID and throws when none matches, leaving the row unchanged.
	''' </summary>
	Public Property ProductOrderCode() As Integer
		Get
			Dim p As Product
			p = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, _row.ProductID)
			If p Is Nothing Then
				Return 0
			Else
				Return p.OrderCode
			End If
		End Get
		Set(ByVal Value As Integer)
			Dim p As Product
			p = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, Value)
			If p Is Nothing Then
				Throw New Exception("Product not found.")
			Else
				_row.ProductID = p.ProductID
			End If
		End Set
	End Property

	''' <summary>
	''' Looked up again on every read; Nothing when ProductID matches no product, as with the
	''' default 0.
	''' </summary>
	Public ReadOnly Property Product As Product
		Get
			Return Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, _row.ProductID)
		End Get
	End Property

	Public ReadOnly Property ProductShortDescription() As String
		Get
			Dim p As Product = Product
			If p Is Nothing Then
				Return ""
			End If
			Return p.ShortDescription
		End Get
	End Property

	''' <summary>
	''' ResidentPrice is in cents and comes from the customer site's price list; it is divided by
	''' 100 and formatted to two decimals, so 250 gives 2.50.
	''' </summary>
	Public ReadOnly Property DisplaySalePrice() As Double
		Get
			Dim pp As ProductPrice = Globals.GlobalSettings.GetCustomerPrices(CustomerSiteID).Find(ProductPriceList.FindEnum.ByProductID, ProductID)
			Return FormatCurrency(pp.ResidentPrice / 100, 2, TriState.False, TriState.False, TriState.False)
		End Get
	End Property

	''' <summary>
	''' The cents price is multiplied by the granted quantity before dividing, so 250 cents times 3
	''' gives 7.50.
	''' </summary>
	Public ReadOnly Property DisplaySaleSubtotal() As Double
		Get
			Dim pp As ProductPrice = Globals.GlobalSettings.GetCustomerPrices(CustomerSiteID).Find(ProductPriceList.FindEnum.ByProductID, ProductID)
			Return FormatCurrency((pp.ResidentPrice * _row.Quantity) / 100, 2, TriState.False, TriState.False, TriState.False)
		End Get
	End Property

	Public Property LineMessage() As String
		Get
			Return _row.LineMessage
		End Get
		Set(ByVal Value As String)
			' The value is cut to fit the LineMessage column before it is stored.
			_row.LineMessage = TruncateStringForDB(_row, "LineMessage", Value, False)
		End Set
	End Property

	''' <summary>
	''' Only SetQuantity changes this; it may hold less than QtyOrdered when checks lowered the
	''' request.
	''' </summary>
	Public ReadOnly Property Quantity() As Integer
		Get
			Return _row.Quantity
		End Get
	End Property

	Public ReadOnly Property QtyOrdered() As Integer
		Get
			Return _row.QtyOrdered
		End Get
	End Property

	Public ReadOnly Property DateCreated() As DateTime
		Get
			Return _row.DateCreated
		End Get
	End Property

	Public Property DateUpdated() As DateTime
		Get
			Return _row.DateUpdated
		End Get
		Set(ByVal Value As DateTime)
			_row.DateUpdated = Value
		End Set
	End Property

	Public Property UserUpdated() As Integer
		Get
			Return _row.UserUpdated
		End Get
		Set(ByVal Value As Integer)
			_row.UserUpdated = Value
		End Set
	End Property

	Public Property PostingID() As Integer
		Get
			Return _row.PostingID
		End Get
		Set(ByVal Value As Integer)
			_row.PostingID = Value
		End Set
	End Property


	' Called Find ProductPrice (ie UnitPrice, unitCost) in clsFinancialEntity and passed into this function.
	Public Sub WriteLog(Value As String)
		' Writes only when debug logging is on; the service source is chosen when the user name
		' contains "LOCKDOWN", otherwise the regular one, both into the same folder.
		If Globals.GlobalSettings.UserOptions.DebugLogEnabled Then
			If Globals.GlobalSettings.CurrentUser.UserName.IndexOf("LOCKDOWN") > -1 Then
				Dim l As New DiagnosticLog(DiagnosticLog.Source.LockdownService)
				l.LogFolder = Globals.GlobalSettings.UserOptions.SELROLORLogFolder
				l.WriteEntry(Value)
			Else
				Dim l As New DiagnosticLog(DiagnosticLog.Source.Lockdown)
				l.LogFolder = Globals.GlobalSettings.UserOptions.SELROLORLogFolder
				l.WriteEntry(Value)
			End If
		End If
	End Sub

	''' <summary>
	''' Uses the default sale entity from user options as the commissary entity.
	''' </summary>
	Public Function SetQuantity(Resident As FinancialEntity, ByRef Quantity As Integer, ByRef ProductPrice As ProductPrice, ByVal InvProduct As InventoryProduct) As SetQuantityResponse
		Return SetQuantity(Resident, Quantity, ProductPrice, InvProduct, Globals.GlobalSettings.UserOptions.DefaultSaleEntityID)
	End Function
	''' <summary>
	''' Quantity is ByRef and comes back as the amount granted; each check can lower it and set
	''' ret's type and message. When CheckRestrictions is False, the request is stored unchanged and
	''' ret keeps its defaults.
	''' </summary>
	Public Function SetQuantity(Resident As FinancialEntity, ByRef Quantity As Integer, ByRef ProductPrice As ProductPrice, ByVal InvProduct As InventoryProduct, ByVal CommissaryEntityID As Int64) As SetQuantityResponse
		Dim ret As New SetQuantityResponse
		Dim custStock As Int64
		Dim custBalance As Int64
		Dim custCharges As Int64
		Dim custTranspot As Int64
		Dim custTotalBalance As Int64
		Dim avail As Integer
		' Keeps the amount asked for, before any reduction.
		_row.QtyOrdered = Quantity
		' Stock is rechecked only when the new amount exceeds this previous one, so lowering a
		' line never reports out of stock.
		Dim OldQty As Integer = _row.Quantity
		Dim IsIndigentResident As Boolean = False
		Dim indigentIndicator As Integer = 0
		If Me.CheckRestrictions Then
			Dim ir As FinancialEntity
			' Inventory location the product is drawn from, used to compute availability.
			ir = Globals.GlobalSettings.InventoryLocations.Find(InvProduct.InventoryID)
			If Globals.GlobalSettings.UserOptions.IndigentItemPurchases Then
				IsIndigentResident = Resident.IsIndigent
			Else
				IsIndigentResident = False
			End If

			_row.Quantity = Quantity
			' Zeroing here means every later check, which acts only on a positive quantity, is
			' skipped and the AccountClosed response is returned.
			If Resident.IsActive = False Then
				Quantity = 0
				ret.Type = SetQuantityResponse.SetQuantityResponseType.AccountClosed
				ret.ErrorMessage = Globals.GlobalSettings.UserOptions.AccountClosedRcptError
			End If
			If ProductPrice.OutOfStock = True And Quantity > 0 Then
				Quantity = 0
				ret.Type = SetQuantityResponse.SetQuantityResponseType.OutOfStock
				ret.ErrorMessage = Globals.GlobalSettings.UserOptions.OutOfStockRcptError
			End If

			Dim RestrictionLimits As New RestrictionLimitList
			Dim resLimit As New RestrictionLimit
			' Loads the limits of the restriction named in user options; resLimit is Nothing when
			' this product has no limit there.
			RestrictionLimits.DBFind(RestrictionLimitList.DBFindEnum.ByRestrictionID, Globals.GlobalSettings.UserOptions.SELROLORPropertyGroupRestriction)
			resLimit = RestrictionLimits.Find(RestrictionLimitList.FindEnum.ByProductID, InvProduct.ProductID, Nothing)

			' For onsite, quantity-tracked items the available amount is reduced by QtyOutofStock;
			' asking for 5 with 3 available grants 3, and 0 or less available grants 0, both as
			' OutOfStock.
			If InvProduct.IsOnsiteItem And InvProduct.IsQtyTracked Then
				If Quantity > 0 Then
					If Quantity > OldQty Then
						avail = Product.GetPreorderQtyAvailable(Me, ir, Now(), True, _ParentList)
						avail -= InvProduct.QtyOutofStock
						If avail < Quantity Then
							If avail <= 0 Then
								Quantity = 0
							ElseIf avail > 0 And avail < Quantity Then
								Quantity = avail
							End If
							ret.Type = SetQuantityResponse.SetQuantityResponseType.OutOfStock
							ret.ErrorMessage = Globals.GlobalSettings.UserOptions.OutOfStockRcptError
						End If
					End If
				End If
			End If
			Dim AvailableBalance As Int64
			Dim BalanceSwapped As Boolean = False

			' An indigent-priced product bought by an indigent resident, with the option on, skips
			' the spending-limit check entirely.
			If ProductPrice.IsIndigent And IsIndigentResident Then
			Else 'Bypass spending limit check
				'Skip if there's no quantity ordered
				If Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then


					' With the interface on and a limit for this product, the spending limit comes
					' from the SELROLOR property balance sources and the total balance is kept for
					' restoring. An exception leaves the available balance at 0, so the loop below
					' cuts the quantity to 0. indigentIndicator tells GetTotals which path ran: 1
					' here, 2 for other positive amounts, 0 otherwise.
					If Quantity > 0 Then
						If resLimit IsNot Nothing AndAlso resLimit.ProductID = InvProduct.ProductID Then

							Try
								custTotalBalance = Resident.GetTotalBalance
								BalanceSwapped = True
								AvailableBalance = Resident.GetSpendingLimit(Resident.GetCommissaryBalanceSources(CommissaryBalanceSource.Types.SELROLORProperty, 1), CommissaryEntityID)
								indigentIndicator = 1


							Catch ex As Exception
								AvailableBalance = 0
							End Try

						Else
							AvailableBalance = Resident.GetSpendingLimit(CommissaryEntityID)
							indigentIndicator = 2

						End If

					Else
						AvailableBalance = Resident.GetSpendingLimit(CommissaryEntityID)
						indigentIndicator = 0
					End If
				Else
					AvailableBalance = Resident.GetSpendingLimit(CommissaryEntityID)
					indigentIndicator = 0
				End If
				WriteLog("Spending Limit")
				LogToLog4Net("Spending Limit", EventLogType.Debug, New LogWrapper(Me.GetType))

				' Totals are computed over the parent list with this row's current quantity;
				' custCharges is the figure compared with the limit.
				_row.Quantity = Quantity
				'Genie 678
				_ParentList.GetTotals("", 0, custStock, custBalance, custCharges, custTranspot, True, IsIndigentResident, indigentIndicator, 0, 0, ProductPrice)

				' Removes one unit per pass and recomputes totals until the charges fit or the
				' quantity reaches 0. With 1000 cents available and a 300-cent item alone on the
				' order, 4 (1200) drops to 3 (900). The message is SpendingLimit when the charges
				' exceed ResidentMaxPurchaseAmount, otherwise LowBalance.
				Do While (Quantity > 0) And (custCharges > AvailableBalance)
					If custCharges > Globals.GlobalSettings.UserOptions.ResidentMaxPurchaseAmount Then  'amount/cents
						ret.ErrorMessage = Globals.GlobalSettings.UserOptions.SpendingLimitRcptError
						ret.Type = SetQuantityResponse.SetQuantityResponseType.SpendingLimit

					Else
						ret.ErrorMessage = Globals.GlobalSettings.UserOptions.LowBalanceRcptError
						ret.Type = SetQuantityResponse.SetQuantityResponseType.LowBalance
					End If

					_row.LineMessage = ret.ErrorMessage
					Quantity -= 1
					_row.Quantity = Quantity
					'Genie 678
					_ParentList.GetTotals("", 0, custStock, custBalance, custCharges, custTranspot, True, IsIndigentResident, indigentIndicator, 0, 0, ProductPrice)
				Loop
				' After the swap path, balance sources are requested again with 0. If that throws,
				' a cash receipt posts the recorded total balance minus the current primary
				' balance, so 5000 and 3000 give 2000.
				Try
					If Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then

						If BalanceSwapped AndAlso resLimit IsNot Nothing AndAlso resLimit.ProductID = InvProduct.ProductID Then
							Resident.GetCommissaryBalanceSources(CommissaryBalanceSource.Types.SELROLORProperty, 0)

						End If

					End If
				Catch ex As Exception
					Dim newval As Int32 = custTotalBalance - Resident.GetPrimaryAccountBalance
					Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, newval, "Swapping back To Regular Balance because Balance Swap Failed", Transaction.AddTypeEnum.Import, DateNow(), DateNow(), "", 0, 0, False, Nothing, "", 0, Nothing, 0)

				End Try

			End If
			'Genie-592, 665, 678, 679
			If Quantity > 0 Then
				' Runs only for a positive quantity; the origin is web first, then vending when a
				' machine ID is set, else resident, and the checker's message is copied onto the
				' line.
				_ParentList.RestrictionCheck.Resident = Resident
				Dim OriginType As ProductPrice.CostTypeEnum
				If Me.IsWebOrder Then
					OriginType = ProductPrice.CostTypeEnum.Web
				ElseIf Me.VendingMachineID > 0 Then
					OriginType = ProductPrice.CostTypeEnum.Vending
				Else
					OriginType = ProductPrice.CostTypeEnum.Resident
				End If

				Dim _Qty As Integer = Quantity
				_ParentList.RestrictionCheck.Check(Product, ProductPrice, Quantity, ret, InvProduct.PropertyGroupID, LineID, OriginType)
				_row.LineMessage = ret.ErrorMessage
			End If
		End If
		' Always runs, so the final quantity and update stamp are stored on every path.
		_row.Quantity = Quantity
		_row.DateUpdated = DateNow()
		_row.UserUpdated = Globals.GlobalSettings.CurrentUser.UserID
		Return ret
	End Function
#End Region

#Region "Posting Section"
	Public Property InvoiceID() As Integer
		Get
			Return _row.InvoiceID
		End Get
		Set(ByVal Value As Integer)
			_row.InvoiceID = Value
		End Set
	End Property

	Public Property IsPosted() As Boolean
		Get
			Return _row.IsPosted
		End Get
		Set(Value As Boolean)
			_row.IsPosted = Value
		End Set
	End Property

	Public Property CreditInvoiceID() As Integer
		Get
			Return _row.CreditInvoiceID
		End Get
		Set(ByVal Value As Integer)
			_row.CreditInvoiceID = Value
		End Set
	End Property

	Public Property CustomerSiteID() As Integer
		Get
			Return _row.CustomerSiteID
		End Get
		Set(value As Integer)
			_row.CustomerSiteID = value
		End Set
	End Property

	Public Property IsWebOrder() As Boolean
		Get
			Return _row.IsWebOrder
		End Get
		Set(value As Boolean)
			_row.IsWebOrder = value
		End Set
	End Property
	Public Property RemoteEntityID As Int32
		Get
			Return _row.RemoteEntityID
		End Get
		Set(value As Int32)
			_row.RemoteEntityID = value
		End Set
	End Property
	''' <summary>
	''' Kept outside the row and not saved; its only use here is to relax the posted-invoice rule in
	''' Validate.
	''' </summary>
	Private _IsOrphaned As Boolean = False
	Public Property IsOrphaned As Boolean
		Get
			Return _IsOrphaned
		End Get
		Set(value As Boolean)
			_IsOrphaned = value
		End Set
	End Property

	Public Property VendingMachineID As Integer
		Get
			Return _row.VendingMachineID
		End Get
		Set(value As Integer)
			_row.VendingMachineID = value
		End Set
	End Property

	Public Property WebPricePaid As Integer
		Get
			Return _row.WebPricePaid
		End Get
		Set(value As Integer)
			_row.WebPricePaid = value
		End Set
	End Property
#End Region

#Region "Internal functions"

	''' <summary>
	''' IDs must be 1 or more, and a posted line needs an InvoiceID of 1 or more unless it is marked
	''' orphaned.
	''' </summary>
	Protected Overrides Sub Validate()
		If _row.SaleEntityID < 1 Then Throw New System.ArgumentException("Sale Entity must be specified.")
		If _row.OrderEntityID < 1 Then Throw New System.ArgumentException("Order Entity must be specified.")
		If _row.ProductID < 1 Then Throw New System.ArgumentException("Product must be specified.")
		If _row.IsPosted And _row.InvoiceID < 1 And Not _IsOrphaned Then Throw New System.ArgumentException("InvoiceID must be specified at time of posting.")
	End Sub

	''' <summary>
	''' Saves the given rows through TableBase's handler with the Preorders table adapter's
	''' DataAdapter.
	''' </summary>
	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.Preorders.DataAdapter, rows)
	End Sub

#End Region

	''' <summary>
	''' Plain holder of public fields; _Override starts False.
	''' </summary>
	Public Class RestrictionAppliedEventArgs
		Public _Product As Product
		Public _QtyOrdered As Int32
		Public _QtyAllowed As Int32
		Public _Override As Boolean = False
	End Class

End Class
