' Exposes the indigent rules, savings amounts and percents, fees and several warning and export
' flags of UserOptions as properties backed by _Registry settings. Each getter takes an optional
' ControlName. When it is not empty, the getter first records that control against the setting's
' key in ControlHash, then reads the key through GetSettingDB with a default text and
' GlobalSettings.Database. Each setter writes the value back under the same key through
' SaveSettingDB, passing the current site, station and user IDs along with the database. Every
' numeric setter except the debit card group ID checks its range and throws ArgumentException
' before saving, while the Boolean setters save any value.
Option Explicit On

Imports System.IO.Path
Imports clDatabase
Imports libDebitCards

Partial Public Class UserOptions
#Region "Properties"

    ''' <summary>
    ''' Unlike the other day counts, which default to 0, this one falls back to 10 days when nothing
    ''' is stored.
    ''' </summary>
    Public Property IndigentDays(Optional ControlName As String = "") As Integer
        Get
            ' Only a non-empty ControlName records a mapping, and the empty default skips
            ' ControlHash. The setter also receives ControlName but never uses it, so assigning a
            ' value records nothing.
            If ControlName.Length > 0 Then
                ' The mapping is added before the read, so it is already in ControlHash even if
                ' GetSettingDB fails afterwards.
                ControlHash.Add(ControlName, "IndigentDays")
            End If
            ' The getter and the setter both use the key IndigentDays, and the two strings must stay
            ' identical.
            Return _Registry.GetSettingDB("IndigentDays", "10", GlobalSettings.Database, True)
        End Get
        Set(ByVal Value As Integer)
            ' The check runs before the save, so a rejected value leaves the stored setting
            ' unchanged. Zero is accepted.
            If Value < 0 Then
                ' For example, -1 lands here, while 0 and 10 fall through to the save.
                Throw New ArgumentException("Indigent days cannot be negative.")
            Else
                ' This call is the only write. It reads the IDs of GlobalSettings.Site, Station
                ' and CurrentUser, so those must be set before the setter runs. The getter's read
                ' passes only the database, not these IDs.
                _Registry.SaveSettingDB("IndigentDays", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Commissary day count. It reads 0 when nothing is stored, where IndigentDays reads 10.
    ''' </summary>
    Public Property IndigentCommissaryDays(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ' The key is IndigentCommDays, not the property name. The ControlHash value, the
                ' read key and the write key must all match. Renaming the key would leave values
                ' already saved under the old key unread.
                ControlHash.Add(ControlName, "IndigentCommDays")
            End If
            ' Unlike IndigentDays, this read passes a fifth argument, False, to GetSettingDB.
            ' Every getter after this one passes it too.
            Return _Registry.GetSettingDB("IndigentCommDays", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Same non-negative rule as IndigentDays: 0 is saved as "0" and 3 as "3", while any
            ' negative value throws before the save.
            If Value < 0 Then
                Throw New ArgumentException("Indigent commissary days cannot be negative.")
            Else
                ' Written under IndigentCommDays, the same key the getter reads and ControlHash
                ' records.
                _Registry.SaveSettingDB("IndigentCommDays", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Book-in day count with a default of 0 and a non-negative rule. The value is stored as text
    ''' and read back as an Integer.
    ''' </summary>
    Public Property IndigentBookInDays(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentBookInDays")
            End If
            Return _Registry.GetSettingDB("IndigentBookInDays", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then
                Throw New ArgumentException("Indigent book-in days cannot be negative.")
            Else
                ' A value that passed the check reaches this save, so the stored text is always a
                ' whole number of 0 or more.
                _Registry.SaveSettingDB("IndigentBookInDays", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept under its own key, so saving it leaves IndigentBookInDays untouched, and the reverse
    ''' holds too. It has the same default of 0 and the same non-negative rule.
    ''' </summary>
    Public Property AlternateIndigentBookInDays(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AlternateIndigentBookInDays")
            End If
            Return _Registry.GetSettingDB("AlternateIndigentBookInDays", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then
                Throw New ArgumentException("Alternate Indigent book-in days cannot be negative.")
            Else
                _Registry.SaveSettingDB("AlternateIndigentBookInDays", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The read default is 1, yet the setter accepts 0. A saved 0 therefore reads back as 0 rather
    ''' than falling back to the default.
    ''' </summary>
    Public Property IndigentNMCalendarStartDay(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ' The stored key is IndigentNMDayST. The end day uses IndigentNMDayEND, and both
                ' default to 1.
                ControlHash.Add(ControlName, "IndigentNMDayST")
            End If
            Return _Registry.GetSettingDB("IndigentNMDayST", "1", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Each calendar day accepts 0 through 31 inclusive, so -1 and 32 throw. The bound does
            ' not depend on month length. Start and end are not compared with each other, so a
            ' start of 25 with an end of 5 is saved as given.
            If Value < 0 Then
                ' For example, -1 throws here before the upper bound is checked.
                Throw New ArgumentException("Calendar days cannot be negative.")
            ElseIf Value > 31 Then
                ' 32 reaches this branch, while 31 falls through to the save.
                Throw New ArgumentException("Calendar days cannot be greater than 31.")
            Else
                ' Saved under IndigentNMDayST, which must match the getter's key and the
                ' ControlHash entry.
                _Registry.SaveSettingDB("IndigentNMDayST", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Start and end are saved separately, so setting both takes two saves. If the first succeeds
    ''' and the second throws, the first stays stored. For example, a start of 5 is kept when an end
    ''' of 40 is then rejected.
    ''' </summary>
    Public Property IndigentNMCalendarEndDay(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentNMDayEND")
            End If
            Return _Registry.GetSettingDB("IndigentNMDayEND", "1", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Same 0 to 31 range as the start day, checked on its own.
            If Value < 0 Then
                Throw New ArgumentException("Calendar days cannot be negative.")
            ElseIf Value > 31 Then
                Throw New ArgumentException("Calendar days cannot be greater than 31.")
            Else
                _Registry.SaveSettingDB("IndigentNMDayEND", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This flag is read as text and returned as a Boolean. It stays False until True is saved.
    ''' </summary>
    Public Property IndigentNMUseCalendarDays(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentNMUseCalendar")
            End If
            ' The default is the text "False". The setter writes Value.ToString, which gives
            ' "True" or "False", the same spelling the read default uses.
            Return _Registry.GetSettingDB("IndigentNMUseCalendar", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean.ToString produces "True" or "False", matching the string defaults passed on
            ' read.
            _Registry.SaveSettingDB("IndigentNMUseCalendar", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under IndigentNMIgnoreDebtPay, not the property name. It defaults to False, and any
    ''' Boolean is saved without a check.
    ''' </summary>
    Public Property IndigentNMIgnoreDebtPayments(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentNMIgnoreDebtPay")
            End If
            ' The read key must match the setter's key and the ControlHash entry. All three use
            ' IndigentNMIgnoreDebtPay.
            Return _Registry.GetSettingDB("IndigentNMIgnoreDebtPay", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("IndigentNMIgnoreDebtPay", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Flag under IndigentItemPurch. It reads False until True is saved.
    ''' </summary>
    Public Property IndigentItemPurchases(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentItemPurch")
            End If
            ' The key is shortened to IndigentItemPurch. Renaming it would orphan saved values.
            Return _Registry.GetSettingDB("IndigentItemPurch", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("IndigentItemPurch", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This flag uses its full property name as the key. Like the other Boolean settings in this
    ''' region, it reads False until something is saved.
    ''' </summary>
    Public Property IndigentIncludeFundPayments(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentIncludeFundPayments")
            End If
            ' Reads with a "False" default, the same text that a saved False produces.
            Return _Registry.GetSettingDB("IndigentIncludeFundPayments", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("IndigentIncludeFundPayments", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The three savings inclusion flags use separate keys and are independent. Setting this one to
    ''' True leaves the voluntary and medical flags at their stored values, or at False if nothing
    ''' is stored.
    ''' </summary>
    Public Property IndigentBalanceIncludeMandatorySavings(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentBalanceIncludeMandatorySavings")
            End If
            Return _Registry.GetSettingDB("IndigentBalanceIncludeMandatorySavings", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Only this key changes. The two other savings inclusion flags are not touched by this
            ' save.
            _Registry.SaveSettingDB("IndigentBalanceIncludeMandatorySavings", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Second of the three savings inclusion flags. It has its own key and defaults to False.
    ''' </summary>
    Public Property IndigentBalanceIncludeVoluntarySavings(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentBalanceIncludeVoluntarySavings")
            End If
            Return _Registry.GetSettingDB("IndigentBalanceIncludeVoluntarySavings", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("IndigentBalanceIncludeVoluntarySavings", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Third of the savings inclusion flags. It is read and saved on its own key with a False
    ''' default.
    ''' </summary>
    Public Property IndigentBalanceIncludeMedicalSavings(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentBalanceIncludeMedicalSavings")
            End If
            Return _Registry.GetSettingDB("IndigentBalanceIncludeMedicalSavings", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("IndigentBalanceIncludeMedicalSavings", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Receipt limit as a whole number. The setter rejects only negatives, so any value from 0 to
    ''' the Integer maximum is saved.
    ''' </summary>
    Public Property IndigentMaxReceipts(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentMaxReceipts")
            End If
            ' Read through the same path as the day counts, with "0" as the default text.
            Return _Registry.GetSettingDB("IndigentMaxReceipts", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Zero is allowed and is also the default when nothing is stored. Negatives throw
            ' before anything is saved.
            If Value < 0 Then
                Throw New ArgumentException("Indigent Max Receipts cannot be negative.")
            Else
                _Registry.SaveSettingDB("IndigentMaxReceipts", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Companion flag to IndigentMaxReceipts, stored under its own key. Changing either property
    ''' leaves the other's saved value as it is.
    ''' </summary>
    Public Property IndigentMaxReceiptsPrimaryAccountOnly(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IndigentMaxReceiptsPrimaryAccountOnly")
            End If
            Return _Registry.GetSettingDB("IndigentMaxReceiptsPrimaryAccountOnly", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Saved without a check. Both True and False are written under
            ' IndigentMaxReceiptsPrimaryAccountOnly.
            _Registry.SaveSettingDB("IndigentMaxReceiptsPrimaryAccountOnly", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

#End Region 'Indigent

#Region "GLOBAL"

    ''' <summary>
    ''' Sits in the GLOBAL region but reads and writes like the indigent flags above: a False
    ''' default, no check on save, and the current site, station and user IDs sent with each save.
    ''' </summary>
    Public Property DisableOnsiteIndigentPosting(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DisableOnsiteIndigentPosting")
            End If
            Return _Registry.GetSettingDB("DisableOnsiteIndigentPosting", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DisableOnsiteIndigentPosting", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Amounts are whole Long values. Negatives throw, zero is accepted, and zero is the default.
    ''' </summary>
    Public Property SavingsAmount(Optional ControlName As String = "") As Long
        Get
            ' Recording the mapping works as in the other getters. A non-empty name maps the
            ' control to SavingsAmount before the read.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SavingsAmount")
            End If
            Return _Registry.GetSettingDB("SavingsAmount", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Long)
            ' For example, 2500 passes and is stored as "2500", while -1 throws and nothing is
            ' written.
            If Value < 0 Then
                Throw New ArgumentException("Amount cannot be negative.")
            Else
                _Registry.SaveSettingDB("SavingsAmount", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A separate amount from SavingsAmount, kept under its own key with the same non-negative rule
    ''' and the same 0 default.
    ''' </summary>
    Public Property MedicalSavingsAmount(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MedicalSavingsAmount")
            End If
            Return _Registry.GetSettingDB("MedicalSavingsAmount", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Long)
            If Value < 0 Then
                ' The message text is the same as SavingsAmount's, so a caller cannot tell the two
                ' apart from the message alone.
                Throw New ArgumentException("Amount cannot be negative.")
            Else
                _Registry.SaveSettingDB("MedicalSavingsAmount", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as the savings amounts: any Long from 0 up is saved, and a negative value throws
    ''' without saving.
    ''' </summary>
    Public Property WorkReleasePerDiemFee(Optional ControlName As String = "") As Long
        Get
            ' A non-empty ControlName maps to the key WorkReleasePerDiemFee, the same string the
            ' read and write use.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WorkReleasePerDiemFee")
            End If
            Return _Registry.GetSettingDB("WorkReleasePerDiemFee", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Long)
            ' -5 throws here. A saved 0 matches the getter's "0" default, so a stored 0 and an
            ' unset value read the same.
            If Value < 0 Then
                Throw New ArgumentException("Amount cannot be negative.")
            Else
                _Registry.SaveSettingDB("WorkReleasePerDiemFee", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    Public Property SavingsAccountsEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' The key is SavingsAccounts, not the property name. Control mappings and stored
                ' values depend on this exact string.
                ControlHash.Add(ControlName, "SavingsAccounts")
            End If
            ' Reads False until True is saved under SavingsAccounts.
            Return _Registry.GetSettingDB("SavingsAccounts", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SavingsAccounts", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Separate from SavingsAccountsEnabled. Each property reads and writes only its own key, so
    ''' one can be True while the other is False.
    ''' </summary>
    Public Property SavingsEnabledDefault(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' The key is SavingsEnabledDef. Renaming it would leave earlier saved values
                ' unread.
                ControlHash.Add(ControlName, "SavingsEnabledDef")
            End If
            Return _Registry.GetSettingDB("SavingsEnabledDef", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Writes the same SavingsEnabledDef key that the getter reads and ControlHash records.
            _Registry.SaveSettingDB("SavingsEnabledDef", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PerDiemInvoicingEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' The key is PerDiemInvoices, and it must match the setter below.
                ControlHash.Add(ControlName, "PerDiemInvoices")
            End If
            Return _Registry.GetSettingDB("PerDiemInvoices", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Writes the same PerDiemInvoices key that the getter reads, so the two stay paired.
            _Registry.SaveSettingDB("PerDiemInvoices", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DuplicateBillWarning(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DuplicateBillWarning")
            End If
            ' The default is "True", so the warning is on until a False is saved.
            Return _Registry.GetSettingDB("DuplicateBillWarning", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Saving False turns the default off. Saving True again writes "True", which reads the
            ' same as having nothing stored.
            _Registry.SaveSettingDB("DuplicateBillWarning", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' A second warning flag with its own key. It has the same True default and the same unchecked
    ''' save as DuplicateBillWarning.
    ''' </summary>
    Public Property DuplicateAddWarning(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DuplicateAddWarning")
            End If
            ' The default is "True", like the duplicate bill warning.
            Return _Registry.GetSettingDB("DuplicateAddWarning", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' A saved False is the only way this warning reads as off.
            _Registry.SaveSettingDB("DuplicateAddWarning", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ResidentSearchShowInactive(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' The key is ResSearchShowInact, and it is shared by the read, the write and the
                ' control mapping.
                ControlHash.Add(ControlName, "ResSearchShowInact")
            End If
            ' Reads False until True is saved, so a new setup starts with this option off.
            Return _Registry.GetSettingDB("ResSearchShowInact", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ResSearchShowInact", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SavingsPercent(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SavingsPercent")
            End If
            ' The read default of "0" falls inside the setter's range of 0 to 100.
            Return _Registry.GetSettingDB("SavingsPercent", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Both ends are inclusive: 0 and 100 are saved, while -1 and 101 throw. Or evaluates
            ' both comparisons, which has no side effect here.
            If Value < 0 Or Value > 100 Then
                Throw New ArgumentException("SavingsPercent must be 0 to 100")
            Else
                ' Only a value that passed the range check reaches this save, so the stored text
                ' is a whole number from 0 to 100.
                _Registry.SaveSettingDB("SavingsPercent", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of SavingsPercent. Each percent is checked on its own, so the two can add up to
    ''' more than 100, for example 70 and 60.
    ''' </summary>
    Public Property MedicalSavingsPercent(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MedicalSavingsPercent")
            End If
            Return _Registry.GetSettingDB("MedicalSavingsPercent", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Same inclusive 0 to 100 range as SavingsPercent. For example, 100 is saved and 101
            ' throws.
            If Value < 0 Or Value > 100 Then
                ' The message names this property, so a caller can tell it apart from the
                ' SavingsPercent error.
                Throw New ArgumentException("MedicalSavingsPercent must be 0 to 100")
            Else
                _Registry.SaveSettingDB("MedicalSavingsPercent", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same range check as the savings percents but its own key. A saved fee percent does
    ''' not affect either savings percent.
    ''' </summary>
    Public Property WorkReleaseFeePercent(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WorkReleaseFeePercent")
            End If
            Return _Registry.GetSettingDB("WorkReleaseFeePercent", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' Same inclusive 0 to 100 range as the savings percents, checked before the save.
            If Value < 0 Or Value > 100 Then
                Throw New ArgumentException("WorkReleaseFeePercent must be 0 to 100")
            Else
                ' Reached only for values from 0 through 100. For example, 15 is stored as "15".
                _Registry.SaveSettingDB("WorkReleaseFeePercent", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A flag whose unset state reads as True, like the duplicate warnings.
    ''' </summary>
    Public Property AutoExportCredits(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoExportCredits")
            End If
            ' The default is "True", so credits are exported until a False is saved.
            Return _Registry.GetSettingDB("AutoExportCredits", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' A saved False overrides the True default on every later read.
            _Registry.SaveSettingDB("AutoExportCredits", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DebitWorkReleaseEnabled(Optional ControlName As String = "") As Boolean
        Get
            ' This getter and the next check ContainsKey first, so repeated reads with the same
            ' control name do not throw. The first key recorded for that control stays in the
            ' table.
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then
                ControlHash.Add(ControlName, "DebitWorkReleaseEnabled")
            End If
            ' Reads under DebitWorkReleaseEnabled with a False default, whatever ControlHash
            ' already holds for the control.
            Return _Registry.GetSettingDB("DebitWorkReleaseEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DebitWorkReleaseEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Holds an ID as a plain Integer with a default of 0. Unlike the other numeric setters, it
    ''' runs no range check before saving.
    ''' </summary>
    Public Property WorkReleaseDebitCardPropertyGroupID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then
                ControlHash.Add(ControlName, "WorkReleaseDebitCardPropertyGroupID")
            End If
            ' The default group ID is 0 when nothing is stored.
            Return _Registry.GetSettingDB("WorkReleaseDebitCardPropertyGroupID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Integer)
            ' The Integer is passed to SaveSettingDB directly, without ToString, and with no
            ' check, so any value, including a negative one, goes to the save.
            _Registry.SaveSettingDB("WorkReleaseDebitCardPropertyGroupID", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

#End Region

End Class
