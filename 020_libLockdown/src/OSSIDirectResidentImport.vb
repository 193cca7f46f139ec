' Reads the active inmate rows from an external SQL Server view and reconciles them with the
' locally active resident entities and their primary contacts. Import loads a local snapshot of
' residents and contacts first. It then turns each row into a ReaderLine and asks
' ResidentsAreEqual whether anything differs. Only rows that differ or are unknown go through
' ImportResident. Both paths record the row's PermNum in _FoundResidentArray. After the reader
' closes, InmatesReleased uses that list to clear locations for, and possibly release, snapshot
' residents whose ID never appeared.
Imports System.Data.SqlClient

Public Class OSSIDirectResidentImport

  ' Format of data in the table that we import
  Private Enum OSSIFormat
    ''' <summary>
    ''' Each ordinal is the position of a column in the SELECT built in Import, so reordering or
    ''' inserting columns in that query means renumbering these members.
    ''' </summary>
    PermNum = 0
    LastName = 1
    Suffix = 2
    FirstName = 3
    Middle = 4
    Race = 5
    Sex = 6
    Birthday = 7
    StreetNumber = 8
    StreetDir = 9
    Street = 10
    City = 11
    State = 12
    ZIP = 13
    Height = 14
    Weight = 15
    ConfReason = 16
    Age = 17
    SecurityClass = 18
    FacilityID = 19
    jTempLocation = 20
    TempLocation = 21
    Juvenile = 22

    Agency = 23

    Facility = 24
    Section = 25
    Unit = 26
    Bed = 27
    Floor = 28
  End Enum

  ''' <summary>
  ''' One trimmed view of a query row as ReadDBLine fills it, with Race already mapped to the local
  ''' ethnic enum.
  ''' </summary>
  Private Structure ReaderLine
    Dim PermNum As String
    Dim LastName As String
    Dim Suffix As String
    Dim MiddleName As String
    Dim FirstName As String
    Dim Race As FinancialEntity.EthnicGroupEnum
    Dim Gender As String
    Dim Birthday As Date
    ' One field from query changed to match lockdown Contact
    Dim StreetNumber As String
    Dim StreetDir As String
    Dim Street As String
    Dim City As String
    Dim State As String
    Dim ZIP As String
    Dim Height As String
    Dim Weight As String
    Dim ConfReason As String
    Dim Age As String
    Dim SecurityClass As String
    Dim FacilityID As String
    Dim jTempLocation As String
    Dim TempLocation As String
    Dim Juvenile As String
    Dim Agency As String
    Dim Facility As String
    Dim Section As String
    Dim Unit As String
    Dim Bed As String
    Dim FloorFlag As String
  End Structure

  ''' <summary>
  ''' Snapshot of active residents taken by LoadLockdownResidents. It serves as the lookup cache for
  ''' the whole read and as the set InmatesReleased walks afterwards.
  ''' </summary>
  Private _LockdownResidents As FinancialEntityList
  Private _LockdownContacts As ContactList

  ''' <summary>
  ''' Shared across rows for database lookups when a PermNum is not in the active snapshot, and for
  ''' primary-contact lookups of existing residents.
  ''' </summary>
  Private _tmpResidents As FinancialEntityList = New FinancialEntityList
  Private _tmpContacts As ContactList = New ContactList

  ' List of residents on file at CorrectionsConnect
  Private _FoundResidentArray As ArrayList = New ArrayList()
  ' How many record we import
  Private _RecordsUpdated As Integer

  ' Do actual import work

  ' **** --------- IMPORTANT ------------
  ' **** IF CHANGED COPY CHANGES TO OSSIDirectResidentIUpdate.vb
  ' **** THE UPDATE TOOL HAS A NUMBER OF CHANGES TO
  ' **** WORK WITHOUT FACILITIES AND UNITS IN PLACE
  Public Sub Import()
    Dim Reader As SqlDataReader
    Dim dbActive As SqlConnection = New SqlConnection()
    Dim connString As String = "Server=" & Globals.GlobalSettings.UserOptions.OSSIDirectInterfaceServer & ";Database=" & Globals.GlobalSettings.UserOptions.OSSIDirectInterfaceDatabase & ";Uid=" & Globals.GlobalSettings.UserOptions.OSSIDirectInterfaceUser & ";Pwd=" & Globals.GlobalSettings.UserOptions.OSSIDirectInterfacePassword & ";"
    Dim dbCmd As SqlCommand = New SqlCommand()
    Dim sqlSELECT As String
    Dim readerFromDB As ReaderLine

    dbActive.ConnectionString = connString

    sqlSELECT = "SELECT name_id, lastname, suffix, firstname, middlename, race, sex, dob, streetnbr, streetdir, street, city, state, zip, height, weight, confreason, age, secrtyclas, faci_id, jtemplocat, templocatn, jjuvenile, agency, facility, section, unit, bed, floorflag FROM qryActiveInmatesALLwithLocation"
    dbCmd.CommandText = sqlSELECT
    dbCmd.CommandType = CommandType.Text
    dbCmd.Connection = dbActive

    ' The snapshot is loaded inside the Try before the connection opens, so the Finally still
    ' closes the connection if loading fails.
    Try
      LoadLockdownResidents()
      dbActive.Open()
      Reader = dbCmd.ExecuteReader()
      If Reader Is Nothing Then
        EventLogEntry(Me.GetType(), "Can't open data reader to database.", EventLogType.Error)
      Else
        While Reader.Read()
          readerFromDB = ReadDBLine(Reader)
          ' Matching rows are only recorded as found inside ResidentsAreEqual. Every other row is
          ' written and recorded by ImportResident.
          If Not ResidentsAreEqual(readerFromDB) Then
            ImportResident(readerFromDB)
          End If
        End While
      End If
      ' The counter is never reset in Import, so a second call on the same instance adds to the
      ' first call's count.
      If _RecordsUpdated <> 0 Then
        EventLogEntry(Me.GetType(), "OSSI Direct Resident Interface updated " & _RecordsUpdated & " records.", EventLogType.Information)
      End If
    Finally
      If (Reader IsNot Nothing) Then
        If Not Reader.IsClosed Then Reader.Close()
      End If
      dbActive.Close()
    End Try

    ' Sits outside the Try, so if the read throws, the exception leaves Import after the Finally
    ' and no release pass happens.
    InmatesReleased()
  End Sub

  ' FROM HERE DO ****** 
  ' OSSI REPLACEMENT LINES AFTER THIS POINT IS HERE

  Private Sub LoadLockdownResidents()
    ' Both lists are rebuilt on every call, replacing any earlier snapshot.
    _LockdownResidents = New FinancialEntityList()
    _LockdownResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    _LockdownContacts = New ContactList
    _LockdownContacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
  End Sub

  Private Function ResidentsAreEqual(LineData As ReaderLine) As Boolean
    Dim Resident As FinancialEntity
    Dim ResidentContact As Contact
    Dim Result As Boolean = False

    ' PermNum is already trimmed by ReadDBLine, so the lookup key has no padding.
    Resident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.PermNum)
    If Resident Is Nothing Then
      Return False
    Else

      ' Every string test ignores case. Location4 is rebuilt the same way ImportResident stores
      ' it: Unit "4A" with Bed "12" gives "4A 12", and Unit "4A" with an empty Bed gives "4A".
      ' Birthday must match exactly, and EthnicCode is compared with the mapped enum value.
      If String.Compare(Resident.ResidentIDString, LineData.PermNum, True) = 0 AndAlso
         String.Compare(Resident.LastName, LineData.LastName, True) = 0 AndAlso
         String.Compare(Resident.SurName, LineData.Suffix, True) = 0 AndAlso
         String.Compare(Resident.FirstName, LineData.FirstName, True) = 0 AndAlso
         String.Compare(Resident.MiddleName, LineData.MiddleName, True) = 0 AndAlso
         String.Compare(Resident.Gender, LineData.Gender, True) = 0 AndAlso
         String.Compare(Resident.HeldForAgency, LineData.Agency, True) = 0 AndAlso
         String.Compare(Resident.Location1, LineData.Facility, True) = 0 AndAlso
         String.Compare(Resident.Location2, LineData.Section, True) = 0 AndAlso
         String.Compare(Resident.Location3, LineData.FloorFlag, True) = 0 AndAlso
         String.Compare(Resident.Location4, (LineData.Unit.Trim() + " " + LineData.Bed.Trim()).Trim, True) = 0 AndAlso
         Date.Compare(Resident.Birthday, LineData.Birthday) = 0 AndAlso
         Resident.EthnicCode = LineData.Race Then

        ' A contact found here still fails the check below unless it is of Primary type, which
        ' sends the row to ImportResident.
        ResidentContact = _LockdownContacts.Find(ContactList.FindEnum.ByEntityID, Resident.EntityID)
        If ResidentContact Is Nothing Then
          Return False
        Else
          ' The street is joined with single spaces and only trimmed at the ends. Number "12",
          ' empty direction and street "Main St" give "12  Main St", the same string
          ' ImportResident writes. Contact names are compared with the trimmed resident names for
          ' the same reason.
          If String.Compare(ResidentContact.HomeCity, LineData.City, True) = 0 AndAlso
             String.Compare(ResidentContact.HomeStreet, (LineData.StreetNumber & " " & LineData.StreetDir & " " & LineData.Street).Trim(), True) = 0 AndAlso
             String.Compare(ResidentContact.HomeState, LineData.State, True) = 0 AndAlso
             String.Compare(ResidentContact.HomeZIP, LineData.ZIP, True) = 0 AndAlso
             String.Compare(ResidentContact.FirstName, Resident.FirstName.Trim(), True) = 0 AndAlso
             String.Compare(ResidentContact.MiddleName, Resident.MiddleName.Trim(), True) = 0 AndAlso
             String.Compare(ResidentContact.LastName, Resident.LastName.Trim(), True) = 0 AndAlso
             String.Compare(ResidentContact.SurName, Resident.SurName.Trim(), True) = 0 AndAlso
             ResidentContact.EntityID = Resident.EntityID AndAlso
             ResidentContact.Type = Contact.ContactType.Primary Then
            Result = True

          Else
            Result = False
          End If
        End If

      Else
        Result = False
      End If

    End If

    ' Put resident on found list
    If Result = True Then
      ' Only matching rows are added here; ImportResident adds the rows it writes.
      _FoundResidentArray.Add(LineData.PermNum)
    End If
    Return Result
  End Function

  Private Sub ImportResident(LineData As ReaderLine)
    Dim NewResident As FinancialEntity
    Dim NewContact As Contact
    Dim NewResidentFlag As Boolean = False

    ' The snapshot is tried first. The database lookup by ID can then find a resident outside the
    ' active snapshot, and such a resident is reopened further down if inactive.
    NewResident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.PermNum.Trim())
    If NewResident Is Nothing Then
      _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.PermNum.Trim())
      If _tmpResidents.Count > 0 Then
        NewResident = _tmpResidents(0)
      End If
    End If
    If NewResident Is Nothing Then
      LogToLog4Net("Can't find resident:" & LineData.PermNum.Trim(), EventLogType.Debug, New LogWrapper(Me.GetType()))
      ' The entity comes from the snapshot list and reports IsNew, which selects the OpenEntity
      ' path below.
      NewResident = _LockdownResidents.NewEntity()
    Else
      LogToLog4Net("Updating Resident:" & LineData.PermNum.Trim() & ":ResidentIDString" & NewResident.ResidentIDString & ":EntityID:" & NewResident.EntityID, EventLogType.Debug, New LogWrapper(Me.GetType()))
    End If ' End Of Do Resident Account

    ' ****** This section does the Resident who's information has changed
    ' Update the resident record
    NewResident.ResidentIDString = LineData.PermNum
    NewResident.FirstName = LineData.FirstName
    NewResident.MiddleName = LineData.MiddleName
    NewResident.LastName = LineData.LastName
    NewResident.SurName = LineData.Suffix
    NewResident.Birthday = LineData.Birthday
    NewResident.HeldForAgency = LineData.Agency
    NewResident.Location1 = LineData.Facility
    NewResident.Location2 = LineData.Section
    NewResident.Location3 = LineData.FloorFlag
    NewResident.Location4 = (LineData.Unit.Trim() + " " + LineData.Bed.Trim()).Trim
    NewResident.EthnicCode = LineData.Race
    NewResident.Gender = LineData.Gender
    NewResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
    ' Juvenile was uppercased in ReadDBLine. Any value other than "J" leaves PrivilegeLevel as it
    ' already was.
    If LineData.Juvenile.ToUpper() = "J" Then
      NewResident.PrivilegeLevel = 1
    End If

    ' If resident record was not found create new record
    If NewResident.IsNew Then
      ' The next line seems to be creating dups
      ' ******** only one call to this method allowed per active Resident
      ' Create new account with no money on it, so we can link contact to it
      LogToLog4Net("Before OpenEntity:" & LineData.PermNum.Trim() & ":ResidentIDString" & NewResident.ResidentIDString & ":EntityID:" & NewResident.EntityID, EventLogType.Debug, New LogWrapper(Me.GetType()))
      ' Opens the entity with a zero amount, which gives it an EntityID the contact can link to.
      ' NewResidentFlag then skips the database contact lookup, since a fresh entity has no stored
      ' contact.
      NewResident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "")
      NewResidentFlag = True
    Else
      ' The changed fields are saved before ReopenEntity so a reopened account carries the new
      ' row's data.
      NewResident.DBUpdate(Nothing)
      ' If resident was closed reopen the account
      If Not NewResident.IsActive Then
        NewResident.ReopenEntity()
      End If
    End If 'End of Do Resident 

    ' Now do Resident's contact information
    NewContact = _LockdownContacts.Find(ContactList.FindEnum.ByEntityID, NewResident.EntityID)
    ' Only look up Contact from database if the Resident was not new
    If Not NewResidentFlag Then
      ' When the database returns a primary contact for the entity, it takes precedence over the
      ' snapshot match found above.
      _tmpContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, NewResident.EntityID, Contact.ContactType.Primary)
      If _tmpContacts.Count > 0 Then
        NewContact = _tmpContacts(0)
      End If
    End If
    If NewContact Is Nothing Then
      NewContact = _LockdownContacts.NewContact
    End If ' End Of Do Contact 

    NewContact.HomeCity = LineData.City
    NewContact.HomeState = LineData.State
    NewContact.HomeZIP = LineData.ZIP
    ' Contact names are copied from the resident, trimmed, so the next ResidentsAreEqual
    ' comparison on these fields succeeds.
    NewContact.FirstName = NewResident.FirstName.Trim()
    NewContact.MiddleName = NewResident.MiddleName.Trim()
    NewContact.LastName = NewResident.LastName.Trim()
    NewContact.SurName = NewResident.SurName.Trim()
    NewContact.EntityID = NewResident.EntityID
    NewContact.Type = Contact.ContactType.Primary
    NewContact.HomeStreet = (LineData.StreetNumber & " " & LineData.StreetDir & " " & LineData.Street).Trim()
    ' New contacts are inserted and existing ones updated, so each resident keeps one primary
    ' contact record from this path.
    If NewContact.IsNew Then
      NewContact.DBNew(Nothing)
    Else
      NewContact.DBUpdate(Nothing)
    End If
    _RecordsUpdated += 1 'For debugging

    ' Put resident on found list
    _FoundResidentArray.Add(LineData.PermNum)
  End Sub

  ''' <summary>
  ''' Reads columns by OSSIFormat ordinal, passes each through DBToString or DBToDate, and trims the
  ''' strings. Race is mapped case-insensitively: "B", "W", "A" and "H" map to their groups, and
  ''' anything else, including an empty value, becomes Unspecified.
  ''' </summary>
  Private Function ReadDBLine(Reader As SqlDataReader) As ReaderLine
    Dim readerLine As ReaderLine
    Dim temp As String

    readerLine = New ReaderLine()
    readerLine.PermNum = DBToString(Reader.Item(OSSIFormat.PermNum)).Trim
    readerLine.FirstName = DBToString(Reader.Item(OSSIFormat.FirstName)).Trim
    readerLine.MiddleName = DBToString(Reader.Item(OSSIFormat.Middle)).Trim
    readerLine.LastName = DBToString(Reader.Item(OSSIFormat.LastName)).Trim
    readerLine.Suffix = DBToString(Reader.Item(OSSIFormat.Suffix)).Trim
    readerLine.Facility = DBToString(Reader.Item(OSSIFormat.Facility)).Trim
    readerLine.Section = DBToString(Reader.Item(OSSIFormat.Section)).Trim
    readerLine.Unit = DBToString(Reader.Item(OSSIFormat.Unit)).Trim
    readerLine.Bed = DBToString(Reader.Item(OSSIFormat.Bed)).Trim
    readerLine.FloorFlag = DBToString(Reader.Item(OSSIFormat.Floor)).Trim
    readerLine.Agency = DBToString(Reader.Item(OSSIFormat.Agency)).Trim
    readerLine.Birthday = DBToDate(Reader.Item(OSSIFormat.Birthday))
    readerLine.Gender = DBToString(Reader.Item(OSSIFormat.Sex)).Trim
    readerLine.City = DBToString(Reader.Item(OSSIFormat.City)).Trim
    readerLine.State = DBToString(Reader.Item(OSSIFormat.State)).Trim
    readerLine.ZIP = DBToString(Reader.Item(OSSIFormat.ZIP)).Trim
    readerLine.StreetNumber = DBToString(Reader.Item(OSSIFormat.StreetNumber)).Trim
    readerLine.StreetDir = DBToString(Reader.Item(OSSIFormat.StreetDir)).Trim
    readerLine.Street = DBToString(Reader.Item(OSSIFormat.Street)).Trim
    temp = DBToString(Reader.Item(OSSIFormat.Race)).Trim
    If temp.ToUpper() = "B" Then
      readerLine.Race = FinancialEntity.EthnicGroupEnum.Black
    ElseIf temp.ToUpper() = "W" Then
      readerLine.Race = FinancialEntity.EthnicGroupEnum.White
    ElseIf temp.ToUpper() = "A" Then
      readerLine.Race = FinancialEntity.EthnicGroupEnum.Oriental
    ElseIf temp.ToUpper() = "H" Then
      readerLine.Race = FinancialEntity.EthnicGroupEnum.Hispanic
    Else
      readerLine.Race = FinancialEntity.EthnicGroupEnum.Unspecified
    End If
    ' Uppercased here so ImportResident can compare against "J" directly.
    readerLine.Juvenile = DBToString(Reader.Item(OSSIFormat.Juvenile)).Trim.ToUpper()
    Return readerLine
  End Function

  ' This method is called above after major changes

  Public Sub InmatesReleased()
    ' For each snapshot resident whose ResidentIDString is not in _FoundResidentArray, the
    ' location fields are cleared and saved. If the primary balance is zero, the resident's active
    ' bonds are cancelled and the resident is released. Contains uses ordinal, case-sensitive
    ' string equality. A resident with a nonzero balance keeps its status and only loses its
    ' location.
    Dim Resident As FinancialEntity
    For Each Resident In _LockdownResidents
      If Not _FoundResidentArray.Contains(Resident.ResidentIDString) Then
        ' remove OSSI info from their (inactive) entity record
        Resident.Location1 = ""
        Resident.Location2 = ""
        Resident.Location3 = ""
        Resident.Location4 = ""
        ' This save is outside the Try, so a failure here stops the whole loop, unlike release
        ' failures, which are logged per resident.
        Resident.DBUpdate(Nothing)
        'If Resident is (somehow) not in a bond.  Then release resident
        If Resident.GetPrimaryAccountBalance() = 0 Then
          Try
            Dim tmpBondList As New TransactionList
            tmpBondList.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, Resident.EntityID)
            tmpBondList.LoadDetailList()
            For Each tmpBond As Transaction In tmpBondList
              ' Every active bond is cancelled with today's date before the release call, which
              ' uses the Unbond release type.
              Transaction.CancelBond(tmpBond, tmpBond.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow(), DateNow(), "")
            Next
            Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Unbond, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled, False, False)
          Catch ex As Exception
            ' The error is logged and the loop moves on to the next resident.
            EventLogEntry(Me.GetType(), "Can't release resident:" & Resident.ResidentIDString & ":" & ex.Message, EventLogType.Error)
          End Try
        End If
      End If
    Next
  End Sub

End Class
