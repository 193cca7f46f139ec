' Holds database-backed settings for work-release debit cards, direct deposits, credit-card codes,
' orders, resident imports and several import and interface switches, exposed as properties of the
' partial UserOptions class. A getter reads one key through _Registry and lets Visual Basic
' convert the returned value to the property's type. When a getter is given a control name, it
' also records in ControlHash which stored key that control edits. A setter writes the key, tagged
' from Globals.GlobalSettings, so Site, Station, CurrentUser and Database must be set before any
' setter runs. GetCreditCardCodeForPosting is the only method with logic: it chooses between two
' of the string settings.
Imports libDebitCards
Imports clDatabase

Partial Public Class UserOptions

    ''' <summary>
    ''' Each property reads its key passing only the database, but saves it with the current site,
    ''' station and user IDs. The second argument to GetSettingDB is the fallback text, written in
    ''' the form the property's type expects: "0", "True", "False" or a date.
    ''' </summary>
    Public Property WorkReleaseDirectDepositCardPropertyGroupID(Optional ByVal ControlName As String = "") As Integer
        Get
            ' ControlName is tested by Length, so passing Nothing explicitly throws
            ' NullReferenceException. The optional default of "" skips registration.
            If ControlName.Length > 0 Then
                ' The ContainsKey guard lets the same control read this property repeatedly
                ' without a duplicate-key error.
                If Not ControlHash.ContainsKey(ControlName) Then ControlHash.Add(ControlName, "WorkReleaseDirectDepositCardPropertyGroupID")
            End If
            ' Visual Basic's implicit conversion turns the returned value into an Integer, so
            ' stored text "12" reads as 12. Text that is not a number throws InvalidCastException
            ' at this line.
            Return _Registry.GetSettingDB("WorkReleaseDirectDepositCardPropertyGroupID", "0", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal value As Integer)
            ' The Integer is passed as it is, while most setters from AutoExportOrders down pass
            ' Value.ToString. The two True flags and the omitted trailing arguments are the same
            ' in every setter here, so a change to SaveSettingDB's parameters touches all of them.
            _Registry.SaveSettingDB("WorkReleaseDirectDepositCardPropertyGroupID", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    ''' <summary>
    ''' The property name and the stored key differ: this reads and saves
    ''' "WorkReleaseDebitCardFundID". Renaming the property is harmless, but changing the key string
    ''' would stop it finding values already saved under the old key.
    ''' </summary>
    Public Property WorkReleaseDirectDepositDebitCardFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ' ControlHash stores the key "WorkReleaseDebitCardFundID", not the property name,
                ' so code that looks a control up in ControlHash gets the name the value is saved
                ' under.
                If Not ControlHash.ContainsKey(ControlName) Then ControlHash.Add(ControlName, "WorkReleaseDebitCardFundID")
            End If
            ' The fallback "0" makes an unsaved fund ID read as 0. A fund that was saved as 0
            ' therefore reads the same as one that was never saved.
            Return _Registry.GetSettingDB("WorkReleaseDebitCardFundID", "0", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("WorkReleaseDebitCardFundID", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    ''' <summary>
    ''' This Boolean reads False until True is saved. The stored text "True" or "False" converts
    ''' directly to the property type.
    ''' </summary>
    Public Property WorkReleaseDebitCardAutoTopOff(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' With the ContainsKey guard, the first registration wins. If control "c1" was
                ' already registered by AllowDebtCollectionOnDDTransfers, this Add is skipped and
                ' ControlHash keeps that earlier key, so one control maps to only one key.
                If Not ControlHash.ContainsKey(ControlName) Then ControlHash.Add(ControlName, "WorkReleaseDebitCardAutoTopOff")
            End If
            Return _Registry.GetSettingDB("WorkReleaseDebitCardAutoTopOff", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal value As Boolean)
            ' Like the three setters above, this one hands over the Boolean itself rather than its
            ' text.
            _Registry.SaveSettingDB("WorkReleaseDebitCardAutoTopOff", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property AllowDebtCollectionOnDDTransfers(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' This is the same first-registration rule as above: a control name already in
                ' ControlHash keeps whatever key it was first given.
                If Not ControlHash.ContainsKey(ControlName) Then ControlHash.Add(ControlName, "AllowDebtCollectionOnDDTransfers")
            End If
            ' Defaults to True, so this stays on until a site saves False.
            Return _Registry.GetSettingDB("AllowDebtCollectionOnDDTransfers", "True", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("AllowDebtCollectionOnDDTransfers", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    ''' <summary>
    ''' An unsaved key reads back as the date 1 January 1900. LastResidentImport and
    ''' LastWRDebitCardBill use the same fallback, so callers can compare against that date to tell
    ''' an unsaved value from a real one.
    ''' </summary>
    Public Property WorkReleaseDebitCardLastAutoTopOff(Optional ByVal ControlName As String = "") As Date
        Get
            ' Unlike the four properties above, this Add has no ContainsKey check. Hashtable.Add
            ' throws ArgumentException when the key is already present, so each control name may
            ' be passed only once per ControlHash. The same holds for every property below this
            ' one.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WorkReleaseDebitCardLastAutoTopOff")
            ' "1/1/1900" reads as 1 January 1900 whether the culture puts the day or the month
            ' first, so the fallback converts the same on every station.
            Return _Registry.GetSettingDB("WorkReleaseDebitCardLastAutoTopOff", "1/1/1900", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Date)
            ' Stored as the text from Date.ToString, which follows the current culture's date
            ' format.
            _Registry.SaveSettingDB("WorkReleaseDebitCardLastAutoTopOff", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property AutoExportOrders(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The value recorded here is the key string, which matches the property name for this
            ' setting.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoExportOrders")
            ' Defaults to True, so this stays on until a site saves False.
            Return _Registry.GetSettingDB("AutoExportOrders", "True", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean.ToString gives "True" or "False", the same spelling as the fallback text, so
            ' saved values and defaults go through the same conversion.
            _Registry.SaveSettingDB("AutoExportOrders", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property OrderAllowZeroOrders(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Stored under "AllowZeroOrders", not the property name.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowZeroOrders")
            ' This reads False until a True is saved under "AllowZeroOrders".
            Return _Registry.GetSettingDB("AllowZeroOrders", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("AllowZeroOrders", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property CreditCardEnable(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CreditCardEnable")
            ' This reads False until saved. Nothing here links it to CreditCardDemoMode or to the
            ' code settings below.
            Return _Registry.GetSettingDB("CreditCardEnable", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CreditCardEnable", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    ''' <summary>
    ''' This flag is independent of CreditCardEnable, since neither getter reads the other. Both
    ''' flags can be True, False or mixed in any combination.
    ''' </summary>
    Public Property CreditCardDemoMode(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CreditCardDemoMode")
            Return _Registry.GetSettingDB("CreditCardDemoMode", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CreditCardDemoMode", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property CreditCardSiteCode(Optional ByVal ControlName As String = "") As String
        Get
            ' Stored under "CreditCardCode", not the property name.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CreditCardCode")
            ' The fallback is the empty string. GetCreditCardCodeForPosting returns this value
            ' when the web code is blank, so an unsaved site code together with a blank web code
            ' yields "".
            Return _Registry.GetSettingDB("CreditCardCode", "", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As String)
            ' On a String, ToString returns the same text. If Value is Nothing, the call throws
            ' NullReferenceException before anything is saved.
            _Registry.SaveSettingDB("CreditCardCode", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property WebCommissaryCreditCardCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WebCommissaryCreditCardCode")
            ' GetCreditCardCodeForPosting tests this code first, and it takes precedence whenever
            ' it holds a non-whitespace character.
            Return _Registry.GetSettingDB("WebCommissaryCreditCardCode", "", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal value As String)
            ' Like the site-code setter, this calls ToString on the incoming string, so passing
            ' Nothing throws NullReferenceException instead of saving an empty value.
            _Registry.SaveSettingDB("WebCommissaryCreditCardCode", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    ''' <summary>
    ''' Returns the web commissary code when it holds anything other than whitespace, otherwise the
    ''' site code. For example, a web code of "  " and a site code of "A1" give "A1". If neither has
    ''' been saved, the result is "". Both codes are read through the global UserOptions instance,
    ''' not Me, so calling this on another instance still returns the global settings.
    ''' </summary>
    Public Function GetCreditCardCodeForPosting() As String

        ' Both branches below assign oCode, so this starting value never reaches the Return.
        Dim oCode As String = String.Empty

        ' Each call to the property goes to the database, so the web code is fetched twice, once
        ' for the test and once for the result.
        If Not String.IsNullOrWhiteSpace(Globals.GlobalSettings.UserOptions.WebCommissaryCreditCardCode()) Then
            ' The test does not trim, so a web code of " B2 " passes it and is returned with its
            ' spaces intact.
            oCode = Globals.GlobalSettings.UserOptions.WebCommissaryCreditCardCode()
        Else
            ' Only the web code is tested. A site code that is itself whitespace, for example "
            ' ", is returned unchanged rather than turned into "".
            oCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode()
        End If

        ' The result comes from the global instance's settings, whichever UserOptions instance
        ' this was called on.
        Return oCode

    End Function

    ''' <summary>
    ''' The fallback is empty, so "" means no endpoint was saved. The text is stored and returned
    ''' exactly as given, with no format check in this code.
    ''' </summary>
    Public Property OdysseyInterfaceEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OdysseyInterfaceEndpoint")
            Return _Registry.GetSettingDB("OdysseyInterfaceEndpoint", "", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("OdysseyInterfaceEndpoint", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property OdysseyInterfaceSiteCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OdysseyInterfaceSiteCode")
            ' As with the endpoint, an unsaved site code reads as "". Its getter does not depend
            ' on OdysseyInterfaceEnabled.
            Return _Registry.GetSettingDB("OdysseyInterfaceSiteCode", "", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("OdysseyInterfaceSiteCode", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property OdysseyExportTimeout(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OdysseyExportTimeout")
            ' When nothing is saved, the fallback text "300000" converts to the Integer 300000. A
            ' saved value must fit the Integer range, which tops out at 2147483647.
            Return _Registry.GetSettingDB("OdysseyExportTimeout", "300000", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Integer)
            ' The Integer is saved as its ToString text. For example, 60000 is stored as "60000"
            ' and converts back to the same number on read.
            _Registry.SaveSettingDB("OdysseyExportTimeout", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property WebDepositsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WebDepositsEnabled")
            ' This reads False until True is saved. WebDepositsFileImportDelay is read separately
            ' and is not gated by this flag here.
            Return _Registry.GetSettingDB("WebDepositsEnabled", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WebDepositsEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property WebDepositsFileImportDelay(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WebDepositsFileImportDelay")
            ' When nothing is saved, the fallback "2" converts to the Integer 2. Stored text that
            ' is not a whole number throws when converted.
            Return _Registry.GetSettingDB("WebDepositsFileImportDelay", "2", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("WebDepositsFileImportDelay", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property RestrictionIncludeCredits(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' ControlHash gets the short key "RestrIncCredit", so a control lookup yields that
            ' string rather than "RestrictionIncludeCredits".
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RestrIncCredit")
            ' Stored under the short key "RestrIncCredit", and defaults to True.
            Return _Registry.GetSettingDB("RestrIncCredit", "True", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            ' Because the getter's fallback is True, saving False is the only way this reads
            ' False.
            _Registry.SaveSettingDB("RestrIncCredit", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property LastResidentImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastResidentImport")
            ' This is the same fallback date as WorkReleaseDebitCardLastAutoTopOff, so an unsaved
            ' value reads as 1 January 1900.
            Return _Registry.GetSettingDB("LastResidentImport", "1/1/1900", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastResidentImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property LastWRDebitCardBill(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastWRDebitCardBill")
            ' This uses the same 1 January 1900 fallback as the other date settings. The getter
            ' returns a Date, so stored text that is not a valid date throws InvalidCastException.
            Return _Registry.GetSettingDB("LastWRDebitCardBill", "1/1/1900", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastWRDebitCardBill", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property PromptResidentImport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PromptResidentImport")
            ' This reads False until saved, and it is independent of LastResidentImport and
            ' CloseResidentsDaily.
            Return _Registry.GetSettingDB("PromptResidentImport", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PromptResidentImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property CloseResidentsDaily(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CloseResidentsDaily")
            Return _Registry.GetSettingDB("CloseResidentsDaily", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            ' Like the first four setters, this passes the Boolean itself, while its neighbours
            ' such as PromptResidentImport pass Value.ToString.
            _Registry.SaveSettingDB("CloseResidentsDaily", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property ShowDebitResponsibility(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowDebitResponsibility")
            Return _Registry.GetSettingDB("ShowDebitResponsibility", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            ' This also passes the raw Boolean instead of Value.ToString.
            _Registry.SaveSettingDB("ShowDebitResponsibility", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property WITSImportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Stored under "WITSImport", not the property name.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WITSImport")
            ' This reads False until True is saved under "WITSImport". The other WITS settings
            ' below are read independently of this switch.
            Return _Registry.GetSettingDB("WITSImport", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WITSImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property WITSExpandedBalance(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WITSExpandedBalance")
            ' This reads False until saved. No getter in this file checks it against
            ' WITSImportEnabled.
            Return _Registry.GetSettingDB("WITSExpandedBalance", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WITSExpandedBalance", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    ''' <summary>
    ''' Decimal keeps the scale of the value it is given. Under a culture that uses a period
    ''' separator, 12.50 is saved as "12.50", and the unsaved fallback "0" reads as 0.
    ''' </summary>
    Public Property WITSForceBalance(Optional ByVal ControlName As String = "") As Decimal
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WITSForceBalance")
            ' Stored via Decimal.ToString, which uses the current culture's decimal separator.
            Return _Registry.GetSettingDB("WITSForceBalance", "0", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Decimal)
            _Registry.SaveSettingDB("WITSForceBalance", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property WITSImportCode(Optional ByVal ControlName As String = "") As String
        Get
            ' ControlHash records the same key string the value is stored under, "WITSImportCode".
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WITSImportCode")
            ' This is a string setting whose unset value is "0", not empty, so a blank check will
            ' not detect that it was never saved.
            Return _Registry.GetSettingDB("WITSImportCode", "0", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As String)
            ' As with the other string setters, ToString on Nothing throws NullReferenceException,
            ' so a Nothing value is never saved.
            _Registry.SaveSettingDB("WITSImportCode", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property CashlessImportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Stored under "CashlessImport", not the property name.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashlessImport")
            ' This reads False until True is saved under the shorter key "CashlessImport".
            Return _Registry.GetSettingDB("CashlessImport", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CashlessImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property SyrevelInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SyrevelInterfaceEnabled")
            ' This interface switch and those below read False until saved. None of their getters
            ' reads another, so any number of them can be True at once.
            Return _Registry.GetSettingDB("SyrevelInterfaceEnabled", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SyrevelInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property GardeNixGenericLANDAVELInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GardeNixGenericLANDAVELInterfaceEnabled")
            ' The key string is used exactly as spelled, and values already saved under it are
            ' found only by that exact key.
            Return _Registry.GetSettingDB("GardeNixGenericLANDAVELInterfaceEnabled", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("GardeNixGenericLANDAVELInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property WiseInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WiseInterfaceEnabled")
            ' This is independent of DisableWiseInterfaceBalance. Saving one of these two switches
            ' never changes the other.
            Return _Registry.GetSettingDB("WiseInterfaceEnabled", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WiseInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property DisableWiseInterfaceBalance(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DisableWiseInterfaceBalance")
            ' Like its neighbours, this reads False until True is saved.
            Return _Registry.GetSettingDB("DisableWiseInterfaceBalance", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DisableWiseInterfaceBalance", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

    Public Property OdysseyInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OdysseyInterfaceEnabled")
            ' No getter here reads this flag, so the Odyssey endpoint, site code and timeout above
            ' still return their saved values even while it is False.
            Return _Registry.GetSettingDB("OdysseyInterfaceEnabled", "False", Globals.GlobalSettings.Database,  ,  )
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("OdysseyInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database,  , )
        End Set
    End Property

End Class
