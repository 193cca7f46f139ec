' Exposes a group of stored settings as properties of UserOptions, covering lockdown transfers,
' data export, Cactas export, CorrecTek billing, the transaction-by-category form, the OMS
' interface, performance index options and a few others. Every getter follows the same path. When
' a ControlName is supplied, it first records that control against the setting key in ControlHash,
' then reads the value through _Registry.GetSettingDB with a default and GlobalSettings.Database.
' Setters write back through _Registry.SaveSettingDB. Some setters scope the write with the
' current site, station and user IDs, and the others pass Registry.Priority.User. No property
' keeps a value of its own, so each get and set goes through _Registry.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports libCommon.Geography
Imports clDatabase
Imports libCommon
Imports SmartCardInterop
Imports log4net
Imports System.Web.HttpUtility
Imports System.Xml.XPath
Imports libMenuAccess
Imports Xceed
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports Web
Imports System.Security.Cryptography
Imports System.Text.Encoding
Imports System.Security.Cryptography.X509Certificates
Imports libDebitCards


Partial Public Class UserOptions


#Region "Lockdown Settings"


  ''' <summary>
  ''' Holds the time of the last lockdown transfer message download. Stored as text and converted
  ''' back to DateTime on read.
  ''' </summary>
  Public Property LockdownTransferLastMessagesDownload(Optional ByVal ControlName As String = "") As DateTime
    Get
      ' ControlName defaults to an empty string, so a plain read skips registration. Passing
      ' Nothing would throw here, because Length is read on a null reference.
      If ControlName.Length > 0 Then
        ' Maps the control name to the same key string used in the read below, so code walking
        ' ControlHash can tie the control back to this setting. Each named read calls Add again.
        ControlHash.Add(ControlName, "LockdownTransferLastMessagesDownload")
      End If
      ' The default "1/1/1900" is text and becomes a DateTime through implicit conversion on
      ' return. The fourth argument is False here, as in LastVendingPostTime, while most other
      ' getters pass True.
      Return _Registry.GetSettingDB("LockdownTransferLastMessagesDownload", "1/1/1900", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      ' Value.ToString writes the date in the current culture's format, and the getter's
      ' conversion reads it back. The ninth argument is False, matching LastVendingPostTime and
      ' unlike most setters, which pass True.
      _Registry.SaveSettingDB("LockdownTransferLastMessagesDownload", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID,
                                                 GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
    End Set
  End Property
  ''' <summary>
  ''' Integer setting holding the last transaction ID handled by the lockdown deposit-info transfer.
  ''' It reads as 0 when nothing has been stored.
  ''' </summary>
  Public Property LockdownTransferDepositInfoLastTransactionID(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "LockdownTransferDepositInfoLastTransactionID")
      End If
      ' The default is the string "0", which the implicit conversion to Integer on return turns
      ' into 0.
      Return _Registry.GetSettingDB("LockdownTransferDepositInfoLastTransactionID", "0", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As Integer)
      ' Passes False, True as the two flags after the user ID, like EnableDataExport and
      ' ImportStatement. Most other scoped setters here pass True, True.
      _Registry.SaveSettingDB("LockdownTransferDepositInfoLastTransactionID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID,
                                                GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Boolean switch whose default is supplied as the string "False" rather than a Boolean.
  ''' </summary>
  Public Property EnableDataExport(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "EnableDataExport")
      End If
      ' A stored or default value of "False" converts to False on return. Any other text must be
      ' convertible to Boolean for the read to succeed.
      Return _Registry.GetSettingDB("EnableDataExport", "False", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal value As Boolean)
      _Registry.SaveSettingDB("EnableDataExport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
      GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' The Cactas properties take their key from a field instead of a literal, so ControlHash, the
  ''' read and the write always share one key string.
  ''' </summary>
  Public Property CactasExportEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, _CactasExportEnabled)
      End If
      ' Unlike EnableDataExport, the default here is the Boolean False itself, not its string
      ' form.
      Return _Registry.GetSettingDB(_CactasExportEnabled, False, GlobalSettings.Database, True, False)
    End Get
    Set(value As Boolean)
      ' Passes the Boolean straight to SaveSettingDB, whereas the CorrecTek setters convert with
      ' CStr first.
      _Registry.SaveSettingDB(_CactasExportEnabled, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
      GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Address used for Cactas export. Reads as an empty string when unset.
  ''' </summary>
  Public Property CactasExportURL(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, _CactasExportURL)
      End If
      Return _Registry.GetSettingDB(_CactasExportURL, "", GlobalSettings.Database, True, False)
    End Get
    Set(value As String)
      _Registry.SaveSettingDB(_CactasExportURL, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
      GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Token for Cactas export. Stored under its own key, separate from CactasBookingExportToken, so
  ''' the two can differ.
  ''' </summary>
  Public Property CactasExportToken(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, _CactasExportToken)
      End If
      Return _Registry.GetSettingDB(_CactasExportToken, "", GlobalSettings.Database, True, False)
    End Get
    Set(value As String)
      _Registry.SaveSettingDB(_CactasExportToken, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
      GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Second Cactas token, read and written exactly like CactasExportToken but under a different
  ''' key.
  ''' </summary>
  Public Property CactasBookingExportToken(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, _CactasBookingExportToken)
      End If
      Return _Registry.GetSettingDB(_CactasBookingExportToken, "", GlobalSettings.Database, True, False)
    End Get
    Set(value As String)
      _Registry.SaveSettingDB(_CactasBookingExportToken, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
      GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Switch for CorrecTek billing, written with CStr so the stored text is "True" or "False".
  ''' </summary>
  Public Property CorrecTekBillingEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "CorrecTekBillingEnabled")
      End If
      Return _Registry.GetSettingDB("CorrecTekBillingEnabled", False, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("CorrecTekBillingEnabled", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                 GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Long fund ID used by CorrecTek billing. Reads as 0 until set.
  ''' </summary>
  Public Property CorrecTekBillingFundID(Optional ByVal ControlName As String = "") As Long
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "CorrecTekBillingFundID")
      End If
      ' The Integer default 0 widens to Long on return.
      Return _Registry.GetSettingDB("CorrecTekBillingFundID", 0, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("CorrecTekBillingFundID", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                 GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Folder path for CorrecTek billing. Empty when unset.
  ''' </summary>
  Public Property CorrecTekBillingFolder(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "CorrecTekBillingFolder")
      End If
      Return _Registry.GetSettingDB("CorrecTekBillingFolder", "", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("CorrecTekBillingFolder", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                 GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property

#End Region

  ''' <summary>
  ''' Boolean import option, stored with the same scoped write pattern as the CorrecTek settings.
  ''' </summary>
  Public Property UserImportUpdatesRecords(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "UserImportUpdatesRecords")
      End If
      Return _Registry.GetSettingDB("UserImportUpdatesRecords", False, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("UserImportUpdatesRecords", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                 GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property


#Region "FrmTransactionByCategory Settings"
  ''' <summary>
  ''' Text default for the transaction-by-category form. Empty when unset.
  ''' </summary>
  Public Property frmTransactionByCategoryDefault(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "frmTransactionByCategoryDefault")
      End If
      Return _Registry.GetSettingDB("frmTransactionByCategoryDefault", "", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("frmTransactionByCategoryDefault", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Flag for the transaction-by-category form. False until set.
  ''' </summary>
  Public Property frmTransactionByCategoryShowZeroOpensAndReleases(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "frmTransactionByCategoryShowZeroOpensAndReleases")
      End If
      Return _Registry.GetSettingDB("frmTransactionByCategoryShowZeroOpensAndReleases", False, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("frmTransactionByCategoryShowZeroOpensAndReleases", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID,
                              GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
#End Region

#Region "OMS Settings"

  ''' <summary>
  ''' Master switch for the OMS interface. False until set.
  ''' </summary>
  Public Property OMSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSInterfaceEnabled")
      End If
      Return _Registry.GetSettingDB("OMSInterfaceEnabled", False, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("OMSInterfaceEnabled", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                 GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' OMS accounting endpoint. When nothing is stored, it falls back to OMSAcctDefault.
  ''' </summary>
  Public Property OMSAccountingEndpoint(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSAccountingEndpoint")
      End If
      Return _Registry.GetSettingDB("OMSAccountingEndpoint", OMSAcctDefault, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      ' Uses the shorter SaveSettingDB overload, which takes Registry.Priority.User in place of
      ' site, station and user IDs. All OMS text, code and interval setters write this way.
      _Registry.SaveSettingDB("OMSAccountingEndpoint", Value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' OMS booking endpoint. It falls back to OMSBookDefault, mirroring the accounting endpoint.
  ''' </summary>
  Public Property OMSBookingEndpoint(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSBookingEndpoint")
      End If
      Return _Registry.GetSettingDB("OMSBookingEndpoint", OMSBookDefault, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("OMSBookingEndpoint", Value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' OMS jail location text. Empty when unset.
  ''' </summary>
  Public Property OMSJailLocation(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSJailLocation")
      End If
      Return _Registry.GetSettingDB("OMSJailLocation", "", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("OMSJailLocation", Value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Time of the last full OMS sync. Unlike the lockdown download time, it passes True as the
  ''' fourth argument of the read.
  ''' </summary>
  Public Property OMSLastFullSync(Optional ByVal ControlName As String = "") As DateTime
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSLastFullSync")
      End If
      Return _Registry.GetSettingDB("OMSLastFullSync", "1/1/1900", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As Date)
      ' Written with site, station and user IDs, unlike the other OMS setters, which use
      ' Registry.Priority.User.
      _Registry.SaveSettingDB("OMSLastFullSync", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                 GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Time of the last partial OMS sync, handled the same way as OMSLastFullSync under its own key.
  ''' </summary>
  Public Property OMSLastPartialSync(Optional ByVal ControlName As String = "") As DateTime
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSLastPartialSync")
      End If
      Return _Registry.GetSettingDB("OMSLastPartialSync", "1/1/1900", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As Date)
      _Registry.SaveSettingDB("OMSLastPartialSync", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                 GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Commissary code sent to OMS. Defaults to "SC" when unset.
  ''' </summary>
  Public Property OMSCommissaryCode(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSCommissaryCode")
      End If
      Return _Registry.GetSettingDB("OMSCommissaryCode", "SC", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("OMSCommissaryCode", Value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Commissary credit code. Defaults to "RC".
  ''' </summary>
  Public Property OMSCommissaryCreditCode(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSCommissaryCreditCode")
      End If
      Return _Registry.GetSettingDB("OMSCommissaryCreditCode", "RC", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("OMSCommissaryCreditCode", Value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' ATM deposit code. Defaults to "KL".
  ''' </summary>
  Public Property OMSATMDepositCode(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSATMDepositCode")
      End If
      Return _Registry.GetSettingDB("OMSATMDepositCode", "KL", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("OMSATMDepositCode", Value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Web deposit code. Defaults to "KL", the same as OMSATMDepositCode, so the two match until one
  ''' is changed.
  ''' </summary>
  Public Property OMSWebDepositCode(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSWebDepositCode")
      End If
      Return _Registry.GetSettingDB("OMSWebDepositCode", "KL", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB("OMSWebDepositCode", Value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Full sync interval, typed as OMSInterface.SyncInterval.
  ''' </summary>
  Public Property OMSFullSyncInterval(Optional ByVal ControlName As String = "") As OMSInterface.SyncInterval
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSFullSyncInterval")
      End If
      ' The numeric default 2 is converted to the SyncInterval member with that underlying value
      ' on return.
      Return _Registry.GetSettingDB("OMSFullSyncInterval", 2, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As OMSInterface.SyncInterval)
      ' The enum value is handed to SaveSettingDB as is, without string conversion.
      _Registry.SaveSettingDB("OMSFullSyncInterval", Value, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' Partial sync interval. Its numeric default is 1, which converts to SyncInterval the same way.
  ''' </summary>
  Public Property OMSPartialSyncInterval(Optional ByVal ControlName As String = "") As OMSInterface.SyncInterval
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "OMSPartialSyncInterval")
      End If
      Return _Registry.GetSettingDB("OMSPartialSyncInterval", 1, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As OMSInterface.SyncInterval)
      _Registry.SaveSettingDB("OMSPartialSyncInterval", Value, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property

#End Region

#Region "Performance Index Settings"
  ''' <summary>
  ''' Performance index flags all default to False and are written at Registry.Priority.User.
  ''' </summary>
  Public Property PerformanceIndexTransacionTypeClearedPrimary(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "PerformanceIndexTransacionTypeClearedPrimary")
      End If
      Return _Registry.GetSettingDB("PerformanceIndexTransacionTypeClearedPrimary", False, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal value As Boolean)
      ' value.ToString stores "True" or "False", which the getter converts back.
      _Registry.SaveSettingDB("PerformanceIndexTransacionTypeClearedPrimary", value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  Public Property PerformanceIndexTransacionOrigTypeAddVoid(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "PerformanceIndexTransacionOrigTypeAddVoid")
      End If
      Return _Registry.GetSettingDB("PerformanceIndexTransacionOrigTypeAddVoid", False, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal value As Boolean)
      _Registry.SaveSettingDB("PerformanceIndexTransacionOrigTypeAddVoid", value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  Public Property PerformanceIndexTransacionCashDrawerMoneyCountType(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "PerformanceIndexTransacionCashDrawerMoneyCountType")
      End If
      Return _Registry.GetSettingDB("PerformanceIndexTransacionCashDrawerMoneyCountType", False, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal value As Boolean)
      _Registry.SaveSettingDB("PerformanceIndexTransacionCashDrawerMoneyCountType", value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  Public Property PerformanceIndexAccountNumberSubBankID(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "PerformanceIndexAccountNumberSubBankID")
      End If
      Return _Registry.GetSettingDB("PerformanceIndexAccountNumberSubBankID", False, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal value As Boolean)
      _Registry.SaveSettingDB("PerformanceIndexAccountNumberSubBankID", value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
  ''' <summary>
  ''' The property name is longer than its key. Both ControlHash and storage use
  ''' "PerformanceIndexTransactionDetailsPostingID", so the name can't be used to find the stored
  ''' row.
  ''' </summary>
  Public Property PerformanceIndexTransactionDetailsTransactionDetailIDPostingID(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "PerformanceIndexTransactionDetailsPostingID")
      End If
      Return _Registry.GetSettingDB("PerformanceIndexTransactionDetailsPostingID", False, GlobalSettings.Database, True, False)
    End Get
    Set(ByVal value As Boolean)
      _Registry.SaveSettingDB("PerformanceIndexTransactionDetailsPostingID", value.ToString, Registry.Priority.User, GlobalSettings.Database, True, "")
    End Set
  End Property
#End Region

  ''' <summary>
  ''' Time of the last vending post. It is stored under the key "VendingPostTime", not the property
  ''' name.
  ''' </summary>
  Public Property LastVendingPostTime(Optional ByVal ControlName As String = "") As DateTime
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "VendingPostTime")
      End If
      ' The default is the text "#1/1/1900 12:00:00 AM#", written differently from the "1/1/1900"
      ' defaults of the other date settings.
      Return _Registry.GetSettingDB("VendingPostTime", "#1/1/1900 12:00:00 AM#", GlobalSettings.Database, False, False)
    End Get
    Set(ByVal Value As Date)
      ' Writes with the same flags as LockdownTransferLastMessagesDownload: True, True and False
      ' in the ninth argument.
      _Registry.SaveSettingDB("VendingPostTime", (Value.ToString), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                  GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
    End Set
  End Property
  ''' <summary>
  ''' Import option whose default is the string "False", like EnableDataExport.
  ''' </summary>
  Public Property ImportStatement(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "ImportStatement")
      End If
      Return _Registry.GetSettingDB("ImportStatement", "False", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As Boolean)
      ' Passes the Boolean directly with flags False, True, matching the pattern of
      ' EnableDataExport.
      _Registry.SaveSettingDB("ImportStatement", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                  GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Does not read the CheckSignatureImagePath value itself. It asks _Registry which
  ''' Registry.Priority the stored setting has in GlobalSettings.Database.
  ''' </summary>
  Public Function CheckSignatureImagePriority() As Registry.Priority
    Return _Registry.GetSettingPriorityDB("CheckSignatureImagePath", GlobalSettings.Database)
  End Function

End Class
