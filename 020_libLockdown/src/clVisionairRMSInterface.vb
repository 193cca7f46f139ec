''' <summary>
''' Imports residents from a VisionAir/Central Square RMS SQL database.
''' </summary>
''' <remarks></remarks>
Public Class clVisionairRMSInterface
    ''' <summary>
    ''' Snapshot of active residents taken by LoadLockdownResidents at the start of Import. It is
    ''' searched when comparing rows, supplies new entities, and is walked by InmatesReleased to
    ''' find residents missing from the source.
    ''' </summary>
    Private _LockdownResidents As FinancialEntityList
    ''' <summary>
    ''' Contacts of all active entities, loaded with the resident snapshot and searched by entity ID
    ''' in ResidentsAreEqual and ImportResident.
    ''' </summary>
    Private _LockdownContacts As ContactList
    ''' <summary>
    ''' Holds possibly duplicated entities.
    ''' </summary>
    Private _tmpResidents As New FinancialEntityList
    ''' <summary>
    ''' Holds possibly duplicated contacts.
    ''' </summary>
    ''' <remarks></remarks>
    Private _tmpContacts As New ContactList
    ''' <summary>
    ''' ResidentIDString values seen during this run: unchanged rows, imported rows and rows that
    ''' raised errors. InmatesReleased clears housing for snapshot residents whose ID is not here.
    ''' </summary>
    Private _FoundResidentArray As New ArrayList
    ''' <summary>
    ''' The number of new or updated residents since the import began.
    ''' </summary>
    Private _RecordsUpdated As Integer
    Private _ImportBalances As Boolean = False
    ''' <summary>
    ''' Whether to release residents who are no longer in the source.
    ''' </summary>
    ''' <remarks></remarks>
    Private _ImportClosed As Boolean = False
    ''' <summary>
    ''' Per-row error messages joined with line breaks and written to the event log once after all
    ''' rows are read.
    ''' </summary>
    Private Errors As String = ""

    ''' <summary>
    ''' Ordinal positions that must match the column order of the SELECT in Import. Address2 reads
    ''' the apartment column and Privilege reads the probation/parole type column, which is position
    ''' 20.
    ''' </summary>
    Private Enum RMSFormat
        LastName
        FirstName
        DateReleased  'Never populated
        BookingNumber
        MiddleName
        Suffix
        Birthdate
        Gender
        DateConfined
        Location1
        Location2
        Location3
        Address1
        Address2
        City
        State
        Zip
        SSN
        License
        Race
        Privilege
    End Enum

    ''' <summary>
    ''' One source row after cleanup. JCA holds the derived ID compared with ResidentIDString, while
    ''' BookingNumber holds the dash-free booking number stored as BookingID and DOCNumber.
    ''' </summary>
    Private Structure ReaderLine
        Dim BookingNumber As String
        Dim JCA As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Suffix As String
        Dim Race As String
        Dim Sex As String
        Dim Birthday As Date
        Dim BookingDate As Date
        Dim Annex As String
        Dim Block As String
        Dim Cell As String
        Dim ReleasedDate As Date
        Dim StreetAddress As String
        Dim City As String
        Dim State As String
        Dim ZIP As String
        Dim Privilege As String
        Dim SocialSecurity As String
        Dim DriversLicense As String
        Dim CellNumber As String
    End Structure

    ''' <summary>
    ''' Gets or sets whether to import balances.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ImportBalances() As Boolean
        Get
            Return _ImportBalances
        End Get
        Set(ByVal value As Boolean)
            _ImportBalances = value
        End Set
    End Property

    ''' <summary>
    ''' Whether to release residents who are no longer in the source.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ImportClosed() As Boolean
        Get
            Return _ImportClosed
        End Get
        Set(ByVal value As Boolean)
            _ImportClosed = value
        End Set
    End Property

    ''' <summary>
    ''' Imports the residents from a visionair RMS SQL interface.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Import()
        Dim Reader As System.Data.Odbc.OdbcDataReader = Nothing
        Dim Connection As New System.Data.Odbc.OdbcConnection
        Dim Command As New System.Data.Odbc.OdbcCommand
        Dim ImportText As String
        Dim LineData As ReaderLine
        ' The ODBC connection string is built from the server, database and credentials in the
        ' user options.
        Connection.ConnectionString = "Driver={SQL Native Client};" & _
            "Server=" & GlobalSettings.UserOptions.VisionairRMSServerName & ";" & _
            "Database=" & GlobalSettings.UserOptions.VisionairRMSDatabaseName & ";" & _
            "Uid=" & GlobalSettings.UserOptions.VisionairRMSUserName & ";" & _
            "Pwd=" & GlobalSettings.UserOptions.VisionairRMSPassword & ";"

        ' Only confinements with no release date are read, joined on inmate link and jurisdiction.
        ' The selected column order is what RMSFormat indexes into, so adding or moving a column
        ' means updating the enum.
        ImportText = "SELECT Jail_Inmate.Name_Last, Jail_Inmate.Name_First, Jail_Confinement.Date_Released, Jail_Confinement.Booking_Number, " &
            "Jail_Inmate.Name_Middle, Jail_Inmate.Name_Suffix, Jail_Inmate.Date_Born, Jail_Inmate.Sex, Jail_Confinement.Date_Confined, " &
            "Jail_Confinement.Annex_Name, Jail_Confinement.Cell_Block, Jail_Confinement.Cell_Number, Jail_Inmate.Address, Jail_Inmate.Apartment, " &
            "Jail_Inmate.City, Jail_Inmate.State, Jail_Inmate.Zip, Jail_Inmate.SSN, Jail_Inmate.License_Number, Jail_Inmate.Race, " &
            "Jail_Confinement.Probation_Parole_Type " &
            "FROM Jail_Inmate INNER JOIN Jail_Confinement ON (Jail_Inmate.Jail_Inmate_Link = Jail_Confinement.Jail_Inmate_Link) AND " &
            "(Jail_Inmate.Jurisdiction = Jail_Confinement.Jurisdiction) WHERE Jail_Confinement.Date_Released IS NULL ORDER BY Jail_Inmate.Name_Last"

        Command.CommandText = ImportText
        Command.CommandType = CommandType.Text
        Command.Connection = Connection
        Try
            ' Run state is reset and the snapshot reloaded before the connection opens, so found
            ' IDs and counts never carry over from an earlier run.
            _FoundResidentArray.Clear()
            _RecordsUpdated = 0
            Errors = ""
            LoadLockdownResidents()
            Connection.Open()

            Reader = Command.ExecuteReader

            If Reader Is Nothing Then
                EventLogEntry(Me.GetType, "Can't open data reader to database.", EventLogType.Error)
            Else
                ' For each row: unchanged residents are only marked found (inside
                ' ResidentsAreEqual); changed or unknown ones are imported, except IDs containing
                ' "Suggest".
                Do While Reader.Read
                    Try
                        LineData = New ReaderLine
                        LineData = ReadDBLine(Reader)
                        If Not ResidentsAreEqual(LineData) Then
                            ' The trimmed ID loses length only if it contains "Suggest", so such
                            ' rows are skipped. They are not added to the found list, so a
                            ' matching active resident has its housing cleared by InmatesReleased.
                            If Not LineData.JCA.Trim.Length = LineData.JCA.Trim.Replace("Suggest", "").Length Then
                                Continue Do
                            End If
                            ImportResident(LineData)
                        End If
                    Catch ex As Exception
                        Errors &= ex.Message & vbCrLf
                        If LineData.JCA IsNot Nothing Then _FoundResidentArray.Add(LineData.JCA)
                        Continue Do
                    End Try
                Loop
            End If
            ' A nonzero count converts to True, so the summary is logged only when at least one
            ' resident was imported.
            If _RecordsUpdated Then
                EventLogEntry(Me.GetType, "VisionAir RMS Interface updated " & _RecordsUpdated & " records.", EventLogType.Information)
            End If
            If Errors.Trim.Length > 0 Then
                EventLogEntry(Me.GetType, "VisionAir RMS Interface encountered these errors: " & Errors, EventLogType.Error)
            End If

        Finally
            ' The reader and connection are closed whether or not an exception escaped.
            ' InmatesReleased below runs only when the Try completed, so a failed load, open or
            ' query skips clearing housing.
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
            Connection.Close()
        End Try

        InmatesReleased()
    End Sub

    ''' <summary>
    ''' Loads both snapshots used for comparison; residents created later in the run through
    ''' NewEntity come from the same list.
    ''' </summary>
    Private Sub LoadLockdownResidents()
        _LockdownResidents = New FinancialEntityList
        _LockdownResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _LockdownContacts = New ContactList
        _LockdownContacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
    End Sub

    ''' <summary>
    ''' Returns True only when the snapshot resident with this ID matches the row on every compared
    ''' field and its first contact matches too; the first mismatch gives False. Names, locations,
    ''' gender and address compare case-insensitively, SSN and license compare exactly, and dates
    ''' must match to the tick. A True result also marks the ID as found.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ReaderLine) As Boolean
        Dim LockdownResident As FinancialEntity
        Dim LockdownContact As Contact
        Dim ReturnValue As Boolean = False

        LockdownResident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.JCA)
        If LockdownResident Is Nothing Then
            ReturnValue = False
        ElseIf String.Compare(LockdownResident.BookingID, LineData.BookingNumber, True) <> 0 Then
            ReturnValue = False
        ElseIf String.Compare(LockdownResident.ResidentIDString, LineData.JCA, True) <> 0 Then
            ReturnValue = False
        ElseIf String.Compare(LockdownResident.FirstName, LineData.FirstName, True) <> 0 Then
            ReturnValue = False
        ElseIf String.Compare(LockdownResident.LastName, LineData.LastName, True) <> 0 Then
            ReturnValue = False
        ElseIf String.Compare(LockdownResident.MiddleName, LineData.MiddleName, True) <> 0 Then
            ReturnValue = False
        ElseIf String.Compare(LockdownResident.Location1, LineData.Annex, True) <> 0 Then
            ReturnValue = False
        ElseIf String.Compare(LockdownResident.Location2, LineData.Block, True) <> 0 Then
            ReturnValue = False
        ElseIf String.Compare(LockdownResident.Location3, LineData.Cell, True) <> 0 Then
            ReturnValue = False
        ElseIf Date.Compare(LockdownResident.BookInDate, LineData.BookingDate) <> 0 Then
            ReturnValue = False
        ElseIf Date.Compare(LockdownResident.Birthday, LineData.Birthday) <> 0 Then
            ReturnValue = False
        ElseIf String.Compare(LockdownResident.Gender, LineData.Sex, True) <> 0 Then
            ReturnValue = False
        ElseIf LockdownResident.SocialSecurityID <> LineData.SocialSecurity Then
            ReturnValue = False
        ElseIf LockdownResident.DriversLicense <> LineData.DriversLicense Then
            ReturnValue = False
        Else
            ReturnValue = True
            ' Privilege is checked only for exactly "MAX", "MED" or "MIN"; any other value,
            ' including lower case, does not affect the result.
            If LineData.Privilege = "MAX" Then
                If Not LockdownResident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Max Then
                    ReturnValue = False
                End If
            ElseIf LineData.Privilege = "MED" Then
                If Not LockdownResident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Med Then
                    ReturnValue = False
                End If
            ElseIf LineData.Privilege = "MIN" Then
                If Not LockdownResident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Min Then
                    ReturnValue = False
                End If
            End If

            ' A resident with no contact in the snapshot always counts as changed, so the import
            ' creates one.
            LockdownContact = _LockdownContacts.Find(ContactList.FindEnum.ByEntityID, LockdownResident.EntityID)
            If LockdownContact Is Nothing Then
                ReturnValue = False
            ElseIf String.Compare(LockdownContact.HomeStreet, LineData.StreetAddress, True) <> 0 Then
                ReturnValue = False
            ElseIf String.Compare(LockdownContact.HomeCity, LineData.City, True) <> 0 Then
                ReturnValue = False
            ElseIf String.Compare(LockdownContact.HomeState, LineData.State, True) <> 0 Then
                ReturnValue = False
            ElseIf String.Compare(LockdownContact.HomeZIP, LineData.ZIP, True) <> 0 Then
                ReturnValue = False
            ElseIf String.Compare(LockdownContact.FirstName, LockdownResident.FirstName.Trim, True) <> 0 Then
                ReturnValue = False
            ElseIf String.Compare(LockdownContact.MiddleName, LockdownResident.MiddleName.Trim, True) <> 0 Then
                ReturnValue = False
            ElseIf String.Compare(LockdownContact.LastName, LockdownResident.LastName.Trim, True) <> 0 Then
                ReturnValue = False
            ElseIf String.Compare(LockdownContact.SurName, LockdownResident.SurName.Trim, True) <> 0 Then
                ReturnValue = False
            ElseIf LockdownContact.EntityID <> LockdownResident.EntityID Then
                ReturnValue = False
            ElseIf LockdownContact.Type <> Contact.ContactType.Primary Then
                ReturnValue = False
            End If
        End If
        If ReturnValue Then
            _FoundResidentArray.Add(LineData.JCA)
        End If

        Return ReturnValue

    End Function

    Private Sub ImportResident(ByVal LineData As ReaderLine)
        Dim LockdownResident As FinancialEntity
        Dim LockdownContact As Contact
        Dim Found As Boolean = False

        ' Lookup order: the snapshot by ID, then the database by ResidentIDString, then the
        ' database by BookingID, which also finds inactive residents so they can be reopened; with
        ' no match a new entity is created.
        LockdownResident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.JCA.Trim)
        If LockdownResident Is Nothing Then
            _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.JCA.Trim)
            If _tmpResidents.Count > 0 Then
                LockdownResident = _tmpResidents.Item(0)
            Else
                _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.BookingNumber.Trim)
                If _tmpResidents.Count > 0 Then
                    LockdownResident = _tmpResidents.Item(0)
                End If
            End If
        End If
        If LockdownResident Is Nothing Then
            LockdownResident = _LockdownResidents.NewEntity
        End If
        ' All identity, name, housing, date and ID fields are overwritten from the row; Location4
        ' is left as it was.
        LockdownResident.BookingID = LineData.BookingNumber
        LockdownResident.ResidentIDString = LineData.JCA
        LockdownResident.FirstName = LineData.FirstName
        LockdownResident.MiddleName = LineData.MiddleName
        LockdownResident.LastName = LineData.LastName
        LockdownResident.Location1 = LineData.Annex
        LockdownResident.Location2 = LineData.Block
        LockdownResident.Location3 = LineData.Cell
        LockdownResident.BookInDate = LineData.BookingDate
        LockdownResident.Birthday = LineData.Birthday
        LockdownResident.Gender = LineData.Sex
        LockdownResident.SocialSecurityID = LineData.SocialSecurity
        LockdownResident.DOCNumber = LineData.BookingNumber
        LockdownResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        LockdownResident.DriversLicense = LineData.DriversLicense
        LockdownResident.SocialSecurityID = LineData.SocialSecurity
        Select Case LineData.Race.ToUpper
            Case "W"
                LockdownResident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            Case "B"
                LockdownResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            Case "I"
                LockdownResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            Case Else
                LockdownResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select
        Select Case LineData.Privilege.Trim.ToUpper
            Case "MAX"
                LockdownResident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Max
            Case "MIN"
                LockdownResident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Min
            Case "MED"
                LockdownResident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Med
        End Select

        ' Found is True only for a newly opened resident; it makes the contact step skip the
        ' database lookup, since a new entity has no stored contact.
        If LockdownResident.IsNew Then
            LockdownResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Found = True
        Else
            If LockdownResident.IsActive Then
                ' The locations were just copied from the row, so an empty total means the source
                ' gives no housing. With DSIReleaseOnNoHousing on, the resident is released once a
                ' day has passed since booking: booked at 09:00, released by a run at or after
                ' 09:00 the next day.
                If (LockdownResident.Location1.Trim & LockdownResident.Location2.Trim & LockdownResident.Location3.Trim & LockdownResident.Location4.Trim).Length = 0 Then
                    If GlobalSettings.UserOptions.DSIReleaseOnNoHousing Then

                        If LockdownResident.BookInDate.AddDays(1) <= Now Then
                            LockdownResident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.NoHousingInfo, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", GlobalSettings.UserOptions.AutoPaymentRefundEnabled, False, False)
                        End If
                    End If
                End If
            ElseIf Not LockdownResident.IsActive Then
                ' An inactive resident who is again confined in the source is reopened with the
                ' admit kit options.
                LockdownResident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(), GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            End If
            ' Saves the existing resident after any release or reopen above.
            LockdownResident.DBUpdate()
        End If

        ' An existing resident's contact is taken from the snapshot, then overridden by the first
        ' primary contact in the database if there is one; a new contact is created only when both
        ' are missing.
        LockdownContact = _LockdownContacts.Find(ContactList.FindEnum.ByEntityID, LockdownResident.EntityID)
        If Not Found Then
            _tmpContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, LockdownResident.EntityID, Contact.ContactType.Primary)
            If _tmpContacts.Count > 0 Then
                LockdownContact = _tmpContacts.Item(0)
            End If
        End If
        If LockdownContact Is Nothing Then
            LockdownContact = _LockdownContacts.NewContact

        End If

        LockdownContact.HomeStreet = LineData.StreetAddress
        LockdownContact.HomeCity = LineData.City
        LockdownContact.HomeState = LineData.State
        LockdownContact.HomeZIP = LineData.ZIP
        LockdownContact.FirstName = LockdownResident.FirstName.Trim
        LockdownContact.MiddleName = LockdownResident.MiddleName.Trim
        LockdownContact.LastName = LockdownResident.LastName.Trim
        LockdownContact.SurName = LockdownResident.SurName.Trim
        LockdownContact.EntityID = LockdownResident.EntityID
        LockdownContact.Type = Contact.ContactType.Primary
        If LockdownContact.IsNew Then
            LockdownContact.DBNew()
        Else
            LockdownContact.DBUpdate()
        End If

        ' Counts the resident for the summary log and marks its ID as found so InmatesReleased
        ' leaves it alone.
        _RecordsUpdated += 1
        _FoundResidentArray.Add(LineData.JCA)

    End Sub

    ''' <summary>
    ''' Reads one row by RMSFormat position and derives the ID from the booking number.
    ''' </summary>
    Private Function ReadDBLine(ByVal Reader As System.Data.Odbc.OdbcDataReader) As ReaderLine
        Dim ReturnData As New ReaderLine

        ReturnData.JCA = DBToString(Reader(RMSFormat.BookingNumber)).Trim
        ' Everything from the last dash on is dropped and the remaining dashes removed: "12-345-6"
        ' gives "12345", while BookingNumber below keeps all digits as "123456".
        If Not ReturnData.JCA.LastIndexOf("-") < 0 Then
            ReturnData.JCA = ReturnData.JCA.Substring(0, ReturnData.JCA.LastIndexOf("-")).Replace("-", "")
        End If

        ' With this option the ID is upper-cased, every "JCA" and then every "A" removed, and
        ' leading zeros trimmed: "JCA0042" becomes "42".
        If GlobalSettings.UserOptions.VisionAirRMSStripAandJCAFromID Then
            ReturnData.JCA = ReturnData.JCA.ToUpper.Replace("JCA", "")
            ReturnData.JCA = ReturnData.JCA.ToUpper.Replace("A", "")
            ReturnData.JCA = ReturnData.JCA.TrimStart(CChar("0"))
        End If
        ' Removes every J in either case from the ID.
        If GlobalSettings.UserOptions.VisionAirRMSRemoveJuvenileIndicator Then
            ReturnData.JCA = ReturnData.JCA.Replace("J", "").Replace("j", "")
        End If
        ReturnData.BookingNumber = DBToString(Reader(RMSFormat.BookingNumber)).Trim.Replace("-", "")
        ReturnData.FirstName = DBToString(Reader(RMSFormat.FirstName)).Trim
        ReturnData.MiddleName = DBToString(Reader(RMSFormat.MiddleName)).Trim
        ReturnData.LastName = DBToString(Reader(RMSFormat.LastName)).Trim
        ReturnData.Annex = DBToString(Reader(RMSFormat.Location1)).Trim
        ReturnData.Block = DBToString(Reader(RMSFormat.Location2)).Trim
        ReturnData.Cell = DBToString(Reader(RMSFormat.Location3)).Trim
        ReturnData.BookingDate = DBToDate(Reader(RMSFormat.DateConfined))
        ReturnData.Birthday = DBToDate(Reader(RMSFormat.Birthdate))
        ReturnData.Sex = DBToString(Reader(RMSFormat.Gender)).Trim
        ReturnData.SocialSecurity = DBToString(Reader(RMSFormat.SSN)).Trim
        ReturnData.DriversLicense = DBToString(Reader(RMSFormat.License)).Trim
        ReturnData.StreetAddress = String.Concat(DBToString(Reader(RMSFormat.Address1)).Trim, " ", DBToString(Reader(RMSFormat.Address2)).Trim).Trim
        ReturnData.City = DBToString(Reader(RMSFormat.City)).Trim
        ReturnData.State = DBToString(Reader(RMSFormat.State)).Trim
        ReturnData.ZIP = DBToString(Reader(RMSFormat.Zip)).Trim

        ' ZIPs of nine or more characters, such as "12345-6789", are kept as is. Shorter ones lose
        ' their dash and are cut to the first five characters: "12345-67" gives "12345" and "1234"
        ' stays "1234".
        If ReturnData.ZIP.Trim.Length < 9 Then
            ReturnData.ZIP = ReturnData.ZIP.Replace("-", "").PadLeft(5, " "c).Substring(0, 5).Trim
        End If
        ReturnData.Race = DBToString(Reader(RMSFormat.Race)).Trim
        ReturnData.Privilege = DBToString(Reader(RMSFormat.Privilege)).Trim

        Return ReturnData

    End Function

    ''' <summary>
    ''' Must run after Import has loaded the snapshot, since it walks _LockdownResidents. It does
    ''' not close accounts; for each active resident whose ID was not seen this run, it clears all
    ''' four locations and saves.
    ''' </summary>
    Public Sub InmatesReleased()
        Dim LockdownResident As FinancialEntity

        For Each LockdownResident In _LockdownResidents
            If Not _FoundResidentArray.Contains(LockdownResident.ResidentIDString) Then
                ' Residents whose locations are already empty are skipped, so repeated runs do not
                ' save them again.
                If (LockdownResident.Location1.Trim & LockdownResident.Location2.Trim & LockdownResident.Location3.Trim & LockdownResident.Location4.Trim).Trim.Length > 0 Then

                    LockdownResident.Location1 = ""
                    LockdownResident.Location2 = ""
                    LockdownResident.Location3 = ""
                    LockdownResident.Location4 = ""
                    LockdownResident.DBUpdate()
                End If
            End If
        Next

    End Sub

End Class
