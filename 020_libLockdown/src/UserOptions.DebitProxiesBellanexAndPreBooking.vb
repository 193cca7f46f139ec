' Exposes a set of named options on the partial UserOptions class, covering proxy endpoints, bill
' imports, pre-booking and receipt printing, each stored as a setting through _Registry in
' GlobalSettings.Database. Every getter reads its key with a string default and, where the
' property type needs it, converts the text with CBool or CInt, so stored text that does not parse
' throws at read time rather than at save time. A getter given a non-empty ControlName first
' records that control name with the setting key in ControlHash, which the whole class shares.
' Setters write Value.ToString() through one of two SaveSettingDB overloads: one scoped by
' Priority.Site, the other taking the current site, station and user IDs from GlobalSettings,
' which must all be set before such a save.
Imports System.DirectoryServices

Imports clDatabase.Registry

Partial Public Class UserOptions


    ''' <summary>
    ''' Boolean setting that reads as False when nothing has been stored. The key string appears
    ''' three times (ControlHash entry, read, save); a rename must change all three together, or
    ''' reads stop seeing what was saved.
    ''' </summary>
    Public Property PhoneRenmerenDebitTimeEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' ControlName defaults to "", so a plain read skips registration; passing Nothing
            ' instead of a string throws at Length().
            If ControlName.Length() > 0 Then
                ' Runs on every getter call that names a control, not just the first, so reading
                ' twice with the same ControlName calls Add with the same key again, and
                ' ControlHash's handling of a duplicate key decides what happens then.
                ControlHash.Add(ControlName, "PhoneRenmerenDebitTimeEnabled")
            End If
            ' CBool accepts "True" or "False" in any letter case, and numeric text too ("0" gives
            ' False, any other number True); any other text throws InvalidCastException.
            Return CBool(_Registry.GetSettingDB("PhoneRenmerenDebitTimeEnabled", "False", GlobalSettings.Database, True, False))
        End Get

        Set(ByVal Value As Boolean)
            ' Boolean.ToString writes "True" or "False", which CBool above reads back unchanged.
            ' This setter uses the Priority.Site overload, not the site, station and user IDs.
            _Registry.SaveSettingDB("PhoneRenmerenDebitTimeEnabled", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' String setting returned without parsing, so any text saved here comes back unchanged; with
    ''' nothing stored the built-in service address is returned.
    ''' </summary>
    Public Property RenmerenDebitTimeProxyEndPoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "RenmerenDebitTimeProxyEndPoint")
            End If
            Return _Registry.GetSettingDB("RenmerenDebitTimeProxyEndPoint", "https://payments.example/services/beallsdebittimeproxy.asmx", GlobalSettings.Database, True, False)
        End Get

        Set(ByVal Value As String)
            ' This setter uses the long overload with site, station and user IDs and two True
            ' flags; if GlobalSettings.Site, Station or CurrentUser is Nothing, reading its ID
            ' throws before anything is saved.
            _Registry.SaveSettingDB("RenmerenDebitTimeProxyEndPoint", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Reads and converts exactly as PhoneRenmerenDebitTimeEnabled does, with a "False" default.
    ''' </summary>
    Public Property RenmerenUseFinancialInterfaceID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "RenmerenUseFinancialInterfaceID")
            End If
            Return CBool(_Registry.GetSettingDB("RenmerenUseFinancialInterfaceID", "False", GlobalSettings.Database, True, False))
        End Get

        Set(ByVal Value As Boolean)
            ' Saved through Priority.Site, like PhoneRenmerenDebitTimeEnabled.
            _Registry.SaveSettingDB("RenmerenUseFinancialInterfaceID", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LatticeSSNAPIN(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "LatticeSSNAPIN")
            End If
            ' Same read as the other Booleans in this file; only the save path differs from its
            ' Priority.Site neighbours.
            Return CBool(_Registry.GetSettingDB("LatticeSSNAPIN", "False", GlobalSettings.Database, True, False))
        End Get

        Set(ByVal Value As Boolean)
            ' Saved with site, station and user IDs rather than Priority.Site; keep that
            ' overload when copying a neighbouring property.
            _Registry.SaveSettingDB("LatticeSSNAPIN", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean read with a "False" default and saved through the site, station and user overload,
    ''' like LatticeSSNAPIN.
    ''' </summary>
    Public Property PhoneCalbemexPINResetOption(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "PhoneCalbemexPINResetOption")
            End If
            Return CBool(_Registry.GetSettingDB("PhoneCalbemexPINResetOption", "False", GlobalSettings.Database, True, False))
        End Get

        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneCalbemexPINResetOption", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The default is "True", so with no stored value the getter reports True, and turning the
    ''' option off needs an explicit save of False.
    ''' </summary>
    Public Property SendCreateUpdateToCalbemex(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "SendCreateUpdateToCalbemex")
            End If
            Return CBool(_Registry.GetSettingDB("SendCreateUpdateToCalbemex", "True", GlobalSettings.Database, True, False))
        End Get

        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SendCreateUpdateToCalbemex", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Integer setting defaulting to "0". CInt turns "12" into 12, rounds fractional text to the
    ''' nearest even integer ("2.5" gives 2), and throws InvalidCastException for non-numeric text.
    ''' </summary>
    Public Property FeePaymentFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "FeePaymentFundID")
            End If
            Return CInt(_Registry.GetSettingDB("FeePaymentFundID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' An Integer round-trips through this save and the CInt read: 12 is stored as "12" and
            ' -1 as "-1".
            _Registry.SaveSettingDB("FeePaymentFundID", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "True", so it reads as True until False has been saved.
    ''' </summary>
    Public Property EnforceDayOnAutoPostDay(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "EnforceDayOnAutoPostDay")
            End If
            Return CBool(_Registry.GetSettingDB("EnforceDayOnAutoPostDay", "True", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Saved through Priority.Site.
            _Registry.SaveSettingDB("EnforceDayOnAutoPostDay", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Also defaults to "True" and saves through Priority.Site.
    ''' </summary>
    Public Property SavingsDrawerSameAsUserDrawer(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "SavingsDrawerSameAsUserDrawer")
            End If
            Return CBool(_Registry.GetSettingDB("SavingsDrawerSameAsUserDrawer", "True", GlobalSettings.Database, True, False))
        End Get

        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SavingsDrawerSameAsUserDrawer", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False" and saves through Priority.Site, the same path as
    ''' SavingsDrawerSameAsUserDrawer.
    ''' </summary>
    Public Property ShowSavingsSplit(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "ShowSavingsSplit")
            End If
            Return CBool(_Registry.GetSettingDB("ShowSavingsSplit", "False", GlobalSettings.Database, True, False))
        End Get

        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowSavingsSplit", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean read with a "False" default; the setter, like those of QuaviLiaWSProxyEndpoint and
    ''' QuaviLiaWSProxySecurityToken below, saves through Priority.Site.
    ''' </summary>
    Public Property QuaviLiaWSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "QuaviLiaWSInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("QuaviLiaWSInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("QuaviLiaWSInterfaceEnabled", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property QuaviLiaWSProxyEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "QuaviLiaWSProxyEndpoint")
            End If
            ' Returns the stored text when there is one, otherwise the built-in service address
            ' given as the default.
            Return _Registry.GetSettingDB("QuaviLiaWSProxyEndpoint", "https://payments.example/services/QuaviLiaProxy.asmx", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Saved through Priority.Site. A Nothing Value throws at ToString, so clear it
            ' with "".
            _Registry.SaveSettingDB("QuaviLiaWSProxyEndpoint", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same read and save path as QuaviLiaWSProxyEndpoint; only the key and the default address
    ''' differ.
    ''' </summary>
    Public Property ComAppDebitWSProxyEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "ComAppDebitWSProxyEndpoint")
            End If
            Return _Registry.GetSettingDB("ComAppDebitWSProxyEndpoint", "https://payments.example/services/ComAppDebitTimeProxy.asmx", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ComAppDebitWSProxyEndpoint", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Follows the same pattern again: string read with a built-in default address, saved through
    ''' Priority.Site.
    ''' </summary>
    Public Property TALSALIADebitWSProxyEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "TALSALIADebitWSProxyEndpoint")
            End If
            Return _Registry.GetSettingDB("TALSALIADebitWSProxyEndpoint", "https://payments.example/services/TALSALIADebitTimeProxy.asmx", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TALSALIADebitWSProxyEndpoint", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' One more endpoint of the same shape; adding another means copying all four key literals and
    ''' the default address together.
    ''' </summary>
    Public Property SyvedexDebitWSProxyEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "SyvedexDebitWSProxyEndpoint")
            End If
            Return _Registry.GetSettingDB("SyvedexDebitWSProxyEndpoint", "https://payments.example/services/SyvedexDebitTimeProxy.asmx", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SyvedexDebitWSProxyEndpoint", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "", so this getter alone returns the same "" for a token that was never saved
    ''' and for one saved as an empty string.
    ''' </summary>
    Public Property QuaviLiaWSProxySecurityToken(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "QuaviLiaWSProxySecurityToken")
            End If
            Return _Registry.GetSettingDB("QuaviLiaWSProxySecurityToken", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Saved through Priority.Site, like the Turnkey endpoint, so the token and
            ' endpoint share one save path.
            _Registry.SaveSettingDB("QuaviLiaWSProxySecurityToken", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean with a "False" default, saved through Priority.Site.
    ''' </summary>
    Public Property TelmateBailTransactionsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "TelmateBailTransactionsEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("TelmateBailTransactionsEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TelmateBailTransactionsEnabled", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as TelmateBailTransactionsEnabled under its own key.
    ''' </summary>
    Public Property TelmateBookingDepositsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "TelmateBookingDepositsEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("TelmateBookingDepositsEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TelmateBookingDepositsEnabled", Value.ToString(), Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' BellanexBillImportEnabled, BellanexBillImportFundID, BellanexBillImportFolder and
    ''' BellanexBillingImportError all save through the site, station and user overload with the
    ''' same flags (True, True, then True before the trailing "").
    ''' </summary>
    Public Property BellanexBillImportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "BellanexBillImportEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("BellanexBillImportEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("BellanexBillImportEnabled", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property BellanexBillImportFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "BellanexBillImportFundID")
            End If
            ' Defaults to "-1", unlike FeePaymentFundID's "0", so CInt returns -1 when nothing is
            ' stored.
            Return CInt(_Registry.GetSettingDB("BellanexBillImportFundID", "-1", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("BellanexBillImportFundID", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property BellanexBillImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "BellanexBillImportFolder")
            End If
            ' The folder is kept as plain text and is not checked here; an unset folder reads as
            ' "".
            Return _Registry.GetSettingDB("BellanexBillImportFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("BellanexBillImportFolder", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property BellanexBillingImportError(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "BellanexBillingImportError")
            End If
            ' Holds error text as a setting; an empty result covers both no stored text and text
            ' saved as "".
            Return _Registry.GetSettingDB("BellanexBillingImportError", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("BellanexBillingImportError", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' Among the endpoint properties, only this one and RenmerenDebitTimeProxyEndPoint save through
    ''' the site, station and user overload; the rest use Priority.Site.
    ''' </summary>
    Public Property GenericProxyEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "GenericProxyEndpoint")
            End If
            Return _Registry.GetSettingDB("GenericProxyEndpoint", "https://payments.example/services/GenericProxy.asmx", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("GenericProxyEndpoint", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LatticeRefundBalanceDifferenceError(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "LatticeRefundBalanceDifferenceError")
            End If
            ' String read with an empty default, like BellanexBillingImportError.
            Return _Registry.GetSettingDB("LatticeRefundBalanceDifferenceError", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("LatticeRefundBalanceDifferenceError", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LatticeRefundBalanceDifferenceTestingForceError(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "LatticeRefundBalanceDifferenceTestingForceError")
            End If
            ' Boolean read with a "False" default, saved through the site, station and user
            ' overload.
            Return CBool(_Registry.GetSettingDB("LatticeRefundBalanceDifferenceTestingForceError", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LatticeRefundBalanceDifferenceTestingForceError", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EnableLocalDebitTimeMockups(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "EnableLocalDebitTimeMockups")
            End If
            ' Passes False as GetSettingDB's fourth argument where most properties above pass
            ' True; when adding a property, copy the flags of the one being imitated, not the
            ' nearest neighbour's.
            Return CBool(_Registry.GetSettingDB("EnableLocalDebitTimeMockups", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Also passes False as the flag before the trailing "", where most earlier setters
            ' pass True.
            _Registry.SaveSettingDB("EnableLocalDebitTimeMockups", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property LockdownAutoUpdatingEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "LockdownAutoUpdatingEnabled")
            End If
            ' Defaults to "True" and uses the same False read flag as EnableLocalDebitTimeMockups.
            Return CBool(_Registry.GetSettingDB("LockdownAutoUpdatingEnabled", "True", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LockdownAutoUpdatingEnabled", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PreBookingEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "PreBookingEnabled")
            End If
            ' Boolean with a "False" default, read with the False flag.
            Return CBool(_Registry.GetSettingDB("PreBookingEnabled", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("PreBookingEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PreBookingFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "PreBookingFundID")
            End If
            ' Defaults to "-1", so an unset value reads as -1, as with BellanexBillImportFundID.
            Return CInt(_Registry.GetSettingDB("PreBookingFundID", "-1", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("PreBookingFundID", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CashOnlyPreBooking(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "CashOnlyPreBooking")
            End If
            ' Defaults to "True", so the getter reports True until False is saved.
            Return CBool(_Registry.GetSettingDB("CashOnlyPreBooking", "True", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Boolean)
            ' Passes False as the first flag after the user ID, as ReceiptPrinterLDN and
            ' EpsonPrintDelay also do; every other setter of this overload in the file passes True
            ' there.
            _Registry.SaveSettingDB("CashOnlyPreBooking", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property ReceiptPrinterLDN(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "ReceiptPrinterLDN")
            End If
            ' String read with an empty default, using the True read flag like most of the
            ' properties above.
            Return _Registry.GetSettingDB("ReceiptPrinterLDN", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ReceiptPrinterLDN", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EpsonPrintDelay(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "EpsonPrintDelay")
            End If
            ' Defaults to "1", giving 1 when nothing is stored; a stored "0" or a negative number
            ' comes through CInt unchanged, with no range check here.
            Return CInt(_Registry.GetSettingDB("EpsonPrintDelay", "1", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("EpsonPrintDelay", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property IncludeMissingIDsInAllReceiptsReport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length() > 0 Then
                ControlHash.Add(ControlName, "IncludeMissingIDsInAllReceiptsReport")
            End If
            ' Boolean with a "False" default, read with the False flag; its setter passes True,
            ' True after the user ID and False before the trailing "".
            Return CBool(_Registry.GetSettingDB("IncludeMissingIDsInAllReceiptsReport", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("IncludeMissingIDsInAllReceiptsReport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

End Class
