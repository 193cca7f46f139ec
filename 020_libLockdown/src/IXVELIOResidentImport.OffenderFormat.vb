''' <summary>
''' Imports a comma-separated roster with one offender per line and keeps each offender's resident
''' account in step with it. For each line, ProcessImportLine parses the text through
''' ParseImportLine and looks the resident up by offender ID. It writes, opens or reopens the
''' account only when ResidentsAreEqual reports a difference. The IDs of matched and updated
''' residents build up in _FoundInmates. After the last line, AfterImport reloads the active
''' residents, and CloseInactive releases any of them whose ID never appeared, so the found list
''' must be complete before AfterImport runs.
''' </summary>
Public Class IXVELIOResidentImport
    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList
    Private _Contacts As New ContactList
    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Holds the ResidentIDString of every resident seen in the file, whether unchanged or updated;
    ''' CloseInactive uses it to decide who stays active.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    ''' <summary>
    ''' Counts only the lines that changed an account, and AfterImport reports this count in its log
    ''' entry.
    ''' </summary>
    Private _UpdatedInmates As Integer = 0
    ''' <summary>
    ''' Holds one parsed roster line; Facility is already translated to a location code and
    ''' PrivilegeLevel to a numeric string.
    ''' </summary>
    Private Structure ImportLine
        Public OffenderID As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public BookinDate As DateTime
        Public DOB As Date
        Public Facility As String
        Public Segregation As String
        Public CellHouseTier As String
        Public CellNumber As String
        Public HousedForAnotherFacility As String
        Public PrivilegeLevel As String
    End Structure


    ''' <summary>
    ''' Zero-based positions in the array produced by splitting a line on commas outside quotes.
    ''' </summary>
    Public Enum IXVELIO
        OffenderID = 3
        LastName = 4
        FirstName = 5
        MiddleName = 6
        Status = 7
        Bookin = 8
        Facility = 9
        Location = 10
        Blank = 11
        Blank2 = 12
        DOB = 13
        HousedForAnotherFacility = 14
        PrivilegeLevel = 15
    End Enum

    Protected Overrides Function BeforeImport() As String
        Me._ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function
    Protected Overrides Function AfterImport() As String
        ' Reloaded after all lines are processed, so residents opened or reopened by this import
        ' are in the list; their IDs are in _FoundInmates, so CloseInactive keeps them.
        Me._ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        Me.CloseInactive()

        EventLogEntry(Me.GetType, "IXVELIO interface updated " & _UpdatedInmates.ToString & " accounts.", EventLogType.Information)
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim ParseLine As ImportLine
        Dim Resident As FinancialEntity
        Dim Contact As Contact
        Dim Errors As String = ""
        Dim Manager As String
        Dim InmateSearchResult As FinancialEntityList.DBFindResultEnum = FinancialEntityList.DBFindResultEnum.NewEntityNoMatches

        ParseLine = Me.ParseImportLine(Line)

        ' Several matches are possible, but only the first item is updated; with no match, a new
        ' entity is created and opened further down.
        Me._Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.OffenderID.Trim)

        If Me._Residents.Count < 1 Then
            Resident = Me._Residents.NewEntity
        Else
            Resident = Me._Residents.Item(0)
        End If

        ' An active resident whose tracked fields all match is left untouched, although it is
        ' still recorded as found.
        If Me.ResidentsAreEqual(ParseLine, Resident, Contact) = False Then
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.FirstName = ParseLine.FirstName.Trim
            Resident.LastName = ParseLine.LastName.Trim
            Resident.MiddleName = ParseLine.MiddleName.Trim
            Resident.PrivilegeLevel = ParseLine.PrivilegeLevel

            ' GetCorrectResidentFacility returns an empty string for unmapped codes, so for
            ' example code "04" leaves Location1 and the resident's preorders unchanged.
            If ParseLine.Facility.Trim.Length > 1 Then
                Dim FacilityChanged As Boolean = False
                Dim OldFacility As Facility
                Dim NewFacility As Facility
                '''''''''''''''''''''''''''''''''''''''''''''''''''
                ' If location1 changes because of this import,
                ' we need to delete all unposted due items.
                '''''''''''''''''''''''''''''''''''''''''''''''''''
                If Resident.Location1 <> ParseLine.Facility Then
                    ' The facility is read before Location1 is overwritten, so it reflects the old
                    ' location.
                    OldFacility = Resident.GetFacility
                    FacilityChanged = True
                End If
                Resident.Location1 = ParseLine.Facility
                If FacilityChanged = True Then EventLogEntry(Me.GetType, "Location 1 changed.", EventLogType.Information)
                If FacilityChanged = True Then
                    NewFacility = Resident.GetFacility
                    If OldFacility Is Nothing Then EventLogEntry(Me.GetType, "Current facility is nothing.", EventLogType.Information)
                    If NewFacility Is Nothing Then EventLogEntry(Me.GetType, "New facility is nothing.", EventLogType.Information)
                    If NewFacility IsNot Nothing AndAlso OldFacility IsNot Nothing Then
                        EventLogEntry(Me.GetType, "NewFacility is: " & NewFacility.FacilityID & " and current facility is: " & OldFacility.FacilityID, EventLogType.Information)
                    End If

                    ' Preorders are deleted when there was no old facility or the FacilityID
                    ' really changes. Moving from "LCF-C" to "HCF-C" deletes them if the two
                    ' facilities have different IDs. If the new location resolves to no facility,
                    ' they are kept.
                    If (OldFacility Is Nothing OrElse (NewFacility IsNot Nothing AndAlso NewFacility.FacilityID <> OldFacility.FacilityID)) Then
                        Dim Preoders As New PreorderList
                        Preoders.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Resident.EntityID)
                        EventLogEntry(Me.GetType, "Found " & Preoders.Count & " for this inmate.", EventLogType.Information)
                        ' A failure while deleting is logged and the rest of the line is still
                        ' processed, so the resident update is not lost.
                        Try
                            Do Until Preoders.Count <= 0
                                Preoders.Item(0).Delete()
                                Preoders.Item(0).DBUpdate()
                            Loop
                        Catch ex As Exception
                            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
                        End Try
                    End If
                End If

            End If
            Resident.Location2 = ParseLine.Segregation
            Resident.Location3 = ParseLine.CellHouseTier
            Resident.Location4 = ParseLine.CellNumber
            Resident.Birthday = ParseLine.DOB
            Resident.ResidentIDString = ParseLine.OffenderID.Trim

            Dim MediaCodeID As Long = 0

            ' A new resident is opened as an import with admit-kit options from user settings. An
            ' existing resident is saved first and then reopened if inactive, which is how a
            ' released offender who reappears in the file becomes active again.
            If Resident.IsNew = True Then
                Resident.OpenEntity(GlobalSettings.Database, MediaCodeID, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                Resident.DBUpdate()
                If Resident.IsActive = False Then
                    Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
                End If
            End If
            ' Also recorded here because this resident differed from the file and so was not added
            ' by ResidentsAreEqual.
            Me._FoundInmates.Add(Resident.ResidentIDString)
            Me._UpdatedInmates += 1
        End If
    End Function

    Private Function ParseImportLine(ByVal Line As String) As ImportLine
        Dim RowValues() As String
        Dim Pattern As String
        ' Splits on commas followed by an even number of double quotes, so commas inside quoted
        ' values stay in their field. For example, a,"b,c",d gives three values.
        Pattern = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim r As New System.Text.RegularExpressions.Regex(Pattern)
        RowValues = r.Split(Line)

        Dim Rtn As New ImportLine

        ' Field indexes come from IXVELIO and start at 3. A line needs at least 16 values, or
        ' PrivilegeLevel at index 15 throws.
        Rtn.OffenderID = RowValues(IXVELIO.OffenderID).Trim(""""c)
        Rtn.LastName = RowValues(IXVELIO.LastName).Trim(""""c)
        Rtn.FirstName = RowValues(IXVELIO.FirstName).Trim(""""c)
        Rtn.MiddleName = RowValues(IXVELIO.MiddleName).Trim(""""c)
        Rtn.Facility = Me.GetCorrectResidentFacility(RowValues(IXVELIO.Facility).Trim(""""c)) ' IXVELIO uses numeric codes which need to be translated to lockdown

        Rtn.Segregation = ""
        Rtn.CellHouseTier = ""
        Rtn.CellNumber = ""
        ' Location is cut by position. For "A12345", Segregation is "A", CellHouseTier is "12" and
        ' CellNumber is "345". For "A12", only Segregation and CellHouseTier are set. Values
        ' shorter than 3 characters set Segregation alone.
        If RowValues(IXVELIO.Location).Trim(""""c).Trim.Length > 0 Then
            Rtn.Segregation = RowValues(IXVELIO.Location).Trim(""""c).Substring(0, 1).Trim
            If RowValues(IXVELIO.Location).Trim(""""c).Trim().Length > 2 Then
                Rtn.CellHouseTier = RowValues(IXVELIO.Location).Trim(""""c).Substring(1, 2).Trim
                If RowValues(IXVELIO.Location).Trim(""""c).Trim().Length > 5 Then
                    Rtn.CellNumber = RowValues(IXVELIO.Location).Trim(""""c).Substring(3, 3).Trim
                End If
            End If
        End If
        Rtn.HousedForAnotherFacility = RowValues(IXVELIO.HousedForAnotherFacility).Trim(""""c).Trim

        Try
            ' The string is converted to a Date implicitly, and any text that fails to convert
            ' falls back to 1 January 1900.
            Rtn.DOB = RowValues(IXVELIO.DOB).Trim(""""c).Trim
        Catch ex As Exception
            Rtn.DOB = New Date(1900, 1, 1)
        End Try

        Try
            ' An unparsable booking date becomes the current time.
            Rtn.BookinDate = RowValues(IXVELIO.Bookin).Trim(""""c).Trim
        Catch ex As Exception
            Rtn.BookinDate = Date.Now
        End Try
        Rtn.PrivilegeLevel = RowValues(IXVELIO.PrivilegeLevel).Trim(""""c) ' IXVELIO uses letters which need to be translated to numbers (approximately)
        Try
            ' An empty value is not numeric, so it falls to the default of "5" along with any
            ' unknown letter.
            If IsNumeric(Rtn.PrivilegeLevel) = False Then
                Select Case Rtn.PrivilegeLevel
                    Case "R"
                        Rtn.PrivilegeLevel = "6"
                    Case "E"
                        Rtn.PrivilegeLevel = "4"
                    Case "D"
                        Rtn.PrivilegeLevel = "7"
                    Case Else
                        Rtn.PrivilegeLevel = "5"
                End Select
            Else
                ' Should be numeric
                Rtn.PrivilegeLevel = RowValues(IXVELIO.PrivilegeLevel).Trim(""""c)
            End If
        Catch ex As Exception

        End Try
        Return Rtn

    End Function
    ''' <summary>
    ''' Maps the roster's facility codes to the location codes stored in Location1. Matching is
    ''' exact and case-sensitive, so " 01" or an unlisted code returns an empty string.
    ''' </summary>
    Private Function GetCorrectResidentFacility(ByVal ResidentFacility As String) As String
        Dim ReturnVal As String = ""

        Select Case ResidentFacility

            Case "01"
                ReturnVal = "LCF-C"
            Case "02"
                ReturnVal = "HCF-C"
            Case "03"
                ReturnVal = "TCF-C"
            Case "05"
                ReturnVal = "LCF-E"
            Case "07"
                ReturnVal = "EDCF-C"
            Case "08"
                ReturnVal = "LCMHF"
            Case "09"
                ReturnVal = "EDCF-R"
            Case "20"
                ReturnVal = "TCF-WR"
            Case "21"
                ReturnVal = "WWRF"
            Case "22"
                ReturnVal = "HCF-WR"
            Case "40"
                ReturnVal = "CO"
            Case "60"
                ReturnVal = "NCF-C"
            Case "61"
                ReturnVal = "WCF"
            Case "65"
                ReturnVal = "ECF"
            Case "66"
                ReturnVal = "HCF-E"
            Case "67"
                ReturnVal = "NCF-E"
            Case "68"
                ReturnVal = "EDCF-S"
            Case "96"
                ReturnVal = "LSH"
            Case "JO"
                ReturnVal = "JOCTYJL"
            Case "SN"
                ReturnVal = "SNCTYWR"
            Case "90"
                ReturnVal = "KJCC-E"
            Case "91"
                ReturnVal = "KJCC-W"
            Case "92"
                ReturnVal = "LJCF"

        End Select

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Returns True only for an active resident whose ID, names, privilege level and all four
    ''' locations match the trimmed parsed values. In that case it also records the resident as
    ''' found, so any inactive resident is always rewritten and reopened.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal Parseline As ImportLine, ByVal Resident As FinancialEntity, ByVal Contact As Contact) As Object
        Dim ReturnVal As Boolean = False

        If Resident IsNot Nothing Then
            If Resident.ResidentIDString = Parseline.OffenderID.Trim AndAlso
                Resident.FirstName = Parseline.FirstName.Trim AndAlso
                Resident.MiddleName = Parseline.MiddleName.Trim AndAlso
                Resident.LastName = Parseline.LastName.Trim AndAlso
                Resident.PrivilegeLevel = Parseline.PrivilegeLevel.Trim AndAlso
                Resident.Location1 = Parseline.Facility.Trim AndAlso
                Resident.Location2 = Parseline.Segregation.Trim AndAlso
                Resident.Location3 = Parseline.CellHouseTier.Trim AndAlso
                Resident.Location4 = Parseline.CellNumber.Trim AndAlso
                Resident.IsActive Then

                Me._FoundInmates.Add(Resident.ResidentIDString)

                ReturnVal = True
            End If
        End If
        Return ReturnVal
    End Function

    ''' <summary>
    ''' Must run after every line has been processed, because a resident absent from _FoundInmates
    ''' at that point is released.
    ''' </summary>
    Private Sub CloseInactive()
        ' Close any active residents no longer found in the import file.
        For Each Resident As FinancialEntity In Me._ActiveInmates
            If Me._FoundInmates.Contains(Resident.ResidentIDString) = False Then
                ' A failed release is logged and the remaining residents are still processed.
                Try
                    ' An indigent resident is released only once the account has been open for
                    ' more than 24 hours, so an indigent account opened less than a day ago
                    ' survives one missing roster.
                    If Resident.IsIndigent = False Then
                        Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Unknown, "", "",, False,,, DateTime.Now, DateTime.Now, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                    Else
                        If Resident.DateOpened.AddHours(24) < DateTime.Now Then Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Unknown, "", "",, False,,, DateTime.Now, DateTime.Now, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                    End If
                Catch ex As Exception
                    EventLogEntry(Me.GetType, "Release of resident " & Resident.ResidentIDString & " failed: " & ex.Message, EventLogType.Error)
                End Try
            End If
        Next
    End Sub

End Class
