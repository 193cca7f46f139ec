' Exposes scanner, coin acceptor, bill acceptor and booking kiosk options as parameterized
' properties that read and write named settings through _Registry, one setting key per property,
' with the key text matching the property name. Each getter first records a non-empty control name
' against that key in ControlHash. It then reads the stored text with GetSettingDB and converts it
' with CInt or CBool. Each setter turns the value into text and writes it back with SaveSettingDB,
' passing the current site, station and user. No property keeps a cached copy, so every read and
' write goes to the store. RemoteBookingKioskID is the only setter that queries other entries
' first and can refuse a value by throwing.
Partial Public Class UserOptions

#Region "Coin Acceptor additions 05/21/2019"

    ''' <summary>
    ''' The optional control name lets one call both fetch the value and register the calling
    ''' control in ControlHash under this property's key. Reading with the default empty name only
    ''' returns the value. The key text appears three times in each property: the ControlHash entry,
    ''' the read and the save. All three must stay identical, or the getter and setter would work on
    ''' different settings.
    ''' </summary>
    Public Property WELSALIXBankID(Optional ControlName As String = "") As Integer
        Get
            ' Only an empty string skips the record, so a name made of spaces is still added.
            ' Passing Nothing explicitly throws on .Length.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WELSALIXBankID")
            ' CInt throws InvalidCastException when the stored text is not numeric. It rounds a
            ' fractional value to the nearest even integer, for example "2.5" becomes 2 and "3.5"
            ' becomes 4.
            Return CInt(_Registry.GetSettingDB("WELSALIXBankID", "0", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            ' The Integer is turned into its decimal text before storing, so -5 is saved as "-5"
            ' and the getter's CInt reads it back as -5. Any Integer round-trips unchanged.
            _Registry.SaveSettingDB("WELSALIXBankID", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This Boolean sits in the scanner group, so it is read and saved with that group's flags
    ''' rather than those of the acceptor switches further down.
    ''' </summary>
    Public Property ScannerConfigured(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerConfigured")
            ' CBool reads the text "0" as False and any other number as True. The setter stores
            ' "True" or "False", so both the numeric and the word forms read back correctly.
            Return CBool(_Registry.GetSettingDB("ScannerConfigured", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ScannerConfigured", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Kept as an Integer, not a Boolean. With Option Strict off, assigning True here converts to
    ''' -1 and saves "-1", which the getter then returns as -1, not 1.
    ''' </summary>
    Public Property ScannerWriteOperationsLog(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerWriteOperationsLog")
            ' CInt also accepts Visual Basic hex and octal prefixes, so stored text "&H10" reads
            ' back as 16 rather than failing.
            Return CInt(_Registry.GetSettingDB("ScannerWriteOperationsLog", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerWriteOperationsLog", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Neither accessor enforces a range, so zero and negative numbers are stored and returned
    ''' exactly as given.
    ''' </summary>
    Public Property ScannerTimeout(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerTimeout")
            ' Before anything has been saved for this key, the "0" handed to GetSettingDB is the
            ' text CInt converts, giving 0.
            Return CInt(_Registry.GetSettingDB("ScannerTimeout", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerTimeout", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The accessors do no mapping or validation, so whatever number a caller saves is the number
    ''' every later reader gets back.
    ''' </summary>
    Public Property ScannerStopBits(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerStopBits")
            Return CInt(_Registry.GetSettingDB("ScannerStopBits", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerStopBits", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The stored number is not checked against any set of allowed values here, so code that turns
    ''' it into a device setting receives it unfiltered.
    ''' </summary>
    Public Property ScannerParity(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerParity")
            Return CInt(_Registry.GetSettingDB("ScannerParity", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerParity", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Read and written exactly like the other scanner integers; only the key text differs.
    ''' </summary>
    Public Property ScannerModel(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerModel")
            Return CInt(_Registry.GetSettingDB("ScannerModel", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerModel", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Like ScannerWriteOperationsLog this is an Integer, so callers compare it as a number. The
    ''' fallback is 0, and any other number, including -1 from a converted True, comes back as a
    ''' distinct value.
    ''' </summary>
    Public Property ScannerHasTransportPrinter(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerHasTransportPrinter")
            Return CInt(_Registry.GetSettingDB("ScannerHasTransportPrinter", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerHasTransportPrinter", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Independent of ScannerHasTransportPrinter; each has its own key, and neither accessor reads
    ''' the other.
    ''' </summary>
    Public Property ScannerHasBarcodeReader(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerHasBarcodeReader")
            Return CInt(_Registry.GetSettingDB("ScannerHasBarcodeReader", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerHasBarcodeReader", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' CInt throws OverflowException when the stored text is outside the Integer range. For
    ''' example, "3000000000" cannot be read here even though it is valid numeric text.
    ''' </summary>
    Public Property ScannerDataBits(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerDataBits")
            Return CInt(_Registry.GetSettingDB("ScannerDataBits", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerDataBits", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Integer, and the getter returns it without range checks, so the same
    ''' number a caller saved is what reaches any code that opens a connection with it.
    ''' </summary>
    Public Property ScannerBaud(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerBaud")
            Return CInt(_Registry.GetSettingDB("ScannerBaud", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerBaud", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' ScannerBarcodePort and ScannerPort are separate keys, so each keeps its own number, and
    ''' nothing here stops them from holding the same value.
    ''' </summary>
    Public Property ScannerBarcodePort(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerBarcodePort")
            Return CInt(_Registry.GetSettingDB("ScannerBarcodePort", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerBarcodePort", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ScannerPort(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerPort")
            Return CInt(_Registry.GetSettingDB("ScannerPort", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("ScannerPort", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ScanFormat(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanFormat")
            ' The fallback here is the literal "0" rather than CStr(0). Both are the same text, so
            ' this reads exactly like the other scanner integers.
            Return CInt(_Registry.GetSettingDB("ScanFormat", "0", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(Value As Integer)
            ' For an Integer, Value.ToString() gives the same digits as CStr, so ScanFormat is
            ' stored in the same form as the other integer settings.
            _Registry.SaveSettingDB("ScanFormat", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The fallback is the word "False" rather than a digit, matching the text that CStr writes for
    ''' a Boolean, so stored and fallback values have the same form.
    ''' </summary>
    Public Property FoundCoinAcceptor(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FoundCoinAcceptor")
            ' From here on, GetSettingDB gets False as its first flag, and SaveSettingDB gets
            ' False as its first and last flags. The scanner and WELSALIX settings above pass True
            ' in those places. When adding a setting, copy the getter and setter flags from its
            ' group together, so the value is saved and read the same way.
            Return CBool(_Registry.GetSettingDB("FoundCoinAcceptor", "False", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            ' Each save also passes the site, station and user IDs from Globals.GlobalSettings, so
            ' those must be loaded before any setter runs. The getters pass only the database.
            _Registry.SaveSettingDB("FoundCoinAcceptor", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under its own key, apart from FoundCoinAcceptor, so one acceptor can be recorded as
    ''' found while the other is not.
    ''' </summary>
    Public Property FoundBillAcceptor(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FoundBillAcceptor")
            Return CBool(_Registry.GetSettingDB("FoundBillAcceptor", "False", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("FoundBillAcceptor", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Each kiosk switch is a separate setting. Turning this off does not change
    ''' UseBookingKioskWithBonding or ShowSingleBookingDrawer, because no accessor here reads or
    ''' writes another key.
    ''' </summary>
    Public Property EnableBookingKiosk(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableBookingKiosk")
            Return CBool(_Registry.GetSettingDB("EnableBookingKiosk", "False", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EnableBookingKiosk", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Neither this nor EnableBookingKiosk reads the other, so both can be True or False in any
    ''' combination. Any rule linking them has to be applied by the caller.
    ''' </summary>
    Public Property UseBookingKioskWithBonding(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UseBookingKioskWithBonding")
            Return CBool(_Registry.GetSettingDB("UseBookingKioskWithBonding", "False", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("UseBookingKioskWithBonding", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Until a value has been saved, this reads as False, because CBool converts the "False"
    ''' fallback text.
    ''' </summary>
    Public Property ShowSingleBookingDrawer(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowSingleBookingDrawer")
            Return CBool(_Registry.GetSettingDB("ShowSingleBookingDrawer", "False", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ShowSingleBookingDrawer", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' CBool throws InvalidCastException on text that is neither a number nor True or False, such
    ''' as "yes". Values written through this setter are always "True" or "False" and never hit that
    ''' case.
    ''' </summary>
    Public Property AllowManualMoneyInput(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowManualMoneyInput")
            ' This and CoinEnable are read with "True", unlike the other kiosk and acceptor
            ' switches, which are read with "False".
            Return CBool(_Registry.GetSettingDB("AllowManualMoneyInput", "True", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("AllowManualMoneyInput", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

#End Region

#Region "Bill Acceptor additions 09/21/2020"
    ''' <summary>
    ''' There is one Boolean per note value, each under its own key. Reading all seven takes seven
    ''' separate GetSettingDB calls, since nothing is cached between reads.
    ''' </summary>
    Public Property Accept1(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Accept1")
            Return CBool(_Registry.GetSettingDB("Accept1", "True", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("Accept1", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Saving False here writes "False" explicitly, so the setting no longer depends on the
    ''' fallback.
    ''' </summary>
    Public Property Accept2(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Accept2")
            ' Accept2 is the only note setting read with "False"; every other denomination here is
            ' read with "True".
            Return CBool(_Registry.GetSettingDB("Accept2", "False", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("Accept2", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property Accept5(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Accept5")
            Return CBool(_Registry.GetSettingDB("Accept5", "True", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("Accept5", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Accept1, only with its own key.
    ''' </summary>
    Public Property Accept10(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Accept10")
            Return CBool(_Registry.GetSettingDB("Accept10", "True", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("Accept10", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property Accept20(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Accept20")
            Return CBool(_Registry.GetSettingDB("Accept20", "True", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("Accept20", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property Accept50(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Accept50")
            Return CBool(_Registry.GetSettingDB("Accept50", "True", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("Accept50", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Saving True or False stores the word text, which CBool reads back exactly, so a saved value
    ''' always wins over the "True" fallback.
    ''' </summary>
    Public Property Accept100(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Accept100")
            Return CBool(_Registry.GetSettingDB("Accept100", "True", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("Accept100", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Worked trace of the setter: with 3 stored, saving 3 writes without a lookup. Saving 7 asks
    ''' the store for an entry already holding "7" and throws if one exists. Saving 0 or -1 writes
    ''' at once.
    ''' </summary>
    Public Property RemoteBookingKioskID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RemoteBookingKioskID")
            ' This getter is also what the setter calls to fetch the current value, so any change
            ' to its key or fallback changes which values the in-use check skips.
            Return CInt(_Registry.GetSettingDB("RemoteBookingKioskID", "0", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(value As Integer)
            ' All three conditions must hold before the store is queried. Zero and negative IDs
            ' skip the check, so saving 0 always goes through. Re-saving the ID this client
            ' already holds also goes through, because the current value is read first and
            ' compared. Without that comparison, the client's own stored entry would match and
            ' refuse it. Only then is SettingHasValue asked, at Priority.Site, whether an entry
            ' already holds this ID. The read passes an empty control name, so the check adds
            ' nothing to ControlHash.
            If value > 0 AndAlso RemoteBookingKioskID("") <> value AndAlso _Registry.SettingHasValue("RemoteBookingKioskID", CStr(value), Globals.GlobalSettings.Database, clDatabase.Registry.Priority.Site, 0L) Then
                ' This is thrown before SaveSettingDB runs, so a refused ID leaves the stored
                ' value as it was. The message is worded for the user, so a form can show it as it
                ' stands.
                Throw New Exception("That Remote Booking Kiosk is already being used by another client. Please choose a different remote booking kiosk.")
            End If
            ' The save runs only after the in-use check has passed or been skipped. Moving it
            ' above the check would store a conflicting ID before the refusal is thrown.
            _Registry.SaveSettingDB("RemoteBookingKioskID", CStr(value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

#End Region

#Region " Bill Acceptor additions 9/22/20 "
    ''' <summary>
    ''' Because the fallback is "1", an unset port and a port explicitly saved as 1 read the same,
    ''' and the getter cannot tell them apart.
    ''' </summary>
    Public Property BillAcceptorPort(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BillAcceptorPort")
            ' The bill acceptor port is read with "1", where every other integer setting in this
            ' class is read with "0".
            Return CInt(_Registry.GetSettingDB("BillAcceptorPort", "1", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("BillAcceptorPort", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch and CoinReverseLogic are read with opposite fallback text, "True" here and
    ''' "False" there.
    ''' </summary>
    Public Property CoinEnable(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CoinEnable")
            Return CBool(_Registry.GetSettingDB("CoinEnable", "True", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("CoinEnable", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' A separate switch from CoinEnable. Neither property reads the other, so changing one leaves
    ''' the other's stored value as it was.
    ''' </summary>
    Public Property CoinReverseLogic(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CoinReverseLogic")
            ' Like the other acceptor switches, this read passes False as the first flag, matching
            ' the False flags its setter passes to SaveSettingDB.
            Return CBool(_Registry.GetSettingDB("CoinReverseLogic", "False", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Boolean)
            ' Every setter reads GlobalSettings.Site.SiteID, Station.StationID and
            ' CurrentUser.UserID, so those objects must be populated before any value is saved.
            _Registry.SaveSettingDB("CoinReverseLogic", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property

#End Region

End Class
