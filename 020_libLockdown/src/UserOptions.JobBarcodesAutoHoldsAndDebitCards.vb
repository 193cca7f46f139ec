' Exposes job barcode, auto-hold, debit card, export and Transysa settings as properties of
' UserOptions, each backed by one key in a registry that _Registry keeps in the database. Every
' getter reads its key with GetSettingDB, supplying a fallback, and converts what comes back to
' the property's type on return. Every setter writes back with SaveSettingDB, passing either site,
' station and user IDs or a priority level. A getter given a non-empty control name also records
' that name against the setting key in the shared ControlHash. Some getters skip a name that is
' already present and others add it unconditionally, so a repeated named read succeeds in one
' group and throws in the other.
Imports clDatabase.Registry

Partial Public Class UserOptions



    ''' <summary>
    ''' Boolean flag with the text fallback "False". The setter's Boolean.ToString writes "True" or
    ''' "False", which the getter's conversion turns back into the same Boolean.
    ''' </summary>
    Property ReversePaygradeLevels(Optional ControlName As String = "") As Boolean
        Get
            ' ControlName defaults to an empty string, so leaving it out skips registration.
            ' Passing Nothing explicitly throws NullReferenceException on Length.
            If ControlName.Length > 0 Then
                ' Hashtable.Add throws ArgumentException when the key is already present, so
                ' reading this property twice with the same control name fails. The getters that
                ' test Contains first keep the first mapping instead.
                ControlHash.Add(ControlName, "ReversePaygradeLevels")
            End If
            ' Reads pass only the key, the fallback and the database, with no site, station or
            ' user ID, so any choice between saved rows is made inside the registry call rather
            ' than here.
            Return _Registry.GetSettingDB("ReversePaygradeLevels", "False", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            ' Setters save under the current site, station and user IDs, so GlobalSettings.Site,
            ' Station and CurrentUser must be set before any write.
            _Registry.SaveSettingDB("ReversePaygradeLevels", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Follows the ReversePaygradeLevels pattern: unguarded registration, a "False" fallback, and
    ''' the flag saved as "True" or "False".
    ''' </summary>
    Property JobAssignmentByBarcodeEnable(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' The value mapped to the control name is the setting key itself, the same text
                ' passed to GetSettingDB and SaveSettingDB, so the map leads from a control to its
                ' stored setting.
                ControlHash.Add(ControlName, "JobAssignmentByBarcodeEnable")
            End If
            Return _Registry.GetSettingDB("JobAssignmentByBarcodeEnable", "False", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("JobAssignmentByBarcodeEnable", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The fallback here is the number 10 rather than text, while the setter saves text. For
    ''' example, 12 is saved as "12" and reads back as 12.
    ''' </summary>
    Property JobAssignmentBarcodePaddingLength(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "JobAssignmentBarcodePaddingLength")
            End If
            ' Until a value is saved, reads return 10.
            Return _Registry.GetSettingDB("JobAssignmentBarcodePaddingLength", 10, GlobalSettings.Database)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("JobAssignmentBarcodePaddingLength", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The payment mode is an enum stored by its number. A member whose value is 2 is saved as "2",
    ''' and reading "2" converts back to that same member.
    ''' </summary>
    Property JobAssignmentBarcodePaymentMode(Optional ControlName As String = "") As JobPayGrade.PayTypes
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "JobAssignmentBarcodePaymentMode")
            End If
            ' With nothing saved, the fallback 0 converts to the enum member valued 0, or to the
            ' bare value 0 if no member has it.
            Return _Registry.GetSettingDB("JobAssignmentBarcodePaymentMode", 0, GlobalSettings.Database)
        End Get
        Set(Value As JobPayGrade.PayTypes)
            ' The "D" format writes the enum's numeric value rather than its name, which matches
            ' the numeric fallback 0 the getter uses.
            _Registry.SaveSettingDB("JobAssignmentBarcodePaymentMode", Value.ToString("D"), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Reads give 1 while no value is stored for this key.
    ''' </summary>
    Property JobAssignmentBarcodePaymentLength(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "JobAssignmentBarcodePaymentLength")
            End If
            ' The fallback here is 1, unlike the 0 used by the other numeric settings.
            Return _Registry.GetSettingDB("JobAssignmentBarcodePaymentLength", 1, GlobalSettings.Database)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("JobAssignmentBarcodePaymentLength", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Like the payment mode, the resident wristband ID type is an enum stored by its number, with
    ''' a fallback of 0.
    ''' </summary>
    Property ResidentWristbandIDType(Optional ControlName As String = "") As FinancialEntity.ResidentIDTypes
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ResidentWristbandIDType")
            End If
            ' Reading uses the same three-argument call as the other getters, even though the
            ' setter writes at site priority.
            Return _Registry.GetSettingDB("ResidentWristbandIDType", 0, GlobalSettings.Database)
        End Get
        Set(Value As FinancialEntity.ResidentIDTypes)
            ' Saved at site priority through the priority overload, instead
            ' of the site, station and user IDs the other setters pass.
            _Registry.SaveSettingDB("ResidentWristbandIDType", Value.ToString("D"), clDatabase.Registry.Priority.Site, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' EnableHoldInterface and the three auto-hold flags after it share one pattern. Each reads
    ''' False until True is saved.
    ''' </summary>
    Property EnableHoldInterface(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableHoldInterface")
            End If
            Return _Registry.GetSettingDB("EnableHoldInterface", "False", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EnableHoldInterface", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Cash, check and money order each have their own flag, threshold and day count, read and
    ''' written separately. Nothing in this class ties a threshold or day count to its flag.
    ''' </summary>
    Property EnableAutoHoldCash(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableAutoHoldCash")
            End If
            Return _Registry.GetSettingDB("EnableAutoHoldCash", "False", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EnableAutoHoldCash", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Check counterpart of EnableAutoHoldCash, under its own key.
    ''' </summary>
    Property EnableAutoHoldCheck(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableAutoHoldCheck")
            End If
            Return _Registry.GetSettingDB("EnableAutoHoldCheck", "False", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EnableAutoHoldCheck", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Money order counterpart of the cash and check flags.
    ''' </summary>
    Property EnableAutoHoldMoneyOrder(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableAutoHoldMoneyOrder")
            End If
            Return _Registry.GetSettingDB("EnableAutoHoldMoneyOrder", "False", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EnableAutoHoldMoneyOrder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The thresholds are Long while the AutoHoldDays settings are Integer. The setters store the
    ''' plain number through ToString, so a saved value larger than Integer range would only read
    ''' back correctly through these Long properties.
    ''' </summary>
    Property AutoHoldThresholdCash(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoHoldThresholdCash")
            End If
            ' The fallback is passed as text here, where the padding and payment settings pass
            ' numbers. Either way the result is converted to Long, so "0" reads as 0.
            Return _Registry.GetSettingDB("AutoHoldThresholdCash", "0", GlobalSettings.Database)
        End Get
        Set(Value As Long)
            ' No range check is applied, so a negative threshold such as -5 is saved as "-5" and
            ' reads back as -5.
            _Registry.SaveSettingDB("AutoHoldThresholdCash", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Same Long threshold pattern as the cash threshold, under the check key.
    ''' </summary>
    Property AutoHoldThresholdCheck(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoHoldThresholdCheck")
            End If
            Return _Registry.GetSettingDB("AutoHoldThresholdCheck", "0", GlobalSettings.Database)
        End Get
        Set(Value As Long)
            _Registry.SaveSettingDB("AutoHoldThresholdCheck", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Same Long threshold pattern, under the money order key.
    ''' </summary>
    Property AutoHoldThresholdMoneyOrder(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoHoldThresholdMoneyOrder")
            End If
            Return _Registry.GetSettingDB("AutoHoldThresholdMoneyOrder", "0", GlobalSettings.Database)
        End Get
        Set(Value As Long)
            _Registry.SaveSettingDB("AutoHoldThresholdMoneyOrder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes a whole number of days. With the fallback "0", the result is 0 until a
    ''' value is saved.
    ''' </summary>
    Property AutoHoldDaysCash(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoHoldDaysCash")
            End If
            ' The text fallback "0" converts to the Integer 0 on return.
            Return _Registry.GetSettingDB("AutoHoldDaysCash", "0", GlobalSettings.Database)
        End Get
        Set(Value As Integer)
            ' No range check is applied, so a day count of -1 is saved as "-1" and reads back as
            ' -1.
            _Registry.SaveSettingDB("AutoHoldDaysCash", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Check day count, following the cash day count pattern.
    ''' </summary>
    Property AutoHoldDaysCheck(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoHoldDaysCheck")
            End If
            Return _Registry.GetSettingDB("AutoHoldDaysCheck", "0", GlobalSettings.Database)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("AutoHoldDaysCheck", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Money order day count, following the cash day count pattern.
    ''' </summary>
    Property AutoHoldDaysMoneyOrder(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoHoldDaysMoneyOrder")
            End If
            Return _Registry.GetSettingDB("AutoHoldDaysMoneyOrder", "0", GlobalSettings.Database)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("AutoHoldDaysMoneyOrder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain integer. Reads give 0 until an ID has been saved.
    ''' </summary>
    Property WVChildSupportFundID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WVChildSupportFundID")
            End If
            ' Because the fallback is "0", the caller sees the same result for an unsaved fund ID
            ' as for a saved 0.
            Return _Registry.GetSettingDB("WVChildSupportFundID", "0", GlobalSettings.Database)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("WVChildSupportFundID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' From here on, except for LastLTProductUpload, getters check ControlHash before adding. A
    ''' control already mapped to a different setting keeps that mapping silently, so the map can
    ''' name a key other than the one this getter read.
    ''' </summary>
    Property DebitAgencyFundID(Optional ControlName As String = "") As Integer
        Get
            ' The Contains guard makes repeated reads with the same control name harmless; the
            ' setting first registered for a name stays.
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then
                ControlHash.Add(ControlName, "DebitAgencyFundID")
            End If
            Return _Registry.GetSettingDB("DebitAgencyFundID", "0", GlobalSettings.Database)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("DebitAgencyFundID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Integer setting with the text fallback "0" and guarded registration.
    ''' </summary>
    Property DebitCardLibrary(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then
                ControlHash.Add(ControlName, "DebitCardLibrary")
            End If
            Return _Registry.GetSettingDB("DebitCardLibrary", "0", GlobalSettings.Database)
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("DebitCardLibrary", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Property DebitCardsEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then
                ControlHash.Add(ControlName, "DebitCardsEnabled")
            End If
            ' The fallback is written "FALSE" in capitals. Boolean conversion ignores case, so it
            ' reads as False, just like "False" elsewhere.
            Return _Registry.GetSettingDB("DebitCardsEnabled", "FALSE", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("DebitCardsEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The key is not a literal but the text held in _DebitCardBarcodeScanner. Registration, read
    ''' and write all use that field, so they stay in step only while its value does not change
    ''' between calls.
    ''' </summary>
    Property DebitCardBarcodeScanner(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then
                ' The value registered for the control is whatever key _DebitCardBarcodeScanner
                ' holds at the time of the read.
                ControlHash.Add(ControlName, _DebitCardBarcodeScanner)
            End If
            Return _Registry.GetSettingDB(_DebitCardBarcodeScanner, "False", GlobalSettings.Database)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB(_DebitCardBarcodeScanner, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Like the barcode scanner flag, this takes its key from a field, _EnforceFullBatchImport,
    ''' which registration, read and write all share.
    ''' </summary>
    Property EnforceFullBatchImport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then
                ControlHash.Add(ControlName, _EnforceFullBatchImport)
            End If
            ' This is the only flag here whose fallback is "True", so full-batch enforcement stays
            ' on until a False is saved.
            Return _Registry.GetSettingDB(_EnforceFullBatchImport, "True", GlobalSettings.Database)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB(_EnforceFullBatchImport, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Guarded Boolean flag with a capitalised fallback. This class only stores and returns it;
    ''' nothing here checks the day of the week.
    ''' </summary>
    Property FirstCitizensPreventWeekendExports(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then
                ControlHash.Add(ControlName, "FirstCitizensPreventWeekendExports")
            End If
            Return _Registry.GetSettingDB("FirstCitizensPreventWeekendExports", "FALSE", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("FirstCitizensPreventWeekendExports", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property


    ''' <summary>
    ''' The key comes from the field sLastLTProductUpload. The Date type depends on converting the
    ''' stored value back to a Date on return.
    ''' </summary>
    Property LastLTProductUpload(Optional ControlName As String = "") As Date
        Get
            ' There is no Contains check here, so a second read with the same control name throws.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, sLastLTProductUpload)
            End If

            ' The fallback text has both day and month as 01, so it converts to the same midnight
            ' value under either day-month order. Stored text that the current culture cannot read
            ' as a date fails this conversion.
            Return _Registry.GetSettingDB(sLastLTProductUpload, "01-01-1900 0:00:00", GlobalSettings.Database)
        End Get
        Set(value As Date)
            ' Passes the Date itself rather than text, and passes False as the seventh argument,
            ' as TriggerProductUpload's setter does. The other setters pass True there.
            _Registry.SaveSettingDB(sLastLTProductUpload, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, False, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Guarded Boolean flag that reads False until True is saved.
    ''' </summary>
    Property TriggerProductUpload(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then
                ControlHash.Add(ControlName, "TriggerProductUpload")
            End If
            Return _Registry.GetSettingDB("TriggerProductUpload", "FALSE", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            ' Like LastLTProductUpload, this passes False as the seventh argument, where the other
            ' setters pass True.
            _Registry.SaveSettingDB("TriggerProductUpload", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, False, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Guarded Boolean flag with the capitalised fallback "FALSE", saved with True in both trailing
    ''' arguments like most setters.
    ''' </summary>
    Property EnableAutoExport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then
                ControlHash.Add(ControlName, "EnableAutoExport")
            End If
            Return _Registry.GetSettingDB("EnableAutoExport", "FALSE", GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EnableAutoExport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The four Transysa settings are strings with an empty-string fallback, so an unset value
    ''' reads as a zero-length string rather than Nothing.
    ''' </summary>
    Property TransysaANI(Optional ControlName As String = "") As String
        Get
            ' On a Hashtable, ContainsKey behaves the same as the Contains used by the other
            ' guarded getters.
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then
                ControlHash.Add(ControlName, "TransysaANI")
            End If
            ' This group of getters passes an extra False argument to GetSettingDB that the other
            ' getters omit.
            Return _Registry.GetSettingDB("TransysaANI", "", GlobalSettings.Database, False)
        End Get
        Set(Value As String)
            ' Value.ToString on a Nothing string throws NullReferenceException, so Nothing cannot
            ' be saved through this setter.
            _Registry.SaveSettingDB("TransysaANI", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Uses the same ContainsKey guard, empty fallback and extra False read argument as
    ''' TransysaANI, under its own key.
    ''' </summary>
    Property TransysaAgentNumber(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then
                ControlHash.Add(ControlName, "TransysaAgentNumber")
            End If
            Return _Registry.GetSettingDB("TransysaAgentNumber", "", GlobalSettings.Database, False)
        End Get
        Set(Value As String)
            ' As with the setter above, assigning Nothing throws before anything is saved.
            _Registry.SaveSettingDB("TransysaAgentNumber", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The virtual ANI and virtual agent number mirror the two settings above under separate keys,
    ''' so each of the four is read and saved independently.
    ''' </summary>
    Property TransysaVirtualANI(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then
                ControlHash.Add(ControlName, "TransysaVirtualANI")
            End If
            Return _Registry.GetSettingDB("TransysaVirtualANI", "", GlobalSettings.Database, False)
        End Get
        Set(Value As String)
            ' String.ToString returns the same string, so the text is saved unchanged, including
            ' an empty string.
            _Registry.SaveSettingDB("TransysaVirtualANI", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Completes the Transysa group. Apart from its key, the getter and setter match
    ''' TransysaAgentNumber.
    ''' </summary>
    Property TransysaVirtualAgentNumber(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then
                ControlHash.Add(ControlName, "TransysaVirtualAgentNumber")
            End If
            Return _Registry.GetSettingDB("TransysaVirtualAgentNumber", "", GlobalSettings.Database, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("TransysaVirtualAgentNumber", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property


End Class
