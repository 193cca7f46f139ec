''' <summary>
''' Collects an XML export line by line into one string, then parses each InmateConfinement element
''' into an InmateLine and creates or updates a resident account and its primary contact.
''' ProcessImportLine only appends text, so nothing is parsed until AfterImport calls ParseXMLLine,
''' which needs the whole buffered text to be well-formed XML. ParseXMLLine fills one InmateLine per
''' inmate from its child elements and passes it to ImportResident. ImportResident finds the account
''' by ResidentIDString, then by BookingID, opens, reopens, releases or saves it, and then writes
''' the home address and name onto the primary contact.
''' </summary>
Public Class VisionAirXML
    Inherits TFFileFromString

    ''' <summary>
    ''' Holds the raw file text, each line followed by a newline, so LoadXml can read the document
    ''' as one whole.
    ''' </summary>
    Private XMLContent As String = ""
    Private _Entities As New FinancialEntityList

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        ' Lines are only buffered here because an XML element can span several lines; parsing
        ' waits until every line has arrived.
        XMLContent += Line & vbNewLine


    End Function

    Protected Overrides Function AfterImport() As String
        ' XMLContent now holds all buffered text; a malformed document makes LoadXml throw here,
        ' outside the per-inmate Try, so no inmate is processed.
        ParseXMLLine()
    End Function
    ''' <summary>
    ''' Each inmate has its own Try, so a failure while reading or saving one record is logged and
    ''' the loop moves on to the next inmate.
    ''' </summary>
    Public Function ParseXMLLine()
        Dim XDoc As New Xml.XmlDocument
        XDoc.LoadXml(XMLContent)

        ' GetElementsByTagName matches elements with this exact name at any depth, not only direct
        ' children of the root.
        Dim XMLInmateCollection As Xml.XmlNodeList = XDoc.GetElementsByTagName("InmateConfinement")
        For Each InmateNode As Xml.XmlNode In XMLInmateCollection
            Dim importLine As New InmateLine
            ' Each field starts as an empty string or the 1/1/1800 sentinel, so elements absent
            ' from the XML leave known defaults; ImportResident reads 1/1/1800 as "no date".
            importLine.BookingNumber = ""
            importLine.JCA = ""
            importLine.FirstName = ""
            importLine.MiddleName = ""
            importLine.LastName = ""
            importLine.Suffix = ""
            importLine.Race = ""
            importLine.Sex = ""
            importLine.Birthday = #01/01/1800#
            ' No child element sets BookingDate, so it stays at the sentinel and ImportResident
            ' leaves the stored BookInDate unchanged.
            importLine.BookingDate = #01/01/1800#

            importLine.Annex = ""
            importLine.FloorNumber = ""
            importLine.Block = ""
            importLine.Cell = ""
            importLine.BedNumber = ""

            importLine.ReleasedDate = #01/01/1800#
            importLine.StreetAddress = ""
            importLine.StreetName = ""
            importLine.City = ""
            importLine.State = ""
            importLine.ZIP = ""
            ' Minimum stays in place unless a Detention_Type element is present, which switches it
            ' to Deputy or Inmate.
            importLine.Privilege = FinancialEntity.PrivilegeLevels.Minimum
            importLine.SocialSecurity = ""
            importLine.DriversLicense = ""
            importLine.CellNumber = ""
            importLine.MiscID = ""
            importLine.OPUSID = ""

            importLine.HeldForLocality = ""

            Try
                For Each Node As Xml.XmlNode In InmateNode.ChildNodes
                    ' InnerText joins the text of all descendants; after Trim, a whitespace-only
                    ' element becomes an empty string.
                    If Not Node.InnerText Is Nothing Then
                        Dim LineData As String = Node.InnerText.Trim
                        ' Name matching is case-sensitive and does not depend on element order;
                        ' unlisted names are ignored, and a repeated element overwrites the
                        ' earlier value, except Po_Box and Apartment, which append.
                        Select Case Node.Name
                            Case "JCA_Number"
                                importLine.JCA = LineData
                            Case "Booking_Number"
                                importLine.BookingNumber = LineData
                            Case "Name_First"
                                importLine.FirstName = LineData
                            Case "Name_Middle"
                                importLine.MiddleName = LineData
                            Case "Name_Last"
                                importLine.LastName = LineData
                            Case "Name_Suffix"
                                importLine.Suffix = LineData
                            ' Block, FBI_Number and SBI_Number match empty branches, so their
                            ' values are dropped; the housing block comes from Cell_Block.
                            Case "Block"
                            Case "Street_Name"
                                importLine.StreetName = LineData
                            Case "Address"
                                importLine.StreetAddress = LineData
                            Case "Po_Box"
                                ' Appends to whatever Address has already set, so order matters:
                                ' Address "12 Main" then Po_Box "5" gives "12 Main", a new line,
                                ' then "P.O. Box 5", but a later Address replaces all of it.
                                importLine.StreetAddress += vbNewLine & "P.O. Box " & LineData
                            Case "Apartment"
                                ' Appended with no separator, e.g. "12 Main" plus Apartment "3"
                                ' gives "12 Main#3".
                                importLine.StreetAddress += "#" & LineData
                            Case "City"
                                importLine.City = LineData
                            Case "State"
                                importLine.State = LineData
                            Case "Zip"
                                importLine.ZIP = LineData
                            Case "Sex"
                                importLine.Sex = LineData
                            Case "Race"
                                importLine.Race = LineData
                            Case "Date_Born"
                                ' A date IsDate rejects leaves the 1/1/1800 sentinel in place
                                ' instead of throwing; IsDate and CDate both parse using the
                                ' current culture.
                                If IsDate(LineData) Then importLine.Birthday = CDate(LineData)
                            Case "OPUS"
                                importLine.OPUSID = LineData
                            Case "Misc_ID_Number"
                                importLine.MiscID = LineData
                            Case "FBI_Number"
                            Case "SBI_Number"
                            Case "Annex_Name"
                                importLine.Annex = LineData
                            Case "Subdivision_Name"
                                importLine.FloorNumber = LineData
                            Case "Cell_Block"
                                importLine.Block = LineData
                            Case "Cell_Number"
                                importLine.Cell = LineData
                            Case "Bed_Number"
                                importLine.BedNumber = LineData
                            Case "Hold_For_Locality"
                                importLine.HeldForLocality = LineData
                            Case "Detention_Type"
                                ' LineData is already trimmed; any other value, including an empty
                                ' one, gives Inmate.
                                If LineData.Trim = "ICE" Then
                                    importLine.Privilege = FinancialEntity.PrivilegeLevels.Deputy
                                Else
                                    importLine.Privilege = FinancialEntity.PrivilegeLevels.Inmate
                                End If
                            Case "SSN"
                                importLine.SocialSecurity = LineData
                            Case "License_Number"
                                importLine.DriversLicense = LineData
                            Case "Date_Released"
                                ' The parsed release date later decides whether a new account is
                                ' opened and whether an inactive one is reopened.
                                If IsDate(LineData) Then importLine.ReleasedDate = CDate(LineData)

                        End Select
                    End If
                Next
                ' Runs only if every child element was read without an exception; database errors
                ' inside ImportResident are caught by the same handler and logged.
                ImportResident(importLine)
            Catch ex As Exception
                EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            End Try
        Next
    End Function
    ''' <summary>
    ''' Matches the parsed record to an account, copies identity and housing onto it, chooses
    ''' between opening, reopening, releasing or just saving, and then writes the primary contact.
    ''' </summary>
    Public Sub ImportResident(ByVal LineData As InmateLine)
        Dim Importing As Boolean = False
        Dim ent As FinancialEntity
        Dim EntityContact As Contact

        Dim FEList As New FinancialEntityList()
        Dim ContactRecords As New ContactList()

        'find the entity first.
        FEList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.JCA.Trim)
        ' If no account has the JCA as its ResidentIDString, the lookup falls back to BookingID;
        ' the first match found is used.
        If FEList.Count < 1 Then
            FEList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.JCA.Trim)
            If FEList.Count > 0 Then
                ent = FEList.Item(0)
            Else
                FEList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.BookingNumber.Trim)
                If FEList.Count > 0 Then
                    ent = FEList.Item(0)
                End If
            End If
        Else
            ent = FEList.Item(0)
        End If

        ' With no match, a new entity comes from FEList; its IsNew flag drives the branch further
        ' down.
        If ent Is Nothing Then
            ent = FEList.NewEntity()
        End If

        ' Imported fields overwrite the account even when they are empty, so an element missing
        ' from the XML clears the stored value.
        ent.BookingID = LineData.BookingNumber
        ent.ResidentIDString = LineData.JCA
        ent.FirstName = LineData.FirstName
        ent.MiddleName = LineData.MiddleName
        ent.LastName = LineData.LastName
        ent.Location1 = LineData.Annex
        ent.Location2 = LineData.Block
        ent.Location3 = LineData.Cell
        ent.Location4 = LineData.CellNumber
        ' Dates still at the 1/1/1800 sentinel are skipped, so the account keeps its stored
        ' BookInDate and Birthday.
        If LineData.BookingDate <> #01/01/1800# Then ent.BookInDate = LineData.BookingDate
        If LineData.Birthday <> #01/01/1800# Then ent.Birthday = LineData.Birthday
        ent.Gender = LineData.Sex
        ent.SocialSecurityID = LineData.SocialSecurity
        ent.DOCNumber = LineData.BookingNumber
        ent.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        ent.OPUSID = LineData.OPUSID
        ' This second assignment replaces the BookingNumber set above, so DOCNumber ends up
        ' holding MiscID.
        ent.DOCNumber = LineData.MiscID
        ent.DriversLicense = LineData.DriversLicense
        ent.SocialSecurityID = LineData.SocialSecurity
        ent.HeldForAgency = LineData.HeldForLocality


        ' Race is compared as one upper-cased letter, so "w" also maps to White; any other value,
        ' including empty, becomes Unspecified.
        Select Case LineData.Race.ToUpper
            Case "W"
                'White
                ent.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            Case "B"
                'black
                ent.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            Case "I"
                ' American Indian
                ent.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            Case Else
                ent.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select

        ent.PrivilegeLevel = LineData.Privilege


        If ent.IsNew Then
            ' A new account is opened only if no release date was parsed or the release date is
            ' still in the future; a record released yesterday returns here and writes no entity
            ' and no contact.
            If LineData.ReleasedDate = CDate("1/1/1800") OrElse
                    LineData.ReleasedDate > Now Then
                ent.OpenEntity(GlobalSettings.Database(), 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Now, Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                ' Importing records that OpenEntity created the account, which changes how the
                ' contact is looked up below.
                Importing = True
            Else
                Exit Sub
            End If

        Else
            If ent.IsActive Then
                ' An active account whose four location fields are all blank after trimming has no
                ' housing; it is released only if DSIReleaseOnNoHousing is on and a full day has
                ' passed, e.g. booked in at 9:00 yesterday, it qualifies from 9:00 today.
                If (ent.Location1.Trim & ent.Location2.Trim & ent.Location3.Trim & ent.Location4.Trim).Length = 0 Then
                    If GlobalSettings.UserOptions.DSIReleaseOnNoHousing() Then
                        If ent.BookInDate.AddDays(1) <= Now Then
                            ent.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.DetentionFacilityRelease)
                        End If
                    End If
                End If
            Else
                ' An inactive account stays closed only if the XML gives a past release date; a
                ' missing or future date reopens it.
                If LineData.ReleasedDate > CDate("1/1/1800") AndAlso LineData.ReleasedDate < Now Then
                Else
                    ent.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                End If

            End If
            ' Existing accounts are saved here after any release or reopen; new accounts skip this
            ' and go straight to the contact step after OpenEntity.
            ent.DBUpdate()
        End If
        ' Loads every contact of the entity; an existing account then narrows this to Primary
        ' contacts, while a newly opened account takes the first contact of any type.
        ContactRecords.DBFind(True, ContactList.DBFindEnum.ByEntityID, ent.EntityID)
        If Not Importing Then
            ContactRecords.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, ent.EntityID, Contact.ContactType.Primary)
            If ContactRecords.Count > 0 Then
                EntityContact = ContactRecords.Item(0)
            End If
        Else
            If ContactRecords.Count > 0 Then
                EntityContact = ContactRecords.Item(0)
            End If
        End If

        ' If no contact was found a new one is created; Type is set to Primary either way.
        If EntityContact Is Nothing Then
            EntityContact = ContactRecords.NewContact()
        End If

        EntityContact.HomeStreet = LineData.StreetAddress
        EntityContact.HomeCity = LineData.City
        EntityContact.HomeState = LineData.State
        EntityContact.HomeZIP = LineData.ZIP

        ' Names come from the updated entity rather than from the XML, so the contact matches the
        ' account.
        EntityContact.FirstName = ent.FirstName.Trim()
        EntityContact.MiddleName = ent.MiddleName.Trim()
        EntityContact.LastName = ent.LastName.Trim()
        EntityContact.SurName = ent.SurName.Trim()
        EntityContact.EntityID = ent.EntityID
        EntityContact.Type = Contact.ContactType.Primary
        ' IsNew decides between inserting the new contact and updating the one that was found.
        If EntityContact.IsNew Then
            EntityContact.DBNew()
        Else
            EntityContact.DBUpdate()

        End If
    End Sub

    ''' <summary>
    ''' Carries one inmate's parsed values from ParseXMLLine to ImportResident; dates set to
    ''' 1/1/1800 mean no value was supplied.
    ''' </summary>
    Public Structure InmateLine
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
        Dim FloorNumber As String
        Dim Block As String
        Dim Cell As String
        Dim BedNumber As String

        Dim ReleasedDate As Date
        Dim StreetAddress As String
        Dim StreetName As String
        Dim City As String
        Dim State As String
        Dim ZIP As String
        ''' <summary>
        ''' Holds a FinancialEntity.PrivilegeLevels value stored as an Integer.
        ''' </summary>
        Dim Privilege As Integer
        Dim SocialSecurity As String
        Dim DriversLicense As String
        Dim CellNumber As String
        Dim MiscID As String
        Dim OPUSID As String

        Dim HeldForLocality As String
    End Structure


End Class
