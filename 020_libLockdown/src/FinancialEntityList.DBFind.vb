' Builds and runs the entity searches behind FinancialEntityList, the collection of
' FinancialEntity rows kept in the shared data set _ds. DBFind first resets the select criteria
' held on GlobalSettings.Database and optionally adds user and resident restriction criteria. The
' chosen find type then queues column tests, raw SQL subquery conditions (the Passthrough
' entries), OR groups and sort keys. DBSelectQuery runs everything through the Entities table
' adapter. The meaning of Value1 to Value4 changes from case to case, and BuildNumericIDList
' rewrites comma-separated ID lists into a parenthesised list of whole numbers for the IN
' conditions. DBFindATMResidents, in the other part of this class, calls into DBFind for its
' flagged-resident lookup.
Imports clDatabase
Imports System.Data.SqlClient

Partial Public Class FinancialEntityList
    Inherits TableCollectionBase(Of FinancialEntity)

#Region " Public Methods "

    ''' <summary>
    ''' Each Case reads the four loosely typed values in its own way: Value1 may be a name, a group
    ''' number, an ID list or a date, and Value2 may be a group, a date or a sort order. The rows go
    ''' into _ds through the Entities adapter, so the collection's items are whatever DBSelectQuery
    ''' loads. Every query call passes ClearRecords through except the one in NeedsSettlement. A
    ''' caller can therefore gather several finds into one list by passing True on the first call
    ''' and False on the later ones.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, _
        ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, _
        ByVal Value4 As Object, _
        ByVal bAddUserRestriction As Boolean, _
        ByVal Restrictions As RestrictionList, ByVal Rules As RestrictionRuleList, _
        ByVal RestrictionLogicalOperator As SearchParameterGroup.LogicalOperationEnum) As Object

        'this is the default action.
        Dim myDB As Database = GlobalSettings.Database
        ' Every Case reads through this same Entities adapter. Only the criteria differ from case
        ' to case, including the cases whose conditions reach into Accounts, Transactions,
        ' InvoiceDetails or Users.
        Dim myAdapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Entities.DataAdapter

        ' When ClearRecords is False the collection keeps its current items, and the query below
        ' is still run with False.
        If ClearRecords Then Clear()
        ' _iCurrentRow goes back to 0 on every find, whether or not the list was cleared, so any
        ' cursor kept over the collection starts again at the first item.
        _iCurrentRow = 0
        ' The criteria live on the shared GlobalSettings.Database object, not on this list, so
        ' they must be reset before anything is added. Without this, tests left over from an
        ' earlier search on the same object, such as the ATM resident search, would also narrow
        ' this one.
        myDB.ResetSelectCriteria()
        ' The user restriction is queued before the Case criteria, so it applies on top of
        ' whatever the chosen find type adds.
        If bAddUserRestriction Then AddUserRestriction(myDB)
        ' Resident restriction criteria need both lists. If either Restrictions or Rules is
        ' Nothing, RestrictionLogicalOperator is ignored and no restriction criteria are added.
        If Not Restrictions Is Nothing AndAlso Not Rules Is Nothing Then
            AddResidentRestrictionParameters(Restrictions, Rules, RestrictionLogicalOperator)
        End If
        ' A Type with no matching Case queues nothing and runs no query. The list then stays as
        ' the optional Clear left it. In the cases below, a NoTest entry only adds a sort key (its
        ' value is ignored), and a Passthrough entry carries a whole SQL condition in its field
        ' argument.
        Select Case Type
            ' The group filter is added only for a positive number. A Value1 of "3" limits the
            ' find to group 3, while Nothing, "abc" or 0 leave every group in. The EntityID > 0
            ' test goes through the DBSelectQuery overload that takes one field, value and test
            ' directly.
            Case DBFindEnum.All
                ' A group passed in Value1 (customers, inventories, residents …) narrows the find to it.
                If IsNumeric(Value1) AndAlso CInt(Value1) > 0 Then myDB.AddSelectParameter("EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, _
                myAdapter, "EntityID", 0, SearchParameter.ParamTestEnum.GreaterThan)

            ' Same optional group filter as All, plus IsActive = 1. Here EntityID > 0 is queued
            ' with the other tests rather than passed to DBSelectQuery.
            Case DBFindEnum.AllActive
                If IsNumeric(Value1) AndAlso CInt(Value1) > 0 Then myDB.AddSelectParameter("EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            ' Value1 is the group, and inactive entities are returned as well as active ones. For
            ' site funds the debit agencies are left out, and for residents the not-housed
            ' subgroup is left out. Other groups get no subgroup test. ToString("D") sends the
            ' not-housed enum as its decimal number in text.
            Case DBFindEnum.EntityGroup
                myDB.AddSelectParameter("EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If Value1 = FinancialEntity.EntityGroupEnum.SiteFund Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                ' Value1 is converted with CType here but compared late-bound just above. A Value1
                ' that cannot become an Integer throws at this line, after the EntityGroup test is
                ' already queued.
                If CType(Value1, Integer) = FinancialEntity.EntityGroupEnum.Resident Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            ' Value1 goes to the InList test unchanged, so it must already be in the form the
            ' database layer expects for a list. EntityIDList, by contrast, rewrites its list
            ' through BuildNumericIDList.
            Case DBFindEnum.MultipleEntityIDs
                myDB.AddSelectParameter("EntityID", Value1, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            ' Returns site funds that are neither debit agencies nor marked as bond funds.
            ' BondFunds below is the same query with IsBondFund = "1", so the two finds split the
            ' non-debit-agency funds on that flag.
            Case DBFindEnum.SiteFunds
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.SiteFund, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsBondFund", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.BondFunds
                ' Bond agencies are site funds that are not debit agencies (ordinary funds are None).
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.SiteFund, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' The debit-agency exclusion is the same test SiteFunds uses. Only the IsBondFund
                ' value on the next line separates the two finds.
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsBondFund", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.EntityID
                'search for the exact entityid
                myDB.DBSelectQuery(ClearRecords, _ds, _
                 myAdapter, "EntityID", Value1, SearchParameter.ParamTestEnum.Equal)

            ' Matches Name exactly across every group. SiteFundName, VendorName and CustomerName
            ' below add a group test, so the same name held by an entity of another group is not
            ' returned by them.
            Case DBFindEnum.EntityName
                myDB.DBSelectQuery(ClearRecords, _ds, _
                 myAdapter, "Name", Value1, SearchParameter.ParamTestEnum.Equal)

            ' Exact Name match limited to site funds. Unlike SiteFunds, this find keeps debit
            ' agencies and bond funds in.
            Case DBFindEnum.SiteFundName
                myDB.AddSelectParameter("Name", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.SiteFund, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.VendorName
                myDB.AddSelectParameter("Name", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Vendor, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.CustomerName
                myDB.AddSelectParameter("Name", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.CustomerSite, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            ' Value1.ToString means Value1 must not be Nothing. A number is sent as its text and
            ' compared exactly with SSNString.
            Case DBFindEnum.ResidentIDString
                myDB.DBSelectQuery(ClearRecords, _ds, _
                 myAdapter, "SSNString", Value1.ToString, SearchParameter.ParamTestEnum.Equal)

            ' The column searched follows the PhoneLatticeIDType option. BookingID, DOCNumber,
            ' FederalID and PhoneOrderID map to columns of the same name, ResidentIDString maps to
            ' SSNString, and SocialSecurityID maps to SSN. The same table is repeated under
            ' ByResidentWristbandID, so a new ID type must be added to both.
            Case DBFindEnum.ByPhoneInterfaceResidentID
                'Get the field name to search on
                Dim strFieldName As String = ""

                Select Case GlobalSettings.UserOptions.PhoneLatticeIDType
                  Case FinancialEntity.ResidentIDTypes.BookingID
                    strFieldName = "BookingID"
                  Case FinancialEntity.ResidentIDTypes.DOCNumber
                    strFieldName = "DOCNumber"
                  Case FinancialEntity.ResidentIDTypes.FederalID
                    strFieldName = "FederalID"
                  Case FinancialEntity.ResidentIDTypes.PhoneOrderID
                    strFieldName = "PhoneOrderID"
                  Case FinancialEntity.ResidentIDTypes.ResidentIDString
                    strFieldName = "SSNString"
                  Case FinancialEntity.ResidentIDTypes.SocialSecurityID
                    strFieldName = "SSN"
                End Select

                myDB.DBSelectQuery(ClearRecords, _ds, _
                myAdapter, strFieldName, Value1.ToString, SearchParameter.ParamTestEnum.Equal)

            ' Uses the same mapping as ByPhoneInterfaceResidentID but reads
            ' ResidentWristbandIDType. Phone and wristband lookups can therefore search different
            ' columns for the same Value1.
            Case DBFindEnum.ByResidentWristbandID
                'Get the field name to search on
                Dim strFieldName As String = ""

                Select Case GlobalSettings.UserOptions.ResidentWristbandIDType
                  Case FinancialEntity.ResidentIDTypes.BookingID
                    strFieldName = "BookingID"
                  Case FinancialEntity.ResidentIDTypes.DOCNumber
                    strFieldName = "DOCNumber"
                  Case FinancialEntity.ResidentIDTypes.FederalID
                    strFieldName = "FederalID"
                  Case FinancialEntity.ResidentIDTypes.PhoneOrderID
                    strFieldName = "PhoneOrderID"
                  Case FinancialEntity.ResidentIDTypes.ResidentIDString
                    strFieldName = "SSNString"
                  Case FinancialEntity.ResidentIDTypes.SocialSecurityID
                    strFieldName = "SSN"
                End Select

                myDB.DBSelectQuery(ClearRecords, _ds, _
                  myAdapter, strFieldName, Value1.ToString, _
                  SearchParameter.ParamTestEnum.Equal)

          ' Searches the SSN column, the one the two ID-type tables above pick for the
          ' SocialSecurityID type. Value1 is sent as text.
          Case DBFindEnum.ResidentIDNumericPortion
            myDB.DBSelectQuery(ClearRecords, _ds, _
                               myAdapter, "SSN", Value1.ToString, SearchParameter.ParamTestEnum.Equal)

          ' Value1 goes to the PhoneOrderID test as given, without the ToString conversion the
          ' other ID lookups apply.
          Case DBFindEnum.ByPhoneOrderID
            myDB.DBSelectQuery(ClearRecords, _ds, _
                               myAdapter, "PhoneOrderID", Value1, SearchParameter.ParamTestEnum.Equal)

            ' Value1 goes to the LIKE test as given, with no "%" added, so the caller controls the
            ' wildcards. For example, "12%" finds every SSN starting with 12. Not-housed residents
            ' are left out.
            Case DBFindEnum.SSNAdvanced
                myDB.AddSelectParameter("SSN", Value1, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Searches the SocialSecurityID column, which is a different column from the SSN
            ' column used by ResidentIDNumericPortion.
            Case DBFindEnum.SocialSecurityID
                myDB.AddSelectParameter("SocialSecurityID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.ByDriversLicense
                myDB.AddSelectParameter("DriversLicense", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.BookingID
                'search for the exact booking id
                myDB.DBSelectQuery(ClearRecords, _ds, _
                 myAdapter, "BookingID", Value1, SearchParameter.ParamTestEnum.Equal)

            ' Value1 goes to the LIKE test unchanged, so the caller supplies any wildcard. With
            ' none, it behaves like the exact BookingID find.
            Case DBFindEnum.BookingIDAdvanced
                myDB.DBSelectQuery(ClearRecords, _ds, _
                myAdapter, "BookingID", Value1, SearchParameter.ParamTestEnum.LikeString)

            Case DBFindEnum.MaxSSNResident
                ' The subquery finds the largest SSN among residents of subgroup 0. The outer
                ' query has no group test, so every entity whose SSN equals that value is
                ' returned.
                myDB.AddSelectParameter(" SSN IN (SELECT MAX(SSN) FROM Entities WHERE EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident & " and EntitySubGroup = " & 0 & " ) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            ' In the LastName family, ActiveOnly adds IsActive = 1, InactiveOnly adds IsActive = 0
            ' and All has no IsActive test. Every member is limited to residents outside the
            ' not-housed subgroup. The exact-match members compare LastName with Value1 as given,
            ' with no trimming, so stray spaces make the match fail.
            Case DBFindEnum.LastNameActiveOnly
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)

                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.LastNameAll
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' The last-name test is handed to DBSelectQuery directly instead of being queued,
                ' and it sits with the two queued group tests.
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "LastName", Value1, SearchParameter.ParamTestEnum.Equal) 'get this table defined


            Case DBFindEnum.LastNameInactiveOnly
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Value1 is trimmed and "%" is appended, so "  Smi " becomes "Smi%", a starts-with
            ' match. Value1 must be text. Nothing would fail at Trim before any query runs.
            Case DBFindEnum.LastNameActiveOnlyLike
                Dim strLastName As String = Value1
                strLastName = strLastName.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", strLastName, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' The Like members without Merge in their name require MergeEntityID = 0, which
                ' keeps rows marked with a merge target out of the results.
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.ResidentIDList
                ' Value1 goes to the InList test unchanged. It must already be a list in the form
                ' the database layer expects, since it is not passed through BuildNumericIDList.
                myDB.AddSelectParameter("SSNString", Value1, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Same starts-with pattern as LastNameActiveOnlyLike but with no IsActive test. The
            ' name test is passed to DBSelectQuery directly.
            Case DBFindEnum.LastNameAllLike
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "LastName", strName2, SearchParameter.ParamTestEnum.LikeString) 'get this table defined

            Case DBFindEnum.LastNameInactiveOnlyLike
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", strName2, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' The Merge members build the same starts-with pattern as their Like counterparts but
            ' leave out the MergeEntityID = 0 test. Rows with a non-zero MergeEntityID are
            ' therefore returned too.
            Case DBFindEnum.LastNameActiveOnlyLikeMerge
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", strName2, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' All-scope version of the Merge search. It has no IsActive test and no MergeEntityID
            ' test, and the name pattern goes to DBSelectQuery directly.
            Case DBFindEnum.LastNameAllLikeMerge
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "LastName", strName2, SearchParameter.ParamTestEnum.LikeString) 'get this table defined

            Case DBFindEnum.LastNameInactiveOnlyLikeMerge
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", strName2, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' The Fuzzy members compare the stored SoundexLastName column for equality with
            ' SoundEx(Value1). A match therefore needs the stored code and SoundEx to produce
            ' codes in the same form.
            Case DBFindEnum.LastNameActiveOnlyFuzzy
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' SoundEx receives Value1 untrimmed, unlike the Like members, which trim before
                ' adding "%".
                myDB.AddSelectParameter("SoundexLastName", SoundEx(Value1), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.LastNameInactiveOnlyFuzzy
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexLastName", SoundEx(Value1), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Trailing "0" characters are trimmed from the code and "%" is appended. A code such
            ' as S500 becomes S5% and matches any stored code starting with S5, which is wider
            ' than the exact Fuzzy match. A code with no trailing zeros just gets "%" appended.
            Case DBFindEnum.LastNameActiveOnlyLikeFuzzy
                Dim strlastSoundEx As String = SoundEx(Value1)
                Dim strlastSoundExTrim As String = strlastSoundEx.TrimEnd(New Char() {"0"c})
                strlastSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexLastName", strlastSoundExTrim, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' The select that runs matches LastName by the trimmed Value1 with "%" and keeps
            ' MergeEntityID = 0, the same test as LastNameAllLike.
            Case DBFindEnum.LastNameAllLikeFuzzy
                Dim strlastSoundEx As String = SoundEx(Value1)
                Dim strlastSoundExTrim As String = strlastSoundEx.TrimEnd(New Char() {"0"c})
                strlastSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "LastName", strName2, SearchParameter.ParamTestEnum.LikeString) 'get this table defined

            ' Inactive counterpart of LastNameActiveOnlyLikeFuzzy. It uses the same zero-trimmed
            ' soundex prefix and the same MergeEntityID = 0 test.
            Case DBFindEnum.LastNameInactiveOnlyLikeFuzzy
                Dim strlastSoundEx As String = SoundEx(Value1)
                Dim strlastSoundExTrim As String = strlastSoundEx.TrimEnd(New Char() {"0"c})
                strlastSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexLastName", strlastSoundExTrim, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Same soundex prefix as LastNameActiveOnlyLikeFuzzy but without the MergeEntityID
            ' test, so merged rows are included.
            Case DBFindEnum.LastNameActiveOnlyLikeMergeFuzzy
                Dim strlastSoundEx As String = SoundEx(Value1)
                Dim strlastSoundExTrim As String = strlastSoundEx.TrimEnd(New Char() {"0"c})
                strlastSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexLastName", strlastSoundExTrim, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' The soundex prefix goes to DBSelectQuery directly. There is no IsActive or
            ' MergeEntityID test, so active, inactive and merged residents all match.
            Case DBFindEnum.LastNameAllLikeMergeFuzzy
                Dim strlastSoundEx As String = SoundEx(Value1)
                Dim strlastSoundExTrim As String = strlastSoundEx.TrimEnd(New Char() {"0"c})
                strlastSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "SoundexLastName", strlastSoundExTrim, SearchParameter.ParamTestEnum.LikeString) 'get this table defined

            Case DBFindEnum.LastNameInactiveOnlyLikeMergeFuzzy
                Dim strlastSoundEx As String = SoundEx(Value1)
                Dim strlastSoundExTrim As String = strlastSoundEx.TrimEnd(New Char() {"0"c})
                strlastSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexLastName", strlastSoundExTrim, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' The subquery picks entities named as OrderEntityID on preorders not yet posted. The
            ' results sort by LastName ascending. FirstName is queued with no order direction, so
            ' the sort key it adds depends on how the database layer treats None.
            Case DBFindEnum.WithOrderPreorders
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT OrderEntityID FROM PreOrders WHERE IsPosted = 0 ) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Same pattern as WithOrderPreorders, applied to unposted handheld transactions keyed
            ' by EntityID.
            Case DBFindEnum.WithUnpostedHandheldOrders
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT EntityID FROM HandheldTransactions WHERE IsPosted = 0 ) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Returns entities that appear as OrderEntityID on any invoice line whose pending
            ' credit quantity is above zero, whatever the sale entity.
            Case DBFindEnum.WithPendingCredits
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT OrderEntityID FROM InvoiceDetails WHERE QtyPendingCredit > 0) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithPendingCreditForSaleEntities
                ' The sale entity list is built from Value1 to Value3. Each value that is not
                ' Nothing and that IsInteger accepts is converted with CInt and appended. For
                ' example, Value1 = 12, Value2 = Nothing and Value3 = "7" give "(12,7)".
                Dim strList As String = "("
                If Not Value1 Is Nothing AndAlso IsInteger(CStr(Value1)) Then
                    strList &= CInt(Value1).ToString
                End If
                If Not Value2 Is Nothing AndAlso IsInteger(CStr(Value2)) Then
                    ' strList is just "(" until the first ID is added, so a comma is written only
                    ' between items. With Value1 skipped and Value2 = 5 the list is "(5", not
                    ' "(,5".
                    If strList.Length > 1 Then strList &= ","
                    strList &= CInt(Value2).ToString
                End If
                If Not Value3 Is Nothing AndAlso IsInteger(CStr(Value3)) Then
                    If strList.Length > 1 Then strList &= ","
                    strList &= CInt(Value3).ToString
                End If
                ' With no usable value, strList is still "(" (length 1), and the find throws
                ' instead of building an empty IN list.
                If strList.Length = 1 Then Throw New Exception("No sale entity specified for credits for sale entities query")
                strList &= ")"
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT OrderEntityID FROM InvoiceDetails WHERE QtyPendingCredit > 0 AND SaleEntityID IN " & strList & ")", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Same as WithPendingCredits, but only invoice lines with IsVendOrder = 0 count.
            Case DBFindEnum.WithPendingCreditsNoVend
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT OrderEntityID FROM InvoiceDetails WHERE QtyPendingCredit > 0 AND IsVendOrder = 0) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithPendingCreditForSaleEntitiesNoVend
                ' Builds the same list as WithPendingCreditForSaleEntities, with the same throw on
                ' no values, and adds IsVendOrder = 0. A change to one list builder belongs in
                ' both.
                Dim strList As String = "("
                If Not Value1 Is Nothing AndAlso IsInteger(CStr(Value1)) Then
                    strList &= CInt(Value1).ToString
                End If
                If Not Value2 Is Nothing AndAlso IsInteger(CStr(Value2)) Then
                    If strList.Length > 1 Then strList &= ","
                    strList &= CInt(Value2).ToString
                End If
                If Not Value3 Is Nothing AndAlso IsInteger(CStr(Value3)) Then
                    If strList.Length > 1 Then strList &= ","
                    strList &= CInt(Value3).ToString
                End If
                If strList.Length = 1 Then Throw New Exception("No sale entity specified for credits for sale entities query")
                strList &= ")"
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT OrderEntityID FROM InvoiceDetails WHERE QtyPendingCredit > 0 AND IsVendOrder = 0 AND SaleEntityID IN " & strList & ")", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithOrdersOnInvoice
                ' CLng turns Value1 into a whole number before it is put into the subquery text. A
                ' value CLng cannot convert throws InvalidCastException before any query runs. The
                ' result is the entities with an order line on that invoice.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT OrderEntityID FROM InvoiceDetails WHERE InvoiceID = " & CLng(Value1) & ") ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithOrdersOnInvoiceList
                ' Value1 is a comma-separated invoice ID list, with or without surrounding
                ' parentheses. BuildNumericIDList rebuilds it, and a non-numeric item throws
                ' there.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT OrderEntityID FROM InvoiceDetails WHERE InvoiceID IN " & BuildNumericIDList(Value1) & ") ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithOrdersOfProductID
                ' Returns entities that ordered product Value1 on any invoice line. CLng keeps the
                ' product ID numeric in the SQL text.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT OrderEntityID FROM InvoiceDetails WHERE ProductID = " & CLng(Value1) & ") ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithRestrictionIDManAssigned
                ' Returns entities holding an assignment of restriction Value1 whose RemovedOn
                ' equals Date.MaxValue. That date is written into the SQL as text in the current
                ' culture's format. DBFindATMResidents asks for this find type with the ATM flag
                ' restriction ID and matches the results by EntityID.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT EntityID FROM RestrictionAssignments WHERE RestrictionID = " & CLng(Value1) & " AND RemovedOn = '" & Date.MaxValue.ToString & "')", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.ActiveGroup
                ' Value1 is the group and IsActive is compared with the text "1". Residents lose
                ' the not-housed subgroup and site funds lose the debit agencies. The "0" on the
                ' Name entry is ignored under NoTest, and the entry only sorts by Name ascending.
                myDB.AddSelectParameter("EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If CType(Value1, Integer) = FinancialEntity.EntityGroupEnum.Resident Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ElseIf Value1 = FinancialEntity.EntityGroupEnum.SiteFund Then
                    ' The active site funds that are not debit agencies.
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                myDB.AddSelectParameter("Name", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.InactiveGroup
                ' Inactive counterpart of ActiveGroup, with the same subgroup exclusions and Name
                ' ordering.
                myDB.AddSelectParameter("EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If CType(Value1, Integer) = FinancialEntity.EntityGroupEnum.Resident Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ElseIf Value1 = FinancialEntity.EntityGroupEnum.SiteFund Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                myDB.AddSelectParameter("Name", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.InactiveTodayGroup
                myDB.AddSelectParameter("EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' Keeps entities whose DateClosed is strictly before Value2. Passing a day's
                ' midnight as Value2 keeps those closed on earlier days and leaves out anything
                ' closed on that day.
                myDB.AddSelectParameter("DateClosed", Value2, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If CType(Value1, Integer) = FinancialEntity.EntityGroupEnum.Resident Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ElseIf Value1 = FinancialEntity.EntityGroupEnum.SiteFund Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                myDB.AddSelectParameter("Name", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.WithTransactionsSinceDate
                ' Returns entities that are PrimaryEntityID on a transaction posted on or after
                ' Value1. CDate checks that Value1 is a date, and the date is then written into
                ' the SQL as quoted text by VB's default date-to-string conversion.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT PrimaryEntityID FROM Transactions WHERE DatePosted >= '" & CDate(Value1) & "') ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithTransactionsBetweenDates
                ' The window is half-open: DatePosted must be at least Value1 and strictly before
                ' Value2. Value1 at one midnight and Value2 at the next therefore covers exactly
                ' one day.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT PrimaryEntityID FROM Transactions WHERE DatePosted >= '" & CDate(Value1) & "' and DatePosted < '" & CDate(Value2) & "') ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithSecTransactionsBetweenDates
                ' Same half-open window as WithTransactionsBetweenDates, but it returns the
                ' transactions' SecEntityID entities.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT SecEntityID FROM Transactions WHERE DatePosted >= '" & CDate(Value1) & "' and DatePosted < '" & CDate(Value2) & "') ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithTransactionsSinceDateInvolvingDisplayEntity
                ' Value2 must appear as the primary, secondary or third entity on each counted
                ' transaction, and the primary entities are returned. With Value2 = 40, a
                ' transaction where entity 40 is third still brings in its primary entity.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT PrimaryEntityID FROM Transactions WHERE DatePosted >= '" & CDate(Value1) & "' AND " _
                & "(PrimaryEntityID = " & CLng(Value2) & " OR SecEntityID = " & CLng(Value2) & " OR ThirdEntityID = " & CLng(Value2) & ")) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithSecTransactionsSinceDate
                ' Returns the SecEntityID side of transactions posted on or after Value1, with no
                ' upper bound.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT SecEntityID FROM Transactions WHERE DatePosted >= '" & CDate(Value1) & "') ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.WithSecTransactionsSinceDateInvolvingDisplayEntity
                ' Same filter as WithTransactionsSinceDateInvolvingDisplayEntity, but it returns
                ' the secondary entities of the matching transactions.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT SecEntityID FROM Transactions WHERE DatePosted >= '" & CDate(Value1) & "' AND " _
                & "(PrimaryEntityID = " & CLng(Value2) & " OR SecEntityID = " & CLng(Value2) & " OR ThirdEntityID = " & CLng(Value2) & ")) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.FundsToSweep
                ' Returns active site funds, other than the sweep entity itself, that are not bond
                ' funds and not debit agencies. The gift card, over/short, email and timed product
                ' funds configured in UserOptions are also excluded. Value2 is the fund group
                ' list.
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.SiteFund, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.SweepEntityID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' Group 1 hangs under the root (0) with OrOperation. The two FundGroupID tests
                ' pass 1 as their group, so a fund qualifies if its group is in Value2 or has no
                ' group at all, while every other test still applies.
                myDB.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                myDB.AddSelectParameter("FundGroupID", Value2, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 1)
                myDB.AddSelectParameter("FundGroupID", Nothing, SearchParameter.ParamTestEnum.Null, SearchParameter.OrderCriteriaEnum.None, False, 1)
                myDB.AddSelectParameter("IsBondFund", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.GiftCardEntityID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.OverShortEntityID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.EmailFundID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.TimedProductFundID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                'the funds to sweep list should NOT include giftcards,emails.
                myDB.AddSelectParameter("Name", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.FundsToSweep_InFundGroup
                ' Same exclusions as FundsToSweep, but FundGroupID must equal Value1 exactly.
                ' Funds with no group are not included here.
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.SiteFund, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.SweepEntityID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                'the funds to sweep list should NOT include giftcards,emails.
                myDB.AddSelectParameter("FundGroupID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsBondFund", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.GiftCardEntityID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.OverShortEntityID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.EmailFundID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", GlobalSettings.UserOptions.TimedProductFundID, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)

                myDB.AddSelectParameter("Name", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.WithOrderPreordersForCustomer
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT OrderEntityID FROM PreOrders WHERE IsPosted = 0 AND CustomerSiteID = " & CLng(Value1) & " ) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.ResidentsActiveWithBalanceBelow
                ' Unlike the other balance finds, this one keeps only active entities, of any
                ' group.
                myDB.AddSelectParameter("IsActive", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)

                ' The subquery reads the main sub-account of the resident balances ledger account.
                ' Balance <= Value1 includes the value itself, so Value1 = 0 returns zero and
                ' negative balances. CDec keeps the figure numeric in the SQL text.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT EntityID FROM Accounts WHERE Balance <= " & CDec(Value1) _
                 & " AND AccountNumber = " & CInt(AccountList.AccountType.LIAB_RESIDENT_BALANCES) & " AND SubAccountKey = " & CInt(ResidentBalanceType.ResidentBalanceTypeEnum.Main) _
                 & " ) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined
            Case DBFindEnum.ResidentsWithBalanceBelow
                ' Same balance subquery without the IsActive test or sort keys, so closed entities
                ' are returned too.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT EntityID FROM Accounts WHERE Balance <= " & CDec(Value1) _
                 & " AND AccountNumber = " & CInt(AccountList.AccountType.LIAB_RESIDENT_BALANCES) & " AND SubAccountKey = " & CInt(ResidentBalanceType.ResidentBalanceTypeEnum.Main) _
                 & " ) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.DOCNumber
                ' Exact DOCNumber match, with Value1 sent as text, so Value1 must not be Nothing.
                myDB.DBSelectQuery(ClearRecords, _ds, _
                 myAdapter, "DOCNumber", Value1.ToString, SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.ResidentsPendingReleaseAfterBonding
                ' Counts cleared Bond transactions written on or after the entity's own
                ' DateOpened, so transactions before the current opening are ignored. Detail lines
                ' marked IgnoreBondRelease are left out. Only active entities are kept, sorted by
                ' last name.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT Transactions.PrimaryEntityID FROM Transactions, TransactionDetails, Entities WHERE Transactions.PrimaryEntityID = Entities.EntityID AND Transactions.DateWritten >= Entities.DateOpened AND Transactions.IsCleared = 1 AND Transactions.TransactionType = " & Transaction.TransactionType.Bond & " and TransactionDetails.TransactionID = Transactions.TransactionID and TransactionDetails.IgnoreBondRelease=0) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

                'finds residents who still have non-bonding fees though all their cleared bonding-in has been cancelled.
            Case DBFindEnum.ResidentsPendingReleaseAfterNonCancelledBonding
                ' Same subquery as ResidentsPendingReleaseAfterBonding, with the extra BondStatus
                ' test on the detail lines.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT Transactions.PrimaryEntityID FROM Transactions, TransactionDetails, Entities WHERE Transactions.PrimaryEntityID = Entities.EntityID AND Transactions.DateWritten >= Entities.DateOpened AND Transactions.IsCleared = 1 AND Transactions.TransactionType = " & Transaction.TransactionType.Bond & " and TransactionDetails.TransactionID = Transactions.TransactionID and TransactionDetails.IgnoreBondRelease=0 and TransactionDetails.BondStatus <> 4) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.MergeEntityID
                ' Returns the rows whose MergeEntityID equals Value1, the rows that the finds with
                ' a MergeEntityID = 0 test leave out.
                myDB.AddSelectParameter("MergeEntityID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.EntityIDList
                ' BuildNumericIDList rewrites Value1 into "(a,b,...)" of whole numbers before it
                ' is joined into the condition, so "(4, 9)" and "4,9" give the same query.
                myDB.AddSelectParameter(" EntityID IN " & BuildNumericIDList(Value1) & "", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

                'this is used to get a limited number of fields for entities who will not be edited.
            Case DBFindEnum.EntityIDListAndGroup
                myDB.AddSelectParameter(" EntityID IN " & BuildNumericIDList(Value1) & "", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' Same ID list as EntityIDList, additionally limited to group Value2.
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.EntityIDListForEM
                ' The join to Users supplies the UserName sort key used below. Value1 is the
                ' entity ID list. Value3 is an extra raw condition, added only when it is not
                ' blank, and it must not be Nothing because ToString is called on it; pass an
                ' empty string for no extra condition.
                myDB.AddJoinParameter("Entities.AssignedUserID", "Users.UserID")
                myDB.AddSelectParameter(" EntityID IN " & BuildNumericIDList(Value1) & "", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If Not Value3.ToString.Trim.Length = 0 Then
                    myDB.AddSelectParameter(" " & Value3.ToString & "", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                ' Value2 picks the leading sort key. The remaining keys follow the fixed order
                ' SSNString, Name, Jurisdiction, District, EMType, UserName, minus the leading
                ' one. Any other Value2 throws before the query runs.
                Select Case CInt(Value2)
                    Case modMisc.ElectronicMonitoringSortOrder.ID
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("UserName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case modMisc.ElectronicMonitoringSortOrder.Name
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("UserName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case modMisc.ElectronicMonitoringSortOrder.Jurisdiction
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("UserName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case modMisc.ElectronicMonitoringSortOrder.District
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("UserName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case modMisc.ElectronicMonitoringSortOrder.Type
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("UserName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case modMisc.ElectronicMonitoringSortOrder.Officer
                        myDB.AddSelectParameter("UserName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    ' The exception is raised after the join and filters are queued. They stay on
                    ' the shared Database object until the next ResetSelectCriteria.
                    Case Else
                        Throw New Exception("Unknown sort order")
                End Select
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

                'this version is modified to include unassigned em entities.
            Case DBFindEnum.EntityIDListForEMIncludeUnassigned
                ' This variant has no ID list and no Users join. It returns every active entity of
                ' group Value1, with the column names qualified by Entities. Value3 and Value2
                ' work as in EntityIDListForEM.
                myDB.AddSelectParameter("Entities.EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Entities.IsActive", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If Not Value3.ToString.Trim.Length = 0 Then
                    myDB.AddSelectParameter(" " & Value3.ToString & "", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                Select Case CInt(Value2)
                    Case modMisc.ElectronicMonitoringSortOrder.ID
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case modMisc.ElectronicMonitoringSortOrder.Name
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case modMisc.ElectronicMonitoringSortOrder.Jurisdiction
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case modMisc.ElectronicMonitoringSortOrder.District
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case modMisc.ElectronicMonitoringSortOrder.Type
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    ' Officer sorts the same way as ID here, since this variant adds no UserName
                    ' key.
                    Case modMisc.ElectronicMonitoringSortOrder.Officer
                        myDB.AddSelectParameter("SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("Jurisdiction", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("District", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                        myDB.AddSelectParameter("EMType", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                    Case Else
                        Throw New Exception("Unknown sort order")
                End Select
                ' This call uses the overload with two extra arguments, 0 and True.
                ' NeedsSettlement uses the same overload with -1.
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, 0, True)

            Case DBFindEnum.ByPhoneID
                ' Matches PIN among active entities only. FindByPhonePassword searches the same
                ' column without the IsActive test.
                myDB.AddSelectParameter("PIN", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.ActiveGroupOpenBetweenDates
                myDB.AddSelectParameter("EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' Both bounds exclude the endpoint: Value2 < DateOpened < Value3. Entities opened
                ' exactly at Value2 or Value3 are missed. The subgroup rules are the same as in
                ' ActiveGroup.
                myDB.AddSelectParameter("DateOpened", Value2, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("DateOpened", Value3, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If CType(Value1, Integer) = FinancialEntity.EntityGroupEnum.Resident Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ElseIf Value1 = FinancialEntity.EntityGroupEnum.SiteFund Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                myDB.AddSelectParameter("Name", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.InactiveGroupCloseBetweenDates
                myDB.AddSelectParameter("EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' Same exclusive window as ActiveGroupOpenBetweenDates, applied to DateClosed of
                ' inactive entities.
                myDB.AddSelectParameter("DateClosed", Value2, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("DateClosed", Value3, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If CType(Value1, Integer) = FinancialEntity.EntityGroupEnum.Resident Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ElseIf Value1 = FinancialEntity.EntityGroupEnum.SiteFund Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                myDB.AddSelectParameter("Name", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

                'get all residents with an active bill amount (the difference of the debt collection (4000) transactions and the trips and partial bonding coming in since 6 months ago) of more than a certain amount
            Case DBFindEnum.WithActiveBillsGreaterOrEqualTo
                ' The group is fixed to closed residents whose DateClosed lies strictly between
                ' Value2 and Value3. Value1 is also read below as the amount threshold through
                ' CDec.
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("DateClosed", Value2, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("DateClosed", Value3, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If CType(Value1, Integer) = FinancialEntity.EntityGroupEnum.Resident Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ElseIf Value1 = FinancialEntity.EntityGroupEnum.SiteFund Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                myDB.AddSelectParameter("Name", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("SSNString", "''", SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' A correlated subquery sums WriteAmount minus ClrAmount over unvoided, uncleared
                ' type 4000 transactions where this entity is primary and the secondary entity is
                ' not the DebtCollectionFundID. An entity with no such rows gets a NULL sum, which
                ' fails the > 0 test, so it is left out.
                myDB.AddSelectParameter(" (SELECT SUM(WriteAmount - ClrAmount) FROM Transactions where TransactionType = 4000 and isVoided=0 and isCleared=0 and PrimaryEntityID = Entities.EntityID AND SecEntityID <> " & GlobalSettings.UserOptions.DebtCollectionFundID & ") > 0", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                'debt is only collectable if it is not held by the debt collection fund.
                'get balance of debit-collected for residents over n days old.
                If GlobalSettings.UserOptions.TRIPDebtDaysOlderThan > 0 Then
                    ' With TRIPDebtDaysOlderThan = 30, only type 4000 rows posted on or after
                    ' today minus 30 days count, and their sum must exceed Value1. The nested
                    ' COUNT makes the rows count only if the entity has no type 4500 or 1000
                    ' transaction posted on or after Value3. Otherwise the sum is NULL and the
                    ' entity drops out.
                    myDB.AddSelectParameter(" (SELECT SUM(WriteAmount - ClrAmount) FROM Transactions where DatePosted >= '" & Now.Today.AddDays(-1 * GlobalSettings.UserOptions.TRIPDebtDaysOlderThan) & "' and  TransactionType = 4000 and isVoided=0 and isCleared=0 and PrimaryEntityID = Entities.EntityID AND SecEntityID <> " & GlobalSettings.UserOptions.DebtCollectionFundID & " and (SELECT COUNT(*) FROM Transactions WHERE (TransactionType = 4500 or TransactionType = 1000) and PrimaryEntityID = Entities.EntityID and DatePosted >= '" & CDate(Value3) & "')=0) > " & CDec(Value1), 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                'get balance of debit-collected for residents older than a specific date.
                If GlobalSettings.UserOptions.TRIPDebtOlderThanDate <> Date.MaxValue Then
                    ' Uses the same sum and nested COUNT, starting from the TRIPDebtOlderThanDate
                    ' option. Date.MaxValue means the option is off. If both options are set, both
                    ' conditions are queued and both must hold.
                    myDB.AddSelectParameter(" (SELECT SUM(WriteAmount - ClrAmount) FROM Transactions where DatePosted >= '" & GlobalSettings.UserOptions.TRIPDebtOlderThanDate & "' and  TransactionType = 4000 and isVoided=0 and isCleared=0 and PrimaryEntityID = Entities.EntityID AND SecEntityID <> " & GlobalSettings.UserOptions.DebtCollectionFundID & " and (SELECT COUNT(*) FROM Transactions WHERE (TransactionType = 4500 or TransactionType = 1000) and PrimaryEntityID = Entities.EntityID and DatePosted >= '" & CDate(Value3) & "')=0) > " & CDec(Value1), 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                'get balance of debit-collected for residents, regardless of how old the debit-collection transaction is.
                If GlobalSettings.UserOptions.TRIPDebtDaysOlderThan <= 0 AndAlso GlobalSettings.UserOptions.TRIPDebtOlderThanDate = Date.MaxValue Then
                    'if we do not have a search option for older-than transactions.
                    'get balance of debit-collected for all residents.
                    myDB.AddSelectParameter(" (SELECT SUM(WriteAmount - ClrAmount) FROM Transactions where TransactionType = 4000 and isVoided=0 and isCleared=0 and PrimaryEntityID = Entities.EntityID AND SecEntityID <> " & GlobalSettings.UserOptions.DebtCollectionFundID & " and (SELECT COUNT(*) FROM Transactions WHERE (TransactionType = 4500 or TransactionType = 1000) and PrimaryEntityID = Entities.EntityID and DatePosted >= '" & CDate(Value3) & "')=0) > " & CDec(Value1), 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If

                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Returns closed residents, outside the not-housed subgroup, whose DateClosed lies
            ' strictly between Value2 and Value3 and whose main resident balance at bank account
            ' Value4 is above 0.
            Case DBFindEnum.ResidentsCloseBetweenDatesWithBalanceBelow
                myDB.AddSelectParameter("IsActive", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("DateClosed", Value2, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("DateClosed", Value3, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident.ToString("D"), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' The upper bound is Value1 divided by 100. Value1 = 2500 keeps balances above 0
                ' and below 25, and both ends are excluded. CLng keeps the bank account ID numeric
                ' in the SQL text.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT EntityID FROM Accounts WHERE Balance > 0 AND Balance < " & CDec(Value1) / 100 & " AND AccountNumber = " & CInt(AccountList.AccountType.LIAB_RESIDENT_BALANCES) & " AND SubAccountKey = " & CInt(ResidentBalanceType.ResidentBalanceTypeEnum.Main) & " AND BankAccountID = " & CLng(Value4) & " ) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, False, Nothing)

                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.EntityGroupAndSubGroup
                ' Both values go through CInt, so text such as "3" works and non-numeric input
                ' throws. The subgroup entry also carries Ascending and adds a sort on
                ' EntitySubGroup.
                myDB.AddSelectParameter("EntityGroup", CInt(Value1), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", CInt(Value2), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.NameActiveOnly
                ' The Name family mirrors the LastName family but matches the Name column, with
                ' Value2 as the group. The not-housed subgroup test is added whatever group Value2
                ' names.
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Name", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined


            Case DBFindEnum.NameAll
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "Name", Value1, SearchParameter.ParamTestEnum.Equal) 'get this table defined

            Case DBFindEnum.NameInactiveOnly
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Name", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.NameActiveOnlyLike
                ' This member differs from the rest of the family. It has no not-housed test, and
                ' when Value2 is the site fund group it leaves out the debit agencies instead. The
                ' late-bound comparison means a non-numeric Value2 throws there.
                Dim strName As String = Value1
                strName = strName.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                'starts-with search on name is not useful-- changed to like-wild.
                myDB.AddSelectParameter("Name", strName, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If Value2 = FinancialEntity.EntityGroupEnum.SiteFund Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.NameAllLike
                ' Starts-with match on Name with no IsActive test, keeping MergeEntityID = 0. The
                ' name pattern goes to DBSelectQuery directly.
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                '2013.07.25 restore the not-housed requirement for cash accounts
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "Name", strName2, SearchParameter.ParamTestEnum.LikeString) 'get this table defined

            Case DBFindEnum.NameInactiveOnlyLike
                ' Inactive starts-with match on Name. Value1 is trimmed before "%" is appended,
                ' and merged rows are excluded.
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Name", strName2, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.NameActiveOnlyLikeMerge
                ' Merge form of NameActiveOnlyLike. It has no MergeEntityID test and, unlike that
                ' case, it does apply the not-housed test.
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                'starts-with search on name is not useful-- changed to like-wild.
                myDB.AddSelectParameter("Name", strName2, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.NameAllLikeMerge
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "Name", strName2, SearchParameter.ParamTestEnum.LikeString) 'get this table defined

            Case DBFindEnum.NameInactiveOnlyLikeMerge
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Name", strName2, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.NameActiveOnlyFuzzy
                ' Equality between the stored SoundexName column and SoundEx(Value1), among active
                ' entities of group Value2.
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexName", SoundEx(Value1), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.NameInactiveOnlyFuzzy
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexName", SoundEx(Value1), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.NameActiveOnlyLikeFuzzy
                ' Trailing zeros are trimmed and "%" is appended, as in the LastName LikeFuzzy
                ' members, but the stored SoundexName column is searched.
                Dim strSoundEx As String = SoundEx(Value1)
                Dim strSoundExTrim As String = strSoundEx.TrimEnd(New Char() {"0"c})
                strSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexName", strSoundExTrim, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' The select that runs matches Name by the trimmed Value1 with "%" and keeps
            ' MergeEntityID = 0, the same as NameAllLike.
            Case DBFindEnum.NameAllLikeFuzzy
                Dim strSoundEx As String = SoundEx(Value1)
                Dim strSoundExTrim As String = strSoundEx.TrimEnd(New Char() {"0"c})
                strSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                Dim strName2 As String = Value1
                strName2 = strName2.Trim & "%"
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "Name", strName2, SearchParameter.ParamTestEnum.LikeString) 'get this table defined

            Case DBFindEnum.NameInactiveOnlyLikeFuzzy
                Dim strSoundEx As String = SoundEx(Value1)
                Dim strSoundExTrim As String = strSoundEx.TrimEnd(New Char() {"0"c})
                strSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexName", strSoundExTrim, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.NameActiveOnlyLikeMergeFuzzy
                Dim strSoundEx As String = SoundEx(Value1)
                Dim strSoundExTrim As String = strSoundEx.TrimEnd(New Char() {"0"c})
                strSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexName", strSoundExTrim, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.NameAllLikeMergeFuzzy
                ' The soundex prefix is passed to DBSelectQuery directly. There are no IsActive or
                ' MergeEntityID tests.
                Dim strSoundEx As String = SoundEx(Value1)
                Dim strSoundExTrim As String = strSoundEx.TrimEnd(New Char() {"0"c})
                strSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter, "SoundexName", strSoundExTrim, SearchParameter.ParamTestEnum.LikeString) 'get this table defined

            Case DBFindEnum.NameInactiveOnlyLikeMergeFuzzy
                Dim strSoundEx As String = SoundEx(Value1)
                Dim strSoundExTrim As String = strSoundEx.TrimEnd(New Char() {"0"c})
                strSoundExTrim &= "%"
                myDB.AddSelectParameter("EntityGroup", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SoundexName", strSoundExTrim, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.ByPrimaryBankIDs
                ' Group 1 joins its two tests with Or, so an entity matches if Value1 is either
                ' its main bank account or its primary savings bank account.
                myDB.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                myDB.AddSelectParameter("BankAccountID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                myDB.AddSelectParameter("PrimarySavingsBankAccountID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.WithSavingsBalanceForBankAccountID
                ' Returns entities whose savings, secondary savings or medical savings sub-account
                ' in the resident balances ledger at bank account Value1 has a positive balance. A
                ' savings account at zero or below does not count.
                myDB.AddSelectParameter(" EntityID In (Select EntityID FROM Accounts WHERE AccountNumber = " & CInt(AccountList.AccountType.LIAB_RESIDENT_BALANCES) & " And BankAccountID = " & CLng(Value1) & " And (SubAccountKey = " & CInt(ResidentBalanceType.ResidentBalanceTypeEnum.Savings) & " Or SubAccountKey = " & CInt(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary) & " Or SubAccountKey = " & CInt(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical) & ") And Balance > 0)", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.NeedsSettlement
                ' The join to Accounts returns entities through their account rows. Top-level
                ' tests keep the accounts at bank Value1 with a non-zero balance.
                myDB.AddJoinParameter("Entities.EntityID", "Accounts.EntityID")
                myDB.AddSelectParameter("Accounts.BankAccountID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Accounts.Balance", 0, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                'select accounts which belong to entities which have the specified bank account as a primary savings account
                myDB.AddSelectGroup(3, 0, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                'one group - entities belonging to the correct primary savings bank account
                myDB.AddSelectGroup(4, 3, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                ' Group 4 sits under group 3, which is built with And. It needs
                ' PrimarySavingsBankAccountID equal to Value1 and not 0. Under group 4, group 6
                ' needs the resident balances account number together with group 10, an Or over
                ' the three savings sub-account keys.
                myDB.AddSelectParameter("Entities.PrimarySavingsBankAccountID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 4)
                myDB.AddSelectParameter("Entities.PrimarySavingsBankAccountID", 0, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 4)
                'one group - entities belonging to the correct primary savings bank account - specific savings accounts
                myDB.AddSelectGroup(6, 4, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                myDB.AddSelectGroup(10, 6, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                myDB.AddSelectParameter("Accounts.SubAccountKey", ResidentBalanceType.ResidentBalanceTypeEnum.Savings, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 10)
                myDB.AddSelectParameter("Accounts.SubAccountKey", ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 10)
                myDB.AddSelectParameter("Accounts.SubAccountKey", ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 10)
                myDB.AddSelectParameter("Accounts.AccountNumber", AccountList.AccountType.LIAB_RESIDENT_BALANCES, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 6)
                'select accounts which belong to entities which have the specified bank account as a single (non-primary) savings account
                myDB.AddSelectGroup(5, 3, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                ' Group 5 also sits under group 3. It needs the entity's BankAccountID equal to
                ' Value1 and not 0, plus group 7. Group 7 is an Or between group 8, the main
                ' resident balance sub-account, and group 9, the fund balance account.
                myDB.AddSelectParameter("Entities.BankAccountID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 5)
                myDB.AddSelectParameter("Entities.BankAccountID", 0, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 5)
                'one group - entities single savings bank account residents with debt individual account
                myDB.AddSelectGroup(7, 5, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                myDB.AddSelectGroup(8, 7, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                myDB.AddSelectParameter("Accounts.SubAccountKey", ResidentBalanceType.ResidentBalanceTypeEnum.Main, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 8)
                myDB.AddSelectParameter("Accounts.AccountNumber", AccountList.AccountType.LIAB_RESIDENT_BALANCES, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 8)
                'one group - entities with debt individual account
                myDB.AddSelectGroup(9, 7, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                ' The query below passes True in place of ClearRecords, so this find always runs
                ' as a cleared query.
                myDB.AddSelectParameter("Accounts.AccountNumber", AccountList.AccountType.LIAB_FUND_BALANCE, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 9)
                'store the report sql and return the dataset.

                myDB.DBSelectQuery(True, _ds, myAdapter, -1, True)

            Case DBFindEnum.ByGUID
                ' Value1 must be GUID text. The System.Guid constructor throws FormatException on
                ' a malformed string before any criteria are used.
                Dim myguid As String = CType(Value1, String)
                Dim guidResident As New System.Guid(myguid)
                myDB.AddSelectParameter("GUIDRef", guidResident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)
            Case DBFindEnum.ByGUIDList
                ' A two-character Value1, such as "()" with no items, is replaced by a fixed
                ' one-item list, so the InList test still gets one value.
                If CType(Value1, String).Length = 2 Then
                    Value1 = "('0bc9ed8d-767e-40a9-a86d-aa5e84660ca3')"
                End If
                ' Value1 otherwise goes to InList unchanged, so the caller supplies the
                ' parenthesised, quoted GUID list.
                myDB.AddSelectParameter("GUIDRef", Value1, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.EntityInListNotInList
                ' Both lists are passed unchanged. An ID in both Value1 and Value2 is excluded,
                ' because the NotInList test also has to pass.
                myDB.AddSelectParameter("EntityID", Value1, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntityID", Value2, SearchParameter.ParamTestEnum.NotInList, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.AllResidentsWithDebt
                ' Returns entities whose resident debt asset account has a balance above 0. A zero
                ' or credit balance in that account does not count.
                myDB.AddSelectParameter(" EntityID IN (SELECT DISTINCT EntityID FROM Accounts WHERE AccountNumber = " & CInt(AccountList.AccountType.ASSET_RESIDENT_DEBT) & " AND Balance > 0)", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.ResidentsWithDebtInIDList
                ' The join lets the debt account tests apply directly. The entities kept are those
                ' in Value1 whose resident debt account balance is not 0.
                myDB.AddJoinParameter("Entities.EntityID", "Accounts.EntityID")
                myDB.AddSelectParameter("AccountNumber", AccountList.AccountType.ASSET_RESIDENT_DEBT, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Balance", 0, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Entities.EntityID", Value1, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.AllResidentsWithDebtBySubAccount
                ' Same join and non-zero debt test as ResidentsWithDebtInIDList, limited to
                ' sub-account Value1 instead of an ID list.
                myDB.AddJoinParameter("Entities.EntityID", "Accounts.EntityID")
                myDB.AddSelectParameter("AccountNumber", AccountList.AccountType.ASSET_RESIDENT_DEBT, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Balance", 0, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("SubAccountKey", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.ResidentsByPrivilegeLevelInList
                ' Returns residents whose PrivilegeLevel is in the list Value1, passed unchanged,
                ' active and closed alike.
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("PrivilegeLevel", Value1, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            ' Returns active site funds flagged IsOnsiteCommissaryFund, sorted by Name.
            Case DBFindEnum.ActiveOnsiteFunds
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.SiteFund, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                'this should also precisely restrict to onsite, but now is given by all funds that hold residents' commissary. This excludes the entity that holds OUR profit.
                myDB.AddSelectParameter("IsOnsiteCommissaryFund", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter) 'get this table defined

            Case DBFindEnum.ResidentReleaseDateAfter
                'entities of the group closed on or after Value2, e.g. residents released since today.
                myDB.AddSelectParameter("EntityGroup", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' DateClosed >= Value2 includes the cutoff itself, unlike the strict bounds in the
                ' between-dates finds. A day's midnight as Value2 therefore catches closings at
                ' that exact time.
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("DateClosed", Value2, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                If CType(Value1, Integer) = FinancialEntity.EntityGroupEnum.Resident Then
                    myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                End If
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.IsClosedAccount
                ' Returns every closed resident outside the not-housed subgroup, with no date
                ' window.
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.ResidentSubGroups.NotHoused.ToString("D"), SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.SearchByFacilityResidentsEmployers
                ' Returns every employer entity, active or not, sorted by Name.
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Employer, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.AddSelectParameter("Name", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.BondingAgency
                ' Returns every bondsman entity, with no activity test or sort key.
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Bondsman, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.FindByPhonePassword
                'the phone password is kept in the PIN column.
                myDB.AddSelectParameter("PIN", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.Alt_ID
                'a resident's alternate IDs: booking, DOC, federal, phone order or resident ID string.
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' Group 1 joins the five ID columns with Or. A resident matches when Value1, as
                ' text, equals any one of them, so a value used as both a booking ID and a DOC
                ' number returns both residents.
                myDB.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                myDB.AddSelectParameter("BookingID", Value1.ToString, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                myDB.AddSelectParameter("DOCNumber", Value1.ToString, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                myDB.AddSelectParameter("FederalID", Value1.ToString, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                myDB.AddSelectParameter("PhoneOrderID", Value1.ToString, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                myDB.AddSelectParameter("SSNString", Value1.ToString, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.ExternalFunds
                'the entities holding a resident payables account under the fund's ledger reference Value1.
                myDB.AddSelectParameter(" EntityID IN (SELECT EntityID FROM Accounts WHERE AccountNumber = " & CInt(AccountList.AccountType.LIAB_RESIDENT_PAYABLES) & " AND SubAccountKey = " & CLng(Value1) & ")", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.FindDisplayable
                'the funds kept out of the lists (the debit agencies SiteFunds leaves out); the uncleared checks drop theirs.
                myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.SiteFund, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                ' This is the reverse of the SiteFunds test: here the subgroup must equal
                ' DebitAgency rather than differ from it.
                myDB.AddSelectParameter("EntitySubGroup", FinancialEntity.FundSubGroups.DebitAgency, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

            Case DBFindEnum.dbfRestrictionAndFeature
                'the customers (sale entities) the active restrictions post their orders to.
                myDB.AddSelectParameter(" EntityID IN (SELECT CustomerSiteID FROM Restrictions WHERE IsActive = 1 AND CustomerSiteID > 0)", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
                myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)
        End Select

    End Function

    ''' <summary>
    ''' Turns a comma-separated ID list, with or without surrounding parentheses, into "(a,b,...)"
    ''' of whole numbers written in invariant culture. For example, " (5, -2,,+7) " becomes
    ''' "(5,-2,7)". Only the rebuilt text reaches the passthrough conditions.
    ''' </summary>
    Private Shared Function BuildNumericIDList(ByVal List As Object) As String
        ' List must not be Nothing, since ToString is called on it. Trim lets a list with spaces
        ' around its parentheses still be recognised.
        Dim strItems As String = List.ToString.Trim
        ' One outer pair is removed only when both ends are present. With "(1,2", the "(" stays
        ' and the first item fails to parse.
        If strItems.StartsWith("(") AndAlso strItems.EndsWith(")") Then
            strItems = strItems.Substring(1, strItems.Length - 2)
        End If
        Dim sbList As New System.Text.StringBuilder("(")
        ' Splitting on commas and then skipping empty or space-only items means doubled or
        ' trailing commas are dropped rather than throwing.
        For Each strItem As String In strItems.Split(","c)
            If strItem.Trim.Length = 0 Then Continue For
            ' The comma goes in only after the first number, because the builder holds just "("
            ' until then.
            If sbList.Length > 1 Then sbList.Append(",")
            ' Long.Parse with AllowLeadingSign accepts "-2" and "+7" after the item is trimmed.
            ' Any other character throws FormatException, and a value beyond the Long range throws
            ' OverflowException, so the whole find fails.
            sbList.Append(Long.Parse(strItem.Trim, System.Globalization.NumberStyles.AllowLeadingSign, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        ' An input with no numbers at all comes back as "()".
        sbList.Append(")")
        Return sbList.ToString
    End Function


#End Region

End Class
