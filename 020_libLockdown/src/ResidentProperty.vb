Imports clDatabase
Imports libLockdown.modMisc

''' <summary>
''' One item of property: in the facility's stock (EntityID 0), held by a resident, or released,
''' returned or retired with that resident.
''' </summary>
Public Class ResidentProperty
	Inherits TableBase

	Protected _row As dsResidentProperty.ResidentPropertyRow

	Public Sub New()
		MyBase.New()
		NewPrep()
		Dim ds As New dsResidentProperty
		NewData(ds)
		NewPost()
	End Sub

	Public Sub New(ByRef row As dsResidentProperty.ResidentPropertyRow)
		NewPrep()
		_row = row
		_Baserow = _row
		NewPost()
	End Sub

	Public Sub New(ByRef ds As dsResidentProperty)
		NewPrep()
		NewData(ds)
		NewPost()
	End Sub

	Public Sub NewData(ByRef ds As dsResidentProperty)
		_row = ds.ResidentProperty.NewResidentPropertyRow
		_Baserow = _row

		_row.ItemDescription = ""
		_row.PropertyGroupID = 0
		_row.IsActive = False
		_row.EntityID = 0
		_row("IsVoid") = False
		_row.Location1 = ""
		_row.Location2 = ""
		_row.Location3 = ""
		_row.UserIDReceived = 0
		_row.Amount = 0
		_row.Comment = ""
		_row.DateReceived = DateNow
		_row.DateReleased = NoDate
		_row.ItemNumber = ""
		_row.UserIDReleased = -1
		_row.BatchNumber = ""
		_row.ReleasedTo = ""
		_row.TransID = 0
		_row.Condition = 3
		_row.VendorEntityID = 0
		_row.OriginalValue = 0
		_row.DateRetired = NoDate
		_row.DateFacilityReceived = DateNow
		_row("UserIDFacilityReceived") = 0
		_row.UserIDRetired = 0
		_row("IsRetired") = False
		_row("IsPropertyDeleted") = False
		_row.DatePosted = DateNow
		_row.GUIDReference = System.Guid.NewGuid.ToString
		_row.InventoryEntityID = 0
		_row.DateReturned = NoDate
		_row("IsReturned") = False
		_row.UserIDReturned = 0
		_row.GUIDFacilityReceiveBatch = ""
		_row.GUIDReceiveBatch = ""
		_row.GUIDReleaseBatch = ""
		_row.GUIDReturnBatch = ""
		_row.GUIDRetireBatch = ""
		_row("UserIDUpdate") = 0
		ds.ResidentProperty.AddResidentPropertyRow(_row)
	End Sub

	Public ReadOnly Property ResidentPropertyID() As Integer
		Get
			Return _row.ResidentPropertyID
		End Get
	End Property

	Public Property ItemDescription() As String
		Get
			Return _row.ItemDescription
		End Get
		Set(ByVal Value As String)
			_row.ItemDescription = TruncateStringForDB(_row, "ItemDescription", Value, False)
		End Set
	End Property

	Public Property PropertyGroupID() As Integer
		Get
			Return _row.PropertyGroupID
		End Get
		Set(ByVal Value As Integer)
			_row.PropertyGroupID = Value
		End Set
	End Property

	Public Property IsActive() As Boolean
		Get
			Return _row.IsActive
		End Get
		Set(ByVal Value As Boolean)
			_row.IsActive = Value
		End Set
	End Property

	Public Property EntityID() As Integer
		Get
			Return _row.EntityID
		End Get
		Set(ByVal Value As Integer)
			_row.EntityID = Value
		End Set
	End Property

	Public Property Location1() As String
		Get
			Return _row.Location1
		End Get
		Set(ByVal Value As String)
			_row.Location1 = TruncateStringForDB(_row, "Location1", Value, False)
		End Set
	End Property

	Public Property Location2() As String
		Get
			Return _row.Location2
		End Get
		Set(ByVal Value As String)
			_row.Location2 = TruncateStringForDB(_row, "Location2", Value, False)
		End Set
	End Property

	Public Property Location3() As String
		Get
			Return _row.Location3
		End Get
		Set(ByVal Value As String)
			_row.Location3 = TruncateStringForDB(_row, "Location3", Value, False)
		End Set
	End Property

	Public Property UserIDReceived() As Integer
		Get
			Return _row.UserIDReceived
		End Get
		Set(ByVal Value As Integer)
			_row.UserIDReceived = Value
		End Set
	End Property

	Public Property Amount() As Integer
		Get
			Return _row.Amount
		End Get
		Set(ByVal Value As Integer)
			_row.Amount = Value
		End Set
	End Property

	Public Property Comment() As String
		Get
			Return _row.Comment
		End Get
		Set(ByVal Value As String)
			_row.Comment = TruncateStringForDB(_row, "Comment", Value, False)
		End Set
	End Property

	Public Property DateReceived() As Date
		Get
			Return _row.DateReceived
		End Get
		Set(ByVal Value As Date)
			_row.DateReceived = Value
		End Set
	End Property

	Public Property DateReleased() As Date
		Get
			Return _row.DateReleased
		End Get
		Set(ByVal Value As Date)
			_row.DateReleased = Value
		End Set
	End Property

	Public Property ItemNumber() As String
		Get
			Return _row.ItemNumber
		End Get
		Set(ByVal Value As String)
			_row.ItemNumber = TruncateStringForDB(_row, "ItemNumber", Value, False)
		End Set
	End Property

	Public Property UserIDReleased() As Integer
		Get
			Return _row.UserIDReleased
		End Get
		Set(ByVal Value As Integer)
			_row.UserIDReleased = Value
		End Set
	End Property

	Public Property BatchNumber() As String
		Get
			Return _row.BatchNumber
		End Get
		Set(ByVal Value As String)
			_row.BatchNumber = TruncateStringForDB(_row, "BatchNumber", Value, False)
		End Set
	End Property

	Public Property ReleasedTo() As String
		Get
			Return _row.ReleasedTo
		End Get
		Set(ByVal Value As String)
			_row.ReleasedTo = TruncateStringForDB(_row, "ReleasedTo", Value, False)
		End Set
	End Property

	Public Property Condition() As PropertyCondition
		Get
			Return CType(_row.Condition, PropertyCondition)
		End Get
		Set(ByVal Value As PropertyCondition)
			_row.Condition = CInt(Value)
		End Set
	End Property

	Public Property VendorEntityID() As Integer
		Get
			Return _row.VendorEntityID
		End Get
		Set(ByVal Value As Integer)
			_row.VendorEntityID = Value
		End Set
	End Property

	Public Property OriginalValue() As Integer
		Get
			Return _row.OriginalValue
		End Get
		Set(ByVal Value As Integer)
			_row.OriginalValue = Value
		End Set
	End Property

	Public Property DateRetired() As Date
		Get
			Return _row.DateRetired
		End Get
		Set(ByVal Value As Date)
			_row.DateRetired = Value
		End Set
	End Property

	Public Property DateFacilityReceived() As Date
		Get
			Return _row.DateFacilityReceived
		End Get
		Set(ByVal Value As Date)
			_row.DateFacilityReceived = Value
		End Set
	End Property

	Public Property UserIDRetired() As Integer
		Get
			Return _row.UserIDRetired
		End Get
		Set(ByVal Value As Integer)
			_row.UserIDRetired = Value
		End Set
	End Property

	' The property screen's grid names these fields among its columns (it hides them).
	Public ReadOnly Property UserIDFacilityReceived() As Integer
		Get
			Return CInt(_row("UserIDFacilityReceived"))
		End Get
	End Property

	Public ReadOnly Property IsRetired() As Boolean
		Get
			Return CBool(_row("IsRetired"))
		End Get
	End Property

	Public ReadOnly Property IsPropertyDeleted() As Boolean
		Get
			Return CBool(_row("IsPropertyDeleted"))
		End Get
	End Property

	Public ReadOnly Property DatePosted() As Date
		Get
			Return _row.DatePosted
		End Get
	End Property

	Public ReadOnly Property IsReturned() As Boolean
		Get
			Return CBool(_row("IsReturned"))
		End Get
	End Property

	Public ReadOnly Property UserIDUpdate() As Integer
		Get
			Return _row.UserIDUpdate
		End Get
	End Property

	''' <summary>
	''' The transaction the item was sold or billed with (column TransID); 0 for none.
	''' </summary>
	Public Property TransactionID() As Integer
		Get
			Return _row.TransID
		End Get
		Set(ByVal Value As Integer)
			_row.TransID = Value
		End Set
	End Property

	Public Property GUIDReference() As String
		Get
			Return _row.GUIDReference
		End Get
		Set(ByVal Value As String)
			_row.GUIDReference = TruncateStringForDB(_row, "GUIDReference", Value, False)
		End Set
	End Property

	Public Property InventoryEntityID() As Integer
		Get
			Return _row.InventoryEntityID
		End Get
		Set(ByVal Value As Integer)
			_row.InventoryEntityID = Value
		End Set
	End Property

	Public Property DateReturned() As Date
		Get
			Return _row.DateReturned
		End Get
		Set(ByVal Value As Date)
			_row.DateReturned = Value
		End Set
	End Property

	Public Property UserIDReturned() As Integer
		Get
			Return _row.UserIDReturned
		End Get
		Set(ByVal Value As Integer)
			_row.UserIDReturned = Value
		End Set
	End Property

	Public Property GUIDFacilityReceiveBatch() As String
		Get
			Return _row.GUIDFacilityReceiveBatch
		End Get
		Set(ByVal Value As String)
			_row.GUIDFacilityReceiveBatch = TruncateStringForDB(_row, "GUIDFacilityReceiveBatch", Value, False)
		End Set
	End Property

	Public Property GUIDReceiveBatch() As String
		Get
			Return _row.GUIDReceiveBatch
		End Get
		Set(ByVal Value As String)
			_row.GUIDReceiveBatch = TruncateStringForDB(_row, "GUIDReceiveBatch", Value, False)
		End Set
	End Property

	Public Property GUIDReleaseBatch() As String
		Get
			Return _row.GUIDReleaseBatch
		End Get
		Set(ByVal Value As String)
			_row.GUIDReleaseBatch = TruncateStringForDB(_row, "GUIDReleaseBatch", Value, False)
		End Set
	End Property

	Public Property GUIDReturnBatch() As String
		Get
			Return _row.GUIDReturnBatch
		End Get
		Set(ByVal Value As String)
			_row.GUIDReturnBatch = TruncateStringForDB(_row, "GUIDReturnBatch", Value, False)
		End Set
	End Property

	Public Property GUIDRetireBatch() As String
		Get
			Return _row.GUIDRetireBatch
		End Get
		Set(ByVal Value As String)
			_row.GUIDRetireBatch = TruncateStringForDB(_row, "GUIDRetireBatch", Value, False)
		End Set
	End Property

	''' <summary>
	''' The stored value of an unset release, retire or return date.
	''' </summary>
	Private Shared ReadOnly NoDate As Date = CDate("1/1/1800")

	Public Enum PropertyCondition
		[New] = 1
		Good = 2
		Average = 3
		Fair = 4
		Poor = 5
	End Enum

	''' <summary>
	''' The kinds of property batch a receive, release, return or retire is recorded under.
	''' </summary>
	Public Enum PropertyBatchTypes
		[New] = 0
		RecPropertyBatch = 1
		ptReleaseProperty = 2
		ptReturnProperty = 3
		ptRetireProperty = 4
	End Enum

	Public Function GetConditionName() As String
		Return [Enum].GetName(GetType(PropertyCondition), Condition)
	End Function

	Private Shared Function BatchText(ByVal Batch As Object) As String
		If Batch Is Nothing Then Return ""
		Return Batch.ToString
	End Function

	''' <summary>
	''' Ties the item to the transaction TransactionID, then saves it as below.
	''' </summary>
	Public Sub UpdateProperty(ByVal FixProperty As Boolean, ByVal TransactionID As Long)
		_row.TransID = CInt(TransactionID)
		UpdateProperty(FixProperty)
	End Sub

	''' <summary>
	''' Saves the row: inserted when new, otherwise updated, stamped with the user who changed it.
	''' FixProperty removes the item as though it never existed: every list leaves it out from then on.
	''' </summary>
	Public Sub UpdateProperty(Optional ByVal FixProperty As Boolean = False)
		If FixProperty Then
			_row("IsPropertyDeleted") = True
			_row.IsActive = False
		End If
		_row("UserIDUpdate") = Globals.GlobalSettings.CurrentUser.UserID
		If IsNew Then DBNew() Else DBUpdate()
	End Sub

	''' <summary>
	''' Gives the item to the resident and saves it.
	''' </summary>
	Public Sub Assign(ByVal ResidentEntityID As Integer, ByVal Received As Date, ByVal AssignComment As String, Optional ByVal GUIDReceiveBatch As Object = Nothing)
		_row.EntityID = ResidentEntityID
		_row.DateReceived = Received
		_row.UserIDReceived = Globals.GlobalSettings.CurrentUser.UserID
		_row.GUIDReceiveBatch = BatchText(GUIDReceiveBatch)
		If AssignComment.Length > 0 Then Comment = AssignComment
		_row.IsActive = True
		UpdateProperty()
	End Sub

	''' <summary>
	''' Takes the item back from its resident into the facility's stock and saves it.
	''' </summary>
	Public Sub Unassign()
		_row.EntityID = 0
		_row.GUIDReceiveBatch = ""
		UpdateProperty()
	End Sub

	''' <summary>
	''' Whether Qty more items of this item's group may go to the resident: a property-group limit of
	''' the primary resident restriction caps how many active items of the group a resident may hold.
	''' </summary>
	Public Function IsAssignable(ByVal Resident As FinancialEntity, ByVal Qty As Integer, ByRef Errors As String) As Boolean
		Dim RestrictionID As Integer = Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction
		If Resident Is Nothing OrElse RestrictionID <= 0 Then Return True
		Dim Limits As New RestrictionLimitList
		Limits.DBFind(RestrictionLimitList.DBFindEnum.ByRestrictionID, RestrictionID)
		Dim Limit As RestrictionLimit = Limits.FindPropertyGroup(RestrictionID, PropertyGroupID)
		If Limit Is Nothing Then Return True
		Dim Held As Integer = Resident.GetActivePropertyByGroup(PropertyGroupID).Count
		If Held + Qty > Limit.QtySingle Then
			Errors = ItemDescription & ": limit " & Limit.QtySingle & ", held " & Held & ", requested " & Qty
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' Raised when an item of the credit card storage property group is released, so the screen can
	''' tell staff to hand the card back to the resident.
	''' </summary>
	Public Shared Event CreditCardReleased(ByVal sender As ResidentProperty, ByVal e As EventArgs)

	''' <summary>
	''' Releases the item with its resident and saves it; the resident stays on the row. A stored
	''' credit card (its item number the card service's payment method ID) is deleted from the card
	''' service first; when that fails the item stays held.
	''' </summary>
	Public Sub Release(ByVal ReleaseTo As String, ByVal Released As Date, Optional ByVal GUIDReleaseBatch As Object = Nothing)
		If PropertyGroupID = Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID Then
			Dim Residents As New FinancialEntityList
			Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, EntityID)
			CreditCard.DeleteResidentCreditCard(CInt(ItemNumber), Residents(0).GUIDRef)
		End If
		_row.ReleasedTo = TruncateStringForDB(_row, "ReleasedTo", ReleaseTo, False)
		_row.DateReleased = Released
		_row.UserIDReleased = Globals.GlobalSettings.CurrentUser.UserID
		_row.GUIDReleaseBatch = BatchText(GUIDReleaseBatch)
		_row.IsActive = False
		UpdateProperty()
		If PropertyGroupID = Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID Then RaiseEvent CreditCardReleased(Me, EventArgs.Empty)
	End Sub

	Public Function ValidateForVoidRelease(ByRef Errors As String) As Boolean
		If _row.IsActive OrElse CBool(_row("IsRetired")) OrElse CBool(_row("IsReturned")) Then
			Errors = ItemDescription & " " & ItemNumber & " has not been released."
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' Undoes a release: the item is the resident's again.
	''' </summary>
	Public Sub VoidRelease()
		_row.ReleasedTo = ""
		_row.DateReleased = NoDate
		_row.UserIDReleased = -1
		_row.GUIDReleaseBatch = ""
		_row.IsActive = True
		UpdateProperty()
	End Sub

	Public Function ValidateForRetire(ByRef Errors As String) As Boolean
		If CBool(_row("IsRetired")) Then
			Errors = ItemDescription & " " & ItemNumber & " is already retired."
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' Takes the item out of use for good (worn out, lost) and saves it.
	''' </summary>
	Public Sub Retire(Optional ByVal GUIDRetireBatch As Object = Nothing)
		_row("IsRetired") = True
		_row.DateRetired = DateNow()
		_row.UserIDRetired = Globals.GlobalSettings.CurrentUser.UserID
		_row.GUIDRetireBatch = BatchText(GUIDRetireBatch)
		_row.IsActive = False
		UpdateProperty()
	End Sub

	''' <summary>
	''' Only an item that a resident holds can be returned.
	''' </summary>
	Public Function ValidateForReturn(ByVal Group As PropertyGroup, ByRef Errors As String) As Boolean
		If _row.EntityID <= 0 OrElse Not _row.IsActive Then
			Errors = ItemDescription & " " & ItemNumber & " is not assigned to a resident."
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' Marks the resident's item returned and, where the group tracks inventory, puts an unassigned
	''' copy back in stock at the Inventory location (under the group's return group when it has one).
	''' </summary>
	Public Sub ReturnProperty(ByVal Returned As Date, ByVal Inventory As FinancialEntity, ByVal Group As PropertyGroup, Optional ByVal GUIDReturnBatch As Object = Nothing)
		_row("IsReturned") = True
		_row.DateReturned = Returned
		_row.UserIDReturned = Globals.GlobalSettings.CurrentUser.UserID
		_row.GUIDReturnBatch = BatchText(GUIDReturnBatch)
		_row.IsActive = False
		UpdateProperty()

		If Group IsNot Nothing AndAlso Group.IsInventoryTracked Then
			Dim Stock As New ResidentProperty
			Stock.ItemDescription = ItemDescription
			Stock.ItemNumber = ItemNumber
			Stock.BatchNumber = BatchNumber
			Stock.Amount = Amount
			Stock.OriginalValue = OriginalValue
			Stock.Condition = Condition
			Stock.VendorEntityID = VendorEntityID
			Stock.PropertyGroupID = If(Group.ReturnPropertyGroupID > 0, Group.ReturnPropertyGroupID, PropertyGroupID)
			If Inventory IsNot Nothing Then Stock.InventoryEntityID = Inventory.EntityID Else Stock.InventoryEntityID = InventoryEntityID
			Stock.DateFacilityReceived = Returned
			Stock.IsActive = True
			Stock.DBNew()
		End If
	End Sub

	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.ResidentProperty.DataAdapter, rows)
	End Sub

End Class
