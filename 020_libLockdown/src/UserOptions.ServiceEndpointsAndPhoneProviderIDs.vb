' Exposes stored configuration values (web service endpoints, access tokens, feature switches, a
' picture path and numeric phone provider IDs) as properties of UserOptions. Each property is
' backed by one named setting in the database that Globals.GlobalSettings.Database refers to. Each
' getter reads its setting through _Registry.GetSettingDB with a fixed key and a fallback value,
' and converts the text with CBool or CInt when the property is not a String. Each setter writes
' the value back as text through _Registry.SaveSettingDB. When a caller passes a non-empty
' ControlName, the getter first records that name in ControlHash, which all of these properties
' share, and most setters also need the global site, station and current user to be loaded
' already.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.ServiceModel

Partial Public Class UserOptions


    ''' <summary>
    ''' String properties hand back the stored text unchanged. Any check on the format of a token or
    ''' endpoint happens wherever the value is used, not here.
    ''' </summary>
    Public Property AlvoZaKioskServiceToken(Optional ByVal ControlName As String = "") As String
        Get
            ' An empty ControlName (the default) skips registration and only reads the value.
            ' Passing Nothing throws NullReferenceException here.
            If ControlName.Length > 0 Then
                ' This key string must match the one passed to GetSettingDB and SaveSettingDB
                ' below. If the three drift apart, a control is recorded against a setting it does
                ' not read or write.
                ControlHash.Add(ControlName, "AlvoZaKioskServiceToken")
            End If
            ' The second argument is the value returned when nothing is stored. Renaming the key
            ' string here and in the setter leaves earlier saved values under the old key, and
            ' reads fall back to the default.
            Return _Registry.GetSettingDB("AlvoZaKioskServiceToken", "KIOSK_SERVICE_TOKEN_PLACEHOLDER", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' The value is saved against the current site, station and user IDs, so
            ' Globals.GlobalSettings.Site, Station and CurrentUser must be set before assigning. A
            ' Nothing value throws on ToString.
            _Registry.SaveSettingDB("AlvoZaKioskServiceToken", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The getter's read call passes only the key, the fallback, the database and two flags, with
    ''' no site, station or user ID, while the setter passes all three IDs. Which saved value a read
    ''' returns is therefore decided inside GetSettingDB, not by this property.
    ''' </summary>
    Public Property AlvoZaKioskServiceEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            ' Registration happens on every read that carries a ControlName, not just the first,
            ' so a form that reads the same property several times with its control name calls Add
            ' each time.
            If ControlName.Length > 0 Then
                ' The second argument is this property's own key literal, so ControlHash pairs the
                ' control name with the setting that the control edits.
                ControlHash.Add(ControlName, "AlvoZaKioskServiceEndpoint")
            End If
            ' Worked case: with nothing saved, the call returns the default address text exactly
            ' as written; after the setter saves another address, the same call returns the saved
            ' text instead.
            Return _Registry.GetSettingDB("AlvoZaKioskServiceEndpoint", "https://deposits.example/webdeposits/alvozakioskservice.asmx", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Value.ToString() on a String returns the same text, so an empty string reaches
            ' SaveSettingDB as empty text rather than being skipped or replaced by the default.
            _Registry.SaveSettingDB("AlvoZaKioskServiceEndpoint", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This is a separate key from AlvoZaKioskServiceEndpoint, and the two are read and saved
    ''' independently. Changing one endpoint does not change the other.
    ''' </summary>
    Public Property AlvoZaKioskSVCEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AlvoZaKioskSVCEndpoint")
            End If
            ' Its fallback differs from the one in AlvoZaKioskServiceEndpoint, so with neither key
            ' saved the two properties return two different addresses.
            Return _Registry.GetSettingDB("AlvoZaKioskSVCEndpoint", "https://deposits.example/webdeposits/AlvoZaKioskService.svc", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("AlvoZaKioskSVCEndpoint", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The default is an empty string, unlike the other string settings, which default to a full
    ''' value.
    ''' </summary>
    Public Property TransactionPicturePath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransactionPicturePath")
            End If
            ' With no path saved the result is empty text, so any code that combines it with a
            ' file name has to decide for itself what an empty path means.
            Return _Registry.GetSettingDB("TransactionPicturePath", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' An empty Value is stored as empty text, and a later read then gets that text back
            ' from GetSettingDB just as it gets any other saved string.
            _Registry.SaveSettingDB("TransactionPicturePath", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property ATMTransactionPictureWS(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "")
            End If
            Return CBool(_Registry.GetSettingDB("", CStr(False), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("", value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The key keeps the capital P of EndPoint, unlike the other endpoint keys here, so any edit
    ''' must keep the spelling identical in the ControlHash, GetSettingDB and SaveSettingDB calls.
    ''' </summary>
    Public Property LatticeDebitTimeProxyEndPoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticeDebitTimeProxyEndPoint")
            End If
            ' The fallback is returned whenever nothing is saved for this key, so the proxy
            ' endpoint is never empty unless an empty string was deliberately saved.
            Return _Registry.GetSettingDB("LatticeDebitTimeProxyEndPoint", "https://deposits.example/services/latticedebittimeproxy.asmx", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("LatticeDebitTimeProxyEndPoint", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Reads go through the same GetSettingDB call as every other property, so only the write path
    ''' differs for this switch; with nothing stored it reads False.
    ''' </summary>
    Public Property ForceCollectPosting(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ForceCollectPosting")
            End If
            ' CBool accepts "True" or "False" in any letter case, and numeric text ("0" is False,
            ' any other number True). Any other text throws InvalidCastException on read instead
            ' of falling back to the default. Boolean.ToString in the setter writes "True" or
            ' "False", which reads back cleanly.
            Return CBool(_Registry.GetSettingDB("ForceCollectPosting", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Unlike the other setters, this one calls the overload that takes
            ' clDatabase.Registry.Priority.User instead of explicit site, station and user IDs. It
            ' also passes False where the others pass True for the flag after the database.
            _Registry.SaveSettingDB("ForceCollectPosting", Value.ToString(), clDatabase.Registry.Priority.User, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' The endpoint and CollectCommissaryServiceKey below are stored under separate keys. Saving
    ''' one leaves the other at its stored or default value.
    ''' </summary>
    Public Property CollectCommissaryServiceEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            ' The endpoint is returned as plain text; nothing here combines it with
            ' CollectCommissaryServiceKey or checks that a saved key belongs to the saved
            ' endpoint.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CollectCommissaryServiceEndpoint")
            End If
            Return _Registry.GetSettingDB("CollectCommissaryServiceEndpoint", "https://deposits.example/services/CollectCommissary.asmx", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CollectCommissaryServiceEndpoint", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The getter calls ControlHash.Add before GetSettingDB, so a control name is registered even
    ''' if the database read that follows fails.
    ''' </summary>
    Public Property CollectCommissaryServiceKey(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CollectCommissaryServiceKey")
            End If
            ' Like the endpoints, the key is plain String data: the setter passes it through
            ' Value.ToString() unchanged, and the getter returns whatever text GetSettingDB finds,
            ' or the fallback.
            Return _Registry.GetSettingDB("CollectCommissaryServiceKey", "COLLECT_COMMISSARY_KEY_PLACEHOLDER", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CollectCommissaryServiceKey", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Each endpoint has its own key, so this one and FacilityAchEndpoint can be saved with
    ''' different hosts; nothing ties them to a common base address.
    ''' </summary>
    Public Property LockdownTransactionWebEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransactionWebEndpoint")
            End If
            Return _Registry.GetSettingDB("LockdownTransactionWebEndpoint", "https://deposits.example/services/LockdownWeb.asmx", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' A saved change is seen on the next read, because the getter calls GetSettingDB every
            ' time rather than keeping the value in a field.
            _Registry.SaveSettingDB("LockdownTransactionWebEndpoint", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Follows the same pattern as LockdownTransactionWebEndpoint: the saved text or the fallback
    ''' on read, and a save under the current site, station and user IDs on write.
    ''' </summary>
    Public Property FacilityAchEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "FacilityAchEndpoint")
            End If
            Return _Registry.GetSettingDB("FacilityAchEndpoint", "https://deposits.example/services/FacilityAch.asmx", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("FacilityAchEndpoint", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This switch defaults to off, so the feature stays disabled until a True value is saved for
    ''' the site, station and user in scope.
    ''' </summary>
    Public Property CollectCommissaryEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CollectCommissaryEnabled")
            End If
            ' Worked case: with nothing stored, GetSettingDB returns "False" and CBool turns it
            ' into False. After the setter saves True, the stored text "True" reads back as True.
            Return CBool(_Registry.GetSettingDB("CollectCommissaryEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CollectCommissaryEnabled", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The key is read with the same fallback rule as the other switches, but its fallback text is
    ''' "True", so code that tests this property runs its sync path on a database where the key was
    ''' never saved.
    ''' </summary>
    Public Property WebDepositsTransSyncEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WebDepositsTransSyncEnabled")
            End If
            ' This is the only switch here that defaults to on. With no stored value, transaction
            ' sync is enabled.
            Return CBool(_Registry.GetSettingDB("WebDepositsTransSyncEnabled", "True", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Saving False stores the text "False", which then overrides the True fallback, so a
            ' switched-off site stays off on every later read.
            _Registry.SaveSettingDB("WebDepositsTransSyncEnabled", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The token and VisitationLogEndpoint below are stored under separate keys and are not checked
    ''' against each other. A saved endpoint keeps using the token stored under this key.
    ''' </summary>
    Public Property VisitationLogToken(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "VisitationLogToken")
            End If
            ' The token's fallback is a fixed literal returned whenever the key is unsaved, so
            ' code cannot tell from the value alone whether a token was ever saved.
            Return _Registry.GetSettingDB("VisitationLogToken", "VISITATION_LOG_TOKEN_PLACEHOLDER", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("VisitationLogToken", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property VisitationLogEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "VisitationLogEndpoint")
            End If
            ' Reading this endpoint does not consult VisitationLogEnabled or VisitationLogToken;
            ' each of the three is read on its own.
            Return _Registry.GetSettingDB("VisitationLogEndpoint", "https://deposits.example/services/visitationlogservice.asmx", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("VisitationLogEndpoint", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to False like CollectCommissaryEnabled, so the visitation log switch reads off
    ''' until True is saved under this key.
    ''' </summary>
    Public Property VisitationLogEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "VisitationLogEnabled")
            End If
            ' Worked case: a stored "1" reads as True and a stored "0" as False through CBool, the
            ' same as the "True" and "False" text that the setter writes.
            Return CBool(_Registry.GetSettingDB("VisitationLogEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("VisitationLogEnabled", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Each provider's default ID is a distinct number: 1 through 14, then 17, 18 and 19. Nothing
    ''' here checks that saved IDs stay distinct across providers, so saving one provider's number
    ''' under another makes the two indistinguishable by ID.
    ''' </summary>
    Public Property CysariaPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CysariaPhoneProviderID")
            End If
            ' CInt converts the stored text, so "12" gives 12 and "2.5" rounds to 2 (banker's
            ' rounding). Non-numeric text throws InvalidCastException, so a malformed stored ID
            ' fails on read rather than returning the default.
            Return CInt(_Registry.GetSettingDB("CysariaPhoneProviderID", "1", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' Value.ToString() on an Integer writes plain digits; for example 20 becomes "20",
            ' which CInt reads back as 20. No range check is made, so 0 or a negative number is
            ' saved as given.
            _Registry.SaveSettingDB("CysariaPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property LatticePhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticePhoneProviderID")
            End If
            ' With nothing stored this reads "2" and CInt returns 2. Stored text outside the
            ' Integer range, such as a number above 2147483647, makes CInt throw OverflowException
            ' on read.
            Return CInt(_Registry.GetSettingDB("LatticePhoneProviderID", "2", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("LatticePhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property DRABEVOPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DRABEVOPhoneProviderID")
            End If
            ' DRABEVOPhoneProviderID and DRABEVONoACHPhoneProviderID are separate keys with
            ' defaults 3 and 13, so saving one does not change the other.
            Return CInt(_Registry.GetSettingDB("DRABEVOPhoneProviderID", "3", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("DRABEVOPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property InfinityPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "InfinityPhoneProviderID")
            End If
            ' Worked case: an unsaved key yields "4", and CInt gives 4; a saved "04" also reads as
            ' 4, because CInt parses the number, not the exact text.
            Return CInt(_Registry.GetSettingDB("InfinityPhoneProviderID", "4", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("InfinityPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property CalbemexPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CalbemexPhoneProviderID")
            End If
            Return CInt(_Registry.GetSettingDB("CalbemexPhoneProviderID", "5", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("CalbemexPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property ICSPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSPhoneProviderID")
            End If
            ' Every provider getter repeats the same three steps in order: register the control
            ' name, read the text with its own numeric fallback, then convert with CInt.
            Return CInt(_Registry.GetSettingDB("ICSPhoneProviderID", "6", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("ICSPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' RALSAVIAPhoneProviderID and TALSALIAPhoneProviderID are distinct keys with defaults 7 and
    ''' 19; their similar names share no stored value.
    ''' </summary>
    Public Property RALSAVIAPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RALSAVIAPhoneProviderID")
            End If
            Return CInt(_Registry.GetSettingDB("RALSAVIAPhoneProviderID", "7", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("RALSAVIAPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property RentanexPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RentanexPhoneProviderID")
            End If
            Return CInt(_Registry.GetSettingDB("RentanexPhoneProviderID", "8", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("RentanexPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Because Add runs before GetSettingDB, the control name is recorded even when the stored text
    ''' then fails CInt conversion and the read throws.
    ''' </summary>
    Public Property CTIPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CTIPhoneProviderID")
            End If
            Return CInt(_Registry.GetSettingDB("CTIPhoneProviderID", "9", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("CTIPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' TelerusPhoneProviderID and TelmatePhoneProviderID are separate keys with defaults 10 and 11,
    ''' each read and saved on its own.
    ''' </summary>
    Public Property TelerusPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelerusPhoneProviderID")
            End If
            Return CInt(_Registry.GetSettingDB("TelerusPhoneProviderID", "10", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("TelerusPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TelmatePhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmatePhoneProviderID")
            End If
            Return CInt(_Registry.GetSettingDB("TelmatePhoneProviderID", "11", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("TelmatePhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property ReliancePhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ReliancePhoneProviderID")
            End If
            ' Worked case: with nothing saved, "12" converts to 12; if 12 were saved under another
            ' provider's key as well, a lookup by that number could not tell the two apart.
            Return CInt(_Registry.GetSettingDB("ReliancePhoneProviderID", "12", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("ReliancePhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property DRABEVONoACHPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DRABEVONoACHPhoneProviderID")
            End If
            Return CInt(_Registry.GetSettingDB("DRABEVONoACHPhoneProviderID", "13", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("DRABEVONoACHPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property LegacyInmatePhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LegacyInmatePhoneProviderID")
            End If
            ' Defaults step from 14 here to 17 in RenmerenInmatePhoneProviderID; no property in
            ' this file defaults to 15 or 16.
            Return CInt(_Registry.GetSettingDB("LegacyInmatePhoneProviderID", "14", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("LegacyInmatePhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property RenmerenInmatePhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RenmerenInmatePhoneProviderID")
            End If
            ' An unsaved key reads "17", which CInt turns into 17; a saved value replaces it for
            ' every later read.
            Return CInt(_Registry.GetSettingDB("RenmerenInmatePhoneProviderID", "17", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("RenmerenInmatePhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property TurnkeyPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TurnkeyPhoneProviderID")
            End If
            ' With nothing saved this returns 18, one below the TALSALIAPhoneProviderID default of
            ' 19.
            Return CInt(_Registry.GetSettingDB("TurnkeyPhoneProviderID", "18", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("TurnkeyPhoneProviderID", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' With no stored value it reads as 19. A ControlName passed here is still recorded in ControlHash.
    ''' </summary>
    Public Property TALSALIAPhoneProviderID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TALSALIAPhoneProviderID")
            End If
            Return CInt(_Registry.GetSettingDB("TALSALIAPhoneProviderID", "19", Globals.GlobalSettings.Database, True, False))
        End Get
		Set(ByVal Value As Integer)
			' Unlike the setters above, this call passes the Database argument by name and leaves
			' out the trailing arguments the others pass, so those parameters take whatever
			' defaults SaveSettingDB declares. It also refers to GlobalSettings without the
			' Globals qualifier used elsewhere in the file.
			_Registry.SaveSettingDB("TALSALIAPhoneProviderID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, Database:=GlobalSettings.Database)
		End Set
    End Property

End Class
