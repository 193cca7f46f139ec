''' <summary>
''' An entity saved through TableBase and found again through its list, inside the database
''' transaction of the thread's Globals, against the SQL Server stand-in.
''' </summary>
Public Class EntityTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    Private ReadOnly _Fixture As SiteDatabaseFixture

    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        _Fixture = Fixture
        Globals.InitGlobalSettings()
        Dim db As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER, Fixture.ConnectionString("PelnoLioDB1"))
        db.TableAdapters.Add("Tags", New clDatabase.dsTagsTableAdapters.TagsTableAdapter)
        db.TableAdapters.Tags = DirectCast(db.TableAdapters.Item1("Tags"), clDatabase.dsTagsTableAdapters.TagsTableAdapter)
        db.TableAdapters.Add("Forfeitures", New clDatabase.dsForfeituresTableAdapters.ForfeituresTableAdapter)
        db.TableAdapters.Forfeitures = DirectCast(db.TableAdapters.Item1("Forfeitures"), clDatabase.dsForfeituresTableAdapters.ForfeituresTableAdapter)
        db.JoinConnection()
        Globals.GlobalSettings.Database = db
    End Sub

    <Fact>
    Public Sub ATagIsInsertedUpdatedAndFoundThroughItsListUntilTheTransactionRollsBack()
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim Tags As New TagList
        db.JoinTransaction()
        Try
            Dim NewTag As New Tag
            NewTag.Name = "Sweep " & Guid.NewGuid().ToString("N").Substring(0, 8)
            NewTag.IsActive = True
            NewTag.DBNew()
            Assert.False(NewTag.IsNew)

            NewTag.CheckMemo = "Quarterly"
            NewTag.DBUpdate()

            Tags.DBFind(TagList.DBFindEnum.ByName, NewTag.Name)
            Assert.Equal(1, Tags.Count)
            Assert.Equal("Quarterly", Tags(0).CheckMemo)
        Finally
            db.RollbackTransaction()
        End Try

        Tags.DBFind(TagList.DBFindEnum.All)
        Assert.DoesNotContain(Tags.Cast(Of Tag), Function(t) t.CheckMemo = "Quarterly")
    End Sub

    <Fact>
    Public Sub AForfeitureFoundByIDIsThatOneAlone()
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim Forfeitures As New ForfeitureList
        db.JoinTransaction()
        Try
            Dim First As New Forfeiture
            First.ForfeitureDate = #1/2/2020#
            First.DBNew()
            Dim Second As New Forfeiture
            Second.ForfeitureDate = #1/3/2020#
            Second.DBNew()

            Forfeitures.DBFind(True, ForfeitureList.DBFindEnum.ByForfeitureID, Second.ForfeitureID)
            Assert.Equal(1, Forfeitures.Count)
            Assert.Contains(Forfeitures, Function(f) f.ForfeitureID = Second.ForfeitureID)
        Finally
            db.RollbackTransaction()
        End Try
    End Sub

    <Fact>
    Public Sub AFundWhoseNameHasAnApostropheIsFoundByName()
        Dim Funds As New FinancialEntityList
        Funds.NewEntity().Name = "SHERIFF'S FUND"
        Assert.Equal("SHERIFF'S FUND", Funds.Find(FinancialEntityList.FindEnum.ByName, "SHERIFF'S FUND").Name)
    End Sub

End Class
