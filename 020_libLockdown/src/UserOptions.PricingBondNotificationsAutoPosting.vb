' Exposes persisted settings for product pricing changes, the mail account and addresses used to
' send pricing notices, bond notifications, and automatic order posting. Each getter can record
' the caller's control name in ControlHash, mapped to its setting key. It then reads that key
' through _Registry.GetSettingDB with a text default, which VB converts to the property's type.
' Each setter writes the value back through SaveSettingDB with the current site, station and user
' IDs. The pricing and bond setters pass True as the ninth argument and the auto-posting setters
' pass False, so a new key should follow its group.
Partial Public Class UserOptions

    ''' <summary>
    ''' The key name is whatever _LastRapidACHBatchDate holds. Getter and setter both use it, so
    ''' changing that field moves where this value is read and written.
    ''' </summary>
    Public Property LastRapidACHBatchDate(Optional ByVal ControlName As String = "") As Date
        Get
            ' Records the key held in the field, matching the literal key every other property
            ' records.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _LastRapidACHBatchDate)
            ' With no stored value this falls back to LastRapidACHImport, formatted as text.
            ' Passing "" to it keeps that inner read out of ControlHash, so one ControlName here
            ' adds only one entry.
            Return _Registry.GetSettingDB(_LastRapidACHBatchDate, LastRapidACHImport("").ToString, GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            ' Uses a different SaveSettingDB overload from the rest of the class. It passes a
            ' Priority and no site, station or user IDs.
            _Registry.SaveSettingDB(_LastRapidACHBatchDate, value, clDatabase.Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Holds the time of the last pricing change. The getter and setter use the same literal key,
    ''' and the setter passes the Date directly rather than as text, so turning it into stored text
    ''' is left to SaveSettingDB.
    ''' </summary>
    Public Property LastProductPricingChange(Optional ByVal ControlName As String = "") As Date
        Get
            ' The name recorded here is the same literal passed to GetSettingDB and SaveSettingDB.
            ' Renaming the setting means changing all three, or the ControlHash entry would name a
            ' key that this property no longer reads.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastProductPricingChange")
            ' Until a value is saved, this reads as the same far-past default as
            ' LastDailyPhoneRosterSync and the auto-posting dates. The text converts to a Date at
            ' midnight.
            Return _Registry.GetSettingDB("LastProductPricingChange", "1/1/1900", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Date)
            ' Every setter below reads SiteID, StationID and UserID from GlobalSettings, so Site,
            ' Station and CurrentUser must be set before any assignment. Reads do not touch them.
            _Registry.SaveSettingDB("LastProductPricingChange", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' A number stored under its own key. Nothing in this class links it to
    ''' LastProductPricingChange or to the election close time, so callers must update related keys
    ''' themselves.
    ''' </summary>
    Public Property LastProductPricingChangeElected(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastProductPricingChangeElected")
            ' The default is given as text, as with every key here, so it must convert to the
            ' property type. Here "0" becomes a Long of 0.
            Return _Registry.GetSettingDB("LastProductPricingChangeElected", "0", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Long)
            ' Passes the Long as is, not through ToString, as the other setters in this class do
            ' with their values.
            _Registry.SaveSettingDB("LastProductPricingChangeElected", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The default here is written as a VB date literal with # delimiters inside a string.
    ''' LastProductPricingChange uses a plain date text instead, so the two forms must not be mixed
    ''' up when a default is edited.
    ''' </summary>
    Public Property LastProductPricingChangeElectionClose(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastProductPricingChangeElectionClose")
            ' This same default text also appears in LastProductPricingChangeAttemptTime,
            ' AutoOrderPostingElectionClose and AutoOrderPostingAnnouncementEnd. Changing its form
            ' in one place leaves the others as they are.
            Return _Registry.GetSettingDB("LastProductPricingChangeElectionClose", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastProductPricingChangeElectionClose", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' A flag kept apart from the close time. Saving one never changes the other, and until it is
    ''' saved it reads as False.
    ''' </summary>
    Public Property LastProductPricingChangeElectionInProgress(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastProductPricingChangeElectionInProgress")
            ' The text default "False" converts to Boolean False when the property returns.
            Return _Registry.GetSettingDB("LastProductPricingChangeElectionInProgress", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LastProductPricingChangeElectionInProgress", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Stored under its own key, so writing this value does not move LastProductPricingChange, and
    ''' writing that does not move this.
    ''' </summary>
    Public Property LastProductPricingChangeAttemptTime(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastProductPricingChangeAttemptTime")
            Return _Registry.GetSettingDB("LastProductPricingChangeAttemptTime", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastProductPricingChangeAttemptTime", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The first of a group of mail account keys: user, password, server, port, encryption, whether
    ''' an account is needed, sender and recipient. Each one is read with its own GetSettingDB call,
    ''' so building a full account takes one database read per field.
    ''' </summary>
    Public Property ProductPricingChangeSendAccountUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingChangeSendAccountUser")
            ' The default is returned as is when the key has never been saved, and so is the
            ' sender default in ProductPricingChangeSendFrom, which is kept as a separate key.
            ' Changing one does not change the other.
            Return _Registry.GetSettingDB("ProductPricingChangeSendAccountUser", "autosend@vendor.example", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ProductPricingChangeSendAccountUser", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property ProductPricingChangeSendAccountPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingChangeSendAccountPassword")
            ' Read and written like every other string key here, with no change to the text in
            ' this class.
            Return _Registry.GetSettingDB("ProductPricingChangeSendAccountPassword", "PASSWORD_PLACEHOLDER", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ProductPricingChangeSendAccountPassword", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The server and port are separate keys, so a host change may also need
    ''' ProductPricingChangeSendAccountServerPort updated to match.
    ''' </summary>
    Public Property ProductPricingChangeSendAccountServer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingChangeSendAccountServer")
            Return _Registry.GetSettingDB("ProductPricingChangeSendAccountServer", "secure.emailsrvr.com", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ProductPricingChangeSendAccountServer", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' An Integer read from text. The default "465" converts to the number 465, and any stored text
    ''' that cannot convert to Integer would fail at this return.
    ''' </summary>
    Public Property ProductPricingChangeSendAccountServerPort(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingChangeSendAccountServerPort")
            Return _Registry.GetSettingDB("ProductPricingChangeSendAccountServerPort", "465", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Integer)
            ' Passes the Integer directly. SaveSettingDB decides how it is stored as text.
            _Registry.SaveSettingDB("ProductPricingChangeSendAccountServerPort", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This key and ProductPricingChangeSendAccountRequired default to True, while most Boolean
    ''' keys in this class default to False. Both read as on until a value is saved.
    ''' </summary>
    Public Property ProductPricingChangeSendAccountServerEncrypted(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingChangeSendAccountServerEncrypted")
            Return _Registry.GetSettingDB("ProductPricingChangeSendAccountServerEncrypted", "True", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ProductPricingChangeSendAccountServerEncrypted", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Stored apart from the user and password keys. This class does not clear or check those when
    ''' this flag changes.
    ''' </summary>
    Public Property ProductPricingChangeSendAccountRequired(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingChangeSendAccountRequired")
            Return _Registry.GetSettingDB("ProductPricingChangeSendAccountRequired", "True", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ProductPricingChangeSendAccountRequired", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The sender key for pricing notices. It is kept separate from BondNotificationFrom, so the
    ''' two kinds of notice can use different senders.
    ''' </summary>
    Public Property ProductPricingChangeSendFrom(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingChangeSendFrom")
            Return _Registry.GetSettingDB("ProductPricingChangeSendFrom", "autosend@vendor.example", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ProductPricingChangeSendFrom", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The recipient key. Its default is returned whenever nothing has been saved for this key.
    ''' </summary>
    Public Property ProductPricingChangeSendTo(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingChangeSendTo")
            Return _Registry.GetSettingDB("ProductPricingChangeSendTo", "support@vendor.example", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ProductPricingChangeSendTo", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Turns the pricing-change feature on or off. It reads as False until saved, so the feature
    ''' stays off by default.
    ''' </summary>
    Public Property ProductPricingChangeEnable(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingChangeEnable")
            ' Unlike most getters this passes a fourth argument, True. AutoPostOnlyItemsWithin
            ' does the same; keep it when editing either.
            Return _Registry.GetSettingDB("ProductPricingChangeEnable", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ProductPricingChangeEnable", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The first of the bond notification keys. These setters pass the same fixed arguments as the
    ''' pricing group above, True, True and True, followed by an empty last argument.
    ''' </summary>
    Public Property BondNotificationSendTo(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondNotificationSendTo")
            ' Unlike the other address keys here, this one has an empty default.
            Return _Registry.GetSettingDB("BondNotificationSendTo", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("BondNotificationSendTo", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Setter parameter is lowercase value; VB is case-insensitive, so this behaves the same as the
    ''' Value setters.
    ''' </summary>
    Public Property BondNotificationFrom(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondNotificationFrom")
            Return _Registry.GetSettingDB("BondNotificationFrom", "bonding@vendor.example", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("BondNotificationFrom", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The default begins with "@". It is held as plain text, and this class never combines it with
    ''' a number or an address.
    ''' </summary>
    Public Property BondNotificationFaxExtension(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondNotificationFaxExtension")
            Return _Registry.GetSettingDB("BondNotificationFaxExtension", "@rcfax.com", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("BondNotificationFaxExtension", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Reads as off until a value is saved, like BondNotificationIsFax and
    ''' BondNotificationReceiptInfo.
    ''' </summary>
    Public Property BondNotificationEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondNotificationEnabled")
            Return _Registry.GetSettingDB("BondNotificationEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("BondNotificationEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' A separate flag from BondNotificationEnabled. Setting it does not change whether
    ''' notifications are enabled.
    ''' </summary>
    Public Property BondNotificationIsFax(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondNotificationIsFax")
            Return _Registry.GetSettingDB("BondNotificationIsFax", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("BondNotificationIsFax", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Another Boolean that defaults to "False". It is saved with the same arguments as the other
    ''' bond setters.
    ''' </summary>
    Public Property BondNotificationReceiptInfo(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondNotificationReceiptInfo")
            Return _Registry.GetSettingDB("BondNotificationReceiptInfo", "False", GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("BondNotificationReceiptInfo", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ' Auto Staging / Posting
    ' This should be a feature which automatically stages and posts full orders that have been downloaded from a website ually on a poll
    ' To do this, the order should be validated to make sure correct duties and taxes are calculated
    ' This would be stage 1

    ' If the order is stored into dt_Orders as it is being downloaded like AZN, none of the logic for assigning duties and taxes is ignored.
    ' Therefore, it would make sense to store the order and then run a stage validation procedure the results of which would be to store
    ' any validated orders. 

    Public Property AutoOrderPostingSetting(Optional ByVal ControlName As String = "") As AutoOrderPosting
        Get
            ' Records the key name, not the enum type. A control bound through ControlHash sees
            ' only "AutoOrderPostingSetting".
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoOrderPostingSetting")
            ' The default "0" reads back as None, so auto posting is off until a value is
            ' saved.
            Return _Registry.GetSettingDB("AutoOrderPostingSetting", "0", GlobalSettings.Database)
        End Get
        Set(ByVal Value As AutoOrderPosting)
            ' Saved through CInt, so the stored form is the member's number. For example
            ' FullAuto is stored as 2.
            _Registry.SaveSettingDB("AutoOrderPostingSetting", CInt(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' The first of the auto-posting dates. Its setter and all the other auto-posting setters,
    ''' except AutoPostOnlyItemsWithin, pass False as the ninth argument, unlike the pricing and
    ''' bond setters.
    ''' </summary>
    Public Property AutoOrderPostingDate(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoOrderPostingDate")
            ' Until a value is saved, this reads as a far-past date at midnight.
            Return _Registry.GetSettingDB("AutoOrderPostingDate", "1/1/1900", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("AutoOrderPostingDate", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Typed as Date and named as a time. Until it is saved, it carries the far-past default, whose
    ''' time of day is midnight.
    ''' </summary>
    Public Property PositivePayExportTime(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PositivePayExportTime")
            Return _Registry.GetSettingDB("PositivePayExportTime", "1/1/1900", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("PositivePayExportTime", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Uses its own key, so it moves separately from AutoOrderPostingDate.
    ''' </summary>
    Public Property LastScheduledPostingDate(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastScheduledPostingDate")
            Return _Registry.GetSettingDB("LastScheduledPostingDate", "1/1/1900", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastScheduledPostingDate", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Read and written as a Long, like LastProductPricingChangeElected. Both default to 0.
    ''' </summary>
    Public Property AutoOrderPostingElected(Optional ByVal ControlName As String = "") As Long
        Get
            ' The text "0" converts to a Long of 0 on return.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoOrderPostingElected")
            Return _Registry.GetSettingDB("AutoOrderPostingElected", "0", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("AutoOrderPostingElected", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Shares the # literal default with the pricing election close time, but the two are stored
    ''' under separate keys.
    ''' </summary>
    Public Property AutoOrderPostingElectionClose(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoOrderPostingElectionClose")
            Return _Registry.GetSettingDB("AutoOrderPostingElectionClose", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("AutoOrderPostingElectionClose", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' A flag kept apart from AutoOrderPostingSetting. Selecting SemiAuto or FullAuto there does
    ''' not set this.
    ''' </summary>
    Public Property AutoOrderPostingStarted(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoOrderPostingStarted")
            Return _Registry.GetSettingDB("AutoOrderPostingStarted", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("AutoOrderPostingStarted", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Parallel to LastProductPricingChangeElectionInProgress, but stored with the False ninth
    ''' argument of the auto-posting group.
    ''' </summary>
    Public Property AutoOrderPostingElectionInProgress(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoOrderPostingElectionInProgress")
            Return _Registry.GetSettingDB("AutoOrderPostingElectionInProgress", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("AutoOrderPostingElectionInProgress", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Stored separately from AutoOrderPostingElectionClose. This class keeps no ordering between
    ''' the two times.
    ''' </summary>
    Public Property AutoOrderPostingAnnouncementEnd(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoOrderPostingAnnouncementEnd")
            Return _Registry.GetSettingDB("AutoOrderPostingAnnouncementEnd", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("AutoOrderPostingAnnouncementEnd", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Reads as False until saved.
    ''' </summary>
    Public Property AutoPostOnlyItemsWithin(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoPostOnlyItemsWithin")
            ' Passes the same extra True argument as ProductPricingChangeEnable.
            Return _Registry.GetSettingDB("AutoPostOnlyItemsWithin", "False", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Boolean)
            ' Leaves the sixth to eighth arguments to SaveSettingDB's optional defaults, including
            ' the database that every other setter passes explicitly. Only the ninth is given, as
            ' True, which differs from the False used by the other auto-posting setters.
            _Registry.SaveSettingDB("AutoPostOnlyItemsWithin", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , , True)
        End Set
    End Property

End Class
