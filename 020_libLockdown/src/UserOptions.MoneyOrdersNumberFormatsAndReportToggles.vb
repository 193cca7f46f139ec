' Exposes check, commissary balance, payroll, debit, interface error, money order and report
' display options of the partial UserOptions class, each stored as one named setting through
' _Registry in the database given by GlobalSettings.Database. Every getter records a non-empty
' ControlName in ControlHash with a plain Add. It then calls GetSettingDB with the setting name, a
' default and two further flags, and VB converts the result to the property's type. Every setter
' passes Value unconverted to SaveSettingDB with the current site, station and user IDs, two flags
' that differ by option, and the database. All but the last setter also pass a final flag and an
' empty string. Only InterfaceErrorMessage alters the value first, cutting it to 1000 characters.
Imports clDatabase
Imports System.Windows.Forms
Imports System.Collections
Imports clDatabase.Registry

Partial Public Class UserOptions


    ''' <summary>
    ''' The ControlHash entry is added before the setting is read. If the read throws, the control
    ''' is already registered, and a retry with the same name fails on the duplicate key. Passing
    ''' Nothing as ControlName throws on .Length. The default empty string skips registration. The
    ''' setter ignores ControlName, as every setter in this class does.
    ''' </summary>
    Public Property CheckAddressEntry(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CheckAddressEntry")
            ' The default is the text "False". Stored text is converted to Boolean on return:
            ' "true" or "FALSE" convert regardless of case, "1" reads as True, and any other text
            ' throws InvalidCastException.
            Return _Registry.GetSettingDB("CheckAddressEntry", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Value is passed as a Boolean rather than as text, so any conversion is left to
            ' SaveSettingDB. The False, True pair here is shared by the other check options and
            ' ResidentHousingAltSort, while the balance options use True, True.
            _Registry.SaveSettingDB("CheckAddressEntry",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                False,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
    ''' <summary>
    ''' A read with a control name already in ControlHash throws ArgumentException, as in every
    ''' getter in this file, since none of them checks Contains first.
    ''' </summary>
    Public Property CheckAgencySelect(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CheckAgencySelect")
            End If
            Return _Registry.GetSettingDB("CheckAgencySelect", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CheckAgencySelect",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                False,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
    ''' <summary>
    ''' Uses the same flags on read (True, False) and on save (False, True) as the other check
    ''' options.
    ''' </summary>
    Public Property PrintCheckNumber(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PrintCheckNumber")
            End If
            Return _Registry.GetSettingDB("PrintCheckNumber", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PrintCheckNumber",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                False,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
    ''' <summary>
    ''' Of the four check options, only this one defaults to enabled.
    ''' </summary>
    Public Property UnclearedChecksCapture(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "UnclearedChecksCapture")
            End If
            Return _Registry.GetSettingDB("UnclearedChecksCapture", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UnclearedChecksCapture",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                False,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
    ''' <summary>
    ''' Integer options here default to the text "0", which the conversion on return reads as 0.
    ''' Stored text that is not a number throws there. Saving uses True, True, unlike the check
    ''' options.
    ''' </summary>
    Public Property NonCommissaryBalance(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "NonCommissaryBalance")
            End If
            Return _Registry.GetSettingDB("NonCommissaryBalance", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("NonCommissaryBalance",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                True,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
    ''' <summary>
    ''' Follows NonCommissaryBalance: the same "0" default and the same read and save flags. Nothing
    ''' checks that the value is zero or more.
    ''' </summary>
    Public Property MinimumOrder(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MinimumOrder")
            End If
            Return _Registry.GetSettingDB("MinimumOrder", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("MinimumOrder",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                True,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
    ''' <summary>
    ''' Saved with True, True, while the neighbouring ResidentHousingAltSort saves with False, True,
    ''' so the two resident options are not stored with the same flags.
    ''' </summary>
    Public Property ResidentBalByLocation(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ResidentBalByLocation")
            End If
            Return _Registry.GetSettingDB("ResidentBalByLocation", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ResidentBalByLocation",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                True,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
    ''' <summary>
    ''' Reads like ResidentBalByLocation but saves with the False, True pair of the check options.
    ''' </summary>
    Public Property ResidentHousingAltSort(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ResidentHousingAltSort")
            End If
            Return _Registry.GetSettingDB("ResidentHousingAltSort", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ResidentHousingAltSort",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                False,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
    Public Property PayrollMethod(Optional ControlName As String = "") As Transaction.PayrollType
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PayrollMethod")
            End If
            ' The second argument is the number 0, not a named member. Converted to PayrollType,
            ' it becomes whichever member has the value 0. If no member has that value, it becomes
            ' an unnamed value, because conversion to an enum does no range check.
            Return _Registry.GetSettingDB("PayrollMethod", 0, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Transaction.PayrollType)
            ' The enum value itself is handed to SaveSettingDB, and the getter relies on the
            ' stored value converting back to a PayrollType.
            _Registry.SaveSettingDB("PayrollMethod",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                True,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
    ''' <summary>
    ''' Passes the Boolean False as its default instead of the text "False" used above, and both
    ''' convert to the same result. After this getter, only NegativeNumberFormat and
    ''' CommaInThousands read with True, False. The rest read with False, False.
    ''' </summary>
    Public Property DebitDemoMode(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebitDemoMode")
            End If
            Return _Registry.GetSettingDB("DebitDemoMode", False, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DebitDemoMode",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    True,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' This flag and InterfaceErrorMessage are both read with False, False and saved with a final
    ''' False, so the two interface error settings are stored the same way.
    ''' </summary>
    Public Property InterfaceErrorEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "InterfaceErrorEnabled")
            End If
            Return _Registry.GetSettingDB("InterfaceErrorEnabled", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("InterfaceErrorEnabled",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' An unset message reads as the empty default. Only the setter limits its length, so text
    ''' saved elsewhere under this key is returned at whatever length it has.
    ''' </summary>
    Public Property InterfaceErrorMessage(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "InterfaceErrorMessage")
            End If
            Return _Registry.GetSettingDB("InterfaceErrorMessage", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' The message is capped at 1000 characters before saving. Longer text is cut, not
            ' rejected. For example, a 1,250-character message is stored as its first 1,000
            ' characters. Nothing skips the cut and reaches SaveSettingDB as is.
            If Value IsNot Nothing AndAlso Value.Length > 1000 Then Value = Value.Substring(0, 1000)
            _Registry.SaveSettingDB("InterfaceErrorMessage",
                                   Value,
                                   GlobalSettings.Site.SiteID,
                                   GlobalSettings.Station.StationID,
                                   GlobalSettings.CurrentUser.UserID,
                                   True,
                                   True,
                                   GlobalSettings.Database,
                                   False,
                                   "")
        End Set
    End Property
    ''' <summary>
    ''' The endpoint, user name and password settings are read with False, False but saved with a
    ''' final True, unlike the interface error settings, which save with False. Each is saved as the
    ''' given text with no length cap or format check.
    ''' </summary>
    Public Property InfinityDebitTimeEndpoint(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "InfinityDebitTimeEndpoint")
            End If
            Return _Registry.GetSettingDB("InfinityDebitTimeEndpoint", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("InfinityDebitTimeEndpoint",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    True,
                                    "")
        End Set
    End Property
    Public Property InfinityDebitTimeUserName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "InfinityDebitTimeUserName")
            End If
            Return _Registry.GetSettingDB("InfinityDebitTimeUserName", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("InfinityDebitTimeUserName",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    True,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' With the empty default, an unset password and one saved empty read the same.
    ''' </summary>
    Public Property InfinityDebitTimePassword(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "InfinityDebitTimePassword")
            End If
            Return _Registry.GetSettingDB("InfinityDebitTimePassword", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("InfinityDebitTimePassword",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    True,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' This flag and LastMoneyOrderNumber are separate settings. Nothing here reads the flag before
    ''' the last number is saved, so the two can be set independently.
    ''' </summary>
    Public Property SaveMoneyOrderNumber(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SaveMoneyOrderNumber")
            End If
            Return _Registry.GetSettingDB("SaveMoneyOrderNumber", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SaveMoneyOrderNumber",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property


    ''' <summary>
    ''' NegativeNumberFormat and CommaInThousands are the only options here saved with False, False.
    ''' Unlike PayrollMethod, the default is a named member.
    ''' </summary>
    Public Property NegativeNumberFormat(Optional ControlName As String = "") As MoneyFormatEnum
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "NegativeNumberFormat")
            End If
            ' The result is converted back to MoneyFormatEnum without a range check. If the stored
            ' value is a number outside 0 to 1, it comes back as a value with no member name, and
            ' callers must cope with that.
            Return _Registry.GetSettingDB("NegativeNumberFormat", MoneyFormatEnum.DefaultFormat, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As MoneyFormatEnum)
            _Registry.SaveSettingDB("NegativeNumberFormat",
                              Value,
                              GlobalSettings.Site.SiteID,
                              GlobalSettings.Station.StationID,
                              GlobalSettings.CurrentUser.UserID,
                              False,
                              False,
                              GlobalSettings.Database,
                              True,
                              "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to off. Like NegativeNumberFormat, it is read with True, False and saved with
    ''' False, False and a final True, so the two number format settings are stored alike.
    ''' </summary>
    Public Property CommaInThousands(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CommaInThousands")
            End If
            Return _Registry.GetSettingDB("CommaInThousands", False, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CommaInThousands",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    False,
                                    False,
                                    GlobalSettings.Database,
                                    True,
                                    "")
        End Set
    End Property

    ''' <summary>
    ''' The value is kept as text. Nothing here parses or increments it, so a read returns exactly
    ''' the string last saved.
    ''' </summary>
    Public Property LastMoneyOrderNumber(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastMoneyOrderNumber")
            End If
            ' An unset number reads as the empty default, so callers must handle "" before
            ' treating the value as a number.
            Return _Registry.GetSettingDB("LastMoneyOrderNumber", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("LastMoneyOrderNumber",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property

    ''' <summary>
    ''' Paired by name with LastMoneyOrderComment but read and saved independently of it, with the
    ''' same flags as SaveMoneyOrderNumber.
    ''' </summary>
    Public Property SaveMoneyOrderComment(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SaveMoneyOrderComment")
            End If
            Return _Registry.GetSettingDB("SaveMoneyOrderComment", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SaveMoneyOrderComment",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property

    ''' <summary>
    ''' Unlike InterfaceErrorMessage, this text is not cut to any length before saving, so any size
    ''' limit is left to SaveSettingDB and the store.
    ''' </summary>
    Public Property LastMoneyOrderComment(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastMoneyOrderComment")
            End If
            Return _Registry.GetSettingDB("LastMoneyOrderComment", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("LastMoneyOrderComment",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to off. All report toggles here are read with False, False. Except
    ''' DOCNumberOnCollectionsReport, they are saved with True, True and a final False.
    ''' </summary>
    Public Property ShowSSNOnReports(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ShowSSNOnReports")
            End If
            Return _Registry.GetSettingDB("ShowSSNOnReports", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowSSNOnReports",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to off, like most report toggles, so the report is hidden until the setting is
    ''' saved as True.
    ''' </summary>
    Public Property ShowLocationCollectionReport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ShowLocationCollectionReport")
            End If
            Return _Registry.GetSettingDB("ShowLocationCollectionReport", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowLocationCollectionReport",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property
    Public Property ShowCommentCollections(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ShowCommentCollections")
            End If
            Return _Registry.GetSettingDB("ShowCommentCollections", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowCommentCollections",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to off and is stored separately from the other balance report options, with the
    ''' shared report toggle flags.
    ''' </summary>
    Public Property ShowSpendingBalanceOnBalanceDetailsReport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ShowSpendingBalanceOnBalanceDetailsReport")
            End If
            Return _Registry.GetSettingDB("ShowSpendingBalanceOnBalanceDetailsReport", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowSpendingBalanceOnBalanceDetailsReport",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to off. The substitution on reports applies only after this setting is saved as
    ''' True.
    ''' </summary>
    Public Property ReplaceVolSavingsWithMedSavingsOnReports(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ReplaceVolSavingsWithMedSavingsOnReports")
            End If
            Return _Registry.GetSettingDB("ReplaceVolSavingsWithMedSavingsOnReports", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ReplaceVolSavingsWithMedSavingsOnReports",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' One of only two report toggles that default to on. The other is ShowValueOnPropertyReceipts.
    ''' </summary>
    Public Property ShowSubheaderOnPage2PlusOfReports(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ShowSubheaderOnPage2PlusOfReports")
            End If
            Return _Registry.GetSettingDB("ShowSubheaderOnPage2PlusOfReports", True, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowSubheaderOnPage2PlusOfReports",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to off, so the submit line is hidden unless the setting has been saved as True.
    ''' </summary>
    Public Property ShowSubmitLineOnAuthForms(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ShowSubmitLineOnAuthForms")
            End If
            Return _Registry.GetSettingDB("ShowSubmitLineOnAuthForms", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowSubmitLineOnAuthForms",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' Values default to shown on property receipts, matching the subheader toggle's True default.
    ''' </summary>
    Public Property ShowValueOnPropertyReceipts(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ShowValueOnPropertyReceipts")
            End If
            Return _Registry.GetSettingDB("ShowValueOnPropertyReceipts", True, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowValueOnPropertyReceipts",
                                    Value,
                                    GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID,
                                    True,
                                    True,
                                    GlobalSettings.Database,
                                    False,
                                    "")
        End Set
    End Property
    ''' <summary>
    ''' Its setter passes eight arguments, leaving the final flag and the trailing string to
    ''' SaveSettingDB's own defaults instead of the False, "" that the other report toggles pass.
    ''' </summary>
    Public Property DOCNumberOnCollectionsReport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DOCNumberOnCollectionsReport")
            End If
            Return _Registry.GetSettingDB("DOCNumberOnCollectionsReport", False, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Boolean)
            ' Saves with the current site, station and user IDs, as most options in this class do.
            _Registry.SaveSettingDB("DOCNumberOnCollectionsReport", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

End Class
