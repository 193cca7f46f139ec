' Holds a set of named settings on UserOptions, each stored through _Registry's GetSettingDB and
' SaveSettingDB under a key string identical to the property name. Every getter can record a
' ControlName-to-key pair in ControlHash, then reads the value using only GlobalSettings.Database.
' Every setter writes the value along with the current site, station and user IDs taken from
' GlobalSettings. The five password properties encrypt with libLockdown's Encryption on write and
' decrypt on read, returning an empty string when the stored text is blank. The four Boolean
' properties rely on Option Strict Off to convert the stored result back to Boolean implicitly.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Windows.Forms
Imports log4net
Imports clDatabase

Partial Public Class UserOptions

    'registry object

    '----------------------------------------------------------------------------
    'Get / Set DRABEVOFlatFilePhoneTimeFilter: determiens how the system trims milliseconds from telco activity records.
    '----------------------------------------------------------------------------
    Public Property DRABEVOFlatFilePhoneTimeFilter(Optional ByVal ControlName As String = "") As String
        Get
            ' ControlName is used only on read. A non-empty name is added to ControlHash together
            ' with this setting's key before the value is fetched, and every getter below repeats
            ' this step. An omitted argument is an empty string and skips the add, but passing
            ' Nothing would throw on .Length.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOFlatFilePhoneTimeFilter")
            ' The read passes the key, an empty second argument, GlobalSettings.Database and two
            ' flags, but no site, station or user ID, which the setter does supply. The result is
            ' returned as raw text for callers to interpret.
            Return _Registry.GetSettingDB("DRABEVOFlatFilePhoneTimeFilter", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Value.ToString adds nothing for a String, but it still throws if Value is Nothing.
            ' The write dereferences GlobalSettings.Site, Station and CurrentUser, so all three
            ' must be populated before any setter runs. Every setter below uses this same trailing
            ' argument list.
            _Registry.SaveSettingDB("DRABEVOFlatFilePhoneTimeFilter", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set CalrevelMediaSalesFilter: result set to limit JIL import to a specific media codes
    '----------------------------------------------------------------------------
    Public Property CalrevelMediaSalesFilter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalrevelMediaSalesFilter")
            ' The filter comes back as one unparsed string. Splitting it into individual media
            ' codes is left to the caller.
            Return _Registry.GetSettingDB("CalrevelMediaSalesFilter", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CalrevelMediaSalesFilter", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set DRABEVOFlatFileHeader: Holds content for the header to be printed at the top
    'of a DRABEVO flat file.
    '----------------------------------------------------------------------------
    Public Property DRABEVOFlatFileHeader(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOFlatFileHeader")
            ' Neither accessor trims, escapes or splits the header text, so it is passed through
            ' in the form it was handed to the setter.
            Return _Registry.GetSettingDB("DRABEVOFlatFileHeader", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("DRABEVOFlatFileHeader", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set QuanerenHaircutFilter: result set to limit GL Reports to items with tran codes
    '----------------------------------------------------------------------------
    Public Property QuanerenHaircutFilter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "QuanerenHaircutFilter")
            ' The value is handed back unvalidated, and no tran-code checking happens here.
            Return _Registry.GetSettingDB("QuanerenHaircutFilter", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("QuanerenHaircutFilter", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set CalbemexSCPPhoneCardItemFilter: DESCR Field contains the Xfer values for the SCP file import
    'XfrItem list is made of ITEM_1:VALUE_1,ITEM_2:VALUE_2,etc.
    '----------------------------------------------------------------------------
    Public Property CalbemexSCPPhoneCardItemFilter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalbemexSCPPhoneCardItemFilter")
            ' The getter does not split the ITEM:VALUE list. For example, "A:1,B:2" is returned as
            ' that single string, and any parsing on ":" and "," happens in the caller.
            Return _Registry.GetSettingDB("CalbemexSCPPhoneCardItemFilter", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CalbemexSCPPhoneCardItemFilter", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set CalbemexSCPFirstCallFree: Determines whether the first call is free on SCP
    '----------------------------------------------------------------------------
    Public Property CalbemexSCPFirstCallFree(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalbemexSCPFirstCallFree")
            ' The second argument here is "N", where the other string settings pass an empty
            ' string. The property is typed String rather than Boolean, so callers compare text
            ' against values such as "N".
            Return _Registry.GetSettingDB("CalbemexSCPFirstCallFree", "N", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CalbemexSCPFirstCallFree", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set DefaultDepositCashDrawerAll: Tells the deposit screens whether to default
    'to selecting ALL drawers
    '----------------------------------------------------------------------------
    Public Property DefaultDepositCashDrawerAll(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DefaultDepositCashDrawerAll")
            ' The property is declared Boolean, but GetSettingDB's result is converted implicitly
            ' because Option Strict is Off. Stored text "False" or "True" converts directly, and a
            ' numeric string such as "1" converts to True. Text such as "Y" would raise
            ' InvalidCastException here.
            Return _Registry.GetSettingDB("DefaultDepositCashDrawerAll", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean.ToString yields "True" or "False", and the getter converts both back
            ' exactly, so a write followed by a read returns the same value.
            _Registry.SaveSettingDB("DefaultDepositCashDrawerAll", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set AutomaticDriveMapping: Whether the user wants to automatically map the REMO drive
    '----------------------------------------------------------------------------
    Public Property AutomaticDriveMapping(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutomaticDriveMapping")
            ' This uses the same implicit String-to-Boolean conversion as
            ' DefaultDepositCashDrawerAll, with "False" as the second argument.
            Return _Registry.GetSettingDB("AutomaticDriveMapping", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Saving only stores the flag; nothing in this setter maps or unmaps a drive.
            _Registry.SaveSettingDB("AutomaticDriveMapping", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set AutomaticDriveMappingPath: The location of the REMO drive
    '----------------------------------------------------------------------------
    Public Property AutomaticDriveMappingPath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutomaticDriveMappingPath")
            ' In Visual Basic the literal "\\" is two backslash characters, because backslash is
            ' not an escape. A read that yields this value therefore contains only a UNC prefix
            ' with no server or share after it.
            Return _Registry.GetSettingDB("AutomaticDriveMappingPath", "\\", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("AutomaticDriveMappingPath", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set AutomaticDriveMappingUser: The access account for the REMO drive
    '----------------------------------------------------------------------------
    Public Property AutomaticDriveMappingUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutomaticDriveMappingUser")
            ' The account name is stored as given, without the encryption applied to
            ' AutomaticDriveMappingPassword. The two are separate keys, so changing one does not
            ' change the other.
            Return _Registry.GetSettingDB("AutomaticDriveMappingUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("AutomaticDriveMappingUser", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set AutomaticDriveMappingPassword: The access password for the REMO drive
    '----------------------------------------------------------------------------
    Public Property AutomaticDriveMappingPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutomaticDriveMappingPassword")
            ' tmpVal holds the stored text exactly as GetSettingDB returned it, which is the
            ' encrypted form written by the setter below.
            Dim tmpVal As String

            'get from the registry
            tmpVal = _Registry.GetSettingDB("AutomaticDriveMappingPassword", "", _
                                            GlobalSettings.Database, True, False)
            'return empty string if empty
            If tmpVal.Trim.Length > 0 Then
                'decryptit
                Return Encryption.Decrypt(tmpVal, "naclftw!!")
            Else
                ' Blank or whitespace-only stored text returns an empty string without calling
                ' Decrypt. For example, stored "   " trims to length 0 and the getter returns "".
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            'encrypt it
            Dim tmpVal As String = libLockdown.Encryption.Encrypt(Value, "naclftw!!")
            ' The encrypted tmpVal is written, not Value, and Value goes to Encrypt without
            ' ToString. The key literal passed here matches the one given to Decrypt in the
            ' getter, so the two literals must be kept identical.
            _Registry.SaveSettingDB("AutomaticDriveMappingPassword", tmpVal, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SelvinixInterfaceServer: sets the name of the ACCESS server to be used for Selvinix jail management
    'Note: this is assumed to use sql server authentication so a password must be set as well
    '----------------------------------------------------------------------------
    Public Property SelvinixInterfaceServer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixInterfaceServer")
            ' Server, user and password for this interface live under three independent keys.
            ' Saving a new server leaves the previously stored user and password in place.
            Return _Registry.GetSettingDB("SelvinixInterfaceServer", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SelvinixInterfaceServer", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SelvinixInterfaceTableName: sets the name of the table used by the Selvinix database
    ' and create by the CIAutoFeeder service to house inmate account information
    '----------------------------------------------------------------------------
    Public Property SelvinixInterfaceTableName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixInterfaceTableName")
            ' This getter passes "INMATE_XFER" as its second argument instead of an empty string.
            Return _Registry.GetSettingDB("SelvinixInterfaceTableName", "INMATE_XFER", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SelvinixInterfaceTableName", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SelvinixInterfaceInmateBondsTableName: sets the name of the table used by
    ' used by the Selvinix system to house inmate bond information
    'Each facility should have a separate table so that each SC site can pick up only
    ' their relevant bond information
    '----------------------------------------------------------------------------
    Public Property SelvinixInterfaceInmateBondsTableName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixInterfaceInmateBondsTableName")
            ' The second argument here is the literal "TECH_BOND_DATA_SNAPSHOT". A site that needs
            ' its own bond table must save a different name through the setter.
            Return _Registry.GetSettingDB("SelvinixInterfaceInmateBondsTableName", "TECH_BOND_DATA_SNAPSHOT", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SelvinixInterfaceInmateBondsTableName", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SelvinixInterfaceUser: Sets the username for the SELVINIX database sql server authentication
    '----------------------------------------------------------------------------
    Public Property SelvinixInterfaceUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixInterfaceUser")
            ' The user name is stored without encryption, while SelvinixInterfacePassword goes
            ' through Encrypt and Decrypt.
            Return _Registry.GetSettingDB("SelvinixInterfaceUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SelvinixInterfaceUser", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SelvinixInterfacePassword: Sets the password for the SELVINIX database sql server authentication
    '----------------------------------------------------------------------------
    Public Property SelvinixInterfacePassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixInterfacePassword")
            ' tmpVal receives the encrypted text, and decryption happens only after the blank
            ' check that follows.
            Dim tmpVal As String

            'get from the registry
            tmpVal = _Registry.GetSettingDB("SelvinixInterfacePassword", "", GlobalSettings.Database, True, False)
            'return empty string if empty
            If tmpVal.Trim.Length > 0 Then
                'decryptit
                Return Encryption.Decrypt(tmpVal, "naclftw!!")
            Else
                ' Whitespace-only or empty stored text short-circuits here, so Decrypt is never
                ' given an empty string.
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            'encrypt it
            Dim tmpVal As String = libLockdown.Encryption.Encrypt(Value, "naclftw!!")
            ' The encrypted form of Value is saved with the same key literal the getter passes to
            ' Decrypt.
            _Registry.SaveSettingDB("SelvinixInterfacePassword", tmpVal, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SelvinixPhoneInterfaceServer: sets the name of the ACCESS server to be used for Selvinix jail phone batching
    'Note: this is assumed to use sql server authentication so a password must be set as well
    '----------------------------------------------------------------------------
    Public Property SelvinixPhoneInterfaceServer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixPhoneInterfaceServer")
            ' This server is kept under its own key, separate from SelvinixInterfaceServer. The
            ' phone-batching and account interfaces can therefore point at different servers.
            Return _Registry.GetSettingDB("SelvinixPhoneInterfaceServer", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SelvinixPhoneInterfaceServer", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SelvinixPhoneInterfaceUser: sets the user for the ACCESS db to be used for Selvinix jail phone batching
    'Note: this is assumed to use sql server authentication so a password must be set as well
    '----------------------------------------------------------------------------
    Public Property SelvinixPhoneInterfaceUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixPhoneInterfaceUser")
            ' The user name is read as plain text and pairs with SelvinixPhoneInterfacePassword,
            ' which is stored encrypted.
            Return _Registry.GetSettingDB("SelvinixPhoneInterfaceUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SelvinixPhoneInterfaceUser", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SelvinixPhoneInterfaceTableName: sets the name of the SQL table used by
    ' used by the Selvinix system to house telephone batching activities for this site
    '----------------------------------------------------------------------------
    Public Property SelvinixPhoneInterfaceTableName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixPhoneInterfaceTableName")
            ' This getter passes "TECH_BOND_DATA_SNAPSHOT" as its second argument, the same
            ' literal the inmate bonds table getter passes.
            Return _Registry.GetSettingDB("SelvinixPhoneInterfaceTableName", "TECH_BOND_DATA_SNAPSHOT", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SelvinixPhoneInterfaceTableName", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SelvinixPhoneInterfacePassword: Sets the password for the SELVINIX database sql server authentication
    '----------------------------------------------------------------------------
    Public Property SelvinixPhoneInterfacePassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixPhoneInterfacePassword")
            ' This follows the same read, blank-check and decrypt sequence as the other password
            ' getters, under the key "SelvinixPhoneInterfacePassword".
            Dim tmpVal As String

            'get from the registry
            tmpVal = _Registry.GetSettingDB("SelvinixPhoneInterfacePassword", "", GlobalSettings.Database, True, False)
            'return empty string if empty
            If tmpVal.Trim.Length > 0 Then
                'decryptit
                Return Encryption.Decrypt(tmpVal, "naclftw!!")
            Else
                ' An empty or whitespace-only stored value yields "" here rather than reaching
                ' Decrypt.
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            'encrypt it
            Dim tmpVal As String = libLockdown.Encryption.Encrypt(Value, "naclftw!!")
            ' Encrypt receives Value directly, and the ciphertext is saved with the same site,
            ' station and user IDs as the other settings.
            _Registry.SaveSettingDB("SelvinixPhoneInterfacePassword", tmpVal, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SyvaRaChargesResidentImportEnabled
    '----------------------------------------------------------------------------
    Public Property SyvaRaChargesResidentImportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SyvaRaChargesResidentImportEnabled")
            ' The Boolean is converted implicitly from the stored result. With "False" as the
            ' second argument, a read that yields that text returns False.
            Return _Registry.GetSettingDB("SyvaRaChargesResidentImportEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' The flag is written as "True" or "False" via Boolean.ToString, which converts back
            ' cleanly on read.
            _Registry.SaveSettingDB("SyvaRaChargesResidentImportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set SyvaRaChargesBondImportEnabled
    '----------------------------------------------------------------------------
    Public Property SyvaRaChargesBondImportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SyvaRaChargesBondImportEnabled")
            ' This flag is stored under its own key, independent of
            ' SyvaRaChargesResidentImportEnabled. Enabling one import leaves the other unchanged.
            Return _Registry.GetSettingDB("SyvaRaChargesBondImportEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SyvaRaChargesBondImportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set DSIEvolutionInterfaceServer: sets the name of the Server to be used for 
    ' DSI jail management
    '----------------------------------------------------------------------------
    Public Property DSIEvolutionInterfaceServer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIEvolutionInterfaceServer")
            ' The DSI Evolution server, user, database and password are read by four separate
            ' getters. A caller assembling a connection from them makes four independent
            ' GetSettingDB calls.
            Return _Registry.GetSettingDB("DSIEvolutionInterfaceServer", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("DSIEvolutionInterfaceServer", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set DSIEvolutionInterfaceUser: Sets the username for the DSI Evolution database sql server authentication
    '----------------------------------------------------------------------------
    Public Property DSIEvolutionInterfaceUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIEvolutionInterfaceUser")
            ' The user name is stored and read as plain text, and only
            ' DSIEvolutionInterfacePassword is encrypted.
            Return _Registry.GetSettingDB("DSIEvolutionInterfaceUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("DSIEvolutionInterfaceUser", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set DSIEvolutionInterfaceDatabase: Sets the DSI database name
    '----------------------------------------------------------------------------
    Public Property DSIEvolutionInterfaceDatabase(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIEvolutionInterfaceDatabase")
            ' The database name passes an empty second argument, so an empty string comes back
            ' when no name has been saved.
            Return _Registry.GetSettingDB("DSIEvolutionInterfaceDatabase", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("DSIEvolutionInterfaceDatabase", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set DSIEvolutionInterfacePassword: Sets the password for the DSI Evolution database sql server authentication
    '----------------------------------------------------------------------------
    Public Property DSIEvolutionInterfacePassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIEvolutionInterfacePassword")
            ' tmpVal is the encrypted stored text for the DSI Evolution password.
            Dim tmpVal As String

            'get from the registry
            tmpVal = _Registry.GetSettingDB("DSIEvolutionInterfacePassword", "", GlobalSettings.Database, True, False)
            'return empty string if empty
            If tmpVal.Trim.Length > 0 Then
                'decryptit
                Return Encryption.Decrypt(tmpVal, "naclftw!!")
            Else
                ' Blank stored text returns "" before any decryption is attempted.
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            'encrypt it
            Dim tmpVal As String = libLockdown.Encryption.Encrypt(Value, "naclftw!!")
            ' The ciphertext from Encrypt is saved, and the key literal matches the one used by
            ' Decrypt in the getter.
            _Registry.SaveSettingDB("DSIEvolutionInterfacePassword", tmpVal, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set OSSIDirectInterfaceServer: sets the name of the Server to be used for 
    ' OSSI jail management
    '----------------------------------------------------------------------------
    Public Property OSSIDirectInterfaceServer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OSSIDirectInterfaceServer")
            ' The OSSI Direct server, user, database and password are four independent keys. Each
            ' one can be updated without touching the others.
            Return _Registry.GetSettingDB("OSSIDirectInterfaceServer", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("OSSIDirectInterfaceServer", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set OSSIDirectInterfaceUser: Sets the username for the OSSI Direct database sql server authentication
    '----------------------------------------------------------------------------
    Public Property OSSIDirectInterfaceUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OSSIDirectInterfaceUser")
            ' The user name is stored as plain text, with no Encrypt call.
            Return _Registry.GetSettingDB("OSSIDirectInterfaceUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("OSSIDirectInterfaceUser", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set OSSIDirectInterfaceDatabase: Sets the OSSI Direct database name
    '----------------------------------------------------------------------------
    Public Property OSSIDirectInterfaceDatabase(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OSSIDirectInterfaceDatabase")
            ' The database name is returned as stored, with an empty second argument like the
            ' server and user.
            Return _Registry.GetSettingDB("OSSIDirectInterfaceDatabase", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("OSSIDirectInterfaceDatabase", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set OSSIDirectInterfacePassword: Sets the password for the OSSI Direct database sql server authentication
    '----------------------------------------------------------------------------
    Public Property OSSIDirectInterfacePassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OSSIDirectInterfacePassword")
            ' tmpVal holds the encrypted form written by the setter below.
            Dim tmpVal As String

            'get from the registry
            tmpVal = _Registry.GetSettingDB("OSSIDirectInterfacePassword", "", GlobalSettings.Database, True, False)
            'return empty string if empty
            If tmpVal.Trim.Length > 0 Then
                'decryptit
                Return Encryption.Decrypt(tmpVal, "naclftw!!")
            Else
                ' Empty or whitespace-only stored text returns "" here without calling Decrypt.
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            'encrypt it
            Dim tmpVal As String = libLockdown.Encryption.Encrypt(Value, "naclftw!!")
            ' The encrypted value is written, and Encrypt is given Value without ToString.
            _Registry.SaveSettingDB("OSSIDirectInterfacePassword", tmpVal, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set BratevioDirectInterfaceServer: sets the name of the Server to be used for 
    ' Bratevio jail management
    '----------------------------------------------------------------------------
    Public Property BratevioDirectInterfaceServer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BratevioDirectInterfaceServer")
            ' The server name is returned exactly as stored, with an empty second argument.
            Return _Registry.GetSettingDB("BratevioDirectInterfaceServer", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("BratevioDirectInterfaceServer", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set BratevioDirectInterfaceUser: Sets the username for the BratevioDirect database sql server authentication
    '----------------------------------------------------------------------------
    Public Property BratevioDirectInterfaceUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BratevioDirectInterfaceUser")
            ' The user name is stored without encryption, using the same write arguments as every
            ' other setter.
            Return _Registry.GetSettingDB("BratevioDirectInterfaceUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("BratevioDirectInterfaceUser", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Get / Set ZuercherWSEndpoint: sets the Endpoint Url to be used for Zuercher DSI jail management Web Service
    '----------------------------------------------------------------------------
    Public Property ZuercherWSEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ZuercherWSEndpoint")
            ' The endpoint URL is kept as a plain string. Neither accessor checks that it is a
            ' well-formed URL, so whatever text the setter received is what the getter returns.
            Return _Registry.GetSettingDB("ZuercherWSEndpoint", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Value.ToString throws if Value is Nothing, so clearing the endpoint requires passing
            ' an empty string rather than Nothing.
            _Registry.SaveSettingDB("ZuercherWSEndpoint", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
            GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

End Class
