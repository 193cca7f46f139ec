Imports System.Xml

''' <summary>
''' Bonds from a Spillman 6.2+ XML reply, in the row form of its inmate replies
''' (SpillmanWS62plus reads JailInmateTable rows): one JailBondTable row per bond, with the children
''' InmateNameNumber (the resident's ID), ArrestNumber, CaseNumber, BondAmount (dollars), BondStatus
''' (0 open, 1 closed), Comment and Bondsman (the bond agency's name). An open row with no bond of
''' that arrest number on the resident creates one, billed to the agency; a closed row cancels the
''' resident's open bond of that arrest number.
''' </summary>
Public Class SpillmanWS62PlusBondingInterface

    ''' <summary>
    ''' How a new bond's agency is found, as SpillmanWS62PlusBondingImportMethod stores it: by the
    ''' row's Bondsman name, or always the default bond agency of the Spillman 6.2+ settings.
    ''' </summary>
    Public Enum BondAgencyImportMethod
        Bondsman_Name = 0
        Default_Bond_Agency = 1
    End Enum

    ''' <summary>
    ''' With CancelMissingBonds, the open bonds of the residents named in the reply whose arrest
    ''' numbers the reply no longer lists are cancelled too.
    ''' </summary>
    Public Sub ImportBonds(ByVal CancelMissingBonds As Boolean, ByVal BondXML As String)
        Dim doc As New XmlDocument
        doc.LoadXml(BondXML)

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim Agencies As New FinancialEntityList
        Agencies.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        Dim Bonds As New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsByEntityIDList, Residents.BuildEntityIDListString)
        Bonds.LoadDetailList()

        Dim Listed As New Dictionary(Of Long, List(Of String))
        For Each Row As XmlNode In doc.GetElementsByTagName("JailBondTable")
            Dim Field As Func(Of String, String) = Function(Name) If(Row.Item(Name) Is Nothing, "", Row.Item(Name).InnerText.Trim)
            Dim Resident As FinancialEntity = Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Field("InmateNameNumber"))
            If Resident Is Nothing Then Continue For
            If Not Listed.ContainsKey(Resident.EntityID) Then Listed.Add(Resident.EntityID, New List(Of String))
            Listed(Resident.EntityID).Add(Field("ArrestNumber"))

            Dim Existing As Transaction = FindOpenBond(Bonds, Resident, Field("ArrestNumber"))
            If Field("BondStatus") = "1" Then
                If Existing IsNot Nothing Then Transaction.CancelBond(Existing, Existing.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow(), DateNow())
            ElseIf Existing Is Nothing Then
                Dim Agency As FinancialEntity
                If GlobalSettings.UserOptions.SpillmanWS62PlusBondingImportMethod = BondAgencyImportMethod.Default_Bond_Agency Then
                    Agency = Agencies.Find(GlobalSettings.UserOptions.SpillmanWS62PlusBondingDefaultBondAgency)
                Else
                    Agency = Agencies.Find(FinancialEntityList.FindEnum.ByName, Field("Bondsman"))
                End If
                If Agency Is Nothing Then Throw New Exception("Bond agency '" & Field("Bondsman") & "' not found for bond " & Field("ArrestNumber") & ".")
                Resident.CreateBond(Nothing, Agency, CLng(CDec(Field("BondAmount")) * 100), Transaction.BondTypes.Cash, Field("Comment"), Field("CaseNumber"), "", "",
                                    Field("ArrestNumber"), "", True, True, True, "", Date.MinValue, "", 0, DateNow(), DateNow(), "", 0, 0, False, Date.MinValue)
            End If
        Next

        If CancelMissingBonds Then
            For Each Bond As Transaction In Bonds
                If Listed.ContainsKey(Bond.PrimaryEntityID) AndAlso Bond.Detail IsNot Nothing AndAlso
                   Bond.Detail.BondStatus = TransactionDetail.BondStatuses.Unpaid AndAlso Not Listed(Bond.PrimaryEntityID).Contains(Bond.Detail.ArrestNumber) Then
                    Transaction.CancelBond(Bond, Bond.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow(), DateNow())
                End If
            Next
        End If
    End Sub

    Private Function FindOpenBond(ByVal Bonds As TransactionList, ByVal Resident As FinancialEntity, ByVal ArrestNumber As String) As Transaction
        For Each Bond As Transaction In Bonds
            If Bond.PrimaryEntityID = Resident.EntityID AndAlso Bond.Detail IsNot Nothing AndAlso Bond.Detail.ArrestNumber = ArrestNumber AndAlso
               Bond.Detail.BondStatus = TransactionDetail.BondStatuses.Unpaid Then Return Bond
        Next
        Return Nothing
    End Function

End Class
