''' <summary>
''' PendingCashLoad wraps one PendingCashLoadsRow using the same pattern as PayrollDetail. Its
''' constructors either add a defaulted row to a new or given dataset or wrap an existing row, and
''' every property passes straight through to that row. Saving goes through the base DBSaveHandler
''' with the PendingCashLoads adapter, and Validate performs no checks.
''' </summary>
Public Class PendingCashLoad
	Inherits TableBase

	''' <summary>
	''' _Baserow is set to this same row, so the base class saves the data the properties change.
	''' </summary>
	Protected _row As clDatabase.dsPendingCashLoads.PendingCashLoadsRow

#Region "Creation - Deletion"

	''' <summary>
	''' No explicit MyBase.New appears, so Visual Basic calls the parameterless TableBase
	''' constructor implicitly before NewPrep.
	''' </summary>
	Public Sub New()
		NewPrep()

		Dim ds As New clDatabase.dsPendingCashLoads

		NewData(ds)
		NewPost()
	End Sub

	''' <summary>
	''' Wraps the given row without copying, so property changes land in the table that holds it.
	''' </summary>
	Public Sub New(ByRef row As clDatabase.dsPendingCashLoads.PendingCashLoadsRow)
		NewPrep()

		_row = row
		_Baserow = _row

		NewPost()
	End Sub

	Public Sub New(ByRef ds As clDatabase.dsPendingCashLoads)
		NewPrep()

		NewData(ds)
		NewPost()
	End Sub

	''' <summary>
	''' Fills each column except PendingCashLoadID, then adds the row, which marks it Added for the
	''' next save.
	''' </summary>
	Public Sub NewData(ByRef ds As clDatabase.dsPendingCashLoads)
		_row = ds.PendingCashLoads.NewPendingCashLoadsRow
		_Baserow = _row

		' Nothing assigned to these Integer columns converts to 0, so EntityID, StationID,
		' Qty50Cent and CashDrawerID start at 0 like the other quantities.
		_row.EntityID = Nothing			'Entity that this cash load applies to.
		_row.StationID = Nothing
		_row.Qty1 = 0
		_row.Qty2 = 0
		_row.Qty5 = 0
		_row.Qty10 = 0
		_row.Qty20 = 0
		_row.Qty50 = 0
		_row.Qty100 = 0
		_row.Qty1Cent = 0
		_row.Qty5Cent = 0
		_row.Qty10Cent = 0
		_row.Qty25Cent = 0
		_row.Qty50Cent = Nothing
		_row.Qty100Cent = 0
		_row.CashDrawerID = Nothing
		' AddDate keeps 1/1/1900 until a caller sets it, because nothing here stamps the current
		' time.
		_row.AddDate = New Date(1900, 1, 1)	'When this record was created.
		_row.Processed = False
		_row.ItemGuid = Guid.Empty.ToString
		ds.PendingCashLoads.AddPendingCashLoadsRow(_row)
	End Sub
#End Region 'Creation - Deletion

#Region "Public Properties"

	Public ReadOnly Property PendingCashLoadID As Integer
		Get
			Return _row.PendingCashLoadID
		End Get
	End Property
	Public Property EntityID As Integer
		Get
			Return _row.EntityID
		End Get
		Set(value As Integer)
			_row.EntityID = value
		End Set
	End Property
	Public Property StationID As Integer
		Get
			Return _row.StationID
		End Get
		Set(value As Integer)
			_row.StationID = value
		End Set
	End Property
	Public Property Qty1 As Integer
		Get
			Return _row.Qty1
		End Get
		Set(value As Integer)
			_row.Qty1 = value
		End Set
	End Property
	Public Property Qty2 As Integer
		Get
			Return _row.Qty2
		End Get
		Set(value As Integer)
			_row.Qty2 = value
		End Set
	End Property
	Public Property Qty5 As Integer
		Get
			Return _row.Qty5
		End Get
		Set(value As Integer)
			_row.Qty5 = value
		End Set
	End Property
	Public Property Qty10 As Integer
		Get
			Return _row.Qty10
		End Get
		Set(value As Integer)
			_row.Qty10 = value
		End Set
	End Property
	Public Property Qty20 As Integer
		Get
			Return _row.Qty20
		End Get
		Set(value As Integer)
			_row.Qty20 = value
		End Set
	End Property
	Public Property Qty50 As Integer
		Get
			Return _row.Qty50
		End Get
		Set(value As Integer)
			_row.Qty50 = value
		End Set
	End Property
	Public Property Qty100 As Integer
		Get
			Return _row.Qty100
		End Get
		Set(value As Integer)
			_row.Qty100 = value
		End Set
	End Property
	Public Property Qty1Cent As Integer
		Get
			Return _row.Qty1Cent
		End Get
		Set(value As Integer)
			_row.Qty1Cent = value
		End Set
	End Property
	Public Property Qty5Cent As Integer
		Get
			Return _row.Qty5Cent
		End Get
		Set(value As Integer)
			_row.Qty5Cent = value
		End Set
	End Property
	Public Property Qty10Cent As Integer
		Get
			Return _row.Qty10Cent
		End Get
		Set(value As Integer)
			_row.Qty10Cent = value
		End Set
	End Property
	Public Property Qty25Cent As Integer
		Get
			Return _row.Qty25Cent
		End Get
		Set(value As Integer)
			_row.Qty25Cent = value
		End Set
	End Property
	Public Property Qty50Cent As Integer
		Get
			Return _row.Qty50Cent
		End Get
		Set(value As Integer)
			_row.Qty50Cent = value
		End Set
	End Property
	Public Property Qty100Cent As Integer
		Get
			Return _row.Qty100Cent
		End Get
		Set(value As Integer)
			_row.Qty100Cent = value
		End Set
	End Property
	Public Property CashDrawerID As Integer
		Get
			Return _row.CashDrawerID
		End Get
		Set(value As Integer)
			_row.CashDrawerID = value
		End Set
	End Property
	Public Property AddDate As DateTime
		Get
			Return _row.AddDate
		End Get
		Set(value As DateTime)
			_row.AddDate = value
		End Set
	End Property
	Public Property Processed As Boolean
		Get
			Return _row.Processed
		End Get
		Set(value As Boolean)
			_row.Processed = value
		End Set
	End Property
	Public Property ItemGuid As String
		Get
			Return _row.ItemGuid
		End Get
		Set(value As String)
			' ItemGuid passes through modMisc.TruncateStringForDB with the row and column name.
			' Every other property assigns the value unchanged.
			_row.ItemGuid = modMisc.TruncateStringForDB(_row, "ItemGuid", value)
		End Set
	End Property

#End Region 'Public Properties

#Region "Overrides"

	''' <summary>
	''' With no checks here, any values, including the zero IDs from NewData, go on to DBSave.
	''' </summary>
	Protected Overrides Sub Validate()

	End Sub

	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		' Uses the PendingCashLoads data adapter from the global Database object.
		DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PendingCashLoads.DataAdapter, rows)
	End Sub

#End Region 'Overrides
End Class
