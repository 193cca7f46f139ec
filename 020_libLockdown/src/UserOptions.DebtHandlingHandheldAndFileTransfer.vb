' Exposes debt-handling, receipt-text, handheld, report and file-transfer options of UserOptions
' as properties that read and write named settings through _Registry against
' GlobalSettings.Database. Each getter can first record the calling control's name against the
' setting key in ControlHash. It then fetches the stored text with a fallback default and lets
' Visual Basic convert that text to the property's type. Most setters write the value under the
' current site, station and user taken from GlobalSettings, so those globals must be populated
' before any setter runs. A few members use a priority-based overload or read no setting at all.
Imports System.Security.Cryptography
Imports libDebitCards
Imports System.Net.Http
Imports System.Web

Imports System.ServiceModel
Imports System.ServiceModel.Channels

Partial Public Class UserOptions

  ''' <summary>
  ''' Pattern shared by the members below: a non-empty ControlName is mapped to this property's key
  ''' in ControlHash before the read, and the usual call with the default "" skips that step. The
  ''' returned text, or "False" when the default applies, becomes a Boolean through Visual Basic's
  ''' implicit conversion.
  ''' </summary>
  Public Property MoneyAddATMInterface(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MoneyAddATMInterface")
      Return _Registry.GetSettingDB("MoneyAddATMInterface", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      ' CType(Value, String) produces "True" or "False", which the getter converts back, so a
      ' value written here reads back unchanged. The site, station and user IDs are read from
      ' GlobalSettings at call time, so if Site, Station or CurrentUser is Nothing the call fails
      ' before anything is saved.
      _Registry.SaveSettingDB("MoneyAddATMInterface", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Only maps ControlName to the key "AdmitKits" in ControlHash and reads or writes no setting. An
  ''' empty name makes the call do nothing.
  ''' </summary>
  Public Sub AdmitKits(ByVal ControlName As String)
    If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AdmitKits")
  End Sub

  ''' <summary>
  ''' The stored key is the shorter "SmartInterfaceRefID", not the property name. The getter, the
  ''' setter and the ControlHash entry must keep using that same text, or saved values and control
  ''' mappings stop matching.
  ''' </summary>
  Public Property SmartInterfaceReferenceID(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SmartInterfaceRefID")
      Return _Registry.GetSettingDB("SmartInterfaceRefID", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("SmartInterfaceRefID", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property EmergitechInterfaceRefID(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EmergitechInterfaceRefID")
      Return _Registry.GetSettingDB("EmergitechInterfaceRefID", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("EmergitechInterfaceRefID", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Same Boolean pattern as the interface flags above, with its own key and a False default.
  ''' </summary>
  Public Property WTHInterfaceEnable(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WTHInterfaceEnable")
      Return _Registry.GetSettingDB("WTHInterfaceEnable", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("WTHInterfaceEnable", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property


  ''' <summary>
  ''' IgnoreDebtCashDisburse and IgnoreDebtCheckDisburse store under the shorter keys
  ''' "IgnoreDebtCash" and "IgnoreDebtCheck". Anything that refers to these settings by key must use
  ''' those strings, not the property names.
  ''' </summary>
  Public Property IgnoreDebtCashDisburse(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IgnoreDebtCash")
      Return _Registry.GetSettingDB("IgnoreDebtCash", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("IgnoreDebtCash", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property IgnoreDebtCheckDisburse(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IgnoreDebtCheck")
      Return _Registry.GetSettingDB("IgnoreDebtCheck", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("IgnoreDebtCheck", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' IgnoreDebtRelease and IgnoreDebtMoneyReceipt use their property names as keys. All four
  ''' IgnoreDebt flags read as False when the default applies.
  ''' </summary>
  Public Property IgnoreDebtRelease(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IgnoreDebtRelease")
      Return _Registry.GetSettingDB("IgnoreDebtRelease", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("IgnoreDebtRelease", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property IgnoreDebtMoneyReceipt(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IgnoreDebtMoneyReceipt")
      Return _Registry.GetSettingDB("IgnoreDebtMoneyReceipt", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("IgnoreDebtMoneyReceipt", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Plain Boolean flag keyed by its own name; False is passed as the default.
  ''' </summary>
  Public Property PermissionlessPrinting(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PermissionlessPrinting")
      Return _Registry.GetSettingDB("PermissionlessPrinting", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("PermissionlessPrinting", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property EnforceMinBalOnRelease(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnforceMinBalOnRelease")
      Return _Registry.GetSettingDB("EnforceMinBalOnRelease", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("EnforceMinBalOnRelease", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property


  ''' <summary>
  ''' The key comes from the field _EnableDebtCollectionVoids rather than a literal. The getter, the
  ''' setter and the ControlHash entry therefore all follow whatever text that field holds, and
  ''' changing the field changes which stored setting is used.
  ''' </summary>
  Public Property EnableDebtCollectionVoids(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, _EnableDebtCollectionVoids)
      Return _Registry.GetSettingDB(_EnableDebtCollectionVoids, "False", GlobalSettings.Database)
    End Get
    Set(ByVal value As Boolean)
      _Registry.SaveSettingDB(_EnableDebtCollectionVoids, CType(value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property DebtWriteoffEnable(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtWriteoffEnable")
      Return _Registry.GetSettingDB("DebtWriteoffEnable", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("DebtWriteoffEnable", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Integer setting stored as text. "60" is passed as the default and the text is converted to
  ''' Integer on read.
  ''' </summary>
  Public Property DebtWriteoffReleaseDays(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtWriteOffRelDays")
      Return _Registry.GetSettingDB("DebtWriteOffRelDays", "60", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      ' Negative values are dropped without an error. Exit Property returns before SaveSettingDB,
      ' so setting -5 after 30 was stored still reads 30, while 0 is accepted and stored as "0".
      If Value < 0 Then Exit Property
      _Registry.SaveSettingDB("DebtWriteOffRelDays", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Key is "DebtWrtOffBillAgeDays". The default is "0", unlike the "60" used for release days.
  ''' </summary>
  Public Property DebtWriteoffBillAgeDays(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtWrtOffBillAgeDays")
      Return _Registry.GetSettingDB("DebtWrtOffBillAgeDays", "0", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      ' Same guard as DebtWriteoffReleaseDays: only values of zero or more are written.
      If Value < 0 Then Exit Property
      _Registry.SaveSettingDB("DebtWrtOffBillAgeDays", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property HandheldEnable(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "HandheldEnable")
      Return _Registry.GetSettingDB("HandheldEnable", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("HandheldEnable", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property HandheldUnpostedCountStatus(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "HandheldUnpostedCountStatus")
      ' Reads through an overload with a trailing False instead of the three-argument form used
      ' above.
      Return _Registry.GetSettingDB("HandheldUnpostedCountStatus", "False", GlobalSettings.Database, False)
    End Get
    Set(ByVal value As Boolean)
      ' Saves with clDatabase.Registry.Priority.User in place of the site, station and user IDs,
      ' plus a trailing False. Code that changes this flag must go through this overload to keep
      ' the same scoping as the getter.
      _Registry.SaveSettingDB("HandheldUnpostedCountStatus", CType(value, String), clDatabase.Registry.Priority.User, GlobalSettings.Database, False)
    End Set
  End Property

  Public Property OpenUnfinalizedInvoiceStatus(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OpenUnfinalizedInvoiceStatus")
      Return _Registry.GetSettingDB("OpenUnfinalizedInvoiceStatus", "False", GlobalSettings.Database, False)
    End Get
    Set(ByVal value As Boolean)
      ' Saved at Priority.Facility rather than the Priority.User used by
      ' HandheldUnpostedCountStatus, with the same trailing False its getter passes.
      _Registry.SaveSettingDB("OpenUnfinalizedInvoiceStatus", CType(value, String), clDatabase.Registry.Priority.Facility, GlobalSettings.Database, False)
    End Set
  End Property

  ''' <summary>
  ''' Receipt error texts are Strings written as given, with no conversion or validation. The
  ''' defaults are the upper-case messages passed to GetSettingDB.
  ''' </summary>
  Public Property LowBalanceRcptError(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LowBalanceRcptError")
      Return _Registry.GetSettingDB("LowBalanceRcptError", "LOW BALANCE", GlobalSettings.Database)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("LowBalanceRcptError", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' The stored key is "SendingLimitRcptError", which differs from the property name. Existing
  ''' saved texts are found only under that exact key.
  ''' </summary>
  Public Property SpendingLimitRcptError(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SendingLimitRcptError")
      Return _Registry.GetSettingDB("SendingLimitRcptError", "SPENDING LIMIT", GlobalSettings.Database)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("SendingLimitRcptError", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property OutOfStockRcptError(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OutOfStockRcptError")
      Return _Registry.GetSettingDB("OutOfStockRcptError", "OUT OF STOCK", GlobalSettings.Database)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("OutOfStockRcptError", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Defaults to "True", so unlike most flags here it reads as on when the default applies.
  ''' </summary>
  Public Property OutofStockonMenu(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OutofStockonMenu")
      Return _Registry.GetSettingDB("OutofStockonMenu", "True", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("OutofStockonMenu", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Boolean flag with a False default, keyed by its property name.
  ''' </summary>
  Public Property StockLocationsOnPOReport(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "StockLocationsOnPOReport")
      Return _Registry.GetSettingDB("StockLocationsOnPOReport", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("StockLocationsOnPOReport", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property


  Public Property AccountClosedRcptError(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AccountClosedRcptError")
      Return _Registry.GetSettingDB("AccountClosedRcptError", "ACCOUNT CLOSED", GlobalSettings.Database)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("AccountClosedRcptError", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Stored under the abbreviated key "InvPrintAfterPost".
  ''' </summary>
  Public Property InvoicePrintAfterPosting(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InvPrintAfterPost")
      Return _Registry.GetSettingDB("InvPrintAfterPost", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("InvPrintAfterPost", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property FileTransferEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FileTransferEnabled")
      Return _Registry.GetSettingDB("FileTransferEnabled", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("FileTransferEnabled", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Defaults to "True", while FileTransferEnabled defaults to "False". The two are separate keys,
  ''' and nothing here makes one depend on the other.
  ''' </summary>
  Public Property WebserviceFileTransferEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WebserviceFileTransferEnabled")
      Return _Registry.GetSettingDB("WebserviceFileTransferEnabled", "True", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("WebserviceFileTransferEnabled", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Boolean flag keyed by its property name, default False.
  ''' </summary>
  Public Property FileTransferDisable100Continue(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FileTransferDisable100Continue")
      Return _Registry.GetSettingDB("FileTransferDisable100Continue", "False", GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("FileTransferDisable100Continue", CType(Value, String), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  Public Property FileTransferLast(Optional ByVal ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FileTransferLast")
      ' The default text "1/1/1900" is converted to a Date by Visual Basic's implicit conversion.
      ' Day and month are both 1, so it yields January 1, 1900 under day-first and month-first
      ' cultures alike. The read passes a trailing False.
      Return _Registry.GetSettingDB("FileTransferLast", "1/1/1900", GlobalSettings.Database, False)
    End Get
    Set(ByVal Value As Date)
      ' Value.ToString formats the date with the current culture, and the getter's conversion
      ' parses with the current culture too. A stored date therefore reads back correctly only
      ' when both run under the same culture settings. The save uses Priority.Facility and a
      ' trailing True.
      _Registry.SaveSettingDB("FileTransferLast", Value.ToString, clDatabase.Registry.Priority.Facility, GlobalSettings.Database, True)
    End Set
  End Property


  ''' <summary>
  ''' Returns a fixed string instead of reading a setting. It takes no ControlName, so it never
  ''' registers in ControlHash and has no setter.
  ''' </summary>
  Public ReadOnly Property CustomerSitePassword As String
    Get
      Return "<CUSTOMER_SITE_PASSWORD>"
    End Get
  End Property

  ''' <summary>
  ''' String setting saved exactly as passed. The getter supplies "" as its default.
  ''' </summary>
  Public Property WarehouseCode(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WarehouseCode")
      Return _Registry.GetSettingDB("WarehouseCode", "", GlobalSettings.Database)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("WarehouseCode", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' Same String pattern as WarehouseCode, under the key "WarehousePassword". The value goes to
  ''' SaveSettingDB as given, with no transformation here.
  ''' </summary>
  Public Property WarehousePassword(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WarehousePassword")
      Return _Registry.GetSettingDB("WarehousePassword", "", GlobalSettings.Database)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("WarehousePassword", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property


  ''' <summary>
  ''' The default comes from LoftsURL rather than a literal. Whatever that member returns is what
  ''' this getter yields when the default applies.
  ''' </summary>
  Public Property WebServiceEndpoint(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WebServiceEndpoint")
      Return _Registry.GetSettingDB("WebServiceEndpoint", LoftsURL, GlobalSettings.Database)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("WebServiceEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
    End Set
  End Property


  ''' <summary>
  ''' The getter follows the usual String pattern, with a fixed address literal passed as its
  ''' default.
  ''' </summary>
  Public Property CCServiceLegacyEndpoint(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CCServiceLegacyEndpoint")
      Return _Registry.GetSettingDB("CCServiceLegacyEndpoint", "https://secure.payments.example/Legacy/authorize.aspx", GlobalSettings.Database)
    End Get
        Set(ByVal Value As String)
            ' Unlike the other setters, this call passes two more arguments, True and "", after
            ' the database. It reaches the site, station, user and database through the qualified
            ' Globals.GlobalSettings.
            _Registry.SaveSettingDB("CCServiceLegacyEndpoint",
                  Value, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
  End Property

End Class
