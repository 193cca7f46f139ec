' Maps a set of named options onto keys read and written through _Registry, with one typed
' property per option and a fallback value returned when nothing is stored. Each getter that takes
' a ControlName first records that control against the stored key in ControlHash, so a form that
' reads a property with its control's name links that control to the key; that key is not always
' the property name. Values read back are converted to the property's type on return, and most
' setters pass the value as text. Setters outside the last region save against the current site,
' station and user from GlobalSettings, while that region's setters pass Registry.Priority.Global
' in their place.
Imports clDatabase
Partial Public Class UserOptions

#Region "Declarations"

#End Region


    ''' <summary>
    ''' Reads here pass the extra arguments True, False and saves pass True, "", the pair shared by
    ''' most options in this file; the two lockdown version options further down use a different
    ''' flag.
    ''' </summary>
    Public Property ZuercherWSUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ZuercherWSUser")
            ' An empty string comes back when nothing is stored under this key.
            Return _Registry.GetSettingDB("ZuercherWSUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Value.ToString is called on the string itself, so setting Nothing throws here;
            ' storing an empty string is the way to blank this option.
            _Registry.SaveSettingDB("ZuercherWSUser", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property ZuercherWSPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ZuercherWSPassword")
            Return _Registry.GetSettingDB("ZuercherWSPassword", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ZuercherWSPassword", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The facility code follows the same string pattern as the user name above: empty when unset,
    ''' and saved through Value.ToString.
    ''' </summary>
    Public Property BratevioDirectInterfaceFacilityCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BratevioDirectInterfaceFacilityCode")
            Return _Registry.GetSettingDB("BratevioDirectInterfaceFacilityCode", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("BratevioDirectInterfaceFacilityCode", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property BratevioDirectInterfacePassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BratevioDirectInterfacePassword")
            ' The stored text is cipher text. The getter decrypts it and the setter encrypts it,
            ' both with the same key string, so changing that string in only one of the two calls
            ' leaves stored values unreadable by the other.
            Dim tmpPass As String = _Registry.GetSettingDB("BratevioDirectInterfacePassword", "", GlobalSettings.Database, True, False)
            ' Blank or whitespace-only stored text skips Decrypt and returns an empty string, so
            ' an unset option reads as "" without calling Decrypt.
            If tmpPass.Trim.Length > 0 Then
                Return Encryption.Decrypt(tmpPass, "ENCRYPTION_KEY_PLACEHOLDER")
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            ' Every value goes through Encrypt before SaveSettingDB; there is no blank check here
            ' like the one in the getter.
            Dim strEnc As String = Encryption.Encrypt(Value, "ENCRYPTION_KEY_PLACEHOLDER")
            _Registry.SaveSettingDB("BratevioDirectInterfacePassword", strEnc, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The restriction IDs default to "0" when unset, and the text read back is converted to
    ''' Integer, so a stored value that is not a whole number throws on read.
    ''' </summary>
    Public Property SelvinixNoCommissaryRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixNoCommissaryRestrictionID")
            Return _Registry.GetSettingDB("SelvinixNoCommissaryRestrictionID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("SelvinixNoCommissaryRestrictionID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property SelvinixDiabeticRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixDiabeticRestrictionID")
            Return _Registry.GetSettingDB("SelvinixDiabeticRestrictionID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("SelvinixDiabeticRestrictionID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The key comes from the field _SelvinixNoPhoneRestrictionID rather than a literal. The same
    ''' field is used for the ControlHash entry, the read and the save, so all three stay on one key
    ''' only while each keeps using that field.
    ''' </summary>
    Public Property SelvinixNoPhoneRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _SelvinixNoPhoneRestrictionID)
            Return _Registry.GetSettingDB(_SelvinixNoPhoneRestrictionID, "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB(_SelvinixNoPhoneRestrictionID, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Built the same way as SelvinixNoPhoneRestrictionID, with its key held in
    ''' _SelvinixNoVisitationRestrictionID.
    ''' </summary>
    Public Property SelvinixNoVisitationRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _SelvinixNoVisitationRestrictionID)
            Return _Registry.GetSettingDB(_SelvinixNoVisitationRestrictionID, "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB(_SelvinixNoVisitationRestrictionID, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property GardeNixMedicalFundRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            ' The stored key drops the ID suffix of the property name, and ControlHash records
            ' that stored key, so a lookup by control name gives "GardeNixMedicalFundRestriction".
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GardeNixMedicalFundRestriction")
            Return _Registry.GetSettingDB("GardeNixMedicalFundRestriction", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("GardeNixMedicalFundRestriction", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property GardeNixBookingFeeFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            ' As with the medical fund restriction, the key is "GardeNixBookingFeeFund" without
            ' the ID suffix; renaming the property does not change what is read or saved.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GardeNixBookingFeeFund")
            Return _Registry.GetSettingDB("GardeNixBookingFeeFund", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("GardeNixBookingFeeFund", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property GardeNixBookingFeeAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GardeNixBookingFeeAmount")
            ' With nothing stored this amount reads as 1000. The per diem amount below defaults to
            ' 5000 and the jail tracker amount to 0.
            Return _Registry.GetSettingDB("GardeNixBookingFeeAmount", "1000", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' The three fee amount setters pass the Integer itself, not Value.ToString as the fund
            ' ID setters do.
            _Registry.SaveSettingDB("GardeNixBookingFeeAmount", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property JailTrackerFeeAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerFeeAmount")
            Return _Registry.GetSettingDB("JailTrackerFeeAmount", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("JailTrackerFeeAmount", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' The per diem fund ID follows the booking fee fund ID: "0" when unset, saved as text. Here,
    ''' though, the key keeps the ID suffix.
    ''' </summary>
    Public Property GardeNixPerDiemFeeFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GardeNixPerDiemFeeFundID")
            Return _Registry.GetSettingDB("GardeNixPerDiemFeeFundID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("GardeNixPerDiemFeeFundID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property GardeNixPerDiemFeeAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GardeNixPerDiemFeeAmount")
            Return _Registry.GetSettingDB("GardeNixPerDiemFeeAmount", "5000", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("GardeNixPerDiemFeeAmount", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The Boolean options in this file default to "False", converted to Boolean on return, and
    ''' save the text from Value.ToString, so the stored row holds "True" or "False".
    ''' </summary>
    Public Property BondPaymentReportPerPage(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondPaymentReportPerPage")
            Return _Registry.GetSettingDB("BondPaymentReportPerPage", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("BondPaymentReportPerPage", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ScheduledOrderPosting(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScheduledOrderPosting")
            Return _Registry.GetSettingDB("ScheduledOrderPosting", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScheduledOrderPosting", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SkipRestrictionCheckOnScan(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SkipRestrictionCheckOnScan")
            ' Unlike every other Boolean option in this file, the default is "True", so reading an
            ' unset option returns True.
            Return _Registry.GetSettingDB("SkipRestrictionCheckOnScan", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SkipRestrictionCheckOnScan", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property EnableOldATMUnload(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableOldATMUnload")
            Return _Registry.GetSettingDB("EnableOldATMUnload", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableOldATMUnload", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property ExportMonthlyFeeReports(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ExportMonthlyFeeReports")
            Return _Registry.GetSettingDB("ExportMonthlyFeeReports", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ExportMonthlyFeeReports", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Read-only and without a ControlName, so it is never added to ControlHash and has no setter.
    ''' </summary>
    Public ReadOnly Property Version5UpgradeDate() As Date
        Get
            ' The text default is converted to Date on return; stored text that does not convert
            ' to a date throws here.
            Return _Registry.GetSettingDB("Version5UpgradeDate", "1/1/1900", GlobalSettings.Database, True, False)
        End Get
    End Property


    ''' <summary>
    ''' This option and LastLockdownVersionNumber pass False where the other options pass True, both
    ''' as the fourth argument of GetSettingDB and as the next to last argument of SaveSettingDB;
    ''' copying a neighbouring call would change that flag.
    ''' </summary>
    Public Property UploadLockdownVersionNumber(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UploadLockdownVersionNumber")
            Return _Registry.GetSettingDB("UploadLockdownVersionNumber", "False", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UploadLockdownVersionNumber", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' The version is stored as text and rebuilt with New Version on every read.
    ''' </summary>
    Public Property LastLockdownVersionNumber(Optional ByVal ControlName As String = "") As Version
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastLockdownVersionNumber")
            ' With nothing stored, the default text comes from New Version(1, 0, 0, 0), which
            ' gives 1.0.0.0. Stored text that Version cannot parse throws here. Parts that were
            ' never stored stay unset: saving 2.3.1 stores "2.3.1", which reads back with Build 1
            ' and Revision -1.
            Return New Version(_Registry.GetSettingDB("LastLockdownVersionNumber", New Version(1, 0, 0, 0).ToString, GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Version)
            ' Value.ToString writes only the parts the Version was built with, so the text
            ' round-trips through the getter; setting Nothing throws here.
            _Registry.SaveSettingDB("LastLockdownVersionNumber", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' The options from here to the end of the file read with the same True, False pair as most
    ''' options above. Only their saves differ: those in the region below pass
    ''' Registry.Priority.Global.
    ''' </summary>
    Public Property SunGardOSSIVerifyChangesBeforeUpdate(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SunGardOSSIVerifyChangesBeforeUpdate")
            Return _Registry.GetSettingDB("SunGardOSSIVerifyChangesBeforeUpdate", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SunGardOSSIVerifyChangesBeforeUpdate", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property SunGardOSSIUseSSNForID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SunGardOSSIUseSSNForID")
            Return _Registry.GetSettingDB("SunGardOSSIUseSSNForID", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SunGardOSSIUseSSNForID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SunGardOSSITrimLeadingZeros(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SunGardOSSITrimLeadingZeros")
            Return _Registry.GetSettingDB("SunGardOSSITrimLeadingZeros", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SunGardOSSITrimLeadingZeros", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SunGardOSSIUseLocalID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SunGardOSSIUseLocalID")
            Return _Registry.GetSettingDB("SunGardOSSIUseLocalID", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SunGardOSSIUseLocalID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property SungardOSSIUseBookingID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SungardOSSIUseBookingID")
            Return _Registry.GetSettingDB("SungardOSSIUseBookingID", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SungardOSSIUseBookingID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

#Region " Daco Sungard DSI Interface "
    ''' <summary>
    ''' Setters in this region call the SaveSettingDB overload that takes Registry.Priority.Global
    ''' in place of the site, station and user IDs. The getters read the same way as most options
    ''' above, so only the save side differs.
    ''' </summary>
    Public Property DSIUseRBExcludeField(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIUseRBExcludeField")
            Return _Registry.GetSettingDB("DSIUseRBExcludeField", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DSIUseRBExcludeField", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DSIOMSUseRBExcludeField(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIOMSUseRBExcludeField")
            Return _Registry.GetSettingDB("DSIOMSUseRBExcludeField", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DSIOMSUseRBExcludeField", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DSIOMSPrependUserSpace(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIOMSPrependUserSpace")
            Return _Registry.GetSettingDB("DSIOMSPrependUserSpace", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DSIOMSPrependUserSpace", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DSIOMSUserSpace(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIOMSUserSpace")
            ' When nothing is stored, the user space reads as the text "EVOOMS". The setter passes
            ' Value with no ToString call, unlike the Boolean and Integer setters in this region.
            Return _Registry.GetSettingDB("DSIOMSUserSpace", "EVOOMS", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("DSIOMSUserSpace", Value, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DSIOMSIgnoreTempReleases(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIOMSIgnoreTempReleases")
            Return _Registry.GetSettingDB("DSIOMSIgnoreTempReleases", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DSIOMSIgnoreTempReleases", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DSIRBExcludeLevel(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIRBExcludeLevel")
            ' The exclude level defaults to 6 when unset. It is converted to Integer on return,
            ' and the setter stores it as text through Value.ToString.
            Return _Registry.GetSettingDB("DSIRBExcludeLevel", "6", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("DSIRBExcludeLevel", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

#End Region

End Class
