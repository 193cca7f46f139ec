' Extends UserOptions with typed accessors for per-database settings covering payroll release,
' printing locks, release verbiage, bond mappings, custom billing receipts, generic billing
' imports and restriction exports. Each getter reads a string from _Registry.GetSettingDB with a
' fallback default and lets Visual Basic convert it to the property's type. Each setter writes the
' value back as text through SaveSettingDB, at Station priority in all but one case. When a getter
' is given a control name, it first records that name in ControlHash against the setting key, so a
' read can also link a control to its key. Bond mappings are the one non-scalar setting: they are
' stored as bracketed key=value text, built and parsed by the two conversion functions.
Partial Public Class UserOptions



    Property RequirePayrollBeforeRelease(Optional ControlName As String = "") As Boolean
        Get
            ' ControlName defaults to "", so ordinary reads skip this step. Only callers that pass
            ' a control name add an entry mapping it to the setting key, and every getter in this
            ' class repeats the same step.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RequirePayrollBeforeRelease")
            ' The stored text, or "False" when nothing is stored, becomes a Boolean through the
            ' implicit conversion of the return. Boolean.ToString in the setter writes "True" or
            ' "False", which converts back the same way.
            Return _Registry.GetSettingDB("RequirePayrollBeforeRelease", "False", GlobalSettings.Database, True, False)

        End Get
        Set(Value As Boolean)
            ' The value is saved at Station priority, as in every setter here except
            ' GiftCardTransactionsDepositorInfoEnabled.
            _Registry.SaveSettingDB("RequirePayrollBeforeRelease", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property AllowOffsiteQtyTracking(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowOffsiteQtyTracking")
            Return _Registry.GetSettingDB("AllowOffsiteQtyTracking", "False", GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("AllowOffsiteQtyTracking", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property UsePrintingLock(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UsePrintingLock")
            Return _Registry.GetSettingDB("UsePrintingLock", "False", GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("UsePrintingLock", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property PrintingLogging(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintingLogging")
            Return _Registry.GetSettingDB("PrintingLogging", "False", GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("PrintingLogging", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Enable printing lock, if a user has a print in process they will have to wait for it to finish before printing again
    ''' </summary>
    Property PrintingLock(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintingLock")
            ' Unlike the Boolean settings, this read passes False, True as the last two flags, and
            ' the setter adds a trailing True argument. PrintingLockDelay uses the same
            ' combination.
            Return _Registry.GetSettingDB("PrintingLock", "", GlobalSettings.Database, False, True)
        End Get
        Set(Value As String)
            ' Value.ToString on a String returns the same text, so assigning Nothing throws
            ' NullReferenceException here. Assign "" to store the empty default instead.
            _Registry.SaveSettingDB("PrintingLock", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, False, "", True)
        End Set
    End Property

    Property PrintingLockDelay(Optional ControlName As String = "") As TimeSpan
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintingLockDelay")
            ' The stored value is a whole number of milliseconds. With nothing stored, the default
            ' "1500" gives a TimeSpan of 1.5 seconds.
            Return TimeSpan.FromMilliseconds(_Registry.GetSettingDB("PrintingLockDelay", "1500", GlobalSettings.Database, False, True))
        End Get
        Set(Value As TimeSpan)
            ' Math.Floor drops the sub-millisecond part, so 1234.5 ms is saved as 1234 and reads
            ' back as 1.234 seconds. Negative spans floor away from zero, so -0.5 ms becomes -1.
            _Registry.SaveSettingDB("PrintingLockDelay", Math.Floor(Value.TotalMilliseconds), clDatabase.Registry.Priority.Station, GlobalSettings.Database, False, "", True)
        End Set
    End Property

    Property InvoiceResidentListFilter(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InvoiceResidentListFilter")
            ' The default is empty text. The getter passes False, False as the last flags while
            ' the setter passes True, the same split used by the other string settings further
            ' down.
            Return _Registry.GetSettingDB("InvoiceResidentListFilter", "", GlobalSettings.Database, False, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("InvoiceResidentListFilter", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property GiftCardTransactionsDepositorInfoEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GiftCardTransactionsDepositorInfoEnabled")
            Return _Registry.GetSettingDB("GiftCardTransactionsDepositorInfoEnabled", "True", GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' This is the only setting in this class saved with Priority.Global instead of
            ' Priority.Station. It is also one of the few Boolean settings that default to True.
            _Registry.SaveSettingDB("GiftCardTransactionsDepositorInfoEnabled", Value.ToString, clDatabase.Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property ReleaseVerbiageEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReleaseVerbiageEnabled")
            Return _Registry.GetSettingDB("ReleaseVerbiageEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ReleaseVerbiageEnabled", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property AccountForfeitureExcelExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AccountForfeitureExcelExportEnabled")
            Return _Registry.GetSettingDB("AccountForfeitureExcelExportEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("AccountForfeitureExcelExportEnabled", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property ReleaseVerbiage(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReleaseVerbiage")
            ' The long literal is only the fallback for an unset value. Whatever text has been
            ' saved under the key is returned in its place.
            Return _Registry.GetSettingDB("ReleaseVerbiage", "I understand and agree that I have received my funds on a Prepaid Debit Card and have also received the Cardholder Agreement containing the terms of use for the Prepaid Debit Card. I understand that use of this Card constitutes acceptance of all the terms and conditions set forth in the Cardholder Agreement and that I can immediately remove my funds from the Prepaid Debit Card without charge as written in the Cardholder Agreement.", GlobalSettings.Database, False, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("ReleaseVerbiage", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property CaldenexReleaseVerbiage(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CaldenexReleaseVerbiage")
            ' The default has two paragraphs separated by a blank line, produced by the two vbCrLf
            ' constants between the literals.
            Return _Registry.GetSettingDB("CaldenexReleaseVerbiage", "I hereby authorize and request the return of my funds on the Caldenex Prestige Prepaid Mastercard and confirm receipt of the Cardholder Agreement.  I understand the Card is active and there may be fees associated with the use of the Card. Those fees are listed in the Cardholder Agreement. I further understand that I may choose not to use the card and can request a check be mailed to me in accordance with the terms set forth in the Cardholder Agreement." & vbCrLf & vbCrLf & "There is no purchase price for the prepaid Card. This Card is active and ready for use.  No fee was charged for activating the Card. By accepting and using this card, I acknowledge that I authorized and requested the return of my funds on this Caldenex Prestige Prepaid Mastercard. I further understand that I may choose not to use the card and can request a check be mailed to me in accordance with the terms set forth in this Cardholder Agreement.", GlobalSettings.Database, False, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("CaldenexReleaseVerbiage", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Parses stored bond-mapping text such as "[A=1][B=2]". Splitting on both bracket characters,
    ''' with empty entries removed, gives "A=1" and "B=2". Each is then split on '=' into key "A"
    ''' with value "1" and key "B" with value "2".
    ''' </summary>
    Public Function ConvertStringToDictionary(ByVal str As String) As Dictionary(Of String, String)
        ' An empty or bracket-only string yields no pieces, so the result is an empty dictionary
        ' rather than an error.
        Dim result As String() = str.Split(New [Char]() {"["c, "]"c}, StringSplitOptions.RemoveEmptyEntries)
        ' Each piece must contain '=', or indexing i(1) throws IndexOutOfRangeException. Text
        ' after a second '=' is dropped, and a repeated key makes ToDictionary throw
        ' ArgumentException.
        Return result.Select(Function(x) x.Split("="c)).ToDictionary(Function(i) i(0), Function(i) i(1))
    End Function

    ''' <summary>
    ''' Produces the format ConvertStringToDictionary reads. KeyValuePair.ToString renders each
    ''' entry as "[key, value]", so {A:1, B:2} joins to "[A, 1][B, 2]" and the Replace turns that
    ''' into "[A=1][B=2]".
    ''' </summary>
    Public Function ConvertDictionaryToString(ByVal dict As Dictionary(Of String, String)) As String
        ' The Replace runs over the whole string. Keys and values must therefore not contain ", ",
        ' "=", "[" or "]" if they are to come back unchanged after a save and load.
        Return String.Join("", dict.ToArray).Replace(", ", "=")
    End Function

    Property BondMappings(Optional ControlName As String = "") As Dictionary(Of String, String)
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondMappings")
            ' Each read parses the stored text into a new dictionary, so changing the returned
            ' dictionary saves nothing. Assign it back through the setter to persist changes.
            Return ConvertStringToDictionary(_Registry.GetSettingDB("BondMappings", "", GlobalSettings.Database, False, False))
        End Get
        Set(Value As Dictionary(Of String, String))
            ' Entries are reinserted in key order so the saved text lists pairs sorted by key.
            ' Only the local Value is reassigned, so the caller's dictionary keeps its own order.
            Value = (From item In Value
             Order By item.Key
             Select item).ToDictionary(Function(item) item.Key, Function(item) item.Value)
            ' An empty dictionary joins to "", which the getter parses back into an empty
            ' dictionary.
            _Registry.SaveSettingDB("BondMappings", ConvertDictionaryToString(Value), clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Print a secondary receipt for changing money and additional verbiage
    ''' </summary>

    Property CustomBillingReceiptEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomBillingReceiptEnabled")
            Return _Registry.GetSettingDB("CustomBillingReceiptEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("CustomBillingReceiptEnabled", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property CustomBillingReceiptSignatureLine1(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomBillingReceiptSignatureLine1")
            Return _Registry.GetSettingDB("CustomBillingReceiptSignatureLine1", "Sign:", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("CustomBillingReceiptSignatureLine1", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property CustomBillingReceiptSignatureLine2(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomBillingReceiptSignatureLine2")
            Return _Registry.GetSettingDB("CustomBillingReceiptSignatureLine2", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("CustomBillingReceiptSignatureLine2", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property CustomBillingReceiptSignatureLine3(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomBillingReceiptSignatureLine3")
            Return _Registry.GetSettingDB("CustomBillingReceiptSignatureLine3", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("CustomBillingReceiptSignatureLine3", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property CustomBillingReceiptSignatureVerbiage(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomBillingReceiptSignatureVerbiage")
            Return _Registry.GetSettingDB("CustomBillingReceiptSignatureVerbiage", "", GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("CustomBillingReceiptSignatureVerbiage", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property TFGenericBillingEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TFGenericBillingEnabled")
            ' This Boolean getter passes False, False as the last flags, where most Boolean
            ' getters in this class pass True, False. Its setter still passes True like the
            ' others.
            Return _Registry.GetSettingDB("TFGenericBillingEnabled", "False", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("TFGenericBillingEnabled", value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property TFGenericBillingTemplatePath(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TFGenericBillingTemplatePath")
            Return _Registry.GetSettingDB("TFGenericBillingTemplatePath", "", GlobalSettings.Database, False, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("TFGenericBillingTemplatePath", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property TFGenericBillingDBUserName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TFGenericBillingDBUserName")
            Return _Registry.GetSettingDB("TFGenericBillingDBUserName", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("TFGenericBillingDBUserName", value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property TFGenericBillingDBPassword(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TFGenericBillingDBPassword")
            ' The value is read and written as plain text through the same calls as the other
            ' TFGenericBilling settings, with no transformation in this class.
            Return _Registry.GetSettingDB("TFGenericBillingDBPassword", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("TFGenericBillingDBPassword", value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property GenericLANDAVELTemplatePath(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericLANDAVELTemplatePath")
            Return _Registry.GetSettingDB("GenericLANDAVELTemplatePath", "", GlobalSettings.Database, False, False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("GenericLANDAVELTemplatePath", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property GenericJMSWSLastImport(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericJMSWSLastImport")
            ' When nothing is stored, the default is 1 January 1900 turned into text by CStr, and
            ' the string is converted back to Date on return. Both conversions use the current
            ' culture's date format.
            Return _Registry.GetSettingDB("GenericJMSWSLastImport", CStr(New Date(1900, 1, 1)), GlobalSettings.Database, False, False)
        End Get
        Set(Value As Date)
            ' Date.ToString also formats with the current culture. A value saved under one culture
            ' reads back correctly only where that culture's date format parses it the same way.
            _Registry.SaveSettingDB("GenericJMSWSLastImport", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property GenericJMSWSLastFailure(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericJMSWSLastFailure")
            ' This uses the same storage and 1900 default as GenericJMSWSLastImport, under its own
            ' key.
            Return _Registry.GetSettingDB("GenericJMSWSLastFailure", CStr(New Date(1900, 1, 1)), GlobalSettings.Database, False, False)
        End Get
        Set(Value As Date)
            _Registry.SaveSettingDB("GenericJMSWSLastFailure", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property


    Property DefaultAutoTransProcessingMethod(Optional ControlName As String = "") As AutoTransaction.ProcessingMethods
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DefaultAutoTransProcessingMethod")
            End If
            ' The stored text is the enum's numeric value. The default "0" maps to whichever
            ' ProcessingMethods member has value 0, and CType converts the number string back to
            ' the enum.
            Return CType(_Registry.GetSettingDB("DefaultAutoTransProcessingMethod", "0", GlobalSettings.Database, True, False), AutoTransaction.ProcessingMethods)
        End Get
        Set(value As AutoTransaction.ProcessingMethods)
            ' ToString("D") writes the underlying number rather than the member name, so a member
            ' with value 2 is stored as "2". Renaming enum members therefore leaves saved settings
            ' readable, while renumbering them changes their meaning.
            _Registry.SaveSettingDB("DefaultAutoTransProcessingMethod", value.ToString("D"), clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property BasicRestrictionExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BasicRestrictionExportEnabled")
            Return _Registry.GetSettingDB("BasicRestrictionExportEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("BasicRestrictionExportEnabled", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property InfinityDebitResidentEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InfinityDebitResidentEnabled")
            Return _Registry.GetSettingDB("InfinityDebitResidentEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("InfinityDebitResidentEnabled", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property


    Property ExtraFieldsAgingDebtReportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ExtraFieldsAgingDebtReportEnabled")
            Return _Registry.GetSettingDB("ExtraFieldsAgingDebtReportEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ExtraFieldsAgingDebtReportEnabled", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property LOFTSUseFacilityCode(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LOFTSUseFacilityCode")
            Return _Registry.GetSettingDB("LOFTSUseFacilityCode", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LOFTSUseFacilityCode", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

    Property BasicRestrictionExportLOFTS(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BasicRestrictionExportLOFTS")
            ' This switch is stored under its own key, apart from BasicRestrictionExportEnabled,
            ' and nothing in this class ties the two together.
            Return _Registry.GetSettingDB("BasicRestrictionExportLOFTS", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("BasicRestrictionExportLOFTS", Value.ToString, clDatabase.Registry.Priority.Station, GlobalSettings.Database, True, "")
        End Set
    End Property

End Class
