' Exposes persisted configuration values as properties of UserOptions: deposit and import folder
' paths, kiosk and ordering interface credentials and endpoints, on/off switches, polling values
' and last-activity dates. Each getter can record the calling control's name against the setting
' key in ControlHash, then reads the value through _Registry.GetSettingDB with a fallback default.
' Each setter writes the value back through _Registry.SaveSettingDB. Nearly every setter scopes
' the write with the current site, station and user IDs read straight from GlobalSettings, so
' those objects must be set before any assignment. Both password properties encrypt on write and
' decrypt on read, and the ACH folder goes through shared path helpers instead of calling
' _Registry directly.
Imports clDatabase

Partial Public Class UserOptions

    ''' <summary>
    ''' Unlike the other switches, this one defaults to "True" when nothing is stored, and its
    ''' setter uses the SaveSettingDB overload taking Registry.Priority.Station rather than site,
    ''' station and user IDs, so it is saved at a different scope from the rest of the file.
    ''' </summary>
    Public Property ShowReportHeaderFooter(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Every property here uses the same pattern: an empty ControlName, the default, skips
            ' registration, while a non-empty one maps that control to the setting key in
            ' ControlHash. The key literal appears three times (registration, read, save) and all
            ' three must change together, or the control map and the stored row drift apart.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ShowReportHeaderFooter")
            End If
            ' The default is given as text, and the result is converted to Boolean on return; the
            ' two trailing Boolean arguments are True, False here, as in most getters below.
            Return _Registry.GetSettingDB("ShowReportHeaderFooter", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowReportHeaderFooter", Value.ToString(), Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property WebDepositImportFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WebDepositImportFolder")
            End If
            ' An empty default means an unconfigured folder reads back as an empty string, not a
            ' path.
            Return _Registry.GetSettingDB("WebDepositImportFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            ' Value.ToString() on a Nothing string raises NullReferenceException before anything
            ' is saved, so callers must pass at least an empty string; the same holds for every
            ' string setter below.
            _Registry.SaveSettingDB("WebDepositImportFolder", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property MoneyOrderDepositImportsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MoneyOrderDepositImportsEnabled")
            End If
            ' This getter passes False as the fourth argument where most others pass True; the
            ' same is done for the kiosk integration switch, so keep the argument as it is when
            ' copying this block.
            Return _Registry.GetSettingDB("MoneyOrderDepositImportsEnabled", "False", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            ' The Boolean is handed to SaveSettingDB as is rather than as text, leaving its
            ' conversion to that method; the later interface switches send Value.ToString()
            ' instead.
            _Registry.SaveSettingDB("MoneyOrderDepositImportsEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property MoneyOrderDepositImportFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MoneyOrderDepositImportFolder")
            End If
            Return _Registry.GetSettingDB("MoneyOrderDepositImportFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("MoneyOrderDepositImportFolder", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The key literal is spelled with a lowercase "f", and that exact text is what the stored row
    ''' is looked up by, so keep the spelling unchanged in all three places.
    ''' </summary>
    Public Property CommissaryCashImportfolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CommissaryCashImportfolder")
            End If
            Return _Registry.GetSettingDB("CommissaryCashImportfolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("CommissaryCashImportfolder", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ACHImportFolder(Optional ControlName As String = "") As String
        Get
            ' The key comes from NameOf, so renaming this property also renames the stored key.
            ' The default is built on each read from the station's shared folder and the site
            ' code; for example, a shared folder "D:\Shared" and code "S1" give "D:\Shared\S1".
            ' Path.Combine returns the second part alone if it is rooted. ControlName is passed on
            ' to the helper instead of being registered here.
            Return GetPathRegistrySetting(ControlName, NameOf(ACHImportFolder), IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, GlobalSettings.Site.Code))
        End Get
        Set(Value As String)
            ' Writing goes through the shared path helper with both flags True, so any path
            ' handling it applies is kept in one place for this setting.
            SavePathRegistrySetting(NameOf(ACHImportFolder), Value, True, True)
        End Set
    End Property
    Public Property SMARTPodKioskIntegrationEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SMARTPodKioskIntegrationEnabled")
            End If
            ' Reads with the fourth argument False, matching the money order switch above and not
            ' the interface switches further down.
            Return _Registry.GetSettingDB("SMARTPodKioskIntegrationEnabled", "False", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SMARTPodKioskIntegrationEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property SMARTPodKioskCatalogFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SMARTPodKioskCatalogFolder")
            End If
            ' The kiosk folders below share the same shape: empty default, plain string value, and
            ' a write scoped to site, station and user.
            Return _Registry.GetSettingDB("SMARTPodKioskCatalogFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("SMARTPodKioskCatalogFolder", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SMARTPodKioskResidentFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SMARTPodKioskResidentFolder")
            End If
            Return _Registry.GetSettingDB("SMARTPodKioskResidentFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("SMARTPodKioskResidentFolder", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property SMARTPodKioskTransactionHistoryFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SMARTPodKioskTransactionHistoryFolder")
            End If
            Return _Registry.GetSettingDB("SMARTPodKioskTransactionHistoryFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("SMARTPodKioskTransactionHistoryFolder", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SMARTPodKioskOrderFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SMARTPodKioskOrderFolder")
            End If
            Return _Registry.GetSettingDB("SMARTPodKioskOrderFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("SMARTPodKioskOrderFolder", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property LastSMARTPodKioskTransactionIDExported(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastSMARTPodKioskTransactionIDExported")
            End If
            ' Reads as an Integer with default 0 when nothing is stored; the setter stores the
            ' number as text, so 1234 is written as "1234" and converted back on the next read.
            Return _Registry.GetSettingDB("LastSMARTPodKioskTransactionIDExported", 0, GlobalSettings.Database, True, False)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("LastSMARTPodKioskTransactionIDExported", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateOrderCopyFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateOrderCopyFolder")
            End If
            ' The order interface settings that follow (copy folder, user name, endpoint, switch,
            ' password and check frequency) are read and written one key each, so changing one
            ' does not touch the others.
            Return _Registry.GetSettingDB("TelmateOrderCopyFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("TelmateOrderCopyFolder", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateOrderInterfaceUserName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateOrderInterfaceUserName")
            End If
            Return _Registry.GetSettingDB("TelmateOrderInterfaceUserName", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("TelmateOrderInterfaceUserName", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateOrderInterfaceEndpoint(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateOrderInterfaceEndpoint")
            End If
            Return _Registry.GetSettingDB("TelmateOrderInterfaceEndpoint", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("TelmateOrderInterfaceEndpoint", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateOrderInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateOrderInterfaceEnabled")
            End If
            ' Unlike the two switches above, this one passes True as the fourth argument and its
            ' setter sends the value as "True" or "False" text.
            Return _Registry.GetSettingDB("TelmateOrderInterfaceEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TelmateOrderInterfaceEnabled", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateOrderInterfacePassword(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateOrderInterfacePassword")
            End If
            ' The stored value is ciphertext, never the plain password.
            Dim Encrypted As String = _Registry.GetSettingDB("TelmateOrderInterfacePassword", "", GlobalSettings.Database, True, False)
            ' A stored value that is empty or only spaces counts as unset: the getter returns an
            ' empty string and never calls Decrypt on it.
            If (Encrypted.Trim.Length > 0) Then
                Return Encryption.Decrypt(Encrypted, "ENCRYPTION_KEY_PLACEHOLDER")
            Else
                Return ""
            End If
        End Get
        Set(Value As String)
            ' The setter encrypts whatever it is given, with no empty check, and the getter's key
            ' literal must stay identical to this one, since the value read back is whatever
            ' Decrypt makes of the stored ciphertext with that key.
            Dim Encrypted As String = Encryption.Encrypt(Value, "ENCRYPTION_KEY_PLACEHOLDER")
            _Registry.SaveSettingDB("TelmateOrderInterfacePassword", Encrypted, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateOrderCheckFrequency(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateOrderCheckFrequency")
            End If
            ' Falls back to 60 when nothing is stored; the setter writes CStr(Value), so setting
            ' 90 stores "90".
            Return _Registry.GetSettingDB("TelmateOrderCheckFrequency", 60, GlobalSettings.Database, True, False)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("TelmateOrderCheckFrequency", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateKioskInterfaceUserName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateKioskInterfaceUserName")
            End If
            Return _Registry.GetSettingDB("TelmateKioskInterfaceUserName", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            ' The kiosk interface settings mirror the order interface group above, with separate
            ' keys, so each interface keeps its own credentials and endpoint.
            _Registry.SaveSettingDB("TelmateKioskInterfaceUserName", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateKioskInterfaceEndpoint(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateKioskInterfaceEndpoint")
            End If
            Return _Registry.GetSettingDB("TelmateKioskInterfaceEndpoint", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("TelmateKioskInterfaceEndpoint", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateKioskInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateKioskInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("TelmateKioskInterfaceEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TelmateKioskInterfaceEnabled", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateKioskInterfacePassword(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateKioskInterfacePassword")
            End If
            ' Same scheme as the order interface password: whitespace-only means unset, and
            ' anything else is decrypted with the same key literal the setter below uses; keep
            ' both password properties in step when changing either.
            Dim Encrypted As String = _Registry.GetSettingDB("TelmateKioskInterfacePassword", "", GlobalSettings.Database, True, False)
            If (Encrypted.Trim.Length > 0) Then
                Return Encryption.Decrypt(Encrypted, "ENCRYPTION_KEY_PLACEHOLDER")
            Else
                Return ""
            End If
        End Get
        Set(Value As String)
            ' Encrypts unconditionally before saving, so the stored text is never the plain value.
            Dim Encrypted As String = Encryption.Encrypt(Value, "ENCRYPTION_KEY_PLACEHOLDER")
            _Registry.SaveSettingDB("TelmateKioskInterfacePassword", Encrypted, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateKioskInterfaceFreq(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateKioskInterfaceFreq")
            End If
            ' The literal 0 default is an Integer and the result is widened to Long on return; the
            ' setter passes the Long directly instead of converting it to text.
            Return _Registry.GetSettingDB("TelmateKioskInterfaceFreq", 0, GlobalSettings.Database, True, False)
        End Get
        Set(Value As Long)
            _Registry.SaveSettingDB("TelmateKioskInterfaceFreq", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateKioskInterfaceFund(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateKioskInterfaceFund")
            End If
            ' Same shape as the previous property: Long value, default 0 when unset, raw Long
            ' handed to SaveSettingDB.
            Return _Registry.GetSettingDB("TelmateKioskInterfaceFund", 0, GlobalSettings.Database, True, False)
        End Get
        Set(Value As Long)
            _Registry.SaveSettingDB("TelmateKioskInterfaceFund", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateResidentExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateResidentExportEnabled")
            End If
            ' Defaults to "False" and passes True as the fourth argument, like the other interface
            ' switches.
            Return _Registry.GetSettingDB("TelmateResidentExportEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TelmateResidentExportEnabled", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmateResidentExportFolderLocation(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateResidentExportFolderLocation")
            End If
            ' This is the only folder setting in the file with a non-empty default, so an
            ' unconfigured install reads "C:\" rather than an empty string.
            Return _Registry.GetSettingDB("TelmateResidentExportFolderLocation", "C:\", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("TelmateResidentExportFolderLocation", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property BRISANEXCanteenLastSale(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BRISANEXCanteenLastSale")
            End If
            ' When nothing is stored the default is 1 January 1900, which any comparison against
            ' the current time treats as far in the past.
            Return _Registry.GetSettingDB("BRISANEXCanteenLastSale", New DateTime(1900, 1, 1), GlobalSettings.Database, True, False)
        End Get
        Set(Value As Date)
            ' Date.ToString() writes the date and time in the current culture's format, so the
            ' stored text depends on the regional settings of the machine that saved it.
            _Registry.SaveSettingDB("BRISANEXCanteenLastSale", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property BRISANEXCanteenLastErrorEmail(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BRISANEXCanteenLastErrorEmail")
            End If
            ' Same default and storage format as the last-sale date; kept under its own key, so
            ' updating one date never moves the other.
            Return _Registry.GetSettingDB("BRISANEXCanteenLastErrorEmail", New DateTime(1900, 1, 1), GlobalSettings.Database, True, False)
        End Get
        Set(Value As Date)
            _Registry.SaveSettingDB("BRISANEXCanteenLastErrorEmail", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property BRISANEXCanteenLastRefundErrorEmail(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BRISANEXCanteenLastRefundErrorEmail")
            End If
            ' Refund error dates are tracked separately from the general error date above, each
            ' under its own key with the 1900 default.
            Return _Registry.GetSettingDB("BRISANEXCanteenLastRefundErrorEmail", New DateTime(1900, 1, 1), GlobalSettings.Database, True, False)
        End Get
        Set(Value As Date)
            _Registry.SaveSettingDB("BRISANEXCanteenLastRefundErrorEmail", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property CytaToLastErrorEmail(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CytaToLastErrorEmail")
            End If
            ' Follows the same date pattern as the three properties above: 1900 default when
            ' unset, culture-formatted text when saved.
            Return _Registry.GetSettingDB("CytaToLastErrorEmail", New DateTime(1900, 1, 1), GlobalSettings.Database, True, False)
        End Get
        Set(Value As Date)
            _Registry.SaveSettingDB("CytaToLastErrorEmail", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property BRISANEXCanteenUserName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BRISANEXCanteenUserName")
            End If
            ' Stored as plain text, unlike the interface passwords, with an empty default when
            ' unset.
            Return _Registry.GetSettingDB("BRISANEXCanteenUserName", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("BRISANEXCanteenUserName", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property BRISANEXCanteenEndpoint(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BRISANEXCanteenEndpoint")
            End If
            ' Empty default; whatever text is saved comes back unchanged, with no checks applied
            ' here.
            Return _Registry.GetSettingDB("BRISANEXCanteenEndpoint", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("BRISANEXCanteenEndpoint", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
End Class
