' Exposes a group of UserOptions settings as properties, each bound to one named setting that
' _Registry reads and writes in GlobalSettings.Database. When a control name is passed, every
' getter first records it against the setting key in ControlHash. It then asks _Registry for the
' value with a default, and Visual Basic converts the result to the property's Integer, Boolean or
' String type. Every setter turns the value into text and saves it with the site, station and user
' IDs taken from GlobalSettings. No property reads or writes another property's key, so
' ControlHash and the stored settings are the only shared state.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Logging
Imports System.Web
Imports System.Net.Mail
Imports log4net
Imports System.Xml.XPath
Imports Lockdown
Imports System.Security.Cryptography
Imports Newtonsoft
Imports Newtonsoft.Json.Linq
Imports <xmlns:ns="http://www.bop.gov/phonetopup/fileformats.xsd">

Partial Public Class UserOptions

	''' <summary>
	''' The optional ControlName lets a settings form bind one of its controls to this key. Reading
	''' the property with the control's name returns the value and also records the pairing in
	''' ControlHash, while a read with no argument only returns the value. The setter ignores
	''' ControlName, so assigning through Property("name") = value registers nothing.
	''' </summary>
	Property ComAppPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
		Get
			' Registration runs before the database read, so a duplicate control name throws
			' before anything is fetched. Passing Nothing instead of leaving the argument out
			' fails here at Length, because only the omitted argument becomes "".
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ComAppPhoneProviderID")
			' Defaults are given as text, the same form the setter stores. Each provider ID has
			' its own default value.
			Return _Registry.GetSettingDB("ComAppPhoneProviderID", "20", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
            ' The value is stored as text, for example 20 becomes "20". The site, station and user
            ' IDs are read from GlobalSettings on every save, so those objects must be set first
            ' or the save fails with a null reference.
            _Registry.SaveSettingDB("ComAppPhoneProviderID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
	End Property
	''' <summary>
	''' With nothing saved this returns 21. The text default is converted to the Integer result on
	''' return, just as a saved "21" would be.
	''' </summary>
	Property HomeWAVPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "HomeWAVPhoneProviderID")
			' The getter registers the control before it reads, so the ControlHash entry is added
			' even if the read that follows throws.
			Return _Registry.GetSettingDB("HomeWAVPhoneProviderID", "21", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
            ' Assigning 21 writes "21", the same text as the fallback. Once that is saved, a
            ' reader cannot tell from this property whether the option was ever set.
            _Registry.SaveSettingDB("HomeWAVPhoneProviderID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
	End Property
	''' <summary>
	''' This default differs from the other provider IDs, which each have a distinct non-zero value.
	''' </summary>
	Property OverridePhoneProviderID(Optional ByVal ControlName As String = "") As Integer
		Get
			' A read before any save returns 0. The other provider defaults run from 20 to 24, so
			' this fallback never matches any of theirs.
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OverridePhoneProviderID")
			Return _Registry.GetSettingDB("OverridePhoneProviderID", "0", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("OverridePhoneProviderID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
	End Property
	Property CSGPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CSGPhoneProviderID")
			' With nothing saved this returns 22. The key text is repeated in the registration,
			' the read and the save, so renaming it means changing all three; otherwise the
			' control, the stored value and the fallback end up on different keys.
			Return _Registry.GetSettingDB("CSGPhoneProviderID", "22", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("CSGPhoneProviderID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
	End Property
	Property SyvedexPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SyvedexPhoneProviderID")
			' Falls back to 23, the next in the run of provider defaults that goes from 20 for
			' ComAppPhoneProviderID up to 24 for EdovoPhoneProviderID.
			Return _Registry.GetSettingDB("SyvedexPhoneProviderID", "23", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("SyvedexPhoneProviderID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' Controlname and value are spelled in lower case here, but Visual Basic names are
	''' case-insensitive, so callers pass the argument, even by name, exactly as for the other
	''' properties.
	''' </summary>
	Property EdovoPhoneProviderID(Optional ByVal Controlname As String = "") As Integer
		Get
			If Controlname.Length > 0 Then ControlHash.Add(Controlname, "EdovoPhoneProviderID")
			' The default here is the number 24 rather than the text "24" used by the other
			' provider IDs.
			Return _Registry.GetSettingDB("EdovoPhoneProviderID", 24, Database:=GlobalSettings.Database)
		End Get
		Set(ByVal value As Integer)
			' The saved form is the text "24", while the getter's fallback is the number 24. Both
			' become 24 once converted to the Integer result.
			_Registry.SaveSettingDB("EdovoPhoneProviderID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' The fee and fund options below are whole Integers, and every setter stores them through
	''' ToString in the same way.
	''' </summary>
	Property KioskPhoneDepositFee(Optional ByVal ControlName As String = "") As Integer
		Get
			' Assigning 0 saves "0", which reads back the same as a fee that was never saved, so
			' this property alone cannot tell the two apart.
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KioskPhoneDepositFee")
			Return _Registry.GetSettingDB("KioskPhoneDepositFee", "0", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("KioskPhoneDepositFee", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' Kept under its own key, separate from KioskPhoneDepositFee. Saving one leaves the other
	''' unchanged, and each falls back to 0 on its own.
	''' </summary>
	Property KioskPhoneDepositProviderFee(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KioskPhoneDepositProviderFee")
			Return _Registry.GetSettingDB("KioskPhoneDepositProviderFee", "0", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("KioskPhoneDepositProviderFee", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' Like the fees, each fund key below is an Integer that falls back to 0, so reading 0 here
	''' looks the same whether nothing was chosen or 0 was saved.
	''' </summary>
	Property KioskPhoneDepositFund(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KioskPhoneDepositFund")
			Return _Registry.GetSettingDB("KioskPhoneDepositFund", "0", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("KioskPhoneDepositFund", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' Saved under its own key with the same site, station and user save as the fee keys. Assigning
	''' 12 stores "12", which reads back as 12.
	''' </summary>
	Property KioskPhoneDepositFeeFund(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KioskPhoneDepositFeeFund")
			Return _Registry.GetSettingDB("KioskPhoneDepositFeeFund", "0", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			' Assigning a fund saves it at once with the current site, station and user IDs.
			' Nothing is batched, so each assignment is a separate save.
			_Registry.SaveSettingDB("KioskPhoneDepositFeeFund", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' Each fund key is read and saved on its own. Nothing in these accessors links a fund key to
	''' KioskPhoneDepositFee, KioskPhoneDepositProviderFee or another fund key.
	''' </summary>
	Property KioskPhoneDepositProviderFeeFund(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KioskPhoneDepositProviderFeeFund")
			Return _Registry.GetSettingDB("KioskPhoneDepositProviderFeeFund", "0", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("KioskPhoneDepositProviderFeeFund", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property

	''' <summary>
	''' Falls back to True when nothing is saved. The text is converted to the Boolean result on
	''' return, as a saved "True" or "False" would be.
	''' </summary>
	Property ReopenPromptEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReopenPromptEnabled")
			' Boolean.ToString writes "True" or "False", the same spelling as these text defaults,
			' so saved and default values share one format.
			Return _Registry.GetSettingDB("ReopenPromptEnabled", "True", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("ReopenPromptEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' Also falls back to "True", as do ReopenPromptEnabled, WorkReleasePayDebtDefault and
	''' UploadBankingFee1, while the other Boolean options here fall back to False.
	''' </summary>
	Property EnableEntityHistory(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableEntityHistory")
			Return _Registry.GetSettingDB("EnableEntityHistory", "True", Database:=GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("EnableEntityHistory", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property

	''' <summary>
	''' This and NoFeeATMFundID2 are independent keys, and each defaults to "0" on its own.
	''' </summary>
	Property NoFeeATMFundID(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NoFeeATMFundID")
			' From here on, the database is passed by position rather than as Database:=. The setters
			' still name it.
			Return _Registry.GetSettingDB("NoFeeATMFundID", "0", GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("NoFeeATMFundID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property

	''' <summary>
	''' Has the same 0 fallback as NoFeeATMFundID and the same positional database argument on read;
	''' only the key differs.
	''' </summary>
	Property NoFeeATMFundID2(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NoFeeATMFundID2")
			Return _Registry.GetSettingDB("NoFeeATMFundID2", "0", GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("NoFeeATMFundID2", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property

	''' <summary>
	''' Because the property is an Integer, a reference with letters or leading zeros cannot be
	''' kept. Assigning 7 saves "7", which reads back as 7, never "007".
	''' </summary>
	Property SiteInvoiceReference(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SiteInvoiceReference")
			Return _Registry.GetSettingDB("SiteInvoiceReference", "0", GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("SiteInvoiceReference", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
	''' <summary>
	''' Separate from SiteInvoiceReference, with the same 0 fallback. Saving one does not change the
	''' other.
	''' </summary>
	Property Commissary1InvoiceReference(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Commissary1InvoiceReference")
			Return _Registry.GetSettingDB("Commissary1InvoiceReference", "0", GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("Commissary1InvoiceReference", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property

	''' <summary>
	''' Unlike the three work release switches below, this read passes nothing after the database.
	''' </summary>
	Property WorkReleaseFeeFundID(Optional ByVal ControlName As String = "") As Integer
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WorkReleaseFeeFundID")
			Return _Registry.GetSettingDB("WorkReleaseFeeFundID", "0", GlobalSettings.Database)
		End Get
		Set(ByVal Value As Integer)
			_Registry.SaveSettingDB("WorkReleaseFeeFundID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property

	Property WorkReleasePayDebtDefault(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WorkReleasePayDebtDefault")
			' The three work release options pass False after the database on read and
			' the site-wide, all-users flags on save, while the other options leave both at their defaults.
			' If one side changes, change the other as well, so that a value is read back from the
			' same place it was saved.
			Return _Registry.GetSettingDB("WorkReleasePayDebtDefault", "True", GlobalSettings.Database, False)
		End Get
		Set(ByVal Value As Boolean)
            ' This matches the False passed in the getter above.
            _Registry.SaveSettingDB("WorkReleasePayDebtDefault", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
	End Property

	''' <summary>
	''' Falls back to False, the opposite of WorkReleasePayDebtDefault, so with nothing saved this
	''' switch is off while that one is on.
	''' </summary>
	Property WorkReleaseDeductionsEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WorkReleaseDeductionsEnabled")
			' The trailing False matches the read in WorkReleasePayDebtDefault. The setter below
			' saves with the same arguments as all other setters here.
			Return _Registry.GetSettingDB("WorkReleaseDeductionsEnabled", "False", GlobalSettings.Database, False)
		End Get
		Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WorkReleaseDeductionsEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
	End Property

	''' <summary>
	''' Falls back to False and reads with the same trailing False as the other two work release
	''' switches.
	''' </summary>
	Property WorkReleaseSimplePaychecksEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WorkReleaseSimplePaychecksEnabled")
			Return _Registry.GetSettingDB("WorkReleaseSimplePaychecksEnabled", "False", GlobalSettings.Database, False)
		End Get
		Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WorkReleaseSimplePaychecksEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
	End Property

	Property UploadBankingFee1(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UploadBankingFee1")
			' The default is passed as the Boolean True here rather than as text like "True".
			Return _Registry.GetSettingDB("UploadBankingFee1", True, GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			' Assigning True saves the text "True", while the getter's fallback is the Boolean
			' True. Both give the same Boolean result.
			_Registry.SaveSettingDB("UploadBankingFee1", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property


	''' <summary>
	''' From here on the Boolean fallbacks are the literal False, while the setters still write
	''' "True" or "False" through Boolean.ToString.
	''' </summary>
	Property ATMDisplayAdmitKitDebt(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ATMDisplayAdmitKitDebt")
			' With nothing saved this reads False. Assigning True saves "True", and later reads
			' return True.
			Return _Registry.GetSettingDB("ATMDisplayAdmitKitDebt", False, GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("ATMDisplayAdmitKitDebt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property

	Property UploadCommissionFees(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UploadCommissionFees")
			' Falls back to False. This flag is independent of UploadBankingFee1, which falls back
			' to True.
			Return _Registry.GetSettingDB("UploadCommissionFees", False, GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("UploadCommissionFees", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
	Property DRABEVOFlatFilePurchaseExportEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
			If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOFlatFilePurchaseExportEnabled")
			' Off by default: a site must save True before this reads True.
			Return _Registry.GetSettingDB("DRABEVOFlatFilePurchaseExportEnabled", False, GlobalSettings.Database)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("DRABEVOFlatFilePurchaseExportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
	End Property
    Property CalrevelMediaSalesPurchaseExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalrevelMediaSalesPurchaseExportEnabled")
            ' Off by default like DRABEVOFlatFilePurchaseExportEnabled. The two are separate keys,
            ' so enabling one leaves the other off.
            Return _Registry.GetSettingDB("CalrevelMediaSalesPurchaseExportEnabled", False, GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CalrevelMediaSalesPurchaseExportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
    End Property


    ''' <summary>
    ''' String options default to "", so an empty result means nothing has been set.
    ''' </summary>
    Property QuanerenErrorEmail(Optional ByVal ControlName As String = "") As String
        Get
            ' Returns "" until a value is saved. The text comes back exactly as stored, and
            ' nothing here checks that it forms a mail address.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "QuanerenErrorEmail")
            Return _Registry.GetSettingDB("QuanerenErrorEmail", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            ' Value.ToString is called on the incoming string, so assigning Nothing throws. Assign
            ' "" to clear the option. The same applies to every String option below.
            _Registry.SaveSettingDB("QuanerenErrorEmail", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' A String option, so any text is kept exactly as assigned, unlike the invoice references
    ''' above, which hold only whole numbers.
    ''' </summary>
    Property Commissary1CustomerCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Commissary1CustomerCode")
            Return _Registry.GetSettingDB("Commissary1CustomerCode", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("Commissary1CustomerCode", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Each of the four filter options holds free text under its own key and falls back to "". The
    ''' accessors neither parse nor validate it.
    ''' </summary>
    Property QuanerenTicketFilter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "QuanerenTicketFilter")
            ' Returns "" when nothing is saved. The stored text is returned unchanged, and no
            ' filter syntax is enforced here.
            Return _Registry.GetSettingDB("QuanerenTicketFilter", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("QuanerenTicketFilter", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
    End Property

    Property QuanerenTVFilter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "QuanerenTVFilter")
            ' Kept under its own key, so saving the TV filter does not change the ticket,
            ' merchandise or cable filters.
            Return _Registry.GetSettingDB("QuanerenTVFilter", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("QuanerenTVFilter", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
    End Property

    Property QuanerenGenMerchFilter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "QuanerenGenMerchFilter")
            Return _Registry.GetSettingDB("QuanerenGenMerchFilter", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("QuanerenGenMerchFilter", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
    End Property

    Property QuanerenCableFilter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "QuanerenCableFilter")
            ' Assigning a new value replaces the whole filter text; nothing here appends to or
            ' merges with the stored value.
            Return _Registry.GetSettingDB("QuanerenCableFilter", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("QuanerenCableFilter", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
        End Set
    End Property

End Class
