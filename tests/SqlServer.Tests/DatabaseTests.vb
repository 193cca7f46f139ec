' Tests clDatabase.Database against the SQL Server that ServerFixture starts once and shares
' across this class. SiteDatabase opens the PelnoLioDB1 catalog the fixture attached. TFSites
' opens the TFSites catalog, registers a Sites table adapter and joins a connection, and tests
' that use it close that connection at the end. NewSite inserts rows through that adapter. The
' tests check identity read-back, filtered selects, nested and unit-test rollbacks, server error
' numbers, the registry's database version, and a sum run inside a transaction.
Imports System.Data.SqlClient
Imports clDatabase

''' <summary>The program's own clDatabase.Database and TableAdapters against the SQL Server stand-in.</summary>
Public Class DatabaseTests
    Implements IClassFixture(Of ServerFixture)

    Private ReadOnly _Fixture As ServerFixture

    Public Sub New(fixture As ServerFixture)
        _Fixture = fixture
    End Sub

    ''' <summary>
    ''' Each call builds a new Database on the attached site catalog; nothing is shared between
    ''' calls.
    ''' </summary>
    Private Function SiteDatabase() As Database
        Return New Database(DataProviderType.SQLSERVER, _Fixture.ConnectionString("PelnoLioDB1"))
    End Function

    ''' <summary>
    ''' Uses a fresh dsSites each time, so Update inserts only this row; the row returned carries
    ''' the SiteID the insert produced.
    ''' </summary>
    Private Shared Function NewSite(db As Database, Name As String, IsTraining As Boolean) As dsSites.SitesRow
        Dim ds As New dsSites
        Dim row As dsSites.SitesRow = ds.Sites.NewSitesRow()
        row.Name = Name
        row.Code = ""
        row.IsTraining = IsTraining
        row.IsActive = True
        ds.Sites.AddSitesRow(row)
        db.TableAdapters.Sites.Update(ds.Sites)
        Return row
    End Function

    Private Function TFSites() As Database
        Dim db As New Database(DataProviderType.SQLSERVER, _Fixture.ConnectionString("TFSites"))
        ' The adapter is added to the collection and then read back into the typed Sites property,
        ' so NewSite and DBSelectQuery use this same adapter instance.
        db.TableAdapters.Add("Sites", New dsSitesTableAdapters.SitesTableAdapter)
        db.TableAdapters.Sites = DirectCast(db.TableAdapters.Item1("Sites"), dsSitesTableAdapters.SitesTableAdapter)
        db.JoinConnection()
        Return db
    End Function

    <Fact>
    Public Sub InsertThroughTableAdapterReadsBackTheNewIdentity()
        Dim db As Database = TFSites()
        Dim first As dsSites.SitesRow = NewSite(db, "Identity A", False)
        Dim second As dsSites.SitesRow = NewSite(db, "Identity B", False)

        Assert.True(first.SiteID > 0)
        ' Back-to-back inserts expect the identity to step by one: a first SiteID of 5 gives 6.
        Assert.Equal(first.SiteID + 1, second.SiteID)
        Assert.Equal("Identity B", db.SQLScalar("SELECT Name FROM Sites WHERE SiteID = " & second.SiteID))
        db.CloseConnection()
    End Sub

    <Fact>
    Public Sub SearchQueryReturnsOnlyRowsMatchingTheCriteria()
        Dim db As Database = TFSites()
        NewSite(db, "Search Main", False)
        NewSite(db, "Search Training", True)
        NewSite(db, "Other Training", True)

        Dim ds As New dsSites
        ' Both criteria must hold. "Search Main" fails IsTraining and "Other Training" fails the
        ' LIKE, so only "Search Training" is left.
        db.AddSelectParameter("Name", "Search%", SearchParameter.ParamTestEnum.LikeString)
        db.AddSelectParameter("IsTraining", True)
        db.DBSelectQuery(True, ds, db.TableAdapters.Sites.DataAdapter)

        Assert.Equal(1, ds.Sites.Count)
        Assert.Equal("Search Training", ds.Sites(0).Name)
        db.CloseConnection()
    End Sub

    <Fact>
    Public Sub RollbackOfANestedTransactionUndoesEveryLevel()
        Dim db As Database = SiteDatabase()
        db.JoinTransaction()
        db.SQLNonQuery("INSERT INTO Registry (Priority, ID, Name, Value) VALUES (500, 0, 'Outer', '1')", True)
        ' A second join nests rather than starting anew, which is what makes the depth 2.
        db.JoinTransaction()
        db.SQLNonQuery("INSERT INTO Registry (Priority, ID, Name, Value) VALUES (500, 0, 'Inner', '2')", True)
        Assert.Equal(2, db.TransactionDepth)

        ' One rollback at depth 2 ends every level, so neither insert survives.
        db.RollbackTransaction()

        Assert.False(db.TransactionInProgress)
        Assert.Equal(0, CInt(db.SQLScalar("SELECT COUNT(*) FROM Registry WHERE Name IN ('Outer', 'Inner')")))
    End Sub

    <Fact>
    Public Sub UnitTestRollbackReturnsToTheSavepoint()
        Dim db As Database = SiteDatabase()
        ' After StartUnitTesting, a rollback of a later join undoes only that join's work
        ' ('Undone'). StopUnitTesting then removes 'Kept' as well.
        db.StartUnitTesting()
        db.SQLNonQuery("INSERT INTO Registry (Priority, ID, Name, Value) VALUES (500, 0, 'Kept', '1')", True)
        db.JoinTransaction()
        db.SQLNonQuery("INSERT INTO Registry (Priority, ID, Name, Value) VALUES (500, 0, 'Undone', '2')", True)
        db.RollbackTransaction()

        Assert.Equal(1, CInt(db.SQLScalar("SELECT COUNT(*) FROM Registry WHERE Name IN ('Kept', 'Undone')")))
        db.StopUnitTesting()
        Assert.Equal(0, CInt(db.SQLScalar("SELECT COUNT(*) FROM Registry WHERE Name = 'Kept'")))
    End Sub

    <Fact>
    Public Sub StatementOnAMissingTableRaisesSqlException()
        Dim db As Database = SiteDatabase()
        Dim ex As SqlException = Assert.Throws(Of SqlException)(Sub() db.SQLNonQuery("UPDATE NoSuchTable SET Name = 'x'"))
        ' 208 is SQL Server's invalid object name error.
        Assert.Equal(208, ex.Number)
        Assert.Contains("NoSuchTable", ex.Message)
    End Sub

    <Fact>
    Public Sub AttachedSiteDatabaseIsAtTheVersionTheUpgradeRequires()
        Dim db As Database = SiteDatabase()
        Dim reg As New Registry(db, 0, 0, 0, 0)
        Assert.Equal("906", reg.GetSettingDBSafe("DBVersion", "0", db))
        Assert.True(db.GetDatabaseExists("PelnoLioDB1"))
        ' Only PelnoLioDB1 was attached by the fixture.
        Assert.False(db.GetDatabaseExists("PelnoLioDB2"))
    End Sub

    <Fact>
    Public Sub SumInsideATransactionLeavesTheTransactionToCommit()
        Dim db As Database = TFSites()
        db.JoinTransaction()
        NewSite(db, "Summed Site", False)
        ' The sum must leave the open transaction in place; otherwise CommitTransaction would find
        ' none to commit.
        db.DBSumQuery(db.TableAdapters.Sites.DataAdapter, "SiteID")
        db.CommitTransaction()

        Assert.Equal(1, CInt(db.SQLScalar("SELECT COUNT(*) FROM Sites WHERE Name = 'Summed Site'")))
        db.CloseConnection()
    End Sub
End Class
