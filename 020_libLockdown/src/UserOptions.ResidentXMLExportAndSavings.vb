' Gives UserOptions a set of typed properties over individual named settings that live in the
' database store reached through _Registry. Each getter asks GetSettingDB for one setting name in
' GlobalSettings.Database, passing the fallback text as a string. It then turns the returned text
' into a Boolean, Integer, Date, String or enum with CBool, CInt, CDate or CType, so stored text
' has to parse as that type. Each setter writes the value's text back under the same name, either
' tagged with the current site, station and user IDs from GlobalSettings or saved at
' Priority.User. Reading with a ControlName records that control name against the setting name in
' ControlHash as a side effect. Apart from ProcessInterfacesInServiceOnly, no value is cached, so
' every get and every set goes to the store.
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections
Imports System.Data.SqlClient
Imports System.Web
Imports clDatabase.Registry
Imports System.DirectoryServices.ActiveDirectory

Partial Public Class UserOptions

    ''' <summary>
    ''' Flag read back as a Boolean, stored as the text "True" or "False"; when no value is stored
    ''' the getter gets "False".
    ''' </summary>
    Public Property ResidentXMLExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The ControlName check only covers an omitted argument, which defaults to ""; passing
            ' Nothing explicitly fails at .Length before anything is read. ControlHash.Add runs on
            ' every read with a name, so the same control read twice gets added twice, and whether
            ' that is allowed is up to ControlHash.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentXMLExportEnabled")
            ' The text "False" is the fallback when nothing is stored. CBool accepts
            ' "True"/"False" in any case and numeric text (zero is False, any other number is
            ' True), and throws InvalidCastException on other text.
            Return CBool(_Registry.GetSettingDB("ResidentXMLExportEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            ' Boolean.ToString writes "True" or "False", which CBool in the getter reads back
            ' unchanged. GlobalSettings.Site, Station and CurrentUser are dereferenced on every
            ' call, so they must already be set when this setter runs.
            _Registry.SaveSettingDB("ResidentXMLExportEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same read and write pattern as ResidentXMLExportEnabled, under its own setting name, so the
    ''' two flags change independently.
    ''' </summary>
    Public Property ResidentXMLCacheClosedAccounts(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentXMLCacheClosedAccounts")
            Return CBool(_Registry.GetSettingDB("ResidentXMLCacheClosedAccounts", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ResidentXMLCacheClosedAccounts", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Integer setting with "0" as the fallback text, so an unset value reads as 0. Stored text "7"
    ''' gives 7. CInt rounds fractional text to the nearest even integer, so "2.5" gives 2, and it
    ''' throws on text that is not numeric.
    ''' </summary>
    Public Property ResidentXMLExportRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentXMLExportRestrictionID")
            Return CInt(_Registry.GetSettingDB("ResidentXMLExportRestrictionID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("ResidentXMLExportRestrictionID", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Kept under a separate setting name from ResidentXMLExportRestrictionID, so saving one never
    ''' changes the other. It shares the 0 fallback and the same parse rules.
    ''' </summary>
    Public Property ResidentXMLExportRestrictionIDExclude(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentXMLExportRestrictionIDExclude")
            Return CInt(_Registry.GetSettingDB("ResidentXMLExportRestrictionIDExclude", "0", GlobalSettings.Database, True, False))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("ResidentXMLExportRestrictionIDExclude", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag that reads as False until a value is saved, with the same CBool conversion as
    ''' the other flags here.
    ''' </summary>
    Public Property JuvenileXMLExport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JuvenileXMLExport")
            Return CBool(_Registry.GetSettingDB("JuvenileXMLExport", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("JuvenileXMLExport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag that reads as False until a value is saved, and is written with the site,
    ''' station and user tags.
    ''' </summary>
    Public Property ResidentXMLExportUsePhoneOrderID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentXMLExportUsePhoneOrderID")
            Return CBool(_Registry.GetSettingDB("ResidentXMLExportUsePhoneOrderID", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ResidentXMLExportUsePhoneOrderID", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag with the usual "False" fallback, read and written the same way as the export
    ''' flags above.
    ''' </summary>
    Public Property PhoneTellBondEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneTellBondEnabled")
            Return CBool(_Registry.GetSettingDB("PhoneTellBondEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PhoneTellBondEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

   
    ''' <summary>
    ''' Integer setting in the sensitive group. Its getter reads the same way as the other settings,
    ''' and only its setter takes the Priority.User form.
    ''' </summary>
    Public Property ResidentXMLExportSensitiveRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentXMLExportSensitiveRestrictionID")
            ' CStr(0) yields "0", so the fallback matches the "0" literal used by the other
            ' restriction ID settings.
            Return CInt(_Registry.GetSettingDB("ResidentXMLExportSensitiveRestrictionID", CStr(0), GlobalSettings.Database, True, False))
        End Get
        Set(value As Integer)
            ' Saves with Priority.User instead of the site, station and user IDs
            ' passed by most setters. All four ResidentXMLExportSensitive settings use this form,
            ' so new settings in that group should match it.
            _Registry.SaveSettingDB("ResidentXMLExportSensitiveRestrictionID", value.ToString, Priority.User, GlobalSettings.Database, True, String.Empty)
        End Set
    End Property

    ''' <summary>
    ''' String setting returned exactly as stored, with no conversion. When nothing is stored it
    ''' comes back as String.Empty.
    ''' </summary>
    Public Property ResidentXMLExportSensitiveSearchFormat(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentXMLExportSensitiveSearchFormat")
            Return _Registry.GetSettingDB("ResidentXMLExportSensitiveSearchFormat", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            ' Unlike most string setters, this one passes the value straight through without
            ' calling ToString.
            _Registry.SaveSettingDB("ResidentXMLExportSensitiveSearchFormat", value, Priority.User, GlobalSettings.Database, True, String.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Boolean in the sensitive group. It reads like the other flags and falls back to "False".
    ''' </summary>
    Public Property ResidentXMLExportSensitiveNameScrub(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentXMLExportSensitiveNameScrub")
            Return CBool(_Registry.GetSettingDB("ResidentXMLExportSensitiveNameScrub", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ResidentXMLExportSensitiveNameScrub", value.ToString(), Priority.User, GlobalSettings.Database, True, String.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag to the name setting, under its own setting name, so the two flags are set and
    ''' read independently.
    ''' </summary>
    Public Property ResidentXMLExportSensitiveBirthdayScrub(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentXMLExportSensitiveBirthdayScrub")
            Return CBool(_Registry.GetSettingDB("ResidentXMLExportSensitiveBirthdayScrub", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ResidentXMLExportSensitiveBirthdayScrub", value.ToString(), Priority.User, GlobalSettings.Database, True, String.Empty)
        End Set
    End Property

    ''' <summary>
    ''' One of the few flags whose fallback is "True", so it reads as True until someone explicitly
    ''' saves False.
    ''' </summary>
    Public Property BondPaymentAdvancedDefaultChecked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondPaymentAdvancedDefaultChecked")
            Return CBool(_Registry.GetSettingDB("BondPaymentAdvancedDefaultChecked", "True", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("BondPaymentAdvancedDefaultChecked", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Date setting. The fallback "1/1/1900" parses to the same day whether the current culture
    ''' puts the month or the day first, because both parts are 1.
    ''' </summary>
    Public Property LastDailyResidentClose(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastDailyResidentClose")
            Return CDate(_Registry.GetSettingDB("LastDailyResidentClose", "1/1/1900", GlobalSettings.Database, True, False))
        End Get
        Set(value As Date)
            ' Date.ToString writes the current culture's general format, which includes the time.
            ' The getter's CDate parses with the current culture too, so a round trip holds only
            ' under the same culture. Under a different order, day and month swap whenever both
            ' are 12 or less.
            _Registry.SaveSettingDB("LastDailyResidentClose", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Date setting read and written the same way as LastDailyResidentClose, with the same 1/1/1900
    ''' fallback.
    ''' </summary>
    Public Property LastTRIPExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTRIPExport")
            Return CDate(_Registry.GetSettingDB("LastTRIPExport", "1/1/1900", GlobalSettings.Database, True, False))
        End Get
        Set(value As Date)
            _Registry.SaveSettingDB("LastTRIPExport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Separate setting name from LastTRIPExport, so recording an import does not move the export
    ''' date.
    ''' </summary>
    Public Property LastTRIPImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTRIPImport")
            Return CDate(_Registry.GetSettingDB("LastTRIPImport", "1/1/1900", GlobalSettings.Database, True, False))
        End Get
        Set(value As Date)
            _Registry.SaveSettingDB("LastTRIPImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Date setting whose fallback is built from a literal rather than written as text.
    ''' </summary>
    Public Property TRIPMergeUpgradeDate(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TRIPMergeUpgradeDate")
            ' Formatting with "MM/dd/yyyy" gives zero-padded month and day. The "/" in a custom
            ' format is replaced by the culture's date separator, so the fallback text follows the
            ' culture, and CDate then reads it with that same culture.
            Return CDate(_Registry.GetSettingDB("TRIPMergeUpgradeDate", #1/1/1900#.ToString("MM/dd/yyyy"), GlobalSettings.Database, True, False))
        End Get
        Set(value As Date)
            _Registry.SaveSettingDB("TRIPMergeUpgradeDate", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Folder path kept as a plain string, with "" as the fallback when nothing is stored.
    ''' </summary>
    Public Property CanteenResidentExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CanteenResidentExportFolder")
            Return _Registry.GetSettingDB("CanteenResidentExportFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            ' ToString on a String returns the same text, so a Nothing value fails here with
            ' NullReferenceException before anything is saved.
            _Registry.SaveSettingDB("CanteenResidentExportFolder", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag that reads as False until a value is saved, with the usual site, station and
    ''' user tags on save.
    ''' </summary>
    Public Property CanteenResidentExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CanteenResidentExportEnabled")
            Return CBool(_Registry.GetSettingDB("CanteenResidentExportEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("CanteenResidentExportEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag with a "False" fallback, read and written the same way as the other flags.
    ''' </summary>
    Public Property ProductSalesByDetails(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductSalesByDetails")
            Return CBool(_Registry.GetSettingDB("ProductSalesByDetails", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ProductSalesByDetails", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag that reads as False until a value is saved, using the same CBool conversion.
    ''' </summary>
    Public Property BondRequireOffenseDate(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondRequireOffenseDate")
            Return CBool(_Registry.GetSettingDB("BondRequireOffenseDate", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("BondRequireOffenseDate", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag with a "False" fallback, stored under exactly the setting name shown.
    ''' </summary>
    Public Property WisconsinBondingCR203(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WisconsinBondingCR203")
            Return CBool(_Registry.GetSettingDB("WisconsinBondingCR203", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("WisconsinBondingCR203", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Read-only, with no setter and no store access. It still registers ControlName in ControlHash
    ''' like the other getters.
    ''' </summary>
    Public ReadOnly Property ProcessInterfacesInServiceOnly(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProcessInterfacesInServiceOnly")
            ' The result is fixed at True, so whatever is stored under this name is never read
            ' here.
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Boolean flag in the store, separate from the read-only property above, and it can be saved
    ''' like the others. It reads as False when unset.
    ''' </summary>
    Public Property ProcessInterfacesInServiceOnlyNotificationSent(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProcessInterfacesInServiceOnlyNotificationSent")
            Return CBool(_Registry.GetSettingDB("ProcessInterfacesInServiceOnlyNotificationSent", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ProcessInterfacesInServiceOnlyNotificationSent", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Integer setting whose fallback is "1", so an unset value gives one copy rather than zero.
    ''' CInt throws if the stored text is not numeric.
    ''' </summary>
    Public Property ImmediateOnsitePostingReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ImmediateOnsitePostingReceiptCopies")
            Return CInt(_Registry.GetSettingDB("ImmediateOnsitePostingReceiptCopies", "1", GlobalSettings.Database, True, False))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("ImmediateOnsitePostingReceiptCopies", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Integer setting with a 0 fallback, parsed by CInt the same way as the other restriction IDs.
    ''' </summary>
    Public Property WeeklyLimitRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WeeklyLimitRestrictionID")
            Return CInt(_Registry.GetSettingDB("WeeklyLimitRestrictionID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("WeeklyLimitRestrictionID", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Boolean flag that reads as False until a value is saved, with the standard tagging on save.
    ''' </summary>
    Public Property CollectSavingsForPayrollOnly(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CollectSavingsForPayrollOnly")
            Return CBool(_Registry.GetSettingDB("CollectSavingsForPayrollOnly", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("CollectSavingsForPayrollOnly", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Falls back to "True", as do VoluntarySavingsPayDebt and MedicalSavingsPayDebt. Meanwhile
    ''' VoluntarySavingsEnabled and MedicalSavingsEnabled fall back to "False", so unset stores read
    ''' as "pays debt" but "not enabled".
    ''' </summary>
    Public Property MandatorySavingsPayDebt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MandatorySavingsPayDebt")
            Return CBool(_Registry.GetSettingDB("MandatorySavingsPayDebt", "True", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("MandatorySavingsPayDebt", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Independent of VoluntarySavingsEnabled. Each setting is read and written under its own name,
    ''' and neither property reads the other.
    ''' </summary>
    Public Property VoluntarySavingsPayDebt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VoluntarySavingsPayDebt")
            Return CBool(_Registry.GetSettingDB("VoluntarySavingsPayDebt", "True", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("VoluntarySavingsPayDebt", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored separately from MedicalSavingsEnabled, with a "True" fallback, in the same way as the
    ''' voluntary pair.
    ''' </summary>
    Public Property MedicalSavingsPayDebt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MedicalSavingsPayDebt")
            Return CBool(_Registry.GetSettingDB("MedicalSavingsPayDebt", "True", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("MedicalSavingsPayDebt", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag that reads as False until saved, and does not depend on
    ''' VoluntarySavingsPayDebt.
    ''' </summary>
    Public Property VoluntarySavingsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VoluntarySavingsEnabled")
            Return CBool(_Registry.GetSettingDB("VoluntarySavingsEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("VoluntarySavingsEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag with a "False" fallback, paired by name with MedicalSavingsPayDebt but not
    ''' linked to it in code.
    ''' </summary>
    Public Property MedicalSavingsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MedicalSavingsEnabled")
            Return CBool(_Registry.GetSettingDB("MedicalSavingsEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("MedicalSavingsEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag that reads as False until a value is saved, read and written the same way as
    ''' the other flags.
    ''' </summary>
    Public Property EnableCraftSales(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableCraftSales")
            Return CBool(_Registry.GetSettingDB("EnableCraftSales", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("EnableCraftSales", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other setters, the save call here ends after the GlobalSettings.Database
    ''' argument. The trailing True and "" that the others pass are left to SaveSettingDB's own
    ''' signature.
    ''' </summary>
    Public Property PayrollDeductionFormat(Optional ByVal ControlName As String = "") As FinancialEntity.PayrollDeductionFormat
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PayrollDeductionFormat")
            ' CType does not check the stored integer against the enum, so an unknown number comes
            ' back as an undefined PayrollDeductionFormat instead of failing. With nothing stored
            ' the result is the value 0.
            Return CType(CInt(_Registry.GetSettingDB("PayrollDeductionFormat", "0", GlobalSettings.Database, True, False)), FinancialEntity.PayrollDeductionFormat)
        End Get
        Set(Value As FinancialEntity.PayrollDeductionFormat)
            ' Stores the enum's underlying integer as text, not its name.
            _Registry.SaveSettingDB("PayrollDeductionFormat", CStr(CInt(Value)), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

End Class
