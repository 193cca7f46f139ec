' Drives a generic import. For each batch the record source loads, it runs BeforeImport and parses
' every record's identity and data fields. It then hands each record to the subclass's
' ImportRecord, runs AfterImport, and archives or fails the source. Import picks one of two modes
' from the source's ContinueAfterFailure flag: one transaction per batch that rolls back on any
' error, or one transaction per record where bad records are logged and skipped. Subclasses read
' parsed values through DataFields and share the source, database and action lists through
' protected fields. Errors are logged and returned as concatenated text.
Namespace GenericImport
Public MustInherit Class ImportBase

    Private _IdentityField As ImportField
    Protected _RecordSource As RecordSource
    Private _DataFields As ImportFieldList
    Protected _PropertyActions As PropertyActionList
    Protected _PostDBUpdateActions As ActionList
    Protected _Database As clDatabase.Database
    Protected _RecordActions As ActionList

    ''' <summary>
    ''' Performs an import operation based on the ImportField assigned to the identitfier field.
    ''' </summary>
    ''' <param name="IdentityField"></param>
    ''' <remarks></remarks>
    Protected MustOverride Sub ImportRecord(ByVal IdentityField As ImportField)
    ''' <summary>
    ''' Performs processing that should take place after individual records are imported.
    ''' </summary>
    ''' <remarks></remarks>
    Protected MustOverride Sub AfterImport()
    ''' <summary>
    ''' Perfoms processing prior to import operation.
    ''' </summary>
    ''' <remarks></remarks>
    Protected MustOverride Sub BeforeImport()

    ''' <summary>
    ''' Holds only the values parsed for the current record; each record overwrites them before
    ''' ImportRecord runs.
    ''' </summary>
    Protected ReadOnly Property DataFields() As ImportFieldList
        Get
            Return _DataFields
        End Get
    End Property


    ''' <summary>
    ''' Replaces the record source, so it must be set before Import to take effect.
    ''' </summary>
    Public WriteOnly Property ArrayRecordSource() As ArrayRecordSource
        Set(ByVal value As ArrayRecordSource)
            _RecordSource = value
        End Set
    End Property
    Public Sub New(ByVal RecordSource As RecordSource, ByVal Database As clDatabase.Database, _
                   ByVal IdentityField As ImportField, ByVal DataFields As ImportFieldList, _
                   ByVal PropertyActions As PropertyActionList, ByVal PostDBUpdateActions As ActionList, _
                   ByVal RecordActions As ActionList)
        _RecordSource = RecordSource
        _Database = Database
        _IdentityField = IdentityField
        _DataFields = DataFields
        _PropertyActions = PropertyActions
        _PostDBUpdateActions = PostDBUpdateActions
        _RecordActions = RecordActions

        ' Checked after all fields are assigned; a missing identity field makes construction fail.
        If _IdentityField Is Nothing Then
            Throw New Exception("Identity field must be specified")
        End If
    End Sub
    ''' <summary>
    ''' Conducts Import operation.  If import operation fails, all changes will be rolled back.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ImportWithFailure() As String
        Dim returnString As String
        Dim iLine As Integer = 0
        Dim iColumn As Integer = 0
        Dim parseFailure As Boolean = False
        ' Each LoadRecords call that returns True yields a batch that is imported as one unit.
        While Me._RecordSource.LoadRecords
            Try
                ' BeforeImport runs inside the transaction, so its database work is rolled back
                ' with the records on failure.
                Globals.GlobalSettings.Database.JoinTransaction()
                Me.BeforeImport()
                Dim iRecord As Integer = 0
                For Each uRec As UnparsedRecord In Me._RecordSource.Records
                    iRecord += 1
                    iColumn = 0
                    iLine = iRecord
                    ' The identity position is not checked against the record length, unlike the
                    ' data fields below.
                    Me._IdentityField.Clear()
                    Me._IdentityField.SetValue(uRec.UnparsedValues(Me._IdentityField.Position))

                    For Each field As ImportField In _DataFields
                        CombineDateParts(field, uRec.UnparsedValues)
                        ' parseFailure is False while a field is processed and True once it is
                        ' done. This lets the catch tell a field error, reported with line and
                        ' column, from an ImportRecord error, reported with line only.
                        parseFailure = False
                        If uRec.UnparsedValues.Length > field.Position Then
                            field.Clear()
                            field.SetValue(uRec.UnparsedValues(field.Position))
                        Else
                            Throw New Exception("Not enough data on record number " & iRecord)
                        End If
                        iColumn += 1
                        parseFailure = True
                    Next

                    Me.ImportRecord(_IdentityField)
                Next
                Me.AfterImport()
                ' Archiving comes before the commit, so an archive error also rolls the whole
                ' batch back.
                Me._RecordSource.Archive()
                Globals.GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                Globals.GlobalSettings.Database.RollbackTransaction()
                ' After the rollback, the source is marked failed and the loop moves on to the
                ' next batch.
                _RecordSource.Failure()
                If parseFailure = False Then
                    ' The column is reported 1-based: iColumn counts fields already finished, so a
                    ' failure in the third field shows Column: 3.
                    returnString = returnString & "Failed to import record set: Error occurred at Line: " & iLine & " Column: " & iColumn + 1 & " " & ex.ToString
                    EventLogEntry(Me.GetType(), "Failed to import record set: Error occurred at Line: " & iLine & " Column: " & iColumn + 1 & " " & ex.ToString, EventLogType.Error)
                Else
                    returnString = returnString & "Failed to import record set: Error occurred at Line: " & iLine & " " & ex.ToString
                    EventLogEntry(Me.GetType(), "Failed to import record set: Error occurred at Line: " & iLine & " " & ex.ToString, EventLogType.Error)
                End If
            End Try
        End While
        Return returnString
    End Function

    ''' <summary>
    ''' Combines the field's DateCombineParser parsers from the record's values, in both import loops.
    ''' </summary>
    Private Shared Sub CombineDateParts(ByVal field As ImportField, ByVal UnparsedValues() As String)
        Dim subField As DateCombineParser
        For Each parser As FieldParser In field.Parsers
            ' Only parsers whose exact type is DateCombineParser are combined; their three
            ' components give the record indexes of the parts.
            If parser.GetType Is GetType(DateCombineParser) Then
                subField = parser
                ' The component indexes are used as given, without a length check against the
                ' record.
                subField.Combine(UnparsedValues(CInt(subField.Components(0))), UnparsedValues(CInt(subField.Components(1))), UnparsedValues(CInt(subField.Components(2))))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Conducts import operation.  Failed record imports are ignored.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ImportWithoutFailure() As String
        Dim iLine As Integer = 0
        Dim iColumn As Integer = 0
        Dim parseFailure As Boolean = False
        Dim returnString As String
        While Me._RecordSource.LoadRecords
            Try
                ' Reset for each batch; any failed record sets it to True and sends the batch to
                ' Failure instead of Archive.
                parseFailure = False
                Me.BeforeImport()
                Dim iRecord As Integer = 0
                ' As in ImportWithFailure, DateCombineParser fields are combined in this
                ' loop.
                For Each oRecord As UnparsedRecord In Me._RecordSource.Records
                    ' Parse errors land in this record's outer catch and ImportRecord errors in
                    ' the inner one; either way the loop continues with the next record.
                    Try
                        iRecord += 1

                        iColumn = 0
                        iLine = iRecord

                        Me._IdentityField.Clear()
                        Me._IdentityField.SetValue(oRecord.UnparsedValues(Me._IdentityField.Position))

                        For Each field As ImportField In _DataFields
                            CombineDateParts(field, oRecord.UnparsedValues)
                            If oRecord.UnparsedValues.Length > field.Position Then
                                field.Clear()
                                field.SetValue(oRecord.UnparsedValues(field.Position))
                            Else
                                Throw New Exception("Not enough data on record number " & iRecord)
                            End If

                            iColumn += 1
                        Next
                        Try
                            ' Each record gets its own transaction, so earlier committed records
                            ' stay when a later one fails.
                            Globals.GlobalSettings.Database.JoinTransaction()
                            ImportRecord(_IdentityField)
                            Globals.GlobalSettings.Database.CommitTransaction()
                        Catch ex As Exception
                            Globals.GlobalSettings.Database.RollbackTransaction()
                            parseFailure = True
                            returnString = returnString & "Failed to import record: Error occurred at Line: " & iLine & " " & ex.ToString
                            EventLogEntry(Me.GetType(), "Failed to import record: Error occurred at Line: " & iLine & " " & ex.ToString, EventLogType.Error)
                        End Try
                    Catch ex As Exception
                        returnString = returnString & "Failed to import record: Error occurred at Line: " & iLine & " Column: " & iColumn + 1 & " " & ex.ToString
                        EventLogEntry(Me.GetType(), "Failed to import record: Error occurred at Line: " & iLine & " Column: " & iColumn + 1 & " " & ex.ToString, EventLogType.Error)
                        parseFailure = True
                    End Try
                Next
                ' AfterImport runs even when some records of the batch failed.
                Me.AfterImport()
                If parseFailure = True Then
                    Me._RecordSource.Failure()
                Else
                    Me._RecordSource.Archive()
                End If
            Catch ex As Exception
                ' Errors from BeforeImport or AfterImport land here and fail the whole batch;
                ' records already committed in this batch stay committed.
                returnString = returnString & "Failed to import record: Error occurred at Line: " & iLine & " " & ex.ToString
                EventLogEntry(Me.GetType(), "Failed to import record: Error occurred at Line: " & iLine & " " & ex.ToString, EventLogType.Error)
                Me._RecordSource.Failure()
            End Try
        End While

        Return returnString
    End Function
    ''' <summary>
    ''' Performs the necessary Import operation using all available RecordSources
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Import() As String
        Dim returnString As String = String.Empty
        ' The record source, not the importer, decides which mode is used.
        If _RecordSource.ContinueAfterFailure = True Then 'importWithoutFailure
            returnString = ImportWithoutFailure()
        Else 'importWithFailure
            returnString = ImportWithFailure()
        End If

        Return returnString
    End Function

End Class

End Namespace
