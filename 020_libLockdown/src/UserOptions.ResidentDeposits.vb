' Stores the resident-deposit, positive-pay and deposit-interface settings (folders, on/off
' switches, location codes, fund IDs, fee amount, file formats) as indexed properties backed by
' _Registry and GlobalSettings.Database. Each getter takes an optional control name; when one is
' given it first records in ControlHash which setting key that control is bound to, then reads the
' stored value through GetSettingDB with a fallback default. Each setter writes through
' SaveSettingDB and passes the current site, station and user IDs, so GlobalSettings.Site, Station
' and CurrentUser must be assigned before any write. Getters pass only the key, default and
' database, and the default's type decides what a never-saved setting returns.
Partial Public Class UserOptions
#Region "Control Options"
#Region "Resident Deposits"

    ''' <summary>
    ''' The setter stores the Boolean as its ToString text and the getter's default is a Boolean
    ''' True, so an unsaved setting reads as True; VB converts the returned value to Boolean on
    ''' return.
    ''' </summary>
    Public Property ResidentDepositImport(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("ResidentDepositImport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            ' Passing a control name maps that control to this setting key in ControlHash before
            ' the value is read; calling with no argument skips the mapping and only reads.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentDepositImport")
            Return _Registry.GetSettingDB("ResidentDepositImport", True, GlobalSettings.Database, True, False)
        End Get
    End Property

    Public Property ResidentDepositImportFolder(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("ResidentDepositImportFolder", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentDepositImportFolder")
            ' An empty-string default means an unsaved folder reads back as "", so callers can
            ' test Length = 0 to see that no folder has been chosen.
            Return _Registry.GetSettingDB("ResidentDepositImportFolder", "", GlobalSettings.Database, True, False)
        End Get
    End Property

    Public Property PositivePayFormat(Optional ControlName As String = "") As TFFileIOBase.PositivePayFormats
        Set(value As TFFileIOBase.PositivePayFormats)
            ' Unlike the string settings, the enum value is passed as is rather than through
            ' ToString.
            _Registry.SaveSettingDB("PositivePayFormat", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PositivePayFormat")
            ' The default "0" converts to the PositivePayFormats member with value 0 when nothing
            ' has been saved.
            Return _Registry.GetSettingDB("PositivePayFormat", "0", GlobalSettings.Database, True, False)
        End Get
    End Property

    Public Property UsePositivePayExportFrequency(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            ' The key comes from the field sUsePositivePayExportFrequency rather than a literal,
            ' so getter, setter and the ControlHash entry all use the same text.
            _Registry.SaveSettingDB(sUsePositivePayExportFrequency, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, sUsePositivePayExportFrequency)
            ' The default here is the Boolean False rather than the text "False" used by most
            ' other switches, so an unsaved setting reads as off.
            Return _Registry.GetSettingDB(sUsePositivePayExportFrequency, False, GlobalSettings.Database, True, False)
        End Get
    End Property
    Public Property PositivePayExportFrequencyMinutes(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            ' The minute count is passed as an Integer; the getter's default is the text "60",
            ' which converts to 60 on return, so an unsaved interval reads as 60 minutes.
            _Registry.SaveSettingDB(sPositivePayExportFrequencyMinutes, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, sPositivePayExportFrequencyMinutes)
            ' Any stored value that cannot convert to Integer makes the implicit conversion on
            ' return throw rather than fall back to 60.
            Return _Registry.GetSettingDB(sPositivePayExportFrequencyMinutes, "60", GlobalSettings.Database, True, False)
        End Get
    End Property

    Public Property LastAutoPositivePayExportTime(Optional ControlName As String = "") As Date
        Set(value As Date)
            ' The Date is handed to SaveSettingDB unchanged; how it is turned into stored text is
            ' decided inside _Registry.
            _Registry.SaveSettingDB(sLastAutoPositivePayExportTime, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, sLastAutoPositivePayExportTime)
            ' With nothing saved the default text converts to midnight on the first day of 1900,
            ' so a check of elapsed time since the last export sees a very large gap.
            Return _Registry.GetSettingDB(sLastAutoPositivePayExportTime, "01-01-1900 0:00:00", GlobalSettings.Database, True, False)
        End Get
    End Property


    ''' <summary>
    ''' Folder settings for each deposit interface are kept under separate keys, so setting one
    ''' interface's folder never changes another's.
    ''' </summary>
    Public Property PrevatekDepositFolder(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("PrevatekDepositFolder", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrevatekDepositFolder")
            ' Reads back "" until a folder is saved.
            Return _Registry.GetSettingDB("PrevatekDepositFolder", "", GlobalSettings.Database, True, False)
        End Get
    End Property

    Public Property GenericDepositFolder(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("GenericDepositFolder", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericDepositFolder")
            Return _Registry.GetSettingDB("GenericDepositFolder", "", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' The switch is stored as Boolean text ("True" or "False") and read with the text default
    ''' "False", which converts to False when unsaved.
    ''' </summary>
    Public Property PrevatekDepositInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("PrevatekDepositInterfaceEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrevatekDepositInterfaceEnabled")
            Return _Registry.GetSettingDB("PrevatekDepositInterfaceEnabled", "False", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' Same storage pattern as PrevatekDepositInterfaceEnabled, under its own key.
    ''' </summary>
    Public Property GenericDepositInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("GenericDepositInterfaceEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericDepositInterfaceEnabled")
            Return _Registry.GetSettingDB("GenericDepositInterfaceEnabled", "False", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' Returns "" until set, matching the other deposit-folder settings.
    ''' </summary>
    Public Property JailTrackerDepositFolder(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("JailTrackerDepositFolder", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerDepositFolder")
            Return _Registry.GetSettingDB("JailTrackerDepositFolder", "", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' The location code is kept as free text; nothing here checks its format or length, so any
    ''' string saved is returned unchanged.
    ''' </summary>
    Public Property JailTrackerLocationCode(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("JailTrackerLocationCode", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerLocationCode")
            Return _Registry.GetSettingDB("JailTrackerLocationCode", "", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' Held under a separate key from JailTrackerLocationCode, so both codes can hold different
    ''' values at the same time.
    ''' </summary>
    Public Property JailTrackerV2LocationCode(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("JailTrackerV2LocationCode", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerV2LocationCode")
            Return _Registry.GetSettingDB("JailTrackerV2LocationCode", "", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' The bond import folder has its own key and is independent of JailTrackerDepositFolder even
    ''' when both point at the same path.
    ''' </summary>
    Public Property JailTrackerBondImportFolder(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("JailTrackerBondImportFolder", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerBondImportFolder")
            Return _Registry.GetSettingDB("JailTrackerBondImportFolder", "", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' Defaults to off ("False") when never saved.
    ''' </summary>
    Public Property JailTrackerDepositInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("JailTrackerDepositInterfaceEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerDepositInterfaceEnabled")
            Return _Registry.GetSettingDB("JailTrackerDepositInterfaceEnabled", "False", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' This switch defaults to "True", so automatic closes are on until a False value is saved.
    ''' </summary>
    Public Property JailTrackerAutomaticClosesEnabled(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("JailTrackerAutomaticClosesEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerAutomaticClosesEnabled")
            Return _Registry.GetSettingDB("JailTrackerAutomaticClosesEnabled", "True", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' The setter stores the Boolean as text, the same way as the other switches.
    ''' </summary>
    Public Property JailTrackerUsePhoneOrderID(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("JailTrackerUsePhoneOrderID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerUsePhoneOrderID")
            ' This read passes False as the fourth GetSettingDB argument where most getters in
            ' this part pass True, and uses the Boolean False as its default.
            Return _Registry.GetSettingDB("JailTrackerUsePhoneOrderID", False, GlobalSettings.Database, False, False)
        End Get
    End Property
    ''' <summary>
    ''' Kept under its own key, separate from JailTrackerUsePhoneOrderID.
    ''' </summary>
    Public Property JailTrackerV2UsePhoneOrderID(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("JailTrackerV2UsePhoneOrderID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerV2UsePhoneOrderID")
            ' Like JailTrackerUsePhoneOrderID, this read passes False as the fourth argument and a
            ' Boolean False default.
            Return _Registry.GetSettingDB("JailTrackerV2UsePhoneOrderID", False, GlobalSettings.Database, False, False)
        End Get
    End Property
    ''' <summary>
    ''' Returns "" when no folder has been saved.
    ''' </summary>
    Public Property WesternUnionDepositFolder(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("WesternUnionDepositFolder", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionDepositFolder")
            Return _Registry.GetSettingDB("WesternUnionDepositFolder", "", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' Defaults to off ("False") when never saved.
    ''' </summary>
    Public Property WesternUnionDepositInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("WesternUnionDepositInterfaceEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionDepositInterfaceEnabled")
            Return _Registry.GetSettingDB("WesternUnionDepositInterfaceEnabled", "False", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' Defaults to off ("False"); stored under the key GenericInterfaceBillingEnabled.
    ''' </summary>
    Public Property GenericInterfaceBillingEnabled(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("GenericInterfaceBillingEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericInterfaceBillingEnabled")
            Return _Registry.GetSettingDB("GenericInterfaceBillingEnabled", "False", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' Unlike most switches here, the default is "True", so this method is on until False is saved.
    ''' </summary>
    Public Property WesternUnionNewBillingMethod(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("WesternUnionNewBillingMethod", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionNewBillingMethod")
            Return _Registry.GetSettingDB("WesternUnionNewBillingMethod", "True", GlobalSettings.Database, True, False)
        End Get
    End Property


    ''' <summary>
    ''' The property name differs from the stored key: getter, setter and the ControlHash entry all
    ''' use "WesternUnionBilingFundID", so any other code reading or writing that key shares this
    ''' value.
    ''' </summary>
    Public Property MoneyGramBillingFundID(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            ' The Integer fund ID is stored as its ToString text, for example 42 is saved as "42".
            _Registry.SaveSettingDB("WesternUnionBilingFundID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionBilingFundID")
            ' The default "0" converts to 0 on return when no fund has been chosen.
            Return _Registry.GetSettingDB("WesternUnionBilingFundID", "0", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' Stored under "WesternUnionDepositFeeFundID", a key that differs from the property name, and
    ''' read back as an Integer with default 0.
    ''' </summary>
    Public Property WesternUnionResidentIOFeeFundID(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            _Registry.SaveSettingDB("WesternUnionDepositFeeFundID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionDepositFeeFundID")
            Return _Registry.GetSettingDB("WesternUnionDepositFeeFundID", "0", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' Defaults to "False", so deposits to closed accounts stay off until this is saved as True.
    ''' </summary>
    Public Property WesternUnionResidentIOAllowDepositToClosedAccounts(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("WesternUnionResidentIOAllowDepositToClosedAccounts", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionResidentIOAllowDepositToClosedAccounts")
            Return _Registry.GetSettingDB("WesternUnionResidentIOAllowDepositToClosedAccounts", "False", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' The fee amount is an Integer saved as text and read with default "0", so an unsaved fee
    ''' reads as 0.
    ''' </summary>
    Public Property WesternUnionResidentIOFeeAmount(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            _Registry.SaveSettingDB("WesternUnionDepositFeeAmount", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            ' Unlike most getters here, this one first checks ControlHash.Contains, so a control
            ' name already present is not added a second time.
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "WesternUnionDepositFeeAmount")
            Return _Registry.GetSettingDB("WesternUnionDepositFeeAmount", "0", GlobalSettings.Database, True, False)
        End Get
    End Property

    Public Property WesternUnionResidentIOFileFormat(Optional ControlName As String = "") As WesternUnionFileFormatEnum
        Set(value As WesternUnionFileFormatEnum)
            ' The enum is passed to SaveSettingDB without ToString, the same way as
            ' PositivePayFormat.
            _Registry.SaveSettingDB("WesternUnionResidentIOFileFormat", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            ' Also guarded by Contains, so repeated reads with the same control name add it only
            ' once.
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "WesternUnionResidentIOFileFormat")
            ' The default is the Integer 0 rather than text, which gives the
            ' WesternUnionFileFormatEnum member with value 0 when unsaved.
            Return _Registry.GetSettingDB("WesternUnionResidentIOFileFormat", 0, GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' Defaults to off ("False") when never saved.
    ''' </summary>
    Public Property WesternUnionAchBatchImportEnabled(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("WesternUnionAchBatchImportEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionAchBatchImportEnabled")
            Return _Registry.GetSettingDB("WesternUnionAchBatchImportEnabled", "False", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' Fund ID stored as text under "MoneyGramV2FundID"; reads 0 until set.
    ''' </summary>
    Public Property MoneyGramV2FundID(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            _Registry.SaveSettingDB("MoneyGramV2FundID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MoneyGramV2FundID")
            Return _Registry.GetSettingDB("MoneyGramV2FundID", "0", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' Kept separate from MoneyGramV2FundID, so the fee fund can differ from the deposit fund;
    ''' reads 0 until set.
    ''' </summary>
    Public Property MoneyGramV2FeeFundID(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            _Registry.SaveSettingDB("MoneyGramV2FeeFundID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MoneyGramV2FeeFundID")
            Return _Registry.GetSettingDB("MoneyGramV2FeeFundID", "0", GlobalSettings.Database, True, False)
        End Get
    End Property
    ''' <summary>
    ''' Defaults to off ("False"); the V2 fund settings above are stored whether or not this switch
    ''' is on.
    ''' </summary>
    Public Property MoneyGramDepositV2Enabled(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("MoneyGramDepositV2Enabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MoneyGramDepositV2Enabled")
            Return _Registry.GetSettingDB("MoneyGramDepositV2Enabled", "False", GlobalSettings.Database, True, False)
        End Get
    End Property

#End Region

#End Region

End Class
