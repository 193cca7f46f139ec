' Imports two comma-separated feeds into resident records. PRITANIXInmateInterface parses each
' line into an ImportLine and finds or creates the resident by its ID string. It then refreshes
' the personal, booking and location fields and opens, reopens or updates the account. It also
' keeps one restriction in step with the held-for agency and rewrites the primary contact's
' address. Its BeforeImport fills the agency list and restriction used by that step; while they
' are Nothing, the step is skipped. PRITANIXInmateRestrictions clears active assignments of four
' named restrictions in BeforeImport, then each line adds or updates one assignment for an
' existing resident.
Option Explicit On 

Imports System
Imports System.Collections
Imports System.DirectoryServices
Imports System.ServiceModel
Imports System.Web.Services.Protocols

Public Class PRITANIXInmateInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' When True, ParseImportLine reads the balance column and a newly created resident is opened
    ''' with that amount instead of zero.
    ''' </summary>
    Public _IsConversion As Boolean = False

#Region " First Import "

    'Inmate ID
    'First Name
    'Last Name
    'Middle Name
    'Suffix
    'Birth Date
    'Address 1
    'Address 2
    'City
    'State
    'Zip
    'Sex
    'Race
    'SSN
    'Current Location
    'Booking Number
    'Currently Held For
    'Fed ID Number
    'Expected Release Date
    'Booking Date
    'Held for Agency Date
    'Balance due

    Public Enum InmateLine
        ''' <summary>
        ''' Values are zero-based indexes into the comma-split line; LastName is column 2 and
        ''' MiddleName column 3, matching the column list above.
        ''' </summary>
        InmateID = 0
        FirstName = 1
        MiddleName = 3
        LastName = 2
        Suffix = 4
        Birthdate = 5
        Address1 = 6
        Address2 = 7
        City = 8
        State = 9
        Zip = 10
        Gender = 11
        Race = 12
        SSN = 13
        Location = 14
        BookingNumber = 15
        Agency = 16
        FedID = 17
        ExpectedReleaseDate = 18
        BookingDate = 19
        TransDate = 20
        ''' <summary>
        ''' Highest index used, so every line must split into at least 22 fields or indexing Data
        ''' throws.
        ''' </summary>
        Balance = 21
    End Enum


    Private Structure ImportLine
        Public InmateID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Birthdate As Date
        Public Address1 As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public Zip As String
        Public Gender As String
        Public Race As String
        Public SSN As String
        Public Location As String
        Public BookingNumber As String
        Public Agency As String
        Public FedID As String
        Public ExpectedReleaseDate As Date
        Public BookingDate As Date
        Public TransDate As Date
        Public Balance As Decimal
    End Structure

    ''' <summary>
    ''' Agency names from the comma-separated user option, split without trimming, so " B" and "B"
    ''' are different entries for Contains.
    ''' </summary>
    Private _Agencies As ArrayList

    ''' <summary>
    ''' Restriction found by the ATMFlagRestrictionID option; stays Nothing when no restriction has
    ''' that ID, which disables the assign and remove steps.
    ''' </summary>
    Private _FederalInmateRestriction As Restriction

    ''' <summary>
    ''' Upserts one resident from a feed line: lookup by ResidentIDString, field refresh, account
    ''' open or reopen, agency-driven restriction, then primary contact address.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim NewLine As ImportLine
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database

        Dim flel As New FinancialEntityList
        Dim cont As FinancialEntity
        Dim clcl As New ContactList
        Dim clst As Contact


        Dim OldNewLine As FinancialEntity
        Dim MergeFlag As Boolean = False

        ' Parsing happens before any lookup, so a malformed line throws here without touching the
        ' database.
        NewLine = ParseImportLine(Line, LineNumber)

        ' The first match wins; with no match a new Resident-group entity is built carrying the
        ' inmate ID, and its saving happens later through OpenEntity.
        flel.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, NewLine.InmateID)
        If flel.Count > 0 Then
            cont = flel(0)
        Else
            cont = flel.NewEntity
            cont.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            cont.ResidentIDString = NewLine.InmateID
        End If

        Dim Reopen As Boolean

        ' A booking number differing from the stored one marks a new booking, for example stored
        ' "100" and file "101" gives Reopen True.
        If NewLine.BookingNumber = cont.BookingID Then
            Reopen = False
        ElseIf NewLine.BookingNumber <> cont.BookingID Then
            Reopen = True
        End If

        ' The only case skipped is the same booking number on an inactive resident, so a closed
        ' booking is not revived by repeated lines for it.
        If Reopen Or ((Reopen = False) And (cont.IsActive = True)) Then
            cont.BookingID = NewLine.BookingNumber
            cont.FirstName = NewLine.FirstName
            cont.MiddleName = NewLine.MiddleName
            cont.LastName = NewLine.LastName
            cont.SurName = NewLine.Suffix
            cont.HeldForAgency = NewLine.Agency
            cont.BookInDate = NewLine.BookingDate
            cont.Birthday = NewLine.Birthdate

            cont.FederalID = NewLine.FedID

            ' Matching is case-insensitive on the whole value; any race text not listed here
            ' leaves the existing EthnicCode unchanged.
            If NewLine.Race.ToUpper = "WHITE" Then
                cont.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            ElseIf NewLine.Race.ToUpper = "BLACK" Then
                cont.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            ElseIf NewLine.Race.ToUpper = "HISPANIC" Then
                cont.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
            ElseIf (NewLine.Race.ToUpper = "AMERICAN INDIAN") Or (NewLine.Race.ToUpper = "ALASKAN NATIVE") Then
                cont.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            ElseIf NewLine.Race.ToUpper = "UNKNOWN" Then
                cont.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            ElseIf (NewLine.Race.ToUpper = "ASIAN") Or (NewLine.Race.ToUpper = "PACIFIC ISLANDER") Then
                cont.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
            End If
            cont.Gender = NewLine.Gender
            cont.SocialSecurityID = NewLine.SSN

            ' Splits on single spaces into up to four location levels, for example "B 2 14" sets
            ' Location1 "B", Location2 "2", Location3 "14"; parts past the fourth are dropped and
            ' double spaces yield empty parts.
            Dim Locations() As String = NewLine.Location.Split(" "c)
            If Locations.Length > 0 Then
                cont.Location1 = Locations(0)
            End If
            If Locations.Length > 1 Then
                cont.Location2 = Locations(1)
            End If
            If Locations.Length > 2 Then
                cont.Location3 = Locations(2)
            End If
            If Locations.Length > 3 Then
                cont.Location4 = Locations(3)
            End If

            ' Only a future release date is stored; a blank column leaves the default Date, which
            ' is earlier than Now, so the previous value is kept.
            If Now < NewLine.ExpectedReleaseDate Then
                cont.ScheduledReleaseDate = NewLine.ExpectedReleaseDate
            End If

            ' An inactive resident on a new booking is reopened; otherwise a new entity is opened
            ' with an opening transaction and an existing one is just saved.
            If (cont.IsActive = False) And (Reopen = True) And (MergeFlag = False) Then
                cont.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                If cont.IsNew Then
                    ' The balance is already multiplied by 100 in ParseImportLine, so it is passed
                    ' here in those scaled units.
                    If _IsConversion AndAlso IsNumeric(NewLine.Balance) Then
                        cont.OpenEntity(db, NewLine.Balance, Transaction.AddTypeEnum.Cash, "Imported on " & DateNow, Globals.GlobalSettings.UserOptions.AdmitKitEnabled, DateNow(), DateNow(), , , , Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    Else
                        cont.OpenEntity(db, 0, Transaction.AddTypeEnum.Cash, "Imported on " & DateNow, Globals.GlobalSettings.UserOptions.AdmitKitEnabled, DateNow(), DateNow(), , , , Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    End If
                Else
                    cont.DBUpdate()
                End If
            End If

            'PRITANIX Restrictions

            If _Agencies IsNot Nothing Then
                ' Contains needs an exact, case-sensitive match between HeldForAgency and an
                ' option entry.
                If _Agencies.Contains(cont.HeldForAgency) Then
                    If _FederalInmateRestriction IsNot Nothing Then
                        Dim flex As New RestrictionAssignmentList
                        Dim HasActive As Boolean = False
                        ' Scans the resident's active assignments so the restriction is added only
                        ' once, however many lines name the same resident.
                        flex.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, cont.EntityID)
                        For Each ExRa As RestrictionAssignment In flex
                            If ExRa.RestrictionID = _FederalInmateRestriction.RestrictionID Then
                                HasActive = True
                            End If
                        Next
                        If Not HasActive Then
                            Dim newra As New RestrictionAssignment
                            newra.RestrictionID = _FederalInmateRestriction.RestrictionID
                            newra.EntityID = cont.EntityID
                            newra.IsAutoRemove = False
                            newra.DBNew()
                        End If
                    End If
                Else
                    ' A resident whose agency is not listed loses any active assignment of the
                    ' restriction, so moving agencies removes it on the next import.
                    If _FederalInmateRestriction IsNot Nothing Then
                        Dim flar As New RestrictionAssignmentList
                        flar.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, cont.EntityID)
                        For Each Ra As RestrictionAssignment In flar
                            If Ra.RestrictionID = _FederalInmateRestriction.RestrictionID Then
                                Ra.RemoveAssignment()
                                Ra.DBUpdate()
                            End If
                        Next
                    End If
                End If
            End If
            ' Reuses the first primary contact if one exists; otherwise creates one, and both
            ' paths are saved by DBUpdate below.
            clcl.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, cont.EntityID, Contact.ContactType.Primary)
            If clcl.Count > 0 Then
                clst = clcl(0)
            Else
                clst = clcl.NewContact
            End If
            clst.HomeCity = NewLine.City
            ' Both address lines go into one street value separated by a newline, so an empty
            ' Address2 leaves a trailing line break.
            clst.HomeStreet = NewLine.Address1 & vbNewLine & NewLine.Address2
            clst.HomeState = NewLine.State
            clst.HomeZIP = NewLine.Zip
            clst.EntityID = cont.EntityID
            clst.Type = Contact.ContactType.Primary
            clst.DBUpdate()

            'Merge Resident Entities if flag is set
            If MergeFlag Then
                ' The entity with the earlier or equal book-in date calls MergeResidents with the
                ' other and is then set inactive and saved.
                If OldNewLine.BookInDate <= cont.BookInDate Then
                    OldNewLine.MergeResidents(cont, DateNow(), DateNow(), "")
                    OldNewLine.IsActive = False
                    OldNewLine.DBUpdate()
                Else
                    cont.MergeResidents(OldNewLine, DateNow(), DateNow(), "")
                    cont.IsActive = False
                    cont.DBUpdate()
                End If
            End If

        End If

    End Function
    ''' <summary>
    ''' Splits on plain commas with no quote handling, so a comma inside a field shifts every later
    ''' column.
    ''' </summary>
    Private Function ParseImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Data() As String = Line.Split(","c)

        Dim NewLine As ImportLine

        NewLine.Address1 = Data(InmateLine.Address1)
        NewLine.Address2 = Data(InmateLine.Address2)
        NewLine.Agency = Data(InmateLine.Agency)
        ' A blank birth date leaves the default Date; a non-blank one must be exactly eight
        ' yyyyMMdd digits because the whole field is parsed.
        If Data(InmateLine.Birthdate).ToString.Trim.Length > 0 Then
            NewLine.Birthdate = Date.ParseExact(Data(InmateLine.Birthdate), "yyyyMMdd", New System.Globalization.CultureInfo("en-US"))
        End If
        ' Booking date is required: it is parsed with no blank check, and only its first eight
        ' characters are read, so any trailing time part is ignored.
        NewLine.BookingDate = Date.ParseExact(Data(InmateLine.BookingDate).Substring(0, 8), "yyyyMMdd", New System.Globalization.CultureInfo("en-US"))
        NewLine.BookingNumber = Data(InmateLine.BookingNumber)
        NewLine.City = Data(InmateLine.City)
        If Data(InmateLine.ExpectedReleaseDate).ToString.Trim.Length > 0 Then
            NewLine.ExpectedReleaseDate = Date.ParseExact(Data(InmateLine.ExpectedReleaseDate).Substring(0, 8), "yyyyMMdd", New System.Globalization.CultureInfo("en-US"))
        End If
        NewLine.FedID = Data(InmateLine.FedID)
        NewLine.FirstName = Data(InmateLine.FirstName)
        ' Keeps only the first character of the gender text; an empty gender field throws here.
        NewLine.Gender = Data(InmateLine.Gender).Substring(0, 1)
        NewLine.InmateID = Data(InmateLine.InmateID)
        NewLine.LastName = Data(InmateLine.LastName)
        NewLine.Location = Data(InmateLine.Location)
        NewLine.MiddleName = Data(InmateLine.MiddleName)
        NewLine.Race = Data(InmateLine.Race)
        NewLine.SSN = Data(InmateLine.SSN)
        NewLine.State = Data(InmateLine.State)
        NewLine.Suffix = Data(InmateLine.Suffix)
        If Data(InmateLine.TransDate).ToString.Trim.Length > 0 Then
            NewLine.TransDate = Date.ParseExact(Data(InmateLine.TransDate).Substring(0, 8), "yyyyMMdd", New System.Globalization.CultureInfo("en-US"))
        End If

        NewLine.Zip = Data(InmateLine.Zip)

        If _IsConversion Then
            ' CDec throws on non-numeric text; the value is then scaled by 100, so 12.34 becomes
            ' 1234.
            NewLine.Balance = CDec(Data(InmateLine.Balance))
            If IsNumeric(NewLine.Balance) Then
                NewLine.Balance *= 100
            End If
        End If
        Return NewLine
    End Function

    Protected Overrides Function AfterImport() As String

    End Function

    ''' <summary>
    ''' Runs before the lines are processed and loads the agency list and restriction that
    ''' ProcessImportLine depends on.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Agencies = New ArrayList(Globals.GlobalSettings.UserOptions.PRITANIXFederalInmateAgencies.Split(","c))
        Dim NewRestx As New RestrictionList
        NewRestx.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.ATMFlagRestrictionID)
        If NewRestx.Count > 0 Then
            _FederalInmateRestriction = NewRestx(0)
        End If
    End Function
#End Region

End Class

''' <summary>
''' Reads restriction feed lines and attaches each named restriction to an existing resident as an
''' assignment.
''' </summary>
Public Class PRITANIXInmateRestrictions
    Inherits TFFileFromString

#Region " PRITANIX Restrictions "

    'InmateId
    'Restriction
    'Reason
    'Begin Date
    'End Date
    'Authorized By
    'Comments

    Public Enum InmateRestriction
        InmateID = 0
        RestrictionName = 1
        RestrictionReason = 2
        ''' <summary>
        ''' Column 3 is never read; begin date is column 4.
        ''' </summary>
        BeginDate = 4
        EndDate = 5
        AuthorizedBy = 6
        Comments = 7
    End Enum


    Private Structure ImportLine
        Public InmateID As String
        Public RestrictionName As String
        Public BeginDate As Date
        Public EndDate As Date
        Public AuthorizedBy As String
        Public Comments As String

    End Structure


    ''' <summary>
    ''' Looks up the restriction by name, then the resident by ID, then reuses or creates the active
    ''' assignment and saves it.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim RestrictionLine As ImportLine

        RestrictionLine = ParseImportLine(Line, LineNumber)

        Dim Residents As New FinancialEntityList
        Dim Resident As FinancialEntity
        Dim flre As New RestrictionList
        Dim restrict As Restriction
        Dim flra As New RestrictionAssignmentList
        Dim restraint As RestrictionAssignment

        RestrictionLine = ParseImportLine(Line, LineNumber)

        flre.dbfind(RestrictionList.DBFindEnum.ByName, RestrictionLine.RestrictionName)
        If flre.Count > 0 Then
            restrict = flre(0)
            ' A line for an unknown resident is skipped without error, unlike an unknown
            ' restriction name, which throws below.
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, RestrictionLine.InmateID)
            If Residents.Count > 0 Then
                Dim AddRestraint As Boolean = False
                Resident = Residents(0)
                flra.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, Resident.EntityID)
                For Each restraint In flra
                    If restraint.RestrictionID = restrict.RestrictionID Then
                        ' An active assignment of the same restriction with the same assigned date
                        ' is reused; a blank begin date becomes the current time, which will
                        ' seldom equal a stored date, so such lines usually add a new assignment.
                        If restraint.DateAssigned = RestrictionLine.BeginDate Then
                            AddRestraint = True
                            Exit For
                        End If
                    End If
                Next
                If AddRestraint = False Then
                    restraint = flra.NewRestrictionAssignment
                    restraint.RestrictionID = restrict.RestrictionID
                End If
                restraint.EntityID = Resident.EntityID
                restraint.DateAssigned = RestrictionLine.BeginDate
                ' A blank end date leaves the default Date, which is earlier than Now, so only a
                ' future end date sets DateRemove and auto-removal.
                If (RestrictionLine.EndDate.ToString.Length > 0) Then
                    If (Now < RestrictionLine.EndDate) Then
                        restraint.DateRemove = RestrictionLine.EndDate
                        restraint.IsAutoRemove = True
                    End If
                End If
                restraint.UserID = Globals.GlobalSettings.CurrentUser.UserID
                ' Builds "Authorized By: X; comments" from whichever parts are present; when both
                ' are blank a reused assignment keeps its old comment.
                If (RestrictionLine.AuthorizedBy.Trim.Length > 0) And (RestrictionLine.Comments.Trim.Length > 0) Then
                    restraint.Comment = "Authorized By: " & RestrictionLine.AuthorizedBy & "; " & RestrictionLine.Comments
                ElseIf RestrictionLine.AuthorizedBy.Trim.Length > 0 Then
                    restraint.Comment = "Authorized By: " & RestrictionLine.AuthorizedBy
                ElseIf RestrictionLine.Comments.Trim.Length > 0 Then
                    restraint.Comment = RestrictionLine.Comments
                End If
                ' New assignments are inserted and reused ones updated, so rerunning the same file
                ' updates rather than duplicates.
                If restraint.IsNew Then
                    restraint.DBNew()
                Else
                    restraint.DBUpdate()
                End If
            End If
        Else
            Throw New Exception("Restriction " & RestrictionLine.RestrictionName & " not found!")
        End If
    End Function

    Private Function ParseImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ' Plain comma split; a line needs at least eight fields because Comments is index 7.
        Dim Data() As String = Line.Split(","c)

        Dim NewLine As ImportLine

        NewLine.AuthorizedBy = Data(InmateRestriction.AuthorizedBy)
        If Data(InmateRestriction.BeginDate).Length > 0 Then
            NewLine.BeginDate = Date.ParseExact(Data(InmateRestriction.BeginDate).Substring(0, 8), "yyyyMMdd", New System.Globalization.CultureInfo("en-US"))
        Else
            NewLine.BeginDate = Now
        End If

        ' The reason is prefixed to the comments with " : ", so reason "Medical" and comment
        ' "Insulin" give "Medical : Insulin".
        If (Data(InmateRestriction.RestrictionReason) IsNot Nothing) And (Data(InmateRestriction.RestrictionReason).Length > 0) Then
            If Data(InmateRestriction.Comments).Length > 0 Then
                NewLine.Comments = Data(InmateRestriction.RestrictionReason) & " : " & Data(InmateRestriction.Comments)
            Else
                NewLine.Comments = Data(InmateRestriction.RestrictionReason)
            End If
        Else
            NewLine.Comments = Data(InmateRestriction.Comments)
        End If
        If Data(InmateRestriction.EndDate).Length > 0 Then
            NewLine.EndDate = Date.ParseExact(Data(InmateRestriction.EndDate).Substring(0, 8), "yyyyMMdd", New System.Globalization.CultureInfo("en-US"))
        End If
        NewLine.InmateID = Data(InmateRestriction.InmateID)
        NewLine.RestrictionName = Data(InmateRestriction.RestrictionName)

        Return NewLine
    End Function

    Protected Overrides Function AfterImport() As String

    End Function

    ''' <summary>
    ''' Before any line is read, active assignments of the four restrictions gathered by the name
    ''' lookups are removed, so the file rebuilds them from scratch.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        Dim NewReslist As New RestrictionList
        NewReslist.dbfind(True, RestrictionList.DBFindEnum.ByName, "ELECTRONICS")
        NewReslist.dbfind(False, RestrictionList.DBFindEnum.ByName, "DIABETIC")
        NewReslist.dbfind(False, RestrictionList.DBFindEnum.ByName, "COMMISSARY")
        NewReslist.dbfind(False, RestrictionList.DBFindEnum.ByName, "HYPERTENSION")
        For Each newres As Restriction In NewReslist
            Dim flra As New RestrictionAssignmentList
            flra.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, newres.RestrictionID)
            ' Keeps working on the first item of the list until its count falls to zero.
            While flra.Count > 0
                flra(0).RemoveAssignment()
                flra(0).DBUpdate()
            End While
            flra.DBUpdate()
        Next
    End Function
#End Region


End Class
