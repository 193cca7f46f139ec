' Imports fixed-width resident records one line at a time, creating or updating a resident entity
' and its primary contact for each line. BeforeImport loads the active residents into Residents,
' and ProcessImportLine looks there first for each parsed ID. When the ID is not found there, it
' searches the database by resident ID, and only then creates a new entity. ParseCISImportLine
' cuts each line at the CISImportFormat offsets and splits the housing field into four locations.
' An existing resident is written only when a compared field differs, while the contact is saved
' for every line. AfterImport only raises importcomplete.
Imports System.Globalization

Public Class CISJMSInterface
    Inherits TFFileFromString

#Region "Parsing structures"
    ''' <summary>
    ''' Zero-based start offsets and lengths for each field. Each field begins where the previous
    ''' one ends, so a full record is DLNumber_Start + DLNumber_Length = 295 + 30 = 325 characters,
    ''' and the housing field ends at 122 + 28 = 150.
    ''' </summary>
    Public Enum CISImportFormat

        InmateID_Start = 0
        InmateID_Length = 12

        LastName_Start = 12
        LastName_Length = 50

        MiddleName_Start = 62
        MiddleName_Length = 20

        FirstName_Start = 82
        FirstName_Length = 30

        Race_Start = 112
        Race_Length = 1

        Gender_Start = 113
        Gender_Length = 1

        Birthdate_start = 114
        Birthdate_Length = 8

        Housing_Start = 122
        Housing_Length = 28

        SSN_Start = 150
        SSN_Length = 9

        StreetAddress_start = 159
        StreetAddress_Length = 85

        AptNumber_Start = 244
        AptNumber_Length = 8

        City_Start = 252
        City_Length = 30

        State_Start = 282
        State_Length = 2

        Zip_start = 284
        Zip_Length = 9

        DLState_start = 293
        DLState_Length = 2

        DLNumber_Start = 295
        DLNumber_Length = 30
    End Enum
    ''' <summary>
    ''' Parsed values for one line. Names, Housing, Race and Gender keep their padding, and
    ''' ProcessImportLine trims them when comparing. The four Location fields are slices of Housing.
    ''' </summary>
    Private Structure ImportLine
        Dim InmateID As String
        Dim LastName As String
        Dim MiddleName As String
        Dim FirstName As String
        Dim Race As String
        Dim Gender As String
        Dim Birthdate As Date
        Dim Housing As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
        Dim SSN As String
        Dim StreetAddress As String
        Dim City As String
        Dim State As String
        Dim Zip As String
        Dim DriversLicense As String
    End Structure

#End Region
    ''' <summary>
    ''' Active residents loaded by BeforeImport. Each line narrows it with a row filter, and new
    ''' residents are created through its NewEntity.
    ''' </summary>
    Private Residents As New FinancialEntityList
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database

        Dim CurImport As ImportLine
        Dim Resident As FinancialEntity
        Dim Changes As Boolean = False

        CurImport = ParseCISImportLine(Line, LineNumber)
        ' TrimStart has already removed leading zeros, so an ID of all zeros or all blanks becomes
        ' empty here and the whole line is ignored.
        If CurImport.InmateID.Trim <> "" Then

            ' Single quotes in the ID are doubled so they stay inside the filter's string literal.
            ' The filter compares the ID with the SSNString column.
            Residents.ActivateFilter("SSNString = '" & CurImport.InmateID.Replace("'", "''") & "'", "", DataViewRowState.CurrentRows)
            If Residents.Count < 1 Then
                Dim InmateList As New FinancialEntityList
                ' A resident missing from the active list may still exist in the database, for
                ' example one who was closed. It is then reused, and the reopen step below
                ' reactivates it.
                InmateList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CurImport.InmateID)
                If InmateList.Count < 1 Then
                    Resident = Residents.NewEntity
                    Changes = True
                Else
                    Resident = InmateList(0)
                End If
            Else
                Resident = Residents(0)
            End If

            ' The ID is always copied and does not set Changes. This only normalises spacing,
            ' because the ID already matched.
            Resident.ResidentIDString = CurImport.InmateID.Trim
            ' Changes only decides whether an existing resident is saved. PrivilegeLevel and
            ' EntityGroup do not set it, so a change to those alone is not written.
            If Resident.LastName <> CurImport.LastName.Trim Then
                Resident.LastName = CurImport.LastName.Trim
                Changes = True
            End If
            If Resident.FirstName <> CurImport.FirstName.Trim Then
                Resident.FirstName = CurImport.FirstName.Trim
                Changes = True
            End If
            If Resident.MiddleName <> CurImport.MiddleName.TrimEnd Then
                Resident.MiddleName = CurImport.MiddleName.Trim
                Changes = True
            End If
            ' When the birth date failed to parse, Birthdate holds Date's default value and the stored one is kept.
            If CurImport.Birthdate <> Nothing AndAlso Resident.Birthday <> CurImport.Birthdate Then
                Resident.Birthday = CurImport.Birthdate
                Changes = True
            End If
            If Resident.Location1 <> CurImport.Location1.Trim Then
                Resident.Location1 = CurImport.Location1.Trim
                Changes = True
            End If
            If Resident.Location2 <> CurImport.Location2.Trim Then
                Resident.Location2 = CurImport.Location2.Trim
                Changes = True
            End If
            If Resident.Location3 <> CurImport.Location3.Trim Then
                Resident.Location3 = CurImport.Location3.Trim
                Changes = True
            End If
            If Resident.Location4 <> CurImport.Location4.Trim Then
                Resident.Location4 = CurImport.Location4.Trim
                Changes = True
            End If

            Resident.PrivilegeLevel = 5
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            ' Gender is the raw one-character field. It is compared with the previous value after
            ' assignment rather than before.
            Dim OldGender As String = Resident.Gender
            Resident.Gender = CurImport.Gender
            If Resident.Gender <> OldGender Then Changes = True
            ' Padding is ignored in the comparison, but the untrimmed imported value is what gets
            ' stored.
            If Resident.DriversLicense.Trim <> CurImport.DriversLicense.Trim Then
                Resident.DriversLicense = CurImport.DriversLicense
                Changes = True
            End If
            ' Dashes and padding are ignored when comparing, so a stored "111-22-3333" equals an
            ' imported "111223333" and nothing is rewritten.
            If Resident.SocialSecurityID.Replace("-", "").Trim <> CurImport.SSN.Replace("-", "").Trim Then
                Resident.SocialSecurityID = CurImport.SSN
                Changes = True
            End If
            Dim OldEthnicCode = Resident.EthnicCode
            If CurImport.Race = "W" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            ElseIf CurImport.Race = "B" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            ElseIf CurImport.Race = "A" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
            ElseIf CurImport.Race = "I" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            ElseIf CurImport.Race = "U" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            Else
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If
            If Resident.EthnicCode <> OldEthnicCode Then Changes = True

            ' New residents are stored only through OpenEntity, with Now for both date arguments
            ' and the two admit-kit options. Existing residents are saved only when Changes is
            ' set, and are reopened when inactive even if nothing changed.
            If Resident.IsNew Then
                Resident.OpenEntity(Database, 0, Transaction.AddTypeEnum.Import, "", Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Now, Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            Else
                If Changes Then Resident.DBUpdate(Nothing)
                If Not Resident.IsActive Then Resident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            End If

            ' The first Primary contact of the resident is reused; otherwise a new one is made.
            ' Its address fields are overwritten on every line, so a short line with no address
            ' data blanks them.
            Dim cons As New ContactList
            cons.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
            Dim cont As Contact
            If cons.Count < 1 Then cont = cons.NewContact Else cont = cons(0)
            ' StreetAddress keeps the apartment's padding. For example, "12 Main St" with
            ' apartment "4B" becomes "12 Main St 4B" followed by the apartment field's trailing
            ' spaces.
            cont.HomeStreet = CurImport.StreetAddress
            cont.HomeCity = CurImport.City.Trim
            cont.HomeState = CurImport.State.Trim
            cont.HomeZIP = CurImport.Zip.Trim
            cont.FirstName = Resident.FirstName.Trim
            cont.MiddleName = Resident.MiddleName.Trim
            cont.LastName = Resident.LastName.Trim
            cont.SurName = Resident.SurName.Trim

            ' EntityID and Type are set on every pass so that a newly created contact is attached
            ' to the resident as its Primary contact.
            cont.EntityID = Resident.EntityID
            cont.Type = Contact.ContactType.Primary
            If cont.IsNew Then
                cont.DBNew(Nothing)
            Else
                cont.DBUpdate(Nothing)
            End If
        End If

    End Function
    ''' <summary>
    ''' Lines shorter than 150 characters make the Substring calls before the length check throw
    ''' ArgumentOutOfRangeException. Nothing in this class catches it.
    ''' </summary>
    Private Function ParseCISImportLine(Line As String, LineNumber As Integer) As ImportLine
        Dim RetVal As ImportLine

        ' Leading zeros are stripped so that IDs match the stored form. For example,
        ' "000000012345" becomes "12345". Trailing padding remains and is trimmed by the caller.
        RetVal.InmateID = Line.Substring(CISImportFormat.InmateID_Start, CISImportFormat.InmateID_Length).TrimStart("0"c)
        RetVal.LastName = Line.Substring(CISImportFormat.LastName_Start, CISImportFormat.LastName_Length)
        RetVal.FirstName = Line.Substring(CISImportFormat.FirstName_Start, CISImportFormat.FirstName_Length)
        RetVal.MiddleName = Line.Substring(CISImportFormat.MiddleName_Start, CISImportFormat.MiddleName_Length)
        RetVal.Housing = Line.Substring(CISImportFormat.Housing_Start, CISImportFormat.Housing_Length)
        RetVal.Gender = Line.Substring(CISImportFormat.Gender_Start, CISImportFormat.Gender_Length)
        RetVal.Race = Line.Substring(CISImportFormat.Race_Start, CISImportFormat.Race_Length)
        ' The field must be two-digit month, two-digit day, then four-digit year. Any parse
        ' failure is swallowed, and Birthdate keeps Date's default value.
        Try
            RetVal.Birthdate = Date.ParseExact(Line.Substring(CISImportFormat.Birthdate_start, CISImportFormat.Birthdate_Length), "MMddyyyy", CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try

        ' The 28-character housing field yields four consecutive five-character slices at offsets
        ' 8, 13, 18 and 23, with the last ending exactly at 28. The first eight characters are not
        ' copied.
        RetVal.Location1 = RetVal.Housing.Substring(8, 5)
        RetVal.Location2 = RetVal.Housing.Substring(13, 5)
        RetVal.Location3 = RetVal.Housing.Substring(18, 5)
        RetVal.Location4 = RetVal.Housing.Substring(23, 5)
        ' Lines of 151 to 324 characters enter this branch and are padded with spaces to the
        ' full record.
        If Line.Length > CISImportFormat.Housing_Start + CISImportFormat.Housing_Length Then
            Line = Line.PadRight(CISImportFormat.DLNumber_Start + CISImportFormat.DLNumber_Length)
            RetVal.SSN = Line.Substring(CISImportFormat.SSN_Start, CISImportFormat.SSN_Length).Trim
            RetVal.StreetAddress = Line.Substring(CISImportFormat.StreetAddress_start, CISImportFormat.StreetAddress_Length).Trim
            ' The apartment is appended untrimmed after a space, so a blank street still leaves a
            ' leading space in StreetAddress.
            RetVal.StreetAddress &= " " & Line.Substring(CISImportFormat.AptNumber_Start, CISImportFormat.AptNumber_Length)
            RetVal.City = Line.Substring(CISImportFormat.City_Start, CISImportFormat.City_Length).Trim
            RetVal.State = Line.Substring(CISImportFormat.State_Start, CISImportFormat.State_Length).Trim
            RetVal.Zip = Line.Substring(CISImportFormat.Zip_start, CISImportFormat.Zip_Length).Trim
            ' The two state characters are kept untrimmed and followed by the trimmed number. For
            ' example, "XY" and "A123" give "XYA123", and a blank state gives two leading spaces.
            RetVal.DriversLicense = Line.Substring(CISImportFormat.DLState_start, CISImportFormat.DLState_Length) & Line.Substring(CISImportFormat.DLNumber_Start, CISImportFormat.DLNumber_Length).Trim
        Else
            ' A line of exactly 150 characters ends at the housing field, so every address-related
            ' value is blank.
            RetVal.SSN = ""
            RetVal.StreetAddress = ""
            RetVal.City = ""
            RetVal.State = ""
            RetVal.Zip = ""
            RetVal.DriversLicense = ""
        End If

        Return RetVal

    End Function
    Public Event importcomplete()
    ''' <summary>
    ''' Raises importcomplete once the import has finished. No value is returned.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        RaiseEvent importcomplete()
    End Function

    ''' <summary>
    ''' Fills Residents with the active members of the Resident group so that ProcessImportLine can
    ''' match IDs in memory before querying the database.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function
End Class
