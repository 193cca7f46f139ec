' Imports a comma-separated resident roster into FinancialEntity accounts, one line at a time.
' ProcessImportLine parses each line with ParseCyrelorResidentLine and looks the resident up by
' inmate number in the shared _Residents list. The account is opened, updated or reopened only
' when it is new, inactive, or differs according to CompareResident. _InmateUpdateCount tallies
' those changes, and AfterImport logs the count and raises ImportComplete.
Imports System.Text.RegularExpressions

Public Class RenovoInterface
    Inherits TFFileFromString

#Region " Public Types "

    ''' <summary>
    ''' The values are zero-based column positions, from InmateNumber at 0 to Location at 7. A line
    ''' with fewer than eight fields makes the indexing in ParseCyrelorResidentLine throw.
    ''' </summary>
    Public Enum CyrelorResidentFormat
        InmateNumber
        LastName
        FirstName
        MiddleName
        Race
        Gender
        DOB
        Location
    End Enum

    Public Event ImportComplete()

#End Region

    Public Sub New()
        MyBase.New()
        _Residents = New FinancialEntityList()
    End Sub

#Region " Overrides "

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        Dim rc As String
        Dim Resid As FinancialEntity
        Dim contactList As New ContactList()
        Dim contact As Contact
        Dim statusArray() As String
        Dim Msg As String = ""
        Dim fl As ImportLine

        ' Process the line
        fl = ParseCyrelorResidentLine(Line, LineNumber)

        ' The True argument reloads _Residents for each line. With no match a new entity is
        ' created; otherwise the first match is used.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, fl.InmateNumber.Trim)
        If _Residents.Count < 1 Then
            Resid = _Residents.NewEntity
        Else
            Resid = _Residents.Item(0)
        End If

        ' Unchanged active residents are skipped entirely and are not counted.
        If Resid.IsNew OrElse Not Resid.IsActive OrElse CompareResident(fl, Resid) Then
            _InmateUpdateCount += 1 ' new or updated record

            Resid.ResidentIDString = fl.InmateNumber.Trim
            Resid.LastName = fl.LastName.Trim
            Resid.FirstName = fl.FirstName.Trim
            Resid.MiddleName = fl.MiddleName.Trim
            Resid.Gender = fl.Gender.Trim
            Resid.PrivilegeLevel = 5

            Resid.Location1 = fl.Pod.Trim
            Resid.Location2 = fl.Cell.Trim
            Resid.Location3 = fl.Bed.Trim

            Resid.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

            ' DOB is DateTime.MinValue when parsing failed, so an existing birthday is kept.
            If fl.DOB <> DateTime.MinValue Then
                Resid.Birthday = fl.DOB
            End If

            ' Race codes are matched case-insensitively through ToUpper. Any code other than W, B,
            ' H or A becomes Unspecified.
            Select Case fl.EthnicGroup.ToUpper
                Case "W" : Resid.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case "B" : Resid.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case "H" : Resid.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                Case "A" : Resid.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                Case Else : Resid.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End Select

            ' New residents are opened as an import. Existing ones are saved, then reopened if
            ' they were inactive.
            If Resid.IsNew Then
                Resid.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", False, DateTime.Now, DateTime.Now, "", 0, 0, False)
            Else
                Resid.DBUpdate(Nothing)
                If Not Resid.IsActive Then
                    Resid.ReopenEntity(False, False)
                End If
            End If
        End If
        Return rc
    End Function

    Protected Overrides Function BeforeImport() As String
        Dim rc As String

        Return rc
    End Function

    Protected Overrides Function AfterImport() As String

        Dim rc As String

        RaiseEvent ImportComplete()

        EventLogEntry(MyBase.GetType, "Opened or updated " & _InmateUpdateCount.ToString & " accounts.", EventLogType.Information)
        Return rc
    End Function

#End Region

#Region " Private Methods "

    Private Function ParseCyrelorResidentLine(Line As String, LineNumber As Integer) As ImportLine

        Dim LineValues As String()
        Dim result As ImportLine
        Dim pattern As String
        Dim regEx As Regex
        ' Splits on commas that sit outside double quotes; the lookahead requires an even number
        ' of quotes in the rest of the line. For example, 12,"Doe, John",X gives 12, "Doe, John"
        ' and X.
        pattern = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        regEx = New Regex(pattern)

        LineValues = regEx.Split(Line)

        result.LastName = LineValues(CyrelorResidentFormat.LastName).Trim(Chr(34)).Trim()
        result.FirstName = LineValues(CyrelorResidentFormat.FirstName).Trim(Chr(34)).Trim()
        result.MiddleName = LineValues(CyrelorResidentFormat.MiddleName).Trim(Chr(34)).Trim()
        result.Location = LineValues(CyrelorResidentFormat.Location).Trim(Chr(34)).Trim()
        result.InmateNumber = LineValues(CyrelorResidentFormat.InmateNumber).Trim(Chr(34)).Trim()

        If Not GlobalSettings.UserOptions.ResidentIDAllowNonnumeric Then
            ' Leading zeros are dropped, so "000123" becomes "123" and "000" becomes an empty
            ' string.
            result.InmateNumber = result.InmateNumber.TrimStart("0").Trim()
        End If

        ' parse the location
        Dim LocationValues As Object()
        result.Pod = ""
        result.Cell = ""
        result.Bed = ""
        ' "A-12-3" gives Pod A, Cell 12 and Bed 3, while "A" gives only a Pod. Parts after the
        ' third are ignored.
        LocationValues = result.Location.Split("-")
        If LocationValues.Length > 0 Then
            result.Pod = LocationValues(0)
            result.Pod = result.Pod.Trim()
            If LocationValues.Length > 1 Then
                result.Cell = LocationValues(1)
                result.Cell = result.Cell.Trim()
                If LocationValues.Length > 2 Then
                    result.Bed = LocationValues(2)
                    result.Bed = result.Bed.Trim()
                End If
            End If
        End If
        ' DOB must be in MMddyyyy form, for example 07041980. On a parse failure DOB keeps the
        ' structure default, DateTime.MinValue, which ProcessImportLine treats as absent.
        Try
            result.DOB = DateTime.ParseExact(LineValues(CyrelorResidentFormat.DOB).Trim(Chr(34)), "MMddyyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo())
        Catch ex As Exception

        End Try

        result.Gender = LineValues(CyrelorResidentFormat.Gender).Trim(Chr(34)).Trim()
        result.EthnicGroup = LineValues(CyrelorResidentFormat.Race).Trim(Chr(34)).Trim()

        Return result
    End Function

    ''' <summary>
    ''' Returns True when any compared field differs; ethnic group is not compared. A failed DOB
    ''' parse (MinValue) therefore counts as a difference against any stored birthday.
    ''' </summary>
    Private Function CompareResident(ImportInfo As ImportLine,
                                     resident As FinancialEntity) As Boolean

        Dim update As Boolean = True

        If ImportInfo.Pod = resident.Location1 AndAlso
           ImportInfo.Cell = resident.Location2 AndAlso
           ImportInfo.Bed = resident.Location3 AndAlso
           ImportInfo.DOB = resident.Birthday AndAlso
           ImportInfo.FirstName = resident.FirstName AndAlso
           ImportInfo.LastName = resident.LastName AndAlso
           ImportInfo.MiddleName = resident.MiddleName AndAlso
           ImportInfo.Gender = resident.Gender Then
            update = False
        End If
        Return update
    End Function

#End Region

#Region " Private Class Members "

    ''' <summary>
    ''' _InmateUpdateCount is accumulated across all lines for the AfterImport log. _Residents is
    ''' reused and reloaded on every line.
    ''' </summary>
    Private _InmateUpdateCount As Integer = 0
    Private _Residents As FinancialEntityList
    Private _Line As ImportLine

#End Region

#Region " Private Types "

    ''' <summary>
    ''' Holds the trimmed fields of one line. Location keeps the raw text, and Pod, Cell and Bed
    ''' hold its dash-separated parts.
    ''' </summary>
    Private Structure ImportLine
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Facility As String
        Public Pod As String
        Public Cell As String
        Public Bed As String
        Public DOB As DateTime
        Public Gender As String
        Public EthnicGroup As String
        Public InmateNumber As String
        Public Location As String
    End Structure

#End Region
End Class
