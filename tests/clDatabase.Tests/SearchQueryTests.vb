' Each test saves accounts for a new resident through NewResident, posts journal rows through Post
' where it needs them, adds criteria to the Database and runs them with Find or a count or sum
' query. Criteria pile up on the Database until a query runs, and that query clears them along
' with any join, so every query is preceded by criteria of its own. Resident numbers come from one
' shared counter, so tests never read each other's accounts. The last test reads balance changes
' over date windows through AccountChanges.
Imports clDatabase

''' <summary>
''' The search query that Database builds from AddSelectParameter, AddSelectGroup and
''' AddJoinParameter criteria, run through the program's adapters against the SQL Server
''' stand-in. Each test works on accounts of its own resident numbers.
''' </summary>
Public Class SearchQueryTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    Private ReadOnly _Fixture As SiteDatabaseFixture
    ''' <summary>
    ''' Shared across instances because xUnit builds a new class instance for each test; each
    ''' resident takes the next step of 10, so the first two get 1010 and 1020.
    ''' </summary>
    Private Shared _NextEntity As Integer = 1000

    Public Sub New(ByVal fixture As SiteDatabaseFixture)
        _Fixture = fixture
    End Sub

    ''' <summary>Saves one account per entry of Numbers for a new resident, and returns the resident's EntityID.</summary>
    Private Function NewResident(ByVal db As Database, ByVal ParamArray Numbers() As Integer) As Integer
        ' Interlocked.Add returns the new value, so calls that overlap still get distinct numbers.
        Dim entity As Integer = Threading.Interlocked.Add(_NextEntity, 10)
        Dim ds As New dsAccounts
        For i As Integer = 0 To Numbers.Length - 1
            Dim row As dsAccounts.AccountsRow = ds.Accounts.NewAccountsRow()
            row.EntityID = entity
            row.AccountNumber = Numbers(i)
            ' The sub-account key is the position in Numbers: NewResident(db, 3000, 3100) gives
            ' 3000 key 0 and 3100 key 1.
            row.SubAccountKey = i
            row.Type = 2
            row.Balance = 0
            row.IsDebitBalance = False
            row.BankAccountID = 0
            ds.Accounts.AddAccountsRow(row)
        Next
        ' One Update inserts every row added above in a single call.
        db.TableAdapters.Accounts.Update(ds.Accounts)
        Return entity
    End Function

    ''' <summary>
    ''' Adds one journal row to the account; Credit and Debit go to CRAmount and DBAmount as given.
    ''' </summary>
    Private Sub Post(ByVal db As Database, ByVal AccountID As Integer, ByVal TransactionID As Integer, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal DatePosted As Date)
        Dim ds As New dsJournal
        Dim row As dsJournal.JournalRow = ds.Journal.NewJournalRow()
        row.TransactionID = TransactionID
        row.AccountID = AccountID
        row.CRAmount = Credit
        row.DBAmount = Debit
        row.DatePosted = DatePosted
        ds.Journal.AddJournalRow(row)
        db.TableAdapters.Journal.Update(ds.Journal)
    End Sub

    ''' <summary>
    ''' Runs whatever criteria have been added to db since the last query, fills a new dataset and
    ''' leaves db without criteria for the next call.
    ''' </summary>
    Private Function Find(ByVal db As Database) As dsAccounts
        Dim ds As New dsAccounts
        db.DBSelectQuery(True, ds, db.TableAdapters.Accounts.DataAdapter)
        Return ds
    End Function

    <Fact>
    Public Sub SubgroupsAreJoinedByTheirParentsOperatorAndOrderFollowsTheCriteria()
        Dim db As Database = _Fixture.SiteDatabase()
        Try
            Dim entity As Integer = NewResident(db, 3000, 3100, 3200, 3300)

            ' EntityID = e AND (AccountNumber = 3000 OR AccountNumber >= 3200), newest number first.
            db.AddSelectParameter("EntityID", entity)
            ' The returned id is passed as the last argument of AddSelectParameter to put a
            ' condition inside this OR group.
            Dim grp As Long = db.AddSelectGroup(0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
            ' The Descending order sorts the whole result by AccountNumber, even though this
            ' condition tests 3000.
            db.AddSelectParameter("AccountNumber", 3000, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.Descending, False, grp)
            db.AddSelectParameter("AccountNumber", 3200, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, grp)
            Dim ds As dsAccounts = Find(db)

            ' 3100 is neither 3000 nor at least 3200, so it drops out; the others come back as
            ' 3300, 3200, 3000.
            Assert.Equal(New Integer() {3300, 3200, 3000}, ds.Accounts.Select(Function(r) r.AccountNumber).ToArray())
        Finally
            db.CloseConnection()
        End Try
    End Sub

    <Fact>
    Public Sub AndNotGroupNegatesEveryConditionButTheFirst()
        Dim db As Database = _Fixture.SiteDatabase()
        Try
            Dim entity As Integer = NewResident(db, 3000, 3100, 3200)

            ' EntityID = e AND NOT AccountNumber = 3100, then sorted by number.
            Dim grp As Long = db.AddSelectGroup(0, SearchParameterGroup.LogicalOperationEnum.AndNotOperation)
            db.AddSelectParameter("EntityID", entity, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, grp)
            ' The Ascending order sorts the result by AccountNumber.
            db.AddSelectParameter("AccountNumber", 3100, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.Ascending, False, grp)
            Dim ds As dsAccounts = Find(db)

            Assert.Equal(New Integer() {3000, 3200}, ds.Accounts.Select(Function(r) r.AccountNumber).ToArray())
        Finally
            db.CloseConnection()
        End Try
    End Sub

    <Fact>
    Public Sub JoinedTableFiltersTheRowsAndTheCriteriaAreClearedAfterwards()
        Dim db As Database = _Fixture.SiteDatabase()
        Try
            Dim entity As Integer = NewResident(db, 3000, 3100)
            ' FilterByEntity adds its criterion to db and returns it, so Find runs that query; the
            ' test takes Accounts(1) as the 3100 account.
            Dim accounts As dsAccounts = Find(FilterByEntity(db, entity))
            Post(db, accounts.Accounts(1).AccountID, 1, 5D, 0D, #1/2/2020#)

            ' Accounts that have a journal entry: only the 3100 account.
            db.AddJoinParameter("Accounts.AccountID", "Journal.AccountID")
            ' Both criteria name their table while the join is in place.
            db.AddSelectParameter("Accounts.EntityID", entity)
            Dim ds As dsAccounts = Find(db)
            Assert.Equal(3100, ds.Accounts.Single().AccountNumber)

            ' The next query starts without the join and the criteria.
            db.AddSelectParameter("EntityID", entity)
            ' Both accounts come back, so neither the join nor its criterion outlived the previous
            ' Find.
            Assert.Equal(2, Find(db).Accounts.Count)
        Finally
            db.CloseConnection()
        End Try
    End Sub

    <Fact>
    Public Sub CountAndSumQueriesUseTheSameCriteria()
        Dim db As Database = _Fixture.SiteDatabase()
        Try
            Dim entity As Integer = NewResident(db, 3000)
            Dim account As Integer = Find(FilterByEntity(db, entity)).Accounts(0).AccountID
            Post(db, account, 1, 10.5D, 0D, #1/2/2020#)
            Post(db, account, 2, 4.25D, 0D, #1/3/2020#)
            Post(db, account, 3, 100D, 0D, #1/4/2020#)
            Dim journal As SqlClient.SqlDataAdapter = db.TableAdapters.Journal.DataAdapter

            ' Criteria are added again before each query because the count clears them.
            db.AddSelectParameter("AccountID", account)
            db.AddSelectParameter("DatePosted", #1/4/2020#, SearchParameter.ParamTestEnum.LessThan)
            ' Only the entries of Jan 2nd and 3rd fall before Jan 4th, so the count is 2.
            Assert.Equal(2, db.DBCountQuery(journal, "EntryID"))

            db.AddSelectParameter("AccountID", account)
            db.AddSelectParameter("DatePosted", #1/4/2020#, SearchParameter.ParamTestEnum.LessThan)
            ' The same two entries: 10.50 + 4.25 = 14.75.
            Assert.Equal(14.75, db.DBSumQuery(journal, "CRAmount"))

            ' No matching rows: the sum is 0, not an error.
            db.AddSelectParameter("AccountID", -1)
            ' No account has ID -1.
            Assert.Equal(0.0, db.DBSumQuery(journal, "CRAmount"))
        Finally
            db.CloseConnection()
        End Try
    End Sub

    <Fact>
    Public Sub AccountChangesGiveTheBalanceAsItStoodOnADate()
        Dim db As Database = _Fixture.SiteDatabase()
        Try
            Dim entity As Integer = NewResident(db, 3000)
            Dim account As Integer = Find(FilterByEntity(db, entity)).Accounts(0).AccountID
            Post(db, account, 1, 20D, 0D, #1/1/2020#)
            Post(db, account, 2, 7.5D, 0D, #2/1/2020#)
            Post(db, account, 3, 0D, 2D, #3/1/2020#)

            Dim changes As New AccountChanges
            changes.SinceDate = #2/1/2020#
            ' Since Feb 1st, inclusive, the credit of 7.50 and the debit of 2.00 both count.
            changes.LoadChangesByAccountID(db, True, account, 0)
            ' Credits raise a credit-balance account: 7.50 - 2.00 since Feb 1st, inclusive.
            Assert.Equal(550L, changes.GetBalanceChangeByID(account, False))
            ' The second argument True gives the same change with its sign reversed.
            Assert.Equal(-550L, changes.GetBalanceChangeByID(account, True))

            changes.LoadChangesByAccountID(db, False, account, 0)
            ' With False as the second load argument the result is -200, the size of the Mar 1st
            ' debit alone.
            Assert.Equal(-200L, changes.GetBalanceChangeByID(account, False))

            changes.UseEndDate = True
            changes.EndDate = #2/15/2020#
            ' Loaded by account number and sub-account key 0, which NewResident gave to 3000.
            changes.LoadAccountChangesByNumberEntityIDAndSubAccount(db, True, 3000, 0)
            ' Between Feb 1st and Feb 15th only the 7.50 credit falls, so 750; the lookup also
            ' takes the entity because residents of other tests in this class hold a 3000 account
            ' at key 0 too.
            Assert.Equal(750L, changes.GetBalanceChangeByAccountNumberAndSubAccount(3000, entity, 0, False))
        Finally
            db.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the same Database, so the criterion is used by the next query run on it.
    ''' </summary>
    Private Function FilterByEntity(ByVal db As Database, ByVal entity As Integer) As Database
        db.AddSelectParameter("EntityID", entity, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.Ascending, False)
        Return db
    End Function

End Class
