' Stores and reads UserOptions settings through a database-backed registry, with each value held
' as text under a fixed key. Each getter first records, in ControlHash, which UI control is bound
' to the key when a control name is given, then reads the key with a text default. Each setter
' writes the value as text along with the current site, station and user IDs. The five debt letter
' header and footer path setters also copy the named file into SharedDocument when it exists and
' the station does not allow shared folders, then save the path. Companion functions expose the
' stored priority of four of those paths. A few properties go through
' Globals.GlobalSettings.Registry instead of _Registry.
Imports System.ComponentModel
Imports libLockdown.Forms
Imports System.Web.UI
Imports System.Windows.Forms
Imports libLockdown.Contraband
Imports libLockdown.Interpol
Imports System.IO

Partial Public Class UserOptions


#Region "License Properties"

    ''' <summary>
    ''' Path of the additional-debt footer file for debt letters. Unlike the other four header and
    ''' footer paths, it has no companion priority function, so its priority is only looked up
    ''' inside the setter.
    ''' </summary>
    Public Property DebtLetterAdditionalDebtFooterFile(Optional ControlName As String = "") As String
        Get
            ' A non-empty ControlName maps that control to the registry key in ControlHash; the
            ' empty default skips the mapping, so plain reads leave ControlHash untouched.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtLetterAdditionalDebtFooterFile")
            ' An unset key returns the empty-string default. The two trailing Boolean arguments
            ' are the same in every getter in this class, so a new setting should copy them.
            Return _Registry.GetSettingDB("DebtLetterAdditionalDebtFooterFile", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            ' The shared-document copy needs a non-blank path naming a file that exists right now.
            ' A blank path or a missing file skips the copy, but the path text is still saved
            ' below.
            If (Not String.IsNullOrWhiteSpace(Value) AndAlso IO.File.Exists(Value)) Then
                ' The copy into SharedDocument happens only when the station config does not allow
                ' shared folders.
                If Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                    ' The priority is read before the new path is saved, so it reflects the entry
                    ' already stored for this key.
                    Dim aPriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterAdditionalDebtFooterFile", Globals.GlobalSettings.Database)
                    ' NoneAssigned falls back to Station priority. For example, an existing footer
                    ' file on a station that disallows shared folders and has no stored priority
                    ' is filed as DebtLetterAdditionalDebtFooter at Station priority; a stored
                    ' Site priority would be passed through unchanged.
                    SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterAdditionalDebtFooter, SharedDocument.FileTypes.DebtLetter, If(aPriority = clDatabase.Registry.Priority.NoneAssigned, clDatabase.Registry.Priority.Station, aPriority))
                End If
            End If
            ' This save runs whether or not the shared copy happened, with the current site,
            ' station and user IDs. Value is already a String, so ToString keeps the same text.
            _Registry.SaveSettingDB("DebtLetterAdditionalDebtFooterFile", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    '*****************************************************************************************************
    'This setting allows agency to control if new debt will start a new payment plan or modify the existing payment plan.
    Public Property NewPaymentPlanOnNewDebt(Optional ControlName As String = "") As Boolean
        Get
            ' Registers the control under the NewPaymentPlanOnNewDebt key for later lookup.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewPaymentPlanOnNewDebt")
            ' Unlike most flags here, an unset key reads as True. The default is passed as the
            ' text "True" and converted back to Boolean on return.
            Return _Registry.GetSettingDB("NewPaymentPlanOnNewDebt", True.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' The Boolean is stored as its text form, "True" or "False", which is the form the
            ' getter converts back.
            _Registry.SaveSettingDB("NewPaymentPlanOnNewDebt", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Uses the same priority lookup that the DebtLetterEMHeaderFile setter uses to choose the
    ''' shared document priority, so callers see the level that setter would apply.
    ''' </summary>
    Public Function DebtLetterEMHeaderPriority() As clDatabase.Registry.Priority
        Return _Registry.GetSettingPriorityDB("DebtLetterEMHeaderFile", Globals.GlobalSettings.Database)
    End Function

    ''' <summary>
    ''' Path of the EM debt letter header; it follows the same read, copy and save steps as the
    ''' additional-debt footer.
    ''' </summary>
    Public Property DebtLetterEMHeaderFile(Optional ControlName As String = "") As String
        Get
            ' A non-empty control name maps that control to this header key in ControlHash.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtLetterEMHeaderFile")
            ' Returns the empty string when no header path has been stored.
            Return _Registry.GetSettingDB("DebtLetterEMHeaderFile", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            ' A blank path or a missing file skips the shared copy and only records the text.
            If (Not String.IsNullOrWhiteSpace(Value) AndAlso IO.File.Exists(Value)) Then
                ' Files are pushed into SharedDocument only while the station disallows shared
                ' folders.
                If Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                    ' The priority is read before the save, matching DebtLetterEMHeaderPriority.
                    Dim aPriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterEMHeaderFile", Globals.GlobalSettings.Database)
                    ' Same NoneAssigned-to-Station fallback, but filed under the
                    ' DebtLetterEMHeader file name, so this header does not overwrite the footer
                    ' entries.
                    SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterEMHeader, SharedDocument.FileTypes.DebtLetter, If(aPriority = clDatabase.Registry.Priority.NoneAssigned, clDatabase.Registry.Priority.Station, aPriority))
                End If
            End If
            ' The path is saved even when the file did not exist and no shared copy was made.
            _Registry.SaveSettingDB("DebtLetterEMHeaderFile", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Priority of the stored EM footer path, the same value the footer setter reads before
    ''' copying.
    ''' </summary>
    Public Function DebtLetterEMFooterPriority() As clDatabase.Registry.Priority
        Return _Registry.GetSettingPriorityDB("DebtLetterEMFooterFile", Globals.GlobalSettings.Database)
    End Function

    ''' <summary>
    ''' EM footer path, handled exactly like the EM header but under its own key and file name.
    ''' </summary>
    Public Property DebtLetterEMFooterFile(Optional ControlName As String = "") As String
        Get
            ' Maps the control to the EM footer key when a name is given.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtLetterEMFooterFile")
            Return _Registry.GetSettingDB("DebtLetterEMFooterFile", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            ' The shared copy needs an existing file; otherwise only the text is kept.
            If (Not String.IsNullOrWhiteSpace(Value) AndAlso IO.File.Exists(Value)) Then
                If Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                    ' Reads the footer's current priority before the value below is saved.
                    Dim aPriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterEMFooterFile", Globals.GlobalSettings.Database)
                    ' Filed as DebtLetterEMFooter; a NoneAssigned priority becomes Station.
                    SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterEMFooter, SharedDocument.FileTypes.DebtLetter, If(aPriority = clDatabase.Registry.Priority.NoneAssigned, clDatabase.Registry.Priority.Station, aPriority))
                End If
            End If
            ' Saves the path text for the current site, station and user.
            _Registry.SaveSettingDB("DebtLetterEMFooterFile", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Priority of the supervision header path, read with the same lookup its setter uses.
    ''' </summary>
    Public Function DebtLetterSupervisionHeaderPriority() As clDatabase.Registry.Priority
        Return _Registry.GetSettingPriorityDB("DebtLetterSupervisionHeaderFile", Globals.GlobalSettings.Database)
    End Function

    ''' <summary>
    ''' Supervision letter header path; same pattern as the EM header with different key and
    ''' file-name values.
    ''' </summary>
    Public Property DebtLetterSupervisionHeaderFile(Optional ControlName As String = "") As String
        Get
            ' Maps the control to the supervision header key.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtLetterSupervisionHeaderFile")
            Return _Registry.GetSettingDB("DebtLetterSupervisionHeaderFile", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            ' Skips the shared copy for a blank path or a file that is not on disk.
            If (Not String.IsNullOrWhiteSpace(Value) AndAlso IO.File.Exists(Value)) Then
                If Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                    ' The priority comes from the entry stored before this save.
                    Dim aPriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterSupervisionHeaderFile", Globals.GlobalSettings.Database)
                    ' Filed as DebtLetterSupervisionHeader, with NoneAssigned replaced by Station.
                    SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterSupervisionHeader, SharedDocument.FileTypes.DebtLetter, If(aPriority = clDatabase.Registry.Priority.NoneAssigned, clDatabase.Registry.Priority.Station, aPriority))
                End If
            End If
            ' The save always runs after the optional copy, so the key can hold a path whose file
            ' was never copied.
            _Registry.SaveSettingDB("DebtLetterSupervisionHeaderFile", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Priority of the supervision footer path, matching the lookup in its setter.
    ''' </summary>
    Public Function DebtLetterSupervisionFooterPriority() As clDatabase.Registry.Priority
        Return _Registry.GetSettingPriorityDB("DebtLetterSupervisionFooterFile", Globals.GlobalSettings.Database)
    End Function

    ''' <summary>
    ''' Supervision letter footer path, the last of the five path properties that copy into
    ''' SharedDocument.
    ''' </summary>
    Public Property DebtLetterSupervisionFooterFile(Optional ControlName As String = "") As String
        Get
            ' Maps the control to the supervision footer key.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtLetterSupervisionFooterFile")
            Return _Registry.GetSettingDB("DebtLetterSupervisionFooterFile", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            ' The copy happens only for a non-blank path to an existing file.
            If (Not String.IsNullOrWhiteSpace(Value) AndAlso IO.File.Exists(Value)) Then
                If Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                    ' Reads the stored priority before overwriting the value.
                    Dim aPriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterSupervisionFooterFile", Globals.GlobalSettings.Database)
                    ' Filed as DebtLetterSupervisionFooter; NoneAssigned becomes Station.
                    SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterSupervisionFooter, SharedDocument.FileTypes.DebtLetter, If(aPriority = clDatabase.Registry.Priority.NoneAssigned, clDatabase.Registry.Priority.Station, aPriority))
                End If
            End If
            ' Saves the footer path text regardless of the copy outcome.
            _Registry.SaveSettingDB("DebtLetterSupervisionFooterFile", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    '********************************************************************************************************
    ' Properties to recieve previously deleted debt letters
    Public Property SecondDebtLetterReprinting(Optional ControlName As String = "") As Boolean
        Get
            ' Maps the control to the second-letter reprint key.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SecondDebtLetterReprinting")
            ' Unset reads as False.
            Return _Registry.GetSettingDB("SecondDebtLetterReprinting", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SecondDebtLetterReprinting", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property ThirdDebtLetterReprinting(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ThirdDebtLetterReprinting")
            ' Third-letter reprint flag; a separate key from the second-letter flag, so each must
            ' be set on its own.
            Return _Registry.GetSettingDB("ThirdDebtLetterReprinting", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ThirdDebtLetterReprinting", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property


    ''' <summary>
    ''' Integer setting stored as text.
    ''' </summary>
    Public Property DebtLetterPrintBatchCount(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtLetterPrintBatchCount")
            ' An unset key yields the text "75", which is converted to the Integer 75 on return.
            Return _Registry.GetSettingDB("DebtLetterPrintBatchCount", "75", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Integer)
            ' The Integer is written as decimal text, for example 100 becomes "100", which the
            ' getter converts back.
            _Registry.SaveSettingDB("DebtLetterPrintBatchCount", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property AgencyTrackingEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AgencyTrackingEnabled")
            ' Unset reads as False.
            Return _Registry.GetSettingDB("AgencyTrackingEnabled", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("AgencyTrackingEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property ReleaseDispositionTrackingEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReleaseDispositionTrackingEnabled")
            ' Unset reads as False; the setting is independent of AgencyTrackingEnabled.
            Return _Registry.GetSettingDB("ReleaseDispositionTrackingEnabled", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ReleaseDispositionTrackingEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property DisplayBookingID(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DisplayBookingID")
            ' Unset reads as False, so booking IDs are hidden until this is saved as True.
            Return _Registry.GetSettingDB("DisplayBookingID", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("DisplayBookingID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property SearchByBookingIdOnResidentSearch(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SearchByBookingIdOnResidentSearch")
            ' A separate key from DisplayBookingID and RequireBookingID; none of the three reads
            ' the others.
            Return _Registry.GetSettingDB("SearchByBookingIdOnResidentSearch", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("SearchByBookingIdOnResidentSearch", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property RequireBookingID(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RequireBookingID")
            ' Unset reads as False.
            Return _Registry.GetSettingDB("RequireBookingID", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("RequireBookingID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property DisableTransactionsOnClosedResidents(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DisableTransactionsOnClosedResidents")
            ' Unset reads as False.
            Return _Registry.GetSettingDB("DisableTransactionsOnClosedResidents", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("DisableTransactionsOnClosedResidents", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property ImportACHDeposits(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ImportACHDeposits")
            ' Unset reads as False.
            Return _Registry.GetSettingDB("ImportACHDeposits", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ImportACHDeposits", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property WebServiceImportACHDeposits(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WebServiceImportACHDeposits")
            ' Unlike ImportACHDeposits, an unset key reads as True; the two keys are stored and
            ' read independently.
            Return _Registry.GetSettingDB("WebServiceImportACHDeposits", True.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("WebServiceImportACHDeposits", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property BellavanLANDAVELImport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BellavanLANDAVELImport")
            ' Unset reads as False.
            Return _Registry.GetSettingDB("BellavanLANDAVELImport", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("BellavanLANDAVELImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property NumberOfTaxRates(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NumberOfTaxRates")
            ' The default 1.ToString gives "1", so an unset key returns the Integer 1.
            Return _Registry.GetSettingDB("NumberOfTaxRates", 1.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Integer)
            ' The count is stored as text, for example 3 becomes "3".
            _Registry.SaveSettingDB("NumberOfTaxRates", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property ForeignTaxImportedToDetails(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ForeignTaxImportedToDetails")
            ' Unset reads as True.
            Return _Registry.GetSettingDB("ForeignTaxImportedToDetails", True.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ForeignTaxImportedToDetails", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property ProductPricingImport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductPricingImport")
            ' Unset reads as True.
            Return _Registry.GetSettingDB("ProductPricingImport", True.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ProductPricingImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The stored key is ProductOnsiteSync, not the property name, so stored data and ControlHash
    ''' entries use that shorter key.
    ''' </summary>
    Public Property ProductImportOnsiteSync(Optional ControlName As String = "") As Boolean
        Get
            ' The ControlHash entry records the stored key ProductOnsiteSync rather than the
            ' property name.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductOnsiteSync")
            ' Unset reads as False.
            Return _Registry.GetSettingDB("ProductOnsiteSync", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' Writes to the same ProductOnsiteSync key the getter reads.
            _Registry.SaveSettingDB("ProductOnsiteSync", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property ImportVendor(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ImportVendor")
            ' CStr(-1) gives the text "-1", so an unset key returns the Integer -1.
            Return _Registry.GetSettingDB("ImportVendor", CStr(-1), Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Integer)
            ' The Integer is stored as text, for example -1 as "-1".
            _Registry.SaveSettingDB("ImportVendor", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property VendorProductImport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VendorProductImport")
            ' Unset reads as False; this flag is stored separately from ImportVendor.
            Return _Registry.GetSettingDB("VendorProductImport", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("VendorProductImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property NewWorldInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorldInterfaceEnabled")
            ' Unset reads as False.
            Return _Registry.GetSettingDB("NewWorldInterfaceEnabled", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("NewWorldInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property NewWorldMSDInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorldMSDInterfaceEnabled")
            ' Unset reads as False; it has its own key apart from NewWorldInterfaceEnabled.
            Return _Registry.GetSettingDB("NewWorldMSDInterfaceEnabled", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("NewWorldMSDInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property NewWorldMSDAutomaticClosesEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorldMSDAutomaticClosesEnabled")
            ' Read through Globals.GlobalSettings.Registry rather than _Registry, with the same
            ' arguments; an unset key reads as True.
            Return Globals.GlobalSettings.Registry.GetSettingDB("NewWorldMSDAutomaticClosesEnabled", True.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' Saved through the same Globals.GlobalSettings.Registry object the getter reads, so
            ' reads and writes for this key use one object.
            Globals.GlobalSettings.Registry.SaveSettingDB("NewWorldMSDAutomaticClosesEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property SoutheasternSoftwareSyncCloseResidentsEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SoutheasternSoftwareSyncCloseResidentsEnabled")
            ' Also uses Globals.GlobalSettings.Registry; an unset key reads as False.
            Return Globals.GlobalSettings.Registry.GetSettingDB("SoutheasternSoftwareSyncCloseResidentsEnabled", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' Written through the same registry object the getter reads.
            Globals.GlobalSettings.Registry.SaveSettingDB("SoutheasternSoftwareSyncCloseResidentsEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property


    Public Property NewWorldMSDBondingInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorldMSDBondingInterfaceEnabled")
            ' Back on _Registry like most settings in this class; an unset key reads as False.
            Return _Registry.GetSettingDB("NewWorldMSDBondingInterfaceEnabled", False.ToString, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' Stores "True" or "False" for the current site, station and user.
            _Registry.SaveSettingDB("NewWorldMSDBondingInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property


#End Region

End Class
