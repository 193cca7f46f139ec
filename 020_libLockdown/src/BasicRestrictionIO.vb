''' <summary>
''' Writes which restrictions cover which residents: a header line, then one comma-separated line
''' per resident and restriction with the resident ID, the restriction ID and the restriction's
''' name, for the residents in Residents and the restrictions in Restrictions, to FileName.
''' </summary>
Public Class BasicRestrictionIO
    Inherits TFFileFromString

    Public Property Residents As FinancialEntityList
    Public Property Restrictions As RestrictionList

    Public Sub Export()
        Dim Wanted As New HashSet(Of Long)
        For Each Resident As FinancialEntity In Residents
            Wanted.Add(Resident.EntityID)
        Next
        Delimiter = ","
        _FileContents.Append("ResidentID,RestrictionID,RestrictionName" & vbCrLf)
        For Each r As Restriction In Restrictions
            Dim Covered As New FinancialEntityList
            Covered.GetEntitiesByRestriction(r)
            For Each Resident As FinancialEntity In Covered
                If Wanted.Contains(Resident.EntityID) Then
                    AddExportField(Resident.ResidentIDString)
                    AddExportField(r.RestrictionID.ToString)
                    AddExportField(r.Name)
                    AddNewLine(False)
                End If
            Next
        Next
        ExportFile()
    End Sub
End Class
