' Exposes a set of per-installation options as properties, each backed by one named setting that
' is read with _Registry.GetSettingDB and written with _Registry.SaveSettingDB against
' GlobalSettings.Database. Every getter first checks its optional ControlName and, when it is
' non-empty, records in ControlHash which setting key that control shows, so a screen can later
' map its controls back to keys. Each getter supplies a default text or number that is converted
' with CStr, CBool, CInt or CDate, or returned as is. Reads pass only the database, while every
' write also passes the current site, station and user IDs from GlobalSettings.
Imports clDatabase
Imports clDatabase.Flag


Partial Public Class UserOptions

#Region "Globals"

#Region "DRABEVO"


    Public Property DRABEVOResidentExportFolderLocation(Optional ControlName As String = "") As String
        Get
            ' The same guard opens every getter in this class: an empty ControlName skips the
            ' ControlHash entry and only reads the value. A ControlName of Nothing is not the same
            ' as the "" default, because .Length on Nothing raises a NullReferenceException before
            ' any read.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOResidentExportFolderLocation")
            ' "C:\" is what callers get before anything has been saved, so a folder value is never
            ' empty on a fresh setup unless an empty string was saved on purpose.
            Return CStr(_Registry.GetSettingDB("DRABEVOResidentExportFolderLocation", "C:\", GlobalSettings.Database))
        End Get
        Set(value As String)
            ' value.ToString on a String setting hands the same text on, but if value is Nothing
            ' it throws before SaveSettingDB runs. GlobalSettings.Site, Station and CurrentUser
            ' must all be set before any setter here is used, because their IDs are read on each
            ' save.
            _Registry.SaveSettingDB("DRABEVOResidentExportFolderLocation", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property DRABEVODepositImportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVODepositImportEnabled")
            ' Boolean.ToString in the setter writes "True" or "False", which CBool reads back
            ' unchanged. CBool also accepts numeric text such as "1" or "0", but stored text that
            ' is neither boolean nor numeric raises an InvalidCastException here.
            Return CBool(_Registry.GetSettingDB("DRABEVODepositImportEnabled", "False", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("DRABEVODepositImportEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property DRABEVODepositImportLocation(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVODepositImportLocation")
            ' Shares the "C:\" default with the resident export folder, so unless one of them is
            ' saved, both settings point at the same root folder.
            Return CStr(_Registry.GetSettingDB("DRABEVODepositImportLocation", "C:\", GlobalSettings.Database))
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("DRABEVODepositImportLocation", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property DRABEVOFundID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOFundID")
            ' "0" is the unset value, so callers cannot tell a fund ID that was never saved from
            ' one that was saved as 0. Stored text that CInt cannot convert raises an
            ' InvalidCastException.
            Return CInt(_Registry.GetSettingDB("DRABEVOFundID", "0", GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("DRABEVOFundID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property DRABEVOResidentExportFrequency(Optional ControlName As String = "") As Integer
        Get
            ' This key is spelled "DRABEVOResidendExportFrequency", unlike the property name, and the
            ' getter, the setter and the ControlHash entry all use that same spelling. Renaming it
            ' in one place but not the others would split the value across two keys and make the
            ' screen mapping point at a key that is no longer saved.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOResidendExportFrequency")
            ' An unset frequency reads as 1, not 0.
            Return CInt(_Registry.GetSettingDB("DRABEVOResidendExportFrequency", "1", GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("DRABEVOResidendExportFrequency", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property DRABEVOLastImportExport(Optional ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOLastImportExport")
            ' This read passes False as a fourth argument, like only some getters here, and its
            ' default is the 1900 value written in the #...# literal form. Any change to the
            ' default must still be text that CDate accepts, or the first read on a fresh database
            ' fails.
            Return CDate(_Registry.GetSettingDB("DRABEVOLastImportExport", "#1/1/1900#", GlobalSettings.Database, False))
        End Get
        Set(value As DateTime)
            ' CStr on a Date formats with the current culture and drops the time part when the
            ' value is exactly midnight. The getter parses with CDate in the culture of whoever
            ' reads it, so writer and reader must share a date format for the value to come back
            ' the same.
            _Registry.SaveSettingDB("DRABEVOLastImportExport", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
#End Region

    Public Property SendOnsiteProductsToKiosk(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SendOnsiteProductsToKiosk")
            ' Unlike most Boolean options here, the default is "True", so an unset setting counts
            ' as switched on.
            Return CBool(_Registry.GetSettingDB("SendOnsiteProductsToKiosk", "True", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SendOnsiteProductsToKiosk", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property CustomerInvoiceIncludesCredits(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomerInvoiceIncludesCredits")
            ' Defaults to "False", so credits stay off until the option is saved as True.
            Return CBool(_Registry.GetSettingDB("CustomerInvoiceIncludesCredits", "False", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("CustomerInvoiceIncludesCredits", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    Public Property ProductFileImportDelay(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductFileImportDelay")
            ' The default is the number 1, not the text "1", unlike the Integer options in the
            ' DRABEVO region. Either way an unset value reads as 1 through CInt.
            Return CInt(_Registry.GetSettingDB("ProductFileImportDelay", 1, GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("ProductFileImportDelay", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    Public Property CollectCommissaryPostingError(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CollectCommissaryPostingError")
            ' Returned without any conversion, so callers get the stored text or "" when unset,
            ' and must parse it themselves. The read passes False as the fourth argument.
            Return _Registry.GetSettingDB("CollectCommissaryPostingError", "", GlobalSettings.Database, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("CollectCommissaryPostingError", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property CollectCommissaryPostingErrorMinutes(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CollectCommissaryPostingErrorMinutes")
            ' Unset reads as 180. This is kept as a separate Integer setting from the text one
            ' above, so the two are saved and read on their own.
            Return CInt(_Registry.GetSettingDB("CollectCommissaryPostingErrorMinutes", 180, GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("CollectCommissaryPostingErrorMinutes", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property GenericJMSDBUserName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericJMSDBUserName")
            ' Read and written as plain text with an empty default, so an unset value reads as "".
            Return _Registry.GetSettingDB("GenericJMSDBUserName", "", GlobalSettings.Database, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("GenericJMSDBUserName", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property GenericJMSDBPassword(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericJMSDBPassword")
            ' Same pattern as the user name above: an unset value reads as "", and the setter
            ' calls value.ToString, so Nothing throws before the save.
            Return _Registry.GetSettingDB("GenericJMSDBPassword", "", GlobalSettings.Database, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("GenericJMSDBPassword", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property AutoTransactionDateTimeFailed(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoTransactionDateTimeFailed")
            ' Kept as a String, not a Date, so no CDate runs on read. Any text saved is returned
            ' as is, and callers must format and parse it themselves.
            Return _Registry.GetSettingDB("AutoTransactionDateTimeFailed", "", GlobalSettings.Database)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("AutoTransactionDateTimeFailed", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property NotificationThreshold(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NotificationThreshold")
            ' Unset reads as 3, passed as a number like ProductFileImportDelay.
            Return CInt(_Registry.GetSettingDB("NotificationThreshold", 3, GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("NotificationThreshold", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property GiftCardTrackingDateEnabled(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GiftCardTrackingDateEnabled")
            ' Same 1900 default and date handling as DRABEVOLastImportExport: CStr on save, CDate
            ' on read, both in the current culture.
            Return CDate(_Registry.GetSettingDB("GiftCardTrackingDateEnabled", "#1/1/1900#", GlobalSettings.Database, False))
        End Get
        Set(value As Date)
            ' A value at exactly midnight is saved with no time part, because CStr drops it, and
            ' it reads back as the same midnight value.
            _Registry.SaveSettingDB("GiftCardTrackingDateEnabled", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    Public Property IXVELIOExportFacilities(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOExportFacilities")
            ' The setter below passes value straight to SaveSettingDB without ToString, so Nothing
            ' reaches SaveSettingDB unchanged instead of throwing here. The same holds for the
            ' other String setters further down that pass value directly.
            Return _Registry.GetSettingDB("IXVELIOExportFacilities", "", GlobalSettings.Database)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("IXVELIOExportFacilities", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property KSDOCJUVExportFacilities(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVExportFacilities")
            ' Same empty default and direct pass-through setter as IXVELIOExportFacilities, kept
            ' under a separate key.
            Return _Registry.GetSettingDB("KSDOCJUVExportFacilities", "", GlobalSettings.Database)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("KSDOCJUVExportFacilities", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    Public Property PMJAllowMissingContactInfo(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PMJAllowMissingContactInfo")
            Return CBool(_Registry.GetSettingDB("PMJAllowMissingContactInfo", "False", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PMJAllowMissingContactInfo", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    Public Property TelmerioOrderExportNumber(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmerioOrderExportNumber")
            ' Unset reads as 0. Only the Integer round trip is enforced here: the setter stores
            ' value.ToString and CInt reads it back, so any range rule for this number belongs to
            ' the caller.
            Return CInt(_Registry.GetSettingDB("TelmerioOrderExportNumber", 0, GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("TelmerioOrderExportNumber", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property TelmerioOrderExportFileType(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmerioOrderExportFileType")
            ' Stored as a plain Integer with default 0, so any meaning of the number is decided by
            ' its callers, not here.
            Return CInt(_Registry.GetSettingDB("TelmerioOrderExportFileType", 0, GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("TelmerioOrderExportFileType", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property BlockPostingUntilBalanceImport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BlockPostingUntilBalanceImport")
            ' Defaults to "False", so posting is not blocked until the option is saved as True.
            Return CBool(_Registry.GetSettingDB("BlockPostingUntilBalanceImport", "False", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("BlockPostingUntilBalanceImport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property TelmerioOrderExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmerioOrderExportEnabled")
            ' Defaults to "False", so this export stays off until it is saved as True.
            Return CBool(_Registry.GetSettingDB("TelmerioOrderExportEnabled", "False", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("TelmerioOrderExportEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property TelmerioOrderExportXLSTemplate(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmerioOrderExportXLSTemplate")
            ' Unset reads as "", so code that loads this template must handle an empty path
            ' itself.
            Return _Registry.GetSettingDB("TelmerioOrderExportXLSTemplate", "", GlobalSettings.Database)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("TelmerioOrderExportXLSTemplate", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property TelmerioOrderExportSummaryXLSTemplate(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmerioOrderExportSummaryXLSTemplate")
            ' Stored separately from the detail template above with the same empty default, so
            ' either template can be set without the other.
            Return _Registry.GetSettingDB("TelmerioOrderExportSummaryXLSTemplate", "", GlobalSettings.Database)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("TelmerioOrderExportSummaryXLSTemplate", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property TelmerioOrderExportLocation(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmerioOrderExportLocation")
            ' Unlike the DRABEVO folders, which default to "C:\", this location defaults to "", so
            ' an unset export location reads as empty text.
            Return _Registry.GetSettingDB("TelmerioOrderExportLocation", "", GlobalSettings.Database)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("TelmerioOrderExportLocation", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property TelmerioOrderExportTime(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmerioOrderExportTime")
            ' "12:00 AM" has no date part, so CDate turns the unset value into midnight on the
            ' earliest Date value. A saved value, however, keeps whatever date the Date carried
            ' when it was set.
            Return CDate(_Registry.GetSettingDB("TelmerioOrderExportTime", "12:00 AM", GlobalSettings.Database))
        End Get
        Set(value As Date)
            ' Date.ToString always writes both date and time in the current culture, unlike CStr
            ' in the other Date setters, which drops a midnight time. The getter's CDate must be
            ' able to parse that text.
            _Registry.SaveSettingDB("TelmerioOrderExportTime", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property TelmerioOrderDetailsLastExport(Optional ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmerioOrderDetailsLastExport")
            ' The default is plain "1/1/1900" without the #...# form used by the other 1900
            ' defaults, and the read passes False as the fourth argument.
            Return CDate(_Registry.GetSettingDB("TelmerioOrderDetailsLastExport", "1/1/1900", GlobalSettings.Database, False))
        End Get
        Set(value As DateTime)
            ' This is the only Date setter here that passes an extra False after the database. The
            ' getter above also passes False, so both sides of this key use that argument.
            _Registry.SaveSettingDB("TelmerioOrderDetailsLastExport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, False)
        End Set
    End Property
    Public Property UseCustomTaxLabel(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UseCustomTaxLabel")
            ' Only the on/off switch; the label text itself is the separate CustomTaxLabel setting
            ' below, and the two are read and saved on their own.
            Return CBool(_Registry.GetSettingDB("UseCustomTaxLabel", "False", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("UseCustomTaxLabel", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property CustomTaxLabel(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomTaxLabel")
            ' An unset label reads as "", so code that turns on UseCustomTaxLabel without saving a
            ' label gets empty text from here.
            Return _Registry.GetSettingDB("CustomTaxLabel", "", GlobalSettings.Database)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("CustomTaxLabel", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    Public Property ReceiveAndBillEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReceiveAndBillEnabled")
            Return CBool(_Registry.GetSettingDB("ReceiveAndBillEnabled", "False", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            ' CStr on a Boolean gives the same "True" or "False" text as ToString, so CBool in the
            ' getter reads it back unchanged.
            _Registry.SaveSettingDB("ReceiveAndBillEnabled", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    Public Property MonthlyFixedRatesEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MonthlyFixedRatesEnabled")
            ' Defaults to "False", so monthly fixed rates stay off until the option is saved as
            ' True.
            Return CBool(_Registry.GetSettingDB("MonthlyFixedRatesEnabled", "False", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("MonthlyFixedRatesEnabled", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Public Property PreferredDaysInMonth(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PreferredDaysInMonth")
            ' Unset reads as 30. CInt raises an InvalidCastException if the stored text is not a
            ' number.
            Return CInt(_Registry.GetSettingDB("PreferredDaysInMonth", "30", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            ' This is the only setter here that fills in the optional arguments: True, True before
            ' the database and True, "" after it, where every other setter leaves them out. Keep
            ' these arguments as they are if this setter is copied or changed.
            _Registry.SaveSettingDB("PreferredDaysInMonth", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


#End Region

End Class
