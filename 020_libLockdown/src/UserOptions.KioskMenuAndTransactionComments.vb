' Exposes kiosk, menu-printing, transaction-comment and PO-comment settings as typed properties
' over a text-based setting store reached through GlobalSettings.Registry and _Registry. Each
' getter can take a control name and passes it to ControlHash.Add with the stored key. It then
' reads the stored text with a default and converts it with CBool or CInt, or returns it unchanged
' for String properties. Each setter turns the value into text with CStr and saves it with the
' site, station and user IDs from GlobalSettings, plus Boolean flags that differ between the
' kiosk, menu and transaction groups. GlobalSettings.Site, Station, CurrentUser and Database must
' be set before any setter runs, and ControlHash must exist before a getter is called with a
' non-empty name.
Option Strict Off
Option Explicit On
Imports clDatabase

Partial Public Class UserOptions

#Region "Fields"

#End Region

#Region "Properties"
    ''' <summary>
    ''' The kiosk getters read through GlobalSettings.Registry while most kiosk setters write
    ''' through _Registry, so a saved value is read back only if both objects reach the same stored
    ''' setting. The default "True" means a station with nothing saved reports the bill acceptor as
    ''' enabled.
    ''' </summary>
    Public Property ATMBillAcceptorEnable(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' ControlName must not be Nothing, because calling .Length on Nothing throws
            ' NullReferenceException. The empty default skips registration entirely.
            If ControlName.Length > 0 Then
                ' ControlHash records the stored setting name, not the property name:
                ' ATMBillAcceptorEnable is kept under "KioskBillAccEnable".
                ControlHash.Add(ControlName, "KioskBillAccEnable")
            End If
            ' Values are stored as text and converted on read. CStr(True) writes "True", which
            ' CBool turns back into True. Text that is not a Boolean form makes CBool throw
            ' InvalidCastException.
            Return CBool(GlobalSettings.Registry.GetSettingDB("KioskBillAccEnable", "True", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Boolean)
            ' The kiosk setters pass False as the sixth and ninth arguments and True as the
            ' seventh. The setter ignores ControlName, so an assignment such as
            ' ATMBillAcceptorEnable("chk") = True never reaches ControlHash; only reads register a
            ' control.
            _Registry.SaveSettingDB("KioskBillAccEnable", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    Public Property KioskCashDrawer(Optional ByVal ControlName As String = "") As Integer
        Get
            ' Reading KioskCashDrawer("cboDrawer") both registers the control and returns the
            ' value, while KioskCashDrawer() only returns it. Every read with a name calls Add
            ' again, so one control name should be passed only once per ControlHash.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskCashDrawer")
            End If
            ' CStr(2) stores "2", which CInt reads back as 2. Non-numeric stored text makes CInt
            ' throw InvalidCastException.
            Return CInt(GlobalSettings.Registry.GetSettingDB("KioskCashDrawer", "0", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Integer)
            ' CStr on an Integer writes plain decimal text, so 2 is saved as "2" and 0 as "0".
            ' That is the form the getter's CInt expects.
            _Registry.SaveSettingDB("KioskCashDrawer", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to "False", so a station with no stored value reads as not stacked. The getter, the
    ''' setter and the ControlHash entry must all use the same key text, or the round trip breaks.
    ''' </summary>
    Public Property KioskStacked(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskStacked")
            End If
            Return CBool(GlobalSettings.Registry.GetSettingDB("KioskStacked", "False", GlobalSettings.Database, False, False))
        End Get
        Set(value As Boolean)
            ' CStr writes only "True" or "False", the two forms the getter reads back with CBool.
            _Registry.SaveSettingDB("KioskStacked", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Set is declared before Get here. Visual Basic does not depend on accessor order, so this
    ''' property behaves like the others.
    ''' </summary>
    Public Property KioskEnabled(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("KioskEnabled", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskEnabled")
            End If
            ' With nothing stored, the default "False" makes the kiosk report as disabled.
            Return CBool(GlobalSettings.Registry.GetSettingDB("KioskEnabled", "False", GlobalSettings.Database, False, False))
        End Get
    End Property
    ''' <summary>
    ''' Shutdown and running are separate Boolean settings, each with a "False" default. Nothing in
    ''' this code ties one to the other, so saving one never changes the other.
    ''' </summary>
    Public Property KioskShutdown(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskShutdown")
            End If
            ' For example, after KioskShutdown = True the stored text is "True", and this read
            ' returns True.
            Return CBool(GlobalSettings.Registry.GetSettingDB("KioskShutdown", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("KioskShutdown", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    Public Property KioskRunning(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskRunning")
            End If
            ' As with the other flags, a stored value that is neither "True" nor "False" nor
            ' numeric makes CBool throw instead of returning the default.
            Return CBool(GlobalSettings.Registry.GetSettingDB("KioskRunning", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("KioskRunning", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' The key "KioskInmateEnitiyId" identifies the stored row. Any other spelling would address a
    ''' different setting than the one already saved.
    ''' </summary>
    Public Property KioskInmateEnitiyId(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskInmateEnitiyId")
            End If
            ' With nothing stored, the default "0" converts to 0. Saving 15 stores "15", which
            ' reads back as 15.
            Return CInt(GlobalSettings.Registry.GetSettingDB("KioskInmateEnitiyId", "0", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("KioskInmateEnitiyId", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    Public Property KioskInmateName(Optional ByVal ControlName As String = "") As String
        Set(ByVal value As String)
            ' The text is saved without conversion, so whatever string the caller gives is what
            ' the getter later returns.
            _Registry.SaveSettingDB("KioskInmateName", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskInmateName")
            End If
            ' Returned as text without conversion, so any string round-trips unchanged. "Bud" is
            ' the default passed to GetSettingDB.
            Return GlobalSettings.Registry.GetSettingDB("KioskInmateName", "Bud", GlobalSettings.Database, False, False)
        End Get
    End Property
    Public Property KioskCoinType(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskCoinType")
            End If
            ' The default "3" becomes 3 through CInt, so a station that has never saved a coin
            ' type reports 3.
            Return CInt(GlobalSettings.Registry.GetSettingDB("KioskCoinType", "3", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Integer)
            ' This setter, like those of KioskCoinPort and KioskPort, writes through
            ' GlobalSettings.Registry rather than _Registry.
            GlobalSettings.Registry.SaveSettingDB("KioskCoinType", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    Public Property KioskCoinPort(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskCoinPort")
            End If
            ' The default "1" gives 1. A saved 4 is stored as "4" and reads back as 4.
            Return CInt(GlobalSettings.Registry.GetSettingDB("KioskCoinPort", "1", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal value As Integer)
            GlobalSettings.Registry.SaveSettingDB("KioskCoinPort", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Unlike KioskCoinPort, this port is a String property, so its setter and getter move text
    ''' only and never run CInt.
    ''' </summary>
    Public Property KioskPort(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "KioskPort")
            End If
            ' Kept as a String, not an Integer, so nothing is converted on read and a non-numeric
            ' value comes back as-is. The default passed is "24000".
            Return GlobalSettings.Registry.GetSettingDB("KioskPort", "24000", GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            ' Any text is saved as given, including non-numeric text. No check here ensures the
            ' value is a usable port number.
            GlobalSettings.Registry.SaveSettingDB("KioskPort", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property
    ''' <summary>
    ''' Takes no ControlName, so this setting is never recorded in ControlHash.
    ''' </summary>
    Public Property EnableIntakeMoney As Boolean
        Set(value As Boolean)
            ' Uses the kiosk-style flags, False as the sixth and ninth arguments. Its getter
            ' passes False as the fourth argument, matching the kiosk getters rather than the menu
            ' ones.
            _Registry.SaveSettingDB("EnableIntakeMoney", CStr(value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
        Get
            ' Unlike the kiosk getters, this one reads through _Registry and passes "True" as the
            ' default.
            Return CBool(_Registry.GetSettingDB("EnableIntakeMoney", "True", GlobalSettings.Database, False, False))
        End Get
    End Property

    ''' <summary>
    ''' Menu and transaction properties read and write through _Registry on both sides, unlike the
    ''' kiosk getters that read through GlobalSettings.Registry.
    ''' </summary>
    Public Overloads Property MenuPaperSize(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            ' The menu and transaction setters pass True as the sixth and ninth arguments, where
            ' the kiosk setters pass False. Their getters pass True as the fourth argument. When
            ' adding a setting to one group, copy that group's flags for both the save and the
            ' read.
            _Registry.SaveSettingDB("MenuPaperSize", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuPaperSize")
            End If
            ' The default is built as CStr(1), giving "1", which CInt turns back into 1. A saved 2
            ' is stored as "2" and returns 2.
            Return CInt(_Registry.GetSettingDB("MenuPaperSize", CStr(1), GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property MenuPaperOrientation(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            ' Stored as "MenuPaperOrient", and ControlHash holds that shortened key.
            _Registry.SaveSettingDB("MenuPaperOrient", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuPaperOrient")
            End If
            ' Read and write both use "MenuPaperOrient". A new caller that used
            ' "MenuPaperOrientation" as the key would address a setting this property never
            ' touches.
            Return CInt(_Registry.GetSettingDB("MenuPaperOrient", CStr(1), GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property MenuSortOrder(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            ' Same save flags as the other menu settings: True as the sixth, seventh and ninth
            ' arguments.
            _Registry.SaveSettingDB("MenuSortOrder", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuSortOrder")
            End If
            ' Sort order defaults to 0, while paper size, orientation and print size default to 1.
            Return CInt(_Registry.GetSettingDB("MenuSortOrder", CStr(0), GlobalSettings.Database, True, False))
        End Get
    End Property

    ''' <summary>
    ''' Integer setting whose default is 1, built with CStr(1) like paper size and orientation.
    ''' </summary>
    Public Overloads Property MenuPrintSize(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("MenuPrintSize", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuPrintSize")
            End If
            ' A saved 3 is stored as "3" and reads back as 3. Text that CInt cannot parse throws
            ' InvalidCastException here.
            Return CInt(_Registry.GetSettingDB("MenuPrintSize", CStr(1), GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property MenuPrintColumns(Optional ByVal ControlName As String = "") As Integer
        Set(ByVal Value As Integer)
            ' Stored as "MenuPrintCol", with a default of 3 columns.
            _Registry.SaveSettingDB("MenuPrintCol", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuPrintCol")
            End If
            ' The default CStr(3) gives "3", so three columns are used until another count is
            ' saved. Saving 2 stores "2", which reads back as 2.
            Return CInt(_Registry.GetSettingDB("MenuPrintCol", CStr(3), GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property MenuShowCategories(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            ' Stored as "MenuShowCateg". The key names in this group are shortened and must be
            ' used exactly as written for both save and read.
            _Registry.SaveSettingDB("MenuShowCateg", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuShowCateg")
            End If
            ' Defaults to "True", so categories are shown until False is saved.
            Return CBool(_Registry.GetSettingDB("MenuShowCateg", "True", GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property MenuShowPageHeader(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            ' Stored under the shortened key "MenuShowPgHead", which the getter and ControlHash
            ' entry use as well.
            _Registry.SaveSettingDB("MenuShowPgHead", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuShowPgHead")
            End If
            ' Like the categories flag, the page header defaults to shown ("True").
            Return CBool(_Registry.GetSettingDB("MenuShowPgHead", "True", GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property MenuEndNotes(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            ' Free text saved without conversion, with the menu group's flags.
            _Registry.SaveSettingDB("MenuEndNotes", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuEndNotes")
            End If
            ' The default is an empty string, so with nothing saved the menu gets no plain end
            ' notes while the bold notes still have their own default.
            Return _Registry.GetSettingDB("MenuEndNotes", "", GlobalSettings.Database, True, False)
        End Get
    End Property

    Public Overloads Property MenuBoldEndNotes(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            ' Saved as given, so a caller that wants the leading blank line of the default must
            ' include vbCrLf itself.
            _Registry.SaveSettingDB("MenuBoldEndNotes", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuBoldEndNotes")
            End If
            ' The default starts with vbCrLf, so the notes open with a blank line followed by
            ' three lines of text.
            Return _Registry.GetSettingDB("MenuBoldEndNotes", vbCrLf & "ALL SALES FINAL" & vbCrLf & "CHECK ORDER AT DELIVERY" & vbCrLf & "TAXES ADDED AS NECESSARY", GlobalSettings.Database, True, False)
        End Get
    End Property

    Public Overloads Property MenuShowShortDescriptions(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            ' Stored as "MenuShowShrtDesc", the shortened key also used by the getter and
            ' ControlHash.
            _Registry.SaveSettingDB("MenuShowShrtDesc", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuShowShrtDesc")
            End If
            ' Defaults to "False", so short descriptions stay hidden until True is saved.
            Return CBool(_Registry.GetSettingDB("MenuShowShrtDesc", "False", GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property MenuShowRestriction(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            ' Stored as "MenuShowRes"; the getter and ControlHash entry use the same key.
            _Registry.SaveSettingDB("MenuShowRes", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MenuShowRes")
            End If
            ' Defaults to "False", so restrictions stay hidden until True is saved.
            Return CBool(_Registry.GetSettingDB("MenuShowRes", "False", GlobalSettings.Database, True, False))
        End Get
    End Property


    ''' <summary>
    ''' Each transaction type has a pair of settings: a Boolean ...CommentRequired flag, which
    ''' defaults to "True", and a ...Comment text.
    ''' </summary>
    Public Overloads Property TransAddCashCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            ' Keys in this group drop "uired" and end in "CommentReq", while the property names
            ' keep "CommentRequired". Any new transaction type must follow the same key pattern in
            ' the getter, the setter and ControlHash.
            _Registry.SaveSettingDB("TransAddCashCommentReq", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransAddCashCommentReq")
            End If
            ' With nothing saved, "True" makes a comment required for this transaction type.
            Return CBool(_Registry.GetSettingDB("TransAddCashCommentReq", "True", GlobalSettings.Database, True, False))
        End Get
    End Property

    ''' <summary>
    ''' The comment text is paired with TransAddCashCommentRequired, but nothing in this code checks
    ''' one against the other.
    ''' </summary>
    Public Overloads Property TransAddCashComment(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            ' Unlike the ...CommentRequired setters, the comment text setters pass False as the
            ' sixth argument while keeping True as the ninth.
            _Registry.SaveSettingDB("TransAddCashComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransAddCashComment")
            End If
            ' Every transaction comment text uses an empty string as its default.
            Return _Registry.GetSettingDB("TransAddCashComment", "", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as the cash pair: the flag is stored as "TransAddCheckCommentReq" and uses True
    ''' as the sixth argument on save.
    ''' </summary>
    Public Overloads Property TransAddCheckCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransAddCheckCommentReq", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransAddCheckCommentReq")
            End If
            Return CBool(_Registry.GetSettingDB("TransAddCheckCommentReq", "True", GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property TransAddCheckComment(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            ' The text is saved as given, with False as the sixth argument like the other comment
            ' texts.
            _Registry.SaveSettingDB("TransAddCheckComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransAddCheckComment")
            End If
            Return _Registry.GetSettingDB("TransAddCheckComment", "", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' The "MO" pair follows the same key, default and flag pattern as the cash and check pairs.
    ''' </summary>
    Public Overloads Property TransAddMOCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransAddMOCommentReq", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransAddMOCommentReq")
            End If
            Return CBool(_Registry.GetSettingDB("TransAddMOCommentReq", "True", GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property TransAddMOComment(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            ' The text is stored under "TransAddMOComment", and the getter and ControlHash entry
            ' use the same key.
            _Registry.SaveSettingDB("TransAddMOComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransAddMOComment")
            End If
            Return _Registry.GetSettingDB("TransAddMOComment", "", GlobalSettings.Database, True, False)
        End Get
    End Property

    ''' <summary>
    ''' The "CC" pair follows the same key, default and flag pattern as the other transaction pairs.
    ''' </summary>
    Public Overloads Property TransAddCCCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransAddCCCommentReq", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransAddCCCommentReq")
            End If
            Return CBool(_Registry.GetSettingDB("TransAddCCCommentReq", "True", GlobalSettings.Database, True, False))
        End Get
    End Property

    Public Overloads Property TransAddCCComment(Optional ByVal ControlName As String = "") As String
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TransAddCCComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransAddCCComment")
            End If
            ' Text with an empty default, read with True as the fourth argument like every other
            ' menu and transaction getter.
            Return _Registry.GetSettingDB("TransAddCCComment", "", GlobalSettings.Database, True, False)
        End Get
    End Property


    ''' <summary>
    ''' Uses the same flags as the menu settings and defaults to "True".
    ''' </summary>
    Public Overloads Property POCommentEnabled(Optional ByVal ControlName As String = "") As Boolean
        Set(ByVal Value As Boolean)
            ' Saved with True as the sixth, seventh and ninth arguments, the same flags as the
            ' menu setters.
            _Registry.SaveSettingDB("POCommentEnabled", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "POCommentEnabled")
            End If
            ' With nothing saved, "True" enables PO comments. Saving False stores "False", which
            ' reads back as False.
            Return CBool(_Registry.GetSettingDB("POCommentEnabled", "True", GlobalSettings.Database, True, False))
        End Get
    End Property

#End Region

End Class
