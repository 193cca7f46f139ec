' Wraps one VendingMachines data row and acts as the server side of a two-step vend. VendRequest
' checks a resident, a machine and a product, then posts a preorder and an invoice inside one
' database transaction. CompleteVendRequest credits one unit back when the machine reports that
' the vend failed. Instance properties read and write straight through _row. The inventory, price
' list and location are loaded lazily by LoadInheritedValue, which falls back to the machine's
' customer when the machine's own ID is below 1. Both shared vend methods use the global machine
' list and load it first if it is empty.
Imports clDatabase
Imports libDebitCards.clTransactionManagement
Imports libPG

Public Class VendingMachine
	Inherits TableBase

#Region " CLASS DECLARATIONS"

	''' <summary>
	''' Typed row behind every property; each constructor also points _Baserow at this same row so
	''' the base class works on it.
	''' </summary>
	Protected _row As dsVendingMachines.VendingMachinesRow

	''' <summary>
	''' Lazily filled caches. The Get methods and the Customer property load them on first use, and
	''' some reload when the row's matching ID field has changed.
	''' </summary>
	Private _Customer As FinancialEntity = Nothing
	Private _Inventory As FinancialEntity = Nothing
	Private _InventoryProducts As InventoryProductList = Nothing
	Private _PriceList As PriceList = Nothing
	Private _ProductPriceList As ProductPriceList = Nothing
	Private _VendingLocation As VendingLocation = Nothing

#End Region

#Region " CLASS CONSTRUCTOR"

	''' <summary>
	''' Shared across all instances and held only around SaleEntity.Invoice in VendRequest, so
	''' concurrent vend requests in this process create invoices one at a time.
	''' </summary>
	Shared _VendLock As New Object

	''' <summary>
	''' Creates a brand-new machine in its own fresh dataset. NewPrep runs before the row exists and
	''' NewPost after it, the same order the other constructors use.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'-------------------------------------------------
		' Class construction for new elements
		'-------------------------------------------------
		NewPrep()

		' Instantiate the appropriate data source table
		Dim ds As New clDatabase.dsVendingMachines

		' Create an appropriate data row
		NewData(ds)

		NewPost()

	End Sub

	''' <summary>
	''' Wraps an existing row without setting defaults or adding it to a table. All caches start as
	''' Nothing, so the first Get call loads them.
	''' </summary>
	Public Sub New(ByRef row As clDatabase.dsVendingMachines.VendingMachinesRow)

		'-------------------------------------------------
		' Class construction for copy elements
		'-------------------------------------------------
		NewPrep()

		' Link to the supplied data row
		_row = row

		' _Baserow and _row must refer to the same row, or base-class work would act on a
		' different record.
		_Baserow = _row

		NewPost()

	End Sub

	''' <summary>
	''' Adds the new row to the caller's dataset, so several new machines can share one dataset and
	''' be saved together.
	''' </summary>
	Public Sub New(ByRef ds As clDatabase.dsVendingMachines)

		'-------------------------------------------------
		' Class construction for new elements
		'-------------------------------------------------
		NewPrep()

		' Create an appropriate data row
		NewData(ds)

		NewPost()

	End Sub

	Private Sub NewData(ByRef ds As clDatabase.dsVendingMachines)

		' Generate a new row
		_row = ds.VendingMachines.NewVendingMachinesRow
		_Baserow = _row

		' Apply appropriate initial settings
		_row.MachineName = String.Empty
		_row.GUIDReference = String.Empty
		_row.IsActive = True
		' An ID below 1 tells LoadInheritedValue to take this value from the customer instead.
		' CustomerID 0 fails Validate, so the caller must set a real customer before saving.
		_row.InventoryID = -1
		_row.PricelistID = -1
		_row.CustomerID = 0
		_row.VendingLocationID = -1
		_row.IsOnsite = False

		' Because this list is not Nothing, GetInventoryProducts returns it empty without loading
		' anything until GetInventory triggers a load that replaces it.
		_InventoryProducts = New InventoryProductList

		' Add the row to the data source table
		ds.VendingMachines.AddVendingMachinesRow(_row)

	End Sub

#End Region

#Region " CLASS PROPERTIES"

	Public Property VendingMachineID() As Integer
		Get
			Return _row.VendingMachineID
		End Get
		Set(ByVal Value As Integer)
			_row.VendingMachineID = Value
		End Set
	End Property

	Public Property MachineName As String
		Get
			Return _row.MachineName
		End Get
		Set(ByVal Value As String)
			_row.MachineName = Value
		End Set
	End Property

	Public Property GUIDReference As String
		Get
			Return _row.GUIDReference
		End Get
		Set(ByVal Value As String)
			_row.GUIDReference = Value
		End Set
	End Property

	Public Property IsActive As Boolean
		Get
			Return _row.IsActive
		End Get
		Set(ByVal Value As Boolean)
			_row.IsActive = Value
		End Set
	End Property

	Public Property InventoryID As Integer
		Get
			Return _row.InventoryID
		End Get
		Set(ByVal Value As Integer)
			_row.InventoryID = Value
		End Set
	End Property

	Public Function GetInventory() As FinancialEntity

		' Reloads when nothing is cached or when the cached entity's ID no longer matches
		' InventoryID. The load also replaces _InventoryProducts. When CustomerID is 0 or less,
		' the load exits early and the cache is left as it was.
		If IsNothing(_Inventory) OrElse Not _Inventory.EntityID = Me.InventoryID Then LoadInheritedValue(InheritedValueEnum.Inventory)

		Return _Inventory
	End Function

	Public Function GetInventoryProducts() As InventoryProductList

		' Checks only for Nothing. After InventoryID changes, the old list is kept until
		' GetInventory reloads the inventory.
		If IsNothing(_InventoryProducts) Then LoadInheritedValue(InheritedValueEnum.Inventory)

		Return _InventoryProducts
	End Function

	Public Property PriceListID As Integer
		Get
			Return _row.PricelistID
		End Get
		Set(ByVal Value As Integer)
			_row.PricelistID = Value
		End Set
	End Property

	Public Function GetPriceList() As PriceList

		' Reloads when nothing is cached or when PriceListID has changed since the last load.
		If IsNothing(_PriceList) OrElse Not _PriceList.PriceListID = Me.PriceListID Then LoadInheritedValue(InheritedValueEnum.Pricelist)

		Return _PriceList
	End Function

	Public Function GetProductPrices() As ProductPriceList

		' Loaded once and never refreshed. It stays tied to the price list cached at that moment,
		' even if PriceListID changes later.
		If IsNothing(_ProductPriceList) Then

			If IsNothing(_PriceList) Then LoadInheritedValue(InheritedValueEnum.Pricelist)

			_ProductPriceList = New ProductPriceList
			_ProductPriceList.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListID, _PriceList.PriceListID)

		End If

		Return _ProductPriceList
	End Function

	Public Property CustomerID() As Integer
		Get
			Return _row.CustomerID
		End Get
		Set(ByVal Value As Integer)
			_row.CustomerID = Value
		End Set
	End Property

	Public Property VendingLocationID() As Integer
		Get
			Return _row.VendingLocationID
		End Get
		Set(ByVal Value As Integer)
			_row.VendingLocationID = Value
		End Set
	End Property

	Public Property Customer As FinancialEntity
		Get

			' Loads only for a positive CustomerID. The setter replaces the cached entity but does
			' not change CustomerID.
			If IsNothing(_Customer) AndAlso _row.CustomerID > 0 Then LoadCustomer()

			Return _Customer
		End Get
		Set(ByVal Value As FinancialEntity)
			_Customer = Value
		End Set
	End Property


	Public Property IsOnsite() As Boolean
		Get
			Return _row.IsOnsite
		End Get
		Set(ByVal Value As Boolean)
			_row.IsOnsite = Value
		End Set
	End Property

	Public Function GetVendingLocation() As VendingLocation

		' Reloads when VendingLocationID differs from the cached location's ID. The load also
		' fills in the location's details.
		If IsNothing(_VendingLocation) OrElse Not _VendingLocation.VendingLocationID = Me.VendingLocationID Then LoadInheritedValue(InheritedValueEnum.VendingLocation)

		Return _VendingLocation
	End Function

#End Region

#Region " BASE METHOD OVERRIDES"

	Protected Overrides Sub Validate()

		' Base-class checks run first. A negative CustomerID gets past the zero test here.
		MyBase.Validate()

		'-------------------------------------------------
		' Test validity of field entries
		'-------------------------------------------------

		If String.IsNullOrEmpty(_row.MachineName) Then Throw New ArgumentException("You must specify a MachineName")

		' GUIDReference is required only while the machine is active, so an inactive machine can
		' be saved without one.
		If _row.CustomerID = 0 Then Throw New ArgumentException("You must specify a CustomerID")

		'-------------------------------------------------
		' If using business "Actives",ensure that this record can be Activated
		'-------------------------------------------------

		If _row.IsActive Then

			'-------------------------------------------------
			' Can not be activated without a GUIDReference
			'-------------------------------------------------

			If String.IsNullOrEmpty(_row.GUIDReference) Then Throw New ArgumentException("You must specify a GUIDReference")

		End If

	End Sub

	''' <summary>
	''' Saves through the DataAdapter of the global VendingMachines table adapter.
	''' </summary>
	Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
		'---------------------------------------------------------
		' Save the data
		'---------------------------------------------------------
		DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.VendingMachines.DataAdapter, rows)


	End Sub

#End Region

#Region " CLASS FUNCTIONS"
	Private Sub LoadCustomer()
		' Skips the query when the cached customer already matches. If no entity is found for the
		' ID, _Customer keeps its previous value.
		If CustomerID > 0 AndAlso (IsNothing(_Customer) OrElse CustomerID <> _Customer.CustomerID) Then

			Dim fes As New FinancialEntityList
			fes.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, CustomerID)
			If fes.Count > 0 Then _Customer = fes(0)

		End If
	End Sub

	Private Enum InheritedValueEnum
		Inventory
		Pricelist
		VendingLocation
	End Enum
	''' <summary>
	''' Resolves one of three values. If the machine's own ID is at least 1, that ID is used
	''' directly; otherwise the value comes from the machine's customer. With no positive CustomerID
	''' it returns and leaves every cache unchanged.
	''' </summary>
	Private Sub LoadInheritedValue(ValueType As InheritedValueEnum)

		'sanity
		If Me.CustomerID <= 0 Then Exit Sub

		'check for local
		Dim InheritedID As Integer = -1
		Select Case ValueType
			Case InheritedValueEnum.Inventory : InheritedID = Me.InventoryID
			Case InheritedValueEnum.Pricelist : InheritedID = Me.PriceListID
			Case InheritedValueEnum.VendingLocation : InheritedID = Me.VendingLocationID
		End Select


		' Worked example: InventoryID -1 loads the customer. If the customer's InventoryID is 0,
		' the first global inventory location is used; if it is 7, Find(7) is used.
		If InheritedID < 1 Then
			'try customer

			LoadCustomer()

			Select Case ValueType
				Case InheritedValueEnum.Inventory
					InheritedID = _Customer.InventoryID

					If InheritedID = 0 Then
						_Inventory = Globals.GlobalSettings.InventoryLocations(0)
					Else
						_Inventory = Globals.GlobalSettings.InventoryLocations.Find(InheritedID)
					End If

					' The product list always comes from whichever inventory location was just
					' chosen, keeping the two caches in step.
					_InventoryProducts = _Inventory.GetInventoryProducts
				Case InheritedValueEnum.Pricelist
					_PriceList = _Customer.GetPricelist
				Case InheritedValueEnum.VendingLocation
					_VendingLocation = _Customer.GetVendingLocation
					' Details are loaded only when the customer actually has a location.
					If Not IsNothing(_VendingLocation) Then _VendingLocation.LoadDetails()
			End Select


		Else

			Select Case ValueType
				Case InheritedValueEnum.Inventory

					' Uses the machine's own inventory ID to look up the global inventory
					' location.
					_Inventory = Globals.GlobalSettings.InventoryLocations.Find(InheritedID)
					_InventoryProducts = _Inventory.GetInventoryProducts

				Case InheritedValueEnum.Pricelist
					Dim prs As New PriceListList
					prs.DBFind(PriceListList.DBFindEnum.ByID, InheritedID)
					' If no price list has this ID, _PriceList keeps its previous value.
					If prs.Count > 0 Then _PriceList = prs.Item(0)

				Case InheritedValueEnum.VendingLocation

					Dim vls As New VendingLocationList
					vls.DBFind(True, VendingLocationList.DBFindEnum.ByVendingLocationID, InheritedID)
					If vls.Count > 0 Then
						_VendingLocation = vls.Item(0)
						_VendingLocation.LoadDetails()
					End If

			End Select

		End If

	End Sub

	''' <summary>
	''' Failure is the first member and therefore the enum's default value. VendRequest uses it to
	''' mean that no outcome has been chosen yet.
	''' </summary>
	Public Enum VendProductResponseEnum
		Failure
		Success
		InvalidResident
		InvalidMachine
		InvalidProductCode
		MachineInactive
		ProductInactive
		NSF
		NotAllowed
	End Enum
	''' <summary>
	''' The checks run in a fixed order, and each returns a code before anything is written:
	''' resident, machine, product, active flags, price, balance, ordering block, machine inventory.
	''' ResponseMessage is set only once AddPreorder has run.
	''' </summary>
	Public Shared Function VendRequest(ByVal ResidentGUID As String, ByVal MachineGUID As String, ByVal ProductCode As String, ByVal Quantity As Integer, ByRef ResponseMessage As String) As VendProductResponseEnum

		'check the resident
		Dim fes As New FinancialEntityList()
		fes.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, ResidentGUID)

		If fes.Count < 1 OrElse IsNothing(fes(0)) Then 'GUID is not properly registered
			Return VendProductResponseEnum.InvalidResident
		ElseIf fes(0).IsActive = False Then
			Return VendProductResponseEnum.InvalidResident
		End If

		' The global machine list is loaded on demand the first time a request finds it empty.
		If Globals.GlobalSettings.VendingMachines.Count <= 0 Then Globals.GlobalSettings.LoadVendingMachines()

		'check the machine
		Dim Machine As VendingMachine = Globals.GlobalSettings.VendingMachines.FindByType(VendingMachineList.FindEnum.ByMachineGUID, MachineGUID)

		If IsNothing(Machine) Then Return VendProductResponseEnum.InvalidMachine

		'Check the product code
		Dim Product As Product = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, ProductCode)
		If IsNothing(Product) Then Return VendProductResponseEnum.InvalidProductCode


		'SECONDARY CHECKS:
		Dim Resident As FinancialEntity = fes(0)

		'ensure the Machine is active
		If Machine.IsActive = False Then Return VendProductResponseEnum.MachineInactive

		'Ensure the product is active
		If Product.IsActive = False Then Return VendProductResponseEnum.ProductInactive

		'Find the price for this product using the pricelist for the machine
		Dim PriceList As PriceList = Machine.GetPriceList()
		' This throws outside the Try block, so the exception reaches the caller rather than being
		' logged and returned as Failure.
		If IsNothing(PriceList) Then Throw New Exception(String.Format("Missing PriceList for this machine. GUID: {0}.", MachineGUID, MachineGUID))
		Dim ProductPrices As New ProductPriceList
		' Queries prices fresh for each request rather than using the machine's cached
		' GetProductPrices list.
		ProductPrices.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListID, PriceList.PriceListID)

		'got an object with the product price
		Dim price As ProductPrice = ProductPrices.Find(ProductPriceList.FindEnum.ByProductID, Product.ProductID)

		'Ensure the machine can sell it
		If IsNothing(price) OrElse Not (Not Product.WarehouseOutOfStock AndAlso price.IsActiveVend) OrElse price.OutOfStock Then Return VendProductResponseEnum.ProductInactive

		'Get the balance of the resident (including BA Credits)
		If price.VendPrice > Resident.GetPrimaryAccountBalance AndAlso Not price.IsIndigent Then Return VendProductResponseEnum.NSF


		If IsOrderingBlocked(Resident.ResidentIDString) Then Return VendProductResponseEnum.NotAllowed

		'Get Machine Inventory and check to see if the product has a location
		Dim MachineInventoryItems As InventoryProductList = Machine.GetInventoryProducts()
		Dim MachineInventory As InventoryProduct = MachineInventoryItems.Find(InventoryProductList.FindEnum.ByProductID, Product.ProductID)

		' The product must be stocked in this machine, and its onsite flag must match the
		' machine's. A mismatch is reported the same way as an unknown code.
		If IsNothing(MachineInventory) Then 'Product is not in this machine
			Return VendProductResponseEnum.InvalidProductCode
		ElseIf Not MachineInventory.IsOnsiteItem = Machine.IsOnsite Then
			Return VendProductResponseEnum.InvalidProductCode
		End If


		' Preorders are scoped to this machine's ID.
		Dim Preorders As PreorderList = Resident.GetVendingPreorders(Machine.VendingMachineID)

		Dim Response As New SetQuantityResponse
		' Stays Failure until a response is mapped. The Catch block writes an event log entry only
		' while it is still Failure.
		Dim OuterResponse As VendProductResponseEnum = VendProductResponseEnum.Failure
		' Records that the Else branch already rolled back, so the Catch block does not roll back
		' a second time.
		Dim ManuallyRolledBack As Boolean = False

		' Perform as atomic transaction 
		Try
			Dim SaleEntity As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.DefaultSaleEntityID())
			' Joins the transaction before AddPreorder, so the preorder writes and the invoice are
			' committed or rolled back together.
			Globals.GlobalSettings.Database.JoinTransaction()

			Dim PostedQuantity As Integer = 0
			Response = Preorders.AddPreorder(Product, Resident, SaleEntity, ProductCode, Quantity, 0, PostedQuantity, False, ProductPrices, Globals.GlobalSettings.OnsiteCustomer, True, MachineInventoryItems, PreorderList.CollectSplitOption.False, Machine.VendingMachineID)

			Select Case Response.Type
				Case SetQuantityResponse.SetQuantityResponseType.NotLimited
					' Example: 3 requested but only 2 posted gives NotAllowed, and the whole
					' transaction is rolled back.
					If PostedQuantity < Quantity Then
						OuterResponse = VendProductResponseEnum.NotAllowed
					Else
						OuterResponse = VendProductResponseEnum.Success
					End If
				Case SetQuantityResponse.SetQuantityResponseType.AccountClosed : OuterResponse = VendProductResponseEnum.InvalidResident
				Case SetQuantityResponse.SetQuantityResponseType.BelowMinimum : OuterResponse = VendProductResponseEnum.NotAllowed
				Case SetQuantityResponse.SetQuantityResponseType.BadItem : OuterResponse = VendProductResponseEnum.InvalidProductCode
				Case SetQuantityResponse.SetQuantityResponseType.CommissaryBlocked : OuterResponse = VendProductResponseEnum.NotAllowed
				Case SetQuantityResponse.SetQuantityResponseType.InterfaceFailure : OuterResponse = VendProductResponseEnum.NotAllowed
				Case SetQuantityResponse.SetQuantityResponseType.NotAuthorized : OuterResponse = VendProductResponseEnum.NotAllowed
				Case SetQuantityResponse.SetQuantityResponseType.OutOfStock : OuterResponse = VendProductResponseEnum.NotAllowed
				Case SetQuantityResponse.SetQuantityResponseType.PrivilegeLimit : OuterResponse = VendProductResponseEnum.NotAllowed
				Case SetQuantityResponse.SetQuantityResponseType.RestrictionLimit : OuterResponse = VendProductResponseEnum.NotAllowed
				Case SetQuantityResponse.SetQuantityResponseType.SpendingLimit : OuterResponse = VendProductResponseEnum.NSF
				Case Else : OuterResponse = VendProductResponseEnum.Failure
			End Select

			' The message is passed back to the caller whatever the outcome.
			ResponseMessage = Response.ErrorMessage

			If OuterResponse = VendProductResponseEnum.Success Then
				' Only a full success saves the preorders and goes on to invoicing; every other
				' outcome rolls back.
				Preorders.DBUpdate()

				Dim IsIndigent As Boolean = False
				' The sale moves to the indigent fund only when both the price and the resident
				' are flagged indigent.
				If price.IsIndigent AndAlso Resident.IsIndigent Then
					IsIndigent = True
					SaleEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.IndigentSalesEntityID)
					If IsNothing(SaleEntity) Then Throw New ArgumentNullException("Missing Indigent Fund")
				End If

				Dim InvoiceID As Integer = 0

				SyncLock _VendLock

					InvoiceID = SaleEntity.Invoice(Globals.GlobalSettings.Database, "Vending Machine Purchase", False, modMisc.DateNow, modMisc.DateNow, "", Machine.IsOnsite, IsIndigent, SaleEntity.EntityID, False, Nothing, Nothing, Resident.EntityID, Resident.PrimaryBankAccountID, True, False, -1, True)

				End SyncLock

				' An InvoiceID of 0 is treated as nothing having been posted. The exception lands
				' in the Catch block, which rolls back.
				If InvoiceID = 0 Then Throw New EmptyOrderPostingException
				Globals.GlobalSettings.Database.CommitTransaction()
			Else
				ManuallyRolledBack = True
				Globals.GlobalSettings.Database.RollbackTransaction()
			End If
		Catch ex As Exception
			If Not ManuallyRolledBack Then
				Globals.GlobalSettings.Database.RollbackTransaction()
			End If

			' An exception raised after a code such as Success was chosen is rolled back and still
			' returns Failure, but it is not logged.
			If OuterResponse = VendProductResponseEnum.Failure Then
				EventLogEntry(GetType(VendingMachine), String.Format("{0} - Error when attempting to vend a product for Vending Machine '{1}'.  Error: {2}", MachineGUID, Machine.MachineName, ex.ToString), EventLogType.Error)
			End If

			Return VendProductResponseEnum.Failure
		End Try

		Return OuterResponse
	End Function

	Public Enum VendCompleteResponseEnum
		Failure
		Success
	End Enum
	''' <summary>
	''' Called after the physical vend. When VendSuccess is True it returns Success without touching
	''' the database. When it is False, it finds the resident's posted vend for this machine and
	''' product and credits one unit on a credit invoice.
	''' </summary>
	Public Shared Function CompleteVendRequest(ByVal ResidentGUID As String, ByVal MachineGUID As String, ByVal ProductCode As String, ByVal VendSuccess As Boolean) As VendCompleteResponseEnum

		If VendSuccess = False Then

			'check the resident
			Dim fes As New FinancialEntityList()
			fes.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, ResidentGUID)

			If fes.Count < 1 OrElse IsNothing(fes(0)) Then 'GUID is not properly registered
				Return VendCompleteResponseEnum.Failure
			ElseIf fes(0).IsActive = False Then
				Return VendCompleteResponseEnum.Failure
			End If


			If Globals.GlobalSettings.VendingMachines.Count <= 0 Then Globals.GlobalSettings.LoadVendingMachines()

			'check the machine
			Dim Machine As VendingMachine = Globals.GlobalSettings.VendingMachines.FindByType(VendingMachineList.FindEnum.ByMachineGUID, MachineGUID)

			If IsNothing(Machine) Then Return VendCompleteResponseEnum.Failure

			'Check the product code
			Dim Product As Product = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, ProductCode)
			If IsNothing(Product) Then Return VendCompleteResponseEnum.Failure


			'SECONDARY CHECKS:
			Dim Customer As FinancialEntity = fes(0)

			'get posted preorder
			Dim Preorders As New PreorderList
			' Only the first preorder returned is used. Finding none throws rather than returning
			' Failure.
			Preorders.DBFind(True, PreorderList.DBFindEnum.PostedVendOrderByResidentVendMachineAndProduct, Customer.EntityID, Machine.VendingMachineID, Product.ProductID)

			If Not (Preorders.Count > 0) Then Throw New ArgumentException("Could not locate the resident's previous order.")

			Dim Invoices As New InvoiceList
			Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, Preorders.Item(0).InvoiceID)

			If Invoices.Count > 0 Then
				Dim SaleEntity As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Invoices.Item(0).SaleEntityID)
				Dim Invoice As Invoice = Invoices.Item(0)

				Dim VendingCustomer As FinancialEntity = Machine.Customer
				If IsNothing(VendingCustomer) Then Throw New ArgumentException("Could not locate the vending machine's customer.")

				Dim Detail As CustomerDetail = VendingCustomer.GetCustomerDetail()
				If IsNothing(Detail) Then Throw New ArgumentException("Could not locate the vending machine's customer detail.")

				Dim Details As New InvoiceDetailList
				Details.InvoiceID = Invoices.Item(0).InvoiceID
				Details.DBFind(True, InvoiceDetailList.DBFindEnum.ByOrderingEntity, Customer.EntityID)
				' Filters the details to this product, newest first, so Item(0) is the most recent
				' line for it.
				Details.ActivateFilter(String.Format("ProductID = {0}", Product.ProductID), "InvoiceDetailID Desc", DataViewRowState.CurrentRows)

				If Details.Count > 0 Then
					Dim InvDetail As InvoiceDetail = Details.Item(0)

					Dim CreditReasons As New CreditReasonList
					Dim CreditReason As CreditReason = Nothing

					' Onsite invoices use local credit reasons and the customer detail's default
					' reason. Other invoices use imported reasons and the GUID string from the
					' user options; if that string fails to parse, g stays empty and the method
					' throws.
					If Invoice.IsOnsite Then
						CreditReasons.DBFind(True, CreditReasonList.DBFindEnum.AllLocalCurrent, 1)
					Else
						CreditReasons.DBFind(True, CreditReasonList.DBFindEnum.AllImportedCurrent, 1)
					End If

					' When no credit reasons are found, the credit still goes ahead without one.
					If CreditReasons.Count > 0 Then
						Dim g As Guid = Guid.Empty

						If Invoice.IsOnsite Then
							g = Detail.DefaultNormalCreditReason
						Else
							Guid.TryParse(Globals.GlobalSettings.UserOptions.OrderCreditReasonDefaultNormalReason, g)
						End If

						If g = Guid.Empty Then Throw New ArgumentException("Credit reason is not set")
						CreditReason = CreditReasons.Find(CreditReasonList.FindEnum.ByGUIDRef, g)
						If IsNothing(CreditReason) Then Throw New ArgumentException("Could not locate the specified credit reason.")
					End If

					' Example: shipped 1 and credited 0 leaves 1 creditable. Shipped 1 and
					' credited 1 leaves 0, so nothing is written and the method falls through to
					' Failure.
					Dim CanCreditQuantity As Integer = InvDetail.QtyShipped - InvDetail.QtyCredited

					If CanCreditQuantity >= 1 Then

						Try

							Globals.GlobalSettings.Database.JoinTransaction()

							' Marks exactly one unit as pending credit, whatever quantity was
							' originally vended.
							InvDetail.QtyPendingCredit += 1
							If Not IsNothing(CreditReason) Then InvDetail.CreditReason = CreditReason.CreditReasonID
							InvDetail.DBUpdate()

							' The True argument, together with the credit description, turns this
							' call into a credit invoice against the original sale entity and
							' resident.
							SaleEntity.Invoice(Globals.GlobalSettings.Database, "Vending Machine Purchase Credit" _
												  , True _
												  , Date.Now _
												  , Date.Now _
												  , "", Machine.IsOnsite _
												  , Invoices(0).IsIndigent _
												  , SaleEntity.EntityID _
												  , False _
												  , Nothing _
												  , Nothing, Customer.EntityID, Customer.PrimaryBankAccountID, True, False, -1, True)


							Globals.GlobalSettings.Database.CommitTransaction()
							Return VendCompleteResponseEnum.Success

						Catch ex As Exception
							' Rolls back and then rethrows, so callers see the original exception
							' rather than a Failure code.
							Globals.GlobalSettings.Database.RollbackTransaction()
							Throw
						End Try
					End If
				Else
					Return VendCompleteResponseEnum.Failure
				End If

			Else
				Throw New ArgumentException("Could not locate the invoice for our previous vend.")
			End If

			Return VendCompleteResponseEnum.Failure
		Else
			Return VendCompleteResponseEnum.Success
		End If
	End Function

	''' <summary>
	''' Builds an unsaved machine in its own new dataset. It copies the customer, inventory, price
	''' list, location and onsite settings, but starts inactive with an empty-GUID reference, so it
	''' needs its own GUIDReference before it is activated.
	''' </summary>
	Public Function CopyVendingMachine(ByVal NewMachineName As String) As VendingMachine

		Dim VM As New VendingMachine
		With VM
			.CustomerID = CustomerID
			.InventoryID = InventoryID
			.PriceListID = PriceListID
			.VendingLocationID = VendingLocationID
			.MachineName = NewMachineName
			.GUIDReference = Guid.Empty.ToString("D")
			.IsActive = False
			.IsOnsite = IsOnsite
		End With

		Return VM
	End Function
#End Region

End Class
