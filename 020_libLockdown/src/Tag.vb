' Tag wraps a single row of the Tags table and exposes its columns as properties. Each constructor
' runs NewPrep and then NewPost around the work. The parameterless and dataset constructors add a
' new row with default values, and the row constructor only wraps an existing row. The string
' setters pass values through TruncateStringForDB. Validate and DBSave are the overrides used when
' the base class saves.
Option Explicit On

Public Class Tag
	Inherits TableBase

	Protected _row As clDatabase.dsTags.TagsRow

	Public Sub New()

		NewPrep()

		Dim ds As New clDatabase.dsTags()
		NewData(ds)

		NewPost()
	End Sub

	Public Sub New(ByRef row As clDatabase.dsTags.TagsRow)
		NewPrep()
		_row = row
		' The base class works on _Baserow, so it must refer to the same row as the typed _row.
		MyBase._Baserow = _row
		NewPost()
	End Sub

	Public Sub New(ByRef ds As clDatabase.dsTags)
		NewPrep()
		NewData(ds)
		NewPost()
	End Sub

	Public Sub NewData(ByRef ds As clDatabase.dsTags)

		_row = ds.Tags.NewTagsRow()
		MyBase._Baserow = _row

		' Every column gets a value before AddTagsRow. Name starts empty, so a new tag fails
		' Validate until it is given a name.
		_row.Name = ""
		_row.IsActive = True
		_row.CheckPaidTo = ""
		_row.CheckMemo = ""

		ds.Tags.AddTagsRow(_row)
	End Sub

	Public ReadOnly Property TagID() As Object
		Get
			Return _row.TagID
		End Get
	End Property

	Public Property Name() As String
		Get
			Return _row.Name
		End Get
		Set(ByVal Value As String)
			_row.Name = TruncateStringForDB(_row, "Name", Value, False)
		End Set
	End Property

	Public Property IsActive() As Boolean
		Get
			Return _row.IsActive
		End Get
		Set(Value As Boolean)
			_row.IsActive = Value
		End Set
	End Property

	Public Property CheckPaidTo As String
		Get
			Return _row.CheckPaidTo
		End Get
		Set(value As String)
			_row.CheckPaidTo = TruncateStringForDB(_row, "CheckPaidTo", value, False)
		End Set
	End Property

	Public Property CheckMemo As String
		Get
			Return _row.CheckMemo
		End Get
		Set(value As String)
			_row.CheckMemo = TruncateStringForDB(_row, "CheckMemo", value, False)
		End Set
	End Property

	Public ReadOnly Property DisplayName() As String
		Get
			Dim sName As String
			sName = ""
			' An inactive tag named "Fuel" displays as "Inactive: Fuel", and an active one as just
			' "Fuel".
			If _row.IsActive = False Then sName = sName & "Inactive: "
			sName = sName & _row.Name
			Return sName
		End Get
	End Property

	Protected Overrides Sub Validate()
		Dim sError As String

		If _row.Name.Length = 0 Then
			sError = "Name must be specified."
			Throw New TFValidationException(sError)
		End If
	End Sub

	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		DBSaveHandler(GlobalSettings.Database.TableAdapters.Tags.DataAdapter, rows)
	End Sub
End Class
