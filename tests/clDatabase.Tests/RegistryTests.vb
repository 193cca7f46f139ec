Imports clDatabase

''' <summary>
''' Settings kept in the site database's Registry table, each name at the priority (scope) first
''' assigned to it, read back by the Registry of a site, station or user.
''' </summary>
Public Class RegistryTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    Private ReadOnly _Fixture As SiteDatabaseFixture

    Public Sub New(ByVal fixture As SiteDatabaseFixture)
        _Fixture = fixture
    End Sub

    <Fact>
    Public Sub StationSettingIsReadOnlyByItsStationAndKeepsItsFirstPriority()
        Dim db As Database = _Fixture.SiteDatabase()
        Try
            Dim station11 As New Registry(db, 1, 0, 11, 5, False)
            Dim station12 As New Registry(db, 1, 0, 12, 5, False)

            station11.SaveSettingDB("ReceiptPrinter", "Front", Registry.Priority.Station, db, False, "")
            Assert.Equal("Front", station11.GetSettingDB("ReceiptPrinter", "None", db))
            Assert.Equal("None", station12.GetSettingDB("ReceiptPrinter", "None", db))

            ' Saved again as a site setting, the name stays a station setting.
            station12.SaveSettingDB("ReceiptPrinter", "Back", Registry.Priority.Site, db, False, "")
            Assert.Equal(Registry.Priority.Station, station12.GetSettingPriorityDB("ReceiptPrinter", db))
            Assert.Equal("Back", station12.GetSettingDB("ReceiptPrinter", "None", db))
            Assert.Equal("Front", station11.GetSettingDB("ReceiptPrinter", "None", db))
        Finally
            db.CloseConnection()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteWithAnOutdatedPriorValueLeavesTheSettingReadable()
        Dim db As Database = _Fixture.SiteDatabase()
        Try
            Dim site As New Registry(db, 1, 0, 11, 5, False)
            site.SaveSettingDB("DrawerLabel", "Main", db, False)

            ' The value changed since it was read as "Old": nothing is deleted, and it still reads.
            site.DeleteSettingDB("DrawerLabel", 1, 0, 0, True, True, db, False, "Old")
            Assert.Equal("Main", site.GetSettingDB("DrawerLabel", "None", db))
        Finally
            db.CloseConnection()
        End Try
    End Sub

End Class
