''' <summary>
''' Imports bond agencies from a semicolon-separated file as site funds flagged as bond funds, each
''' with a primary business contact. ParseBondAgencyLine splits and trims a line, and
''' ProcessImportLine looks up a site fund by agency name. A match has its name, bond and active
''' flags saved, and its existing primary contact's business phone and address updated. No match
''' creates a new fund and contact. AfterImport only raises ImportComplete, and no counts are kept.
''' </summary>
Public Class BluhorseAgencyImport : Inherits TFFileFromString

    Public Enum LockdownAgencyFormat
        ''' <summary>
        ''' Member values are zero-based field positions, so a line needs at least eight parts, with
        ''' IsActive last.
        ''' </summary>
        AgencyName
        PayTo
        StreetAddress
        City
        State
        Zip
        PhoneNumber
        IsActive
    End Enum

    Public Event ImportComplete()

    Private Structure BondImportLine
        Public AgencyName As String
        Public PayTo As String
        Public StreetAddress As String
        Public City As String
        Public State As String
        Public Zip As String
        Public PhoneNumber As String
        Public IsActive As Boolean
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim ThisBondItem As BondImportLine
        Dim HoldMessage As String = ""
        Dim HoldAccountCode As Integer = 0

        ThisBondItem = ParseBondAgencyLine(Line, LineNumber)

        Dim NewFund As FinancialEntity
        Dim NewFundContact As Contact

        Dim ExistingFundList As New FinancialEntityList
        Dim ExistingFundContactList As New ContactList
        ' Made up front but used only when the fund is new; an existing fund uses its stored
        ' contact.
        NewFundContact = ExistingFundContactList.NewContact()

        ' Matches by agency name within the SiteFund group; when several funds match, only the
        ' first is updated.
        ExistingFundList.DBFind(True, FinancialEntityList.DBFindEnum.NameAll, ThisBondItem.AgencyName, FinancialEntity.EntityGroupEnum.SiteFund, 0)


        If ExistingFundList.Count > 0 Then
            '' update entity
            NewFund = ExistingFundList.Item(0)
            ' PayTo is set only on creation, so an existing fund keeps its payee, and an existing
            ' fund without a primary contact gets none here.
            NewFund.Name = ThisBondItem.AgencyName
            NewFund.IsBondFund = True
            NewFund.IsActive = ThisBondItem.IsActive
            NewFund.DBUpdate(Nothing)

            '' update contact for entity
            ExistingFundContactList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, NewFund.EntityID, Contact.ContactType.Primary)
            If ExistingFundContactList.Count > 0 Then
                NewFundContact = ExistingFundContactList.Item(0)
                NewFundContact.BusinessPhone = ThisBondItem.PhoneNumber
                NewFundContact.BusinessStreet = ThisBondItem.StreetAddress
                NewFundContact.BusinessState = ThisBondItem.State
                NewFundContact.BusinessZIP = ThisBondItem.Zip
                NewFundContact.BusinessCity = ThisBondItem.City
                NewFundContact.DBUpdate(Nothing)
            End If


        Else
            '' create new fund entity and contact
            NewFund = ExistingFundList.NewEntity

            NewFund.Name = ThisBondItem.AgencyName
            NewFund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
            NewFund.ResidentSubGroup = FinancialEntity.ResidentSubGroups.None
            NewFund.CheckPayTo = ThisBondItem.PayTo
            NewFund.IsBondFund = True
            NewFund.IsActive = ThisBondItem.IsActive
            ' New funds also get no resident subgroup and individual bond sweep checks.
            NewFund.IndividualBondSweepChecks = True
            NewFund.DBNew(Nothing)


            ' The contact is linked only after DBNew has saved the fund.
            NewFundContact.EntityID = NewFund.EntityID
            NewFundContact.Type = Contact.ContactType.Primary
            NewFundContact.BusinessPhone = ThisBondItem.PhoneNumber
            NewFundContact.BusinessStreet = ThisBondItem.StreetAddress
            NewFundContact.BusinessState = ThisBondItem.State
            NewFundContact.BusinessZIP = ThisBondItem.Zip
            NewFundContact.BusinessCity = ThisBondItem.City
            NewFundContact.DBNew(Nothing)
        End If


    End Function

    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()

    End Function

    Private Function ParseBondAgencyLine(ByVal Line As String, ByVal LineNumber As Integer) As BondImportLine

        Dim Parts() As String
        Dim ThisLine As BondImportLine
        ' A plain split with no quote handling, so a semicolon inside a value shifts every later
        ' field.
        Parts = Line.Split(";")

        ThisLine.AgencyName = Parts(LockdownAgencyFormat.AgencyName).Trim
        ThisLine.City = Parts(LockdownAgencyFormat.City).Trim
        ' Accepts True or False in any case, or a number with 0 meaning False; other text throws,
        ' and the line is not imported.
        ThisLine.IsActive = CType(Parts(LockdownAgencyFormat.IsActive).Trim, Boolean)
        ThisLine.PayTo = Parts(LockdownAgencyFormat.PayTo).Trim
        ' Dashes and parentheses are removed but spaces are kept, so (12) 3-4 becomes 12 34.
        ThisLine.PhoneNumber = Parts(LockdownAgencyFormat.PhoneNumber).Trim.Replace("-", "").Replace("(", "").Replace(")", "")
        ThisLine.State = Parts(LockdownAgencyFormat.State).Trim
        ThisLine.StreetAddress = Parts(LockdownAgencyFormat.StreetAddress).Trim
        ThisLine.Zip = Parts(LockdownAgencyFormat.Zip).Trim

        Return ThisLine

    End Function

End Class
