' Keeps resident records in step with a semicolon-delimited housing roster that the
' TFFileFromString base feeds in line by line. BeforeImport loads the active residents. Each
' ProcessImportLine call parses a line and matches it to a resident by inmate ID or booking ID,
' first in memory and then in the database, or creates a new one. The resident and its primary
' contact are saved only when ResidentsAreEqual reports a difference. Each processed line records
' its inmate ID in _FoundInmates. When more than two IDs were collected, AfterImport releases or
' marks as released every active resident absent from the file, then logs the change count and
' raises ImportComplete.
Imports clDatabase
Imports clGlobal.Globals

Public Class JailGuardianIO
    Inherits TFFileFromString

    ''' <summary>
    ''' Active residents loaded by BeforeImport; per-line database lookups also read their results
    ''' back from this list, so CloseInactive queries again before comparing.
    ''' </summary>
    Dim _Residents As New FinancialEntityList
    ''' <summary>
    ''' ResidentIDString of every resident seen in the file, whether changed or not; the shown code
    ''' never clears it, so it keeps growing for the life of the instance.
    ''' </summary>
    Dim _FoundInmates As New ArrayList
    Dim _Line As ImportLine
    ''' <summary>
    ''' Counts lines that differ from or are new to the database, plus residents closed or relocated
    ''' by CloseInactive.
    ''' </summary>
    Dim _UpdatedOrClosed As Integer = 0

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
        Dim PrivilegeLevel As Integer
        Dim SSN As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim State As String
        Dim Zip As String
    End Structure

    ''' <summary>
    ''' Zero-based field positions in a split line; 18 is skipped, matching the indexes
    ''' ParseSmartResidentLine reads.
    ''' </summary>
    Enum LockdownGenericFormat
        InternalBookingID
        InmateID
        FirstName
        MiddleName
        LastName
        Suffix
        Race
        Sex
        DateofBirth
        BookinDate
        Location1
        Location2
        Location3
        Location4
        PrivilegeLevel
        SSN
        Address
        Address2
        City = 19
        State = 20
        Zip = 21
    End Enum

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim Resident As FinancialEntity
        Dim LineData As ImportLine
        Dim i As String = ""

        LineData = ParseSmartResidentLine(Line, LineNumber)
        ' InmateID already has its leading zeros stripped, so a roster ID of 000123 matches a
        ' stored ResidentIDString of 123.
        Resident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateID.Trim)
        If Resident Is Nothing Then Resident = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, LineData.InternalBookingID.Trim)
        If Resident Is Nothing Then
            ' On a memory miss the database is searched by inmate ID, then by booking ID, and the
            ' hit is taken from _Residents.Item(0); if both miss, a new entity is created.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateID.Trim)
            If _Residents.Count < 1 Then
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.InternalBookingID.Trim)
                If _Residents.Count < 1 Then
                    Resident = _Residents.NewEntity()
                Else
                    Resident = _Residents.Item(0)
                End If
            Else
                Resident = _Residents.Item(0)
            End If
        End If
        ' ResidentsAreEqual also updates the counter and the found list, so it is called once per
        ' line.
        If ResidentsAreEqual(LineData, Resident) = False Then
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.FirstName = LineData.FirstName.Trim
            Resident.LastName = LineData.LastName.Trim
            Resident.MiddleName = LineData.MiddleName.Trim
            Resident.SurName = LineData.Suffix.Trim
            ' Any value other than F, in any case, including blank, is stored as M.
            If String.Compare(LineData.Sex.Trim, "F", True) = 0 Then
                Resident.Gender = "F"
            Else
                Resident.Gender = "M"
            End If
            If LineData.Race.Trim.Length > 0 Then
                Resident.EthnicCode = CInt(LineData.Race)
            Else
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If
            Resident.PrivilegeLevel = LineData.PrivilegeLevel
            Resident.Location1 = LineData.Location1.Trim
            Resident.Location2 = LineData.Location2.Trim
            Resident.Location3 = LineData.Location3.Trim
            Resident.Location4 = LineData.Location4.Trim
            Resident.SocialSecurityID = LineData.SSN.Trim
            Resident.ResidentIDString = LineData.InmateID.Trim
            ' A blank internal booking ID falls back to the inmate ID; ResidentsAreEqual applies
            ' the same rule, so an unchanged line compares equal next time.
            If LineData.InternalBookingID.Length = 0 Then
                Resident.BookingID = LineData.InmateID.Trim
            Else
                Resident.BookingID = LineData.InternalBookingID.Trim
            End If
            If IsDate(LineData.BookinDate) Then Resident.BookInDate = LineData.BookinDate
            If IsDate(LineData.DateofBirth) Then Resident.Birthday = LineData.DateofBirth
            ' Runs after Birthday is assigned above. A phone password is only set when none
            ' exists; a birthday of 7 March gives "0307".
            If Resident.PhonePassword = 0 And Resident.IsActive Then
                If IsDate(LineData.DateofBirth) Then Resident.PhonePassword = String.Concat(Resident.Birthday.Month.ToString.PadLeft(2, "0"c), Resident.Birthday.Day.ToString.PadLeft(2, "0"c)).ToString
            End If
            ' New residents are opened as imports, active ones updated in place, and inactive ones
            ' reopened, using the current admit-kit options.
            If Resident.IsNew Then
                Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            Else
                If Resident.IsActive Then
                    Resident.DBUpdate(Nothing)
                Else
                    Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
                End If
            End If

            'Look for the contact
            Dim ConList As New ContactList
            ' Reuses the resident's primary contact if one exists, otherwise creates it, so each
            ' resident keeps at most one primary contact from this import.
            ConList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
            Dim Con As Contact
            If ConList.Count > 0 Then
                Con = ConList.Item(0)
            Else
                Con = ConList.NewContact
            End If
            Con.FirstName = Resident.FirstName
            Con.MiddleName = Resident.MiddleName
            Con.LastName = Resident.LastName
            Con.EntityID = Resident.EntityID
            ' A blank Address2 leaves a trailing space, such as "12 Main ". ResidentsAreEqual
            ' trims before comparing, so this alone does not count as a change.
            Con.HomeStreet = LineData.Address1 & " " & LineData.Address2
            Con.HomeCity = LineData.City
            Con.HomeState = LineData.State
            Con.HomeZIP = LineData.Zip
            Con.Type = Contact.ContactType.Primary
            Con.IsActive = True
            ConList.DBUpdate()

            _FoundInmates.Add(Resident.ResidentIDString)
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
        ' Preloads active residents so most lines match in memory without a database query.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    Protected Overrides Function AfterImport() As String

        ' Any failure in CloseInactive is passed on to the caller, so the log entry and
        ' ImportComplete do not happen.
        Try
            CloseInactive()
        Catch ex As Exception
            Throw
        End Try
        If _UpdatedOrClosed > 0 Then EventLogEntry(Me.GetType, "Jail Guardian Interface updated or closed " & _UpdatedOrClosed.ToString & " accounts.", EventLogType.Information)
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

#Region "LANDAVEL Housing interface"

    Private Function ParseSmartResidentLine(Line As String, LineNumber As Integer) As ImportLine
        ' The line must split into at least 22 fields, because indexes up to 21 are read.
        Dim x() As String = Line.Split(";")
        Dim out As New ImportLine
        out.InternalBookingID = x(0)
        ' An ID of all zeros becomes an empty string.
        out.InmateID = x(1).TrimStart("0")
        out.LastName = x(4)
        out.FirstName = x(2)
        out.MiddleName = x(3)
        out.Suffix = x(5)
        out.Race = x(6)
        out.Sex = x(7)
        If IsDate(x(8)) Then
            out.DateofBirth = x(8)
        Else
            ' An unparseable date is replaced by 1 January 1900, so a bad date still compares
            ' against the stored one.
            out.DateofBirth = New Date(1900, 1, 1)
        End If
        If IsDate(x(9)) Then
            out.BookinDate = x(9)
        Else
            out.BookinDate = New Date(1900, 1, 1)
        End If
        out.Location1 = x(10)
        out.Location2 = x(11)
        out.Location3 = x(12)
        out.Location4 = x(13)
        ' A blank privilege level defaults to 5; any other non-numeric value aborts the line with
        ' an exception.
        If x(14).Length = 0 Then
            out.PrivilegeLevel = 5
        ElseIf IsNumeric(x(14)) Then
            out.PrivilegeLevel = x(14)
        Else
            Throw New Exception("Privilege Level must be numeric")
        End If
        out.SSN = x(15).Trim
        out.Address1 = x(16).Trim
        out.Address2 = x(17).Trim
        out.City = x(19).Trim
        out.State = x(20).Trim
        out.Zip = x(21).Trim
        ' A nine-character ZIP such as 123456789 becomes 12345-6789; any other length over five,
        ' such as 12345-6789 itself, is cut to 12345.
        If out.Zip.Trim.Length > 5 Then
            If out.Zip.Trim.Length = 9 Then
                out.Zip = out.Zip.Substring(0, 5) & "-" & out.Zip.Substring(5, 4)
            Else
                out.Zip = out.Zip.Substring(0, 5)
            End If
        End If
        Return (out)
    End Function

    Private Sub CloseInactive()
        ' With two or fewer IDs, as after an empty file, no resident is released or relocated.
        If _FoundInmates.Count > 2 Then
            'Only compare if there are more than 2 things in the list.  On exceptions this isn't pretty
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each Res As FinancialEntity In _Residents
                If _FoundInmates.Contains(Res.ResidentIDString) = False Then
                    ' Only residents with a zero primary balance are fully released; the rest stay
                    ' open, with their location marked RELEASED.
                    If Res.GetPrimaryAccountBalance = 0 Then
                        _UpdatedOrClosed += 1
                        Res.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Automatic, "", "AUTOMATIC RELEASE BY LANDAVEL", 0, False, 0, False, DateNow, DateNow, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
                    Else
                        ' Skips residents already marked, so repeated imports do not recount them.
                        If Res.Location1 <> "RELEASED" Then
                            _UpdatedOrClosed += 1
                            Res.Location1 = "RELEASED"
                            Res.Location2 = ""
                            Res.Location3 = ""
                            Res.Location4 = ""
                            Res.DBUpdate(Nothing)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns True only for an existing resident whose identity, location, privilege, ethnic code,
    ''' dates, gender, SSN and primary-contact address all match the line. A match adds the ID to
    ''' _FoundInmates; any other result increments _UpdatedOrClosed.
    ''' </summary>
    Private Function ResidentsAreEqual(LineData As ImportLine, Resident As FinancialEntity) As Boolean
        Dim Out As Boolean = False
        Dim Con As Contact
        ' The contact is loaded only for stored residents, the only case where the address
        ' comparison below runs.
        If Resident IsNot Nothing AndAlso Resident.IsNew = False Then
            Dim ConList As New ContactList
            ConList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
            If ConList.Count > 0 Then
                Con = ConList.Item(0)
            Else
                Con = ConList.NewContact
            End If
        End If

        ' A new or missing resident always counts as a change.
        If Resident Is Nothing OrElse Resident.IsNew Then
            Out = False
        Else
            ' All text fields except the SSN are compared case-insensitively.
            If String.Compare(Resident.BookingID, If(LineData.InternalBookingID.Length = 0, LineData.InmateID.Trim, LineData.InternalBookingID.Trim), True) <> 0 OrElse
            String.Compare(Resident.ResidentIDString, LineData.InmateID.Trim, True) <> 0 OrElse
            String.Compare(Resident.FirstName, LineData.FirstName.Trim, True) <> 0 OrElse
            String.Compare(Resident.LastName, LineData.LastName.Trim, True) <> 0 OrElse
            String.Compare(Resident.MiddleName, LineData.MiddleName.Trim, True) <> 0 OrElse
            String.Compare(Resident.SurName, LineData.Suffix.Trim, True) <> 0 OrElse
            String.Compare(Resident.Location1, LineData.Location1.Trim, True) <> 0 OrElse
            String.Compare(Resident.Location2, LineData.Location2.Trim, True) <> 0 OrElse
            String.Compare(Resident.Location3, LineData.Location3.Trim, True) <> 0 OrElse
            String.Compare(Resident.Location4, LineData.Location4.Trim, True) <> 0 OrElse
                Resident.PrivilegeLevel <> LineData.PrivilegeLevel OrElse
                If(LineData.Race.Trim.Length > 0, IsNumeric(LineData.Race) AndAlso Resident.EthnicCode <> CInt(LineData.Race), Resident.EthnicCode <> FinancialEntity.EthnicGroupEnum.Unspecified) OrElse
                Date.Compare(Resident.BookInDate, LineData.BookinDate) <> 0 OrElse
                Date.Compare(Resident.Birthday, LineData.DateofBirth) <> 0 OrElse
                String.Compare(Resident.Gender, If(String.Compare(LineData.Sex.Trim, "F", True) = 0, "F", "M"), True) <> 0 OrElse
                Resident.SocialSecurityID <> LineData.SSN Then
                Out = False
            Else
                ' A new contact, or any difference in trimmed street, city, state or ZIP, counts
                ' as a change.
                If Not (Con.IsNew = False AndAlso Con.HomeStreet.Trim = (LineData.Address1 & " " & LineData.Address2).Trim AndAlso
                    Con.HomeCity.Trim = LineData.City.Trim AndAlso
                    Con.HomeState.Trim = LineData.State.Trim) OrElse
                    Con.HomeZIP.Trim <> LineData.Zip.Trim Then
                    Out = False
                Else
                    Out = True
                End If
            End If
        End If
        If Out Then
            _FoundInmates.Add(Resident.ResidentIDString)
        Else
            _UpdatedOrClosed += 1
        End If

        Return Out
    End Function

#End Region

End Class
