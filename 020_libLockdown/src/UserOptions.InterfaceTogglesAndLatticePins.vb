' Each property here reads and writes one named setting through _Registry, and the property's own
' parameter is only a control name. A getter that is given a name first records that name against
' the setting key in the shared ControlHash. It then calls GetSettingDB with a text default and
' lets the result convert to the declared type: Boolean, String, Date, Integer or Decimal. Every
' setter turns Value into text with ToString. All setters but the privilege-list one also pass the
' current site, station and user IDs from Globals.GlobalSettings. ControlHash therefore ends up
' holding which control belongs to which setting key, filled in as properties are read with names.
Imports clDatabase

Partial Public Class UserOptions
    ''' <summary>
    ''' Each property writes its key text three times: in the ControlHash entry, in the read and in
    ''' the save. If one copy is changed and the others are not, the registered control, the loaded
    ''' value and the saved value refer to different settings.
    ''' </summary>
    Public Property NewWorldTelrozaMDInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            ' Passing Nothing explicitly for ControlName throws here, because .Length is read on
            ' it. Only the default empty string skips registration.
            If ControlName.Length > 0 Then
                ' Reading this property twice with the same control name throws on the second Add.
                ' A form that reloads its values must clear ControlHash first or pass an empty
                ' name.
                ControlHash.Add(ControlName, "NewWorldTelrozaMDInterfaceEnabled")
            End If
            ' The registry value is converted to Boolean on return. Text saved by the setter
            ' ("True" or "False") and the "False" default both convert. Any other stored text
            ' makes the return throw.
            Return _Registry.GetSettingDB("NewWorldTelrozaMDInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' Boolean.ToString writes "True" or "False", which is the form the getter's default
            ' and conversion expect.
            _Registry.SaveSettingDB("NewWorldTelrozaMDInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The setter reads Site, Station and CurrentUser from Globals.GlobalSettings, so saving before
    ''' those objects exist throws NullReferenceException. The getter touches only Database and has
    ''' no such precondition.
    ''' </summary>
    Public Property JailGuardianIOInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' The control name is added as the key and the setting name as the value, so each
                ' control maps to one option. The same option can still be registered under
                ' several control names.
                ControlHash.Add(ControlName, "JailGuardianIOInterfaceEnabled")
            End If
            ' The Add above runs before this read. If the stored text fails to convert on return,
            ' the control is already registered, and a retry with the same name fails at the Add
            ' instead.
            Return _Registry.GetSettingDB("JailGuardianIOInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("JailGuardianIOInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This is another switch that stays off until it is saved. With nothing stored, the "False"
    ''' default converts to False.
    ''' </summary>
    Public Property SunGardGAIOInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SunGardGAIOInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("SunGardGAIOInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' Boolean.ToString returns "True" or "False" whatever the current culture, so text
            ' saved here reads back the same on any station.
            _Registry.SaveSettingDB("SunGardGAIOInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A read of an unsaved key returns False, and saving False afterwards stores text that reads
    ''' back identically. Callers cannot tell an explicit False from an unset switch.
    ''' </summary>
    Public Property ObvotroInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ObvotroInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("ObvotroInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ObvotroInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ASGDCInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            ' Calling the getter with no ControlName leaves ControlHash untouched. Code that only
            ' needs the value should read it that way.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ASGDCInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("ASGDCInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ASGDCInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch and the endpoint, pass key and last-import properties below are four separate
    ''' keys, each read and saved on its own. Enabling the switch does not check that an endpoint or
    ''' pass key is stored, because no property here reads another.
    ''' </summary>
    Public Property eForceWebInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "eForceWebInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("eForceWebInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("eForceWebInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The endpoint is stored and returned as free text. Nothing in this property checks that it
    ''' forms a valid address, either before saving or after reading.
    ''' </summary>
    Public Property eForceWebInterfaceEndPoint(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "eForceWebInterfaceEndPoint")
            End If
            ' When no value is stored, this fixed default endpoint is returned, so an unset option
            ' still yields a usable-looking address.
            Return _Registry.GetSettingDB("eForceWebInterfaceEndPoint", "https://203.0.113.10:442/InmateList/InmateList.asmx", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("eForceWebInterfaceEndPoint", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This key is read and written as plain text, independently of the endpoint above.
    ''' </summary>
    Public Property eForceWebInterfacePassKey(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "eForceWebInterfacePassKey")
            End If
            ' When nothing is stored, the getter returns this placeholder text rather than an
            ' empty string. A check for "not configured" has to compare against the placeholder.
            Return _Registry.GetSettingDB("eForceWebInterfacePassKey", "YOUR_EFORCE_PASSKEY", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("eForceWebInterfacePassKey", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A caller checking whether an import was ever recorded can compare the result with
    ''' #1/1/1900#. The unset default converts back to that date as long as the culture is the same
    ''' when CStr runs and when the text is read back.
    ''' </summary>
    Public Property eForceWebInterfaceLastImport(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "eForceWebInterfaceLastImport")
            End If
            ' The default is a date turned into text with CStr, and the setter stores
            ' Date.ToString. Both use the current culture's format, and the return converts the
            ' text back through the current culture. A value saved under one culture may not read
            ' back under another.
            Return _Registry.GetSettingDB("eForceWebInterfaceLastImport", CStr(#1/1/1900#), Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Date)
            ' Date.ToString writes the time of day in the general format, which carries seconds
            ' but no fractions. A saved import time of 10:15:30.750 therefore reads back as
            ' 10:15:30.
            _Registry.SaveSettingDB("eForceWebInterfaceLastImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch is off by default and is stored apart from every other key in this file. Turning
    ''' it on changes nothing else here.
    ''' </summary>
    Public Property BeeCCSInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BeeCCSInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("BeeCCSInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("BeeCCSInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch and the privilege list below are separate keys. The list can be read and saved
    ''' whether or not the switch is on, since neither property looks at the other.
    ''' </summary>
    Public Property EvtarixZuercherInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EvtarixZuercherInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("EvtarixZuercherInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EvtarixZuercherInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A caller that splits the default on commas gets "-1" and "5". The text is neither trimmed
    ''' nor validated here, so a list saved with spaces comes back exactly as written.
    ''' </summary>
    Public Property EvtarixZuercherPrivilegeList(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EvtarixZuercherPrivilegeList")
            End If
            ' Unlike the other options, this is read with the fourth argument False. The default
            ' is the comma-separated text "-1,5", returned as a string and not split here.
            Return _Registry.GetSettingDB("EvtarixZuercherPrivilegeList", "-1,5", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(Value As String)
            ' This setter uses a different SaveSettingDB overload. It passes
            ' Registry.Priority.Global and no site, station or user IDs, and its boolean flags
            ' differ from the other setters. Keep this call and the getter's arguments in step if
            ' either changes.
            _Registry.SaveSettingDB("EvtarixZuercherPrivilegeList", Value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' This flag has its own key and is not derived from the interface switch at the top of the
    ''' file. Turning that interface off leaves this value as it was.
    ''' </summary>
    Public Property NewWorldTelrozaMDEnableBookingDeposit(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "NewWorldTelrozaMDEnableBookingDeposit")
            End If
            Return _Registry.GetSettingDB("NewWorldTelrozaMDEnableBookingDeposit", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("NewWorldTelrozaMDEnableBookingDeposit", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Code that checks this flag while running, rather than when binding a form, should read it
    ''' without a control name so it does not add to ControlHash.
    ''' </summary>
    Public Property EnableATGInventoryImport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableATGInventoryImport")
            End If
            Return _Registry.GetSettingDB("EnableATGInventoryImport", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EnableATGInventoryImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This export switch and the PIN-related switches below are independent Boolean keys. Nothing
    ''' here prevents several of them from being on together, so any rule about which combination
    ''' wins must live in the code that reads them.
    ''' </summary>
    Public Property LatticeExportIDPlusPIN(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeExportIDPlusPIN")
            End If
            Return _Registry.GetSettingDB("LatticeExportIDPlusPIN", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("LatticeExportIDPlusPIN", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch is off unless it has been saved as True, and it is read with the same default
    ''' and flags as its neighbours.
    ''' </summary>
    Public Property LatticeTALSALIAPins(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeTALSALIAPins")
            End If
            Return _Registry.GetSettingDB("LatticeTALSALIAPins", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("LatticeTALSALIAPins", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This is a separate key from the PIN switch above, so enabling one does not enable the other.
    ''' </summary>
    Public Property LatticeTALSALIADobAndResidentID(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeTALSALIADobAndResidentID")
            End If
            Return _Registry.GetSettingDB("LatticeTALSALIADobAndResidentID", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("LatticeTALSALIADobAndResidentID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' The property keeps no copy of the value. Every read calls GetSettingDB again, and every
    ''' write goes straight to SaveSettingDB.
    ''' </summary>
    Public Property LatticeTALSALIAPinsExcludeBirthdate(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeTALSALIAPinsExcludeBirthdate")
            End If
            Return _Registry.GetSettingDB("LatticeTALSALIAPinsExcludeBirthdate", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("LatticeTALSALIAPinsExcludeBirthdate", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch is off by default and is saved with the same site, station and user IDs as the
    ''' other switches.
    ''' </summary>
    Public Property LatticeTALSALIAIncludeResidentLocation(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeTALSALIAIncludeResidentLocation")
            End If
            Return _Registry.GetSettingDB("LatticeTALSALIAIncludeResidentLocation", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("LatticeTALSALIAIncludeResidentLocation", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This key and the V2 key below are distinct settings, and saving one does not touch the
    ''' other.
    ''' </summary>
    Public Property LatticeDOBSSNPINs(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeDOBSSNPINs")
            End If
            Return _Registry.GetSettingDB("LatticeDOBSSNPINs", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("LatticeDOBSSNPINs", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LatticeDOBSSNPINsV2(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeDOBSSNPINsV2")
            End If
            Return _Registry.GetSettingDB("LatticeDOBSSNPINsV2", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("LatticeDOBSSNPINsV2", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch is off until it is saved as True.
    ''' </summary>
    Public Property LatticeExportDOCIDField(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeExportDOCIDField")
            End If
            Return _Registry.GetSettingDB("LatticeExportDOCIDField", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("LatticeExportDOCIDField", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The False default matches every other switch in this group, so an unset key and an explicit
    ''' False are indistinguishable to a caller.
    ''' </summary>
    Public Property LatticeNeverSendPIN(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeNeverSendPIN")
            End If
            Return _Registry.GetSettingDB("LatticeNeverSendPIN", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("LatticeNeverSendPIN", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' With nothing stored, the "250" default converts to 250. Saving 300 stores "300", which reads
    ''' back as 300.
    ''' </summary>
    Public Property CreditCardMinimum(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CreditCardMinimum")
            End If
            ' The stored text converts to Integer on return. A saved value with a fractional part
            ' or outside the Integer range makes the return throw.
            Return _Registry.GetSettingDB("CreditCardMinimum", "250", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Integer)
            ' Integer.ToString writes a leading minus sign for negative values, and nothing here
            ' rejects a negative minimum before it is saved.
            _Registry.SaveSettingDB("CreditCardMinimum", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CreditCardPercent(Optional ControlName As String = "") As Decimal
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CreditCardPercent")
            End If
            ' The default ".1" converts to the Decimal 0.1. Saved values come from
            ' Decimal.ToString in the current culture and are parsed back the same way. A value
            ' saved where the decimal separator is a comma is written as "0,1".
            Return _Registry.GetSettingDB("CreditCardPercent", ".1", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Decimal)
            ' Decimal.ToString keeps trailing zeros. Where the separator is a period, saving 0.10
            ' stores "0.10", and the read returns 0.10, which compares equal to 0.1.
            _Registry.SaveSettingDB("CreditCardPercent", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This ID is stored as Integer text. Saving 12 stores "12", which converts back to 12 on the
    ''' next read.
    ''' </summary>
    Public Property CreditCardStoragePropertyGroupID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CreditCardStoragePropertyGroupID")
            End If
            ' 0 is returned when nothing is stored. Callers cannot tell a stored 0 from an unset
            ' value.
            Return _Registry.GetSettingDB("CreditCardStoragePropertyGroupID", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("CreditCardStoragePropertyGroupID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property RandomPINsOverridden(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RandomPINsOverridden")
            End If
            ' Stored as Integer text with a default of 0. Non-numeric stored text makes the return
            ' throw.
            Return _Registry.GetSettingDB("RandomPINsOverridden", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Integer)
            ' Saving a count here does not update the timestamp below. The two keys have separate
            ' setters, so a caller that wants both recorded must set both.
            _Registry.SaveSettingDB("RandomPINsOverridden", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property RandomPINsOverriddenDateTime(Optional ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RandomPINsOverriddenDateTime")
            End If
            ' The default is built with DateTime.ToString, like the value the setter saves, so
            ' reading back depends on the current culture in the same way as
            ' eForceWebInterfaceLastImport. Callers comparing against this default must build the
            ' same DateTime.
            Return _Registry.GetSettingDB("RandomPINsOverriddenDateTime", New DateTime(1900, 1, 1).ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As DateTime)
            ' The general format used by DateTime.ToString carries no fractions of a second. A
            ' value read back can therefore be up to a second earlier than the one saved, and an
            ' equality check against the saved DateTime can fail.
            _Registry.SaveSettingDB("RandomPINsOverriddenDateTime", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CCDepositOverPhone(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CCDepositOverPhone")
            End If
            ' The default is passed as the Boolean True rather than as text like the other
            ' options. Card deposits over the phone are therefore on when nothing is stored.
            Return _Registry.GetSettingDB("CCDepositOverPhone", True, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' Saving False stores "False", which then takes precedence over the True default.
            ' Nothing in this property removes the stored value to return to the default.
            _Registry.SaveSettingDB("CCDepositOverPhone", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CCBondingOverPhone(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CCBondingOverPhone")
            End If
            ' The default is the Boolean False, the opposite of CCDepositOverPhone. Bonding
            ' payments over the phone stay off until saved as True.
            Return _Registry.GetSettingDB("CCBondingOverPhone", False, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' Saving True here stores "True", which reads back as True and takes precedence over
            ' the False default.
            _Registry.SaveSettingDB("CCBondingOverPhone", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The token is kept as plain text under its own key, apart from the deposit and bonding
    ''' switches above.
    ''' </summary>
    Public Property CysariaDepositServiceToken(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CysariaDepositServiceToken")
            End If
            ' When no token is stored, the getter returns this placeholder text, not an empty
            ' string. Code that checks whether a token is configured has to test for the
            ' placeholder.
            Return _Registry.GetSettingDB("CysariaDepositServiceToken", "YOUR_CYSARIA_SERVICE_TOKEN", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            ' Saving the default text itself is allowed, and it then reads back exactly like an
            ' unset token.
            _Registry.SaveSettingDB("CysariaDepositServiceToken", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

End Class
