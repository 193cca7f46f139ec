' Turns each imported record into a bill transaction between two financial entities and passes it
' to the configured billing actions. It can also write a CSV response listing the records that
' carried a positive unique ID. The base import loop calls BeforeImport once per record source,
' then ImportRecord for each parsed record, then AfterImport. BeforeImport clears the response
' lines, makes sure the export folder exists and caches all active entities. ImportRecord reads
' the current record's values from DataFields. AfterImport writes the collected response lines,
' and these three steps share the entity cache and the response lines as instance state.
Namespace GenericImport


    Public Class BillingImport
        Inherits ImportBase

        Private _Options As BillingImportOptions
        Private _Entities As New FinancialEntityList
        ''' <summary>
        ''' Replaced in the constructor by the caller's list.
        ''' </summary>
        Private _BillingActions As New ActionList
        Private _UCExportLines As New List(Of UCBillResponseExportLine)

        Public Sub New(ByVal RecordSource As RecordSource, ByVal Database As clDatabase.Database, _
                       ByVal IdentityField As ImportField, ByVal DataFields As ImportFieldList, _
                       ByVal PostDBUpdateActions As ActionList, ByVal PropertyActions As PropertyActionList, _
                       ByVal BillingActions As ActionList, ByVal Options As BillingImportOptions)
            ' The base class gets an empty record-action list, so all per-record work goes through
            ' _BillingActions in ImportRecord.
            MyBase.New(RecordSource, Database, IdentityField, DataFields, PropertyActions,
                       PostDBUpdateActions, New ActionList)
            _BillingActions = BillingActions

            ' A missing options object falls back to a default BillingImportOptions.
            If Options Is Nothing Then
                _Options = New BillingImportOptions
            Else
                _Options = Options
            End If
        End Sub

        ''' <summary>
        ''' The IdentityField argument is not read; the bill is built entirely from the DataFields
        ''' positions named in _Options.
        ''' </summary>
        Protected Overrides Sub ImportRecord(ByVal IdentityField As libLockdown.GenericImport.ImportField)
            'Setup transaction
            Dim tempTransaction As New Transaction
            Dim actionMapping As New InterfaceMapping
            LoadActionData(tempTransaction, actionMapping)

            'Setup action data
            Dim actionData As New ActionData(New Object() {_Entities, tempTransaction, actionMapping})

            ' The actions receive the entity cache, the transaction and the mapping, packed in
            ' that order into one ActionData.
            _BillingActions.ExecuteActions(actionData)
        End Sub
        Protected Overrides Sub AfterImport()
            ' An empty export path turns the response file off.
            If _Options.UCBillExportPath <> String.Empty Then
                Dim oFileInfo As New IO.FileInfo(_RecordSource.CurrentSourceName)
                ' Strips the extension text from the file name, so bills.csv gives bills; Replace
                ' removes every occurrence, so a name that repeats the extension text loses it
                ' everywhere.
                Dim oFileNameNoExtension As String = oFileInfo.Name.Replace(oFileInfo.Extension, "")

                Dim oExport As New UCBillResponseExport
                ' The finest unit is the second, so two exports from the same source in one
                ' second can get the same name.
                oExport.FileName = IO.Path.Combine(_Options.UCBillExportPath, oFileNameNoExtension & "_response_" & DateNow.ToString("MMddyyyyHHmmss") & ".csv")
                oExport.ImportedLines = _UCExportLines
                ' Runs whenever an export path is set, even if no record of this source produced a
                ' line.
                oExport.Export()
            End If
        End Sub
        Protected Overrides Sub BeforeImport()
            ' AfterImport runs once per source, so clearing here keeps each response file limited
            ' to the records of its own source.
            _UCExportLines.Clear()
            If _Options.UCBillExportPath <> String.Empty Then
                Dim dirUCBillingExport As New IO.DirectoryInfo(_Options.UCBillExportPath)
                If dirUCBillingExport.Exists = False Then
                    ' Created up front so that AfterImport can write into it.
                    dirUCBillingExport.Create()
                End If
            End If
            ' Preloads every active entity so that most lookups in LoadActionData hit the list
            ' instead of the database.
            _Entities.DBFind(True, FinancialEntityList.DBFindEnum.AllActive, 0)
        End Sub

        ''' <summary>
        ''' Fills the transaction and mapping from the current record's parsed fields. Any missing
        ''' entity throws, which fails either the record or the whole source, depending on the base
        ''' class import mode.
        ''' </summary>
        Private Sub LoadActionData(ByRef tempTransaction As Transaction, ByRef Mapping As InterfaceMapping)
            'Setup billto entity
            Dim billTo As String = CStr(Me.DataFields.GetByFieldPosition(_Options.BillToIndex).ParsedValue)
            Dim billFrom As String = CStr(Me.DataFields.GetByFieldPosition(_Options.BillFromIndex).ParsedValue)
            'Setup billfrom entity
            tempTransaction.DateWritten = DateNow

            'Insert Unique ID
            If _Options.UniqueIDIndex > -1 Then
                ' CInt fails on a non-numeric value. A UniqueIDIndex of -1 means there is no
                ' unique ID column and leaves the ID at 0.
                Mapping.Mapping1ID = CInt(Me.DataFields.GetByFieldPosition(_Options.UniqueIDIndex).ParsedValue)
            Else
                Mapping.Mapping1ID = 0
            End If

            ' Only records with a positive ID are reported. The line is added before the entity
            ' lookups below, so a record whose lookup throws still keeps its line.
            If _Options.UCBillExportPath <> String.Empty AndAlso Mapping.Mapping1ID > 0 Then
                Dim oExportLine As New UCBillResponseExportLine()
                oExportLine.ResidentID = billFrom
                oExportLine.UCBillDateTime = tempTransaction.DateWritten
                oExportLine.UCTransactionID = Mapping.Mapping1ID
                oExportLine.FundName = billTo
                _UCExportLines.Add(oExportLine)
            End If

            ' CLng rounds a fractional parsed value to the nearest whole number, with halves going
            ' to the even neighbour.
            tempTransaction.WriteAmount = CLng(Me.DataFields.GetByFieldPosition(_Options.AmountIndex).ParsedValue)

            'Setup billing period
            If _Options.BillDateIndex > -1 Then
                ' With bill date value P and comment value C the result is "P - C"; without a
                ' comment column, the text after the dash is Generic Bill Import.
                tempTransaction.CommentOrig = Me.DataFields.GetByFieldPosition(_Options.BillDateIndex).ParsedValue & " - "
            End If

            If _Options.CommentIndex > -1 Then
                tempTransaction.CommentOrig &= Me.DataFields.GetByFieldPosition(_Options.CommentIndex).ParsedValue
            Else
                tempTransaction.CommentOrig &= "Generic Bill Import"
            End If

            ' The bill-to entity is matched by name, first in the cached list; on a miss, a
            ' database query by name runs and the list is searched again.
            Dim billToEntity As FinancialEntity = _Entities.Find(FinancialEntityList.FindEnum.ByName, billTo)
            If billToEntity Is Nothing Then
                _Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityName, billTo)
                billToEntity = _Entities.Find(FinancialEntityList.FindEnum.ByName, billTo)
            End If
            If billToEntity Is Nothing Then
                Throw New Exception("Could not find Bill-To entity")
            Else
                ' The bill-to entity becomes the transaction's secondary entity, and the bill-from
                ' entity, found below by resident ID string, becomes its primary entity.
                tempTransaction.SecEntityID = billToEntity.EntityID
            End If

            Dim billFromEntity As FinancialEntity = _Entities.Find(FinancialEntityList.FindEnum.ByResidentIDString, billFrom)
            If billFromEntity Is Nothing Then
                _Entities.DBFind(False, FinancialEntityList.DBFindEnum.ResidentIDString, billFrom)
                billFromEntity = _Entities.Find(FinancialEntityList.FindEnum.ByResidentIDString, billFrom)
            End If
            If billFromEntity Is Nothing Then
                Throw New Exception("Could not find Bill-From entity")
            Else
                tempTransaction.PrimaryEntityID = billFromEntity.EntityID
            End If

        End Sub

    End Class

End Namespace
