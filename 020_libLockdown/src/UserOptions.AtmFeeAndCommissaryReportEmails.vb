' Persists user settings in the database for a partial UserOptions class: the times of the last
' imports and exports, the state of emailing ATM fee and commissary reports (an in-progress flag,
' the last attempt's result and time, and recipients), the mail account and server used to send
' them, and export ID counters. Every property follows one pattern. When given a ControlName, the
' getter first records that control against the setting key in ControlHash. It then reads the key
' through _Registry.GetSettingDB from GlobalSettings.Database, with a fallback default, and
' converts the result to the property type. Each setter writes through _Registry.SaveSettingDB,
' and all but LastRapidACHImport pass the current site, station and user IDs from GlobalSettings,
' so those must be populated before any setter runs.
Imports clDatabase
Imports libDebitCards
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.ControlChars
Imports System.Net.Mail
Imports CE=clDatabase.CodeEnums
Imports System.Windows.Forms

Partial Public Class UserOptions

  ''' <summary>
  ''' ControlName only records the control-to-key mapping in ControlHash and never changes which
  ''' setting is read or written.
  ''' </summary>
  Property LastInfinityResidentExport(Optional ByVal ControlName As String = "") As Date
    Get
      ' Each property repeats its key name three times: here, in the get and in the save. Renaming
      ' one without the others splits the setting from its control mapping.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastInfinityResidentExport")
      ' The result reaches Date through implicit conversion, so a stored value that cannot be read
      ' as a date throws InvalidCastException at this return.
      Return _Registry.GetSettingDB("LastInfinityResidentExport", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      ' The setter ignores ControlName entirely. GlobalSettings.Site, Station and CurrentUser are
      ' dereferenced on every save, so calling a setter before they are assigned throws
      ' NullReferenceException. SaveSettingDB receives whichever site, station and user IDs are
      ' current at that moment.
      _Registry.SaveSettingDB("LastInfinityResidentExport", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Same read and write pattern as LastInfinityResidentExport, under its own key, so the two
  ''' export timestamps advance independently of each other.
  ''' </summary>
  Property LastLatticeResidentExport(Optional ByVal ControlName As String = "") As Date
    Get
      ' An explicit Nothing for ControlName overrides the optional default and makes
      ' ControlName.Length throw NullReferenceException; only an omitted argument or an actual
      ' string is handled.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastLatticeResidentExport")
      Return _Registry.GetSettingDB("LastLatticeResidentExport", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      ' The Date goes to SaveSettingDB unconverted, unlike the export ID setters that apply CStr
      ' first, so any conversion to text is left to SaveSettingDB.
      _Registry.SaveSettingDB("LastLatticeResidentExport", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Order imports and kiosk imports keep separate timestamps, so saving this one leaves the kiosk
  ''' import time unchanged.
  ''' </summary>
  Property LastTelmateOrderImport(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTelmateOrderImport")
      Return _Registry.GetSettingDB("LastTelmateOrderImport", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      _Registry.SaveSettingDB("LastTelmateOrderImport", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Each access calls GetSettingDB again; this class keeps no copy of the value between reads.
  ''' </summary>
  Property LastTelmateKioskImport(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTelmateKioskImport")
      Return _Registry.GetSettingDB("LastTelmateKioskImport", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      _Registry.SaveSettingDB("LastTelmateKioskImport", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' A separate setting from the kiosk import time above, so an import can be recorded without
  ''' moving the time of the last kiosk email, and the reverse.
  ''' </summary>
  Property LastTelmateKioskEmail(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTelmateKioskEmail")
      Return _Registry.GetSettingDB("LastTelmateKioskEmail", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      _Registry.SaveSettingDB("LastTelmateKioskEmail", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Each resident export target has its own key here and in the two earlier resident export
  ''' properties; none of them reads another's value.
  ''' </summary>
  Property LastTelmateResidentExport(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTelmateResidentExport")
      Return _Registry.GetSettingDB("LastTelmateResidentExport", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      _Registry.SaveSettingDB("LastTelmateResidentExport", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Kept apart from LastAtmFeeReportAttemptTime, so saving a deposit export time does not touch
  ''' the fee report state.
  ''' </summary>
  Property LastATMDepositExport(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastATMDepositExport")
      Return _Registry.GetSettingDB("LastATMDepositExport", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      _Registry.SaveSettingDB("LastATMDepositExport", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' The flag persists in the database, so it stays True across restarts until something sets it
  ''' False.
  ''' </summary>
  Property LastAtmFeeReportElectionInProgress(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastAtmFeeReportElectionInProgress")
      ' The stored text becomes Boolean by implicit conversion: "True" and "False" convert
      ' directly, a numeric string such as "1" gives True and "0" gives False, and any other text
      ' throws InvalidCastException.
      Return _Registry.GetSettingDB("LastAtmFeeReportElectionInProgress", "False", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("LastAtmFeeReportElectionInProgress", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property LastAtmFeeReportAttempt(Optional ByVal ControlName As String = "") As AtmFeeReporting
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastAtmFeeReportAttempt")
      ' "0" converts to whichever AtmFeeReporting member has the value 0.
      Return _Registry.GetSettingDB("LastAtmFeeReportAttempt", "0", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As AtmFeeReporting)
      ' The result and the time of an attempt live in two settings written by separate calls, so a
      ' reader between the two saves can pair a new result with the previous attempt's time.
      _Registry.SaveSettingDB("LastAtmFeeReportAttempt", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property LastAtmFeeReportAttemptTime(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastAtmFeeReportAttemptTime")
      Return _Registry.GetSettingDB("LastAtmFeeReportAttemptTime", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      _Registry.SaveSettingDB("LastAtmFeeReportAttemptTime", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' The account user name is a separate setting from AtmFeeReportSendFrom, so the sender address
  ''' can differ from this account name.
  ''' </summary>
  Property AtmFeeReportSendAccountUser(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AtmFeeReportSendAccountUser")
      Return _Registry.GetSettingDB("AtmFeeReportSendAccountUser", "autosend@sender.example", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("AtmFeeReportSendAccountUser", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property AtmFeeReportSendAccountPassword(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AtmFeeReportSendAccountPassword")
      ' The password passes through GetSettingDB and SaveSettingDB as an ordinary String setting;
      ' nothing in this property changes it in either direction.
      Return _Registry.GetSettingDB("AtmFeeReportSendAccountPassword", "PASSWORD_PLACEHOLDER", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("AtmFeeReportSendAccountPassword", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Server, port, encryption and required flags are four separate settings. On a database where
  ''' none has been saved, the defaults give port 25, Encrypted False and Required True.
  ''' </summary>
  Property AtmFeeReportSendAccountServer(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AtmFeeReportSendAccountServer")
      Return _Registry.GetSettingDB("AtmFeeReportSendAccountServer", "smtp.mail.example", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("AtmFeeReportSendAccountServer", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property AtmFeeReportSendAccountServerPort(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AtmFeeReportSendAccountServerPort")
      ' "25" becomes the port through implicit conversion; a non-numeric stored value throws
      ' InvalidCastException here.
      Return _Registry.GetSettingDB("AtmFeeReportSendAccountServerPort", "25", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Integer)
      ' The Integer is passed unconverted, unlike NextSyvoniaExportID, which saves CStr(Value).
      _Registry.SaveSettingDB("AtmFeeReportSendAccountServerPort", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property AtmFeeReportSendAccountServerEncrypted(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AtmFeeReportSendAccountServerEncrypted")
      ' Same Boolean conversion as LastAtmFeeReportElectionInProgress: a stored "0" reads False
      ' and a stored "1" reads True.
      Return _Registry.GetSettingDB("AtmFeeReportSendAccountServerEncrypted", "False", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("AtmFeeReportSendAccountServerEncrypted", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property AtmFeeReportSendAccountRequired(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AtmFeeReportSendAccountRequired")
      ' This is the only Boolean here whose default is "True", so the flag reads True until
      ' something saves False.
      Return _Registry.GetSettingDB("AtmFeeReportSendAccountRequired", "True", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("AtmFeeReportSendAccountRequired", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property AtmFeeReportSendFrom(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AtmFeeReportSendFrom")
      Return _Registry.GetSettingDB("AtmFeeReportSendFrom", "autosend@mail.example", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("AtmFeeReportSendFrom", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Recipients for the ATM fee report are kept apart from CommissaryReportsSendTo, so each report
  ''' can go to its own addresses; both are single String settings.
  ''' </summary>
  Property AtmFeeReportSendTo(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AtmFeeReportSendTo")
      Return _Registry.GetSettingDB("AtmFeeReportSendTo", "", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("AtmFeeReportSendTo", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property EmailCommissaryReportsEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EmailCommissaryReportsEnabled")
      ' Defaults to False, so commissary report email stays off on any database where this key has
      ' never been saved.
      Return _Registry.GetSettingDB("EmailCommissaryReportsEnabled", "False", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("EmailCommissaryReportsEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property PostOnlyRestrictionOnInvoices(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PostOnlyRestrictionOnInvoices")
      ' With nothing saved, this reads False, like the other Boolean defaults apart from
      ' AtmFeeReportSendAccountRequired.
      Return _Registry.GetSettingDB("PostOnlyRestrictionOnInvoices", "False", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("PostOnlyRestrictionOnInvoices", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property LastCommissaryReports(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCommissaryReports")
      ' This default, 1/1/1900, reads the same under month-first and day-first cultures, and is
      ' earlier than the 7/1/2008 default the other dates use.
      Return _Registry.GetSettingDB("LastCommissaryReports", "1/1/1900", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      _Registry.SaveSettingDB("LastCommissaryReports", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property LastCommissaryReportsElected(Optional ByVal ControlName As String = "") As Long
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCommissaryReportsElected")
      ' Converted to Long implicitly: with nothing saved it reads 0, a stored "42" reads 42, and
      ' non-numeric text throws InvalidCastException.
      Return _Registry.GetSettingDB("LastCommissaryReportsElected", "0", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("LastCommissaryReportsElected", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' The flag persists in the database, so it stays True across restarts until something sets it
  ''' False.
  ''' </summary>
  Property LastCommissaryReportsElectionInProgress(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' A separate flag from LastAtmFeeReportElectionInProgress, so clearing one leaves the other
      ' as it was.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCommissaryReportsElectionInProgress")
      Return _Registry.GetSettingDB("LastCommissaryReportsElectionInProgress", "False", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("LastCommissaryReportsElectionInProgress", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property LastCommissaryReportsElectionClose(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCommissaryReportsElectionClose")
      Return _Registry.GetSettingDB("LastCommissaryReportsElectionClose", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      _Registry.SaveSettingDB("LastCommissaryReportsElectionClose", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Reuses the AtmFeeReporting enum, so commissary report attempts share their member values with
  ''' ATM fee report attempts.
  ''' </summary>
  Property LastCommissaryReportsAttempt(Optional ByVal ControlName As String = "") As AtmFeeReporting
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCommissaryReportsAttempt")
      Return _Registry.GetSettingDB("LastCommissaryReportsAttempt", "0", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As AtmFeeReporting)
      ' Saving here changes only the commissary attempt; the ATM fee attempt keeps its own key
      ' even though both hold AtmFeeReporting values.
      _Registry.SaveSettingDB("LastCommissaryReportsAttempt", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property LastCommissaryReportsAttemptTime(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCommissaryReportsAttemptTime")
      Return _Registry.GetSettingDB("LastCommissaryReportsAttemptTime", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      ' As with the ATM fee pair, the result and the time are separate saves, so they can disagree
      ' if only one of them is written.
      _Registry.SaveSettingDB("LastCommissaryReportsAttemptTime", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property CommissaryReportsSendTo(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CommissaryReportsSendTo")
      Return _Registry.GetSettingDB("CommissaryReportsSendTo", "", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("CommissaryReportsSendTo", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  Property NextSyvoniaExportID(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NextSyvoniaExportID")
      ' CInt throws on a stored value that is not numeric and rounds a fractional one to even, so
      ' "2.5" reads as 2. With nothing stored, the first export ID is 1.
      Return CInt(_Registry.GetSettingDB("NextSyvoniaExportID", CStr(1), GlobalSettings.Database, False, False))
    End Get
    Set(ByVal Value As Integer)
      ' Saved as text with CStr so the getter's CInt reads it back as the same number.
      _Registry.SaveSettingDB("NextSyvoniaExportID", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' With nothing stored, InitialSyvoniaExportID reads 0 and NextSyvoniaExportID reads 1, so on a
  ''' fresh database the two differ by one.
  ''' </summary>
  Property InitialSyvoniaExportID(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InitialSyvoniaExportID")
      ' The fourth GetSettingDB argument is True here and in LastRapidACHImport but False in the
      ' other getters; keep it when copying this pattern.
      Return CInt(_Registry.GetSettingDB("InitialSyvoniaExportID", CStr(0), GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' Any Integer, including a negative one, survives the trip through CStr and back through
      ' CInt unchanged; for example, -5 is saved as "-5" and read back as -5.
      _Registry.SaveSettingDB("InitialSyvoniaExportID", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' DateTime and Date are the same type in Visual Basic, so this returns the same kind of value as
  ''' the Date properties above; only the key source and the save path differ.
  ''' </summary>
  Property LastRapidACHImport(Optional ByVal ControlName As String = "") As DateTime
    Get
      ' Unlike the other getters, the value recorded in ControlHash is whatever
      ' _LastRapidACHImport holds at the time, not a fixed key name.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, _LastRapidACHImport)
      ' The default is built with Date.ToString and read back with CDate, both under the current
      ' culture, so the round trip holds only while the culture stays the same between writing and
      ' reading.
      Return CDate(_Registry.GetSettingDB(_LastRapidACHImport, #1/1/1900#.ToString, GlobalSettings.Database, True, False))
    End Get
    Set(ByVal value As DateTime)
      ' This setter uses the overload that takes Registry.Priority.User instead of the site,
      ' station and user IDs passed by every other setter, so a change to one save path does not
      ' reach the other.
      _Registry.SaveSettingDB(_LastRapidACHImport, value, Registry.Priority.User, GlobalSettings.Database, False, "")
    End Set
  End Property

End Class
