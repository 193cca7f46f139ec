' Exposes check-printing and numbering preferences as UserOptions properties, each reading or
' writing a named setting through _Registry against Globals.GlobalSettings.Database. Getters that
' receive a control name record in ControlHash which setting key that control edits, and most
' setters save with the current site, station and user IDs. The image-path setters first push the
' chosen file into SharedDocument storage when the station config disables shared folders. Check
' numbers live on check group records: CurrentCheckGroupID picks and persists a group per bank
' account, CheckNumberLast reads that group's LastCheck and keeps a per-account snapshot in
' _LastCheckNumberHash, and SetLastCheckNumber writes only while the stored number still matches
' that snapshot. Running counters such as PO and invoice numbers go through the Safe registry
' calls, with their last-read values held in fields.
Imports System.IO
Imports System.Windows.Forms
Imports clDatabase
Imports libDebitCards

Partial Public Class UserOptions

#Region "Check printing delegate"


    ''' <summary>
    ''' The setter copies an existing image file into the shared document store before recording its
    ''' path, but only when the station disallows shared folders. A blank or missing path skips the
    ''' copy and is still saved as the setting. The getter, given a control name, stores the setting
    ''' key (not its value) in ControlHash under that control name.
    ''' </summary>
    Public Property CheckSignatureImagePath(Optional ControlName As String = "") As String
        Set(Value As String)
            If Not String.IsNullOrWhiteSpace(Value) AndAlso File.Exists(Value) AndAlso Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                'this needs to happen before we save the setting
                Dim oPriority As Registry.Priority = Me.CheckSignatureImagePriority
                ' The copy is filed under the priority level the setting already has, or at User
                ' level when none is assigned.
                SharedDocument.Update(Value, SharedDocument.GenericTemplateFileNames.CheckSignatureImage, SharedDocument.FileTypes.GenericTemplate, If(oPriority = Registry.Priority.NoneAssigned, Registry.Priority.User, oPriority))
            End If
            _Registry.SaveSettingDB("CheckSignatureImagePath", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)

        End Set
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CheckSignatureImagePath")
            Return _Registry.GetSettingDB("CheckSignatureImagePath", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' Reports the priority level at which CheckLogoImagePath is currently stored, which the logo
    ''' setter reads before updating the shared document.
    ''' </summary>
    Public Function CheckLogoImagePriority() As Registry.Priority
        Return _Registry.GetSettingPriorityDB("CheckLogoImagePath", Globals.GlobalSettings.Database)
    End Function
    ''' <summary>
    ''' Same flow as CheckSignatureImagePath, using the logo template name and this file's
    ''' CheckLogoImagePriority lookup.
    ''' </summary>
    Public Property CheckLogoImagePath(Optional ControlName As String = "") As String
        Set(Value As String)
            If Not String.IsNullOrWhiteSpace(Value) AndAlso File.Exists(Value) AndAlso Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                'this needs to happen before we save the setting
                Dim oPriority As Registry.Priority = Me.CheckLogoImagePriority
                SharedDocument.Update(Value, SharedDocument.GenericTemplateFileNames.CheckLogoImage, SharedDocument.FileTypes.GenericTemplate, If(oPriority = Registry.Priority.NoneAssigned, Registry.Priority.User, oPriority))
            End If
            _Registry.SaveSettingDB("CheckLogoImagePath", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckLogoImagePath")
            Return _Registry.GetSettingDB("CheckLogoImagePath", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' Boolean settings here pass their fallback as text ("False" here, "True" for some below),
    ''' which is what an unset key reads back as; the getter's return converts it to the property's
    ''' type.
    ''' </summary>
    Public Property PrintDuplicateCheck(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("PrintDuplicateCheck", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "PrintDuplicateCheck")
            Return _Registry.GetSettingDB("PrintDuplicateCheck", "False", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' Regular checks and savings checks use separate keys, so each can name a different printer.
    ''' </summary>
    Public Property CheckPrinterName(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("CheckPrinterName", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckPrinterName")
            Return _Registry.GetSettingDB("CheckPrinterName", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property SavingsCheckPrinterName(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("SavingsCheckPrinterName", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "SavingsCheckPrinterName")
            Return _Registry.GetSettingDB("SavingsCheckPrinterName", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' DefaultLocationString and DefaultLocationID are stored under separate keys and saved
    ''' independently; nothing in this file keeps the two in step.
    ''' </summary>
    Public Property DefaultLocationString(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("DefaultLocationString", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "DefaultLocationString")
            Return _Registry.GetSettingDB("DefaultLocationString", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property


    Public Property DefaultLocationID(Optional ControlName As String = "") As Long
        Set(value As Long)
            _Registry.SaveSettingDB("DefaultLocationID", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            ' Unlike the other getters, this one adds the control mapping only when ControlHash
            ' has no entry for that control name. The fallback of -1 is returned when no location
            ' ID is stored.
            If ControlName.Length > 0 AndAlso Me.ControlHash(ControlName) Is Nothing Then Me.ControlHash.Add(ControlName, "DefaultLocationID")
            Return _Registry.GetSettingDB("DefaultLocationID", -1, Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Defaults to True when unset, as do CheckInsertAcctInfo and CheckPrintDefault; the other
    ''' check-layout flags in this group default to False.
    ''' </summary>
    Public Property CheckPrintPrompt(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("CheckPrintPrompt", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckPrintPrompt")
            Return _Registry.GetSettingDB("CheckPrintPrompt", "True", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property CheckInsertAcctInfo(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            ' The stored key is "CheckInsAcctInfo", shorter than the property name, so the
            ' ControlHash entry and any direct registry reads must use that key.
            _Registry.SaveSettingDB("CheckInsAcctInfo", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckInsAcctInfo")
            Return _Registry.GetSettingDB("CheckInsAcctInfo", "True", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property CheckInsertPayToInfo(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("CheckInsertPayToInfo", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckInsertPayToInfo")
            Return _Registry.GetSettingDB("CheckInsertPayToInfo", "False", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property CheckResidentSignatureLine(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("CheckResidentSignatureLine", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckResidentSignatureLine")
            Return _Registry.GetSettingDB("CheckResidentSignatureLine", "False", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property CheckPrintDefault(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("CheckPrintDefault", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckPrintDefault")
            Return _Registry.GetSettingDB("CheckPrintDefault", "True", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property ClosedResidentsGroupBill(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("ClosedResidentsGroupBill", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "ClosedResidentsGroupBill")
            Return _Registry.GetSettingDB("ClosedResidentsGroupBill", "False", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' Defaults to 1 and decides which per-group counter CheckLastInBatch reads and writes.
    ''' </summary>
    Public Property CheckPrintGroup(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            _Registry.SaveSettingDB("CheckPrintGroup", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckPrintGroup")
            Return _Registry.GetSettingDB("CheckPrintGroup", "1", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property CheckLastInBatch(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            ' The key gets the current print group appended, so group 3 stores under
            ' "CheckLastInBatch3". Changing CheckPrintGroup first makes this property address a
            ' different group's value. This save names bAllUsersSetting as False, and an unset
            ' group reads back as 1.
            _Registry.SaveSettingDB("CheckLastInBatch" + Me.CheckPrintGroup().ToString, value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, bAllUsersSetting:=False, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckLastInBatch")
            Return _Registry.GetSettingDB("CheckLastInBatch" + Me.CheckPrintGroup().ToString, "1", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' Returns the check group in use for a bank account, stored under "CurrentCheckGroup" followed
    ''' by the account ID; account 7, for example, uses "CurrentCheckGroup7".
    ''' </summary>
    Public ReadOnly Property CurrentCheckGroupID(BankAccountID As Integer) As Integer
        Get
            Dim lGroupID As Integer
            Try
                ' Any exception while reading is treated the same as no stored group (0) rather
                ' than passed to the caller.
                lGroupID = _Registry.GetSettingDB("CurrentCheckGroup" & BankAccountID, "0", Globals.GlobalSettings.Database, False, False)
            Catch ex As Exception
                lGroupID = 0
            End Try
            ' With no stored group, the first group listed for the account becomes current and is
            ' saved, so later calls read it directly. An account with no check groups throws
            ' instead.
            If lGroupID = 0 Then
                Dim oCheckGroups As New CheckGroupList
                oCheckGroups.DBFind(True, CheckGroupList.DBFindEnum.ByBankAccountID, BankAccountID)
                If oCheckGroups.Count = 0 Then
                    Throw New Exception("No check groups set for this bank account")
                End If
                lGroupID = oCheckGroups(0).GroupID
                Me.SetCurrentCheckGroup(lGroupID, BankAccountID)
            End If
            Return lGroupID
        End Get
    End Property

    ''' <summary>
    ''' Stores the current group for an account at User priority. Zero or negative IDs are saved as
    ''' 0, which makes the next CurrentCheckGroupID call fall back to the account's first group and
    ''' save that one.
    ''' </summary>
    Public Sub SetCurrentCheckGroup(GroupID As Integer, BankAccountID As Integer)
        If IsNumeric(GroupID) AndAlso GroupID > 0 Then
            _Registry.SaveSettingDB("CurrentCheckGroup" & BankAccountID, GroupID, clDatabase.Registry.Priority.User, database:=Globals.GlobalSettings.Database)
        Else
            _Registry.SaveSettingDB("CurrentCheckGroup" & BankAccountID, 0, clDatabase.Registry.Priority.User, database:=Globals.GlobalSettings.Database)
        End If

    End Sub

    ''' <summary>
    ''' Loads the current group's record by ID and returns its LastCheck, also recording that number
    ''' per bank account in _LastCheckNumberHash as the snapshot SetLastCheckNumber compares
    ''' against.
    ''' </summary>
    Public ReadOnly Property CheckNumberLast(BankAccountID As Integer) As Integer
        Get
            Dim lTempValue As Integer
            Dim oCheckGroups As New CheckGroupList
            ' Resolving the group can itself query the account's groups and persist a default. It
            ' throws when the account has none.
            Dim lCheckGroupID As Integer = Me.CurrentCheckGroupID(BankAccountID)
            oCheckGroups.DBFind(True, CheckGroupList.DBFindEnum.ByID, lCheckGroupID)
            If oCheckGroups.Count = 0 Then
                Throw New Exception("Could not find check group")
            End If

            lTempValue = oCheckGroups(0).LastCheck

            If _LastCheckNumberHash.Contains(BankAccountID) Then
                _LastCheckNumberHash(BankAccountID) = lTempValue
            Else
                _LastCheckNumberHash.Add(BankAccountID, lTempValue)
            End If
            Return lTempValue
        End Get
    End Property

    ''' <summary>
    ''' Writes a new LastCheck to the current group only if the stored number still equals the
    ''' snapshot from this instance's last CheckNumberLast read; otherwise it returns without
    ''' writing or signalling. Example: CheckNumberLast returns 100, another station then stores
    ''' 105, and SetLastCheckNumber(101) sees 105 ≠ 100, leaving 105 in place.
    ''' </summary>
    Public Sub SetLastCheckNumber(Value As Integer, BankAccountID As Integer)
        Dim lTempValue As Integer
        Dim oCheckGroups As New CheckGroupList
        Dim lCheckGroupID As Integer = Me.CurrentCheckGroupID(BankAccountID)
        oCheckGroups.DBFind(True, CheckGroupList.DBFindEnum.ByID, lCheckGroupID)
        If oCheckGroups.Count = 0 Then
            Throw New Exception("Could not find check group")
        End If
        ' When the account has no snapshot, the stored value is compared with itself, so the write
        ' always happens. The snapshot is not refreshed after a write. After storing 101 from a
        ' snapshot of 100, a second call with no CheckNumberLast in between sees 101 ≠ 100 and
        ' does not write.
        If _LastCheckNumberHash.Contains(BankAccountID) Then
            lTempValue = _LastCheckNumberHash(BankAccountID)
        Else
            lTempValue = oCheckGroups(0).LastCheck
        End If

        'saves off the last value into the database only if the databases value has not changed
        If oCheckGroups(0).LastCheck = lTempValue Then
            oCheckGroups(0).LastCheck = Value
            oCheckGroups(0).DBUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Empties every snapshot, so the next SetLastCheckNumber for any account writes without
    ''' comparing.
    ''' </summary>
    Public Sub UnitTestClearLastCheck()
        _LastCheckNumberHash.Clear()
    End Sub

    ''' <summary>
    ''' CheckPrintAddress and the flags after it in this file default to False when unset, except
    ''' HideTimerExceptions, which defaults to True.
    ''' </summary>
    Public Property CheckPrintAddress(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("CheckPrintAddress", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckPrintAddress")
            Return _Registry.GetSettingDB("CheckPrintAddress", "False", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property IncludeFundsInInstitution(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("IncludeFundsInInstitution", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "IncludeFundsInInstitution")
            Return _Registry.GetSettingDB("IncludeFundsInInstitution", "False", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' The setter passes SaveSettingDBSafe the new value together with _LastPONumber, the number
    ''' this instance last read through the getter. Because the getter refreshes that field on every
    ''' read, reading just before writing passes a current value. An unset counter reads as 0.
    ''' </summary>
    Public Property PONumberLast(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            _Registry.SaveSettingDBSafe("LastPONumber", value.ToString, Me._LastPONumber, Globals.GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastPONumber")
            _LastPONumber = _Registry.GetSettingDBSafe("LastPONumber", "0", Database:=Globals.GlobalSettings.Database)
            Return _LastPONumber
        End Get
    End Property

    ''' <summary>
    ''' Same read-then-save pattern as PONumberLast, with _LastRefundTransID holding the last value
    ''' read under "ICSRefundTransID".
    ''' </summary>
    Public Property ICSRefundTransID(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            _Registry.SaveSettingDBSafe("ICSRefundTransID", value.ToString, _LastRefundTransID, Globals.GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "ICSRefundTransID")
            _LastRefundTransID = _Registry.GetSettingDBSafe("ICSRefundTransID", "0", Database:=Globals.GlobalSettings.Database)
            Return _LastRefundTransID
        End Get
    End Property

    ''' <summary>
    ''' Stored under "LastInvAdjNum", with _LastInvAdjNum as the last value read. The ControlHash
    ''' entry uses this stored key rather than the property name.
    ''' </summary>
    Public Property InvAdjustNumberLast(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            _Registry.SaveSettingDBSafe("LastInvAdjNum", value.ToString, Me._LastInvAdjNum, Globals.GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastInvAdjNum")
            _LastInvAdjNum = _Registry.GetSettingDBSafe("LastInvAdjNum", "0", Database:=Globals.GlobalSettings.Database)
            Return _LastInvAdjNum
        End Get
    End Property

    ''' <summary>
    ''' Stored under "LastCustInvcNum", with _LastCustInvcNum holding the last value read by the
    ''' getter, which the setter passes back on save.
    ''' </summary>
    Public Property CustomerInvoiceNumberLast(Optional ControlName As String = "") As Integer
        Set(value As Integer)
            _Registry.SaveSettingDBSafe("LastCustInvcNum", value.ToString, Me._LastCustInvcNum, Globals.GlobalSettings.Database, True)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastCustInvcNum")
            _LastCustInvcNum = _Registry.GetSettingDBSafe("LastCustInvcNum", "0", Database:=Globals.GlobalSettings.Database)
            Return _LastCustInvcNum
        End Get
    End Property

    Public Property PrintFullName(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("PrintFullName", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "PrintFullName")
            Return _Registry.GetSettingDB("PrintFullName", "False", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property SettlementCommentOverride(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("SettlementCommentOverride", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "SettlementCommentOverride")
            Return _Registry.GetSettingDB("SettlementCommentOverride", "False", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property CauseNumberBondPaymentChecks(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("CauseNumberBondPaymentChecks", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CauseNumberBondPaymentChecks")
            Return _Registry.GetSettingDB("CauseNumberBondPaymentChecks", "False", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property EnablePaychecksClosedResidents(Optional ControlName As String = "") As Boolean
        Set(Value As Boolean)
            _Registry.SaveSettingDB("EnablePaychecksClosedResidents", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "EnablePaychecksClosedResidents")
            ' The fallback here is a Boolean False rather than the text "False" used by the
            ' neighbouring getters.
            Return _Registry.GetSettingDB("EnablePaychecksClosedResidents", False, Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property HideTimerExceptions(Optional ControlName As String = "") As Boolean
        Set(value As Boolean)
            _Registry.SaveSettingDB("HideTimerExceptions", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "HideTimerExceptions")
            Return _Registry.GetSettingDB("HideTimerExceptions", "True", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' Check-printing layout lists are saved at Global priority with no site, station or user IDs,
    ''' and read back as an empty string when unset. CheckPrintingRemovedControls below follows the
    ''' same pattern.
    ''' </summary>
    Public Property CheckPrintingCustomTextControls(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("CheckPrintingCustomTextControls", value, Registry.Priority.Global, Database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckPrintingCustomTextControls")
            Return _Registry.GetSettingDB("CheckPrintingCustomTextControls", "", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    Public Property CheckPrintingRemovedControls(Optional ControlName As String = "") As String
        Set(value As String)
            _Registry.SaveSettingDB("CheckPrintingRemovedControls", value, Registry.Priority.Global, Database:=Globals.GlobalSettings.Database)
        End Set
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "CheckPrintingRemovedControls")
            Return _Registry.GetSettingDB("CheckPrintingRemovedControls", "", Database:=Globals.GlobalSettings.Database)
        End Get
    End Property

    ''' <summary>
    ''' Get and set use the key exactly as spelled here. The setter converts the flag with CStr
    ''' before saving, unlike the other Boolean setters, which pass the value directly.
    ''' </summary>
    Public Property HideRectieptCheckNumber(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "HideRectieptCheckNumber")
            Return _Registry.GetSettingDB("HideRectieptCheckNumber", "False", Database:=Globals.GlobalSettings.Database)
        End Get
        Set(Value As Boolean)
            ' It passes the same flags as the scanner settings below.
            _Registry.SaveSettingDB("HideRectieptCheckNumber", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property


End Class
