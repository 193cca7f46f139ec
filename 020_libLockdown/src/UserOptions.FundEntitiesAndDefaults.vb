' Reads and writes user option values through _Registry.GetSettingDB and SaveSettingDB, each
' property tied to one string key, with a default supplied for when nothing is stored. Every
' setter passes site, station and user IDs taken from GlobalSettings along with the database, so
' those objects must be populated before any assignment. Getters accept an optional ControlName
' and, when it is non-empty, record in ControlHash which setting key that control displays. Some
' defaults chain: ReleaseGroupFundEntityID and ForfeitureEntityID fall back to GeneralFundID,
' while IndigentSalesEntityID and SalesTaxEntityID fall back to DefaultSaleEntityID. Many
' entity-ID setters ignore values of zero or below, so those settings can be replaced but not
' cleared.
Imports clDatabase

Imports log4net
Partial Public Class UserOptions

	''' <summary>
	''' Text setting with an empty default; the getter returns whatever is stored, and no check is
	''' made here that the folder exists.
	''' </summary>
	Public Property PGPApplicationDataFolder(Optional ByVal ControlName As String = "") As String
		Get
			' Most getters here call ControlHash.Add unconditionally whenever ControlName is
			' non-empty, so reading the same property again with the same ControlName reaches Add
			' again.
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PGPApplicationDataFolder")

			Return _Registry.GetSettingDB("PGPApplicationDataFolder", "", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As String)
			_Registry.SaveSettingDB("PGPApplicationDataFolder", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' Fixed file name, not read from settings, so it takes no ControlName and cannot differ per
	''' user or station.
	''' </summary>
	Public ReadOnly Property ScanExportFile As String
		Get
			Return "ScannedOrder.sof"
		End Get
	End Property
	Public Property ScanFromFile(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanFromFile")

			' The "False" default is text; the result is converted to Boolean on return, so an
			' unset value reads as False.
			Return _Registry.GetSettingDB("ScanFromFile", "False", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			' Saves Value.ToString, which gives "True" or "False", whereas the other Boolean
			' setters here pass Value itself.
			_Registry.SaveSettingDB("ScanFromFile", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property ReleaseGroupFundEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReleaseGroupFundEntityID")

			' The argument GeneralFundID() is evaluated before GetSettingDB runs, so every read
			' costs a second settings lookup even when a value is stored. Example: nothing stored
			' under this key and DefaultGeneralFundID holding 12 gives 12; neither stored gives
			' -1.
			Return _Registry.GetSettingDB("ReleaseGroupFundEntityID", GeneralFundID(), Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			' No positive check here, so assigning 0 or -1 stores that value, and it is then
			' returned instead of the GeneralFundID fallback.
			_Registry.SaveSettingDB("ReleaseGroupFundEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property OverShortEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OverShortEntityID")
			' Unset reads as -1, so callers can test for a value below 1 to detect a missing
			' entity.
			Return _Registry.GetSettingDB("OverShortEntityID", "-1", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			' Values of zero or below are dropped without notice: assigning 0 leaves the earlier
			' stored ID, or the -1 default, in place.
			If Value > 0 Then _Registry.SaveSettingDB("OverShortEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property ForfeitureEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ForfeitureEntityID")
			' GeneralFundID is called without a ControlName, so resolving this fallback never adds
			' a ControlHash entry for the general fund key.
			Return _Registry.GetSettingDB("ForfeitureEntityID", GeneralFundID(), Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			If Value > 0 Then _Registry.SaveSettingDB("ForfeitureEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property IndigentSalesEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IndigentSalesEntityID")

			' Two-level fallback: with no IndigentSalesEntityID stored, DefaultSaleEntityID is
			' used, and that is -1 when it too is unset. With DefaultSaleEntityID stored as 7, an
			' unset indigent entity reads as 7.
			Return _Registry.GetSettingDB("IndigentSalesEntityID", DefaultSaleEntityID(), Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			If Value > 0 Then _Registry.SaveSettingDB("IndigentSalesEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property GiftCardEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GiftCardEntityID")
			' Same guarded pattern as the other entity IDs: -1 until a positive ID is saved, after
			' which only another positive ID can replace it.
			Return _Registry.GetSettingDB("GiftCardEntityID", "-1", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			If Value > 0 Then _Registry.SaveSettingDB("GiftCardEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property MoneyOrderEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MoneyOrderEntityID")
			' Reads -1 until a positive ID has been saved; the setter skips zero and negative
			' values.
			Return _Registry.GetSettingDB("MoneyOrderEntityID", "-1", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			If Value > 0 Then _Registry.SaveSettingDB("MoneyOrderEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property CommissionFundID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CommissionFundID")
			' Defaults to "0" rather than -1, and the setter below saves any value, so 0 serves as
			' the unset value and can also be written explicitly.
			Return _Registry.GetSettingDB("CommissionFundID", "0", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			_Registry.SaveSettingDB("CommissionFundID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property GenericInterfaceBillingFundID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericInterfaceBillingFundID")
			' Defaults to -1, but unlike the guarded entity IDs its setter stores any value,
			' including zero or negatives.
			Return _Registry.GetSettingDB("GenericInterfaceBillingFundID", "-1", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			_Registry.SaveSettingDB("GenericInterfaceBillingFundID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property FeeAchFundID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FeeAchFundID")
			' Defaults to "0"; the setter has no range check, so any Long assigned is saved as is.
			Return _Registry.GetSettingDB("FeeAchFundID", "0", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			_Registry.SaveSettingDB("FeeAchFundID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property JailTrackerFeeFundID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerFeeFundID")
			' Unset reads as -1; the setter only saves positive IDs.
			Return _Registry.GetSettingDB("JailTrackerFeeFundID", "-1", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			If Value > 0 Then _Registry.SaveSettingDB("JailTrackerFeeFundID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property CommissaryCashEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CommissaryCashEntityID")
			' Unset reads as -1; read alongside CommissaryCashEnabled below, which defaults to
			' False.
			Return _Registry.GetSettingDB("CommissaryCashEntityID", "-1", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			' Zero or negative assignments leave the stored ID unchanged.
			If Value > 0 Then _Registry.SaveSettingDB("CommissaryCashEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property CommissaryCashEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CommissaryCashEnabled")
			' The text default "False" is converted to Boolean on return, so the feature reads as
			' off until True is saved.
			Return _Registry.GetSettingDB("CommissaryCashEnabled", "False", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("CommissaryCashEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property SweepEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SweepEntityID")
			' Unset reads as -1; the setter saves only positive IDs.
			Return _Registry.GetSettingDB("SweepEntityID", "-1", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			If Value > 0 Then _Registry.SaveSettingDB("SweepEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property DefaultSaleEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DefaultSaleEntityID")
			' Base of the fallback for IndigentSalesEntityID and SalesTaxEntityID, so changing
			' this key or its -1 default changes what both of those return when they are unset.
			Return _Registry.GetSettingDB("DefaultSaleEntityID", "-1", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			If Value > 0 Then _Registry.SaveSettingDB("DefaultSaleEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property SalesTaxEntityID(Optional ByVal ControlName As String = "") As Long
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SalesTaxEntityID")
			' Falls back to DefaultSaleEntityID; e.g. DefaultSaleEntityID stored as 7 and no
			' SalesTaxEntityID stored gives 7, both unset gives -1.
			Return _Registry.GetSettingDB("SalesTaxEntityID", DefaultSaleEntityID(), Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			If Value > 0 Then _Registry.SaveSettingDB("SalesTaxEntityID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' Declared without an access modifier, which for a class member makes it Public like its
	''' neighbours.
	''' </summary>
	Property AutoTaxTransfer(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoTaxTransfer")
			Return _Registry.GetSettingDB("AutoTaxTransfer", "False", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			' Passes the Boolean directly; the stored text form depends on SaveSettingDB.
			_Registry.SaveSettingDB("AutoTaxTransfer", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property GeneralFundID(Optional ByVal ControlName As String = "") As Long
		Get
			' The key differs from the property name: both the ControlHash entry and the stored
			' key are DefaultGeneralFundID, so anything resolving settings by key must use that
			' name.
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DefaultGeneralFundID")
			Return _Registry.GetSettingDB("DefaultGeneralFundID", "-1", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Long)
			If Value > 0 Then _Registry.SaveSettingDB("DefaultGeneralFundID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property DefaultDisbursementType(Optional ByVal ControlName As String = "") As DisbursementType.DisbursementTypeEnum
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DefaultDisbursementType")
			' The enum member is passed as the default, and the result is converted back to
			' DisbursementTypeEnum on return, so an unset value reads as DueToCounty.
			Return _Registry.GetSettingDB("DefaultDisbursementType", DisbursementType.DisbursementTypeEnum.DueToCounty, Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As DisbursementType.DisbursementTypeEnum)
			_Registry.SaveSettingDB("DefaultDisbursementType", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property DefaultCashReceiptType(Optional ByVal ControlName As String = "") As Transaction.AddTypeEnum
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DefaultCashReceiptType")
			Return _Registry.GetSettingDB("DefaultCashReceiptType", Transaction.AddTypeEnum.Cash, Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Transaction.AddTypeEnum)
			' Passes False, False for the two flags that most setters here pass as True, True;
			' DefaultReleaseType and DefaultTransactionGridSpan do the same.
			_Registry.SaveSettingDB("DefaultCashReceiptType", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, False, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property DefaultReleaseType(Optional ByVal ControlName As String = "") As Transaction.ReleaseType
		Get
			' Unlike most getters here, this adds to ControlHash only when no entry exists yet for
			' ControlName, so repeated reads with the same control add it once.
			If ControlName.Length > 0 AndAlso ControlHash.Item(ControlName) Is Nothing Then ControlHash.Add(ControlName, "DefaultReleaseType")
			Return _Registry.GetSettingDB("DefaultReleaseType", Transaction.ReleaseType.Deposit, Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Transaction.ReleaseType)
			_Registry.SaveSettingDB("DefaultReleaseType", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, False, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property DefaultTransactionGridSpan(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 AndAlso ControlHash.Item(ControlName) Is Nothing Then ControlHash.Add(ControlName, "DefaultTransactionGridSpan")
			' The default is the Integer -1 rather than text; unset reads as -1. The same
			' once-only ControlHash check is applied as in DefaultReleaseType.
			Return _Registry.GetSettingDB("DefaultTransactionGridSpan", -1, Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("DefaultTransactionGridSpan", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, False, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property ReceiptName(Optional ByVal ControlName As String = "") As ReceiptNameEnum
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReceiptName")

			' DefaultFormat is used when no receipt name has been saved.
			Return _Registry.GetSettingDB("ReceiptName", ReceiptNameEnum.DefaultFormat, Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As ReceiptNameEnum)
			' Saves the enum value with the True, True flags used by most setters here.
			_Registry.SaveSettingDB("ReceiptName", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property PropertyReleasePrintReceipts(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PropertyReleasePrintReceipts")
			' One of only two Boolean settings here that default to "True", the other being
			' PropertyReleaseWarning, so receipts print until this is turned off.
			Return _Registry.GetSettingDB("PropertyReleasePrintReceipts", "True", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("PropertyReleasePrintReceipts", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property GroupReleaseShowFederalID(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GroupReleaseShowFederalID")
			' Text default "False", so the federal ID stays hidden until enabled.
			Return _Registry.GetSettingDB("GroupReleaseShowFederalID", "False", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("GroupReleaseShowFederalID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property GroupReleasePrintIndividualReceipts(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GroupReleasePrintIndividualReceipts")
			' Defaults to "False"; the result is converted to Boolean on return.
			Return _Registry.GetSettingDB("GroupReleasePrintIndividualReceipts", "False", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("GroupReleasePrintIndividualReceipts", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property PropertyReleaseWarning(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PropertyReleaseWarning")
			' Defaults to "True", so the warning is on until a False value is saved.
			Return _Registry.GetSettingDB("PropertyReleaseWarning", "True", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("PropertyReleaseWarning", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
	End Property

	Public Property SignatureDeviceAttached(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SignatureDeviceAttached")
			Return _Registry.GetSettingDB("SignatureDeviceAttached", "False", Globals.GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			' Passes False, True for the two flags, a pairing used here only by the two signature
			' device settings.
			_Registry.SaveSettingDB("SignatureDeviceAttached", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database)
		End Set
	End Property
	Public Property SignatureDeviceIsCom(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SignatureDeviceIsCom")
			Return _Registry.GetSettingDB("SignatureDeviceIsCom", "False", Globals.GlobalSettings.Database)
		End Get
        Set(ByVal Value As Boolean)
            ' The only setter here that converts with CStr, passes two further arguments (True and
            ' an empty string) and refers to GlobalSettings without the Globals prefix.
            _Registry.SaveSettingDB("SignatureDeviceIsCom", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
	End Property
End Class
