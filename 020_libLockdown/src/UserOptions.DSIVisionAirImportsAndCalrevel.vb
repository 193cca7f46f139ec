' Holds the import-interface, Calrevel, ADOC and Spillman settings of UserOptions as parameterized
' properties that read and write named keys through _Registry against GlobalSettings.Database.
' Each getter first records an optional control name in ControlHash against its key, then returns
' the stored text as is or converted with CBool or CDate. Each setter saves text stamped with the
' current site, station and user IDs. The three password properties pass the value through
' Encryption before saving and decrypt it on read. The import timestamps read through
' GetSettingDBSafe and save with False in the ninth argument, where the other setters pass True.
Imports libLockdown.Globals
Partial Public Class UserOptions

    'DB Settings Start Here


    Public Property DSIImportStation(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Registration runs before the read. If GetSettingDB or CBool then throws, the control
            ' name stays in ControlHash, and a second read with the same name fails at Add instead
            ' of retrying the read.
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "DSIImportStation")
            ' When the key has never been saved, the default "False" comes back and CBool gives
            ' False. Every GetSettingDB call in this file ends with the same True, False pair, so
            ' a new setting added here should pass that pair too if it is to be read like its
            ' neighbours.
            Return CBool(Me._Registry.GetSettingDB("DSIImportStation", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            ' This is the only SaveSettingDB call in this file with False as the sixth argument;
            ' every other setter passes True there. Keep that difference when copying or editing
            ' this line, because it changes what SaveSettingDB receives for this key alone.
            Me._Registry.SaveSettingDB("DSIImportStation", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DSIServerName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "DSIServerName")
            ' The text is returned without conversion or trimming, and an empty string is the
            ' default when nothing is saved.
            Return Me._Registry.GetSettingDB("DSIServerName", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            Me._Registry.SaveSettingDB("DSIServerName", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DSIUserName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "DSIUserName")
            Return Me._Registry.GetSettingDB("DSIUserName", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            Me._Registry.SaveSettingDB("DSIUserName", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property DSIPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "DSIPassword")
            ' The stored text is the encrypted form of the password. Trim is used only for the
            ' blank test below, and the untrimmed stored text is what goes to Decrypt.
            Dim Pass As String = Me._Registry.GetSettingDB("DSIPassword", "", GlobalSettings.Database, True, False)
            ' Blank or whitespace-only stored text, including the empty default for a key that was
            ' never saved, returns an empty string without calling Decrypt.
            If Pass.Trim.Length > 0 Then
                Return Encryption.Decrypt(Pass, "YOUR_PASSWORD_KEY")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            Dim Pass As String
            ' There is no blank check on write, so an empty value is still handed to Encrypt and
            ' whatever it returns is saved. This key string must stay identical to the one in the
            ' getter, or passwords saved earlier can no longer be decrypted.
            Pass = Encryption.Encrypt(value, "YOUR_PASSWORD_KEY")
            ' The encrypted text in Pass is saved, not value, so anything reading this key
            ' straight from storage gets ciphertext and must decrypt it with the same key string.
            Me._Registry.SaveSettingDB("DSIPassword", Pass, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property VisionairRMSServerName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "VisionairRMSServerName")
            ' The VisionAir RMS server, database, user and password are four separate keys. Each
            ' one is read and saved on its own, and no call here checks them as a set.
            Return Me._Registry.GetSettingDB("VisionairRMSServerName", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            Me._Registry.SaveSettingDB("VisionairRMSServerName", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property RBCPositivePayHeader(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "RBCPositivePayHeader")
            Return Me._Registry.GetSettingDB("RBCPositivePayHeader", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            Me._Registry.SaveSettingDB("RBCPositivePayHeader", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property VisionairRMSDatabaseName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "VisionairRMSDatabaseName")
            Return Me._Registry.GetSettingDB("VisionairRMSDatabaseName", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            Me._Registry.SaveSettingDB("VisionairRMSDatabaseName", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property VisionairRMSUserName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "VisionairRMSUserName")
            Return Me._Registry.GetSettingDB("VisionairRMSUserName", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            Me._Registry.SaveSettingDB("VisionairRMSUserName", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property VisionairRMSPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "VisionairRMSPassword")
            ' This uses the same scheme and the same key string as DSIPassword. Changing the key
            ' string in either password pair only works if that pair's getter and setter change
            ' together.
            Dim Pass As String = Me._Registry.GetSettingDB("VisionairRMSPassword", "", GlobalSettings.Database, True, False)
            If Pass.Trim.Length > 0 Then
                Return Encryption.Decrypt(Pass, "YOUR_PASSWORD_KEY")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            Dim Pass As String
            ' The getter decrypts only what this setter encrypted. Text written to this key by any
            ' other path, without encryption, will be passed to Decrypt as if it were ciphertext.
            Pass = Encryption.Encrypt(value, "YOUR_PASSWORD_KEY")
            Me._Registry.SaveSettingDB("VisionairRMSPassword", Pass, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property DSIImportBalances(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "DSIImportBalances")
            Return CBool(Me._Registry.GetSettingDB("DSIImportBalances", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("DSIImportBalances", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property LastDSIImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastDSIImport")
            ' The timestamps read through GetSettingDBSafe with only key, default and database,
            ' without the True, False pair used elsewhere. CDate parses the text it returns. The
            ' default "1/1/1900" reads as the same date under month-first and day-first cultures,
            ' so an import that has never run starts from that early fixed date.
            Return CDate(Me._Registry.GetSettingDBSafe("LastDSIImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(value As Date)
            ' value.ToString() formats with the current culture, and CDate in the getter parses
            ' with the current culture. Text beginning 3/4 reads back as the fourth of March under
            ' a month-first culture but as the third of April under a day-first one. The ninth
            ' argument is False here, unlike the True in the non-date setters, so keep it when
            ' adding another timestamp.
            Me._Registry.SaveSettingDB("LastDSIImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    Public Property LastHDIImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastHDIImport")
            ' This has the same shape as LastDSIImport but its own key, so each interface keeps a
            ' separate last-import time and saving one never moves another.
            Return CDate(Me._Registry.GetSettingDBSafe("LastHDIImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(value As Date)
            Me._Registry.SaveSettingDB("LastHDIImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property LastJailManagement2kImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastJailManagement2kImport")
            ' The getter and setter both use the key "LastJailManagement2kImport". Renaming the
            ' key in only one of them would make reads fall back to the 1/1/1900 default.
            Return CDate(Me._Registry.GetSettingDBSafe("LastJailManagement2kImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(value As Date)
            Me._Registry.SaveSettingDB("LastJailManagement2kImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property LastVisionAirRMSImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastVisionAirRMSImport")
            Return CDate(Me._Registry.GetSettingDBSafe("LastVisionAirRMSImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(value As Date)
            Me._Registry.SaveSettingDB("LastVisionAirRMSImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property LastDSIEvolutionOMSImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastDSIEvolutionOMSImport")
            Return CDate(Me._Registry.GetSettingDBSafe("LastDSIEvolutionOMSImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(value As Date)
            Me._Registry.SaveSettingDB("LastDSIEvolutionOMSImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property LastOSSIDirectImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastOSSIDirectImport")
            ' LastOSSIDirectImport and LastOSSIDirectBondImport are distinct keys, so the bond
            ' import and the direct import each track their own time.
            Return CDate(Me._Registry.GetSettingDBSafe("LastOSSIDirectImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(value As Date)
            Me._Registry.SaveSettingDB("LastOSSIDirectImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property LastBratevioDirectImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastBratevioDirectImport")
            Return CDate(Me._Registry.GetSettingDBSafe("LastBratevioDirectImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(value As Date)
            Me._Registry.SaveSettingDB("LastBratevioDirectImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property LastOSSIDirectBondImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastOSSIDirectBondImport")
            Return CDate(Me._Registry.GetSettingDBSafe("LastOSSIDirectBondImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(value As Date)
            Me._Registry.SaveSettingDB("LastOSSIDirectBondImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' This timestamp does not start with Last, but it reads through GetSettingDBSafe and saves
    ''' with False in the ninth argument exactly like the others. Search by key rather than by name
    ''' prefix when changing every timestamp.
    ''' </summary>
    Public Property SpillmanWS46LastImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "SpillmanWS46LastImport")
            Return CDate(Me._Registry.GetSettingDBSafe("SpillmanWS46LastImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(value As Date)
            Me._Registry.SaveSettingDB("SpillmanWS46LastImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property DSIImportInactiveResidents(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "DSIImportInactiveResidents")
            ' This is read with CBool and the "False" default, so a station that never saved this
            ' key reads it as disabled.
            Return CBool(Me._Registry.GetSettingDB("DSIImportInactiveResidents", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("DSIImportInactiveResidents", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CalrevelDepositsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CalrevelDepositsEnabled")
            Return CBool(Me._Registry.GetSettingDB("CalrevelDepositsEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("CalrevelDepositsEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CalrevelWebUploadEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CalrevelWebUploadEnabled")
            Return CBool(Me._Registry.GetSettingDB("CalrevelWebUploadEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("CalrevelWebUploadEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CalrevelWebUploadUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CalrevelWebUploadUser")
            Return Me._Registry.GetSettingDB("CalrevelWebUploadUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            ' The Calrevel user and end point setters and the ADOC endpoint setter pass value
            ' without ToString, so they accept Nothing where the other string setters in this file
            ' would throw NullReferenceException.
            Me._Registry.SaveSettingDB("CalrevelWebUploadUser", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CalrevelWebUploadPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CalrevelWebUploadPassword")
            Dim Pass As String = Me._Registry.GetSettingDB("CalrevelWebUploadPassword", "", GlobalSettings.Database, True, False)
            If Pass.Trim.Length > 0 Then
                ' The Calrevel upload password uses a different key string from the DSI and
                ' VisionAir passwords. Its stored text decrypts only with this key string, so it
                ' can't be copied to or from those keys.
                Return Encryption.Decrypt(Pass, "YOUR_UPLOAD_KEY")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            Dim Pass As String
            ' This must use the same key string as the Decrypt call in the getter above; the two
            ' lines form one pair.
            Pass = Encryption.Encrypt(value, "YOUR_UPLOAD_KEY")
            Me._Registry.SaveSettingDB("CalrevelWebUploadPassword", Pass, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CalrevelWebUploadEndPoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CalrevelWebUploadEndPoint")
            Return Me._Registry.GetSettingDB("CalrevelWebUploadEndPoint", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            Me._Registry.SaveSettingDB("CalrevelWebUploadEndPoint", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ADOCCommissaryInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "ADOCCommissaryInterfaceEnabled")
            Return CBool(Me._Registry.GetSettingDB("ADOCCommissaryInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("ADOCCommissaryInterfaceEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Address of the ADOC trust fund (ITF) web service. Blank keeps the address the web
    ''' reference was generated with.
    ''' </summary>
    Public Property ADOCCommissaryServiceEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "ADOCCommissaryServiceEndpoint")
            ' The stored text is returned untrimmed, so any surrounding spaces saved with the
            ' endpoint reach the caller unchanged.
            Return Me._Registry.GetSettingDB("ADOCCommissaryServiceEndpoint", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            Me._Registry.SaveSettingDB("ADOCCommissaryServiceEndpoint", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property VisionAirInterfaceStripJCA(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "VisionAirInterfaceStripJCA")
            Return CBool(Me._Registry.GetSettingDB("VisionAirInterfaceStripJCA", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("VisionAirInterfaceStripJCA", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property WVCalrevelInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "WVCalrevelInterfaceEnabled")
            Return CBool(Me._Registry.GetSettingDB("WVCalrevelInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("WVCalrevelInterfaceEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SpillmanInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "SpillmanInterfaceEnabled")
            Return CBool(Me._Registry.GetSettingDB("SpillmanInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanInterfaceEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SpillmanWS46InterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "SpillmanWS46InterfaceEnabled")
            ' The Spillman and Spillman WS46 interface flags are separate keys, each with a
            ' "False" default, so enabling one leaves the other off.
            Return CBool(Me._Registry.GetSettingDB("SpillmanWS46InterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWS46InterfaceEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SpillmanWSAutomaticCloseEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "SpillmanWSAutomaticCloseEnabled")
            ' The default here is "True", unlike the other flags in this file. A station where
            ' this key was never saved reads as enabled, and it reads False only after False has
            ' been saved.
            Return CBool(Me._Registry.GetSettingDB("SpillmanWSAutomaticCloseEnabled", "True", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWSAutomaticCloseEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SpillmanWS46AutomaticCloseEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "SpillmanWS46AutomaticCloseEnabled")
            ' This has the same "True" default as SpillmanWSAutomaticCloseEnabled, but the key is
            ' independent. Each of the two must be saved False on its own before it reads as
            ' disabled.
            Return CBool(Me._Registry.GetSettingDB("SpillmanWS46AutomaticCloseEnabled", "True", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWS46AutomaticCloseEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

End Class
