' Persists per-user phone options as text through _Registry and converts the text back to Boolean,
' Integer, Date or String on read. The options cover the free phone time fee, phone display flags,
' mail and proxy endpoints, start and stop phone hours for each weekday, and the phone card group
' and fund. Every setter scopes its write with the site, station and current user held in
' GlobalSettings. Every getter reads from GlobalSettings.Database with a fallback text. When a
' getter is given a control name, it records that name against its setting key in the class's
' shared ControlHash. The only ordering the code needs is that GlobalSettings is populated before
' any property is touched.
Option Explicit On
Option Strict On
Imports clDatabase
Imports System.Collections

Partial Public Class UserOptions

    ''' <summary>
    ''' The setter writes Value.ToString(), which gives "True" or "False". CBool in the getter reads
    ''' exactly that text back, so a round trip returns the same value, and the "False" fallback
    ''' converts the same way.
    ''' </summary>
    Public Property EnableFreePhoneTimeFeeByDay(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            ' GlobalSettings.Site, Station and CurrentUser are all dereferenced here, so each must
            ' already be set, or the setter throws NullReferenceException before anything is
            ' saved.
            _Registry.SaveSettingDB("EnableFreePhoneTimeFeeByDay", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            ' ControlName defaults to an empty string, which skips registration. Passing Nothing
            ' instead throws NullReferenceException on Length. Each call that names a control
            ' passes that name to ControlHash.Add again, so reading the same property twice with
            ' one name repeats the Add.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableFreePhoneTimeFeeByDay")
            ' The stored text must be convertible by CBool. Anything else, such as text written by
            ' another tool, raises InvalidCastException here instead of falling back to the
            ' default.
            Return CBool(_Registry.GetSettingDB("EnableFreePhoneTimeFeeByDay", "False", GlobalSettings.Database))
        End Get
    End Property

 
    ''' <summary>
    ''' The day is kept as free text with a "Monday" fallback. Nothing here checks that the saved
    ''' text is a real weekday name, so whatever the setter received is what the getter returns.
    ''' </summary>
    Public Property FreePhoneTimeFeeDay(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            ' Value is passed through without ToString, unlike the other string setters in this
            ' class, so assigning Nothing does not fail at this point. The final argument is False
            ' here and for the three count settings that follow, while every other setter passes
            ' True.
            _Registry.SaveSettingDB("FreePhoneTimeFeeDay", Value, _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FreePhoneTimeFeeDay")
            ' This getter and the four settings around it call GetSettingDB with three arguments.
            ' Every property from PhoneInmateVisitationInformationEnabled down passes a fourth
            ' argument of True.
            Return _Registry.GetSettingDB("FreePhoneTimeFeeDay", "Monday", GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' The count is written with CStr, so a whole number is stored. Its fallback of "1" sits beside
    ''' the "7" used by NumberOfFreeFeeDaysPeriod.
    ''' </summary>
    Public Property NumberOfFreeFeeChargesPeriod(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("NumberOfFreeFeeChargesPeriod", CStr(Value), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NumberOfFreeFeeChargesPeriod")
            ' CInt rounds fractional text to the nearest even integer, so a stored "2.5" reads as
            ' 2 and "3.5" reads as 4. Non-numeric text raises InvalidCastException. The setter
            ' only ever writes whole numbers, so these cases arise only from values written
            ' elsewhere.
            Return CInt(_Registry.GetSettingDB("NumberOfFreeFeeChargesPeriod", "1", GlobalSettings.Database))
        End Get
    End Property

    ''' <summary>
    ''' This is stored and converted in the same way as the charge count above, with "7" as the
    ''' fallback text.
    ''' </summary>
    Public Property NumberOfFreeFeeDaysPeriod(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("NumberOfFreeFeeDaysPeriod", CStr(Value), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NumberOfFreeFeeDaysPeriod")
            ' No range is enforced on read or write, so zero or a negative number saved through
            ' the setter comes back unchanged.
            Return CInt(_Registry.GetSettingDB("NumberOfFreeFeeDaysPeriod", "7", GlobalSettings.Database))
        End Get
    End Property

    ''' <summary>
    ''' This is independent of EnableFreePhoneTimeFeeByDay in this code: the count is saved and read
    ''' whether or not that flag is on.
    ''' </summary>
    Public Property NumberOfFreeFeeChargesByDay(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("NumberOfFreeFeeChargesByDay", CStr(Value), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NumberOfFreeFeeChargesByDay")
            Return CInt(_Registry.GetSettingDB("NumberOfFreeFeeChargesByDay", "1", GlobalSettings.Database))
        End Get
    End Property

    ''' <summary>
    ''' This is the first Boolean flag read with the four-argument GetSettingDB form. The conversion
    ''' rules match EnableFreePhoneTimeFeeByDay.
    ''' </summary>
    Public Property PhoneInmateVisitationInformationEnabled(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneInmateVisitationInformationEnabled", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneInmateVisitationInformationEnabled")
            Return CBool(_Registry.GetSettingDB("PhoneInmateVisitationInformationEnabled", "False", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' This is one of only two Boolean options here whose fallback is "True", the other being
    ''' PhoneHangUp. When unset, it reads as on.
    ''' </summary>
    Public Property PhoneListResidentDebt(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneListResidentDebt", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneListResidentDebt")
            ' CBool("True") yields True, so an unset key returns True. An explicit False has to be
            ' saved through the setter to turn it off.
            Return CBool(_Registry.GetSettingDB("PhoneListResidentDebt", "True", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' This flag has a "False" fallback. The setter's line continuation is indented differently,
    ''' but the call has the same arguments as the other Boolean setters.
    ''' </summary>
    Public Property PhoneOnlyBondsOnTransList(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneOnlyBondsOnTransList", Value.ToString(), _
                GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneOnlyBondsOnTransList")
            Return CBool(_Registry.GetSettingDB("PhoneOnlyBondsOnTransList", "False", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' The address is stored and returned as plain text with no format check. The setter calls
    ''' Value.ToString(), so assigning Nothing throws NullReferenceException before the save.
    ''' </summary>
    Public Property LockdownMailServerAddress(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("LockdownMailServerAddress", Value.ToString(), _
                GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LockdownMailServerAddress")
            ' Whatever text was last saved is returned unchanged. The fallback applies only when
            ' no value has been stored.
            Return _Registry.GetSettingDB("LockdownMailServerAddress", "deposits.example", GlobalSettings.Database, True)
        End Get
    End Property
    ''' <summary>
    ''' The port is written with Value.ToString() and read back with CInt. Nothing limits it to the
    ''' 0 to 65535 port range, so an out-of-range number round-trips unchanged.
    ''' </summary>
    Public Property LockdownMailServerPort(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("LockdownMailServerPort", Value.ToString(), _
                GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LockdownMailServerPort")
            ' Text that does not parse as a number raises InvalidCastException here rather than
            ' returning the fallback port.
            Return CInt(_Registry.GetSettingDB("LockdownMailServerPort", "8080", GlobalSettings.Database, True))
        End Get
    End Property
    ''' <summary>
    ''' The proxy address follows the same rules as the mail address. Assigning Nothing throws in
    ''' the setter, and the saved text is returned without validation.
    ''' </summary>
    Public Property LockdownProxyServerAddress(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("LockdownProxyServerAddress", Value.ToString(), _
                GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LockdownProxyServerAddress")
            Return _Registry.GetSettingDB("LockdownProxyServerAddress", "localhost", GlobalSettings.Database, True)
        End Get
    End Property
    ''' <summary>
    ''' This is stored the same way as LockdownMailServerPort. The two ports are independent
    ''' settings, and nothing here checks them against each other.
    ''' </summary>
    Public Property LockdownProxyServerPort(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("LockdownProxyServerPort", Value.ToString(), _
                GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LockdownProxyServerPort")
            Return CInt(_Registry.GetSettingDB("LockdownProxyServerPort", "3000", GlobalSettings.Database, True))
        End Get
    End Property
    ''' <summary>
    ''' The scheme flag is saved separately from the proxy address and port. This code does not
    ''' combine or cross-check the three, so callers must read all of them.
    ''' </summary>
    Public Property LockdownProxyServerUsesHttps(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LockdownProxyServerUsesHttps", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LockdownProxyServerUsesHttps")
            Return CBool(_Registry.GetSettingDB("LockdownProxyServerUsesHttps", "False", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' This flag follows the common Boolean pattern with a "False" fallback.
    ''' </summary>
    Public Property PhoneLoggingEnabled(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneLoggingEnabled", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneLoggingEnabled")
            Return CBool(_Registry.GetSettingDB("PhoneLoggingEnabled", "False", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' This flag follows the same Boolean pattern and is also off when unset.
    ''' </summary>
    Public Property PhonePlayActualBalance(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhonePlayActualBalance", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhonePlayActualBalance")
            Return CBool(_Registry.GetSettingDB("PhonePlayActualBalance", "False", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Value.ToString() uses the current culture's full date and time format. A Date holding only a
    ''' time, whose date part is 1/1/0001, is written on an en-US machine as "1/1/0001 8:00:00 AM",
    ''' not just the time. CDate parses with the current culture too, so the save and the read must
    ''' run under compatible cultures for the text to come back as the same value.
    ''' </summary>
    Public Property SunPhoneStart(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("SunPhoneStart", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SunPhoneStart")
            ' The "12:00 AM" fallback converts to midnight on 1/1/0001. Callers should rely only
            ' on the time of day, since the date part of a saved value is whatever the assigned
            ' Date carried.
            Return CDate(_Registry.GetSettingDB("SunPhoneStart", "12:00 AM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Monday's start uses the same text round trip and midnight fallback as Sunday's.
    ''' </summary>
    Public Property MonPhoneStart(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("MonPhoneStart", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MonPhoneStart")
            Return CDate(_Registry.GetSettingDB("MonPhoneStart", "12:00 AM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Each weekday has its own key, so changing one day's start leaves the others untouched.
    ''' </summary>
    Public Property TuePhoneStart(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("TuePhoneStart", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TuePhoneStart")
            Return CDate(_Registry.GetSettingDB("TuePhoneStart", "12:00 AM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' The conversion is the same as the other start times. A value saved under one culture and
    ''' read under another may fail or shift.
    ''' </summary>
    Public Property WedPhoneStart(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("WedPhoneStart", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WedPhoneStart")
            Return CDate(_Registry.GetSettingDB("WedPhoneStart", "12:00 AM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Thursday's start follows the same pattern, with midnight when unset.
    ''' </summary>
    Public Property ThuPhoneStart(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("ThuPhoneStart", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ThuPhoneStart")
            Return CDate(_Registry.GetSettingDB("ThuPhoneStart", "12:00 AM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Friday's start is stored and read like the other days.
    ''' </summary>
    Public Property FriPhoneStart(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("FriPhoneStart", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FriPhoneStart")
            Return CDate(_Registry.GetSettingDB("FriPhoneStart", "12:00 AM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Saturday completes the seven start keys, which run Sun through Sat.
    ''' </summary>
    Public Property SatPhoneStart(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("SatPhoneStart", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SatPhoneStart")
            Return CDate(_Registry.GetSettingDB("SatPhoneStart", "12:00 AM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Stop times fall back to "11:59 PM". With the midnight start fallback, an unset day therefore
    ''' spans 00:00 to 23:59, leaving out the final minute.
    ''' </summary>
    Public Property SunPhoneStop(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("SunPhoneStop", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SunPhoneStop")
            ' Nothing here checks that a day's stop is after its start. A Monday start of 10:00 PM
            ' with a stop of 6:00 AM is saved and returned as given.
            Return CDate(_Registry.GetSettingDB("SunPhoneStop", "11:59 PM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Monday's stop uses the same culture-dependent text round trip as the start times.
    ''' </summary>
    Public Property MonPhoneStop(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("MonPhoneStop", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MonPhoneStop")
            Return CDate(_Registry.GetSettingDB("MonPhoneStop", "11:59 PM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Each stop key is independent, like the start keys.
    ''' </summary>
    Public Property TuePhoneStop(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("TuePhoneStop", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TuePhoneStop")
            Return CDate(_Registry.GetSettingDB("TuePhoneStop", "11:59 PM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Wednesday's stop converts the same way, falling back to 11:59 PM.
    ''' </summary>
    Public Property WedPhoneStop(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("WedPhoneStop", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WedPhoneStop")
            Return CDate(_Registry.GetSettingDB("WedPhoneStop", "11:59 PM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Thursday's stop follows the same pattern.
    ''' </summary>
    Public Property ThuPhoneStop(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("ThuPhoneStop", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ThuPhoneStop")
            Return CDate(_Registry.GetSettingDB("ThuPhoneStop", "11:59 PM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Friday's stop follows the same pattern.
    ''' </summary>
    Public Property FriPhoneStop(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("FriPhoneStop", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FriPhoneStop")
            Return CDate(_Registry.GetSettingDB("FriPhoneStop", "11:59 PM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' Saturday completes the seven stop keys, pairing with SatPhoneStart.
    ''' </summary>
    Public Property SatPhoneStop(Optional ByVal ControlName As String = "") As Date
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("SatPhoneStop", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SatPhoneStop")
            Return CDate(_Registry.GetSettingDB("SatPhoneStop", "11:59 PM", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' This is the second Boolean option that reads as True when unset. Turning it off requires
    ''' saving False.
    ''' </summary>
    Public Property PhoneHangUp(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneHangUp", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneHangUp")
            Return CBool(_Registry.GetSettingDB("PhoneHangUp", "True", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' This flag follows the common Boolean pattern with a "False" fallback.
    ''' </summary>
    Public Property PhoneProductListEnabled(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneProductListEnabled", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneProductListEnabled")
            Return CBool(_Registry.GetSettingDB("PhoneProductListEnabled", "False", GlobalSettings.Database, True))
        End Get
    End Property

    ''' <summary>
    ''' The group is kept as raw text with no conversion on read. The setter calls Value.ToString(),
    ''' so Nothing cannot be assigned without an exception.
    ''' </summary>
    Public Property PhoneCardGroup(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PhoneCardGroup", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneCardGroup")
            ' Whatever text was last saved is returned as is, and callers receive the fallback
            ' string when nothing has been stored.
            Return _Registry.GetSettingDB("PhoneCardGroup", "", GlobalSettings.Database, True)
        End Get
    End Property


    ''' <summary>
    ''' The fund is stored as the integer's text with a "0" fallback. This code sets no relationship
    ''' between it and PhoneCardGroup.
    ''' </summary>
    Public Property PhoneCardFund(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("PhoneCardFund", Value.ToString(), _
               GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneCardFund")
            ' CInt raises InvalidCastException for non-numeric stored text and rounds fractional
            ' text to the nearest even integer, as the other integer settings do.
            Return CInt(_Registry.GetSettingDB("PhoneCardFund", "0", GlobalSettings.Database, True))
        End Get
    End Property
End Class
