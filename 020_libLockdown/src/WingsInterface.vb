' Imports resident records from a comma-separated feed, creating, updating or reopening residents
' and their primary contacts, and can afterwards close active residents the feed no longer lists.
' BeforeImport first loads every active resident into _Residents. Each line is then parsed by
' ParseImportLine and matched by booking number, with fallbacks to the database, then to the old
' booking number, and finally to a new entity. The data is written back only when
' ResidentsAreEqual finds a difference. Seen booking numbers collect in _FoundInmates and counters
' record changes, which AfterImport uses to close missing residents, log totals and raise
' ImportComplete.
Imports System.Globalization

Public Class WingsInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' Cache searched by booking number. It starts with the active residents from BeforeImport and
    ''' is searched again after each database lookup.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine
    ''' <summary>
    ''' Loaded fresh in CloseInactive, apart from the import cache.
    ''' </summary>
    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Booking numbers seen in this import, whether unchanged or updated; CloseInactive treats any
    ''' active resident missing from it as gone.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    ''' <summary>
    ''' Incremented by ResidentsAreEqual on every line whose data differs from the stored resident.
    ''' </summary>
    Private _NumberOfUpdatedAccounts As Integer
    ''' <summary>
    ''' Counts only residents released in CloseInactive, not those whose locations were merely
    ''' cleared.
    ''' </summary>
    Private _NumberOfClosedAccounts As Integer

    ''' <summary>
    ''' Raised at the end of AfterImport even when closing or logging throws.
    ''' </summary>
    Public Event ImportComplete()


    ''' <summary>
    ''' Field positions in the feed. Positions 0 to 13 are read unconditionally, while Street (14)
    ''' through OldBookingNumber (20) are optional trailing fields.
    ''' </summary>
    Private Enum ImportFormat
        BookingNumber
        LastName
        FirstName
        MiddleName
        Location1
        Location2
        Location3
        Location4
        DOB
        Gender
        EthnicGroup
        EyeColor
        HairColor
        PermanentNumber
        Street
        City
        State
        Zip
        PhoneNumber
        SSN
        OldBookingNumber
    End Enum

    Private Structure ImportLine
        Public BookingNumber As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public DOB As Date
        Public Gender As String
        Public EthnicGroup As String
        Public EyeColor As String
        Public HairColor As String
        Public PermanentNumber As String
        Public Street As String
        Public City As String
        Public State As String
        Public Zip As String
        Public PhoneNumber As String
        Public SSN As String
        Public OldBookingNumber As String
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim LineData As ImportLine = ParseImportLine(Line)
        ' Lookup order is the cached list by booking number, then the database by booking number,
        ' then the database by the previous booking number. A resident whose number changed is
        ' therefore updated in place, and a new entity is made only when all three lookups miss.
        Dim Resident As FinancialEntity = Me._Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.BookingNumber.Trim)
        If Resident Is Nothing Then
            Me._Residents.DBFind(False, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.BookingNumber.Trim)
            Resident = Me._Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.BookingNumber.Trim)
        End If

        If Resident Is Nothing Then
            Me._Residents.DBFind(False, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.OldBookingNumber.Trim)
            Resident = Me._Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.OldBookingNumber.Trim)
        End If

        If Resident Is Nothing Then
            Resident = Me._Residents.NewEntity()
        End If

        Dim ResidentContacts As New ContactList
        Dim ResidentContact As Contact

        ' Only a stored resident is searched for contacts; a new one goes straight to a fresh
        ' primary contact.
        If Not Resident.IsNew Then
            ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityID, Resident.EntityID)
            If Not ResidentContacts Is Nothing Then
                If ResidentContacts.Count > 0 Then
                    ResidentContact = ResidentContacts.FindPrimary()
                End If
            End If
        End If

        ' Covers both a new resident and a stored one without a primary contact; this contact is
        ' saved only if the line carries address or phone data.
        If ResidentContact Is Nothing Then
            ResidentContact = ResidentContacts.NewContact()
            ResidentContact.Type = Contact.ContactType.Primary
        End If

        ' ResidentsAreEqual also updates the counter and _FoundInmates; when it returns True, the
        ' line changes nothing.
        If Not ResidentsAreEqual(LineData, Resident, ResidentContact) Then
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.FirstName = LineData.FirstName.Trim
            Resident.LastName = LineData.LastName.Trim
            Resident.MiddleName = LineData.MiddleName.Trim
            ' Any gender other than F, in any case, is stored as M, the same rule
            ' ResidentsAreEqual compares with.
            If String.Compare(LineData.Gender.Trim, "F", True) = 0 Then
                Resident.Gender = "F"
            Else
                Resident.Gender = "M"
            End If
            ' Ethnic code and privilege level are overwritten with fixed values on every update,
            ' not taken from the line.
            Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            Resident.PrivilegeLevel = 5
            Resident.Location1 = LineData.Location1.Trim
            Resident.Location2 = LineData.Location2.Trim
            Resident.Location3 = LineData.Location3.Trim
            Resident.Location4 = LineData.Location4.Trim
            Resident.ResidentIDString = LineData.BookingNumber.Trim

            ' An unreadable date arrives as 1/1/1900 and leaves an existing resident's Birthday as
            ' stored.
            If Resident.IsNew OrElse LineData.DOB <> #1/1/1900# Then Resident.Birthday = LineData.DOB
            ' A rejected SSN is ignored, and the rest of the update goes on with the previous
            ' value.
            Try
                Resident.SocialSecurityID = LineData.SSN
            Catch Ex As Exception

            End Try

            ' New residents are opened as imports with the configured admit kit options; existing
            ' ones are saved and, if inactive, reopened.
            If Resident.IsNew Then
                Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            Else
                Resident.DBUpdate(Nothing)
                If Resident.IsActive = False Then
                    Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
                End If
            End If

            Try
                ' When all five fields are blank, any stored contact is left as it is. Otherwise
                ' all five are written, so a blank one among them overwrites stored data.
                If LineData.PhoneNumber = "" AndAlso LineData.Street = "" AndAlso LineData.State = "" AndAlso LineData.Zip = "" AndAlso LineData.City = "" Then
                Else
                    ' Taken after OpenEntity or DBUpdate has run, so the contact uses the
                    ' resident's current EntityID.
                    ResidentContact.EntityID = Resident.EntityID
                    ResidentContact.HomePhone = LineData.PhoneNumber
                    ResidentContact.HomeStreet = LineData.Street
                    ResidentContact.HomeState = LineData.State
                    ResidentContact.HomeZIP = LineData.Zip
                    ResidentContact.HomeCity = LineData.City
                    ResidentContact.DBUpdate(Nothing)
                End If
            Catch Ex As Exception

            End Try

            ' Recorded under the booking number just assigned, so a resident matched by its old
            ' booking number is counted as seen under the new one.
            Me._FoundInmates.Add(Resident.ResidentIDString)
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
        ' Fills the cache before any line is processed; lines for residents outside it cost a
        ' database lookup.
        Me._Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    Protected Overrides Function AfterImport() As String

        Try
            ' Closing runs only when the option is on, and both counts are logged either way. Any
            ' exception here is swallowed, so the event below is still raised.
            If GlobalSettings.UserOptions.WingsCloseAccountsEnabled("") Then
                CloseInactive()
            End If

            EventLogEntry(Me.GetType, "Wings LANDAVEL: " & CStr(_NumberOfClosedAccounts) & " Residents were closed.", EventLogType.Information)
            EventLogEntry(Me.GetType, "Wings LANDAVEL: " & CStr(_NumberOfUpdatedAccounts) & " Residents were opened/updated.", EventLogType.Information)
        Catch

        End Try
        RaiseEvent ImportComplete()

    End Function

    Public Sub CloseInactive()

        ' More than two residents must have been seen; a feed that yielded two or fewer closes
        ' nobody.
        If _FoundInmates.Count > 2 Then
            Me._ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each Resident As FinancialEntity In Me._ActiveInmates
                If Not _FoundInmates.Contains(Resident.ResidentIDString) Then

                    ' A resident with a positive primary account balance stays open with its
                    ' locations cleared; the others get a system release, with the auto refund
                    ' option passed through.
                    If Resident.GetPrimaryAccountBalance() > 0 Then
                        Resident.Location1 = ""
                        Resident.Location2 = ""
                        Resident.Location3 = ""
                        Resident.Location4 = ""
                    Else
                        Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.System, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""), False, False)
                        _NumberOfClosedAccounts += 1
                    End If

                    ' Saves the resident in both cases.
                    Resident.DBUpdate(Nothing)
                End If
            Next
        End If

    End Sub

    Private Function ParseImportLine(ByVal Line As String) As ImportLine
        ' Splits only on commas followed by an even number of quotes up to the end of the line,
        ' that is, commas outside quoted text. Example: 123,"Doe, Jr",John gives 123, "Doe, Jr"
        ' and John.
        Dim seperateingCommasRegex As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim myRegex As New System.Text.RegularExpressions.Regex(seperateingCommasRegex)
        Dim myStringArray() As String = myRegex.Split(Line)

        Dim LineData As New ImportLine()

        Dim i As Integer = 0
        For Each s As String In myStringArray
            ' Each field loses outer spaces, then quotes, then the spaces just inside them, so
            ' "Doe, Jr" surrounded by spaces becomes Doe, Jr.
            myStringArray(i) = s.Trim.Trim(Chr(34)).Trim
            i += 1
        Next

        ' A line with fewer than 14 fields makes one of these reads throw, and nothing here
        ' catches it.
        LineData.BookingNumber = myStringArray(ImportFormat.BookingNumber)
        LineData.LastName = myStringArray(ImportFormat.LastName)
        LineData.FirstName = myStringArray(ImportFormat.FirstName)
        LineData.MiddleName = myStringArray(ImportFormat.MiddleName)
        LineData.Location1 = myStringArray(ImportFormat.Location1)
        LineData.Location2 = myStringArray(ImportFormat.Location2)
        LineData.Location3 = myStringArray(ImportFormat.Location3)
        LineData.Location4 = myStringArray(ImportFormat.Location4)
        Try
            ' Expects yyyyMMdd, so 19850314 gives 14 March 1985. Anything else, including an empty
            ' field, becomes 1/1/1900, which the rest of the class treats as no date.
            LineData.DOB = Date.ParseExact(myStringArray(ImportFormat.DOB).Trim(Chr(34)), "yyyyMMdd", New CultureInfo("en-US"))
        Catch Ex As Exception
            LineData.DOB = #1/1/1900#
        End Try

        LineData.Gender = myStringArray(ImportFormat.Gender)
        LineData.EthnicGroup = myStringArray(ImportFormat.EthnicGroup)
        LineData.EyeColor = myStringArray(ImportFormat.EyeColor)
        LineData.HairColor = myStringArray(ImportFormat.HairColor)
        LineData.PermanentNumber = myStringArray(ImportFormat.PermanentNumber)
        ' Each optional field is read only if the array reaches its index. Example: 17 fields give
        ' Street, City and State, while Zip, PhoneNumber, SSN and OldBookingNumber become empty.
        If myStringArray.Length > 14 Then
            LineData.Street = myStringArray(ImportFormat.Street)
        Else
            LineData.Street = ""
        End If
        If myStringArray.Length > 15 Then
            LineData.City = myStringArray(ImportFormat.City)
        Else
            LineData.City = ""
        End If
        If myStringArray.Length > 16 Then
            LineData.State = myStringArray(ImportFormat.State)
        Else
            LineData.State = ""
        End If
        If myStringArray.Length > 17 Then
            LineData.Zip = myStringArray(ImportFormat.Zip)
        Else
            LineData.Zip = ""
        End If
        If myStringArray.Length > 18 Then
            LineData.PhoneNumber = myStringArray(ImportFormat.PhoneNumber)
        Else
            LineData.PhoneNumber = ""
        End If
        If myStringArray.Length > 19 Then
            LineData.SSN = myStringArray(ImportFormat.SSN)
        Else
            LineData.SSN = ""
        End If
        If myStringArray.Length > 20 Then
            LineData.OldBookingNumber = myStringArray(ImportFormat.OldBookingNumber)
        Else
            LineData.OldBookingNumber = ""
        End If

        Return LineData
    End Function


    ''' <summary>
    ''' Names, locations and booking number are compared ignoring case, and gender uses the same
    ''' F-or-M rule as the update. Birth date is compared by short date unless the line holds
    ''' 1/1/1900, and SSN and contact fields must match exactly. ParseImportLine never leaves those
    ''' fields Nothing, so their comparisons always run, and a missing trailing field compares as
    ''' empty text.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ImportLine, ByVal Resident As FinancialEntity, ByVal Contact As Contact) As Boolean
        ResidentsAreEqual = False

        If Resident Is Nothing Then
            ResidentsAreEqual = False
        Else
            If String.Compare(Resident.ResidentIDString, LineData.BookingNumber, True) = 0 AndAlso
               String.Compare(Resident.FirstName, LineData.FirstName.Trim, True) = 0 AndAlso
               String.Compare(Resident.LastName, LineData.LastName.Trim, True) = 0 AndAlso
               String.Compare(Resident.MiddleName, LineData.MiddleName.Trim, True) = 0 AndAlso
               String.Compare(Resident.Location1, LineData.Location1.Trim, True) = 0 AndAlso
                String.Compare(Resident.Location2, LineData.Location2.Trim, True) = 0 AndAlso
                String.Compare(Resident.Location3, LineData.Location3.Trim, True) = 0 AndAlso
                String.Compare(Resident.Location4, LineData.Location4.Trim, True) = 0 AndAlso
                (LineData.DOB = #1/1/1900# OrElse Resident.Birthday.ToShortDateString = LineData.DOB.ToShortDateString) AndAlso
                String.Compare(Resident.Gender.ToUpper, IIf(LineData.Gender.ToUpper = "F", "F", "M"), True) = 0 AndAlso
                String.Compare(Resident.ResidentIDString, LineData.BookingNumber.Trim) = 0 AndAlso
                (LineData.SSN Is Nothing OrElse String.Compare(Resident.SocialSecurityID, LineData.SSN) = 0) AndAlso
                (LineData.State Is Nothing OrElse String.Compare(Contact.HomeState, LineData.State) = 0) AndAlso
                (LineData.Street Is Nothing OrElse String.Compare(Contact.HomeStreet, LineData.Street) = 0) AndAlso
                (LineData.Zip Is Nothing OrElse String.Compare(Contact.HomeZIP, LineData.Zip) = 0) AndAlso
                (LineData.City Is Nothing OrElse String.Compare(Contact.HomeCity, LineData.City) = 0) AndAlso
                (LineData.PhoneNumber Is Nothing OrElse String.Compare(Contact.HomePhone, LineData.PhoneNumber) = 0) Then
                ' An inactive resident never counts as equal, so it is always rewritten and then
                ' reopened by ProcessImportLine.
                If Resident.IsActive Then
                    ResidentsAreEqual = True
                End If
            End If

            ' A mismatch counts as an update, while a match records the booking number as seen
            ' here, because ProcessImportLine adds to _FoundInmates only for lines it rewrites.
            If ResidentsAreEqual = False Then
                _NumberOfUpdatedAccounts += 1
            Else
                _FoundInmates.Add(Resident.ResidentIDString)
            End If
        End If

    End Function
End Class
