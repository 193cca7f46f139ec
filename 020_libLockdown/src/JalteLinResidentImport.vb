''' <summary>
''' Imports comma-separated resident rows, each creating or updating a FinancialEntity keyed by
''' inmate number and then its primary Contact. ProcessImportLine skips lines without a comma and
''' parses the rest with ParseCyrelorResidentLine. It queries the database for that inmate number
''' and either creates the resident with privilege level 5 or updates it, reopening it if inactive.
''' It then copies the address, phone and names into the contact. BeforeImport does nothing, and
''' AfterImport only raises ImportComplete.
''' </summary>
Public Class JalteLinResidentImport
  Inherits TFFileFromString

  ''' <summary>
  ''' Member order matches the indices ParseCyrelorResidentLine reads, from InmateNumber at 0
  ''' through SSN at 19. OldBooking at 20 is never read.
  ''' </summary>
  Public Enum JalteLinResidentFormat
    InmateNumber
    LastName
    FirstName
    MiddleName
    Facility
    Pod
    Cell
    Bed
    DOB
    Gender
    EthnicGroup
    EyeColor
    HairColor
    BookingNumber
    Address
    City
    State
    ZIP
    Phone
    SSN
    OldBooking
  End Enum

  ''' <summary>
  ''' This list is reused for every line and queried again by inmate number each time; only its
  ''' first match is used.
  ''' </summary>
  Private _Residents As New FinancialEntityList
  Private _Line As ImportLine

  Private Structure ImportLine
    Dim BookingNumber As String
    Dim LastName As String
    Dim FirstName As String
    Dim MiddleName As String
    Dim Facility As String  'Location 1
    Dim Pod As String  'Location 2
    Dim Cell As String ' Location 3
    Dim Bed As String 'Location 4
    Dim DOB As Date
    Dim Gender As String
    Dim EthnicGroup As String
    Dim EyeColor As String
    Dim HairColor As String
    Dim InmateNumber As String
    Dim SSN As String
    Dim Address As String
    Dim City As String
    Dim State As String
    Dim ZIP As String
    Dim Phone As String
    Dim JacketNumber As String  'Not currently imported
  End Structure

  Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
    Dim Resident As FinancialEntity
    Dim C As New ContactList
    Dim Contact As Contact
    Dim S() As String
    Dim Entry As ImportLine

    Dim r As String = ""

    ' Any line with at least one comma is processed, but the parser reads up to index 19, so a row
    ' with fewer than twenty fields throws on the missing index.
    If Line.Split(","c).Length > 1 Then
      Entry = ParseCyrelorResidentLine(Line, LineNumber)

      _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Entry.InmateNumber.Trim)

      If _Residents.Count < 1 Then
        Resident = _Residents.NewEntity
        Resident.PrivilegeLevel = 5
      Else
        Resident = _Residents.Item(0)
      End If

      Resident.ResidentIDString = Entry.InmateNumber.Trim
      Resident.BookingID = Entry.BookingNumber.Trim
      Resident.LastName = Entry.LastName.Trim
      Resident.FirstName = Entry.FirstName.Trim
      Resident.MiddleName = Entry.MiddleName.Trim
      Resident.Gender = Entry.Gender.Trim
      Resident.Location1 = Entry.Facility.Trim
      Resident.Location2 = Entry.Pod.Trim
      Resident.Location3 = Entry.Cell.Trim
      Resident.Location4 = Entry.Bed.Trim
      Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
      ' Date.MinValue is the structure's default when the DOB field isn't eight characters, so
      ' such rows keep the stored birthday.
      If Entry.DOB <> Date.MinValue Then Resident.Birthday = Entry.DOB
      Resident.SocialSecurityID = Entry.SSN

      ' An existing resident is saved before an inactive one is reopened, so the new details are
      ' already set when ReopenEntity runs.
      If Resident.IsNew Then
        Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
      Else
        Resident.DBUpdate(Nothing)
        'Make sure the resident is active
        If Not Resident.IsActive Then
          Resident.ReopenEntity(False, False)
        End If
      End If

      ' This runs after the resident is opened or saved, so EntityID refers to that resident. The
      ' first primary contact found is updated; otherwise a new one is created.
      C.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
      If C.Count < 1 Then
        Contact = C.NewContact
      Else
        Contact = C.Item(0)
      End If

      Contact.HomeStreet = Entry.Address.Trim
      Contact.HomeCity = Entry.City.Trim
      Contact.HomeState = Entry.State.Trim
      Contact.HomeZIP = Entry.ZIP.Trim
      ' Names are copied from the resident's trimmed values rather than read again from the row.
      Contact.FirstName = Resident.FirstName.Trim
      Contact.MiddleName = Resident.MiddleName.Trim
      Contact.LastName = Resident.LastName.Trim
      Contact.SurName = Resident.SurName.Trim
      Contact.EntityID = Resident.EntityID
      Contact.HomePhone = Entry.Phone.Trim
      Contact.Type = Contact.ContactType.Primary

      If Contact.IsNew Then
        Contact.DBNew(Nothing)
      Else
        Contact.DBUpdate(Nothing)
      End If

    End If

  End Function

  Protected Overrides Function BeforeImport() As String

  End Function

  Protected Overrides Function AfterImport() As String

    RaiseEvent ImportComplete()

  End Function

  Public Event ImportComplete()

  Private Function ParseCyrelorResidentLine(Line As String, LineNumber As Integer) As ImportLine
    ' Splits on every comma and strips only double quotes. A quoted value containing a comma
    ' therefore shifts all later columns, and spaces are left for ProcessImportLine to trim.
    Dim S() As String = Line.Split(","c)
    Dim Import As New ImportLine

    Import.InmateNumber = S(0).Trim(""""c)
    Import.LastName = S(1).Trim(""""c)
    Import.FirstName = S(2).Trim(""""c)
    Import.MiddleName = S(3).Trim(""""c)
    Import.Facility = S(4).Trim(""""c)
    Import.Pod = S(5).Trim(""""c)
    Import.Cell = S(6).Trim(""""c)
    Import.Bed = S(7).Trim(""""c)
    Dim str As String = S(8).Trim(""""c)
    ' An 8-character yyyyMMdd value such as "19850314" is split into year, month and day. Any
    ' other length leaves DOB at its default.
    If str.Length = 8 Then
      Dim year = str.Substring(0, 4)
      Dim month = str.Substring(4, 2)
      Dim day = str.Substring(6, 2)
      ' CInt and the Date constructor throw on non-digit text or an impossible date such as month
      ' 13.
      Import.DOB = New Date(CInt(year), CInt(month), CInt(day))
    End If
    Import.Gender = S(9).Trim(""""c)
    Import.EthnicGroup = S(10).Trim(""""c)
    Import.EyeColor = S(11).Trim(""""c)
    Import.HairColor = S(12).Trim(""""c)
    Import.BookingNumber = S(13).Trim(""""c)
    ' SSN is read from index 19, after the address block at indices 14 to 18, and
    ' ProcessImportLine stores it without trimming.
    Import.SSN = S(19).Trim(""""c)
    Import.Address = S(14).Trim(""""c)
    Import.City = S(15).Trim(""""c)
    Import.State = S(16).Trim(""""c)
    Import.ZIP = S(17).Trim(""""c)
    Import.Phone = S(18).Trim(""""c)


    Return Import

  End Function

End Class
