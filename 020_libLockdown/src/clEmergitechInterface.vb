''' <summary>
''' Imports a semicolon-separated resident roster and saves each resident with a primary
''' home-address contact. Each line is split by the positions in EmergitechFormat, then matched by
''' booking ID and, failing that, by resident ID. There is no cache, no tally and no release of
''' residents missing from the file, and every line costs at least one database query through the
''' shared _Residents list. The EmergitechInterfaceRefID option decides whether the inmate ID or the
''' reference ID serves as the resident ID, both for matching and for what is stored.
''' </summary>
Public Class clEmergitechInterface
    Inherits TFFileFromString

    Public Enum EmergitechFormat
        InternalBookingID = 0
        InmateID = 1
        FirstName = 2
        MiddleName = 3
        LastName = 4
        Suffix = 5
        Race = 6
        Sex = 7
        DateofBirth = 8
        BookinDate = 9
        Location1 = 10
        Location2 = 11
        Location3 = 12
        Location4 = 13
        StreetAddr = 14
        CityAddr = 15
        StateAddr = 16
        ZipAddr = 17
        ReferenceID = 18
        SSN = 19
    End Enum

    ''' <summary>
    ''' Reused for every line as the target of each lookup; rec is taken from whatever it holds
    ''' after the latest DBFind.
    ''' </summary>
    Dim _Residents As New FinancialEntityList

    Private Structure ImportLine
        Dim InternalBookingID As String
        Dim InmateID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Suffix As String
        Dim Race As String
        Dim Sex As String
        Dim DateofBirth As String
        Dim BookinDate As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
        Dim StreetAddr As String
        Dim CityAddr As String
        Dim StateAddr As String
        Dim ZipAddr As String
        Dim ReferenceID As String
        Dim SSN As String
    End Structure

    Dim _Line As ImportLine
    Public Event ImportComplete()

    Protected Overloads Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim iLine As ImportLine = ParseSmartResidentLine(Line, LineNumber)
        ' Booking ID is tried first; the resident ID is tried only when that finds nothing, using
        ' the reference or inmate ID as the option chooses. A new entity is created when both
        ' miss.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, iLine.InternalBookingID.Trim)

        Dim rec As FinancialEntity
        If _Residents.Count < 1 Then
            If Not GlobalSettings.UserOptions.EmergitechInterfaceRefID Then
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, iLine.InmateID.Trim)
            Else
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, iLine.ReferenceID.Trim)
            End If
            If _Residents.Count < 1 Then
                rec = _Residents.NewEntity
            Else
                rec = _Residents.Item(0)
            End If

        Else
            rec = _Residents.Item(0)
        End If
        rec.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        rec.FirstName = iLine.FirstName.Trim
        rec.LastName = iLine.LastName.Trim
        rec.MiddleName = iLine.MiddleName.Trim
        rec.SurName = iLine.Suffix.Trim
        ' Case-insensitive: f or F gives F, and any other value, blank included, gives M.
        If String.Compare(iLine.Sex.Trim, "F", True) = 0 Then
            rec.Gender = "F"
        Else
            rec.Gender = "M"
        End If

        ' W, B and H are matched in either case after trimming; any other code, or a blank one,
        ' gives Unspecified.
        If iLine.Race.Trim.Length > 0 Then
            iLine.Race = iLine.Race.Trim
            If iLine.Race = "w" Or iLine.Race = "W" Then
                rec.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            ElseIf iLine.Race = "B" Or iLine.Race = "b" Then
                rec.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            ElseIf iLine.Race = "H" Or iLine.Race = "h" Then
                rec.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
            Else
                rec.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If
        Else
            rec.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If


        rec.Location1 = iLine.Location1.Trim
        rec.Location2 = iLine.Location2.Trim
        rec.Location3 = iLine.Location3.Trim
        rec.Location4 = iLine.Location4.Trim
        If Not GlobalSettings.UserOptions.EmergitechInterfaceRefID Then
            rec.ResidentIDString = iLine.InmateID.Trim
        Else
            rec.ResidentIDString = iLine.ReferenceID.Trim
        End If

        ' With no booking ID, the chosen resident ID doubles as the booking ID; otherwise the
        ' booking ID is also stored as PhoneOrderID. The length test uses the untrimmed value, so
        ' a field of only spaces counts as present.
        If iLine.InternalBookingID.Length = 0 Then
            If GlobalSettings.UserOptions.EmergitechInterfaceRefID Then
                rec.BookingID = iLine.ReferenceID.Trim
            Else
                rec.BookingID = iLine.InmateID.Trim
            End If
        Else
            rec.BookingID = iLine.InternalBookingID.Trim
            rec.PhoneOrderID = iLine.InternalBookingID.Trim
        End If

        ' ParseSmartResidentLine copies only dates that IsDate accepts, so an invalid date arrives
        ' as Nothing and leaves the stored BookInDate and Birthday unchanged.
        If IsDate(iLine.BookinDate) Then rec.BookInDate = CType(iLine.BookinDate, Date)

        If IsDate(iLine.DateofBirth) Then rec.Birthday = CType(iLine.DateofBirth, Date)

        Try

            rec.SocialSecurityID = iLine.SSN

        Catch ex As Exception


        End Try


        ' Existing records are saved first, and every matched inactive resident is then reopened,
        ' whatever its dates.
        If rec.IsNew Then
            rec.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, My.Computer.Clock.LocalTime, My.Computer.Clock.LocalTime, , , , GlobalSettings.UserOptions.SecondAdmitKitEnabled)
        Else
            rec.DBUpdate()
            If Not rec.IsActive Then
                rec.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
            End If
        End If


        'Update the resident address
        Dim contactList As New ContactList
        contactList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, rec.EntityID, Contact.ContactType.Primary)
        Dim ct As Contact
        If contactList.Count > 0 Then
            ct = contactList.Item(0)
        Else
            ' A new primary contact is written to the database before its address is set, and the
            ' DBUpdate below then saves the address for new and existing contacts alike. Contact
            ' names are not touched.
            ct = contactList.NewContact
            ct.Type = Contact.ContactType.Primary
            ct.EntityID = rec.EntityID
            ct.DBNew()
        End If


        ct.HomeCity = iLine.CityAddr
        ct.HomeState = iLine.StateAddr
        ct.HomeStreet = iLine.StreetAddr
        ct.HomeZIP = iLine.ZipAddr
        ct.DBUpdate()

    End Function

    Protected Overloads Overrides Function BeforeImport() As String

    End Function

    Protected Overloads Overrides Function AfterImport() As String

        RaiseEvent ImportComplete()

    End Function

    ''' <summary>
    ''' Expects at least 19 fields, indexes 0 to 18, since each is read without a bounds check; the
    ''' SSN at index 19 is optional and has its dashes removed.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Fields() As String = Line.Split(";"c)
        Dim R As New ImportLine
        With R
            .InternalBookingID = Fields(EmergitechFormat.InternalBookingID)
            .InmateID = Fields(EmergitechFormat.InmateID)
            .LastName = Fields(EmergitechFormat.LastName)
            .FirstName = Fields(EmergitechFormat.FirstName)
            .MiddleName = Fields(EmergitechFormat.MiddleName)
            .Suffix = Fields(EmergitechFormat.Suffix)
            .Race = Fields(EmergitechFormat.Race)
            .Sex = Fields(EmergitechFormat.Sex)
            ' Dates are kept only when IsDate accepts them, so an invalid value leaves the field
            ' Nothing.
            If IsDate(Fields(EmergitechFormat.DateofBirth)) Then .DateofBirth = Fields(EmergitechFormat.DateofBirth)
            If IsDate(Fields(EmergitechFormat.BookinDate)) Then .BookinDate = Fields(EmergitechFormat.BookinDate)
            .Location1 = Fields(EmergitechFormat.Location1)
            .Location2 = Fields(EmergitechFormat.Location2)
            .Location3 = Fields(EmergitechFormat.Location3)
            .Location4 = Fields(EmergitechFormat.Location4)
            .StreetAddr = Fields(EmergitechFormat.StreetAddr)
            .CityAddr = Fields(EmergitechFormat.CityAddr)
            .StateAddr = Fields(EmergitechFormat.StateAddr)
            .ZipAddr = Fields(EmergitechFormat.ZipAddr)
            .ReferenceID = Fields(EmergitechFormat.ReferenceID)
            If Fields.Length <= 19 Then
                .SSN = ""
            Else
                .SSN = Fields(EmergitechFormat.SSN).Replace("-", "").Trim
            End If
        End With
        Return R

    End Function

End Class
