''' <summary>
''' Reads comma-separated resident lines and turns each line of at least eleven fields into a
''' WesternUnionResident appended to WesternUnionResidents, the item type WesternUnionResidentExport
''' compares against in OldResidents. The per-line override passes the text to
''' ParseCyrelorResidentLine, which splits it and strips double quotes, and then copies the parsed
''' fields into the public structure. BeforeImport and AfterImport do nothing, so the list is never
''' cleared and keeps items from any earlier import on the same instance.
''' </summary>
Public Class WesternUnionResidentImport
    Inherits TFFileFromString
    ''' <summary>
    ''' Accumulates one item per accepted line; replacing it through the property swaps the list
    ''' that later lines are added to.
    ''' </summary>
    Private _WesternUnionResidents As New ArrayList
    Private _Line As ImportLine

    Public Property WesternUnionResidents() As ArrayList
        Get
            Return _WesternUnionResidents
        End Get
        Set(ByVal Value As ArrayList)
            _WesternUnionResidents = Value
        End Set
    End Property

    ''' <summary>
    ''' ParseCyrelorResidentLine reads these positions, and they match the field order
    ''' WesternUnionResidentExport writes; change both together.
    ''' </summary>
    Enum WesternUnionResidentFormat
        RecordType
        ResidentID
        EntityID
        FacilityCode
        FirstName
        MiddleName
        LastName
        Location1
        Location2
        Location3
        Location4
    End Enum

    ''' <summary>
    ''' Public form of a parsed line. Every field is a string, so EntityID holds the text from the
    ''' file rather than a number.
    ''' </summary>
    Public Structure WesternUnionResident
        Public RecordType As String
        Public ResidentID As String
        Public EntityID As String
        Public FacilityCode As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
    End Structure

    ''' <summary>
    ''' Private twin of WesternUnionResident, filled by the parser before being copied field by
    ''' field into the public type.
    ''' </summary>
    Private Structure ImportLine
        Public RecordType As String
        Public ResidentID As String
        Public EntityID As String
        Public FacilityCode As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim ParsedLine As ImportLine
        ' Lines with fewer than eleven fields are skipped, as the
        ' parser reads indexes 0 to 10.
        If Line.Split(",").Length > 10 Then
            ' Example: A,"R12",34,"B",… gives RecordType "A", ResidentID "R12", EntityID "34" and
            ' FacilityCode "B"; fields past index 10 are ignored.
            ParsedLine = ParseCyrelorResidentLine(Line, LineNumber)

            Dim NewWesternUnionResident As WesternUnionResident
            NewWesternUnionResident.RecordType = ParsedLine.RecordType
            NewWesternUnionResident.ResidentID = ParsedLine.ResidentID
            NewWesternUnionResident.EntityID = ParsedLine.EntityID
            NewWesternUnionResident.FacilityCode = ParsedLine.FacilityCode
            NewWesternUnionResident.FirstName = ParsedLine.FirstName
            NewWesternUnionResident.MiddleName = ParsedLine.MiddleName
            NewWesternUnionResident.LastName = ParsedLine.LastName
            NewWesternUnionResident.Location1 = ParsedLine.Location1
            NewWesternUnionResident.Location2 = ParsedLine.Location2
            NewWesternUnionResident.Location3 = ParsedLine.Location3
            NewWesternUnionResident.Location4 = ParsedLine.Location4
            ' A line that fails the field count adds nothing and raises no error.
            _WesternUnionResidents.Add(NewWesternUnionResident)
        End If
    End Function

    ''' <summary>
    ''' Returns True only when the resident exists, is not new, is active, and its entity ID, names
    ''' and four locations equal the parsed line exactly; ResContact is not read.
    ''' </summary>
    Private Function AreResidentsEqual(ByVal ParseLine As ImportLine, ByVal Resident As FinancialEntity, ByVal ResContact As Contact)
        Dim ResidentsAreEqual As Boolean = False
        If Not (Resident IsNot Nothing AndAlso Not Resident.IsNew) OrElse Not Resident.IsActive Then
            ResidentsAreEqual = False
        Else
            If ParseLine.EntityID = Resident.EntityID And ParseLine.FirstName = Resident.FirstName And ParseLine.MiddleName = Resident.MiddleName And ParseLine.LastName = Resident.LastName And ParseLine.Location1 = Resident.Location1 And ParseLine.Location2 = Resident.Location2 And ParseLine.Location3 = Resident.Location3 And ParseLine.Location4 = Resident.Location4 Then
                ResidentsAreEqual = True
            End If
        End If
        Return ResidentsAreEqual
    End Function


    ''' <summary>
    ''' No setup happens, so the resident list is not reset between imports.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
    End Function

    Protected Overrides Function AfterImport() As String
    End Function

    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ' Plain split on every comma, so a comma inside quoted text starts a new field here.
        Dim Items = Line.Split(",")

        ' Trim(Chr(34)) removes only double quotes at either end, and spaces are kept: "Ann"
        ' becomes Ann, but a leading space leaves a space followed by "Ann with only the trailing
        ' quote removed.
        ParseCyrelorResidentLine.RecordType = Items(WesternUnionResidentFormat.RecordType).Trim(Chr(34))
        ParseCyrelorResidentLine.ResidentID = Items(WesternUnionResidentFormat.ResidentID).Trim(Chr(34))
        ParseCyrelorResidentLine.EntityID = Items(WesternUnionResidentFormat.EntityID).Trim(Chr(34))
        ParseCyrelorResidentLine.FacilityCode = Items(WesternUnionResidentFormat.FacilityCode).Trim(Chr(34))
        ParseCyrelorResidentLine.FirstName = Items(WesternUnionResidentFormat.FirstName).Trim(Chr(34))
        ParseCyrelorResidentLine.MiddleName = Items(WesternUnionResidentFormat.MiddleName).Trim(Chr(34))
        ParseCyrelorResidentLine.LastName = Items(WesternUnionResidentFormat.LastName).Trim(Chr(34))
        ParseCyrelorResidentLine.Location1 = Items(WesternUnionResidentFormat.Location1).Trim(Chr(34))
        ParseCyrelorResidentLine.Location2 = Items(WesternUnionResidentFormat.Location2).Trim(Chr(34))
        ParseCyrelorResidentLine.Location3 = Items(WesternUnionResidentFormat.Location3).Trim(Chr(34))
        ParseCyrelorResidentLine.Location4 = Items(WesternUnionResidentFormat.Location4).Trim(Chr(34))


    End Function

End Class
