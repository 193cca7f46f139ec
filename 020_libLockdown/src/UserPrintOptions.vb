' Exposes printing preferences as properties: whether each kind of receipt prints, how many
' copies, the MICR font, and the report footer text and size. Each property reads and writes one
' named setting through GlobalSettings.Registry against GlobalSettings.Database. Getters pass
' GetSettingDB the setting key and a literal string, then convert the returned text with CBool,
' CInt or CDec, so stored text must be something those conversions accept. Setters pass
' SaveSettingDB the value's ToString plus the current site, station and user IDs, except the two
' MICR properties, which pass Priority.Station instead. When ControlName is non-empty, the getter
' first records the pair ControlName → setting key in GlobalSettings.UserOptions.ControlHash, and
' nothing is cached between calls.
Imports System.Drawing.Printing
Imports clDatabase.Registry

''' <summary>
''' Declares no fields, so separate instances share the same settings through GlobalSettings.
''' Registry, Database, Site, Station, CurrentUser and UserOptions are dereferenced on calls, so
''' they must be assigned before any property is used.
''' </summary>
Public Class UserPrintOptions

    ''' <summary>
    ''' Every property below follows this get/set shape; only the key string, the literal passed to
    ''' GetSettingDB and the conversion change. The key literal is the stored setting's name, so
    ''' editing it points both the getter and the setter at a different setting.
    ''' </summary>
    Public Property PrintOpenResidentReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The default ControlName of "" skips registration, so ordinary reads leave
            ' ControlHash untouched. Passing Nothing throws NullReferenceException, because Length
            ' is read without a null check.
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintOpenResRcpt")
            ' CBool accepts "True" or "False" in any letter case, and numeric text such as "0"
            ' gives False. Any other text throws InvalidCastException. The read passes only the
            ' key and database, while the write also passes site, station and user.
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintOpenResRcpt", "True", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            ' Boolean.ToString writes "True" or "False", which the getter's CBool reads back
            ' unchanged, so a value set here round-trips.
            GlobalSettings.Registry.SaveSettingDB("PrintOpenResRcpt", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count paired with PrintOpenResidentReceipt. Neither this property nor its setter checks
    ''' the number against the print flag or any range.
    ''' </summary>
    Property OpenResidentReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "OpenResRcptCop")
            ' CInt rounds fractional text to the nearest even number: "2.5" gives 2 and "3.5"
            ' gives 4. Non-numeric text throws InvalidCastException. Zero or negative counts are
            ' returned as stored.
            Return CInt(GlobalSettings.Registry.GetSettingDB("OpenResRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            ' No validation runs before saving, so 0 or a negative number is written and later
            ' read back as is.
            GlobalSettings.Registry.SaveSettingDB("OpenResRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Same flag pattern under the key "PrintRelResRcpt", with "True" as the literal handed to
    ''' GetSettingDB.
    ''' </summary>
    Property PrintReleaseResidentReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintRelResRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintRelResRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintRelResRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count stored under "RelResRcptCop". Only the key differs from
    ''' OpenResidentReceiptCopies.
    ''' </summary>
    Property ReleaseResidentReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "RelResRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("RelResRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("RelResRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintMRResRcpt". The abbreviated key is the stored name, so it must stay
    ''' exactly as written for saved values to be found.
    ''' </summary>
    Property PrintMoneyRcptResidentReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintMRResRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintMRResRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintMRResRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count stored under "MRResRcptCop" and converted with CInt like the other counts.
    ''' </summary>
    Property MoneyRcptResidentReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "MRResRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("MRResRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("MRResRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintBillResRcpt". The related copy count has two overloads below, one
    ''' keyed per fund entity and one without a fund.
    ''' </summary>
    Property PrintBillResidentReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintBillResRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintBillResRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintBillResRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Per-fund copy count. The key is "BillResRcptCop" with FundEntityID appended, so each fund
    ''' entity has its own setting beside the shared one read by the ControlName-only overload.
    ''' </summary>
    Property BillResidentReceiptCopies(FundEntityID As Long, Optional ReturnDefaultIfMissing As Boolean = False, Optional ByVal ControlName As String = "") As Integer
        Get
            ' Registers the bare key "BillResRcptCop" without the fund ID. The control therefore
            ' maps to the same key whichever FundEntityID is asked for.
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "BillResRcptCop")
            ' Concatenating a Long builds the key, e.g. FundEntityID 42 gives "BillResRcptCop42".
            ' The literal "-1" is passed here instead of "1", so a result of -1 marks the case
            ' this getter treats as missing.
            Dim result As Integer = CInt(GlobalSettings.Registry.GetSettingDB("BillResRcptCop" & FundEntityID, "-1", GlobalSettings.Database))
            ' With ReturnDefaultIfMissing False, the negative result is returned to the caller as
            ' is. Callers taking that path must handle -1 themselves.
            If ReturnDefaultIfMissing Then
                ' The test is result < 0, not result = -1, so any stored negative count also falls
                ' through to the shared value. A stored 0 is kept and returned.
                If result < 0 Then
                    ' The String argument binds to the ControlName-only overload, which reads the
                    ' bare key. Example: with nothing stored for fund 42, this returns whatever
                    ' "BillResRcptCop" holds, or the "1" that getter passes.
                    result = BillResidentReceiptCopies("")
                End If
            End If
            ' The result is either the per-fund value (0 or more), the shared value when the
            ' fallback ran, or a negative number when no fallback was requested.
            Return result
        End Get
        Set(ByVal Value As Integer)
            ' Writes only the per-fund key, such as "BillResRcptCop42". The shared
            ' "BillResRcptCop" value and other funds' values are unchanged.
            GlobalSettings.Registry.SaveSettingDB("BillResRcptCop" & FundEntityID, Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Shared copy count under the bare key "BillResRcptCop". It is also the fallback source for
    ''' the per-fund overload above.
    ''' </summary>
    Property BillResidentReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "BillResRcptCop")
            ' Unlike the per-fund getter, this passes "1" rather than "-1", so it returns no
            ' negative marker of its own.
            Return CInt(GlobalSettings.Registry.GetSettingDB("BillResRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("BillResRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintBondResRcpt", paired with BondResidentReceiptCopies below.
    ''' </summary>
    Property PrintBondResidentReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintBondResRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintBondResRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintBondResRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count under "BondResRcptCop", converted with CInt.
    ''' </summary>
    Property BondResidentReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "BondResRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("BondResRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("BondResRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintBondFundRcpt". This is a fund-side key, separate from the resident
    ''' bond key above.
    ''' </summary>
    Property PrintBondFundReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintBondFundRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintBondFundRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintBondFundRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property


    ''' <summary>
    ''' Copy count under "BondFundRcptCop". Changing it has no effect on the resident bond count.
    ''' </summary>
    Property BondFundReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "BondFundRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("BondFundRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("BondFundRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property


    ''' <summary>
    ''' Flag stored under "PrintCheckResRcpt", with "True" as the literal.
    ''' </summary>
    Property PrintCheckResidentReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintCheckResRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintCheckResRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintCheckResRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count under "CheckResRcptCop". As with every count here, CInt throws on non-numeric
    ''' stored text.
    ''' </summary>
    Property CheckResidentReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "CheckResRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("CheckResRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("CheckResRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintVoidResRcpt", paired with VoidResidentReceiptCopies.
    ''' </summary>
    Property PrintVoidResidentReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintVoidResRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintVoidResRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintVoidResRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count under "VoidResRcptCop".
    ''' </summary>
    Property VoidResidentReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "VoidResRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("VoidResRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("VoidResRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Here the key is the full property name, "PrintSavingXFERResidentReceipt", rather than an
    ''' abbreviation. The getter registration, the read and the write must all keep that exact
    ''' string.
    ''' </summary>
    Property PrintSavingXFERResidentReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintSavingXFERResidentReceipt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintSavingXFERResidentReceipt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintSavingXFERResidentReceipt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Also keyed by its full name, "SavingXFERResidentReceiptCopies". The three literals in this
    ''' property must stay identical, or the getter and setter drift to different settings.
    ''' </summary>
    Property SavingXFERResidentReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "SavingXFERResidentReceiptCopies")
            Return CInt(GlobalSettings.Registry.GetSettingDB("SavingXFERResidentReceiptCopies", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("SavingXFERResidentReceiptCopies", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintDepositRcpt". It is not split into resident and fund variants.
    ''' </summary>
    Property PrintDepositReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintDepositRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintDepositRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintDepositRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count under "DepositRcptCop".
    ''' </summary>
    Property DepositReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "DepositRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("DepositRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("DepositRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintMoneyCountRcpt", paired with MoneyCountReceiptCopies.
    ''' </summary>
    Property PrintMoneyCountReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintMoneyCountRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintMoneyCountRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintMoneyCountRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property


    ''' <summary>
    ''' Copy count under "MoneyCountRcptCop".
    ''' </summary>
    Property MoneyCountReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "MoneyCountRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("MoneyCountRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("MoneyCountRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Separate flag stored under "KioskMCRcptPrn". It has no matching copy-count property in this
    ''' class.
    ''' </summary>
    Property KioskMoneyCountReceiptPrint(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "KioskMCRcptPrn")
            Return CBool(GlobalSettings.Registry.GetSettingDB("KioskMCRcptPrn", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("KioskMCRcptPrn", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintOpenFundRcpt", the fund-side counterpart of the "PrintOpenResRcpt"
    ''' key.
    ''' </summary>
    Property PrintOpenFundReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintOpenFundRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintOpenFundRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintOpenFundRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count under "OpenFundRcptCop".
    ''' </summary>
    Property OpenFundReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "OpenFundRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("OpenFundRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("OpenFundRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property


    ''' <summary>
    ''' Flag stored under "PrintRelFundRcpt".
    ''' </summary>
    Property PrintReleaseFundReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintRelFundRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintRelFundRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintRelFundRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count under "RelFundRcptCop".
    ''' </summary>
    Property ReleaseFundReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "RelFundRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("RelFundRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("RelFundRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintMRFundRcpt".
    ''' </summary>
    Property PrintMoneyRcptFundReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintMRFundRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintMRFundRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintMRFundRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count under "MRFundRcptCop".
    ''' </summary>
    Property MoneyRcptFundReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "MRFundRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("MRFundRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("MRFundRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintBillFundRcpt". Unlike the resident bill count, the fund bill count
    ''' below has no per-fund-entity overload.
    ''' </summary>
    Property PrintBillFundReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintBillFundRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintBillFundRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintBillFundRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Single copy count under "BillFundRcptCop", with no FundEntityID suffix.
    ''' </summary>
    Property BillFundReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "BillFundRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("BillFundRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("BillFundRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintCheckFundRcpt".
    ''' </summary>
    Property PrintCheckFundReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintCheckFundRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintCheckFundRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintCheckFundRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count under "CheckFundRcptCop".
    ''' </summary>
    Property CheckFundReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "CheckFundRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("CheckFundRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("CheckFundRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintVoidFundRcpt".
    ''' </summary>
    Property PrintVoidFundReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintVoidFundRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintVoidFundRcpt", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintVoidFundRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Copy count under "VoidFundRcptCop", the last of the receipt flag and count pairs.
    ''' </summary>
    Property VoidFundReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "VoidFundRcptCop")
            Return CInt(GlobalSettings.Registry.GetSettingDB("VoidFundRcptCop", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            GlobalSettings.Registry.SaveSettingDB("VoidFundRcptCop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored text with no conversion, so any string, including an empty one, comes
    ''' back unchanged.
    ''' </summary>
    Property MicrFont(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "MicrFont")
            Return GlobalSettings.Registry.GetSettingDB("MicrFont", "CCodeMICR", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            ' Uses the SaveSettingDB overload that takes Priority.Station in place of the site,
            ' station and user IDs and flags passed elsewhere. ToString on a String returns the
            ' same string, and a Nothing value throws NullReferenceException.
            GlobalSettings.Registry.SaveSettingDB("MicrFont", Value.ToString, Priority.Station, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Unlike most flags, the literal passed to GetSettingDB is "False".
    ''' </summary>
    Property PrintMicrOnChecks(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintMicrOnChecks")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintMicrOnChecks", "False", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            ' Saved with Priority.Station, the same overload MicrFont uses, rather than the
            ' site/station/user form.
            GlobalSettings.Registry.SaveSettingDB("PrintMicrOnChecks", Value.ToString, Priority.Station, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Passes "False" to GetSettingDB like PrintMicrOnChecks, but saves through the
    ''' site/station/user overload.
    ''' </summary>
    Property PrintWindowReceipt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintWindowRcpt")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintWindowRcpt", "False", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            ' The first Boolean argument is False here, while the receipt flags above pass True.
            ' The two window-receipt properties are the only ones that save this way.
            GlobalSettings.Registry.SaveSettingDB("PrintWindowRcpt", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Key is "WindowReceiptCopies" in full. The copy count is read with CInt like the others.
    ''' </summary>
    Property WindowReceiptCopies(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "WindowReceiptCopies")
            Return CInt(GlobalSettings.Registry.GetSettingDB("WindowReceiptCopies", "1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            ' Passes the same False, True pair as PrintWindowReceipt, so the flag and its copy
            ' count are saved alike.
            GlobalSettings.Registry.SaveSettingDB("WindowReceiptCopies", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Flag stored under "PrintSummaryReport", with "True" as the literal handed to GetSettingDB.
    ''' </summary>
    Property PrintSummaryReport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "PrintSummaryReport")
            Return CBool(GlobalSettings.Registry.GetSettingDB("PrintSummaryReport", "True", GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("PrintSummaryReport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    ''' <summary>
    ''' Flag stored under "InvReceiptCollate" and converted with CBool like the print flags.
    ''' </summary>
    Property InventoryReceiptCollate(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "InvReceiptCollate")
            Return CBool(GlobalSettings.Registry.GetSettingDB("InvReceiptCollate", "True", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.Registry.SaveSettingDB("InvReceiptCollate", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Free text returned unconverted. The literal passed to GetSettingDB is the empty string.
    ''' </summary>
    Property ReportFooterText(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "ReportFooterText")
            Return GlobalSettings.Registry.GetSettingDB("ReportFooterText", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            ' Writes the text as given. A Nothing value throws NullReferenceException on ToString
            ' before anything is saved.
            GlobalSettings.Registry.SaveSettingDB("ReportFooterText", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Size stored under "ReportFootSize". The getter converts with CDec, so stored text must parse
    ''' as a Decimal.
    ''' </summary>
    Property ReportFooterSizeInPoints(Optional ByVal ControlName As String = "") As Decimal
        Get
            If ControlName.Length > 0 Then GlobalSettings.UserOptions.ControlHash.Add(ControlName, "ReportFootSize")
            ' CDec converts the stored text, e.g. "8.5" gives 8.5D. Text that does not parse as a
            ' number throws InvalidCastException.
            Return CDec(GlobalSettings.Registry.GetSettingDB("ReportFootSize", "8.5", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Decimal)
            ' Only negative sizes are rejected, so 0 is accepted and saved. For example, -1 throws
            ' ArgumentException before SaveSettingDB runs, leaving the stored size unchanged.
            If Value < 0 Then
                Throw New ArgumentException("ReportFooterSizeInPoints cannot be negative.")
            End If
            ' Reached only for values of 0 or more. Decimal.ToString writes the text that CDec
            ' parses back in the getter.
            GlobalSettings.Registry.SaveSettingDB("ReportFootSize", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

End Class
