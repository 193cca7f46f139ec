''' <summary>
''' Site options read and saved through the site's UserOptions, as the options screen does.
''' </summary>
Public Class UserOptionsTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        OpenSite.Open(Fixture)
    End Sub

    <Fact>
    Public Sub TheARMMSFileFilterReadsItsDefaultPatternAndKeepsTheOneSaved()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Assert.Equal("SBSO_*.txt", Options.ARMMSFileFilter(""))
        Options.ARMMSFileFilter("") = "ARMMS_*.csv"
        Assert.Equal("ARMMS_*.csv", Options.ARMMSFileFilter(""))
    End Sub

End Class
