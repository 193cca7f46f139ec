''' <summary>
''' Loads juvenile records from a comma-separated file and creates a new resident, a primary contact
''' and a billed debt for each line. ProcessImportLine parses the line with ParseJuvenileImportLine,
''' assigns a sequential booking ID from a counter, opens and saves the resident, then saves a
''' contact tied to the resident's EntityID. The debt is billed from the resident to a single
''' Juvenile Detention Fund site fund, which is created on the first line and reused for the rest of
''' the run. For lines marked for collections, that transaction is then transferred as debt.
''' </summary>
Public Class ZalberixJuvenileData
    Inherits TFFileFromString

    ''' <summary>
    ''' Counter for generated booking IDs. It is incremented before use, so the first line gets 6001
    ''' and the next 6002.
    ''' </summary>
    Private StartingBookingID As Long = 6000
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Created lazily by CreateJuvenileDetentionFund and shared by every line processed by this
    ''' instance.
    ''' </summary>
    Private _JuvenileDetentionFund As FinancialEntity

    ''' <summary>
    ''' Zero-based column positions after splitting on commas; any column not listed is ignored.
    ''' </summary>
    Public Enum ImportFormat
        Collection = 2
        Debt = 3
        Location1 = 5
        FirstName = 7
        MiddleInitial = 8
        LastName = 9
        ContactName = 10
        ContactPhone = 11
        Location2 = 14 'Section of Section / Sector Tier
        ContactAddress = 17
        ContactCityStateZip = 18
        PossibleContactCityStateZip = 19
        PossibleContactCityStateZip2 = 20
        Comment = 40
    End Enum

    Private Structure ImportLine
        Public Collection As String
        Public Debt As Long
        Public Location1 As String
        Public Location2 As String
        Public FirstName As String
        Public MiddleInitial As String
        Public LastName As String
        Public ContactName As String
        Public ContactPhone As String
        Public ContactAddress As String
        Public ContactCityStateZip As String
        Public PossibleContactCityStateZip As String
        Public PossibleContactCityStateZip2 As String
        Public Comment As String
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        StartingBookingID += 1

        ' Create Juvenile Detention Fund
        If _JuvenileDetentionFund Is Nothing Then
            CreateJuvenileDetentionFund()
        End If

        Dim Contacts As New ContactList

        ' Local Variables
        Dim TransactionID As Long = 0
        Dim ImportLine As ImportLine = ParseJuvenileImportLine(Line)
        ' A new resident is created for every line without looking up existing records, so each
        ' line yields a separate account.
        Dim Resident As FinancialEntity = _Residents.NewEntity()

        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.BookingID = CStr(StartingBookingID)
        Resident.FirstName = ImportLine.FirstName
        Resident.LastName = ImportLine.LastName
        Resident.MiddleName = ImportLine.MiddleInitial
        Resident.Location1 = ImportLine.Location1
        Resident.Location2 = ImportLine.Location2
        Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, ImportLine.Comment, True, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, True)
        Resident.DBUpdate(Nothing)

        Dim Contact As Contact = Contacts.NewContact()

        Contact.Type = Contact.ContactType.Primary
        ' Read after the resident was opened and saved above, so the contact links to the stored
        ' resident.
        Contact.EntityID = Resident.EntityID
        Contact.FirstName = ImportLine.ContactName
        Contact.HomePhone = ImportLine.ContactPhone

        ' Handle the contact address; the city, state and ZIP may be in one of three columns.
        Dim ContactZip As String() 

        ' The three city/state/ZIP columns are checked from index 20 back to 18, and the first
        ' non-blank one is used.
        If ImportLine.PossibleContactCityStateZip2.Trim().Length > 0 Then
            ContactZip = ImportLine.PossibleContactCityStateZip2.Split(" "c)
        ElseIf ImportLine.PossibleContactCityStateZip.Trim().Length > 0 Then
            ContactZip = ImportLine.PossibleContactCityStateZip.Split(" "c)
        Else
            ContactZip = ImportLine.ContactCityStateZip.Split(" "c)
        End If

        ' Expects exactly three space-separated parts, so "Springfield, IL 62701" gives city
        ' Springfield, state IL and ZIP 62701; fewer than three parts throws.
        Contact.HomeCity = ContactZip(0).Trim(","c).Trim()
        Contact.HomeState = ContactZip(1)
        Contact.HomeZIP = ContactZip(2)
        Contact.HomeStreet = ImportLine.ContactAddress
        Contact.DBUpdate(Nothing)

        ' The debt in cents is billed to the fund, and the returned transaction ID is used to
        ' reload the Transaction object for the collections check.
        TransactionID = Resident.BillInternal(Nothing, _JuvenileDetentionFund, ImportLine.Debt, "Imported Debt", Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, False, 0, False, False, Nothing, 0)

        Dim TransList As New TransactionList()
        TransList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
        Dim Trans As Transaction = TransList(0)

        ' Only a trimmed Collection value ending in "(COLLECTIONS)", matched case-sensitively,
        ' triggers the debt transfer.
        If ImportLine.Collection.Trim().EndsWith("(COLLECTIONS)") Then
            Trans.DebtTransfer(Nothing, Trans, _JuvenileDetentionFund, "", modMisc.DateNow(), modMisc.DateNow(), "")
        End If
    End Function

    Private Function ParseJuvenileImportLine(ByVal Line As String) As ImportLine
        Dim ReturnMe As ImportLine = New ImportLine()
        ' Fields are taken by position from a plain comma split, so a line needs at least 41
        ' fields because Comment is read from index 40.
        Dim LineArray As String() = Line.Split(","c)

        ReturnMe.LastName = LineArray(ImportFormat.LastName)
        ReturnMe.FirstName = LineArray(ImportFormat.FirstName)
        ReturnMe.MiddleInitial = LineArray(ImportFormat.MiddleInitial)
        ReturnMe.Location1 = LineArray(ImportFormat.Location1)
        ReturnMe.Location2 = LineArray(ImportFormat.Location2)
        ReturnMe.ContactAddress = LineArray(ImportFormat.ContactAddress)
        ReturnMe.ContactName = LineArray(ImportFormat.ContactName)
        ' Debt is read in dollars and stored in cents, so 12.50 becomes 1250; a non-numeric value
        ' throws.
        ReturnMe.Debt = CLng(CDbl(LineArray(ImportFormat.Debt)) * 100)
        ReturnMe.ContactCityStateZip = LineArray(ImportFormat.ContactCityStateZip)
        ReturnMe.PossibleContactCityStateZip = LineArray(ImportFormat.PossibleContactCityStateZip)
        ReturnMe.PossibleContactCityStateZip2 = LineArray(ImportFormat.PossibleContactCityStateZip2)
        ReturnMe.ContactPhone = LineArray(ImportFormat.ContactPhone)
        ReturnMe.Comment = LineArray(ImportFormat.Comment)
        ReturnMe.Collection = LineArray(ImportFormat.Collection)

        Return ReturnMe
    End Function

    ''' <summary>
    ''' Opens and saves a site fund with a zero balance that receives every imported debt.
    ''' </summary>
    Private Sub CreateJuvenileDetentionFund()
        _JuvenileDetentionFund = _Residents.NewEntity()

        ' Establish default Site Fund
        _JuvenileDetentionFund.Name = "Juvenile Detention Fund"
        _JuvenileDetentionFund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        _JuvenileDetentionFund.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "Opening Juvenile Detention Fund", True, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, True)
        _JuvenileDetentionFund.DBUpdate(Nothing)
    End Sub
End Class
