''' <summary>
''' What the program has once Main's licence check and login are behind it: a display, the site
''' database opened as Main opens it (InitializeForLogin, InitializeSite) and a user logged in.
''' Shared by all tests of the program, which run one after the other.
''' </summary>
Public Class ProgramFixture
    Implements IDisposable

    Public ReadOnly Display As New DisplayFixture
    Public ReadOnly Database As New SiteDatabaseFixture

    Public Sub New()
        OpenSite.Open(Database)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Database.Dispose()
        Display.Dispose()
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
