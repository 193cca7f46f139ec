' Holds named user options, each stored as text through _Registry and converted to its declared
' type on the way out. Every getter reads one key with GetSettingDB from GlobalSettings.Database,
' falling back to a fixed default, and returns the text raw or through CDate, CLng, CInt or CBool.
' When a control name is passed, the getter first records in ControlHash which key that control
' edits, so binding and reading happen in one call. Setters ignore the control name and save with
' SaveSettingDB, tagging each value with the site, station and user IDs taken from GlobalSettings.
' Getters and setters of one property share a key string and an on/off flag argument.
Partial Public Class UserOptions


    ''' <summary>
    ''' This key is separate from TelerusLastExport, and writing one never updates the other.
    ''' </summary>
    Public Property LastTelerusExport(Optional ControlName As String = "") As Date
        Get
            ' An empty ControlName, the default, skips the binding step, so ordinary reads such as
            ' UserOptions.LastTelerusExport() leave ControlHash untouched and may be repeated
            ' freely.
            If ControlName.Length > 0 Then
                ' Hashtable.Add throws ArgumentException if ControlName is already a key, so each
                ' control name can be bound only once. A second read with the same name fails
                ' before the setting is fetched. ControlName must not be Nothing, because its
                ' Length is read here.
                ControlHash.Add(ControlName, "LastTelerusExport")
            End If
            ' CDate parses with the current culture, and the setter writes CStr(Value) with the
            ' current culture too. A value saved under one date format may throw
            ' InvalidCastException or read as a different day under another. When nothing is
            ' stored, this returns 1 January 1970, which reads the same whether the culture puts
            ' month or day first.
            Return CDate(_Registry.GetSettingDB("LastTelerusExport", "1/1/1970", GlobalSettings.Database, False, False))
        End Get
        Set(Value As Date)
            ' GlobalSettings.Site, Station and CurrentUser must be set, since their IDs are read
            ' on every save. ControlName is never used by a setter.
            _Registry.SaveSettingDB("LastTelerusExport", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Date setting handled like LastTelerusExport. It has its own key and the same 1970 default
    ''' and culture-dependent CDate/CStr round trip.
    ''' </summary>
    Public Property WesternUnionResidentIOLastFullSync(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WesternUnionResidentIOLastFullSync")
            End If
            Return CDate(_Registry.GetSettingDB("WesternUnionResidentIOLastFullSync", "1/1/1970", GlobalSettings.Database, False, False))
        End Get
        Set(Value As Date)
            ' CStr writes a Date whose time of day is midnight as date-only text and any other
            ' Date with its time appended. Within one culture, CDate turns either form back into
            ' the same value.
            _Registry.SaveSettingDB("WesternUnionResidentIOLastFullSync", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Time-of-day setting kept as free text rather than a Date, so no parsing happens on read or
    ''' write.
    ''' </summary>
    Public Property WesternUnionResidentIOFullSyncTime(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WesternUnionResidentIOFullSyncTime")
            End If
            ' The text is returned as stored, with no time parsing, and the default is "12:00 AM".
            ' The setter writes Value unchanged, so any text is accepted.
            Return _Registry.GetSettingDB("WesternUnionResidentIOFullSyncTime", "12:00 AM", GlobalSettings.Database, False, False)
        End Get
        Set(Value As String)
            ' Since the text is saved unchecked, code that later parses it as a time must handle
            ' any string a caller stored here.
            _Registry.SaveSettingDB("WesternUnionResidentIOFullSyncTime", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' The date and text settings above pass False as the fourth argument to GetSettingDB and the
    ''' ninth to SaveSettingDB, while this one passes True in both places. Every property in this
    ''' class passes the same flag on read and write.
    ''' </summary>
    Public Property WesternUnionResidentIOFund(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WesternUnionResidentIOFund")
            End If
            ' CLng throws InvalidCastException on non-numeric text. 0 is returned when nothing is
            ' stored.
            Return CLng(_Registry.GetSettingDB("WesternUnionResidentIOFund", CStr(0), GlobalSettings.Database, True, False))
        End Get
        Set(Value As Long)
            ' Long.ToString prints plain digits with no group separators. 1500 is saved as "1500"
            ' and CLng reads it back as 1500.
            _Registry.SaveSettingDB("WesternUnionResidentIOFund", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The setting is kept as free text even though its default looks like a Boolean.
    ''' </summary>
    Public Property TRIPPPSExport(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TRIPPPSExport")
            End If
            ' This value is stored and returned as text, not Boolean, with the string "False" as
            ' the default. No conversion or case normalising is done, so callers compare the raw
            ' text.
            Return _Registry.GetSettingDB("TRIPPPSExport", "False", GlobalSettings.Database, False, False)
        End Get
        Set(Value As String)
            ' Whatever text the caller passes is stored. Saving "false" or "No" keeps that exact
            ' text, which will not equal the default "False".
            _Registry.SaveSettingDB("TRIPPPSExport", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Shares the 1970 default with the other date settings. Code comparing against that default
    ''' cannot tell an unset value from one explicitly saved as that day.
    ''' </summary>
    Public Property TelerusLastExport(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelerusLastExport")
            End If
            Return CDate(_Registry.GetSettingDB("TelerusLastExport", "1/1/1970", GlobalSettings.Database, False, False))
        End Get
        Set(Value As Date)
            _Registry.SaveSettingDB("TelerusLastExport", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Because Date is a value type, reading before any save returns the 1970 default, never
    ''' Nothing, so callers need no null check.
    ''' </summary>
    Public Property ResidentWorkerLastAutoPromote(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ResidentWorkerLastAutoPromote")
            End If
            Return CDate(_Registry.GetSettingDB("ResidentWorkerLastAutoPromote", "1/1/1970", GlobalSettings.Database, False, False))
        End Get
        Set(Value As Date)
            _Registry.SaveSettingDB("ResidentWorkerLastAutoPromote", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Whole-number setting whose default of 2 is passed as CStr(2), the same text a setter write
    ''' of 2 would produce.
    ''' </summary>
    Public Property ProductCompareQuickDate(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ProductCompareQuickDate")
            End If
            ' The default is 2 when nothing is stored. CInt rounds a fractional stored value to
            ' even, so "2.5" gives 2 and "3.5" gives 4. It throws OverflowException outside the
            ' Int32 range.
            Return CInt(_Registry.GetSettingDB("ProductCompareQuickDate", CStr(2), GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            ' Value.ToString writes a plain integer such as "7", which CInt reads back exactly.
            ' Only text saved by other means can reach the rounding or overflow cases.
            _Registry.SaveSettingDB("ProductCompareQuickDate", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' One of three numbered product slots, each an Integer under its own key with the same flag
    ''' arguments.
    ''' </summary>
    Public Property ProductCompareProduct1ID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ProductCompareProduct1ID")
            End If
            ' 0 is returned when nothing is stored. Product2ID and Product3ID follow the same
            ' pattern under their own keys.
            Return CInt(_Registry.GetSettingDB("ProductCompareProduct1ID", CStr(0), GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ProductCompareProduct1ID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Second slot. A stored 0 reads the same as an unset slot, so 0 cannot serve as a real ID
    ''' here.
    ''' </summary>
    Public Property ProductCompareProduct2ID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ProductCompareProduct2ID")
            End If
            Return CInt(_Registry.GetSettingDB("ProductCompareProduct2ID", CStr(0), GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ProductCompareProduct2ID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Third slot. Writing one slot never changes the other two, since each uses a separate key.
    ''' </summary>
    Public Property ProductCompareProduct3ID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ProductCompareProduct3ID")
            End If
            Return CInt(_Registry.GetSettingDB("ProductCompareProduct3ID", CStr(0), GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ProductCompareProduct3ID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' On/off switch stored as text and defaulting to False.
    ''' </summary>
    Public Property NetDataInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "NetDataInterfaceEnabled")
            End If
            ' Value.ToString writes "True" or "False", which CBool reads back. CBool also accepts
            ' numeric text, treating any nonzero number as True. Any other text throws
            ' InvalidCastException.
            Return CBool(_Registry.GetSettingDB("NetDataInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            ' Boolean.ToString gives "True" or "False" whatever the current culture, so a saved
            ' switch reads back identically on any machine.
            _Registry.SaveSettingDB("NetDataInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Name of the NetData export file, written in the import folder; empty until it is set.
    ''' </summary>
    Public Property NetDataFileName(Optional ControlName As String = "") As String
        Get
            ' The control is bound to the same key the getter then reads and the setter writes.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "NetDataFileName")
            End If
            ' An unset value yields the empty string, so callers can test Length = 0 to see that
            ' no file name has been saved.
            Return _Registry.GetSettingDB("NetDataFileName", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("NetDataFileName", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch whose stored key differs from its property name. The getter's binding, the read and
    ''' the write must all use the same key string.
    ''' </summary>
    Public Property SouthernSoftwareInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' The stored key is "SouthernSoftIntEnabled", not the property name, and
                ' ControlHash maps the control to this key. Renaming the property leaves stored
                ' values reachable. Changing the key string makes existing values read back as the
                ' default False.
                ControlHash.Add(ControlName, "SouthernSoftIntEnabled")
            End If
            ' Reads the same shortened key the setter below writes. A change to one of the three
            ' key strings must be made to all of them.
            Return CBool(_Registry.GetSettingDB("SouthernSoftIntEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SouthernSoftIntEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Here the key matches the property name and differs from the one
    ''' SouthernSoftwareInterfaceEnabled uses, so the two switches are stored independently.
    ''' </summary>
    Public Property SouthernSoftwareAltInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SouthernSoftwareAltInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("SouthernSoftwareAltInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SouthernSoftwareAltInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch defaulting to False. Reading with a control name binds that control to this key
    ''' before the value is fetched.
    ''' </summary>
    Public Property SouthernSoftwareSyncUseLocalID(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SouthernSoftwareSyncUseLocalID")
            End If
            Return CBool(_Registry.GetSettingDB("SouthernSoftwareSyncUseLocalID", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SouthernSoftwareSyncUseLocalID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same Boolean read and write pattern. Only text that CBool accepts can come back without an
    ''' InvalidCastException.
    ''' </summary>
    Public Property SouthernSoftwareAppendPinEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SouthernSoftwareAppendPinEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("SouthernSoftwareAppendPinEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SouthernSoftwareAppendPinEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Independent of ICONUseInmateNumber below, since each has its own key. Setting one leaves the
    ''' other at its stored value or default.
    ''' </summary>
    Public Property SouthernSoftwareUseInmateNumber(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SouthernSoftwareUseInmateNumber")
            End If
            Return CBool(_Registry.GetSettingDB("SouthernSoftwareUseInmateNumber", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SouthernSoftwareUseInmateNumber", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch defaulting to False. The setter's SiteID, StationID and UserID arguments are read at
    ''' save time, so the globals must be ready before assignment.
    ''' </summary>
    Public Property SouthernSoftwareSyncInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SouthernSoftwareSyncInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("SouthernSoftwareSyncInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SouthernSoftwareSyncInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch stored under a key equal to its name, with False as the default.
    ''' </summary>
    Public Property ICONUseInmateNumber(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICONUseInmateNumber")
            End If
            Return CBool(_Registry.GetSettingDB("ICONUseInmateNumber", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ICONUseInmateNumber", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Separate key from SouthernSoftwareSyncUseLocalID, so the two are set independently.
    ''' </summary>
    Public Property ICONUseLocalID(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICONUseLocalID")
            End If
            Return CBool(_Registry.GetSettingDB("ICONUseLocalID", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ICONUseLocalID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch defaulting to False. The getter binds the control only when a non-empty name is
    ''' given.
    ''' </summary>
    Public Property ICONJMSInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICONJMSInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("ICONJMSInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ICONJMSInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch with the common pattern: False default, True flag argument on read and write.
    ''' </summary>
    Public Property DorvadorInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DorvadorInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("DorvadorInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("DorvadorInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch defaulting to False. The related bonding switch further down defaults to True
    ''' instead, so an unset install reads differently for the two.
    ''' </summary>
    Public Property SmartCopInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SmartCopInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("SmartCopInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SmartCopInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch defaulting to False. Stored "True" or any nonzero number reads as True.
    ''' </summary>
    Public Property SmartCopAgencyIdParse(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SmartCopAgencyIdParse")
            End If
            Return CBool(_Registry.GetSettingDB("SmartCopAgencyIdParse", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SmartCopAgencyIdParse", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch with the usual False default and paired flag arguments.
    ''' </summary>
    Public Property NorthpointeInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "NorthpointeInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("NorthpointeInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("NorthpointeInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch defaulting to False. EISAdmitKitsOnMinors below is a separate key that defaults to
    ''' True.
    ''' </summary>
    Public Property EISInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EISInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("EISInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EISInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' An unset install therefore reads EISInterfaceEnabled as False and this switch as True at the
    ''' same time.
    ''' </summary>
    Public Property EISAdmitKitsOnMinors(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EISAdmitKitsOnMinors")
            End If
            ' This switch defaults to True when nothing is stored, unlike most switches here.
            Return CBool(_Registry.GetSettingDB("EISAdmitKitsOnMinors", "True", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EISAdmitKitsOnMinors", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Unset, this reads True while SmartCopInterfaceEnabled reads False.
    ''' </summary>
    Public Property SmartCopBondingInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SmartCopBondingInterfaceEnabled")
            End If
            ' This switch defaults to True when nothing is stored, unlike most switches here.
            Return CBool(_Registry.GetSettingDB("SmartCopBondingInterfaceEnabled", "True", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SmartCopBondingInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Switch defaulting to False, unlike the SmartCop bonding switch above.
    ''' </summary>
    Public Property BluHorseBondingInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BluHorseBondingInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("BluHorseBondingInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("BluHorseBondingInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Free-text setting returned as stored. Any list format inside it is left to the callers that
    ''' read it.
    ''' </summary>
    Public Property BluHorse10PercentBondTypes(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BluHorse10PercentBondTypes")
            End If
            ' The default is an empty string, and the text passes through unvalidated in both
            ' directions.
            Return _Registry.GetSettingDB("BluHorse10PercentBondTypes", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("BluHorse10PercentBondTypes", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' CStr(False)
    ''' supplies "False" as the default.
    ''' </summary>
    Public Property TiberonInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            ' A bound control is mapped to "TiberonInterfaceEnabled", the key this getter reads.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TiberonInterfaceEnabled")
            End If
            ' CBool turns the stored "True" or "False" text back into a Boolean, and any other
            ' non-numeric text throws.
            Return CBool(_Registry.GetSettingDB("TiberonInterfaceEnabled", CStr(False), GlobalSettings.Database, True, False))
        End Get
    Set(ByVal Value As Boolean)
      ' The ninth argument is True, matching the fourth argument of this property's getter, as
      ' with the other Boolean switches.
      _Registry.SaveSettingDB("TiberoninterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    End Property


End Class
