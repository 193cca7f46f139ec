' Holds a station's connection and folder settings and persists them in a config.ini with one
' value per line, whose first line is a format version. DBUpdate always writes the current format.
' DBFind reads the same fields in the same order, skipping any field newer than the file's
' version, so older files fall back to defaults or to earlier fields. Both methods set ValidConfig
' to report whether the last load or save finished without an exception. SharedFolder and the
' folder properties built on it switch between the shared and local folders depending on
' AllowSharedFolders and IsServer, and DBConnectString assembles SQL Server connection strings
' from the loaded server, instance, user, password and timeout.
Imports System.IO

Public Class StationConfig
    Private _ServerSharedFolder As String = ""
    Private _SharedFolder As String
    Private _SharedFolderLocal As String = String.Empty

    Private _ServerName As String
    Private _DefaultDatabaseName As String = ""
    Private _ValidConfig As Boolean
    Private _SQLServerInstanceName As String = "PRIDELOR"

    Private _SQLServerPassword As String = "<SQL_PASSWORD>"
    Private _SQLServerPassword2 As String = "<SQL_PASSWORD_2>"   'Change password on workstation to a hardcoded value gleaned from data found in SQL Server itself.
    Private _SQLConnectTimeout As Integer = 60
    Private _SQLServerUser As String = "sa"

    Private _SharedFolderUser As String = ""
    Private _SharedFolderPassword As String = ""

    Private _ServiceUserName As String = "Lockdown"

    Private _BookingUpgradePort As String = "0"    'BookingKiosk upgrade uses this port on workstations during upgrade.

    Private _HideSites As Boolean = False
    Private _ManualConfig As Boolean = False
    Private _IsServer As Boolean = False
    Private _AllowSharedFolders As Boolean = True

    ''' <summary>
    ''' DBUpdate writes this as the first line. DBFind reads each field only when the file's version
    ''' is above the number at which that field was added, so raising this needs a matching branch
    ''' in DBFind and a matching write position.
    ''' </summary>
    Private Const INI_VERSION = 12

    ReadOnly Property ValidConfig As Boolean
        Get
            Return _ValidConfig
        End Get
    End Property
    ''' <summary>
    ''' A station that neither allows shared folders nor is the server uses the local folder. The
    ''' setter targets the same field the getter would return, so a value set while the switch is
    ''' one way is not seen after it flips.
    ''' </summary>
    Property SharedFolder As String
        Get
            If AllowSharedFolders OrElse IsServer Then
                Return _SharedFolder
            End If
            Return _SharedFolderLocal
        End Get
        Set(ByVal value As String)
            If AllowSharedFolders OrElse IsServer Then
                _SharedFolder = Value
            Else
                _SharedFolderLocal = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the shared folder field directly, ignoring the switch in SharedFolder.
    ''' </summary>
    Property StationConfigSharedFolder As String
        Get
            Return _SharedFolder
        End Get
        Set(value As String)
            _SharedFolder = value
        End Set
    End Property

    Property SharedFolderLocal As String
        Get
            Return _SharedFolderLocal
        End Get
        Set(ByVal value As String)
            _SharedFolderLocal = value
        End Set
    End Property

    ReadOnly Property SharedSignatureFolder As String
        Get
            Return SharedFolder & "\Signatures"
        End Get
    End Property

    ReadOnly Property SharedUpdateFolder As String
        Get
            Return System.IO.Path.Combine(SharedFolder, "Upgrade")
        End Get
    End Property

    Property SharedFolderUser As String
        Get
            Return _SharedFolderUser
        End Get
        Set(value As String)
            _SharedFolderUser = value
        End Set
    End Property

    Property SharedFolderPassword As String
        Get
            Return _SharedFolderPassword
        End Get
        Set(value As String)
            _SharedFolderPassword = value
        End Set
    End Property

    Property ServerSharedFolder As String
        Get
            Return Me._ServerSharedFolder
        End Get
        Set(ByVal value As String)
            Me._ServerSharedFolder = value
        End Set
    End Property

    Public Property SQLInstanceName As String
        Get
            Return _SQLServerInstanceName
        End Get
        Set(value As String)
            _SQLServerInstanceName = Value
        End Set
    End Property

    Property ServiceUserName As String
        Get
            Return _ServiceUserName
        End Get
        Set(value As String)
            _ServiceUserName = value
        End Set
    End Property

    Public WriteOnly Property SQLPassword As String
        Set(ByVal value As String)
            _SQLServerPassword = value
        End Set
    End Property

    ''' <summary>
    ''' Encrypted with the same key DBUpdate uses for the SQL password line, so the result matches
    ''' what the file stores.
    ''' </summary>
    Public ReadOnly Property EncryptedSQLPassword As String
        Get
            Return Encryption.Encrypt(_SQLServerPassword, "<ENCRYPTION_KEY>")
        End Get
    End Property

    Public Property SQLUser As String
        Get
            Return Me._SQLServerUser
        End Get
        Set(ByVal value As String)
            Me._SQLServerUser = value
        End Set
    End Property

    ''' <summary>
    ''' Follows the SharedFolder switch, unlike ServerDatabaseFolder, which always uses the server's
    ''' shared folder.
    ''' </summary>
    ReadOnly Property DatabaseFolder As String
        Get
            Return Me.SharedFolder & "\Database"
        End Get
    End Property

    ReadOnly Property ServerDatabaseFolder As String
        Get
            Return Me._ServerSharedFolder & "\Database"
        End Get
    End Property

    ReadOnly Property SQLTimeout As Integer
        Get
            Return Me._SQLConnectTimeout
        End Get
    End Property

    ''' <summary>
    ''' The port is kept as text from the file: 8081 gives 8081, while non-numeric text gives 0.
    ''' </summary>
    ReadOnly Property BookingKioskUpgradePort As Integer
        Get
            If modMisc.IsInteger(_BookingUpgradePort) Then
                Return _BookingUpgradePort
            Else
                Return 0
            End If
        End Get
    End Property

    Property HideSites As Boolean
        Get
            Return _HideSites
        End Get
        Set(ByVal value As Boolean)
            _HideSites = value
        End Set
    End Property

    Property ManualConfig As Boolean
        Get
            Return _ManualConfig
        End Get
        Set(ByVal value As Boolean)
            _ManualConfig = value
        End Set
    End Property

    Property IsServer As Boolean
        Get
            Return _IsServer
        End Get
        Set(ByVal value As Boolean)
            _IsServer = value
        End Set
    End Property

    Property AllowSharedFolders As Boolean
        Get
            Return _AllowSharedFolders
        End Get
        Set(ByVal value As Boolean)
            _AllowSharedFolders = value
        End Set
    End Property

    ''' <summary>
    ''' A site code of " ABC " gives SharedFolder\ABC, while a blank code with SiteID 7 gives
    ''' SharedFolder\Site7.
    ''' </summary>
    ReadOnly Property SiteFolder As String
        Get
            Dim strSiteFolder As String = ""
            If GlobalSettings.Site.Code.Trim.Length > 0 Then
                strSiteFolder = Me.SharedFolder & "\" & GlobalSettings.Site.Code.Trim
            Else
                strSiteFolder = Me.SharedFolder & "\Site" & GlobalSettings.Site.SiteID
            End If
            Return strSiteFolder
        End Get
    End Property

    ''' <summary>
    ''' Tries to create a missing folder and swallows any error, then checks again with a fresh
    ''' DirectoryInfo, so False means the folder neither existed nor could be made.
    ''' </summary>
    Public Function SiteFolderPresent() As Boolean
        Dim di As New DirectoryInfo(SiteFolder)
        If di.Exists Then Return True
        Try
            di.Create()
        Catch ex As Exception
        End Try
        di = New DirectoryInfo(SiteFolder)
        If di.Exists Then Return True
        Return False
    End Function

    Property ServerName As String
        Get
            Return Me._ServerName
        End Get
        Set(ByVal value As String)
            Me._ServerName = value
        End Set
    End Property

    ReadOnly Property DefaultDatabaseName As String
        Get
            Return Me._DefaultDatabaseName
        End Get
    End Property

    ''' <summary>
    ''' The instance is appended after a backslash only when set, so server SRV with instance X
    ''' gives data source SRV\X, and an empty instance gives just SRV. With no DBName the string has
    ''' no initial catalog, so the connection opens the login's default database.
    ''' </summary>
    ReadOnly Property DBConnectString(Optional ByVal DBName As String = "") As String
        Get
            Dim Instance As String = ""
            If Me._SQLServerInstanceName.Length > 0 Then Instance = "\" & Me._SQLServerInstanceName

            If DBName.Length > 0 Then
                Return "packet size=4096;data source=""" & Me._ServerName & Instance & """;persist security info=False;initial catalog=" & DBName & ";User ID=" & Me._SQLServerUser & ";Password=" & Me._SQLServerPassword & ";Connect Timeout=" & Me._SQLConnectTimeout & ";Integrated Security = false "
            Else
                Return "packet size=4096;data source=""" & Me._ServerName & Instance & """;persist security info=False;User ID=" & Me._SQLServerUser & ";Password=" & Me._SQLServerPassword & ";Connect Timeout=" & Me._SQLConnectTimeout & ";Integrated Security = false"
            End If
        End Get
    End Property


    Public Sub DBUpdate()
        DBUpdate(ConfigFilename)
    End Sub

    ''' <summary>
    ''' The write order here is the read order DBFind expects, so inserting or moving a line shifts
    ''' every later field. FileMode.Create replaces any existing file. Any exception leaves
    ''' ValidConfig False.
    ''' </summary>
    Public Sub DBUpdate(ByVal ConfigFile As String)
        Try
            Dim fs As New FileStream(ConfigFile, FileMode.Create, FileAccess.Write)
            Dim sw As New StreamWriter(fs)

            sw.WriteLine(INI_VERSION)

            sw.WriteLine(Me._SharedFolder)
            sw.WriteLine(_SharedFolderLocal)
            sw.WriteLine(Me._ServerName)
            sw.WriteLine(Me._ServerSharedFolder)
            sw.WriteLine(Me._DefaultDatabaseName)
            sw.WriteLine(Me._SQLServerInstanceName)
            sw.WriteLine(Encryption.Encrypt(Me._SQLServerPassword, "<ENCRYPTION_KEY>"))
            sw.WriteLine(Me._SQLConnectTimeout)
            sw.WriteLine(Me._SQLServerUser)
            sw.WriteLine(Me._SharedFolderUser)
            sw.WriteLine(Encryption.Encrypt(Me._SharedFolderPassword, "<SHARED_FOLDER_KEY>"))
            sw.WriteLine(Me._ServiceUserName)
            sw.WriteLine(Me._BookingUpgradePort)

            ' These two blank lines sit where DBFind reads the HideSites and ManualConfig markers,
            ' so a file written here loads both as False.
            sw.WriteLine(String.Empty)
            sw.WriteLine(String.Empty)
            ' Booleans are written as True or False, the exact text DBFind compares against.
            sw.WriteLine(Me._IsServer)
            sw.WriteLine(Me._AllowSharedFolders)

            sw.Close()
            fs.Close()

            Me._ValidConfig = True
        Catch ex As Exception
            Me._ValidConfig = False
        End Try
    End Sub

    Sub DBFind()
        DBFind(ConfigFilename)
    End Sub

    ''' <summary>
    ''' A missing file leaves every field at its current value and sets ValidConfig False. A first
    ''' line that is not a number makes CInt throw, which the outer catch also turns into
    ''' ValidConfig False.
    ''' </summary>
    Sub DBFind(ByVal ConfigFile As String)
        Try

            Dim fi As New FileInfo(ConfigFile)
            If fi.Exists Then

                Dim fs As New FileStream(ConfigFile, FileMode.Open, FileAccess.Read)
                Dim sr As New StreamReader(fs)

                Dim INIVer = sr.ReadLine
                Me._SharedFolder = sr.ReadLine
                ' Files at version 11 or lower have no local folder line, so the local folder
                ' copies the shared one. A version 3 file, for example, yields shared folder,
                ' server name, server shared folder and database name, and reading stops there.
                If CInt(INIVer) > 11 Then
                    Me._SharedFolderLocal = sr.ReadLine
                Else
                    Me._SharedFolderLocal = Me._SharedFolder
                End If
                Me._ServerName = sr.ReadLine
                If CInt(INIVer) > 1 Then
                    Me._ServerSharedFolder = sr.ReadLine
                Else
                    Me._ServerSharedFolder = Me._SharedFolder
                End If
                If CInt(INIVer) > 2 Then
                    Me._DefaultDatabaseName = sr.ReadLine
                End If
                If CInt(INIVer) > 3 Then
                    Me._SQLServerInstanceName = sr.ReadLine
                    Dim strEncrypted = sr.ReadLine
                    ' A blank password line keeps the password already in memory instead of
                    ' decrypting an empty value.
                    If strEncrypted.Trim.Length > 0 Then
                        Me._SQLServerPassword = Encryption.Decrypt(strEncrypted, "<ENCRYPTION_KEY>")
                    End If
                End If
                If CInt(INIVer) > 4 Then
                    Try
                        ' An unreadable timeout falls back to 60 seconds instead of failing the
                        ' whole load.
                        Me._SQLConnectTimeout = CInt(sr.ReadLine)
                    Catch ex As Exception
                        Me._SQLConnectTimeout = 60
                    End Try
                End If
                If CInt(INIVer) > 5 Then
                    Me._SQLServerUser = sr.ReadLine
                End If
                If CInt(INIVer) > 6 Then
                    Me._SharedFolderUser = sr.ReadLine
                    Dim strEncrypted = sr.ReadLine
                    If strEncrypted.Trim.Length > 0 Then
                        Me._SharedFolderPassword = Encryption.Decrypt(strEncrypted, "<SHARED_FOLDER_KEY>")
                    End If
                End If
                If CInt(INIVer) > 7 Then
                    Dim strServiceUserName = sr.ReadLine
                    ' A blank line keeps the default service user name.
                    If strServiceUserName.Trim.Length > 0 Then
                        Me._ServiceUserName = strServiceUserName
                    End If
                End If
                If CInt(INIVer) > 8 Then
                    Dim strupgradeport = sr.ReadLine
                    ' Empty text keeps the stored port, which starts as 0.
                    If strupgradeport.Length > 0 Then
                        Me._BookingUpgradePort = strupgradeport
                    End If
                End If
                If CInt(INIVer) > 9 Then
                    Dim hideSitesLine As Object = sr.ReadLine
                    ' Only the word HIDESITES, in any case and with surrounding spaces trimmed,
                    ' turns the option on.
                    If hideSitesLine IsNot Nothing AndAlso hideSitesLine.Length > 0 AndAlso hideSitesLine.Trim.ToUpper = "HIDESITES" Then Me.HideSites = True Else Me.HideSites = False
                End If
                If CInt(INIVer) > 10 Then
                    Dim manualConfigLine As String = sr.ReadLine
                    If manualConfigLine IsNot Nothing AndAlso manualConfigLine.Length > 0 AndAlso manualConfigLine.Trim.ToUpper = "MANUAL" Then
                        Me._ManualConfig = True
                    Else
                        Me._ManualConfig = False
                    End If
                End If
                If CInt(INIVer) > 11 Then
                    Dim isServerRole As String = sr.ReadLine
                    Dim allowSharedFoldersLine As String = sr.ReadLine
                    ' These comparisons are case-sensitive and have opposite defaults. IsServer is
                    ' True unless the line is exactly False, so an empty line makes the station a
                    ' server, while AllowSharedFolders is True only when the line is exactly True.
                    Me._IsServer = (If(isServerRole IsNot Nothing AndAlso isServerRole.Length > 0 AndAlso isServerRole.Trim = "False", False, True))
                    Me._AllowSharedFolders = (If(allowSharedFoldersLine IsNot Nothing AndAlso allowSharedFoldersLine.Length > 0 AndAlso allowSharedFoldersLine.Trim = "True", True, False))
                End If

                sr.Close()
                fs.Close()

                Me._ValidConfig = True
            Else
                Me._ValidConfig = False
            End If

        Catch ex As Exception
            Me._ValidConfig = False
        End Try
    End Sub

    ''' <summary>
    ''' Prefers config.ini in the parent of the running executable's folder. For an executable in
    ''' folder A\B it tries A\config.ini and falls back to A\B\config.ini, which is returned even if
    ''' it does not exist.
    ''' </summary>
    ReadOnly Property ConfigFilename As String
        Get
            Dim strConfigFilename As String = String.Empty
            'Look one folder up from the current module.
            Dim FIAppPath As New FileInfo(Process.GetCurrentProcess().MainModule.FileName)
            Dim diAppParent As DirectoryInfo = FIAppPath.Directory
            Dim fiConfig As New FileInfo(Path.Combine(diAppParent.Parent.FullName, "config.ini"))
            If fiConfig.Exists Then
                strConfigFilename = fiConfig.FullName
            Else
                Dim strAssemblyFilename As String = Process.GetCurrentProcess().MainModule.FileName
                Dim strLockdownFolder As String = Path.GetDirectoryName(strAssemblyFilename)
                strConfigFilename = Path.Combine(strLockdownFolder, "config.ini")
            End If
            Return strConfigFilename
        End Get
    End Property

    ''' <summary>
    ''' These defaults stay in effect for any field that DBFind does not overwrite.
    ''' </summary>
    Sub New()
        Me._SharedFolder = "C:\Lockdown"
        Me._ServerName = Environment.MachineName
        Me._DefaultDatabaseName = ""
    End Sub

    ''' <summary>
    ''' Changes only the in-memory password, and DBUpdate must be called to store it, encrypted, in
    ''' the file.
    ''' </summary>
    Public Sub SetNewSqlPassword()
        _SQLServerPassword = _SQLServerPassword2
    End Sub

End Class
