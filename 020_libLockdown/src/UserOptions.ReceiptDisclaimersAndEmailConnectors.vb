' Exposes persisted options for receipts, bonds, email connectors, kiosk and import settings as
' parameterized properties that read and write through the shared _Registry store against
' GlobalSettings.Database. Each getter can record a UI control name against its setting key in
' ControlHash before it fetches the stored value, falling back to a built-in default. Each setter
' turns the value into text and saves it in one of two ways. One way tags the value with a
' clDatabase.Registry.Priority level, and the other passes the current site, station and user IDs
' from GlobalSettings. Reads pass only the key, the default and the database, so any choice
' between stored scopes is left to _Registry. Setters ignore ControlName, so a control is bound to
' its key only when the getter runs.
Imports System.Web.Mail
Imports System.Math
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Drawing.SystemIcons
Partial Public Class UserOptions

    ''' <summary>
    ''' Fee-inclusion flag, saved at Global priority; the getter maps a non-empty ControlName to the
    ''' key "EnableFeeIncluded" so the caller can later look up which setting a control shows.
    ''' </summary>
    Public Property EnableFeeIncluded(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' ControlName must not be Nothing, because .Length is read directly; the empty default
            ' means no binding is recorded. Unlike the guarded getters below, this Add does not
            ' check Contains first, so what happens when a name already in ControlHash is read
            ' again depends on how ControlHash handles a repeated key.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableFeeIncluded")
            ' The default is the text "True", and the result is converted implicitly to Boolean on
            ' return, so an unset value reads as True.
            Return _Registry.GetSettingDB("EnableFeeIncluded", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableFeeIncluded", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Cash drawer identifier kept as a String, not a number, with the text "0" as its default.
    ''' </summary>
    Public Property BondAgencyCashDrawerID(Optional ByVal ControlName As String = "") As String
        Get
            ' The nested Contains check skips the Add when the name is already present, so the
            ' first key bound to a control name keeps it and a second read with the same name does
            ' not add it again.
            If ControlName.Length > 0 Then If Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "BondAgencyCashDrawerID")
            Return _Registry.GetSettingDB("BondAgencyCashDrawerID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Saved at Station priority rather than Global, the only setter in this group to use
            ' that level. Value is already a String, so ToString returns the same text.
            _Registry.SaveSettingDB("BondAgencyCashDrawerID", Value.ToString(), clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Time-display flag, default False, saved at Global priority and read back through the same
    ''' Boolean conversion as the other flags.
    ''' </summary>
    Public Property MilitaryTime(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then If Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "MilitaryTime")
            Return _Registry.GetSettingDB("MilitaryTime", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("MilitaryTime", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PrintWindowReceiptWithChecks(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Same unguarded Add as EnableFeeIncluded; the flag defaults to False when nothing is
            ' stored.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintWindowReceiptWithChecks")
            Return _Registry.GetSettingDB("PrintWindowReceiptWithChecks", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PrintWindowReceiptWithChecks", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Free-text receipt disclaimer. The getter returns whatever text is stored, or the given
    ''' default when none is.
    ''' </summary>
    Public Property TransactionReceiptDisclaimer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TransactionReceiptDisclaimer")
            Return _Registry.GetSettingDB("TransactionReceiptDisclaimer", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' This save shape dereferences GlobalSettings.Site, Station and CurrentUser at the
            ' moment of assignment. All three must be populated before this property is set, or
            ' the setter fails before anything reaches _Registry.
            _Registry.SaveSettingDB("TransactionReceiptDisclaimer", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' First of two disclaimer texts for property receipts, each paired with its own Enabled flag
    ''' below. The text and the flag are stored under separate keys, so setting one never changes
    ''' the other.
    ''' </summary>
    Public Property PropertyReceiptDisclaimer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PropertyReceiptDisclaimer")
            Return _Registry.GetSettingDB("PropertyReceiptDisclaimer", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PropertyReceiptDisclaimer", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PropertyReceiptDisclaimerEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PropertyReceiptDisclaimerEnabled")
            ' The default is passed as the Boolean False, not the text "False" used by the flags
            ' above. The result is still converted to Boolean on return.
            Return _Registry.GetSettingDB("PropertyReceiptDisclaimerEnabled", False, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Uses the same site, station and user save shape as the disclaimer text, so the flag
            ' and its text are written with the same identifiers.
            _Registry.SaveSettingDB("PropertyReceiptDisclaimerEnabled", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Second disclaimer text, parallel to PropertyReceiptDisclaimer, with its own key and its own
    ''' Enabled flag.
    ''' </summary>
    Public Property PropertyReceiptDisclaimer2(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PropertyReceiptDisclaimer2")
            Return _Registry.GetSettingDB("PropertyReceiptDisclaimer2", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PropertyReceiptDisclaimer2", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PropertyReceiptDisclaimer2Enabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PropertyReceiptDisclaimer2Enabled")
            ' Reads False when unset, like the first disclaimer flag. Enabling one flag does not
            ' enable the other.
            Return _Registry.GetSettingDB("PropertyReceiptDisclaimer2Enabled", False, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PropertyReceiptDisclaimer2Enabled", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Signature flag stored beside the second disclaimer settings, with a Boolean False default
    ''' and the site, station and user save shape.
    ''' </summary>
    Public Property EnableSecondPropertySignature(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableSecondPropertySignature")
            Return _Registry.GetSettingDB("EnableSecondPropertySignature", False, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableSecondPropertySignature", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Support contact address returned as plain text, with a fixed built-in value when none is
    ''' stored.
    ''' </summary>
    Public Property TFSupportEmail(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TFSupportEmail")
            ' The getter never writes the default back, so the built-in value keeps being returned
            ' until a setter stores a real value.
            Return _Registry.GetSettingDB("TFSupportEmail", "support@vendor.example", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TFSupportEmail", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Mail server host name, kept as a String and saved with the site, station and user shape like
    ''' the other email connector settings.
    ''' </summary>
    Public Property TFEmailServer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TFEmailServer")
            Return _Registry.GetSettingDB("TFEmailServer", "secure.emailsrvr.com", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("TFEmailServer", _
                                   value.ToString(), _
                                   GlobalSettings.Site.SiteID, _
                                   GlobalSettings.Station.StationID, _
                                   GlobalSettings.CurrentUser.UserID, _
                                   True, True, _
                                   GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The port is stored and returned as text rather than as an Integer. Callers that need a
    ''' number must parse it; for example, the default "587" becomes 587.
    ''' </summary>
    Public Property TFEmailPort(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TFEmailPort")
            Return _Registry.GetSettingDB("TFEmailPort", "587", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("TFEmailPort", _
                                   value.ToString(), _
                                   GlobalSettings.Site.SiteID, _
                                   GlobalSettings.Station.StationID, _
                                   GlobalSettings.CurrentUser.UserID, _
                                   True, True, _
                                   GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Sign-in name for the email connector, with a built-in default returned when nothing is
    ''' stored.
    ''' </summary>
    Public Property EmailUsername(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EmailUsername")
            Return _Registry.GetSettingDB("EmailUsername", "autosend@vendor.example", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("EmailUsername", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Password for the email connector. It travels the same read and save path as every other
    ''' setting, with no separate handling in this class.
    ''' </summary>
    Public Property EmailPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EmailPassword")
            Return _Registry.GetSettingDB("EmailPassword", "EMAIL_PASSWORD_PLACEHOLDER", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("EmailPassword", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Reconciliation import format stored as the integer value of the
    ''' TFFileIOBase.ReconcileImportFormats enum rather than its name.
    ''' </summary>
    Public Property CurrentReconciliationImport(Optional ByVal ControlName As String = "") As TFFileIOBase.ReconcileImportFormats
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CurrentReconciliationImport")
            ' CInt turns the stored text into an Integer, which is then narrowed implicitly to the
            ' enum. For example, a stored "2" returns the member whose value is 2, and the default
            ' "0" returns the member whose value is 0. Text that is not numeric makes CInt throw.
            Return CInt(_Registry.GetSettingDB("CurrentReconciliationImport", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As TFFileIOBase.ReconcileImportFormats)
            ' Saves the enum's numeric value as text, so the getter's CInt can read it back.
            ' Renumbering the enum would change what existing stored values mean.
            _Registry.SaveSettingDB("CurrentReconciliationImport", CInt(Value).ToString, clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Path setting handled entirely by GetPathRegistrySetting and SavePathRegistrySetting.
    ''' ControlName is passed through, so any control binding happens inside that helper rather than
    ''' here.
    ''' </summary>
    Public Property ReconciliationIMportPath(Optional ByVal ControlName As String = "") As String
        Get
            ' The fallback is the station's configured SiteFolder, read from
            ' GlobalSettings.StationConfig each time the getter runs.
            Return GetPathRegistrySetting(ControlName, "ReconciliationIMportPath", _
                                           GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(ByVal Value As String)
            ' The key text must match the one used by the getter, including its mixed-case
            ' spelling, for a saved path to be read back.
            SavePathRegistrySetting("ReconciliationIMportPath", Value, True, True)
        End Set
    End Property

    ''' <summary>
    ''' Fund identifier held as an Integer. The default text "0" is converted implicitly on return,
    ''' so an unset value reads as 0.
    ''' </summary>
    Public Property EmailFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EmailFundID")
            Return _Registry.GetSettingDB("EmailFundID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("EmailFundID", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Site code for the email connector, stored like EmailFundID as Integer text at Global
    ''' priority.
    ''' </summary>
    Public Property EmailSiteCode(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EmailSiteCode")
            Return _Registry.GetSettingDB("EmailSiteCode", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("EmailSiteCode", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Token for the email connector check. Both the read and the save pass False in the argument
    ''' position where every other setting here passes True.
    ''' </summary>
    Public Property EmailConnectorCheckToken(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EmailConnectorCheckToken")
            Return _Registry.GetSettingDB("EmailConnectorCheckToken", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As String)
            ' Value is saved as given, without ToString, so it must already be a String, and an
            ' unset token reads back as the given default.
            _Registry.SaveSettingDB("EmailConnectorCheckToken", value, clDatabase.Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Fund identifier whose default is passed as the Integer 0 rather than the text "0"; either
    ''' form returns 0 when nothing is stored.
    ''' </summary>
    Public Property TimedProductFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TimedProductFundID")
            Return _Registry.GetSettingDB("TimedProductFundID", 0, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("TimedProductFundID", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Connector encryption flag that defaults to False, while the two V2 flags below default to
    ''' True.
    ''' </summary>
    Public Property EncryptRemoteConnectors(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EncryptRemoteConnectors")
            Return _Registry.GetSettingDB("EncryptRemoteConnectors", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EncryptRemoteConnectors", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Phone connector encryption flag; with its default of True, traffic is treated as enabled
    ''' until it is explicitly saved as False.
    ''' </summary>
    Public Property EncryptPhoneConnectorTrafficV2(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EncryptPhoneConnectorTrafficV2")
            Return _Registry.GetSettingDB("EncryptPhoneConnectorTrafficV2", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EncryptPhoneConnectorTrafficV2", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Email connector counterpart of the phone flag above, with its own key and the same default
    ''' of True.
    ''' </summary>
    Public Property EncryptEmailConnectorTrafficV2(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EncryptEmailConnectorTrafficV2")
            Return _Registry.GetSettingDB("EncryptEmailConnectorTrafficV2", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EncryptEmailConnectorTrafficV2", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Automatic site-code flag, default False, saved with the site, station and user shape rather
    ''' than a priority level.
    ''' </summary>
    Public Property EnableAutomaticSiteCodeEntry(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableAutomaticSiteCodeEntry")
            Return _Registry.GetSettingDB("EnableAutomaticSiteCodeEntry", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("EnableAutomaticSiteCodeEntry",
                                   value.ToString(),
                                   GlobalSettings.Site.SiteID,
                                   GlobalSettings.Station.StationID,
                                   GlobalSettings.CurrentUser.UserID,
                                   True, True,
                                   GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Companion flag whose default is the Boolean True. Until either flag is saved, Enable reads
    ''' False while Force reads True, so the two defaults differ.
    ''' </summary>
    Public Property ForceAutomaticSiteCodeEntry(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ForceAutomaticSiteCodeEntry")
            Return _Registry.GetSettingDB("ForceAutomaticSiteCodeEntry", True, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ForceAutomaticSiteCodeEntry",
                                    value.ToString(),
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True, True,
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Bond export flag, default False, saved at Global priority.
    ''' </summary>
    Public Property XMLBondExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XMLBondExportEnabled")
            Return _Registry.GetSettingDB("XMLBondExportEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("XMLBondExportEnabled", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Order-identifier flag, default False, saved at Global priority like the bond flags around
    ''' it.
    ''' </summary>
    Public Property UsePhoneOrderID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UsePhoneOrderID")
            Return _Registry.GetSettingDB("UsePhoneOrderID", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UsePhoneOrderID", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Flag for zero-amount orders, default False, so such orders are not allowed until the flag is
    ''' saved as True.
    ''' </summary>
    Public Property AllowZeroDollarOrders(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowZeroDollarOrders")
            Return _Registry.GetSettingDB("AllowZeroDollarOrders", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("AllowZeroDollarOrders", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Bond card-agreement printing flag that defaults to True, unlike most flags in this file.
    ''' </summary>
    Public Property PrintBondCCAgree(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintBondCCAgree")
            Return _Registry.GetSettingDB("PrintBondCCAgree", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PrintBondCCAgree", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Flag for listing cancelled bonds, also defaulting to True when nothing is stored.
    ''' </summary>
    Public Property ShowCancelledBondsOnBondOutScreen(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowCancelledBondsOnBondOutScreen")
            Return _Registry.GetSettingDB("ShowCancelledBondsOnBondOutScreen", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowCancelledBondsOnBondOutScreen", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Kiosk interface switch, default False. It is stored separately from the kiosk path and fund
    ''' settings below, so changing it leaves them as they are.
    ''' </summary>
    Public Property ICSKioskInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ICSKioskInterfaceEnabled")
            Return _Registry.GetSettingDB("ICSKioskInterfaceEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ICSKioskInterfaceEnabled", Value.ToString(), clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Kiosk folder path kept as plain text. Unlike ReconciliationIMportPath it does not go through
    ''' the path helpers, and it is saved with the site, station and user shape.
    ''' </summary>
    Public Property ICSKioskInterfacePath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ICSKioskInterfacePath")
            Return _Registry.GetSettingDB("ICSKioskInterfacePath", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ICSKioskInterfacePath", _
                                    Value.ToString(), _
                                    GlobalSettings.Site.SiteID, _
                                    GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, _
                                    True, True, _
                                    GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Kiosk fund identifier held as a Long.
    ''' </summary>
    Public Property ICSKioskFundID(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ICSKioskFundID")
            ' CLng parses the stored text, so a stored "42" returns 42 and the default "0" returns
            ' 0. Text that is not numeric makes CLng throw rather than fall back to the default.
            Return CLng(_Registry.GetSettingDB("ICSKioskFundID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Long)

            ' CStr writes the Long as text in the form that CLng reads back in the getter.
            _Registry.SaveSettingDB("ICSKioskFundID",
                                    CStr(Value),
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True, True,
                                    GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' Same Long round trip as ICSKioskFundID, under its own key, so the two fund identifiers can
    ''' differ.
    ''' </summary>
    Public Property ACECashlessImportFundID(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ACECashlessImportFundID")
            ' Parsed with CLng exactly as the kiosk fund is, so an unset value returns 0.
            Return CLng(_Registry.GetSettingDB("ACECashlessImportFundID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Long)

            ' Saved with the site, station and user save shape, so those GlobalSettings objects
            ' must be populated before assignment.
            _Registry.SaveSettingDB("ACECashlessImportFundID",
                                    CStr(Value),
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True, True,
                                    GlobalSettings.Database, True, "")

        End Set
    End Property

End Class
