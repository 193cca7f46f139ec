' Exposes each named setting as a typed property: the getter reads it through
' _Registry.GetSettingDB with a text default, and the setter writes it through
' _Registry.SaveSettingDB. Reads and writes are not symmetric. A read passes only the setting
' name, default, database and two flags, while a save also passes the current site, station and
' user IDs from Globals.GlobalSettings. Each getter can also record a control name against its
' setting in the shared ControlHash map, so reading properties builds that map as a side effect.
' Setters turn the value into text with ToString, and several message setters cut it to 1000
' characters before saving.
Partial Public Class UserOptions

    ''' <summary>
    ''' Each property here follows one shape. The getter optionally records which control displays
    ''' the setting, then reads the setting from the database with a default. The setter writes the
    ''' value under the current site, station and user.
    ''' </summary>
    Public Property TransysaClientID(Optional ByVal ControlName As String = "") As String
        Get
            ' An empty ControlName, the default, skips the control mapping and only reads the
            ' setting.
            If ControlName.Length > 0 Then
                ' Hashtable.Add throws if the key is already present. This check lets the same
                ' control read the setting more than once.
                If ControlHash.ContainsKey(ControlName) = False Then
                    ' The value stored for the control name is the setting name, the same text
                    ' passed to GetSettingDB below. A control name in ControlHash therefore leads
                    ' back to the exact setting key it displays.
                    ControlHash.Add(ControlName, "TransysaClientID")
                End If
            End If
            ' The setting name must be spelled the same here, in the ControlHash entry above and
            ' in the setter below. If they differ, values are saved under one key and read from
            ' another.
            Return _Registry.GetSettingDB("TransysaClientID", "TRANSYSA_CLIENT_ID_PLACEHOLDER", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' The save is keyed by the site, station and user that are current at the moment of
            ' the call. Those globals must be populated before any setter runs.
            _Registry.SaveSettingDB("TransysaClientID", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The default is passed as text and the result is returned as Integer. Any stored value for
    ''' this key must therefore be text that converts to an Integer.
    ''' </summary>
    Public Property WRPhysicalCardAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            ' Only a non-empty name is mapped. Callers without a control should leave the argument
            ' out, because Length is read on it and passing Nothing explicitly would not reach the
            ' empty-string path.
            If ControlName.Length > 0 Then
                ' With this guard, reading the property again with the same control name leaves
                ' the existing entry as it is.
                If ControlHash.ContainsKey(ControlName) = False Then
                    ControlHash.Add(ControlName, "WRPhysicalCardAmount")
                End If
            End If
            ' No site, station or user is passed on the read, so GetSettingDB alone decides which
            ' saved row answers. With nothing stored, the default text "5000" comes back as the
            ' Integer 5000 through the property's type.
            Return _Registry.GetSettingDB("WRPhysicalCardAmount", "5000", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Integer.ToString stores the number as plain digits. For example, 5000 is stored as
            ' "5000", which reads back through the getter unchanged.
            _Registry.SaveSettingDB("WRPhysicalCardAmount", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Same Integer read and write as WRPhysicalCardAmount, with its own key and a default of
    ''' "25000".
    ''' </summary>
    Public Property WRVirtualCardMaxBalance(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ' There is no ContainsKey check before this Add. Each control name may reach this
                ' getter only once while ControlHash holds it. A second read with the same name,
                ' or a name already mapped by another property, makes Add throw.
                ControlHash.Add(ControlName, "WRVirtualCardMaxBalance")
            End If
            ' When nothing is saved for the key, the text "25000" is returned and becomes the
            ' Integer 25000.
            Return _Registry.GetSettingDB("WRVirtualCardMaxBalance", "25000", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Integer.ToString with no format adds no group separators, so 25000 is saved as
            ' "25000", never as "25,000".
            _Registry.SaveSettingDB("WRVirtualCardMaxBalance", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Follows the guarded pattern of WRPhysicalCardAmount, so one control can read this fee any
    ''' number of times without an Add failure.
    ''' </summary>
    Public Property WRDebitFee(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                If ControlHash.ContainsKey(ControlName) = False Then
                    ControlHash.Add(ControlName, "WRDebitFee")
                End If
            End If
            ' With nothing stored, the default "500" gives the Integer 500.
            Return _Registry.GetSettingDB("WRDebitFee", "500", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' A fee of 750 is saved as the text "750" under the site, station and user current at
            ' the call.
            _Registry.SaveSettingDB("WRDebitFee", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' The stored text is returned as Boolean. Text such as "True" or "FALSE" converts either way,
    ''' because the conversion ignores case.
    ''' </summary>
    Public Property AutomaticRestitutionWriteoff(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' For a Hashtable, Contains checks keys, the same as ContainsKey in the other
                ' getters.
                If ControlHash.Contains(ControlName) = False Then
                    ' Runs only on the first read for a given control name, because of the
                    ' Contains check above.
                    ControlHash.Add(ControlName, "AutomaticRestitutionWriteoff")
                End If
            End If
            ' With nothing saved, the default "FALSE" becomes False. A value saved as True by the
            ' setter comes back as True.
            Return _Registry.GetSettingDB("AutomaticRestitutionWriteoff", "FALSE", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean.ToString writes "True" or "False". The getter accepts that alongside the
            ' upper-case default.
            _Registry.SaveSettingDB("AutomaticRestitutionWriteoff", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This and the three fund ID settings that follow are Integers that return 0 when nothing has
    ''' been stored.
    ''' </summary>
    Public Property WVRestitutionFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            ' From here through WVFilingFeesFundID, the getters add to ControlHash with no
            ' presence check. Each control name can be used with them only once.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVRestitutionFundID")
            End If
            ' A saved "0" and no saved value both read as 0, so this property alone cannot tell an
            ' explicit zero from an unset ID.
            Return _Registry.GetSettingDB("WVRestitutionFundID", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Saving 0 writes "0", which is the same text the getter uses as its default.
            _Registry.SaveSettingDB("WVRestitutionFundID", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Another fund ID with the same unguarded mapping and the "0" default as WVRestitutionFundID.
    ''' </summary>
    Public Property WVOtherWithholdingFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVOtherWithholdingFundID")
            End If
            ' As with the other fund IDs, 0 is returned both when nothing is saved and when 0 was
            ' saved.
            Return _Registry.GetSettingDB("WVOtherWithholdingFundID", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("WVOtherWithholdingFundID", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Same Integer fund ID shape, stored under its own key.
    ''' </summary>
    Public Property WVRentFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVRentFundID")
            End If
            Return _Registry.GetSettingDB("WVRentFundID", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' A fund ID of 12 is saved as "12" for the current site, station and user.
            _Registry.SaveSettingDB("WVRentFundID", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Last of the four fund IDs. Its mapping has the same one-time rule for each control name.
    ''' </summary>
    Public Property WVFilingFeesFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVFilingFeesFundID")
            End If
            Return _Registry.GetSettingDB("WVFilingFeesFundID", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("WVFilingFeesFundID", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The interface switches from here on are Booleans that return False until a value is saved.
    ''' </summary>
    Public Property WVCommissaryInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The default text "False" matches what Boolean.ToString writes for False, so a switch
            ' never saved and one saved as False read the same.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVCommissaryInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("WVCommissaryInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Saving True writes "True", which converts back to True on the next read.
            _Registry.SaveSettingDB("WVCommissaryInterfaceEnabled", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Same Boolean switch shape, with the "False" default and no guard on the control mapping.
    ''' </summary>
    Public Property WVWithholdingsOnDepositsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVWithholdingsOnDepositsEnabled")
            End If
            Return _Registry.GetSettingDB("WVWithholdingsOnDepositsEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WVWithholdingsOnDepositsEnabled", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Same Boolean switch shape under its own key, returning False until a True value is saved.
    ''' </summary>
    Public Property GenericBillingInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "GenericBillingInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("GenericBillingInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("GenericBillingInterfaceEnabled", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Same Boolean switch shape. Like the three before it, each control name may be mapped to it
    ''' only once.
    ''' </summary>
    Public Property CashBondInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CashBondInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("CashBondInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CashBondInterfaceEnabled", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This setter and the one for GenericBillingImportError store the text at any length. The
    ''' error texts further down are capped at 1000 characters.
    ''' </summary>
    Public Property WVCommissaryImportError(Optional ByVal ControlName As String = "") As String
        Get
            ' Error-text settings pass False as the fourth GetSettingDB argument, as
            ' TransysaClientID does. The Integer, Boolean, folder and file-name settings pass
            ' True.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVCommissaryImportError")
            End If
            ' An empty string is returned when nothing is saved, and also when an empty text was
            ' saved.
            Return _Registry.GetSettingDB("WVCommissaryImportError", "", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' This setter has no Nothing check and calls ToString on Value directly, so callers
            ' must pass a string, an empty one if there is no text.
            _Registry.SaveSettingDB("WVCommissaryImportError", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Same uncapped error-text shape as WVCommissaryImportError, with the False flag on the read.
    ''' </summary>
    Public Property GenericBillingImportError(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "GenericBillingImportError")
            End If
            Return _Registry.GetSettingDB("GenericBillingImportError", "", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("GenericBillingImportError", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Error text whose setter applies the 1000-character cap before saving.
    ''' </summary>
    Public Property BondingInterfaceError(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BondingInterfaceError")
            End If
            ' Reads back whatever text was last saved, which the setter has cut to at most 1000
            ' characters. An empty string is returned when nothing is stored.
            Return _Registry.GetSettingDB("BondingInterfaceError", "", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' The Nothing check guards the Length call below, so a Nothing value skips truncation.
            If Not Value Is Nothing Then
                ' Only text longer than 1000 characters is cut, so a text of exactly 1000 is
                ' stored unchanged.
                If Value.Length > 1000 Then
                    ' Keeps the first 1000 characters. A 1500-character message keeps characters 0
                    ' through 999 and drops the last 500.
                    Value = Value.Substring(0, 1000)
                End If
            End If
            ' For any input that is not Nothing, Value here holds at most 1000 characters.
            _Registry.SaveSettingDB("BondingInterfaceError", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Same capped error-text shape as BondingInterfaceError.
    ''' </summary>
    Public Property DebitRefundFailedError(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebitRefundFailedError")
            End If
            Return _Registry.GetSettingDB("DebitRefundFailedError", "", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Same 1000-character cap as BondingInterfaceError. A longer refund error keeps only
            ' its first 1000 characters.
            If Not Value Is Nothing Then
                ' The comparison is strictly greater than. A text of exactly 1000 characters is
                ' saved whole, and one of 1001 loses only its last character.
                If Value.Length > 1000 Then
                    Value = Value.Substring(0, 1000)
                End If
            End If
            _Registry.SaveSettingDB("DebitRefundFailedError", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Capped error text for ACH imports, read with the False flag like the other error texts.
    ''' </summary>
    Public Property ACHImportError(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ACHImportError")
            End If
            Return _Registry.GetSettingDB("ACHImportError", "", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Same 1000-character cap. Only the start of a long ACH import message is stored.
            If Not Value Is Nothing Then
                ' For a 2400-character message, Substring(0, 1000) keeps the first 1000 characters
                ' and drops the remaining 1400.
                If Value.Length > 1000 Then
                    Value = Value.Substring(0, 1000)
                End If
            End If
            _Registry.SaveSettingDB("ACHImportError", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Failure text with the same capped-string shape as the three error settings above.
    ''' </summary>
    Public Property PendingExportFailure(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PendingExportFailure")
            End If
            Return _Registry.GetSettingDB("PendingExportFailure", "", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Same 1000-character cap on the stored failure text.
            If Not Value Is Nothing Then
                ' Nothing and texts of up to 1000 characters skip the Substring call and reach the
                ' save unchanged.
                If Value.Length > 1000 Then
                    Value = Value.Substring(0, 1000)
                End If
            End If
            _Registry.SaveSettingDB("PendingExportFailure", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Restriction text with the capped-string shape, read with the False flag.
    ''' </summary>
    Public Property ConflictedAutoPostRestrictions(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ConflictedAutoPostRestrictions")
            End If
            Return _Registry.GetSettingDB("ConflictedAutoPostRestrictions", "", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Same 1000-character cap. A long list of conflicting restrictions keeps only its
            ' first 1000 characters.
            If Not Value Is Nothing Then
                ' A 1200-character text keeps characters 0 through 999, so any entry crossing that
                ' point is cut mid-text.
                If Value.Length > 1000 Then
                    Value = Value.Substring(0, 1000)
                End If
            End If
            _Registry.SaveSettingDB("ConflictedAutoPostRestrictions", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Capped text setting that follows the same shape as the error texts above it.
    ''' </summary>
    Public Property OldPreBookings(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "OldPreBookings")
            End If
            Return _Registry.GetSettingDB("OldPreBookings", "", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Same 1000-character cap on the stored text.
            If Not Value Is Nothing Then
                ' Same strictly-greater test, so the cut happens only past 1000 characters.
                If Value.Length > 1000 Then
                    Value = Value.Substring(0, 1000)
                End If
            End If
            _Registry.SaveSettingDB("OldPreBookings", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Last of the capped text settings, read with the False flag like the rest of that group.
    ''' </summary>
    Public Property CaldenexWRAutoTopOffIssues(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CaldenexWRAutoTopOffIssues")
            End If
            Return _Registry.GetSettingDB("CaldenexWRAutoTopOffIssues", "", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Same 1000-character cap on the stored issue text.
            If Not Value Is Nothing Then
                ' Text of 1000 characters or fewer is saved unchanged. Anything longer is cut to
                ' its first 1000 characters.
                If Value.Length > 1000 Then
                    Value = Value.Substring(0, 1000)
                End If
            End If
            _Registry.SaveSettingDB("CaldenexWRAutoTopOffIssues", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Returned when no e-mail address has been saved for this key.
    ''' </summary>
    Public Property WVErrorEmail(Optional ByVal ControlName As String = "") As String
        Get
            ' Neither the getter nor the setter checks that the text is a well-formed address.
            ' Whatever text is saved is what comes back.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVErrorEmail")
            End If
            ' Unlike the error texts, this read passes True as the fourth argument.
            Return _Registry.GetSettingDB("WVErrorEmail", "support@vendor.example", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("WVErrorEmail", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The folder text is stored as given, with no check that the path exists or ends in a
    ''' separator.
    ''' </summary>
    Public Property WVResidentExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            ' Folder settings map the control with no ContainsKey guard, so each control name can
            ' be used only once here.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVResidentExportFolder")
            End If
            ' An empty string is the default, and no fallback folder replaces it when nothing is
            ' saved.
            Return _Registry.GetSettingDB("WVResidentExportFolder", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("WVResidentExportFolder", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Same folder shape as WVResidentExportFolder, under its own key.
    ''' </summary>
    Public Property GenericBillingExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "GenericBillingExportFolder")
            End If
            ' Empty until a path is saved, with the True flag on the read, like the other folders.
            Return _Registry.GetSettingDB("GenericBillingExportFolder", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("GenericBillingExportFolder", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Like the other folders, this returns an empty string until a path is saved.
    ''' </summary>
    Public Property WVOrderImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            ' Same unguarded control mapping as the other folder getters.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVOrderImportFolder")
            End If
            Return _Registry.GetSettingDB("WVOrderImportFolder", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            ' The path text is saved exactly as given, with no trimming or normalising of
            ' separators.
            _Registry.SaveSettingDB("WVOrderImportFolder", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Folder setting with the same read flags, the same empty default and the same one-time
    ''' control mapping.
    ''' </summary>
    Public Property GenericBillingImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "GenericBillingImportFolder")
            End If
            Return _Registry.GetSettingDB("GenericBillingImportFolder", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("GenericBillingImportFolder", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' An Integer that returns 0 until an ID is saved.
    ''' </summary>
    Public Property WVCalrevelLOPRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            ' Integer ID with the unguarded control mapping used by the fund IDs.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVCalrevelLOPRestrictionID")
            End If
            ' A saved "0" and no saved value both read as 0, so zero cannot tell an unset ID from
            ' an explicit one.
            Return _Registry.GetSettingDB("WVCalrevelLOPRestrictionID", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' An ID of 42 is saved as "42" under the current site, station and user.
            _Registry.SaveSettingDB("WVCalrevelLOPRestrictionID", Value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Another folder setting, empty by default and saved as given.
    ''' </summary>
    Public Property WVCalrevelImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVCalrevelImportFolder")
            End If
            Return _Registry.GetSettingDB("WVCalrevelImportFolder", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("WVCalrevelImportFolder", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Folder setting with the same empty default and the same one-time rule for its control name.
    ''' </summary>
    Public Property CashBondImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CashBondImportFolder")
            End If
            Return _Registry.GetSettingDB("CashBondImportFolder", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("CashBondImportFolder", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Plain text setting, read with the True flag and returned as stored, or as an empty string if
    ''' nothing is saved.
    ''' </summary>
    Public Property WVIMISLocation(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVIMISLocation")
            End If
            ' No default location is supplied. An empty result means nothing has been stored for
            ' this key.
            Return _Registry.GetSettingDB("WVIMISLocation", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("WVIMISLocation", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Holds the last file name as plain text. The setter stores it per site, station and user like
    ''' every other value.
    ''' </summary>
    Public Property WVIMISLastFile(Optional ByVal ControlName As String = "") As String
        Get
            ' The file name is mapped to its control with no presence check, like the folder
            ' settings.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVIMISLastFile")
            End If
            Return _Registry.GetSettingDB("WVIMISLastFile", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            ' The whole name text is saved. Unlike the error texts, no length cap is applied here.
            _Registry.SaveSettingDB("WVIMISLastFile", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Holds the last file name as plain text, saved per site, station and user.
    ''' </summary>
    Public Property OdysseyLastFileName(Optional ByVal ControlName As String = "") As String
        Get
            ' File-name setting with the same shape as WVIMISLastFile, under its own key.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "OdysseyLastFileName")
            End If
            ' Returns an empty string until a file name has been saved for this key.
            Return _Registry.GetSettingDB("OdysseyLastFileName", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            ' The value is saved uncapped. Because ToString is called on it, it must not be
            ' Nothing.
            _Registry.SaveSettingDB("OdysseyLastFileName", value.ToString(), _
                       Globals.GlobalSettings.Site.SiteID, _
                       Globals.GlobalSettings.Station.StationID, _
                       Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property



End Class
