' Each option here is a Boolean, text or enum setting that is read from and written to the
' database through _Registry. Each one is stored under a fixed key string, which is often shorter
' than the property name. Every getter takes an optional control name; when one is given, the
' control is registered in ControlHash against the setting key before the value is read, so a form
' can bind controls to keys by reading each property once. Most setters save with the current
' site, station and user IDs from GlobalSettings, while a few save at a fixed Registry.Priority
' instead. The file-path settings also pass the chosen file to SharedDocument when the station
' does not allow shared folders, and each is paired with a Priority function that reports where
' the setting is currently stored.
Imports System.IO
Imports clDatabase

Partial Public Class UserOptions

#Region "Vars"
#End Region
#Region "Init"

#Region "ComPorts"
#End Region

#Region "Force"

    ''' <summary>
    ''' Returns False while nothing is stored, because "False" is the default handed to
    ''' GetSettingDB. The key string appears three times in this property (in ControlHash, the
    ''' getter and the setter), and all three must stay equal or the bound control, the read and the
    ''' write will refer to different settings.
    ''' </summary>
    Public Property RequireSignatureForProperty(Optional ControlName As String = "") As Boolean
        Get
            ' ControlName defaults to an empty string, which skips registration; passing Nothing
            ' instead fails here because Length is read without a null check.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RequireSignatureForProperty")
            End If
            ' The Boolean result is converted from what GetSettingDB returns, so the default
            ' "False" comes back as False.
            Return _Registry.GetSettingDB("RequireSignatureForProperty", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' CStr(True) yields "True", the same form as the getter's default text, so values
            ' written here read back through the same conversion.
            _Registry.SaveSettingDB("RequireSignatureForProperty", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Follows the same pattern as RequireSignatureForProperty: off until True is saved, with the
    ''' getter and setter sharing one key.
    ''' </summary>
    Public Property RequireCommentForManualRestriction(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RequireCommentForManualRestriction")
            End If
            Return _Registry.GetSettingDB("RequireCommentForManualRestriction", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("RequireCommentForManualRestriction", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

#End Region

#Region "Forms"

    ''' <summary>
    ''' Stored as the enum's number rather than its name, under the key "RcptPrintFrmt".
    ''' </summary>
    Public Property ReceiptPrintFormat(Optional ControlName As String = "") As ReceiptPrintEnum
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RcptPrintFrmt")
            End If
            ' With nothing stored, the default "2" goes through CInt to 2, so the getter yields
            ' the ReceiptPrintEnum member whose value is 2. A stored value that is not numeric
            ' makes CInt throw.
            Return CInt(_Registry.GetSettingDB("RcptPrintFrmt", CStr(2), GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As ReceiptPrintEnum)
            ' CStr on an enum gives its underlying number as text; for example, value 2 saves "2",
            ' which is the form the CInt in the getter expects.
            _Registry.SaveSettingDB("RcptPrintFrmt", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Off by default; the key matches the property name.
    ''' </summary>
    Public Property ReceiptCurrentBalance(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ReceiptCurrentBalance")
            End If
            Return _Registry.GetSettingDB("ReceiptCurrentBalance", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ReceiptCurrentBalance", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' An empty string comes back while no printer name is stored, so "" stands for no stored name.
    ''' </summary>
    Public Property ReceiptPrinterName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ReceiptPrinterName")
            End If
            Return _Registry.GetSettingDB("ReceiptPrinterName", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' The text is saved as given. Unlike the Boolean setters in this file, the sixth
            ' argument is False; DefaultPrinterName below does the same.
            _Registry.SaveSettingDB("ReceiptPrinterName", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same storage pattern as ReceiptPrinterName under its own key, returning "" when unset.
    ''' </summary>
    Public Property DefaultPrinterName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DefaultPrinterName")
            End If
            Return _Registry.GetSettingDB("DefaultPrinterName", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("DefaultPrinterName", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The getter reads like the others, but the setter goes through the shorter SaveSettingDB
    ''' overload.
    ''' </summary>
    Public Property AutoCloseDebtLetterPrinterName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoCloseDebtLetterPrinterName")
            End If

            Return _Registry.GetSettingDB("AutoCloseDebtLetterPrinterName", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Saves at Registry.Priority.Station with String.Empty as the last argument, instead
            ' of passing the site, station and user IDs as most setters here do.
            _Registry.SaveSettingDB("AutoCloseDebtLetterPrinterName", Value, Registry.Priority.Station, GlobalSettings.Database, True, String.Empty)
        End Set
    End Property

    ''' <summary>
    ''' The default text "false" is lowercase, unlike the "False" used elsewhere in this file.
    ''' </summary>
    Public Property DebtLetterOnAutoClose(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetterOnAutoClose")
            End If
            ' VB's conversion from text to Boolean ignores case, so the lowercase default still
            ' reads as False.
            Return _Registry.GetSettingDB("DebtLetterOnAutoClose", "false", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Both the sixth and the ninth arguments are False here, where most setters in this
            ' file pass True for each.
            _Registry.SaveSettingDB("DebtLetterOnAutoClose", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under the short key "ReceiptORDProdGroup"; off by default.
    ''' </summary>
    Public Property ReceiptOrdersShowProductGroup(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ReceiptORDProdGroup")
            End If
            Return _Registry.GetSettingDB("ReceiptORDProdGroup", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ReceiptORDProdGroup", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Off by default; reads and writes use a key identical to the property name.
    ''' </summary>
    Public Property BlindReceiptHousingLocations(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BlindReceiptHousingLocations")
            End If
            Return _Registry.GetSettingDB("BlindReceiptHousingLocations", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("BlindReceiptHousingLocations", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Off by default, saved with the current site, station and user IDs.
    ''' </summary>
    Public Property ReceiptShowReprint(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ReceiptShowReprint")
            End If
            Return _Registry.GetSettingDB("ReceiptShowReprint", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ReceiptShowReprint", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The key "ReceiptORDPicked" differs from the property name, and ControlHash records the key,
    ''' not the name.
    ''' </summary>
    Public Property ReceiptOrdersShowPicked(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ReceiptORDPicked")
            End If
            Return _Registry.GetSettingDB("ReceiptORDPicked", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ReceiptORDPicked", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Off until explicitly set to True.
    ''' </summary>
    Public Property AutomaticDebtWriteoffOnRelease(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutomaticDebtWriteoffOnRelease")
            End If
            Return _Registry.GetSettingDB("AutomaticDebtWriteoffOnRelease", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Saved at Registry.Priority.Site through the shorter overload, so the station and
            ' user IDs are not passed.
            _Registry.SaveSettingDB("AutomaticDebtWriteoffOnRelease", CStr(Value), Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Free text rather than a flag; the getter supplies a full default sentence when nothing is
    ''' stored.
    ''' </summary>
    Public Property ReceiptAuthorizeStatement(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RcptAuthState")
            End If
            ' Until a value is saved, callers get this English sentence; the setter stores
            ' whatever text it receives under "RcptAuthState".
            Return _Registry.GetSettingDB("RcptAuthState", "By signing, I authorize the deduction of funds from my account.", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("RcptAuthState", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Off by default. The off-site counterpart below uses its own key, so the two are set
    ''' independently.
    ''' </summary>
    Public Property ImmediatelyPrintOnSiteCommissary(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ImmediatelyPrintOnSiteCommissary")
            End If
            Return _Registry.GetSettingDB("ImmediatelyPrintOnSiteCommissary", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ImmediatelyPrintOnSiteCommissary", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Independent of the on-site flag above; both default to False.
    ''' </summary>
    Public Property ImmediatelyPrintOffSiteCommissary(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ImmediatelyPrintOffSiteCommissary")
            End If
            Return _Registry.GetSettingDB("ImmediatelyPrintOffSiteCommissary", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ImmediatelyPrintOffSiteCommissary", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Off by default, saved with the current site, station and user IDs.
    ''' </summary>
    Public Property PrintPhonePinReportOnAccountOpenReopen(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PrintPhonePinReportOnAccountOpenReopen")
            End If
            Return _Registry.GetSettingDB("PrintPhonePinReportOnAccountOpenReopen", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PrintPhonePinReportOnAccountOpenReopen", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' One of the few flags in this file whose default is True.
    ''' </summary>
    Public Property ReceiptCommissaryShowSignature(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ReceiptComSigLine")
            End If
            ' With nothing stored, the getter yields True, so this option stays on until False is
            ' saved.
            Return _Registry.GetSettingDB("ReceiptComSigLine", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ReceiptComSigLine", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Also defaults to True, under the shortened key "RptResidentLocationsShowThreeLocations".
    ''' </summary>
    Public Property ReportResidentLocationsShowThreeLocations(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RptResidentLocationsShowThreeLocations")
            End If
            Return _Registry.GetSettingDB("RptResidentLocationsShowThreeLocations", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("RptResidentLocationsShowThreeLocations", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under "RptBillLadingAlpha"; off by default.
    ''' </summary>
    Public Property ReportBillLadingAlpabetize(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RptBillLadingAlpha")
            End If
            Return _Registry.GetSettingDB("RptBillLadingAlpha", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("RptBillLadingAlpha", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under "RptBillLadingPBLoc2"; off by default.
    ''' </summary>
    Public Property ReportBillLadingPageBreakAfterLocation2(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RptBillLadingPBLoc2")
            End If
            Return _Registry.GetSettingDB("RptBillLadingPBLoc2", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("RptBillLadingPBLoc2", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


#End Region

#Region "Files"

    ''' <summary>
    ''' Reports the priority that GetSettingPriorityDB returns for "MainStatusImage". The setter
    ''' makes the same call before deciding where SharedDocument should store the file.
    ''' </summary>
    Public Function MainStatusImagePriority() As Registry.Priority
        Return _Registry.GetSettingPriorityDB("MainStatusImage", GlobalSettings.Database)
    End Function

    ''' <summary>
    ''' Holds a file path; the getter returns "" when no path is stored.
    ''' </summary>
    Public Property MainStatusImage(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MainStatusImage")
            End If
            Return _Registry.GetSettingDB("MainStatusImage", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Only a non-blank path to a file that exists is passed to SharedDocument. Any other
            ' value, including "" or a missing file, skips this block and is still saved below.
            If Not String.IsNullOrWhiteSpace(Value) AndAlso File.Exists(Value) Then
                ' When the station allows shared folders, SharedDocument is not called and only
                ' the path is saved.
                If Not GlobalSettings.StationConfig.AllowSharedFolders Then
                    ' Read before SaveSettingDB runs below, so it reflects the priority the
                    ' setting had before this change.
                    Dim CurHierarchy As Registry.Priority = _Registry.GetSettingPriorityDB("MainStatusImage", GlobalSettings.Database)
                    ' A Global priority is mapped to Site for the shared document, and any other
                    ' priority passes through unchanged: current priority Global gives Site, while
                    ' Station stays Station.
                    SharedDocument.Update(Value, SharedDocument.GenericTemplateFileNames.MainStatusImage, SharedDocument.FileTypes.GenericTemplate, If(CurHierarchy = Registry.Priority.Global, Registry.Priority.Site, CurHierarchy))
                End If
            End If
            ' The path is saved whether or not the file step ran, so passing "" clears the stored
            ' path.
            _Registry.SaveSettingDB("MainStatusImage", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same role as MainStatusImagePriority, for the "DebtLetterHeader" key.
    ''' </summary>
    Public Function DebtLetterHeaderPriority() As Registry.Priority
        Return _Registry.GetSettingPriorityDB("DebtLetterHeader", GlobalSettings.Database)
    End Function

    ''' <summary>
    ''' A path setting whose file goes to SharedDocument as the DebtLetter type under the
    ''' DebtLetterHeader file name.
    ''' </summary>
    Public Property DebtLetterHeader(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetterHeader")
            End If
            Return _Registry.GetSettingDB("DebtLetterHeader", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Same guard as MainStatusImage: blank or nonexistent paths skip SharedDocument but
            ' are still saved.
            If Not String.IsNullOrWhiteSpace(Value) AndAlso File.Exists(Value) Then
                If Not GlobalSettings.StationConfig.AllowSharedFolders Then
                    Dim CurHierarchy As Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterHeader", GlobalSettings.Database)
                    SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterHeader, SharedDocument.FileTypes.DebtLetter, If(CurHierarchy = Registry.Priority.Global, Registry.Priority.Site, CurHierarchy))
                End If
            End If
            ' Saved after the optional SharedDocument update, so the priority lookup above saw the
            ' state before this save.
            _Registry.SaveSettingDB("DebtLetterHeader", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Returns the priority of "TRIPDebtLetter", matching the lookup inside the setter.
    ''' </summary>
    Public Function TRIPDebtLetterPriority() As Registry.Priority
        Return _Registry.GetSettingPriorityDB("TRIPDebtLetter", GlobalSettings.Database)
    End Function

    ''' <summary>
    ''' Same flow as DebtLetterHeader, with the TRIPDebtLetter file name but the same DebtLetter
    ''' file type.
    ''' </summary>
    Public Property TRIPDebtLetter(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TRIPDebtLetter")
            End If
            Return _Registry.GetSettingDB("TRIPDebtLetter", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Nothing reaches SharedDocument unless the path is non-blank and File.Exists confirms
            ' that the file exists.
            If Not String.IsNullOrWhiteSpace(Value) AndAlso File.Exists(Value) Then
                If Not GlobalSettings.StationConfig.AllowSharedFolders Then
                    Dim CurHierarchy As Registry.Priority = _Registry.GetSettingPriorityDB("TRIPDebtLetter", GlobalSettings.Database)
                    SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.TRIPDebtLetter, SharedDocument.FileTypes.DebtLetter, If(CurHierarchy = Registry.Priority.Global, Registry.Priority.Site, CurHierarchy))
                End If
            End If
            _Registry.SaveSettingDB("TRIPDebtLetter", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Returns the priority of "DebtLetterFooter", the same lookup its setter uses.
    ''' </summary>
    Public Function DebtLetterFooterPriority() As Registry.Priority
        Return _Registry.GetSettingPriorityDB("DebtLetterFooter", GlobalSettings.Database)
    End Function

    ''' <summary>
    ''' The third DebtLetter file setting. Header, TRIP letter and footer each have their own key
    ''' and file name, so replacing one leaves the others alone.
    ''' </summary>
    Public Property DebtLetterFooter(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetterFooter")
            End If
            Return _Registry.GetSettingDB("DebtLetterFooter", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrWhiteSpace(Value) AndAlso File.Exists(Value) Then
                If Not GlobalSettings.StationConfig.AllowSharedFolders Then
                    Dim CurHierarchy As Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterFooter", GlobalSettings.Database)
                    ' As with the other file settings, a Global priority is stored at Site and any
                    ' other priority is used as it stands.
                    SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterFooter, SharedDocument.FileTypes.DebtLetter, If(CurHierarchy = Registry.Priority.Global, Registry.Priority.Site, CurHierarchy))
                End If
            End If
            ' Saved unconditionally after the optional file update.
            _Registry.SaveSettingDB("DebtLetterFooter", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True, unlike most flags in this file.
    ''' </summary>
    Public Property DebtLetterShowTrans(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetterShowTrans")
            End If
            Return _Registry.GetSettingDB("DebtLetterShowTrans", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DebtLetterShowTrans", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The key "DebtLetterRelease" drops the "At" from the property name, and ControlHash registers
    ''' that key.
    ''' </summary>
    Public Property DebtLetterAtRelease(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetterRelease")
            End If
            Return _Registry.GetSettingDB("DebtLetterRelease", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DebtLetterRelease", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Off by default; the key and property name match.
    ''' </summary>
    Public Property TripDebtBreakdownReport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TripDebtBreakdownReport")
            End If
            Return _Registry.GetSettingDB("TripDebtBreakdownReport", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TripDebtBreakdownReport", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

#End Region

#End Region

End Class
