' Stand-in for SQL Server (stubs/SqlServer): the databases, one SQLite file each (<name>.sqlite)
' in the data folder. A missing TFSites is made from TFSites.sql; a site database that is
' attached or created is made from SiteDatabase.sql (the schema files ship with 020_libLockdown).
Imports Mono.Data.Sqlite

''' <summary>
''' Maps each database name to a SQLite file in the data folder, and FileOf finds that file by name
''' whatever its case. CreateDatabase builds the file under a ".new" name and moves it into place
''' only after its schema script has committed, so a script that fails leaves no database under the
''' real name.
''' </summary>
Public Class DatabaseHost
    Public ReadOnly DataFolder As String
    Public ReadOnly SchemaFolder As String
    Private ReadOnly _Lock As New Object

    Public Sub New(dataFolder As String, schemaFolder As String)
        Me.DataFolder = Path.GetFullPath(dataFolder)
        Directory.CreateDirectory(Me.DataFolder)
        If String.IsNullOrEmpty(schemaFolder) Then schemaFolder = FindSchemaFolder()
        Me.SchemaFolder = schemaFolder
        SqlFunctions.Register()
    End Sub

    ''' <summary>Looks upward from the program's folder for 020_libLockdown/src/Schema.</summary>
    Private Shared Function FindSchemaFolder() As String
        For Each start As String In {AppDomain.CurrentDomain.BaseDirectory, Path.GetDirectoryName(GetType(DatabaseHost).Assembly.Location)}
            Dim d As New DirectoryInfo(start)
            While d IsNot Nothing
                Dim candidate As String = Path.Combine(d.FullName, "020_libLockdown", "src", "Schema")
                If Directory.Exists(candidate) Then Return candidate
                d = d.Parent
            End While
        Next
        Return Nothing
    End Function

    ''' <summary>The file of a database, matched without regard to case.</summary>
    Public Function FileOf(name As String) As String
        For Each f As String In Directory.GetFiles(DataFolder, "*.sqlite")
            If Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase) Then Return f
        Next
        Return Path.Combine(DataFolder, name & ".sqlite")
    End Function

    Public Function Exists(name As String) As Boolean
        If name.Equals("master", StringComparison.OrdinalIgnoreCase) OrElse name.Equals("tempdb", StringComparison.OrdinalIgnoreCase) Then Return True
        Return File.Exists(FileOf(name))
    End Function

    Public Function DatabaseNames() As List(Of String)
        Dim names As New List(Of String) From {"master", "tempdb"}
        For Each f As String In Directory.GetFiles(DataFolder, "*.sqlite")
            Dim n As String = Path.GetFileNameWithoutExtension(f)
            If Not names.Contains(n, StringComparer.OrdinalIgnoreCase) Then names.Add(n)
        Next
        Return names
    End Function

    Public Sub CreateMissingFromSchema()
        If Not Exists("TFSites") Then CreateDatabase("TFSites", "TFSites.sql")
    End Sub

    ''' <summary>Creates the database file and runs the schema script (or none) in it.</summary>
    Public Sub CreateDatabase(name As String, schemaFile As String)
        SyncLock _Lock
            If Exists(name) Then Throw New SqlErrorException(1801, "Database '" & name & "' already exists. Choose a different database name.")
            Dim script As String = Nothing
            If schemaFile IsNot Nothing Then
                If SchemaFolder Is Nothing Then Throw New SqlErrorException(5120, "No schema folder to create database '" & name & "' from.")
                script = File.ReadAllText(Path.Combine(SchemaFolder, schemaFile))
            End If
            Dim target As String = FileOf(name)
            Dim building As String = target & ".new"
            If File.Exists(building) Then File.Delete(building)
            Using s As New Session(Me)
                s.OpenFile(name, building)
                If script IsNot Nothing Then
                    s.Execute("BEGIN TRANSACTION", Nothing, New List(Of StatementResult))
                    s.Execute(script, Nothing, New List(Of StatementResult))
                    s.Execute("COMMIT", Nothing, New List(Of StatementResult))
                End If
            End Using
            File.Move(building, target)
        End SyncLock
    End Sub

    Public Sub DropDatabase(name As String)
        If Not Exists(name) Then Throw New SqlErrorException(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
        Dim f As String = FileOf(name)
        ' Unlike SQL Server, which refuses to drop a database that is in use, this deletes the
        ' file without looking at any open session.
        File.Delete(f)
        For Each extra As String In {"-wal", "-shm", "-journal"}
            If File.Exists(f & extra) Then File.Delete(f & extra)
        Next
    End Sub

    ''' <summary>A site database that is attached gets the blank site schema when its file is missing.</summary>
    Public Sub AttachDatabase(name As String)
        If Not Exists(name) Then CreateDatabase(name, "SiteDatabase.sql")
    End Sub

    Public Shared Function OpenSqlite(file As String) As SqliteConnection
        Dim cn As New SqliteConnection("Data Source=" & file & ";Version=3;Pooling=False")
        cn.Open()
        Using c As SqliteCommand = cn.CreateCommand()
            c.CommandText = "PRAGMA busy_timeout = 30000"
            c.ExecuteNonQuery()
        End Using
        Return cn
    End Function
End Class
