''' <summary>
''' An entity saved through TableBase and found again through its list, inside the database
''' transaction of the thread's Globals, against the SQL Server stand-in.
''' </summary>
Public Class EntityTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    Private ReadOnly _Fixture As SiteDatabaseFixture

    ''' <summary>
    ''' Runs before each test. It initialises the globals afresh and gives them a Database on the
    ''' fixture's PelnoLioDB1 connection, with only the Tags and Forfeitures adapters.
    ''' </summary>
    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        _Fixture = Fixture
        Globals.InitGlobalSettings()
        Dim db As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER, Fixture.ConnectionString("PelnoLioDB1"))
        db.TableAdapters.Add("Tags", New clDatabase.dsTagsTableAdapters.TagsTableAdapter)
        ' Each adapter is added by name and then also set on its typed property, cast back from
        ' the named entry, so both routes reach the same object.
        db.TableAdapters.Tags = DirectCast(db.TableAdapters.Item1("Tags"), clDatabase.dsTagsTableAdapters.TagsTableAdapter)
        db.TableAdapters.Add("Forfeitures", New clDatabase.dsForfeituresTableAdapters.ForfeituresTableAdapter)
        db.TableAdapters.Forfeitures = DirectCast(db.TableAdapters.Item1("Forfeitures"), clDatabase.dsForfeituresTableAdapters.ForfeituresTableAdapter)
        ' The connection is joined here, before any test opens a transaction on it.
        db.JoinConnection()
        ' Lists and items reach the database through Globals, so the Database must be set there
        ' before any DBNew or DBFind.
        Globals.GlobalSettings.Database = db
    End Sub

    <Fact>
    Public Sub ATagIsInsertedUpdatedAndFoundThroughItsListUntilTheTransactionRollsBack()
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim Tags As New TagList
        ' Every change below runs inside this transaction. Finally rolls it back even if an
        ' assertion fails.
        db.JoinTransaction()
        Try
            Dim NewTag As New Tag
            NewTag.Name = "Sweep " & Guid.NewGuid().ToString("N").Substring(0, 8)
            NewTag.IsActive = True
            NewTag.DBNew()
            ' DBNew clears IsNew once the row is inserted.
            Assert.False(NewTag.IsNew)

            NewTag.CheckMemo = "Quarterly"
            NewTag.DBUpdate()

            ' The find by name runs inside the same transaction, so it sees the uncommitted insert
            ' and update.
            Tags.DBFind(TagList.DBFindEnum.ByName, NewTag.Name)
            Assert.Equal(1, Tags.Count)
            Assert.Equal("Quarterly", Tags(0).CheckMemo)
        Finally
            db.RollbackTransaction()
        End Try

        ' After the rollback, neither the insert nor the memo update remains, so no tag carries
        ' the memo.
        Tags.DBFind(TagList.DBFindEnum.All)
        Assert.DoesNotContain(Tags.Cast(Of Tag), Function(t) t.CheckMemo = "Quarterly")
    End Sub

    <Fact>
    Public Sub AForfeitureFoundByIDIsThatOneAlone()
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim Forfeitures As New ForfeitureList
        db.JoinTransaction()
        Try
            ' Two rows are saved so that the find by ID has another row to leave out.
            Dim First As New Forfeiture
            First.ForfeitureDate = #1/2/2020#
            First.DBNew()
            Dim Second As New Forfeiture
            Second.ForfeitureDate = #1/3/2020#
            Second.DBNew()

            ' A count of 1 together with the second's ID shows the find returned that row and not
            ' the first.
            Forfeitures.DBFind(True, ForfeitureList.DBFindEnum.ByForfeitureID, Second.ForfeitureID)
            Assert.Equal(1, Forfeitures.Count)
            Assert.Contains(Forfeitures, Function(f) f.ForfeitureID = Second.ForfeitureID)
        Finally
            db.RollbackTransaction()
        End Try
    End Sub

    <Fact>
    Public Sub AFundWhoseNameHasAnApostropheIsFoundByName()
        ' The list exists only in memory. NewEntity adds the entity to it, and Find by name must
        ' match the apostrophe as written.
        Dim Funds As New FinancialEntityList
        Funds.NewEntity().Name = "SHERIFF'S FUND"
        Assert.Equal("SHERIFF'S FUND", Funds.Find(FinancialEntityList.FindEnum.ByName, "SHERIFF'S FUND").Name)
    End Sub

End Class

''' <summary>
''' Transaction finds of an opened site: status changes after a transaction, the most recent of a
''' customer's invoices, and the no-gap search under a day-first culture.
''' </summary>
Public Class TransactionFindTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    ''' <summary>
    ''' Each test opens the site again on the shared fixture.
    ''' </summary>
    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        OpenSite.Open(Fixture)
    End Sub

    ''' <summary>
    ''' Saves a posted transaction of the given type for an entity, with its written and posted
    ''' dates both set to Posted. InvoiceID is 0 unless it is given.
    ''' </summary>
    Private Function Post(ByVal EntityID As Long, ByVal Type As Transaction.TransactionType, ByVal Posted As Date, Optional ByVal InvoiceID As Long = 0) As Transaction
        Dim Trans As Transaction = Globals.GlobalSettings.TransactionFactory.NewTransaction
        Trans.PrimaryEntityID = EntityID
        Trans.Type = Type
        Trans.InvoiceID = InvoiceID
        Trans.DateWritten = Posted
        Trans.DatePosted = Posted
        Trans.IsPosted = True
        Trans.DBNew()
        Return Trans
    End Function

    <Fact>
    Public Sub TheStatusChangesAfterATransactionAreTheLaterOnes()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("STA" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        ' A close followed by a reopen of the same resident.
        Dim Closed As Transaction = Post(Resident.EntityID, Transaction.TransactionType.CloseEntity, Now)
        Dim Reopened As Transaction = Post(Resident.EntityID, Transaction.TransactionType.OpenEntity, Now)

        Dim Found As New TransactionList
        ' Searching after the close transaction's ID leaves the close itself out and returns only
        ' the reopen.
        Found.DBFindTop(True, TransactionList.DBFindEnum.MostRecentStatusTransactionsAfterTransID, Closed.TransactionID, Resident.EntityID, 10, 0, True)
        Assert.Equal({Reopened.TransactionID}, Found.Cast(Of Transaction).Select(Function(t) t.TransactionID))
    End Sub

    <Fact>
    Public Sub TheMostRecentPostedInvoiceOfANumberIsTheNewest()
        Dim Customer As FinancialEntity = OpenSite.OpenEntity("CUS" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Customer, 0)
        ' Two postings share invoice 770001, one two days ago and one yesterday. Only the later
        ' one is returned.
        Post(Customer.EntityID, Transaction.TransactionType.CustomerInvoice, Now.AddDays(-2), 770001)
        Dim Newest As Transaction = Post(Customer.EntityID, Transaction.TransactionType.CustomerInvoice, Now.AddDays(-1), 770001)

        Dim Found As New TransactionList
        Found.DBFind(True, TransactionList.DBFindEnum.CustomerInvoiceMostRecentByInvoiceID, Customer.EntityID, 770001)
        Assert.Equal({Newest.TransactionID}, Found.Cast(Of Transaction).Select(Function(t) t.TransactionID))
    End Sub

    <Fact>
    Public Sub TheNoGapSearchFindsItsPeriodUnderADayFirstCulture()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("NGS" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        ' Day numbers above 12 cannot be read as months, so a date confused between month-first
        ' and day-first text under en-GB would miss these postings.
        Dim First As Transaction = Post(Resident.EntityID, Transaction.TransactionType.NewMedia, #2/13/2031#)
        Dim Last As Transaction = Post(Resident.EntityID, Transaction.TransactionType.NewMedia, #2/14/2031#)

        Dim Saved As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim Found As New TransactionList
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            ' The range starts a day before the first posting and ends a day after the last.
            Found.DBFind(True, TransactionList.DBFindEnum.AllTransactionsNoSkippedIDs, 0, 0, #2/12/2031#, #2/15/2031#)
        Finally
            ' The culture is put back in Finally, so later code runs under the thread's own
            ' culture.
            Threading.Thread.CurrentThread.CurrentCulture = Saved
        End Try
        Assert.Contains(Found.Cast(Of Transaction), Function(t) t.TransactionID = First.TransactionID)
        Assert.Contains(Found.Cast(Of Transaction), Function(t) t.TransactionID = Last.TransactionID)
    End Sub

End Class
