Partial Public Class UserOptions
    Private _Registry As clDatabase.Registry


    Public Property AutoPostOnlyItemsWithinSkipWeb(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "AutoPostOnlyItemsWithinSkipWeb")
            End If

            Return CType(Me._Registry.GetSettingDB("AutoPostOnlyItemsWithinSkipWeb", "False", Globals.GlobalSettings.Database, True), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("AutoPostOnlyItemsWithinSkipWeb", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property AutoCreditPostingSetting(Optional ByVal ControlName As String = "") As AutoCreditPosting
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "AutoCreditPostingSetting")
            End If

            Return CType(CInt(Me._Registry.GetSettingDB("AutoCreditPostingSetting", "0", Globals.GlobalSettings.Database)), AutoCreditPosting)
        End Get
        Set(ByVal Value As AutoCreditPosting)
            Me._Registry.SaveSettingDB("AutoCreditPostingSetting", CStr(CInt(Value)), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property AutoCreditPostingTime(Optional ByVal ControlName As String = "") As System.DateTime
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "AutoCreditPostingTime")
            End If

            Return CType(Me._Registry.GetSettingDB("AutoCreditPostingTime", "1/1/1900", Globals.GlobalSettings.Database), Date)
        End Get
        Set(ByVal Value As System.DateTime)
            Me._Registry.SaveSettingDB("AutoCreditPostingTime", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property AutoCreditPostingDayOfWeek(Optional ByVal ControlName As String = "") As AutoCreditPostingDays
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "AutoCreditPostingDayOfWeek")
            End If

            Return CType(CInt(Me._Registry.GetSettingDB("AutoCreditPostingDayOfWeek", CStr(1), Globals.GlobalSettings.Database)), AutoCreditPostingDays)
        End Get
        Set(ByVal Value As AutoCreditPostingDays)
            Me._Registry.SaveSettingDB("AutoCreditPostingDayOfWeek", CStr(CInt(Value)), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property AutoCreditPostingLastRun(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "AutoCreditPostingLastRun")
            End If

            Return CType(Me._Registry.GetSettingDB("AutoCreditPostingLastRun", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, True), Date)
        End Get
        Set(ByVal Value As Date)
            Me._Registry.SaveSettingDB("AutoCreditPostingLastRun", CStr(Value), clDatabase.Registry.Priority.User, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PasswordMinDigits(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordMinDigits")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordMinDigits", "5", Globals.GlobalSettings.Database), Integer)
        End Get
        Set(ByVal Value As Integer)
            Me._Registry.SaveSettingDB("PasswordMinDigits", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordRequireNumbers(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordRequireNumbers")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordRequireNumbers", "False", Globals.GlobalSettings.Database), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("PasswordRequireNumbers", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordRequireSymbols(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordRequireSymbols")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordRequireSymbols", "False", Globals.GlobalSettings.Database), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("PasswordRequireSymbols", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordRequireLetters(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordRequireLetters")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordRequireLetters", "False", Globals.GlobalSettings.Database), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("PasswordRequireLetters", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordRequireReset(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordRequireReset")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordRequireReset", "False", Globals.GlobalSettings.Database), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("PasswordRequireReset", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordRequireResetDays(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordRequireResetDays")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordRequireResetDays", CStr(90), Globals.GlobalSettings.Database), Integer)
        End Get
        Set(ByVal Value As Integer)
            Me._Registry.SaveSettingDB("PasswordRequireResetDays", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordRequireResetDaysNotice(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordRequireResetDaysNotice")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordRequireResetDaysNotice", CStr(3), Globals.GlobalSettings.Database), Integer)
        End Get
        Set(ByVal Value As Integer)
            Me._Registry.SaveSettingDB("PasswordRequireResetDaysNotice", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordRequireDifferentThanPrevious(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordRequireDifferentThanPrevious")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordRequireDifferentThanPrevious", "False", Globals.GlobalSettings.Database), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("PasswordRequireDifferentThanPrevious", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordRequireDifferentThanPreviousAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordRequireDifferentThanPreviousAmount")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordRequireDifferentThanPreviousAmount", CStr(3), Globals.GlobalSettings.Database), Integer)
        End Get
        Set(ByVal Value As Integer)
            Me._Registry.SaveSettingDB("PasswordRequireDifferentThanPreviousAmount", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordLockoutAfterFailedAttempts(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordLockoutAfterFailedAttempts")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordLockoutAfterFailedAttempts", "False", Globals.GlobalSettings.Database), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("PasswordLockoutAfterFailedAttempts", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PasswordLockoutAfterFailedAttemptsAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "PasswordLockoutAfterFailedAttemptsAmount")
            End If

            Return CType(Me._Registry.GetSettingDB("PasswordLockoutAfterFailedAttemptsAmount", CStr(3), Globals.GlobalSettings.Database), Integer)
        End Get
        Set(ByVal Value As Integer)
            Me._Registry.SaveSettingDB("PasswordLockoutAfterFailedAttemptsAmount", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusInterfaceEnabled")
            End If

            Return CType(Me._Registry.GetSettingDB("SpillmanWS62PlusInterfaceEnabled", "False", Globals.GlobalSettings.Database, True), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusLastImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusLastImport")
            End If

            Return CType(Me._Registry.GetSettingDBSafe("SpillmanWS62PlusLastImport", "1/1/1900", Globals.GlobalSettings.Database), Date)
        End Get
        Set(ByVal Value As Date)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusLastImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusTimeDateRecordLastModified(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusTimeDateRecordLastModified")
            End If

            Return Me._Registry.GetSettingDB("SpillmanWS62PlusTimeDateRecordLastModified", "", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusTimeDateRecordLastModified", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusCreatePhoneOrderID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusCreatePhoneOrderID")
            End If

            Return CType(Me._Registry.GetSettingDB("SpillmanWS62PlusCreatePhoneOrderID", "True", Globals.GlobalSettings.Database, True), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusCreatePhoneOrderID", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusAutomaticCloseEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusAutomaticCloseEnabled")
            End If

            Return CType(Me._Registry.GetSettingDB("SpillmanWS62PlusAutomaticCloseEnabled", "True", Globals.GlobalSettings.Database, True), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusAutomaticCloseEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusNameNumberConversion(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusNameNumberConversion")
            End If

            Return CType(Me._Registry.GetSettingDB("SpillmanWS62PlusNameNumberConversion", "False", Globals.GlobalSettings.Database, True), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusNameNumberConversion", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusUseInmateNumberPrimary(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusUseInmateNumberPrimary")
            End If

            Return CType(Me._Registry.GetSettingDB("SpillmanWS62PlusUseInmateNumberPrimary", "False", Globals.GlobalSettings.Database, True), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusUseInmateNumberPrimary", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusEndpoint")
            End If

            Return Me._Registry.GetSettingDB("SpillmanWS62PlusEndpoint", "", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusEndpoint", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusUsername(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusUsername")
            End If

            Return Me._Registry.GetSettingDB("SpillmanWS62PlusUsername", "", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusUsername", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusLocationDelimiter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusLocationDelimiter")
            End If

            Return Me._Registry.GetSettingDB("SpillmanWS62PlusLocationDelimiter", "", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusLocationDelimiter", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusUseCurrentBooking(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusUseCurrentBooking")
            End If

            Return CType(Me._Registry.GetSettingDB("SpillmanWS62PlusUseCurrentBooking", "False", Globals.GlobalSettings.Database), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusUseCurrentBooking", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusPhoneOrderIDFromNameNumber(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusPhoneOrderIDFromNameNumber")
            End If

            Return CType(Me._Registry.GetSettingDB("SpillmanWS62PlusPhoneOrderIDFromNameNumber", "False", Globals.GlobalSettings.Database), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusPhoneOrderIDFromNameNumber", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SpillmanWS62PlusPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                Me.ControlHash.Add(ControlName, "SpillmanWS62PlusPassword")
            End If

            Return Me._Registry.GetSettingDB("SpillmanWS62PlusPassword", "", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            Me._Registry.SaveSettingDB("SpillmanWS62PlusPassword", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

End Class
