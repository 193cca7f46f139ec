''' <summary>
''' Imports residents from a fixed-width roster one line at a time, creating or updating each
''' resident's identity and location fields. ProcessImportLine hands lines longer than 144
''' characters to ParseNetDataImportLine, which cuts the NetdataImportFormat columns into an
''' ImportLine. It then finds the resident by trimmed ID or makes a new one. Only when
''' CompareInformationFields returns True are fields copied, a new account opened, and the account
''' saved or reopened. The class keeps no state between lines.
''' </summary>
Public Class SunGardGAIO
    Inherits TFFileFromString

    Sub New()
        MyBase.new
    End Sub

    ''' <summary>
    ''' Zero-based offsets and widths of contiguous columns; each start is the previous start plus
    ''' its width, e.g. 0+10=10 for LastName and 143+2=145 for BookID.
    ''' </summary>
    Public Enum NetdataImportFormat
        ID_Start = 0
        ID_Lendth = 10
        LastName_Start = 10
        LastName_Length = 40
        FirstName_Start = 50
        FirstName_Length = 20
        MiddleName_start = 70
        MiddleName_Length = 15
        Location1_Start = 85
        Location1_Length = 4
        Location2_Start = 89
        Location2_Length = 10
        Location3_Start = 99
        Location3_Length = 10
        Location4_Start = 109
        Location4_Length = 6
        SSN_Start = 115
        SSN_Length = 9
        DOB_Start = 124
        DOB_Length = 19
        Race_Start = 143
        Race_Length = 2
        BookID_Start = 145
        BookID_Length = 10
    End Enum

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        ' Race, the last column parsed, ends at index 144, so a line needs at least 145
        ' characters; shorter lines are skipped without error.
        If Line.Length > 144 Then
            Dim datImport As clDatabase.Database = GlobalSettings.Database
            Dim Residents As New FinancialEntityList
            Dim Resident As FinancialEntity
            Dim ImportData As ImportLine = ParseNetDataImportLine(Line, LineNumber)

            ' Matches on the trimmed ID only; the first match is used, and no match creates a new
            ' entity.
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportData.ID.Trim)
            If Residents.Count < 1 Then
                Resident = Residents.NewEntity
            Else
                Resident = Residents.Item(0)
            End If
            ' Everything below runs only when CompareInformationFields returns True; otherwise the
            ' line changes nothing.
            If Resident.CompareInformationFields(ImportData.ID.Trim, , ImportData.FirstName, ImportData.MiddleName, ImportData.LastName, ImportData.Suffix, , ImportData.DOB, , ImportData.Location, ImportData.Location2, ImportData.Location3, ImportData.Location4, True, ImportData.SSN) Then
                'Reassign account info
                Resident.ResidentIDString = ImportData.ID
                Resident.LastName = ImportData.LastName
                Resident.FirstName = ImportData.FirstName
                Resident.MiddleName = ImportData.MiddleName
                Resident.SurName = ImportData.Suffix
                Resident.Location1 = ImportData.Location
                Resident.Location2 = ImportData.Location2
                Resident.Location3 = ImportData.Location3
                Resident.Location4 = ImportData.Location4
                Resident.PrivilegeLevel = 5I
                Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                Resident.Birthday = ImportData.DOB
                Resident.SocialSecurityID = ImportData.SSN
                ' Only the exact trimmed codes B, W and A map to a group; any other code,
                ' including blank, becomes Unspecified.
                If ImportData.Race = "B" Then
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                ElseIf ImportData.Race = "W" Then
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                ElseIf ImportData.Race = "A" Then
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                Else
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
                End If

                Dim ReadmitDebitCard As Boolean = False
                ' Uses the Location1 just copied from the file: an inactive resident at BOOK or
                ' OBS (any case) or with a blank location qualifies only if closed more than 15
                ' minutes ago. Closed at 10:00, the resident stays closed for an import at 10:10
                ' and is reopened at 10:20.
                If Not Resident.IsActive Then
                    If (Resident.Location1.ToUpper = "BOOK" OrElse Resident.Location1.ToUpper = "OBS" OrElse Resident.Location1.Trim = "") AndAlso Resident.DateClosed.AddMinutes(15) < DateNow() Then
                        ReadmitDebitCard = True
                    End If
                End If

                'Open, reopen, or update account
                If Resident.IsNew Then Resident.OpenEntity(datImport, 0I, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE")
                ' A new resident has just been opened with a zero amount. An active account is
                ' then saved, a qualifying inactive one reopened, and any other inactive one saved
                ' while it stays inactive.
                If Resident.IsActive Then
                    Resident.DBUpdate()
                ElseIf ReadmitDebitCard Then
                    Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                Else
                    Resident.DBUpdate()
                End If

            End If

        End If
    End Function

    Private Structure ImportLine
        Public ID As String
        Public LastName As String
        Public MiddleName As String
        Public FirstName As String
        Public Suffix As String
        Public Location As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public DOB As Date
        Public Race As String
        Public SSN As String
        Public BookID As String
    End Structure

    Private Function ParseNetDataImportLine(Line As String, LineNumber As Integer) As ImportLine

        Dim Parsed As ImportLine

        ' Each field is cut by offset and trimmed, so column padding never reaches the resident
        ' record.
        Parsed.ID = Line.Substring(NetdataImportFormat.ID_Start, NetdataImportFormat.ID_Lendth).Trim
        Parsed.LastName = Line.Substring(NetdataImportFormat.LastName_Start, NetdataImportFormat.LastName_Length).Trim
        Parsed.FirstName = Line.Substring(NetdataImportFormat.FirstName_Start, NetdataImportFormat.FirstName_Length).Trim
        ' A suffix is found by removing " JR", " III" or " IV" and checking whether the length
        ' changed; the first hit wins and is cut out, so LEE JR gives middle LEE and suffix JR. A
        ' middle name of just JR has no leading space after trimming and is kept.
        Parsed.MiddleName = Line.Substring(NetdataImportFormat.MiddleName_start, NetdataImportFormat.MiddleName_Length).Trim

        'Check for suffix
        If Parsed.MiddleName.Replace(" JR", "").Length <> Parsed.MiddleName.Length Then
            Parsed.Suffix = "JR"
            Parsed.MiddleName = Parsed.MiddleName.Replace(" JR", "")
        ElseIf Parsed.MiddleName.Replace(" III", "").Length <> Parsed.MiddleName.Length Then
            Parsed.Suffix = "III"
            Parsed.MiddleName = Parsed.MiddleName.Replace(" III", "")
        ElseIf Parsed.MiddleName.Replace(" IV", "").Length <> Parsed.MiddleName.Length Then
            Parsed.Suffix = "IV"
            Parsed.MiddleName = Parsed.MiddleName.Replace(" IV", "")
        Else
            Parsed.Suffix = ""
        End If

        Parsed.Location = Line.Substring(NetdataImportFormat.Location1_Start, NetdataImportFormat.Location1_Length).Trim
        Parsed.Location2 = Line.Substring(NetdataImportFormat.Location2_Start, NetdataImportFormat.Location2_Length).Trim
        Parsed.Location3 = Line.Substring(NetdataImportFormat.Location3_Start, NetdataImportFormat.Location3_Length).Trim
        Parsed.Location4 = Line.Substring(NetdataImportFormat.Location4_Start, NetdataImportFormat.Location4_Length).Trim
        Parsed.SSN = Line.Substring(NetdataImportFormat.SSN_Start, NetdataImportFormat.SSN_Length).Trim
        ' A DOB that IsDate accepts is converted with CDate under the current culture; anything
        ' else becomes 1 January 1900.
        If IsDate(Line.Substring(NetdataImportFormat.DOB_Start, NetdataImportFormat.DOB_Length).Trim) Then
            Parsed.DOB = CDate(Line.Substring(NetdataImportFormat.DOB_Start, NetdataImportFormat.DOB_Length).Trim)
        Else
            Parsed.DOB = New Date(1900, 1, 1)
        End If

        ' Keeps the trimmed two-character code for the mapping in ProcessImportLine.
        Parsed.Race = Line.Substring(NetdataImportFormat.Race_Start, NetdataImportFormat.Race_Length).Trim
        Return Parsed


    End Function

End Class
