' Exposes a set of saved options on the partial UserOptions class as properties, each backed by
' one named setting in the database registry through _Registry. Every getter can first record a
' caller-supplied control name against the setting's key in ControlHash, then reads the stored
' value with its own default. Every setter writes back under the same key in one of three forms:
' with the current site, station and user IDs from GlobalSettings, at Site priority, or at Station
' priority. Reads never pass a scope. No value is held in this class, so each get and set calls
' _Registry again.
Option Strict Off
Option Explicit On

Imports clUtility.clStringUtilities
Imports clUtility.clSerialization
Imports clUtility.clIniFile
Imports clUtility.clLogUtilities
Imports clUtility.clCOMObjectUtilities
Imports clDatabase.Registry
Imports System.Security.AccessControl
Imports clUtility.clResultCode

Partial Public Class UserOptions

   ''' <summary>
   ''' ControlName is optional, so callers read this as XJailFeeFundID() or
   ''' XJailFeeFundID("someControl"), and only the second form touches ControlHash. Assigning the
   ''' property ignores ControlName, because only the getter uses it.
   ''' </summary>
   Public Property XJailFeeFundID(Optional ControlName As String = "") As Long
      Get
         ' ControlName defaults to an empty string, so plain reads leave the map alone. Passing
         ' Nothing explicitly throws on .Length.
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailFeeFundID")
         ' The read passes only the key, a default and the database, never a site, station or
         ' user, so GetSettingDB decides which saved entry answers. An unset fund reads as 0, the
         ' same as a fund saved as 0.
         Return _Registry.GetSettingDB("XJailFeeFundID", 0, GlobalSettings.Database)
      End Get
      Set(ByVal Value As Long)
         ' This setter form dereferences GlobalSettings.Site, Station and CurrentUser. All three
         ' must be set or the save throws NullReferenceException. The Priority forms further down
         ' need only the database.
         _Registry.SaveSettingDB("XJailFeeFundID", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property XJailDelayedReopen(Optional ControlName As String = "") As Boolean
      Get
         ' The text handed to ControlHash is the same as the setting key used in the read below,
         ' as in every property of this file, so a control name maps directly to the key it edits.
         ' Renaming an option means changing both strings together.
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailDelayedReopen")
         ' The text defaults "False" and "True" reach a Boolean property through conversion under
         ' Option Strict Off. Keep defaults and stored values in a form CBool accepts, or the read
         ' throws.
         Return _Registry.GetSettingDB("XJailDelayedReopen", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         ' The Boolean is passed as it is here, while the Site-priority setters further down pass
         ' Value.ToString. For this form, how the value is stored is left to SaveSettingDB.
         _Registry.SaveSettingDB("XJailDelayedReopen", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property XJailHygieneKitFund(Optional ControlName As String = "") As Long
      Get
         ' The control is recorded before the setting is read, so a read that fails still leaves
         ' its ControlHash entry behind.
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailHygieneKitFund")
         Return _Registry.GetSettingDB("XJailHygieneKitFund", 0, GlobalSettings.Database)
      End Get
      Set(ByVal Value As Long)
         ' Each setter makes one independent save. Setting both the hygiene kit fund and the
         ' amount takes two separate calls, and nothing in this class makes them succeed or fail
         ' together.
         _Registry.SaveSettingDB("XJailHygieneKitFund", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property XJailHygieneKitAmount(Optional ControlName As String = "") As Long
      Get
         ' Every read that passes a control name calls ControlHash.Add again, so code that polls a
         ' property with a name repeats the registration on each poll.
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailHygieneKitAmount")
         Return _Registry.GetSettingDB("XJailHygieneKitAmount", 0, GlobalSettings.Database)
      End Get
      Set(ByVal Value As Long)
         ' Like the fund, the amount is a Long saved without text conversion, and an unset amount
         ' reads as 0.
         _Registry.SaveSettingDB("XJailHygieneKitAmount", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property XJailImportPIN(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailImportPIN")
         ' The default here is numeric 0, not "False". It still reads as False when nothing is
         ' stored.
         Return _Registry.GetSettingDB("XJailImportPIN", 0, GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         ' After the first save, the stored Boolean replaces the numeric 0 default. The difference
         ' from the "False" defaults elsewhere matters only while nothing is stored.
         _Registry.SaveSettingDB("XJailImportPIN", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property XJailUsePhonePasswordField(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailUsePhonePasswordField")
         ' An unset key and a saved False read the same, so this property cannot show whether the
         ' option was ever set.
         Return _Registry.GetSettingDB("XJailUsePhonePasswordField", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("XJailUsePhonePasswordField", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   ''' <summary>
   ''' XJailAutoBillOnBookinDate and AutoBillOnBookin below are separate keys with separate True
   ''' defaults, and saving one never changes the other.
   ''' </summary>
   Public Property XJailAutoBillOnBookinDate(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailAutoBillOnBookinDate")
         ' Unlike most flags here, this one defaults to True, so it is on until False is saved.
         Return _Registry.GetSettingDB("XJailAutoBillOnBookinDate", "True", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("XJailAutoBillOnBookinDate", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property AutoBillOnBookin(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoBillOnBookin")
         ' Defaults to True as well, so it is on until False is saved.
         Return _Registry.GetSettingDB("AutoBillOnBookin", "True", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         ' This key has no XJail prefix, yet it is saved the same way as the XJail options, with
         ' the current site, station and user IDs.
         _Registry.SaveSettingDB("AutoBillOnBookin", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property PickRightExportEnabled(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PickRightExportEnabled")
         Return _Registry.GetSettingDB("PickRightExportEnabled", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("PickRightExportEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property OSSIWithBillingFund(Optional ControlName As String = "") As Long
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OSSIWithBillingFund")
         ' The billing fund uses a numeric 0 default like the XJail fund settings. A caller
         ' reading 0 cannot tell an unset fund from one saved as 0.
         Return _Registry.GetSettingDB("OSSIWithBillingFund", 0, GlobalSettings.Database)
      End Get
      Set(ByVal Value As Long)
         _Registry.SaveSettingDB("OSSIWithBillingFund", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property ICSAgencyID(Optional ControlName As String = "") As String
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ICSAgencyID")
         ' The default is an empty string, so an unset agency ID and one saved as "" read the
         ' same.
         Return _Registry.GetSettingDB("ICSAgencyID", "", GlobalSettings.Database)
      End Get
      Set(ByVal Value As String)
         ' Value.ToString throws on Nothing. Clear this and the other text options with an empty
         ' string, not Nothing.
         _Registry.SaveSettingDB("ICSAgencyID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property ICSExternalSiteID(Optional ControlName As String = "") As String
      Get
         ' ICSAgencyID and ICSExternalSiteID are stored under separate keys and read
         ' independently, and neither getter looks at the other.
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ICSExternalSiteID")
         Return _Registry.GetSettingDB("ICSExternalSiteID", "", GlobalSettings.Database)
      End Get
      Set(ByVal Value As String)
         _Registry.SaveSettingDB("ICSExternalSiteID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property PrintBondReceiptsWithCheck(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintBondReceiptsWithCheck")
         Return _Registry.GetSettingDB("PrintBondReceiptsWithCheck", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         ' Saved at Site priority rather than with the current site, station and user IDs. The
         ' getter passes no scope, so switching setter forms changes where the value is written,
         ' not how it is read.
         _Registry.SaveSettingDB("PrintBondReceiptsWithCheck", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property PrintBondPaymentReportsWithBondCheck(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintBondPaymentReportsWithBondCheck")
         Return _Registry.GetSettingDB("PrintBondPaymentReportsWithBondCheck", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         ' Boolean.ToString writes "True" or "False", the same spellings as the "False" default,
         ' so stored and unset values go through one conversion on read.
         _Registry.SaveSettingDB("PrintBondPaymentReportsWithBondCheck", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   'Suggestion 324
   Public Property XMLBondExportFolder(Optional ControlName As String = "") As String
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XMLBondExportFolder")
         ' An unset folder reads as an empty string rather than a path, and nothing here supplies
         ' a fallback folder.
         Return _Registry.GetSettingDB("XMLBondExportFolder", "", GlobalSettings.Database)
      End Get
      Set(ByVal Value As String)
         ' The path is saved exactly as given. This setter neither checks that the folder exists
         ' nor adds a trailing separator.
         _Registry.SaveSettingDB("XMLBondExportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property WebBondWarningEmail(Optional ControlName As String = "") As String
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WebBondWarningEmail")
         ' Unlike the other text options, an unset value reads as a non-empty address. A stored
         ' empty string is therefore not the same as never having saved one.
         Return _Registry.GetSettingDB("WebBondWarningEmail", "support@helpdesk.example", GlobalSettings.Database)
      End Get
      Set(ByVal Value As String)
         _Registry.SaveSettingDB("WebBondWarningEmail", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property AssignRestrictionRemoveByDate(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AssignRestrictionRemoveByDate")
         Return _Registry.GetSettingDB("AssignRestrictionRemoveByDate", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("AssignRestrictionRemoveByDate", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property DSIReleaseOnNoHousing(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIReleaseOnNoHousing")
         ' DSIReleaseOnNoHousing and DSIRemoveDashes both default to "False", so each stays off
         ' until True is saved for it.
         Return _Registry.GetSettingDB("DSIReleaseOnNoHousing", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("DSIReleaseOnNoHousing", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property DSIRemoveDashes(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIRemoveDashes")
         Return _Registry.GetSettingDB("DSIRemoveDashes", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("DSIRemoveDashes", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property OSSINoImportForLocation(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OSSINoImportForLocation")
         ' OSSINoImportForLocation and OSSIJuvenileLocation are separate keys. Turning this flag
         ' on does not clear or require the location text below.
         Return _Registry.GetSettingDB("OSSINoImportForLocation", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("OSSINoImportForLocation", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property OSSIJuvenileLocation(Optional ControlName As String = "") As String
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OSSIJuvenileLocation")
         ' An unset juvenile location reads as "", the same as one cleared by saving an empty
         ' string.
         Return _Registry.GetSettingDB("OSSIJuvenileLocation", "", GlobalSettings.Database)
      End Get
      Set(ByVal Value As String)
         ' A text option saved at Site priority. It still throws on Nothing, like the other text
         ' setters.
         _Registry.SaveSettingDB("OSSIJuvenileLocation", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property PostingRestrictionOverride(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PostingRestrictionOverride")
         ' PostingRestrictionOverride and PreorderRestrictionOverride are distinct keys. Turning
         ' one on leaves the other at its own stored value, or at False if never saved.
         Return _Registry.GetSettingDB("PostingRestrictionOverride", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("PostingRestrictionOverride", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   'UpdateCC
   Public Property CCFeeIncluded(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CCFeeIncluded")
         Return _Registry.GetSettingDB("CCFeeIncluded", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         ' The only option here saved at Station priority, so it is kept per station rather than
         ' per site.
         _Registry.SaveSettingDB("CCFeeIncluded", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database)
      End Set
   End Property
   Public Property PrintForfeitureReport(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintForfeitureReport")
         ' PrintForfeitureReport and AccountForfeitureReportVisible are saved and read separately,
         ' and nothing here makes one depend on the other.
         Return _Registry.GetSettingDB("PrintForfeitureReport", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("PrintForfeitureReport", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property AccountForfeitureReportVisible(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AccountForfeitureReportVisible")
         Return _Registry.GetSettingDB("AccountForfeitureReportVisible", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("AccountForfeitureReportVisible", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property PreorderRestrictionOverride(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PreorderRestrictionOverride")
         Return _Registry.GetSettingDB("PreorderRestrictionOverride", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("PreorderRestrictionOverride", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property PRITANIXFederalInmateAgencies(Optional ControlName As String = "") As String
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PRITANIXFederalInmateAgencies")
         ' An unset value reads as an empty string, so callers get "" when no agencies have been
         ' saved.
         Return _Registry.GetSettingDB("PRITANIXFederalInmateAgencies", "", GlobalSettings.Database)
      End Get
      Set(ByVal Value As String)
         ' Saved with the site, station and user IDs, unlike the Site-priority text option above.
         _Registry.SaveSettingDB("PRITANIXFederalInmateAgencies", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property ATMFlagRestrictionID(Optional ControlName As String = "") As Integer
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ATMFlagRestrictionID")
         ' The default is the text "0", and it reaches the Integer property through conversion. A
         ' stored value that is not a whole number makes this read throw.
         Return _Registry.GetSettingDB("ATMFlagRestrictionID", "0", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Integer)
         ' The Integer is saved as text with the full IDs, while the Long fund settings above pass
         ' the value itself.
         _Registry.SaveSettingDB("ATMFlagRestrictionID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   ''' <summary>
   ''' Like ATMFlagRestrictionID, an unset ID reads as 0, so zero and never saved look the same to
   ''' callers.
   ''' </summary>
   Public Property LossOfPhonePrivilegeRestrictionID(Optional ControlName As String = "") As Integer
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LossOfPhonePrivilegeRestrictionID")
         Return _Registry.GetSettingDB("LossOfPhonePrivilegeRestrictionID", "0", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Integer)
         ' Saving 0 writes the text "0", identical to the getter's default, so the option then
         ' reads exactly as it does when unset.
         _Registry.SaveSettingDB("LossOfPhonePrivilegeRestrictionID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property CallingRestrictionID(Optional ControlName As String = "") As Integer
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CallingRestrictionID")
         Return _Registry.GetSettingDB("CallingRestrictionID", "0", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Integer)
         ' Value.ToString on an Integer gives plain digits. For example, 42 is stored as "42" and
         ' converts back to 42 on the next read.
         _Registry.SaveSettingDB("CallingRestrictionID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID,,, GlobalSettings.Database)
      End Set
   End Property
   Public Property EnableManualRestrictionPosting(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableManualRestrictionPosting")
         Return _Registry.GetSettingDB("EnableManualRestrictionPosting", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         ' EnableManualRestrictionPosting, EnableTransactionTagging and
         ' EnableRestrictionCommentColumn each default to "False" and are saved at Site priority,
         ' like the flags above them.
         _Registry.SaveSettingDB("EnableManualRestrictionPosting", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property EnableTransactionTagging(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableTransactionTagging")
         Return _Registry.GetSettingDB("EnableTransactionTagging", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("EnableTransactionTagging", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property EnableRestrictionCommentColumn(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableRestrictionCommentColumn")
         Return _Registry.GetSettingDB("EnableRestrictionCommentColumn", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         _Registry.SaveSettingDB("EnableRestrictionCommentColumn", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
   Public Property PGPEncryptPositivePay(Optional ControlName As String = "") As Boolean
      Get
         If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PGPEncryptPositivePay")
         ' Defaults to "False", so this option stays off until True is saved.
         Return _Registry.GetSettingDB("PGPEncryptPositivePay", "False", GlobalSettings.Database)
      End Get
      Set(ByVal Value As Boolean)
         ' From PrintBondReceiptsWithCheck onward, every Boolean is saved at Site priority except
         ' CCFeeIncluded, which uses Station priority. The text and restriction ID options in that
         ' stretch mostly keep the full-ID form.
         _Registry.SaveSettingDB("PGPEncryptPositivePay", Value.ToString, clDatabase.Registry.Priority.Site, GlobalSettings.Database)
      End Set
   End Property
End Class
