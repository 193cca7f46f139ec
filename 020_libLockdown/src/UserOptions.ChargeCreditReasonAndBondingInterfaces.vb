' Exposes charge, credit-reason, inventory-adjustment and bonding interface options as typed
' properties over named settings held by the database-backed registry in _Registry. Every property
' follows one pattern: the getter optionally records the calling control's name in ControlHash,
' then reads the setting through _Registry.GetSettingDB with a default text and
' GlobalSettings.Database, and Visual Basic converts the returned value to the property type.
' Every setter writes through _Registry.SaveSettingDB and stamps the current site, station and
' user IDs from GlobalSettings, so those objects must be populated before any option is saved.
' Enum-typed options are saved as their integer value and read back from that number. The
' SettingHasValue overloads and GetSettingUserID pass straight through to the registry so callers
' can inspect a setting at a chosen priority and ID.
Imports clDatabase
Imports System.ServiceModel
Imports libDebitCards
Imports System.ServiceModel.Description

Partial Public Class UserOptions

    ''' <summary>
    ''' Selects the active charge interface. The default text "0" converts to the ChargeInterfaces
    ''' value 0. The setter saves CInt(Value), so the stored text is a number such as "2" rather
    ''' than a member name, which is what lets the getter convert it back.
    ''' </summary>
    Public Property CurrentChargeInterface(Optional ByVal ControlName As String = "") As TFFileIOBase.ChargeInterfaces
        Get
            ' With the default empty ControlName nothing is recorded; with a name, the pair of
            ' control name and setting key is added to ControlHash, tying that control to this
            ' setting's key.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CurrentChargeInterface")
            ' The registry result is converted to the enum on return; a stored text that is not
            ' numeric cannot convert and raises an exception when the property is read.
            Return _Registry.GetSettingDB("CurrentChargeInterface", CStr(0), GlobalSettings.Database)
        End Get
        Set(ByVal Value As TFFileIOBase.ChargeInterfaces)
            ' The two empty argument slots after the user ID take SaveSettingDB's own defaults;
            ' only the last property in this class fills them.
            _Registry.SaveSettingDB("CurrentChargeInterface", CInt(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Folder path used for charge imports; stored exactly as given with no path check here, and
    ''' reads as an empty string until someone saves it, so callers must handle the unset case.
    ''' </summary>
    Public Property ChargeImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ChargeImportFolder")
            Return _Registry.GetSettingDB("ChargeImportFolder", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ChargeImportFolder", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Export counterpart of ChargeImportFolder, with the same empty-string default and no
    ''' validation in this class.
    ''' </summary>
    Public Property ChargeExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ChargeExportFolder")
            Return _Registry.GetSettingDB("ChargeExportFolder", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ChargeExportFolder", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Boolean options save Value.ToString, which gives "True" or "False", the same form as the
    ''' "False" default text, so a never-saved option and one saved as False read back identically.
    ''' </summary>
    Public Property DRABEVOBulkOMSJMSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOBulkOMSJMSInterfaceEnabled")
            ' The trailing True is passed to GetSettingDB here and to SaveSettingDB in the
            ' matching setter; keep the two calls in step when adding a similar option.
            Return _Registry.GetSettingDB("DRABEVOBulkOMSJMSInterfaceEnabled", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DRABEVOBulkOMSJMSInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Chooses which resident ID field serves as the primary identifier. When nothing is saved it
    ''' reads as ResidentIdField value 0.
    ''' </summary>
    Public Property DRABEVOBulkOMSJMSPrimaryID(Optional ByVal ControlName As String = "") As DRABEVOBulkOMSJMSInterface.ResidentIdField
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOBulkOMSJMSPrimaryID")
            Return _Registry.GetSettingDB("DRABEVOBulkOMSJMSPrimaryID", CStr(0), GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As DRABEVOBulkOMSJMSInterface.ResidentIdField)
            ' Saved as the enum's integer, e.g. a member with value 3 is stored as "3" and
            ' converts back to that member on read.
            _Registry.SaveSettingDB("DRABEVOBulkOMSJMSPrimaryID", CInt(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Reads as ResidentIdField value 1 when unset, so out of the box the primary and secondary IDs
    ''' point at different fields (0 and 1).
    ''' </summary>
    Public Property DRABEVOBulkOMSJMSSecondaryID(Optional ByVal ControlName As String = "") As DRABEVOBulkOMSJMSInterface.ResidentIdField
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOBulkOMSJMSSecondaryID")
            Return _Registry.GetSettingDB("DRABEVOBulkOMSJMSSecondaryID", CStr(1), GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As DRABEVOBulkOMSJMSInterface.ResidentIdField)
            _Registry.SaveSettingDB("DRABEVOBulkOMSJMSSecondaryID", CInt(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Unlike every other Boolean option in this class, this one reads as True when nothing has
    ''' been saved.
    ''' </summary>
    Public Property DRABEVOBulkOMSJMSUsePhoneOrderID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOBulkOMSJMSUsePhoneOrderID")
            Return _Registry.GetSettingDB("DRABEVOBulkOMSJMSUsePhoneOrderID", "True", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DRABEVOBulkOMSJMSUsePhoneOrderID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Reads as False until saved; stored as "True" or "False" like the other Boolean options.
    ''' </summary>
    Public Property DRABEVOBulkOMSJMSAutomaticCloseEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOBulkOMSJMSAutomaticCloseEnabled")
            Return _Registry.GetSettingDB("DRABEVOBulkOMSJMSAutomaticCloseEnabled", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DRABEVOBulkOMSJMSAutomaticCloseEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Same storage pattern and False default as the automatic-close option above it.
    ''' </summary>
    Public Property DRABEVOBulkOMSJMSCloseWithZeroBalance(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOBulkOMSJMSCloseWithZeroBalance")
            Return _Registry.GetSettingDB("DRABEVOBulkOMSJMSCloseWithZeroBalance", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DRABEVOBulkOMSJMSCloseWithZeroBalance", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Off by default; holds the text "True" once switched on.
    ''' </summary>
    Public Property OrderCreditReasonInventoryUseCreditReasons(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OrderCreditReasonInventoryUseCreditReasons")
            Return _Registry.GetSettingDB("OrderCreditReasonInventoryUseCreditReasons", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("OrderCreditReasonInventoryUseCreditReasons", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Off by default, with the same text storage as the other Boolean options.
    ''' </summary>
    Public Property OrderCreditReasonShowCreditReasons(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OrderCreditReasonShowCreditReasons")
            Return _Registry.GetSettingDB("OrderCreditReasonShowCreditReasons", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("OrderCreditReasonShowCreditReasons", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Free-text reason value; an empty result means no default has been chosen.
    ''' </summary>
    Public Property OrderCreditReasonDefaultNormalReason(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OrderCreditReasonDefaultNormalReason")
            Return _Registry.GetSettingDB("OrderCreditReasonDefaultNormalReason", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("OrderCreditReasonDefaultNormalReason", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Mass-reason counterpart of the normal default reason, also empty until saved.
    ''' </summary>
    Public Property OrderCreditReasonDefaultMassReason(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OrderCreditReasonDefaultMassReason")
            Return _Registry.GetSettingDB("OrderCreditReasonDefaultMassReason", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("OrderCreditReasonDefaultMassReason", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    Public Property OrderCreditReasonDefaultIXVELIOAuto(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OrderCreditReasonDefaultIXVELIOAuto")
            ' The default is the text form of Guid.Empty rather than an empty string, so a caller
            ' parsing the result as a Guid gets Guid.Empty when nothing is saved instead of a
            ' parse failure.
            Return _Registry.GetSettingDB("OrderCreditReasonDefaultIXVELIOAuto", Guid.Empty.ToString, GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("OrderCreditReasonDefaultIXVELIOAuto", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Checks a setting against a value using whatever priority the registry currently holds for
    ''' that name.
    ''' </summary>
    Public Function SettingHasValue(ByVal sName As String, ByVal Value As String) As Boolean
        ' Resolves the priority first with GetSettingPriorityDB, then hands it to the overload
        ' below, which fills in the ID.
        Return SettingHasValue(sName, Value, _Registry.GetSettingPriorityDB(sName, GlobalSettings.Database))
    End Function

    Public Function SettingHasValue(ByVal sName As String, ByVal Value As String, ByVal Priority As clDatabase.Registry.Priority) As Boolean
        ' Callers that give no ID check at ID 0.
        Return SettingHasValue(sName, Value, Priority, 0)
    End Function

    Public Function SettingHasValue(ByVal sName As String, ByVal Value As String, ByVal Priority As clDatabase.Registry.Priority, ByVal ID As Integer) As Boolean
        ' All three overloads end here, so the comparison itself is done by the registry against
        ' GlobalSettings.Database.
        Return _Registry.SettingHasValue(sName, Value, GlobalSettings.Database, Priority, ID)
    End Function

    ''' <summary>
    ''' Passes straight to the registry for the given priority and ID. The setters here stamp
    ''' GlobalSettings.CurrentUser.UserID on each save, which allows a user ID to be stored
    ''' alongside a setting.
    ''' </summary>
    Public Function GetSettingUserID(ByVal sName As String, ByVal Priority As clDatabase.Registry.Priority, ByVal ID As Integer) As Integer
        Return _Registry.GetSettingUserID(sName, GlobalSettings.Database, Priority, ID)
    End Function

    ''' <summary>
    ''' Reads as False when nothing is saved.
    ''' </summary>
    Public Property InventoryAdjustmentInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InventoryAdjustmentInterfaceEnabled")
            Return _Registry.GetSettingDB("InventoryAdjustmentInterfaceEnabled", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            ' The Boolean is passed to SaveSettingDB as is rather than through ToString, so the
            ' stored text follows SaveSettingDB's own conversion of the argument.
            _Registry.SaveSettingDB("InventoryAdjustmentInterfaceEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Folder for this interface; empty until saved.
    ''' </summary>
    Public Property InventoryAdjustmentInterfaceFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InventoryAdjustmentInterfaceFolder")
            Return _Registry.GetSettingDB("InventoryAdjustmentInterfaceFolder", "", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("InventoryAdjustmentInterfaceFolder", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Field separator for this interface. When nothing is saved it reads as "|"; the setting is a
    ''' plain string, so a longer separator is accepted as typed.
    ''' </summary>
    Public Property InventoryAdjustmentInterfaceDelimiter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InventoryAdjustmentInterfaceDelimiter")
            Return _Registry.GetSettingDB("InventoryAdjustmentInterfaceDelimiter", "|", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("InventoryAdjustmentInterfaceDelimiter", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Same storage scheme as CurrentChargeInterface: the default "0" converts to BondingInterfaces
    ''' value 0 and the setter stores the integer.
    ''' </summary>
    Public Property CurrentBondingInterface(Optional ByVal ControlName As String = "") As TFFileIOBase.BondingInterfaces
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CurrentBondingInterface")
            Return _Registry.GetSettingDB("CurrentBondingInterface", CStr(0), GlobalSettings.Database)
        End Get
        Set(ByVal Value As TFFileIOBase.BondingInterfaces)
            _Registry.SaveSettingDB("CurrentBondingInterface", CInt(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Endpoint address kept as plain text, empty until saved; the System.ServiceModel imports
    ''' above indicate it is used with a WCF client.
    ''' </summary>
    Public Property SpillmanWS62PlusBondingEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS62PlusBondingEndpoint")
            Return _Registry.GetSettingDB("SpillmanWS62PlusBondingEndpoint", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SpillmanWS62PlusBondingEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' User name text, empty until saved.
    ''' </summary>
    Public Property SpillmanWS62PlusBondingUserName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS62PlusBondingUserName")
            Return _Registry.GetSettingDB("SpillmanWS62PlusBondingUserName", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SpillmanWS62PlusBondingUserName", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Held as a bare Integer with no enum behind it, so any number can be saved; it reads as 0
    ''' when unset.
    ''' </summary>
    Public Property SpillmanWS62PlusBondingImportMethod(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS62PlusBondingImportMethod")
            ' The stored text converts to Integer on return, e.g. "2" reads as 2.
            Return _Registry.GetSettingDB("SpillmanWS62PlusBondingImportMethod", "0", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("SpillmanWS62PlusBondingImportMethod", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Stored and returned through the same registry calls as the other text options, with no
    ''' conversion in this class.
    ''' </summary>
    Public Property SpillmanWS62PlusBondingPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS62PlusBondingPassword")
            Return _Registry.GetSettingDB("SpillmanWS62PlusBondingPassword", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SpillmanWS62PlusBondingPassword", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Off by default, stored as "True" or "False".
    ''' </summary>
    Public Property PeltaviaBondingInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PeltaviaBondingInterfaceEnabled")
            Return _Registry.GetSettingDB("PeltaviaBondingInterfaceEnabled", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PeltaviaBondingInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Reads as False until saved.
    ''' </summary>
    Public Property ReAddCancelledBonds(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReAddCancelledBonds")
            Return _Registry.GetSettingDB("ReAddCancelledBonds", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ReAddCancelledBonds", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Import folder text, empty until saved.
    ''' </summary>
    Public Property PeltaviaImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PeltaviaImportFolder")
            Return _Registry.GetSettingDB("PeltaviaImportFolder", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PeltaviaImportFolder", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Agency identifier held as a Long, reading as 0 when unset. The setter stores Value.ToString,
    ''' so 42 is saved as "42" and converts back to 42 on read.
    ''' </summary>
    Public Property SpillmanWS62PlusBondingDefaultBondAgency(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS62PlusBondingDefaultBondAgency")
            Return _Registry.GetSettingDB("SpillmanWS62PlusBondingDefaultBondAgency", "0", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("SpillmanWS62PlusBondingDefaultBondAgency", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Off by default, stored as "True" or "False".
    ''' </summary>
    Public Property SpillmanWS62PlusBondingUseOptionalAmount(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS62PlusBondingUseOptionalAmount")
            Return _Registry.GetSettingDB("SpillmanWS62PlusBondingUseOptionalAmount", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SpillmanWS62PlusBondingUseOptionalAmount", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Uses String.Empty as its default, which reads the same as "" in the other folder options.
    ''' </summary>
    Public Property BondInterfaceFileImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondInterfaceFileImportFolder")
            Return _Registry.GetSettingDB("BondInterfaceFileImportFolder", String.Empty, GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("BondInterfaceFileImportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Same Long storage as the other default-agency option: "0" when unset, decimal text once
    ''' saved.
    ''' </summary>
    Public Property BondInterfaceFileDefaultBondAgency(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondInterfaceFileDefaultBondAgency")
            Return _Registry.GetSettingDB("BondInterfaceFileDefaultBondAgency", "0", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("BondInterfaceFileDefaultBondAgency", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' When nothing is saved, it reads as 100.
    ''' </summary>
    Public Property NorrofenBondMinimumInmateFullSync(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NorrofenBondMinimumInmateFullSync")
            ' The default is written as CStr(100), the text "100", which converts to a Long on
            ' return.
            Return _Registry.GetSettingDB("NorrofenBondMinimumInmateFullSync", CStr(100), GlobalSettings.Database)
        End Get
        Set(ByVal Value As Long)
            ' Unlike every other setter here, this one fills the two optional slots after the user
            ' ID with True and passes False as the trailing argument; keep these positions intact
            ' when editing, because SaveSettingDB takes them positionally.
            _Registry.SaveSettingDB("NorrofenBondMinimumInmateFullSync", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False)
        End Set
    End Property

End Class
