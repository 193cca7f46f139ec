''' <summary>
''' Imports residents from a delimited file whose columns the user mapped to resident properties:
''' FieldMappings holds, in column order, the properties (PropertyInfo objects of FinancialEntity,
''' read from Asm) that the columns fill. A line whose ResidentIDString column names an existing
''' resident updates that resident; any other line opens a new resident account.
''' </summary>
Public Class CustomResidentImport
    Inherits TFFileFromString

    Public Property FieldMappings As ArrayList
    Public Property Asm As Reflection.Assembly

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        If Line.Trim.Length = 0 Then Return ""
        Dim Fields() As String = Line.Split(New String() {Delimiter}, StringSplitOptions.None)
        Dim Found As New FinancialEntityList
        Dim Resident As FinancialEntity = Nothing
        For i As Integer = 0 To Math.Min(Fields.Length, FieldMappings.Count) - 1
            If CType(FieldMappings(i), Reflection.PropertyInfo).Name = "ResidentIDString" Then
                Found.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Fields(i).Trim)
                If Found.Count > 0 Then Resident = Found(0)
            End If
        Next
        If Resident Is Nothing Then Resident = Found.NewEntity

        For i As Integer = 0 To Math.Min(Fields.Length, FieldMappings.Count) - 1
            ' The property is looked up by name on the loaded FinancialEntity type, since Asm may
            ' be a second load of the library.
            Dim Target As Reflection.PropertyInfo = GetType(FinancialEntity).GetProperty(CType(FieldMappings(i), Reflection.PropertyInfo).Name)
            If Target Is Nothing OrElse Not Target.CanWrite OrElse Target.GetIndexParameters.Length > 0 Then Continue For
            Dim Text As String = Fields(i).Trim
            Dim PropType As Type = If(Nullable.GetUnderlyingType(Target.PropertyType), Target.PropertyType)
            Dim Value As Object
            If PropType.IsEnum Then
                Value = [Enum].Parse(PropType, Text, True)
            ElseIf PropType Is GetType(Boolean) Then
                Value = Text = "1" OrElse Text.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse Text.Equals("Y", StringComparison.OrdinalIgnoreCase)
            Else
                Value = Convert.ChangeType(Text, PropType)
            End If
            Target.SetValue(Resident, Value, Nothing)
        Next
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        If Resident.IsNew Then
            Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", False, Date.Now, Date.Now, "", 0, 0, False)
        Else
            Resident.DBUpdate(Nothing)
        End If
        Return ""
    End Function
End Class
