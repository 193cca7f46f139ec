' Exposes configuration values as properties of UserOptions, each read from and written to the
' settings database through _Registry. Every getter can first record which form control is bound
' to which setting key in ControlHash, so a form can read values and later know which setting each
' control maps to. Every setter tags the write with the current site, station and user IDs taken
' from Globals.GlobalSettings. One password property encrypts on write and decrypts on read. The
' others hand their values to _Registry as given, and integer and boolean properties rely on
' implicit conversion between the stored value and the property type.
Imports clDatabase

Partial Public Class UserOptions





    ''' <summary>
    ''' ControlName is used only by the getter. Passing an empty string, which is the default, reads
    ''' the value without touching ControlHash, and the setter ignores the parameter entirely.
    ''' </summary>
    Public Property SpillmanWSUsername(Optional ByVal ControlName As String = "") As String
        Get
            ' Pairs the caller's control with this property's setting key. The key string here
            ' must match the one in the getter and setter below, or a control bound through the
            ' getter would be linked to a different row than the one being read and saved.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWSUsername")
            ' The default argument is left empty, so a missing row yields whatever GetSettingDB
            ' falls back to. Only some getters further down pass a fourth argument.
            Return _Registry.GetSettingDB("SpillmanWSUsername",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            ' Arguments run key, value, site, station, user, an omitted slot, True, then database.
            ' Every setter in the class follows this order, and the integer setters add one more
            ' trailing True.
            _Registry.SaveSettingDB("SpillmanWSUsername", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property SpillmanWSLocationDelimiter(Optional ByVal ControlName As String = "") As String
        Get
            ' Registers the control under the same key the getter and setter use on the next
            ' lines, so ControlHash and the stored row stay in step.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWSLocationDelimiter")
            ' The delimiter is returned as raw text; splitting on it is left to callers, so an
            ' empty value reaches them unchanged.
            Return _Registry.GetSettingDB("SpillmanWSLocationDelimiter",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SpillmanWSLocationDelimiter", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property SpillmanWSPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWSPassword")
            Return _Registry.GetSettingDB("SpillmanWSPassword",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SpillmanWSPassword", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property SpillmanWS46Endpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS46Endpoint")
            ' No fallback value is supplied here, unlike the endpoint properties further down that
            ' pass a literal URL as the default.
            Return _Registry.GetSettingDB("SpillmanWS46Endpoint",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SpillmanWS46Endpoint", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property


    ''' <summary>
    ''' The timestamp is kept as a plain string. This code neither parses nor formats it, so
    ''' whatever writes it must use the same format the reader expects.
    ''' </summary>
    Public Property SpillmanWS46TimeDateRecordLastModified(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS46TimeDateRecordLastModified")
            ' Read like the other string settings, with the default slot empty.
            Return _Registry.GetSettingDB("SpillmanWS46TimeDateRecordLastModified",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SpillmanWS46TimeDateRecordLastModified", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property SpillmanWS46Username(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS46Username")
            Return _Registry.GetSettingDB("SpillmanWS46Username",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SpillmanWS46Username", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property SpillmanWS46LocationDelimiter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS46LocationDelimiter")
            Return _Registry.GetSettingDB("SpillmanWS46LocationDelimiter",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SpillmanWS46LocationDelimiter", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Unlike its neighbours, this property keeps its value encrypted in the database. The getter
    ''' and setter must pass the same key argument to Decrypt and Encrypt, or values written before
    ''' a change can no longer be read back.
    ''' </summary>
    Public Property SpillmanWS46Password(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS46Password")

            Dim encryptedPassword As String
            ' Reads with an explicit empty default and a fourth argument of True, so a missing row
            ' comes back as "" and reaches the blank check below.
            encryptedPassword = _Registry.GetSettingDB("SpillmanWS46Password", "", Globals.GlobalSettings.Database, True)
            ' A missing row, an empty value or whitespace such as "   " trims to length 0 and
            ' returns "" without calling Decrypt. Decrypt is only reached with non-blank stored
            ' text.
            If encryptedPassword.Trim.Length > 0 Then
                Return Encryption.Decrypt(encryptedPassword, "ENCRYPTION_KEY_PLACEHOLDER")
            Else
                Return ""
            End If

        End Get
        Set(ByVal Value As String)
            Dim encryptedPassword As String
            ' Encrypt runs on every assignment, including an empty Value. Clearing the password
            ' therefore stores encrypted text rather than a blank row, and reading it back goes
            ' through Decrypt instead of the blank shortcut.
            encryptedPassword = Encryption.Encrypt(Value, "ENCRYPTION_KEY_PLACEHOLDER")
            _Registry.SaveSettingDB("SpillmanWS46Password", encryptedPassword, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' An integer property over a store that is written as text. The getter's default is the string
    ''' "1440", which is 1440 minutes or 24 hours, and the value GetSettingDB returns is converted
    ''' implicitly to Integer on return.
    ''' </summary>
    Public Property SpillmanWS46UpdateOffsetInMinutes(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS46UpdateOffsetInMinutes")
            ' The fourth argument True appears here and in the other integer getters, plus the
            ' password and fee-flag getters.
            Return _Registry.GetSettingDB("SpillmanWS46UpdateOffsetInMinutes", "1440", Globals.GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Integer)
            ' Value.ToString stores 30 as "30". The extra trailing True is passed only by the
            ' integer setters and by the last boolean setter in the class.
            _Registry.SaveSettingDB("SpillmanWS46UpdateOffsetInMinutes", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database, True)
        End Set
    End Property

    Public Property CysariaWSUserID(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysariaWSUserID")
            ' A plain string setting with no default and no conversion.
            Return _Registry.GetSettingDB("CysariaWSUserID",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CysariaWSUserID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property RelianceInternalDebitTimeEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RelianceInternalDebitTimeEndpoint")
            ' The literal URL is passed as the fallback for when nothing has been saved. Changing
            ' it alters what unsaved installations read, not values already stored.
            Return _Registry.GetSettingDB("RelianceInternalDebitTimeEndpoint", "https://deposits.kioskvendor.example/services/reliancedebittimeproxy.asmx?WSDL", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("RelianceInternalDebitTimeEndpoint", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property DebitCardEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebitCardEndpoint")
            ' Like the endpoint above, this one has a built-in fallback URL rather than an empty
            ' default.
            Return _Registry.GetSettingDB("DebitCardEndpoint", "https://secure.kioskvendor.example/SecureService/DebitCards.asmx", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("DebitCardEndpoint", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property RelianceDebitTimeEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RelianceDebitTimeEndpoint")
            ' This endpoint has no fallback, so callers must handle whatever GetSettingDB returns
            ' for a missing row.
            Return _Registry.GetSettingDB("RelianceDebitTimeEndpoint", , Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("RelianceDebitTimeEndpoint", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property RelianceDebitTimeVendorID(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RelianceDebitTimeVendorID")
            ' The vendor ID is typed String with the text default "0", not Integer, so callers
            ' that need a number must convert it themselves.
            Return _Registry.GetSettingDB("RelianceDebitTimeVendorID", "0", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("RelianceDebitTimeVendorID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property ReliancePhoneTimeEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReliancePhoneTimeEnabled")
            ' Boolean getter with False as the default. The stored value is converted to Boolean
            ' on return, so stored text must be something VB can convert, such as "True" or
            ' "False".
            Return _Registry.GetSettingDB("ReliancePhoneTimeEnabled", False, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' The Boolean itself is handed to SaveSettingDB here, whereas the last property in the
            ' class converts with ToString before saving.
            _Registry.SaveSettingDB("ReliancePhoneTimeEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property RelianceCertificateName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RelianceCertificateName")
            ' The default is a host name kept as plain text; this code does not validate it.
            Return _Registry.GetSettingDB("RelianceCertificateName", "itds.reliancetelephone.com", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("RelianceCertificateName", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property RALSAVIADebitTimeEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RALSAVIADebitTimeEndpoint")
            ' Another endpoint with a literal fallback URL, read and saved as a plain string.
            Return _Registry.GetSettingDB("RALSAVIADebitTimeEndpoint", "https://ws.ralsavia.com/WebServices/StellarCommissary?wsdl", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("RALSAVIADebitTimeEndpoint", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property RALSAVIAUserName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RALSAVIAUserName")
            ' Plain string setting with no default, read the same way as the other user name
            ' properties.
            Return _Registry.GetSettingDB("RALSAVIAUserName",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("RALSAVIAUserName", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property TelmateDebitUserName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmateDebitUserName")
            Return _Registry.GetSettingDB("TelmateDebitUserName",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TelmateDebitUserName", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property RALSAVIAPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RALSAVIAPassword")
            Return _Registry.GetSettingDB("RALSAVIAPassword",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("RALSAVIAPassword", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property


    Public Property TelmateDebitPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmateDebitPassword")
            ' Read with the same plain pattern as the other user name and password properties,
            ' with no fourth argument.
            Return _Registry.GetSettingDB("TelmateDebitPassword",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TelmateDebitPassword", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property CTIUserName(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CTIUserName")
            Return _Registry.GetSettingDB("CTIUserName",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CTIUserName", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property CTIPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CTIPassword")
            Return _Registry.GetSettingDB("CTIPassword",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CTIPassword", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property CysariaWSUserKey(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysariaWSUserKey")
            ' Plain string setting; the value is saved exactly as assigned.
            Return _Registry.GetSettingDB("CysariaWSUserKey",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CysariaWSUserKey", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property


    ''' <summary>
    ''' Integer setting with text default "0", so an unset length reads as 0. Callers decide what a
    ''' zero length means.
    ''' </summary>
    Public Property ICSEnforcerIDLength(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ICSEnforcerIDLength")
            ' Converted implicitly to Integer on return, like the offset property above.
            Return _Registry.GetSettingDB("ICSEnforcerIDLength", "0", Globals.GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("ICSEnforcerIDLength", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database, True)
        End Set
    End Property

    Public Property GTLVACIIDLength(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLVACIIDLength")
            ' Same integer pattern as the length above: default "0", fourth argument True, and the
            ' setter stores Value.ToString.
            Return _Registry.GetSettingDB("GTLVACIIDLength", "0", Globals.GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("GTLVACIIDLength", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database, True)
        End Set
    End Property

    Public Property ICSEnforcerExportPath(Optional ByVal ControlName As String = "") As String
        Get
            ' The key string used here and in the getter and setter is not the property name.
            ' Renaming the property is harmless, but changing the key string would stop existing
            ' saved paths from being read.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ICSEnforcerPath")
            Return _Registry.GetSettingDB("ICSEnforcerPath",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ICSEnforcerPath", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property ExportSiteCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ExportSiteCode")
            ' Plain string setting with no default, saved with the usual site, station and user
            ' tags.
            Return _Registry.GetSettingDB("ExportSiteCode",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ExportSiteCode", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>Site codes to exclude from export</summary>
    Public Property ExcludeExportSiteCodes(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ExcludeExportSiteCodes")
            ' An explicit String.Empty default makes an unset list read as "". This code does not
            ' split or parse the list, so its separator format is up to callers.
            Return _Registry.GetSettingDB("ExcludeExportSiteCodes", String.Empty, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ExcludeExportSiteCodes", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property


    Public Property ExportVendorCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ExportVendorCode")
            ' Plain string setting, read without a default.
            Return _Registry.GetSettingDB("ExportVendorCode",, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ExportVendorCode", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property AssignRandomPIN(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AssignRandomPIN")
            ' Boolean with default False. Nothing here links it to the book-reopen flag below;
            ' both are read independently.
            Return _Registry.GetSettingDB("AssignRandomPIN", False, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("AssignRandomPIN", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property CysariaDebitTimeFeeAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysariaDebitTimeFeeAmount")
            ' Integer fee with default "0". No unit is attached in this code, so callers define
            ' what the number counts.
            Return _Registry.GetSettingDB("CysariaDebitTimeFeeAmount", "0", Globals.GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Integer)
            ' Stored as text through Value.ToString with the trailing True, matching the other
            ' integer setters.
            _Registry.SaveSettingDB("CysariaDebitTimeFeeAmount", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database, True)
        End Set
    End Property

    Public Property AssignRandomPINOnlyOnBookReopen(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AssignRandomPINOnlyOnBookReopen")
            ' A separate boolean with default False. Any rule combining it with AssignRandomPIN
            ' lives in the code that reads both flags.
            Return _Registry.GetSettingDB("AssignRandomPINOnlyOnBookReopen", False, Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("AssignRandomPINOnlyOnBookReopen", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property ChargeCysariaDebitTimeFee(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ChargeCysariaDebitTimeFee")
            ' Unlike the other boolean getters, this one passes a fourth argument of True. Its
            ' setter below stores value.ToString, so True is saved as "True". It is also the only
            ' setter that fills the sixth slot, with True, and adds a final "" argument.
            Return _Registry.GetSettingDB("ChargeCysariaDebitTimeFee", False, Globals.GlobalSettings.Database, True)
        End Get
        Set(value As Boolean)
            ' Site, station and user IDs are read from Globals when the assignment runs, so the
            ' row records whoever is logged in at that moment.
            _Registry.SaveSettingDB("ChargeCysariaDebitTimeFee", value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

End Class
