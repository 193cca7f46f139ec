' Imports resident property items from semicolon-delimited lines. BeforeImport loads the active
' property groups and the Resident-group entities. Each line finds its resident by OID, or else
' returns a message naming the line. It then finds or creates the property group named by the
' property type, saves a new item and assigns it to that resident.
Imports clDatabase


Public Class WVPropertyItemImport
    Inherits TFFileFromString

    Private _PropertyGroups As PropertyGroupList
    Private _PropertyItem As ResidentPropertyList
    ''' <summary>
    ''' Residents are loaded once by entity group and read by resident ID string for each line.
    ''' </summary>
    Private _Residents As New FinancialEntityList

    #Region "imports 1 line/file"
    Public Structure ImportLine
        Dim OID As String
        Dim Property_Item_Seq As String
        Dim Property_Type As String
        Dim Property_Description As String
        Dim Facility_Code As String
        Dim Status_Code As String
        Dim Condition_Code As String
        Dim Received_From As String
        Dim Property_Location As String
        Dim Color As String
        Dim Make As String
        Dim Serial_No As String
    End Structure

    Public Enum WVPropertyItemFormat
        OID = 0
        Property_Item_Seq
        Property_Type
        Property_Description
        FacilityCode
        Status_Code
        Condition_Code
        Received_From
        Property_Location
        Color
        Make
        Serial_No
    End Enum
    #End Region


    Protected Overrides Function ProcessImportLine(line As String, LineNumber As Integer) As String
        Dim db As Database = GlobalSettings.Database
        Dim oImportLine As ImportLine
        Dim oPropGroup As PropertyGroup
        Dim oEntity As FinancialEntity

        oImportLine = ParseImportLine(line)
        oEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, oImportLine.OID)
        If oEntity Is Nothing Then
            ' An unmatched OID produces no item, only this returned message.
            Return "Line " & LineNumber & ": no resident found for OID " & oImportLine.OID & vbCrLf
        End If
        ' Groups are matched by name; a missing one is created active and saved before the item
        ' refers to its ID.
        If _PropertyGroups.Find(oImportLine.Property_Type) Is Nothing Then
            oPropGroup = _PropertyGroups.NewPropertyGroup
            oPropGroup.GroupName = oImportLine.Property_Type
            oPropGroup.IsActive = True
            oPropGroup.DBNew()
        Else
            oPropGroup = _PropertyGroups.Find(oImportLine.Property_Type)
        End If

        ' Add to all
        Dim oProperty As ResidentProperty = _PropertyItem.NewResidentProperty
        oProperty.BatchNumber = oImportLine.Property_Item_Seq
        oProperty.Comment = oImportLine.Color & " " & oImportLine.Make
        ' FAIR and GOOD are matched in any case; anything else, including blank, is recorded as
        ' Average.
        Select Case oImportLine.Condition_Code.ToUpper
            Case "FAIR"
                oProperty.Condition = ResidentProperty.PropertyCondition.Fair
            Case "GOOD"
                oProperty.Condition = ResidentProperty.PropertyCondition.Good
            Case Else
                oProperty.Condition = ResidentProperty.PropertyCondition.Average
        End Select
        oProperty.IsActive = True
        oProperty.Location1 = oImportLine.Property_Location
        oProperty.ItemDescription = oImportLine.Property_Description
        ' The serial number is stored as ItemNumber and the item sequence as BatchNumber.
        oProperty.ItemNumber = oImportLine.Serial_No
        oProperty.PropertyGroupID = oPropGroup.PropertyGroupID
        oProperty.DBNew()

        ' Assign
        oProperty.Assign(CInt(oEntity.EntityID), DateNow, oImportLine.Color & " " & oImportLine.Make & vbCrLf & "Automatic Assign")
    End Function

    Private Function ParseImportLine(line As String) As ImportLine
        Dim split() As String
        Dim oImportLine As ImportLine

        ' Each line needs at least 12 semicolon-separated fields, and each field is trimmed.
        split = line.Split(CChar(";"))
        oImportLine.OID = split(WVPropertyItemFormat.OID).Trim
        oImportLine.Property_Item_Seq = split(WVPropertyItemFormat.Property_Item_Seq).Trim
        oImportLine.Property_Description = split(WVPropertyItemFormat.Property_Description).Trim
        oImportLine.Color = split(WVPropertyItemFormat.Color).Trim
        oImportLine.Condition_Code = split(WVPropertyItemFormat.Condition_Code).Trim
        oImportLine.Facility_Code = split(WVPropertyItemFormat.FacilityCode).Trim
        oImportLine.Make = split(WVPropertyItemFormat.Make).Trim
        oImportLine.Property_Location = split(WVPropertyItemFormat.Property_Location).Trim
        oImportLine.Property_Type = split(WVPropertyItemFormat.Property_Type).Trim
        oImportLine.Received_From = split(WVPropertyItemFormat.Received_From).Trim
        oImportLine.Serial_No = split(WVPropertyItemFormat.Serial_No).Trim
        oImportLine.Status_Code = split(WVPropertyItemFormat.Status_Code).Trim

        Return oImportLine
    End Function

    Protected Overrides Function AfterImport() As String
    End Function

    Protected Overrides Function BeforeImport() As String
        _PropertyGroups = New PropertyGroupList
        _PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.AllActive)
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        _PropertyItem = New ResidentPropertyList
    End Function
End Class
