Imports clDatabase

''' <summary>
''' Base of every entity class: one typed row (_Baserow) of a typed DataSet. A derived class sets
''' _Baserow in its constructors between NewPrep and NewPost, checks its values in Validate and
''' writes its rows in DBSave, normally through DBSaveHandler and the table's TableAdapter.
''' DBNew and DBUpdate run inside the caller's database transaction: they join it, and a failure
''' rolls the joined transaction back and rethrows.
''' </summary>
Public Class TableBase

	Protected _Baserow As DataRow

	Protected _DBSaveReload As Boolean = True

	''' <summary>
	''' The ledger transaction under which the entity is changed; an entity hands it on to the
	''' entities it creates or changes with it (see FinancialEntity.OpenEntity).
	''' </summary>
	Public Property Transaction() As Transaction

	''' <summary>
	''' Called first by the derived constructors.
	''' </summary>
	Protected Overridable Sub NewPrep()
	End Sub

	''' <summary>
	''' Called last by the derived constructors, once _Baserow is set.
	''' </summary>
	Protected Overridable Sub NewPost()
	End Sub

	''' <summary>
	''' Throws when the row may not be saved.
	''' </summary>
	Protected Overridable Sub Validate()
	End Sub

	Protected Overridable Sub DBNewPrep()
	End Sub

	Protected Overridable Sub DBNewPost()
	End Sub

	''' <summary>
	''' Called by DBUpdate before and after the row's changes are written.
	''' </summary>
	Protected Overridable Function DBUpdatePrep() As Object
		Return Nothing
	End Function

	Protected Overridable Function DBUpdatePost() As Object
		Return Nothing
	End Function

	''' <summary>
	''' Called before a row marked deleted is written.
	''' </summary>
	Protected Overridable Function DBDeletePrep() As Object
		Return Nothing
	End Function

	''' <summary>
	''' Writes the rows to the database.
	''' </summary>
	Protected Overridable Sub DBSave(ByRef rows() As DataRow)
		Throw New System.ApplicationException("DBSave not overriden by child class.")
	End Sub

	''' <summary>
	''' Writes the rows through the table's data adapter. With DBSaveReload off, the values the
	''' database sends back after an insert or update are not read into the row.
	''' </summary>
	Protected Sub DBSaveHandler(ByVal Adapter As IDbDataAdapter, ByRef rows() As DataRow)
		Dim da As SqlClient.SqlDataAdapter = CType(Adapter, SqlClient.SqlDataAdapter)
		Dim Commands() As IDbCommand = {da.InsertCommand, da.UpdateCommand}
		Dim Sources(1) As UpdateRowSource
		For i As Integer = 0 To 1
			If Commands(i) IsNot Nothing Then
				Sources(i) = Commands(i).UpdatedRowSource
				If Not _DBSaveReload Then Commands(i).UpdatedRowSource = UpdateRowSource.None
			End If
		Next
		Try
			da.Update(rows)
		Finally
			For i As Integer = 0 To 1
				If Commands(i) IsNot Nothing Then Commands(i).UpdatedRowSource = Sources(i)
			Next
		End Try
	End Sub

	''' <summary>
	''' Inserts the new row. UseDatabase names the database whose transaction is joined; Nothing
	''' means the current thread's database.
	''' </summary>
	Public Overridable Function DBNew(Optional ByVal UseDatabase As Database = Nothing) As Object
		Dim db As Database = UseDatabase
		If db Is Nothing Then db = Globals.GlobalSettings.Database
		Try
			db.JoinTransaction()
			' DBNewPrep first: it sets what Validate may read, such as a new drawer's ledger reference.
			DBNewPrep()
			Validate()
			Dim rows() As DataRow = {_Baserow}
			DBSave(rows)
			DBNewPost()
			db.CommitTransaction()
		Catch ex As Exception
			db.RollbackTransaction()
			Throw
		End Try
		Return Nothing
	End Function

	''' <summary>
	''' Writes the row's changes, or its deletion when Delete was called.
	''' </summary>
	Public Overridable Function DBUpdate(Optional ByVal UseDatabase As Database = Nothing) As Object
		Dim db As Database = UseDatabase
		If db Is Nothing Then db = Globals.GlobalSettings.Database
		' A new row that was deleted again never reached the database.
		If _Baserow.RowState = DataRowState.Detached Then Return Nothing
		Try
			db.JoinTransaction()
			Dim Deleting As Boolean = (_Baserow.RowState = DataRowState.Deleted)
			If Deleting Then
				DBDeletePrep()
			Else
				Validate()
				DBUpdatePrep()
			End If
			Dim rows() As DataRow = {_Baserow}
			DBSave(rows)
			If Not Deleting Then DBUpdatePost()
			db.CommitTransaction()
		Catch ex As Exception
			db.RollbackTransaction()
			Throw
		End Try
		Return Nothing
	End Function

	''' <summary>
	''' Marks the row deleted; DBUpdate writes the deletion.
	''' </summary>
	Public Sub Delete()
		_Baserow.Delete()
	End Sub

	''' <summary>
	''' True until the row has been saved.
	''' </summary>
	Public ReadOnly Property IsNew() As Boolean
		Get
			Return _Baserow.RowState = DataRowState.Added OrElse _Baserow.RowState = DataRowState.Detached
		End Get
	End Property

	''' <summary>
	''' True once Delete has marked the row (until the deletion is saved).
	''' </summary>
	Public ReadOnly Property IsDeleted() As Boolean
		Get
			Return _Baserow.RowState = DataRowState.Deleted
		End Get
	End Property

	''' <summary>
	''' True when the row holds changes not yet saved (new, modified or deleted).
	''' </summary>
	Public ReadOnly Property IsDirty() As Boolean
		Get
			Return _Baserow.RowState <> DataRowState.Unchanged AndAlso _Baserow.RowState <> DataRowState.Detached
		End Get
	End Property

	''' <summary>
	''' Marks the row's changes as taken, without saving them: IsDirty turns False.
	''' </summary>
	Public Sub AcceptChanges()
		_Baserow.AcceptChanges()
	End Sub

	''' <summary>
	''' True when the field's value differs from the one last read from or written to the database;
	''' always True for a row not yet saved.
	''' </summary>
	Public ReadOnly Property IsFieldModified(ByVal FieldName As String) As Boolean
		Get
			If _Baserow.RowState = DataRowState.Added OrElse _Baserow.RowState = DataRowState.Detached Then Return True
			If _Baserow.RowState = DataRowState.Deleted Then Return False
			Return Not Object.Equals(_Baserow(FieldName, DataRowVersion.Original), _Baserow(FieldName, DataRowVersion.Current))
		End Get
	End Property

	''' <summary>
	''' True when any field's value differs from the one last read from or written to the database;
	''' always True for a row not yet saved.
	''' </summary>
	Public ReadOnly Property AnyFieldModified() As Boolean
		Get
			If _Baserow.RowState = DataRowState.Added OrElse _Baserow.RowState = DataRowState.Detached Then Return True
			If _Baserow.RowState <> DataRowState.Modified Then Return False
			For Each Column As DataColumn In _Baserow.Table.Columns
				If IsFieldModified(Column.ColumnName) Then Return True
			Next
			Return False
		End Get
	End Property

	Public ReadOnly Property DataRow() As DataRow
		Get
			Return _Baserow
		End Get
	End Property

	''' <summary>
	''' Whether a save reads the database's values (new IDs, defaults) back into the row.
	''' </summary>
	Public Property DBSaveReload() As Boolean
		Get
			Return _DBSaveReload
		End Get
		Set(ByVal Value As Boolean)
			_DBSaveReload = Value
		End Set
	End Property

End Class
