''' <summary>
''' One action carried out at release. GenerateLANDAVELAction renders it, together with its conditions,
''' as a CloseActions XML node.
''' </summary>
Public Class EntityReleaseAction
    Inherits TableBase

    Protected _row As clDatabase.dsEntityReleaseActions.EntityReleaseActionsRow
    ''' <summary>
    ''' Removed from type names written as DataType attributes. A value of "libLockdown.X" is
    ''' written as "X". Replace removes every occurrence, not only a leading one.
    ''' </summary>
    Private Const _LibLockdownReplaceConstant As String = "libLockdown."

    ''' <summary>
    ''' Creates a new EntityReleaseAction row and populates it with reasonable default data for 
    ''' saving a new record to the database.
    ''' NOTE: Does not default an ID value. 
    ''' Make sure EntityReleaseID is set appopriately before saving.
    ''' </summary>
    ''' <remarks>Will validate record on save</remarks>
    Public Sub New()
        NewPrep()
        ' Create Dataset & Row 
        Dim ds As New clDatabase.dsEntityReleaseActions
        NewData(ds)
        ' Do any post creation actions
        NewPost()
    End Sub

    ''' <summary>
    ''' Populates a new EntityReleaseAction object with the given pre-existing row.
    ''' Use this for returning previously created and saved data.
    ''' </summary>
    ''' <param name="row">A EntityReleaseActionRow</param>
    ''' <remarks></remarks>
    Public Sub New(ByRef row As clDatabase.dsEntityReleaseActions.EntityReleaseActionsRow)
        NewPrep()
        ' The object keeps the caller's row, so property changes go into that row and its dataset.
        _row = row
        ' Set basebows value(s)
        Me._Baserow = _row
        ' Do any post load actions
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a new EntityReleaseAction object and adds it to the supplied dataset.
    ''' Will populate with resonable default values for saving a new record.
    ''' NOTE: Does not default an ID value. 
    ''' Make sure EntityReleaseID is set appopriately before saving.
    ''' </summary>
    ''' <param name="ds">clDatabase.dsEntityReleaseActions object to work with</param>
    ''' <remarks>Use when you want to add multiple new records to the same dataset.</remarks>
    Public Sub New(ByRef ds As clDatabase.dsEntityReleaseActions)
        NewPrep()
        ' Populate rest of object from dataset.
        NewData(ds)
        ' Do any post creation actions
        NewPost()
    End Sub

    ''' <summary>
    ''' Populates datarow and add to dataset
    ''' </summary>
    ''' <param name="ds">clDatabase.dsEntityReleaseActions object to work with</param>
    ''' <remarks>Used when creating a new record</remarks>
    Private Sub NewData(ByRef ds As clDatabase.dsEntityReleaseActions)
        ' Create the new row
        _row = ds.EntityReleaseActions.NewEntityReleaseActionsRow
        ' Set basebows value(s)
        Me._Baserow = _row
        ' Set the NewData defaults
        _row.EntityReleaseID = 0
        ' An empty ActionType matches no case in GenerateLANDAVELAction, so only an empty Type
        ' attribute is written.
        _row.ActionType = String.Empty
        _row.ActionName = String.Empty
        _row.DataValue1 = String.Empty
        _row.DataValue2 = String.Empty
        _row.IsProcessed = False
        _row.ProcessType = ProcessTypes.Unkown
        _row.DataType = String.Empty
        ' Add the new row to the table
        ds.EntityReleaseActions.AddEntityReleaseActionsRow(_row)
    End Sub

    ''' <summary>
    ''' Gets or sets the EntityReleaseActionID to allow us
    ''' map this to an entitiyrelease for reporting
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns> 
    ''' <remarks></remarks>
    Public Property EntityReleaseActionID() As Integer
        Get
            Return _row.EntityReleaseActionID
        End Get
        Set(value As Integer)
            _row.EntityReleaseActionID = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the EntityReleaseID to allow us
    ''' map this to an entitiyrelease for reporting
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property EntityReleaseID() As Integer
        Get
            Return _row.EntityReleaseID
        End Get
        Set(value As Integer)
            _row.EntityReleaseID = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the ActionType of the action to be taken
    ''' Examples:
    '''   PerDiemFeeAction
    '''   AppendPropertyAction
    '''   RestrictionRemoveAction
    '''   RestrictionAssignAction
    '''   FundFeeAction
    '''   PropertyAction
    '''   ResidentEventAction
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property ActionType() As String
        Get
            Return _row.ActionType
        End Get
        Set(value As String)
            _row.ActionType = TruncateStringForDB(_row, "ActionType", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the ActionName of the action to be taken
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property ActionName() As String
        Get
            Return _row.ActionName
        End Get
        Set(value As String)
            _row.ActionName = TruncateStringForDB(_row, "ActionName", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the DataValue of the action to be take
    ''' depending on the type of action set.
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property DataValue1() As String
        Get
            Return _row.DataValue1
        End Get
        Set(value As String)
            _row.DataValue1 = TruncateStringForDB(_row, "DataValue1", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the DataValue of the second action to be taken
    ''' depending on the type of action set.
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property DataValue2() As String
        Get
            Return _row.DataValue2
        End Get
        Set(value As String)
            _row.DataValue2 = TruncateStringForDB(_row, "DataValue2", value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets whether or not this table is a processed
    ''' action, or some other datatype
    ''' </summary>
    ''' <value>bool</value>
    ''' <returns>bool</returns>
    ''' <remarks></remarks>
    Public Property IsProcessed() As Boolean
        Get
            Return _row.IsProcessed
        End Get
        Set(value As Boolean)
            _row.IsProcessed = value
        End Set
    End Property
    ''' <summary>
    ''' Stored in the row as a byte.
    ''' </summary>
    Public Enum ProcessTypes
        Unkown = 0
        ActionType = 1
        OptionType = 2
        Text = 3
    End Enum
    Public Property ProcessType() As Integer
        Get
            Return _row.ProcessType
        End Get
        Set(value As Integer)
            ' CByte throws OverflowException for values outside 0 to 255.
            _row.ProcessType = CByte(value)
        End Set
    End Property
    ''' <summary>
    ''' Validates this record before saving
    ''' </summary>
    ''' <remarks>Is fired on New() and Save() calls</remarks>
    Protected Overrides Sub Validate()
        ' Returns nothing if no error occured
    End Sub

    ' *** Database Interface functions ***
    ''' <summary>
    ''' Fires DBUpdate command
    ''' </summary>
    ''' <remarks>Needs to be ovrridden in each object to
    ''' return the correct clDatabase.*Adapter</remarks>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.EntityReleaseActions.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' ReleaseConditions must not be Nothing, because For Each over Nothing throws. An empty list
    ''' still writes an empty Conditions element.
    ''' </summary>
    Public Function GenerateLANDAVELAction(ByVal ReleaseConditions As ReleaseActionConditionList) As Xml.XmlNode
        Dim xmlWriter As Xml.XmlTextWriter
        Try

            Dim mstream As New System.IO.MemoryStream()
            xmlWriter = New Xml.XmlTextWriter(mstream, Text.Encoding.UTF8)
            xmlWriter.Formatting = Xml.Formatting.Indented
            xmlWriter.WriteStartDocument()   ' <xml version="1.0" encoding="UTF-8">
            xmlWriter.WriteStartElement("CloseActions")    ' <CloseActions>
            xmlWriter.WriteStartElement("Action") ' <Action>

            ' Set The Action Name
            xmlWriter.WriteAttributeString("Type", ActionType)

            ' Write the action(s)
            Select Case ActionType
                ' ActionName, DataValue1 and DataValue2 become different attributes for each
                ' action type. For example, BillingAction writes FundName, Amount and Comment.
                ' Types not listed here write only Type.
                Case "ResidentEventAction"
                    xmlWriter.WriteAttributeString("ActionName", ActionName)
                Case "BillingAction"
                    xmlWriter.WriteAttributeString("FundName", ActionName)
                    xmlWriter.WriteAttributeString("Amount", DataValue1)
                    xmlWriter.WriteAttributeString("Comment", DataValue2)
                Case "PropertyAction"
                    xmlWriter.WriteAttributeString("PropertyName", ActionName)
                    ' DataType is written without the libLockdown prefix.
                    xmlWriter.WriteAttributeString("DataType", DataValue1.Replace(_LibLockdownReplaceConstant, ""))
                    xmlWriter.WriteAttributeString("ByPassValue", DataValue2)
                Case "AppendPropertyAction"
                    xmlWriter.WriteAttributeString("PropertyName", ActionName)
                    xmlWriter.WriteAttributeString("DataType", DataValue1.Replace(_LibLockdownReplaceConstant, ""))
                Case "RestrictionAssignAction"
                    xmlWriter.WriteAttributeString("RestrictionName", ActionName)
                    xmlWriter.WriteAttributeString("RemoveAfterDays", DataValue1)
                Case "RestrictionRemoveAction"
                    xmlWriter.WriteAttributeString("RestrictionName", ActionName)
                Case "PerDiemFeeAction"
                    xmlWriter.WriteAttributeString("FundName", ActionName)
                    xmlWriter.WriteAttributeString("Amount", DataValue1)
                    xmlWriter.WriteAttributeString("Duration", DataValue2)
                Case Else
            End Select


            ' Now Add the Conditions
            xmlWriter.WriteStartElement("Conditions")
            ' Each condition is built as text and written raw, so the writer does not escape it.
            ' Property names, match values and date text are escaped before they are
            ' appended.
            For Each releaseCondition As ReleaseActionCondition In ReleaseConditions
                ' ConditionType sets these flags below, and they decide which optional attributes
                ' are written.
                Dim strMatchValue As Boolean = False
                Dim strIgnoreCase As Boolean = False
                Dim strMultiValueFieldIndex As Boolean = False
                Dim strDateMatchType As Boolean = False
                Dim strDateTimespan As Boolean = False
                Dim strBaseDate As Boolean = False

                Dim relConditionsSB As New System.Text.StringBuilder()
                relConditionsSB.Append("<Condition")
                relConditionsSB.Append(" Type=""")
                relConditionsSB.Append(releaseCondition.ConditionType)
                relConditionsSB.Append("""")

                ' Written only when True, and ToString gives "True".
                If releaseCondition.InvertResult Then
                    relConditionsSB.Append(" InvertResult=""")
                    relConditionsSB.Append(releaseCondition.InvertResult.ToString())
                    relConditionsSB.Append("""")
                End If

                ' An enum value other than And or Or leaves the attribute empty.
                If releaseCondition.HasContinuation Then
                    relConditionsSB.Append(" ContinuationType=""")
                    Select Case releaseCondition.ContinuationType
                        Case GenericImport.ActionCondition.ContinuationTypes.And
                            relConditionsSB.Append("and")
                        Case GenericImport.ActionCondition.ContinuationTypes.Or
                            relConditionsSB.Append("or")
                    End Select
                    relConditionsSB.Append("""")
                End If

                ' PropertyName and DataType must not be Nothing. An empty string leaves the
                ' attribute out.
                If releaseCondition.PropertyName.Length > 0 Then
                    relConditionsSB.Append(" PropertyName=""")
                    relConditionsSB.Append(System.Security.SecurityElement.Escape(releaseCondition.PropertyName))
                    relConditionsSB.Append("""")
                End If

                If releaseCondition.DataType.Length > 0 Then
                    relConditionsSB.Append(" DataType=""")
                    ' Remove extra libLockdown from the string
                    relConditionsSB.Append(releaseCondition.DataType.Replace(_LibLockdownReplaceConstant, ""))
                    relConditionsSB.Append("""")
                End If

                ' For example, StringMatchCondition gets MatchValues, IgnoreCase and
                ' MultiValueFieldIndex. DateMatchCondition gets MatchType, StartTimeSpan and
                ' BaseDate but never MatchValues. Unlisted types get only the attributes above.
                Select Case releaseCondition.ConditionType
                    Case "StringListMatchCondition"
                        strMatchValue = True
                        strIgnoreCase = True
                    Case "StringMatchCondition"
                        strMatchValue = True
                        strIgnoreCase = True
                        strMultiValueFieldIndex = True
                    Case "IntMatchCondition"
                        strMatchValue = True
                        strMultiValueFieldIndex = True
                    Case "BooleanMatchCondition"
                        strMatchValue = True
                        strMultiValueFieldIndex = True
                    Case "DateMatchCondition"
                        strDateMatchType = True
                        strDateTimespan = True
                        strBaseDate = True
                    Case "IntGreaterThanCondition"
                        strMatchValue = True
                        strMultiValueFieldIndex = True
                    Case "IntLessThanCondition"
                        strMatchValue = True
                        strMultiValueFieldIndex = True
                    Case "IntNoMatchCondition"
                        strMatchValue = True
                        strMultiValueFieldIndex = True
                    Case Else

                End Select

                If strMatchValue Then
                    If releaseCondition.MatchValues.Length > 0 Then
                        relConditionsSB.Append(" MatchValues=""")
                        relConditionsSB.Append(System.Security.SecurityElement.Escape(releaseCondition.MatchValues))
                        relConditionsSB.Append("""")
                    End If
                End If

                If strIgnoreCase Then
                    ' Written only when True.
                    If releaseCondition.IgnoreCase Then
                        relConditionsSB.Append(" IgnoreCase=""")
                        relConditionsSB.Append(releaseCondition.IgnoreCase.ToString())
                        relConditionsSB.Append("""")
                    End If
                End If

                If strMultiValueFieldIndex Then
                    If releaseCondition.HasMultiValueFieldIndex Then
                        relConditionsSB.Append(" MultiValueFieldIndex=""")
                        relConditionsSB.Append(releaseCondition.MultiValueFieldIndex.ToString())
                        relConditionsSB.Append("""")
                    End If
                End If

                If strDateMatchType Then
                    If releaseCondition.HasDateMatchType Then
                        relConditionsSB.Append(" MatchType=""")
                        relConditionsSB.Append(releaseCondition.DateMatchType.ToString())
                        relConditionsSB.Append("""")
                    End If
                End If

                ' DateTimespan is written under the attribute name StartTimeSpan.
                If strDateTimespan Then
                    If releaseCondition.DateTimespan.Length > 0 Then
                        relConditionsSB.Append(" StartTimeSpan=""")
                        relConditionsSB.Append(System.Security.SecurityElement.Escape(releaseCondition.DateTimespan))
                        relConditionsSB.Append("""")
                    End If
                End If

                If strBaseDate Then
                    If releaseCondition.BaseDate.Length > 0 Then
                        relConditionsSB.Append(" BaseDate=""")
                        relConditionsSB.Append(System.Security.SecurityElement.Escape(releaseCondition.BaseDate))
                        relConditionsSB.Append("""")
                    End If
                End If

                relConditionsSB.Append(" />")

                xmlWriter.WriteRaw(relConditionsSB.ToString())
            Next
            xmlWriter.WriteEndElement()    ' End Conditions

            xmlWriter.WriteEndElement()    ' End Action
            xmlWriter.WriteEndElement()    ' </CloseActions>
            xmlWriter.WriteEndDocument()   ' </xml>
            xmlWriter.Flush()
            ' Rewind the stream so Load reads from the start and not from the end of what was
            ' written.
            xmlWriter.BaseStream.Position = 0

            ' Create the XmlDocument.
            Dim doc As New Xml.XmlDocument()
            ' This parses the whole output, so malformed raw condition text throws XmlException
            ' here.
            doc.Load(xmlWriter.BaseStream)

            ' The returned node belongs to doc, the document built in this call.
            GenerateLANDAVELAction = doc.SelectSingleNode("CloseActions")
        Catch ex As Exception
            ' Rethrown unchanged to the caller. The Finally block still runs.
            Throw
        Finally
            If Not IsNothing(xmlWriter) Then xmlWriter.Flush()
        End Try

    End Function

    End Class
