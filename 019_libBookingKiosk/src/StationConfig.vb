' Holds the SQL Server connection details and shared folder paths for this station. Fields start
' at built-in defaults, and DBFind overwrites them from config.ini. Call DBFind before reading
' DBConnectString or SharedUpdateFolder. Until then, or when the file is missing or unreadable,
' the defaults stand and ValidConfig is False. The file's first line is a version number that
' decides which later lines exist, so each field is read only when the version is high enough.
Imports System.IO

''' <summary>
''' The station's connection settings, read from the same config.ini that Lockdown writes
''' (one value a line, first line the file version).
''' </summary>
Public Class StationConfig
    Private _SharedFolder As String = "C:\Lockdown"
    Private _SharedFolderLocal As String = String.Empty
    Private _ServerName As String = Environment.MachineName
    Private _DefaultDatabaseName As String = ""
    ''' <summary>
    ''' Stays False until DBFind finishes reading the file without error.
    ''' </summary>
    Private _ValidConfig As Boolean
    Private _SQLServerInstanceName As String = "PRIDELOR"
    Private _SQLServerPassword As String = "<SQL_PASSWORD>"
    Private _SQLConnectTimeout As Integer = 60
    Private _SQLServerUser As String = "sa"
    Private _IsServer As Boolean = False
    Private _AllowSharedFolders As Boolean = True

    ReadOnly Property ValidConfig As Boolean
        Get
            Return _ValidConfig
        End Get
    End Property

    ReadOnly Property DefaultDatabaseName As String
        Get
            Return _DefaultDatabaseName
        End Get
    End Property

    ReadOnly Property SharedUpdateFolder As String
        Get
            ' A server, or a station allowed shared folders, uses the shared folder, so
            ' "\\srv\Share" gives "\\srv\Share\Upgrade"; any other station uses its local copy.
            If _AllowSharedFolders OrElse _IsServer Then Return Path.Combine(_SharedFolder, "Upgrade")
            Return Path.Combine(_SharedFolderLocal, "Upgrade")
        End Get
    End Property

    ''' <summary>The connect string of the named database.</summary>
    ReadOnly Property Item(ByVal DBName As String) As String
        Get
            Return DBConnectString(DBName)
        End Get
    End Property

    ReadOnly Property DBConnectString(ByVal DBName As String) As String
        Get
            Dim Instance As String = ""
            ' Example: server KIOSK1, instance SQL and database Main give data
            ' source="KIOSK1\SQL";initial catalog=Main;. An empty instance drops the backslash,
            ' and an empty DBName leaves out initial catalog, so the login's default database is
            ' used.
            If _SQLServerInstanceName.Length > 0 Then Instance = "\" & _SQLServerInstanceName
            Dim result As String = "packet size=4096;data source=""" & _ServerName & Instance & """;persist security info=False;"
            If DBName.Length > 0 Then result &= "initial catalog=" & DBName & ";"
            Return result & "User ID=" & _SQLServerUser & ";Password=" & _SQLServerPassword & ";Connect Timeout=" & _SQLConnectTimeout & ";Integrated Security = false"
        End Get
    End Property

    ''' <summary>config.ini one folder above the program, else beside it.</summary>
    ReadOnly Property ConfigFilename As String
        Get
            Dim diApp As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            ' With BaseDirectory C:\App\bin, the search looks first for C:\App\config.ini. A drive
            ' root has no parent, so in that case only the program folder is tried.
            If diApp.Parent IsNot Nothing Then
                Dim fiConfig As New FileInfo(Path.Combine(diApp.Parent.FullName, "config.ini"))
                If fiConfig.Exists Then Return fiConfig.FullName
            End If
            Return Path.Combine(diApp.FullName, "config.ini")
        End Get
    End Property

    Sub DBFind()
        DBFind(ConfigFilename)
    End Sub

    Sub DBFind(ByVal ConfigFile As String)
        Try
            If Not File.Exists(ConfigFile) Then
                _ValidConfig = False
                Exit Sub
            End If
            Using sr As New StreamReader(ConfigFile)
                ' A non-numeric first line throws here, and the Catch marks the config invalid.
                Dim INIVer As Integer = CInt(sr.ReadLine)
                _SharedFolder = sr.ReadLine
                ' Files before version 12 have no local folder line, so the local path copies the
                ' shared one.
                If INIVer > 11 Then _SharedFolderLocal = sr.ReadLine Else _SharedFolderLocal = _SharedFolder
                _ServerName = sr.ReadLine
                If INIVer > 1 Then sr.ReadLine() 'server shared folder
                If INIVer > 2 Then _DefaultDatabaseName = sr.ReadLine
                If INIVer > 3 Then
                    _SQLServerInstanceName = sr.ReadLine
                    Dim strEncrypted As String = sr.ReadLine
                    ' A file that ends early gives Nothing here and Trim throws, so the whole
                    ' config becomes invalid. Fields read before that point keep their new values.
                    If strEncrypted.Trim.Length > 0 Then _SQLServerPassword = Encryption.Decrypt(strEncrypted, "<ENCRYPTION_KEY>")
                End If
                If INIVer > 4 Then
                    Try
                        _SQLConnectTimeout = CInt(sr.ReadLine)
                    Catch ex As Exception
                        ' A bad timeout line falls back to 60 seconds without making the file
                        ' invalid.
                        _SQLConnectTimeout = 60
                    End Try
                End If
                If INIVer > 5 Then _SQLServerUser = sr.ReadLine
                If INIVer > 6 Then sr.ReadLine() : sr.ReadLine() 'shared folder user and password
                If INIVer > 7 Then sr.ReadLine() 'service user name
                If INIVer > 8 Then sr.ReadLine() 'booking upgrade port
                If INIVer > 9 Then sr.ReadLine() 'hide sites
                If INIVer > 10 Then sr.ReadLine() 'manual config
                If INIVer > 11 Then
                    Dim isServerRole As String = sr.ReadLine
                    Dim allowSharedFoldersLine As String = sr.ReadLine
                    ' Any text other than exactly "False", including a missing line, counts as a
                    ' server. Shared folders are allowed only when the line is exactly "True".
                    _IsServer = Not (isServerRole IsNot Nothing AndAlso isServerRole.Trim = "False")
                    _AllowSharedFolders = (allowSharedFoldersLine IsNot Nothing AndAlso allowSharedFoldersLine.Trim = "True")
                End If
            End Using
            _ValidConfig = True
        Catch ex As Exception
            _ValidConfig = False
        End Try
    End Sub

End Class
