''' <summary>
''' The kiosk's settings, read from the Registry table under the names that Lockdown's options
''' screens save them with. Station settings are read uncached, so a change takes effect at once.
''' </summary>
Public Class SiteOptions

    ''' <summary>
    ''' Reads a station-level value from GlobalSettings.Database. Every property below calls this on
    ''' each read, so this class holds no values of its own.
    ''' </summary>
    Private Function GetSetting(ByVal Name As String, ByVal DefaultValue As String) As String
        Return GlobalSettings.Registry.GetSettingDB(Name, DefaultValue, GlobalSettings.Database, False)
    End Function

    ReadOnly Property DefaultSiteID() As Long
        Get
            ' The site ID comes from the site database rather than the station one; CLng throws if
            ' the stored text isn't numeric.
            Return CLng(GlobalSettings.SiteRegistry.GetSettingDB("DefaultSiteID", "1", GlobalSettings.SiteDatabase))
        End Get
    End Property

    ReadOnly Property EnableBookingKiosk() As Boolean
        Get
            ' CBool accepts "True" or "False" in any case, and numeric text (nonzero means True);
            ' any other text throws InvalidCastException.
            Return CBool(GetSetting("EnableBookingKiosk", "False"))
        End Get
    End Property

    ReadOnly Property ATMBillAcceptorEnable() As Boolean
        Get
            ' The stored key is KioskBillAccEnable, which differs from the property name.
            Return CBool(GetSetting("KioskBillAccEnable", "True"))
        End Get
    End Property

    ReadOnly Property CoinEnable() As Boolean
        Get
            Return CBool(GetSetting("CoinEnable", "True"))
        End Get
    End Property

    ReadOnly Property KioskCoinType() As Integer
        Get
            ' CInt throws on non-numeric text and rounds text that holds a decimal.
            Return CInt(GetSetting("KioskCoinType", "3"))
        End Get
    End Property

    ReadOnly Property KioskCoinPort() As Integer
        Get
            Return CInt(GetSetting("KioskCoinPort", "1"))
        End Get
    End Property

    ReadOnly Property KioskCashDrawer() As Integer
        Get
            Return CInt(GetSetting("KioskCashDrawer", "0"))
        End Get
    End Property

    ReadOnly Property KioskPort() As String
        Get
            ' Returned as the stored text; converting it to a port number is left to the caller.
            Return GetSetting("KioskPort", "24000")
        End Get
    End Property

    Property KioskRunning() As Boolean
        Get
            Return CBool(GetSetting("KioskRunning", "False"))
        End Get
        Set(ByVal value As Boolean)
            ' Saved with the current site and station IDs as "True" or "False", which the getter's
            ' CBool reads back.
            GlobalSettings.Registry.SaveSettingDB("KioskRunning", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, 0, False, True, GlobalSettings.Database, False)
        End Set
    End Property

    ReadOnly Property AutoUpdatingEnabled() As Boolean
        Get
            Return CBool(GetSetting("LockdownAutoUpdatingEnabled", "True"))
        End Get
    End Property

    ReadOnly Property Accept1() As Boolean
        Get
            Return CBool(GetSetting("Accept1", "True"))
        End Get
    End Property

    ReadOnly Property Accept2() As Boolean
        Get
            ' Accept2 is the only Accept flag whose default is False.
            Return CBool(GetSetting("Accept2", "False"))
        End Get
    End Property

    ReadOnly Property Accept5() As Boolean
        Get
            Return CBool(GetSetting("Accept5", "True"))
        End Get
    End Property

    ReadOnly Property Accept10() As Boolean
        Get
            Return CBool(GetSetting("Accept10", "True"))
        End Get
    End Property

    ReadOnly Property Accept20() As Boolean
        Get
            Return CBool(GetSetting("Accept20", "True"))
        End Get
    End Property

    ReadOnly Property Accept50() As Boolean
        Get
            Return CBool(GetSetting("Accept50", "True"))
        End Get
    End Property

    ReadOnly Property Accept100() As Boolean
        Get
            Return CBool(GetSetting("Accept100", "True"))
        End Get
    End Property

End Class
