' Maps each user option to a named setting that _Registry keeps in the database given by
' Globals.GlobalSettings.Database, with one property per setting. A getter reads the stored text
' with a default, converts it to the property's type, and can first record a control-to-key pair
' in ControlHash. A setter turns the value back into text and saves it with the current site,
' station and user IDs. The settings cover invoice and other on/off switches, the four handheld
' barcode command texts, last-run and last-export timestamps, and whole-number counters and
' frequencies. Each setting's key string appears in three places, and those three must stay
' identical.
Imports clDatabase

Partial Public Class UserOptions

    ''' <summary>
    ''' Each property takes an optional ControlName, so a caller binding a form control reads it as
    ''' UserOptions.Name("controlName") to record which key the control edits, while a plain read or
    ''' any assignment uses the empty default. Setters ignore ControlName entirely. Passing Nothing
    ''' rather than omitting the argument throws NullReferenceException at ControlName.Length,
    ''' because only the empty string is the skip value.
    ''' </summary>
    Public Property UCInvoicePrintingResidentDetailsChk(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' An empty ControlName skips the registration, so plain reads never touch ControlHash.
            ' This same pattern repeats in every getter below.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoicePrintingResidentDetailsChk")
            ' CBool accepts "True" or "False" in any letter case, and also numeric text. Any other
            ' stored text throws InvalidCastException. "False" is returned when no value is
            ' stored.
            Return CBool(_Registry.GetSettingDB("UCInvoicePrintingResidentDetailsChk", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean.ToString writes "True" or "False", which the getter's CBool reads back. The
            ' site, station and current user in Globals.GlobalSettings must all be set before any
            ' setter runs, because every save passes their IDs.
            _Registry.SaveSettingDB("UCInvoicePrintingResidentDetailsChk", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The invoice switches from here down to UCInvoiceSpecialProductSalesChk all use the same read
    ''' and save flags: True after the database on the read, and True in the matching place on the
    ''' save.
    ''' </summary>
    Public Property UCInvoiceProductListChk(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoiceProductListChk")
            ' As a worked case, stored text "0" reads back as False and "-1" reads back as True,
            ' because CBool treats any nonzero number as True.
            Return CBool(_Registry.GetSettingDB("UCInvoiceProductListChk", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UCInvoiceProductListChk", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The key is stored once in ControlHash, once in the read and once in the save, so renaming
    ''' the setting means editing all three strings together.
    ''' </summary>
    Public Property UCInvoiceGroupSalesChk(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoiceGroupSalesChk")
            Return CBool(_Registry.GetSettingDB("UCInvoiceGroupSalesChk", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UCInvoiceGroupSalesChk", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Assigning True stores the text "True", and the next read returns True through CBool without
    ''' needing a restart, since nothing here caches the value.
    ''' </summary>
    Public Property UCInvoiceResidentReceiptsChk(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoiceResidentReceiptsChk")
            Return CBool(_Registry.GetSettingDB("UCInvoiceResidentReceiptsChk", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UCInvoiceResidentReceiptsChk", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' As with the other switches, a missing setting and a stored "False" both read as False, so a
    ''' caller cannot tell from the getter whether the option was ever saved.
    ''' </summary>
    Public Property UCInvoiceCreditInvoicesChk(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoiceCreditInvoicesChk")
            Return CBool(_Registry.GetSettingDB("UCInvoiceCreditInvoicesChk", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UCInvoiceCreditInvoicesChk", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This switch keeps the same flag pattern as the invoice switches above it.
    ''' </summary>
    Public Property UCInvoiceSpecialProductSalesChk(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoiceSpecialProductSalesChk")
            Return CBool(_Registry.GetSettingDB("UCInvoiceSpecialProductSalesChk", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UCInvoiceSpecialProductSalesChk", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This switch defaults to False and uses the same True flags on both read and save as the
    ''' invoice switches, even though it is not an invoice option.
    ''' </summary>
    Public Property DeletePreorderOnCustomerChange(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DeletePreorderOnCustomerChange")
            Return CBool(_Registry.GetSettingDB("DeletePreorderOnCustomerChange", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' The save happens at once, on each assignment. Setting the same value twice writes
            ' twice.
            _Registry.SaveSettingDB("DeletePreorderOnCustomerChange", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property CalculatePropertyInRCheck(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalculatePropertyInRCheck")
            ' Unlike the invoice options above, both the read and the write here pass False in the
            ' flag that follows the database. Change both calls together so they stay matched.
            Return CBool(_Registry.GetSettingDB("CalculatePropertyInRCheck", "False", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("CalculatePropertyInRCheck", value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' This switch matches CalculatePropertyInRCheck: both its read and its save pass False in the
    ''' flag after the database.
    ''' </summary>
    Public Property VarianceReportsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VarianceReportsEnabled")
            Return CBool(_Registry.GetSettingDB("VarianceReportsEnabled", "False", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("VarianceReportsEnabled", value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' The barcode properties return the stored text with no conversion, so unlike the Boolean and
    ''' number getters they cannot throw on odd stored text. An empty stored string comes back empty
    ''' rather than falling back to "PRINT".
    ''' </summary>
    Public Property HandheldPrintBarcode(Optional ByVal ControlName As String = "") As String
        Get
            ' The stored key is "HHPrintBarcode", not the property name, and ControlHash records
            ' that key. The getter and setter must use the identical string, or saved values will
            ' no longer be found.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "HHPrintBarcode")
            ' "PRINT" is returned when no value is stored. The other handheld barcodes default in
            ' the same way to "COMPLETE", "CANCEL" and "REMOVE".
            Return _Registry.GetSettingDB("HHPrintBarcode", "PRINT", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Assigning Nothing throws NullReferenceException at Value.ToString(), so nothing is
            ' saved. An empty string is saved as-is.
            _Registry.SaveSettingDB("HHPrintBarcode", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The default is returned only when no value is stored, so a caller that compares scanned text
    ''' against these properties sees "COMPLETE" until something is saved.
    ''' </summary>
    Public Property HandheldCompleteBarcode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "HHCompleteBarcode")
            Return _Registry.GetSettingDB("HHCompleteBarcode", "COMPLETE", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("HHCompleteBarcode", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Nothing here checks that the four barcode texts differ from one another. Saving the same
    ''' text under two of these keys is accepted.
    ''' </summary>
    Public Property HandheldCancelBarcode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "HHCancelBarcode")
            Return _Registry.GetSettingDB("HHCancelBarcode", "CANCEL", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("HHCancelBarcode", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Like the other barcode setters, this one saves the text exactly as given, with no trimming
    ''' or change of case.
    ''' </summary>
    Public Property HandheldRemoveBarcode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "HHRemoveBarcode")
            Return _Registry.GetSettingDB("HHRemoveBarcode", "REMOVE", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("HHRemoveBarcode", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' From here on, the date and number getters pass False in the flag after the database, while
    ''' their setters pass True in the matching place on the save.
    ''' </summary>
    Public Property LastAtmFeeReport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastAtmFeeReport")
            ' CDate parses the stored text under the current culture, so the text must have been
            ' written under a culture with the same date order. Otherwise the day and month can
            ' swap or the read can throw. "1/1/1900" reads the same in either day-month order.
            Return CDate(_Registry.GetSettingDB("LastAtmFeeReport", "1/1/1900", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            ' CStr formats the date under the current culture. That is the same format the
            ' getter's CDate expects on the same machine.
            _Registry.SaveSettingDB("LastAtmFeeReport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The setter's CStr writes plain digits, so 42 is stored as "42" and the getter's CLng reads
    ''' back 42.
    ''' </summary>
    Public Property LastAtmFeeReportElected(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastAtmFeeReportElected")
            ' CLng parses the stored text as a number and rounds any fraction to the nearest even
            ' whole number, so "2.5" gives 2 and "3.5" gives 4. Non-numeric text throws
            ' InvalidCastException.
            Return CLng(_Registry.GetSettingDB("LastAtmFeeReportElected", "0", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Long)
            ' A negative value is written with its sign, for example -3 as "-3", and reads back
            ' unchanged.
            _Registry.SaveSettingDB("LastAtmFeeReportElected", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This date uses the same default text and the same culture-based CStr/CDate round trip as
    ''' LastAtmFeeReport.
    ''' </summary>
    Public Property LastUnclearedBondRun(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastUnclearedBondRun")
            Return CDate(_Registry.GetSettingDB("LastUnclearedBondRun", "1/1/1900", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            ' CStr leaves out the time when it is exactly midnight, so a midnight value is stored
            ' as the date alone, and CDate reads that back as the same midnight.
            _Registry.SaveSettingDB("LastUnclearedBondRun", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Like LastAtmFeeReportElected, this reads back with CLng and defaults to "0" when nothing is
    ''' stored.
    ''' </summary>
    Public Property LastUnclearedBondRunElected(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastUnclearedBondRunElected")
            Return CLng(_Registry.GetSettingDB("LastUnclearedBondRunElected", "0", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("LastUnclearedBondRunElected", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' From this property onward, the date defaults use a different literal text from the two
    ''' report dates above, and every export date below shares this one.
    ''' </summary>
    Public Property LastAtmFeeReportElectionClose(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastAtmFeeReportElectionClose")
            ' The default is used only when no value is stored. After the first save, the saved
            ' text is read instead.
            Return CDate(_Registry.GetSettingDB("LastAtmFeeReportElectionClose", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastAtmFeeReportElectionClose", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The getter reads with False after the database, and the setter saves with True, the same as
    ''' every date property in this file.
    ''' </summary>
    Public Property LastCalbemexExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCalbemexExport")
            Return CDate(_Registry.GetSettingDB("LastCalbemexExport", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            ' With the usual time formats, CStr writes hours, minutes and seconds but no fractions
            ' of a second, so a value read back can be slightly earlier than the one assigned.
            _Registry.SaveSettingDB("LastCalbemexExport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This export date follows the same default, flags and culture-based text round trip as the
    ''' export dates around it.
    ''' </summary>
    Public Property LastCalrevelResidentExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCalrevelResidentExport")
            Return CDate(_Registry.GetSettingDB("LastCalrevelResidentExport", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastCalrevelResidentExport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' A caller that compares this date with the current time gets a value rebuilt from stored
    ''' text, so the value read can differ from the one assigned by the fractions of a second that
    ''' were dropped.
    ''' </summary>
    Public Property LastTelmateBalanceExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTelmateBalanceExport")
            Return CDate(_Registry.GetSettingDB("LastTelmateBalanceExport", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastTelmateBalanceExport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The property name and the key differ only in letter case. Keep the key's spelling exactly as
    ''' it is written in all three places.
    ''' </summary>
    Public Property LastSMARTPodKioskCatalogExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastSmartPodKioskCatalogExport")
            ' The key is spelled "LastSmartPodKioskCatalogExport", not with the property's
            ' "SMARTPod" casing. Both the read and the write use this spelling, and the other
            ' SMARTPod export dates follow the same pattern.
            Return CDate(_Registry.GetSettingDB("LastSmartPodKioskCatalogExport", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastSmartPodKioskCatalogExport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The setter's CStr writes the number as plain digits, so 15 is stored as "15" and reads back
    ''' as 15. A value outside the Integer range in stored text makes CInt throw OverflowException.
    ''' </summary>
    Public Property SMARTPodKioskCatalogFrequency(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SMARTPodKioskCatalogFrequency")
            ' CInt rounds a fractional stored value to the nearest even whole number, so "2.5"
            ' gives 2. Non-numeric text throws InvalidCastException. "60" is returned when no
            ' value is stored.
            Return CInt(_Registry.GetSettingDB("SMARTPodKioskCatalogFrequency", "60", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("SMARTPodKioskCatalogFrequency", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Same key spelling as the catalog export, with "SmartPod" in the key where the property name
    ''' has "SMARTPod".
    ''' </summary>
    Public Property LastSMARTPodKioskResidentExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastSmartPodKioskResidentExport")
            Return CDate(_Registry.GetSettingDB("LastSmartPodKioskResidentExport", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastSmartPodKioskResidentExport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Together with the catalog and transaction history settings, this frequency is read with the
    ''' same False flag as the export dates.
    ''' </summary>
    Public Property SMARTPodKioskResidentFrequency(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SMARTPodKioskResidentFrequency")
            ' This default is "10", while the catalog and transaction history frequencies default
            ' to "60".
            Return CInt(_Registry.GetSettingDB("SMARTPodKioskResidentFrequency", "10", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("SMARTPodKioskResidentFrequency", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The key again uses the "SmartPod" spelling, which its read and save both share.
    ''' </summary>
    Public Property LastSMARTPodKioskTransactionHistoryExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastSmartPodKioskTransactionHistoryExport")
            Return CDate(_Registry.GetSettingDB("LastSmartPodKioskTransactionHistoryExport", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastSmartPodKioskTransactionHistoryExport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The read uses CInt, the save uses CStr, and the default is "60", the same as the catalog
    ''' frequency.
    ''' </summary>
    Public Property SMARTPodKioskTransactionHistoryFrequency(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SMARTPodKioskTransactionHistoryFrequency")
            Return CInt(_Registry.GetSettingDB("SMARTPodKioskTransactionHistoryFrequency", "60", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("SMARTPodKioskTransactionHistoryFrequency", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' This export date keeps the same default text, the same flags and the same culture-based text
    ''' round trip as the other exports.
    ''' </summary>
    Public Property LastTelmateProductExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTelmateProductExport")
            Return CDate(_Registry.GetSettingDB("LastTelmateProductExport", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastTelmateProductExport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Like the other export dates, this is saved under the current site, station and user IDs, so
    ''' those globals must be set before any assignment.
    ''' </summary>
    Public Property LastSyvoniaResidentExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastSyvoniaResidentExport")
            Return CDate(_Registry.GetSettingDB("LastSyvoniaResidentExport", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastSyvoniaResidentExport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The last export date here uses the same pattern, so a new export date can be added by
    ''' copying this property and changing its key in all three places.
    ''' </summary>
    Public Property LastCalbemexDebitExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCalbemexDebitExport")
            Return CDate(_Registry.GetSettingDB("LastCalbemexDebitExport", "#7/1/2008 1:00:00 AM#", Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastCalbemexDebitExport", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
End Class
