' Exposes a group of stored settings as parameterized properties of the UserOptions partial class,
' each tied to one named key that is read through _Registry.GetSettingDB and written through
' _Registry.SaveSettingDB against GlobalSettings.Database. A getter called with a non-empty
' control name first records that control against the setting's key in ControlHash, then returns
' the stored value or the literal default given in the call. Most setters save with the current
' site, station and user IDs, while the facility code, the post codes and the property group
' restriction save at site priority. Dates are written as text and converted back to Date on read,
' and the one enum setting is stored as its integer value.
Imports clDatabase

Partial Public Class UserOptions
#Region "Site Config"
#Region "Debit Card POS"

#Region "Blackboard"

#Region "Job Settings"

    ''' <summary>
    ''' Each property names its key three times: in the ControlHash entry, in the read and in the
    ''' write. All three must match, or a bound control, the getter and the setter would point at
    ''' different stored values.
    ''' </summary>
    Public Property SELROLORPassword(Optional ControlName As String = "") As String
        Get
            ' The empty-string default for ControlName skips registration and only reads the
            ' value. Passing Nothing explicitly would fail on .Length, so callers that bind no
            ' control should leave the argument out.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORPassword")
            Return _Registry.GetSettingDB("SELROLORPassword", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORPassword", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The default text holds only a time, so an unset key converts to a Date with no real date
    ''' part. For example, "12:00 AM" becomes Date.MinValue, which is midnight on Date's earliest
    ''' day.
    ''' </summary>
    Public Property SELROLORAccountSyncTime(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORAccountSyncTime")
            ' GetSettingDB's result becomes a Date through the implicit conversion on Return, so
            ' whatever text is stored under this key must parse as a date or time in the current
            ' culture.
            Return _Registry.GetSettingDB("SELROLORAccountSyncTime", "12:00 AM", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Date)
            ' value.ToString writes both the date and the time part in the current culture's
            ' format. The getter's conversion reads that text back, so the round trip depends on
            ' the same culture being used when writing and reading.
            _Registry.SaveSettingDB("SELROLORAccountSyncTime", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This is a second, independent time of day under its own key. With no stored value, "05:00
    ''' AM" converts to Date.MinValue plus five hours, so it differs from the first sync time's
    ''' midnight default.
    ''' </summary>
    Public Property SELROLORSecondAccountSyncTime(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORSecondAccountSyncTime")
            Return _Registry.GetSettingDB("SELROLORSecondAccountSyncTime", "05:00 AM", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("SELROLORSecondAccountSyncTime", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This getter passes False as GetSettingDB's fourth argument. The testing flags, SDDOCATMMode
    ''' and the Jobs and Web Inventory settings also pass False, while SELROLORInterfaceEnabled and
    ''' the string, date and Long settings pass True. Keep the matching value when adding a similar
    ''' setting.
    ''' </summary>
    Public Property SELROLOREnableAutomaticSync(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLOREnableAutomaticSync")
            Return _Registry.GetSettingDB("SELROLOREnableAutomaticSync", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("SELROLOREnableAutomaticSync", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to False, so until the setter stores a value the getter reports the interface as
    ''' off.
    ''' </summary>
    Public Property SELROLORInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORInterfaceEnabled")
            Return _Registry.GetSettingDB("SELROLORInterfaceEnabled", False, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("SELROLORInterfaceEnabled", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Until the setter writes a stamp, the getter returns the fixed early date given as the
    ''' default literal. Any comparison against a later date will therefore treat an unset stamp as
    ''' older.
    ''' </summary>
    Public Property SELROLORLastBalanceImport(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORLastBalanceImport")
            Return _Registry.GetSettingDB("SELROLORLastBalanceImport", "1/1/1900", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("SELROLORLastBalanceImport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property SELROLORSecondLastBalanceImport(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORSecondLastBalanceImport")
            ' Kept apart from SELROLORLastBalanceImport so each of the two syncs has its own
            ' last-import stamp.
            Return _Registry.GetSettingDB("SELROLORSecondLastBalanceImport", "1/1/1900", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Date)
            ' Written with the same per-site, station and user overload and ToString format as
            ' SELROLORLastBalanceImport, so both stamps round-trip the same way.
            _Registry.SaveSettingDB("SELROLORSecondLastBalanceImport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Shares the early-date default used by the two balance-import stamps, so an unset export
    ''' stamp reads as older than any real one.
    ''' </summary>
    Public Property SELROLORLastResidentExport(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORLastResidentExport")
            Return _Registry.GetSettingDB("SELROLORLastResidentExport", "1/1/1900", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("SELROLORLastResidentExport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SELROLORFacilityKioskCode(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORFacilityKioskCode")
            ' Read with the same GetSettingDB call shape as the per-station settings, even though
            ' the setter writes at site priority.
            Return _Registry.GetSettingDB("SELROLORFacilityKioskCode", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            ' Saved at site priority with no station or user ID, unlike most settings in this
            ' class. All the post codes and SELROLORPropertyGroupRestriction are saved the same
            ' way.
            _Registry.SaveSettingDB("SELROLORFacilityKioskCode", value, Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This is the first of six post-code strings that share one pattern: an empty default on read
    ''' and a site-priority save with no station or user ID.
    ''' </summary>
    Public Property SELROLORCommissaryPostCode(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORCommissaryPostCode")
            Return _Registry.GetSettingDB("SELROLORCommissaryPostCode", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORCommissaryPostCode", value, Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Stored under its own key, separate from the commissary codes, so changing one post code
    ''' leaves the others untouched.
    ''' </summary>
    Public Property SELROLORCreditCardPostCode(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORCreditCardPostCode")
            Return _Registry.GetSettingDB("SELROLORCreditCardPostCode", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORCreditCardPostCode", value, Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The credit counterpart of SELROLORCommissaryPostCode. It uses a separate key, so the two
    ''' codes can hold different values.
    ''' </summary>
    Public Property SELROLORCommissaryCreditPostCode(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORCommissaryCreditPostCode")
            Return _Registry.GetSettingDB("SELROLORCommissaryCreditPostCode", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORCommissaryCreditPostCode", value, Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Like the other post codes, it returns an empty string when nothing is stored.
    ''' </summary>
    Public Property SELROLORCashPostCode(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORCashPostCode")
            Return _Registry.GetSettingDB("SELROLORCashPostCode", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORCashPostCode", value, Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The purchase and credit property codes are independent keys that are read and saved the same
    ''' way as the commissary codes.
    ''' </summary>
    Public Property SELROLORPropertyPurchasePostCode(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORPropertyPurchasePostCode")
            Return _Registry.GetSettingDB("SELROLORPropertyPurchasePostCode", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORPropertyPurchasePostCode", value, Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This is the last of the six site-priority post codes; the settings after it go back to the
    ''' per-site, station and user save.
    ''' </summary>
    Public Property SELROLORPropertyCreditPostCode(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORPropertyCreditPostCode")
            Return _Registry.GetSettingDB("SELROLORPropertyCreditPostCode", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORPropertyCreditPostCode", value, Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Unlike the post codes beside it, the setter saves this with site, station and user IDs
    ''' rather than at site priority.
    ''' </summary>
    Public Property SELROLORMissingRestrictions(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORMissingRestrictions")
            Return _Registry.GetSettingDB("SELROLORMissingRestrictions", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORMissingRestrictions", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' A string setting with an empty default, saved per site, station and user like most settings
    ''' in this class.
    ''' </summary>
    Public Property SELROLORKioskTransactionImportError(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORKioskTransactionImportError")
            Return _Registry.GetSettingDB("SELROLORKioskTransactionImportError", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORKioskTransactionImportError", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to False and uses the False fourth argument of GetSettingDB, the same as
    ''' SELROLORTestingSkipSync.
    ''' </summary>
    Public Property SELROLORTestingFailTransactions(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORTestingFailTransactions")
            Return _Registry.GetSettingDB("SELROLORTestingFailTransactions", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("SELROLORTestingFailTransactions", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Stored under its own key, so it can be switched independently of
    ''' SELROLORTestingFailTransactions; it is off unless saved as True.
    ''' </summary>
    Public Property SELROLORTestingSkipSync(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORTestingSkipSync")
            Return _Registry.GetSettingDB("SELROLORTestingSkipSync", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("SELROLORTestingSkipSync", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' A raw string read with an empty default. Unlike SELROLORLogFolder, it goes through no path
    ''' helper and is returned exactly as stored.
    ''' </summary>
    Public Property SELROLORKioskTranFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORKioskTranFolder")
            Return _Registry.GetSettingDB("SELROLORKioskTranFolder", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORKioskTranFolder", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property SELROLORLogFolder(Optional ControlName As String = "") As String
        Get
            ' Hands ControlName to GetPathRegistrySetting instead of adding to ControlHash here.
            ' It passes GlobalSettings.StationConfig.SiteFolder as the third argument, so any
            ' control registration and defaulting happen inside that helper.
            Return Me.GetPathRegistrySetting(ControlName, "SELROLORLogFolder", GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(ByVal value As String)
            ' Saved through SavePathRegistrySetting rather than SaveSettingDB, so no site, station
            ' or user IDs are passed from this property. The two True flags are passed as given.
            Me.SavePathRegistrySetting("SELROLORLogFolder", value, True, True)
        End Set
    End Property
    ''' <summary>
    ''' Like SELROLORKioskTranFolder, this is a plain string with an empty default and no path
    ''' helper.
    ''' </summary>
    Public Property SELROLORResidentExportFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORResidentExportFolder")
            Return _Registry.GetSettingDB("SELROLORResidentExportFolder", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("SELROLORResidentExportFolder", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Unlike most Boolean settings in this class, this one passes True as GetSettingDB's fourth
    ''' argument, the same as SELROLORInterfaceEnabled.
    ''' </summary>
    Public Property SELROLORResidentExportWebUpload(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORResidentExportWebUpload")
            Return _Registry.GetSettingDB("SELROLORResidentExportWebUpload", False, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("SELROLORResidentExportWebUpload", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Follows the Boolean pattern used by the testing flags: a False default, a False fourth
    ''' argument and a per-site, station and user save.
    ''' </summary>
    Public Property SDDOCATMMode(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SDDOCATMMode")
            Return _Registry.GetSettingDB("SDDOCATMMode", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("SDDOCATMMode", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 0. Per the comment above SELROLORFacilityKioskCode, the setter writes at site
    ''' priority like the post codes.
    ''' </summary>
    Public Property SELROLORPropertyGroupRestriction(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORPropertyGroupRestriction")
            ' The stored value, or the Integer default 0, is converted to Long on Return, so the
            ' stored text must be numeric.
            Return _Registry.GetSettingDB("SELROLORPropertyGroupRestriction", 0, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Long)
            _Registry.SaveSettingDB("SELROLORPropertyGroupRestriction", value, Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region

#End Region

#Region "Jobs"
    ''' <summary>
    ''' Defaults to False and is read with the False fourth argument, like the other Boolean
    ''' settings outside the interface group.
    ''' </summary>
    Public Property IgnoreBackupOnUpdate(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IgnoreBackupOnUpdate")
            Return _Registry.GetSettingDB("IgnoreBackupOnUpdate", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("IgnoreBackupOnUpdate", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region

#Region "Web Inventory"

    ''' <summary>
    ''' The Web Inventory flags that follow share one shape: a False default, a False fourth
    ''' argument and a per-site, station and user save.
    ''' </summary>
    Public Property AllowSitePriceOnWebVendPricelists(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowSitePriceOnWebVendPricelists")
            Return _Registry.GetSettingDB("AllowSitePriceOnWebVendPricelists", False, GlobalSettings.Database, False, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("AllowSitePriceOnWebVendPricelists", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Holds a ProductPrice.CalculateMethod that is stored as a plain number.
    ''' </summary>
    Public Property WebVendPricelistAutoCalculationMethod(Optional ControlName As String = "") As ProductPrice.CalculateMethod
        Get
            ' Unlike the other getters, this one adds the mapping only when ControlHash has no
            ' entry for the control name yet, so reading again with the same name does not attempt
            ' a second Add.
            If ControlName.Length > 0 AndAlso ControlHash(ControlName) Is Nothing Then ControlHash.Add(ControlName, "WebVendPricelistAutoCalculationMethod")
            ' CType maps the stored number onto the enum without checking that the number is a
            ' defined member. With no stored value, the default 0 yields whichever member has
            ' value 0.
            Return CType(_Registry.GetSettingDB("WebVendPricelistAutoCalculationMethod", 0, GlobalSettings.Database, False, False), ProductPrice.CalculateMethod)
        End Get
        Set(value As ProductPrice.CalculateMethod)
            ' CInt saves the enum's underlying number, and the getter's CType turns that number
            ' back into a member. For example, a member with value 2 is saved as 2 and read back
            ' as that same member.
            _Registry.SaveSettingDB("WebVendPricelistAutoCalculationMethod", CInt(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property AllowSitePriceOnWebEnabledPricing(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowSitePriceOnWebEnabledPricing")
            Return _Registry.GetSettingDB("AllowSitePriceOnWebEnabledPricing", False, GlobalSettings.Database, False, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("AllowSitePriceOnWebEnabledPricing", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Markon and markup are separate keys that are each False by default, and nothing in these
    ''' properties stops both from being True at once.
    ''' </summary>
    Public Property WebEnabledUsesMarkon(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WebEnabledUsesMarkon")
            Return _Registry.GetSettingDB("WebEnabledUsesMarkon", False, GlobalSettings.Database, False, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("WebEnabledUsesMarkon", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Stored independently of WebEnabledUsesMarkon and read with the same default and arguments.
    ''' </summary>
    Public Property WebEnabledUsesMarkup(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WebEnabledUsesMarkup")
            Return _Registry.GetSettingDB("WebEnabledUsesMarkup", False, GlobalSettings.Database, False, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("WebEnabledUsesMarkup", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' The vend-enabled counterpart of AllowSitePriceOnWebEnabledPricing, stored under its own key
    ''' with the same False default.
    ''' </summary>
    Public Property AllowSitePriceOnVendEnabledPricing(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowSitePriceOnVendEnabledPricing")
            Return _Registry.GetSettingDB("AllowSitePriceOnVendEnabledPricing", False, GlobalSettings.Database, False, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("AllowSitePriceOnVendEnabledPricing", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region
#End Region
#End Region

End Class
