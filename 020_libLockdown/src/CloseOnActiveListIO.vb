''' <summary>
''' Collects the resident IDs listed in an import file and, after the import, closes every active
''' resident whose ID is not in that list. BeforeImport loads the active residents,
''' ProcessImportLine records the first semicolon-separated field of each line in _FoundInmates, and
''' AfterImport runs CloseInactive before raising importcomplete.
''' </summary>
Public Class CloseOnActiveListIO
    Inherits TFFileFromString

#Region "Parsing structures"
    Public Enum CloseListFormat
        InmateID = 0
    End Enum
    Private Structure ImportLine
        Dim InmateID As String
    End Structure

#End Region
    Private Residents As New FinancialEntityList

    Private _FoundInmates As New ArrayList
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database

        Dim CurImport As ImportLine
        Dim Resident As FinancialEntity
        Dim Changes As Boolean = False

        CurImport = ParseCloseListImportLine(Line, LineNumber)
        _FoundInmates.Add(CurImport.InmateID)
    End Function
    Private Function ParseCloseListImportLine(Line As String, LineNumber As Integer) As ImportLine
        Dim RetVal As ImportLine
        Dim Bits() As String = Line.Split(";"c)
        ' A line without a semicolon is taken whole. A blank line adds an empty ID.
        RetVal.InmateID = Bits(CloseListFormat.InmateID).Trim
        Return RetVal
    End Function
    Private Sub CloseInactive()
        For Each Entity As FinancialEntity In Residents
            ' Matching is exact on the trimmed field, so an ID with extra leading zeros does not
            ' match and that resident is closed.
            If _FoundInmates.Contains(Entity.ResidentIDString) = False Then
                Entity.CloseEntity(Nothing)
            End If
        Next

    End Sub
    Public Event importcomplete()
    Protected Overrides Function AfterImport() As String
        CloseInactive()
        RaiseEvent importcomplete()
    End Function

    Protected Overrides Function BeforeImport() As String
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function
End Class
