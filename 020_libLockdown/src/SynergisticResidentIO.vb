' Imports comma-separated resident records, creating or updating one resident per line.
' ParseSynergisticResidentLine splits each line on commas outside double quotes and strips the
' quotes from each field. ProcessImportLine skips lines without an ID or last name and finds the
' resident by ID or creates one. It copies the name, location, SSN, birthday and race. It then
' opens a new resident, reopens an inactive one, or saves an active one.
Option Strict On

Imports System.Text.RegularExpressions

Public Class SynergisticResidentIO
    Inherits TFFileFromString
    'For Synergistic Resident Import filename equals "bgr_synergistic_in.txt" with no file extension.

    Private _Residents As New FinancialEntityList

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Resident As FinancialEntity
        Dim PrivilegeLevel As Integer = 0
        Dim Fields() As String
        Dim ImportLine As ImportLine
        Dim BondNum As String = ""

        Dim Database As clDatabase.Database = GlobalSettings.Database

        'Create and Parse
        ImportLine = ParseSynergisticResidentLine(Line, LineNumber)

        If ImportLine.ID.Trim.Length = 0 Then
            Exit Function
        ElseIf ImportLine.LastName.Trim.Length = 0 Then
            Exit Function
        End If

        ' The ID is matched as parsed, without trimming; only the skip checks above trim it.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.ID)
        If _Residents.Count = 0 Then
            Resident = _Residents.NewEntity
        Else
            Resident = _Residents.Item(0)
        End If

        Resident.ResidentIDString = ImportLine.ID
        Resident.LastName = ImportLine.LastName
        Resident.FirstName = ImportLine.FirstName
        Resident.MiddleName = ImportLine.MiddleName
        Resident.PrivilegeLevel = 5
        Resident.Location1 = ImportLine.Location
        Resident.SocialSecurityID = ImportLine.SSN
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        ' An unparsable DOB leaves the stored birthday unchanged.
        If IsDate(ImportLine.DOB) Then
            Resident.Birthday = CDate(ImportLine.DOB)
        End If
        ' Only W and B, in either case, map to an ethnic group; any other code becomes
        ' Unspecified.
        Select Case ImportLine.Race.ToUpper
            Case "W"
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            Case "B"
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            Case Else
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select
        ' New residents open with a zero balance; the parsed Balance is not applied.
        If Resident.IsNew Then
            Resident.OpenEntity(Database, 0, Transaction.AddTypeEnum.Import, "Imported " & CStr(DateNow), False, DateNow, DateNow, "", 0, 0, False)
        Else
            ' Inactive residents go through ReopenEntity instead of DBUpdate.
            If Resident.IsActive = False Then
                Resident.ReopenEntity(False, False)
            Else
                Resident.DBUpdate(Nothing)
            End If
        End If
    End Function

    Private Function ParseSynergisticResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Fields() As String
        Dim ImportLine As ImportLine

        ' A comma splits the line only when an even number of quotes follows it to the end of the
        ' line, meaning it sits outside any quoted field. For example, "1","DOE, JR","JOHN" gives
        ' three fields.
        Dim Pattern As String = ",(?=(?:[^" + Chr(34) + "]*" + Chr(34) + "[^" + Chr(34) + "]*" + Chr(34) + ")*(?![^" + Chr(34) + "]*" + Chr(34) + "))"
        Dim R As New Regex(Pattern)
        Fields = R.Split(Line)

        ' Fields are indexed 0 to 8, so a line with fewer than nine fields throws, as does a
        ' non-numeric balance in CDbl.
        ImportLine.ID = Fields(0).Trim(Chr(34))
        ImportLine.LastName = Fields(1).Trim(Chr(34))
        ImportLine.FirstName = Fields(2).Trim(Chr(34))
        ImportLine.MiddleName = Fields(3).Trim(Chr(34))
        ImportLine.Location = Fields(4).Trim(Chr(34))
        ImportLine.SSN = Fields(5).Trim(Chr(34))
        ImportLine.DOB = Fields(6).Trim(Chr(34))
        ImportLine.Race = Fields(7).Trim(Chr(34))
        ImportLine.Balance = CDbl(Fields(8).Trim(Chr(34)))

        Return ImportLine
    End Function

    Private Structure ImportLine
        Dim ID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Location As String
        Dim SSN As String
        Dim DOB As String
        Dim Race As String
        Dim Balance As Double
    End Structure

    ''' <summary>
    ''' Values equal the column indices used by ParseSynergisticResidentLine.
    ''' </summary>
    Public Enum SynergisticResidentFormat As Integer
        ID
        LastName
        FirstName
        MiddleName
        Location
        SSN
        DOB
        Race
        Balance
    End Enum

End Class
