' Maps export schedule times, on/off switches, folders, last-export and last-e-mail stamps,
' cashless tax labels and numbers, and endpoint and user name text onto keys in the settings
' database. Each getter asks _Registry.GetSettingDB for its key with a fixed fallback and lets the
' Return convert the result to the property's type. Each setter calls _Registry.SaveSettingDB with
' the current site, station and user taken from GlobalSettings. A non-empty ControlName is first
' recorded in ControlHash against the key, so one read both fetches a value and ties a form
' control to it. Path settings go through GetPathRegistrySetting and SavePathRegistrySetting
' instead, and most settings come in IXVELIO and KSDOCJUV pairs stored under separate keys.
Imports clDatabase.clDataConnection

Partial Public Class UserOptions

    ''' <summary>
    ''' A property with a parameter, so callers write KSDOCJUVCreditExportTime("someControl") to
    ''' read and link, or KSDOCJUVCreditExportTime() to read only. The setter never uses
    ''' ControlName.
    ''' </summary>
    Public Property KSDOCJUVCreditExportTime(Optional ByVal ControlName As String = "") As Date
        Get
            ' Hashtable.Add throws ArgumentException when the key is already present, so reading
            ' this property twice with the same ControlName fails. Each control name can be linked
            ' only once while ControlHash keeps its entries. Leave ControlName empty to read the
            ' value without linking anything.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVCreditExportTime")
            ' The stored text is turned back into a Date on return. With nothing stored, the
            ' "12:00 AM" default gives midnight with no meaningful date part, so only the time of
            ' day counts here.
            Return _Registry.GetSettingDB("KSDOCJUVCreditExportTime", "12:00 AM", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Date)
            ' Date.ToString writes the current culture's format, so the saved text converts back
            ' to the same Date only under a culture that reads it alike. The save also reads the
            ' current site, station and user, so GlobalSettings must have all three loaded before
            ' any setter runs.
            _Registry.SaveSettingDB("KSDOCJUVCreditExportTime", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Off until a value is saved: with no stored key the CStr(False) fallback comes back and
    ''' converts to False. Its KSDOCJUV twin below reads a separate key, so the two exports are
    ''' switched independently.
    ''' </summary>
    Public Property IXVELIOGrossSalesExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' ControlHash gets the control name as its key and the setting's key string as its
            ' value, not the setting's current value. The entry records which setting a control
            ' shows, not what it holds.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOGrossSalesExportEnabled")
            ' CStr(False) gives "False", the same text Boolean.ToString writes in the setter, so
            ' the default and a saved value convert back alike.
            Return _Registry.GetSettingDB("IXVELIOGrossSalesExportEnabled", CStr(False), GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' The flag just after GlobalSettings.Database is True here, matching the True in the
            ' getter. The stamps further down pass False in both places.
            _Registry.SaveSettingDB("IXVELIOGrossSalesExportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property KSDOCJUVGrossSalesExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The key literal appears in the link, the read and the save. A typo only in the save
            ' would write a key the getter never reads, so a saved change would seem to vanish on
            ' the next read.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVGrossSalesExportEnabled")
            Return _Registry.GetSettingDB("KSDOCJUVGrossSalesExportEnabled", CStr(False), GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("KSDOCJUVGrossSalesExportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Value is a String path, so nothing is converted on the way in or out, unlike the Date and
    ''' Boolean settings around it.
    ''' </summary>
    Public Property IXVELIOGrossSalesExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            ' Folders go through the path helpers instead of the direct registry calls, and the
            ' station's SiteFolder is handed over as the third argument. Linking a control is left
            ' to GetPathRegistrySetting, so this getter adds nothing to ControlHash itself.
            Return GetPathRegistrySetting(ControlName, "IXVELIOGrossSalesExportFolder", GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(ByVal Value As String)
            ' Only the key, the value and two True flags go to SavePathRegistrySetting. No site,
            ' station or user ID is passed from here, so any scoping of the saved folder is
            ' decided inside that helper.
            SavePathRegistrySetting("IXVELIOGrossSalesExportFolder", Value, True, True)
        End Set
    End Property

    Public Property KSDOCJUVGrossSalesExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            ' Reads a key separate from the IXVELIO folder, so the two gross sales exports can
            ' write to different places while getting the same SiteFolder argument.
            Return GetPathRegistrySetting(ControlName, "KSDOCJUVGrossSalesExportFolder", GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(ByVal Value As String)
            SavePathRegistrySetting("KSDOCJUVGrossSalesExportFolder", Value, True, True)
        End Set
    End Property

    ''' <summary>
    ''' The IXVELIO gross sales time of day. Its switch and folder are the separate
    ''' IXVELIOGrossSalesExportEnabled and IXVELIOGrossSalesExportFolder keys, and this getter reads
    ''' neither of them.
    ''' </summary>
    Public Property IXVELIOGrossSalesExportTime(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOGrossSalesExportTime")
            ' Same midnight default and culture rule as the juvenile credit export time above.
            Return _Registry.GetSettingDB("IXVELIOGrossSalesExportTime", "12:00 AM", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Date)
            ' Value.ToString writes the date part along with the time, so the stored text carries
            ' whatever day Value held, even though the fallback holds only a time.
            _Registry.SaveSettingDB("IXVELIOGrossSalesExportTime", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The KSDOCJUV gross sales time is kept apart from the IXVELIO one above. Setting one leaves
    ''' the other at its stored value or at the midnight fallback.
    ''' </summary>
    Public Property KSDOCJUVGrossSalesExportTime(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVGrossSalesExportTime")
            Return _Registry.GetSettingDB("KSDOCJUVGrossSalesExportTime", "12:00 AM", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("KSDOCJUVGrossSalesExportTime", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A last-run stamp rather than a time of day, so here the date part counts as well as the
    ''' time.
    ''' </summary>
    Public Property IXVELIOOrderDetailsLastExport(Optional ByVal ControlName As String = "") As Date
        Get
            ' A stamp shown in a read-only control still goes through ControlHash.Add, so it uses
            ' up that control name like any editable setting.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOOrderDetailsLastExport")
            ' "1/1/1900" is the value seen before any export has been recorded, and any real
            ' export date compares later than it. Day 1 of month 1 reads the same whether the
            ' culture puts the month or the day first.
            Return _Registry.GetSettingDB("IXVELIOOrderDetailsLastExport", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            ' The last-run stamps pass False as the flag where the schedule, enabled and folder
            ' settings pass True. This applies to both GetSettingDB and SaveSettingDB, so keep the
            ' getter and setter flag in step when adding another stamp.
            _Registry.SaveSettingDB("IXVELIOOrderDetailsLastExport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' The KSDOCJUV order details stamp. Saving the IXVELIO stamp above never moves this one, since
    ''' each setter writes only its own key.
    ''' </summary>
    Public Property KSDOCJUVOrderDetailsLastExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVOrderDetailsLastExport")
            Return _Registry.GetSettingDB("KSDOCJUVOrderDetailsLastExport", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            ' Uses the same False flag as the IXVELIO stamp's save, matching the False in this
            ' property's own getter.
            _Registry.SaveSettingDB("KSDOCJUVOrderDetailsLastExport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property


    ''' <summary>
    ''' E-mail stamps share the "1/1/1900" starting value and the False flag of the export stamps.
    ''' </summary>
    Public Property IXVELIOOrderDetailsLastEmail(Optional ByVal ControlName As String = "") As Date
        Get
            ' There are six e-mail stamps beside the export stamps: one key each for order
            ' details, credit details and gross sales, for IXVELIO and for KSDOCJUV. Each is read
            ' and saved on its own.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOOrderDetailsLastEmail")
            Return _Registry.GetSettingDB("IXVELIOOrderDetailsLastEmail", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("IXVELIOOrderDetailsLastEmail", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property KSDOCJUVOrderDetailsLastEmail(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVOrderDetailsLastEmail")
            Return _Registry.GetSettingDB("KSDOCJUVOrderDetailsLastEmail", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("KSDOCJUVOrderDetailsLastEmail", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' The credit details e-mail stamp is a key separate from the credit details export stamp
    ''' further down, so e-mailing and exporting are recorded apart.
    ''' </summary>
    Public Property IXVELIOCreditDetailsLastEmail(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOCreditDetailsLastEmail")
            Return _Registry.GetSettingDB("IXVELIOCreditDetailsLastEmail", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("IXVELIOCreditDetailsLastEmail", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property KSDOCJUVCreditDetailsLastEmail(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVCreditDetailsLastEmail")
            Return _Registry.GetSettingDB("KSDOCJUVCreditDetailsLastEmail", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("KSDOCJUVCreditDetailsLastEmail", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' The gross sales e-mail stamp changes only when code assigns it. No getter here writes
    ''' anything back to the database.
    ''' </summary>
    Public Property IXVELIOGrossSalesLastEmail(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOGrossSalesLastEmail")
            Return _Registry.GetSettingDB("IXVELIOGrossSalesLastEmail", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("IXVELIOGrossSalesLastEmail", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property KSDOCJUVGrossSalesLastEmail(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVGrossSalesLastEmail")
            Return _Registry.GetSettingDB("KSDOCJUVGrossSalesLastEmail", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("KSDOCJUVGrossSalesLastEmail", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' The gross sales last-export stamp is distinct from the IXVELIOGrossSalesExportTime key. That
    ''' key falls back to midnight rather than 1900 and passes True as its flag.
    ''' </summary>
    Public Property IXVELIOGrossSalesLastExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOGrossSalesLastExport")
            Return _Registry.GetSettingDB("IXVELIOGrossSalesLastExport", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("IXVELIOGrossSalesLastExport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property KSDOCJUVGrossSalesLastExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVGrossSalesLastExport")
            Return _Registry.GetSettingDB("KSDOCJUVGrossSalesLastExport", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("KSDOCJUVGrossSalesLastExport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' The credit details stamps complete the six export stamps in this file. Each has the 1900
    ''' fallback and passes False in both getter and setter.
    ''' </summary>
    Public Property IXVELIOCreditDetailsLastExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOCreditDetailsLastExport")
            Return _Registry.GetSettingDB("IXVELIOCreditDetailsLastExport", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("IXVELIOCreditDetailsLastExport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    Public Property KSDOCJUVCreditDetailsLastExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVCreditDetailsLastExport")
            Return _Registry.GetSettingDB("KSDOCJUVCreditDetailsLastExport", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("KSDOCJUVCreditDetailsLastExport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' An import folder placed among the export settings and read through the same path helpers.
    ''' Its switch, IXVELIOResidentImportEnabled, is a separate Boolean key and does not gate this
    ''' read.
    ''' </summary>
    Public Property IXVELIOResidentImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            Return GetPathRegistrySetting(ControlName, "IXVELIOResidentImportFolder", GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(ByVal Value As String)
            SavePathRegistrySetting("IXVELIOResidentImportFolder", Value, True, True)
        End Set
    End Property

    ''' <summary>
    ''' With nothing stored, CType(False, String) yields "False", so the special sorting stays off
    ''' until True is saved.
    ''' </summary>
    Public Property IXVELIOUseSpecialPicklistSorting(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOUseSpecialPicklistSorting")
            Return _Registry.GetSettingDB("IXVELIOUseSpecialPicklistSorting", CType(False, String), GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            ' CType(Value, String) gives "True" or "False", matching the CType(False, String)
            ' default read above.
            _Registry.SaveSettingDB("IXVELIOUseSpecialPicklistSorting", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Follows the same Boolean pattern as the picklist sorting option, with its own key and the
    ''' same "False" fallback.
    ''' </summary>
    Public Property IXVELIOTelmerioAvgProfitOnPricelistPrint(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOTelmerioAvgProfitOnPricelistPrint")
            Return _Registry.GetSettingDB("IXVELIOTelmerioAvgProfitOnPricelistPrint", CType(False, String), GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("IXVELIOTelmerioAvgProfitOnPricelistPrint", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The first of four tax label keys, CashlessTax1Text through CashlessTax4Text. Each is a plain
    ''' String read and saved with no conversion.
    ''' </summary>
    Public Property CashlessTax1Text(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashlessTax1Text")
            ' String.Empty is passed as the fallback, so an unset tax label is empty text for
            ' display.
            Return _Registry.GetSettingDB("CashlessTax1Text", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Value is passed as given, with no ToString, so the saved text is exactly the label
            ' the caller set.
            _Registry.SaveSettingDB("CashlessTax1Text", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The second label does not fall back to CashlessTax1Text when unset. Like the others, it
    ''' reads as empty.
    ''' </summary>
    Public Property CashlessTax2Text(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashlessTax2Text")
            Return _Registry.GetSettingDB("CashlessTax2Text", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CashlessTax2Text", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CashlessTax3Text(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashlessTax3Text")
            Return _Registry.GetSettingDB("CashlessTax3Text", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CashlessTax3Text", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CashlessTax4Text(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashlessTax4Text")
            Return _Registry.GetSettingDB("CashlessTax4Text", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CashlessTax4Text", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other folder settings, this one calls GetSettingDB and SaveSettingDB directly. It
    ''' therefore gets no SiteFolder argument and links its control in ControlHash itself.
    ''' </summary>
    Public Property CashlessTaxFileFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashlessTaxFileFolder")
            Return _Registry.GetSettingDB("CashlessTaxFileFolder", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CashlessTaxFileFolder", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored as text and returned as an Integer. The setter accepts any Integer, so a negative
    ''' value is saved as given; for example -5 becomes "-5" and reads back as -5.
    ''' </summary>
    Public Property CashlessMaleRestriction(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashlessMaleRestriction")
            ' The default "0" and any stored text are turned into an Integer on return. A stored
            ' value that is not a whole number makes this getter throw instead of falling back to
            ' 0.
            Return _Registry.GetSettingDB("CashlessMaleRestriction", CType(0, String), GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' CType writes the plain digits, for example 25 becomes "25", the same form as the "0"
            ' default, so a saved value reads back unchanged.
            _Registry.SaveSettingDB("CashlessMaleRestriction", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Uses the same Integer handling and "0" fallback as CashlessMaleRestriction, under its own
    ''' key, so the two values are set independently.
    ''' </summary>
    Public Property CashlessFemaleRestriction(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashlessFemaleRestriction")
            Return _Registry.GetSettingDB("CashlessFemaleRestriction", CType(0, String), GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("CashlessFemaleRestriction", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The endpoint text is saved as given. Nothing here checks that Value is a well-formed address
    ''' before it is stored.
    ''' </summary>
    Public Property SELROLOREndPoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLOREndPoint")
            ' With nothing stored, the endpoint is the String.Empty fallback, not an address that
            ' can be called.
            Return _Registry.GetSettingDB("SELROLOREndPoint", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SELROLOREndPoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A second endpoint setting under its own key, with the same empty fallback and no format
    ''' check.
    ''' </summary>
    Public Property SDDOCRESTEndPoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SDDOCRESTEndPoint")
            Return _Registry.GetSettingDB("SDDOCRESTEndPoint", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SDDOCRESTEndPoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under SELROLORUserName in the same way as the endpoint strings, with the current
    ''' site, station and user IDs attached on save.
    ''' </summary>
    Public Property SELROLORUserName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SELROLORUserName")
            Return _Registry.GetSettingDB("SELROLORUserName", String.Empty, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SELROLORUserName", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
End Class
