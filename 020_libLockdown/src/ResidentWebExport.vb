' Uploads resident records to the Lockdown transfer web service and writes two pipe- or
' semicolon-delimited export files from billing data. In ResidentWebExport, Export picks residents
' (all of them on a full run, or only changed ones on a differential run) and builds one upload
' record per resident from its restriction flags. It then sends the records in batches through
' ExportResidentBatchToWeb, which clears their pending-upload rows. A full run ends by asking the
' service to close every resident whose GUID was not sent. UCBillResponseExport and MoneyAddExport
' each call BeforeExport, append lines to _FileContents, then call AfterExport, which writes the
' file.
Imports System
Imports System.Collections.Generic
Imports System.Text
Imports libLockdown.LockdownTransfer

Public Class ResidentWebExport
    ''' <summary>
    ''' Service proxy used by ExportResidentBatchToWeb for every batch upload.
    ''' </summary>
    Dim WS As ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer

    ''' <summary>
    ''' Shared by every instance so the inactive-resident query can be reused across runs; refreshed
    ''' only under the time rule in Export.
    ''' </summary>
    Private Shared _ClosedAccountCache As New FinancialEntityList
    ''' <summary>
    ''' Starts far in the past so the first cached run always loads the cache.
    ''' </summary>
    Private Shared _LastClosedAccountLoad As Date = #1/1/1900#
    Public Property ExportDebugLog As Boolean = False
    ''' <summary>
    ''' Collects debug text across all batches and service calls; written to disk once, at the end
    ''' of Export.
    ''' </summary>
    Dim DebugFileContents As New StringBuilder
    ''' <summary>
    ''' Separate checker whose matches are read only for the email and video communication flags.
    ''' </summary>
    Private _NoCommRestrictionCheck As New RestrictionCheck(True)
    Private _RestrictionCheck As New RestrictionCheck
    ''' <summary>
    ''' Grows with every batch sent, whether or not the upload succeeded, and is never cleared
    ''' inside Export, so it spans every Export call made on this instance.
    ''' </summary>
    Private ExportedResidentGUIDs As New List(Of Guid)
    Dim ExportStart As Date
    Dim ExportEnd As Date
    Dim _IsDifferential As Boolean = False

    Public ReadOnly Property ExportedResidentCount As Integer
        Get
            Return ExportedResidentGUIDs.Count
        End Get
    End Property

    Public ReadOnly Property ExportLengthInMilliseconds As Double
        Get
            Return (ExportEnd - ExportStart).TotalMilliseconds
        End Get
    End Property

    Public ReadOnly Property DebugLogExportPath As String
        Get
            ' The file sits beside the executing assembly; the path is empty when debug logging is
            ' off, so check ExportDebugLog before using it.
            Return IIf(ExportDebugLog, System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\ResidentWebExport.txt", String.Empty)
        End Get
    End Property

    ''' <summary>
    ''' Counts only residents in batches the service accepted, and keeps adding across Export calls.
    ''' </summary>
    Public NumResidentsUploaded As Integer = 0

    Public Sub Export(ByVal UploadType As LockdownTransfer.ILockdownTransferResidentUploadTypes, ByVal IsDifferential As Boolean)
        ' Passes a fresh dictionary, so a differential run through this overload has no earlier
        ' restriction IDs to compare against.
        Dim InmatesWithRestrictions As New Dictionary(Of Integer, List(Of Integer))
        Export(UploadType, IsDifferential, InmatesWithRestrictions)
    End Sub

    ''' <summary>
    ''' Set to True only when the debug file is written; a failed write leaves it unchanged and only
    ''' logs a warning.
    ''' </summary>
    Public DebugLogExportSuccess As Boolean = False
    ''' <summary>
    ''' InmatesWithRestrictions is ByRef state carried between runs: it maps an entity ID to the
    ''' restriction IDs seen on the previous run. A full run replaces it, and every run rewrites it
    ''' per resident, so the next differential run can detect added or removed restrictions.
    ''' </summary>
    Public Sub Export(ByVal UploadType As LockdownTransfer.ILockdownTransferResidentUploadTypes, ByVal IsDifferential As Boolean, ByRef InmatesWithRestrictions As Dictionary(Of Integer, List(Of Integer)))
        ExportStart = DateNow()
        _IsDifferential = IsDifferential
        Dim Residents As New FinancialEntityList
        Dim RestrictedResidents As New RestrictionList
        ' Separate from ExportStart; only the completion event-log message uses it.
        Dim startTime As Date = Date.Now
        'Get this facilities resident restriction
        Dim AllRestrictions As New RestrictionList
        AllRestrictions.dbfind(RestrictionList.DBFindEnum.All, 0)

        ' When a primary resident restriction is configured and found, only active residents in it
        ' are considered; otherwise all active residents are.
        If GlobalSettings.UserOptions.PrimaryResidentRestriction("") <> 0 Then
            RestrictedResidents.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.PrimaryResidentRestriction(""))
        End If
        If RestrictedResidents.Count > 0 Then
            Residents.DBFindByRestriction(False, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, RestrictedResidents, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
        Else
            Residents.DBFind(False, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        End If

        ' Starts from residents whose web rows already need upload, adds residents whose
        ' export-relevant restrictions changed since the previous run, then filters Residents down
        ' to that set.
        If IsDifferential Then
            'Build list of already pending upload
            Dim PendingUpload As New WebResidentList
            PendingUpload.DBFind(False, WebResidentList.DbFindEnum.AllPendingUploads, Nothing)
            Dim EntityIDsAlreadyPending As List(Of Integer) = PendingUpload.BuildListOfInt(WebResidentList.BuildListEnum.ResidentEntityID)
            For Each FE As FinancialEntity In Residents
                If Not EntityIDsAlreadyPending.Contains(FE.EntityID) Then
                    Dim RestrictionIDsHit As New List(Of Integer)
                    ' Empty for a resident not seen on the previous run, so every active matching
                    ' restriction counts as new for them.
                    If InmatesWithRestrictions.ContainsKey(FE.EntityID) Then RestrictionIDsHit = InmatesWithRestrictions(FE.EntityID)
                    'Here if we have an inmate not already pending an upload
                    'Check to see if their hit on the MMI restriction filter
                    AllRestrictions = _RestrictionCheck.ResidentExportRestrictionMatches(FE)
                    ' Limits the matches to money-blocking restrictions and the configured exclude
                    ' and sensitive restrictions, the ones that change Visible, SensitiveID or
                    ' NoMoneyReceipts.
                    AllRestrictions.ActivateFilter(String.Format("NoMoneyReceipts=1 or RestrictionID={0} or RestrictionID={1}", GlobalSettings.UserOptions.ResidentXMLExportRestrictionIDExclude(""), GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID("")), "", DataViewRowState.CurrentRows)
                    Dim ThisInmateRestrictionList As New List(Of Integer)
                    ' Every filtered ID is recorded, active or not. A resident is queued only for
                    ' a restriction that is active today, absent from the previous run, and either
                    ' the exclude or sensitive restriction or one blocking money. Example:
                    ' previous {7}, now 7 and 12 with 12 a no-money restriction active today, so
                    ' the resident is queued.
                    For Each Rest As Restriction In AllRestrictions
                        ThisInmateRestrictionList.Add(Rest.RestrictionID)
                        If Not RestrictionIDsHit.Contains(Rest.RestrictionID) Then
                            If Rest.IsActiveToday Then
                                ' The condition is true when the ID equals the exclude or the
                                ' sensitive ID, or when the restriction blocks money receipts.
                                If Not (Rest.RestrictionID <> GlobalSettings.UserOptions.ResidentXMLExportRestrictionIDExclude("") AndAlso Rest.RestrictionID <> GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID("")) OrElse Rest.NoMoneyReceipts Then
                                    EntityIDsAlreadyPending.Add(FE.EntityID)
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    AllRestrictions.DeactivateFilter()
                    ' Same comparison for the vending flag, run after the first filter is removed
                    ' so both sets of IDs land in ThisInmateRestrictionList.
                    AllRestrictions.ActivateFilter("NoVending=1", "", DataViewRowState.CurrentRows)
                    For Each Rest As Restriction In AllRestrictions
                        If Not ThisInmateRestrictionList.Contains(Rest.RestrictionID) Then
                            ThisInmateRestrictionList.Add(Rest.RestrictionID)
                        End If
                        If Not RestrictionIDsHit.Contains(Rest.RestrictionID) Then
                            If Rest.IsActiveToday Then
                                If Rest.NoVending Then
                                    EntityIDsAlreadyPending.Add(FE.EntityID)
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    AllRestrictions.DeactivateFilter()

                    'Check to see if this Inmate hit on the NoComm Restriction filter
                    If Not EntityIDsAlreadyPending.Contains(FE.EntityID) Then
                        Dim NoCommRestrictions As RestrictionList = _NoCommRestrictionCheck.ResidentExportRestrictionMatches(FE)
                        For Each Rest As Restriction In NoCommRestrictions
                            If Not ThisInmateRestrictionList.Contains(Rest.RestrictionID) Then
                                ThisInmateRestrictionList.Add(Rest.RestrictionID)
                            End If
                            If Not RestrictionIDsHit.Contains(Rest.RestrictionID) Then
                                If Rest.IsActiveToday Then
                                    If Rest.NoEmailCommunication OrElse Rest.NoVideoCommunication Then
                                        EntityIDsAlreadyPending.Add(FE.EntityID)
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'Did this inmate kickout on any new restrictions? It should have kicked out any if so. Otherwise script crashed.
                    If Not EntityIDsAlreadyPending.Contains(FE.EntityID) Then
                        ' Catches removed restrictions: previous {7,12} and now only {7} means 12
                        ' is missing, so the resident is re-sent to clear the flag it set.
                        For Each PrevRestrictionId As Integer In RestrictionIDsHit
                            If Not ThisInmateRestrictionList.Contains(PrevRestrictionId) Then
                                EntityIDsAlreadyPending.Add(FE.EntityID)
                                Exit For
                            End If
                        Next
                    End If
                End If
            Next

            ' The -1 keeps the IN list valid when nothing is queued; entities 5 and 9 give
            ' "(-1,5,9)".
            Dim ResIDs As String = "(-1)"
            If EntityIDsAlreadyPending.Count > 0 Then
                ResIDs = String.Format("(-1,{0})", String.Join(",", EntityIDsAlreadyPending.ToArray))
            End If
            Residents.ActivateFilter("EntityID in " & ResIDs, "", DataViewRowState.CurrentRows)
        Else
            ' A full run discards earlier state and replaces the caller's dictionary, since the
            ' loop below rebuilds it for every exported resident.
            InmatesWithRestrictions = New Dictionary(Of Integer, List(Of Integer))
        End If


        'added check for a resident restriction to only move those residents in restriction
        If GlobalSettings.UserOptions.ResidentXMLExportRestrictionID("") > 0 Then
            Dim Restrictions As New RestrictionList
            Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.ResidentXMLExportRestrictionID(""))
            If Restrictions IsNot Nothing Then
                If Not GlobalSettings.UserOptions.ResidentXMLCacheClosedAccounts("") Then
                    Dim InactiveResidents As New FinancialEntityList
                    ' Without caching, the inactive residents are queried again on every run.
                    InactiveResidents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.InactiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, Restrictions, False, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation, True, True)
                    InactiveResidents.CopyInto(Residents.BaseDataset, "", DataViewRowState.CurrentRows)
                Else
                    'If we aren't re-caching the closed accounts list, and the time is now passed the scheduled clear hour,
                    '  then clear the list.  Then, if the list is unpopulated, populate it.  While we're at it, remove any which have re-opened.
                    If DateTime.Now.Subtract(_LastClosedAccountLoad).TotalHours > 24 OrElse (DateTime.Now.Subtract(_LastClosedAccountLoad).TotalHours > 1 And DateTime.Now.Hour = 2) Then
                        _ClosedAccountCache.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.InactiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, Restrictions, False, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation, True, True)
                        _LastClosedAccountLoad = DateTime.Now
                        EventLogEntry(Me.GetType, "Resident export loaded " & _ClosedAccountCache.Count & " accounts into the cache.", EventLogType.Information)
                    End If
                    ' Cached accounts that now appear in Residents are dropped from the cache so
                    ' they are not added twice.
                    For Each _resident As FinancialEntity In _ClosedAccountCache
                        If Residents.Find(_resident.EntityID) IsNot Nothing Then _ClosedAccountCache.Remove(_resident)
                    Next
                    _ClosedAccountCache.CopyInto(Residents.BaseDataset, "", DataViewRowState.CurrentRows)
                End If
            End If
        End If
        Dim CommunicationRestrictedResidents As New RestrictionList
        Dim SensitiveSearchFormat As New List(Of SensitiveSearchFormatStruct)
        Dim Residentlist As New List(Of ResidentWebImportResidentData)

        ' The sensitive search format is parsed only when a sensitive restriction ID is
        ' configured; otherwise SensitiveSearchFormat stays an empty list.
        If GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID("") > 0 Then
            SensitiveSearchFormat = ParseSensitiveSearchFormat()
        End If

        Dim ResidentBatch As New List(Of ResidentWebImportResidentData)
        ' One record is filled per resident and replaced after it is added, so each batch entry is
        ' a distinct object.
        Dim ThisResidentBatch As New ResidentWebImportResidentData
        For Each FE As FinancialEntity In Residents
            Dim hasNoComm As Boolean = False
            Dim hasNoVideoComm As Boolean = False
            AllRestrictions = Nothing
            Dim hasMoneyRestriction As Boolean = False
            Dim Visible As Boolean = True
            Dim hasSensitiveRestriction As Boolean = False
            Dim NoVending As Boolean = False
            Dim ThisFEsRestrictionIDs As New List(Of Integer)
            AllRestrictions = _RestrictionCheck.ResidentExportRestrictionMatches(FE)
            ' Same filter as the differential pass plus NoVending, so one pass sets all four
            ' flags.
            AllRestrictions.ActivateFilter(String.Format("NoMoneyReceipts=1 or RestrictionID={0} or RestrictionID={1} or NoVending=1", GlobalSettings.UserOptions.ResidentXMLExportRestrictionIDExclude(""), GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID("")), "", DataViewRowState.CurrentRows)
            For Each Rest As Restriction In AllRestrictions
                ThisFEsRestrictionIDs.Add(Rest.RestrictionID)
                If Rest.IsActiveToday Then
                    ' Flags come only from restrictions active today, but the ID list below holds
                    ' every match so the next differential run compares the same set.
                    If Rest.RestrictionID = GlobalSettings.UserOptions.ResidentXMLExportRestrictionIDExclude("") Then Visible = False
                    If Rest.RestrictionID = GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID("") Then hasSensitiveRestriction = True
                    If Rest.NoMoneyReceipts Then hasMoneyRestriction = True
                    If Rest.NoVending Then NoVending = True
                End If
            Next
            AllRestrictions.DeactivateFilter()

            'if they are on nomon restriction and nomon doesn't allow import then drop out
            If (hasMoneyRestriction AndAlso GlobalSettings.UserOptions.NoMoneyReceiptsIncludedInExport("")) OrElse Not hasMoneyRestriction Then
                CommunicationRestrictedResidents = _NoCommRestrictionCheck.ResidentExportRestrictionMatches(FE)
                For Each Restriction As Restriction In CommunicationRestrictedResidents
                    If Not ThisFEsRestrictionIDs.Contains(Restriction.RestrictionID) Then
                        ThisFEsRestrictionIDs.Add(Restriction.RestrictionID)
                    End If
                    If Restriction.IsActiveToday Then
                        If Restriction.NoEmailCommunication Then hasNoComm = True
                        If Restriction.NoVideoCommunication Then hasNoVideoComm = True
                        ' Stops early once both flags are set, so later communication restriction
                        ' IDs for this resident are not added to ThisFEsRestrictionIDs.
                        If hasNoComm AndAlso hasNoVideoComm Then Exit For
                    End If
                Next
                ThisResidentBatch.EntityID = FE.EntityID
                ' ID can be the phone order ID, but OverrideID always carries ResidentIDString.
                If GlobalSettings.UserOptions.ResidentXMLExportUsePhoneOrderID("") Then
                    ThisResidentBatch.ID = FE.PhoneOrderID
                Else
                    ThisResidentBatch.ID = FE.ResidentIDString
                End If

                ThisResidentBatch.OverrideID = FE.ResidentIDString
                Dim FirstName, MiddleName, LastName, SurName As String
                FirstName = String.Empty
                MiddleName = String.Empty
                LastName = String.Empty
                SurName = String.Empty
                If GlobalSettings.UserOptions.JuvenileXMLExport("") = False Then
                    FirstName = FE.FirstName
                    MiddleName = FE.MiddleName
                    LastName = FE.LastName
                    SurName = FE.SurName
                Else
                    FirstName = "JUVENILE"
                    MiddleName = ""
                    LastName = "INMATE"
                    SurName = ""
                End If
                ' Runs after the juvenile check, so the sensitive name scrub takes precedence over
                ' both the real and juvenile names.
                If GlobalSettings.UserOptions.ResidentXMLExportSensitiveNameScrub("") = True Then
                    FirstName = "MASKED"
                    MiddleName = ""
                    LastName = "RESIDENT"
                    SurName = ""
                End If
                ThisResidentBatch.FirstName = FirstName
                ThisResidentBatch.MiddleName = MiddleName
                ThisResidentBatch.LastName = LastName
                ThisResidentBatch.Suffix = SurName
                'Check scrub Birthdate
                If GlobalSettings.UserOptions.ResidentXMLExportSensitiveBirthdayScrub("") Then
                    ' A fixed date stands in for the birthday when birthdays are scrubbed.
                    ThisResidentBatch.Birthday = #1/1/1900#
                Else
                    ThisResidentBatch.Birthday = FE.Birthday
                End If
                ThisResidentBatch.Soundex = FE.SoundexLastName
                ThisResidentBatch.GUID = FE.GUIDRef
                ThisResidentBatch.Location1 = FE.Location1
                ThisResidentBatch.Location2 = FE.Location2
                ThisResidentBatch.Location3 = FE.Location3
                ThisResidentBatch.Location4 = FE.Location4
                ThisResidentBatch.NoCommunication = hasNoComm
                ThisResidentBatch.NoVideoCommunication = hasNoVideoComm
                ThisResidentBatch.NoMoneyReceipts = hasMoneyRestriction
                ThisResidentBatch.Visible = Visible
                ThisResidentBatch.NoVending = NoVending
                If hasSensitiveRestriction Then
                    ThisResidentBatch.SensitiveID = FE.SensitiveSearchID(SensitiveSearchFormat)
                Else
                    ' Any resident without an active sensitive restriction is sent an empty
                    ' SensitiveID, which clears a value sent earlier.
                    ThisResidentBatch.SensitiveID = String.Empty  ' Just in case Sensitive search format has changed and some residents are now excluded from the sensistive search.
                End If
                ThisResidentBatch.ScheduledReleaseDate = FE.ScheduledReleaseDate
                ResidentBatch.Add(ThisResidentBatch)
                ThisResidentBatch = New ResidentWebImportResidentData
            End If
            ' Checked for every resident, skipped ones included; with a batch size of 100 the
            ' 100th added record triggers the upload.
            If ResidentBatch.Count >= GlobalSettings.UserOptions.LockdownTransferResidentBatchQty("") Then
                ExportResidentBatchToWeb(ResidentBatch, UploadType)
                ResidentBatch.Clear()
            End If
            ' Stored for every resident, including those left out of the upload, so the next
            ' differential run sees the same baseline; a resident with no matches is removed.
            If ThisFEsRestrictionIDs.Count > 0 Then
                If InmatesWithRestrictions.ContainsKey(FE.EntityID) Then
                    InmatesWithRestrictions(FE.EntityID) = ThisFEsRestrictionIDs
                Else
                    InmatesWithRestrictions.Add(FE.EntityID, ThisFEsRestrictionIDs)
                End If
            Else
                If InmatesWithRestrictions.ContainsKey(FE.EntityID) Then
                    InmatesWithRestrictions.Remove(FE.EntityID)
                End If
            End If
        Next

        ' Sends the last partial batch.
        If ResidentBatch.Count > 0 Then
            ExportResidentBatchToWeb(ResidentBatch, UploadType)
            ResidentBatch.Clear()
        End If

        'Now close those residents that aren't in ExportedResidentGUIDs List from service
        If Not IsDifferential Then
            If ExportDebugLog Then
                DebugFileContents.AppendLine("-----------------Service Call: CloseResidentsNotInGUIDList({" & ExportedResidentGUIDs?.Count.ToString & " GUIDs})-----------------")
                DebugFileContents.AppendLine(String.Join(", ", ExportedResidentGUIDs))
            End If
            Dim WS As ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer
            Dim CloseResultResponse As ILockdownTransferwsAuthenticatedResponse = WS.CloseResidentsNotInGUIDList(ExportedResidentGUIDs)
            If ExportDebugLog Then
                DebugFileContents.AppendLine("-----------------Service Call Complete: CloseResidentsNotInGUIDList() - IsSuccess:" & CloseResultResponse.Success.ToString & " -----------------")
                DebugFileContents.AppendLine("")
            End If

            ' Thrown after all uploads are done, so the upload itself is not undone.
            If Not CloseResultResponse.Success Then
                Throw New Exception("All residents were uploaded, however, Lockdown was unable to close inactive residents: " & CloseResultResponse.Message)
            End If
        End If
        EventLogEntry(Me.GetType, "Resident export completed in " & (Now.Subtract(startTime).TotalSeconds), EventLogType.Information)
        ExportEnd = DateNow()
        ' A failed debug write is logged and does not fail the export.
        If ExportDebugLog Then
            Try
                IO.File.WriteAllText(DebugLogExportPath, DebugFileContents.ToString)
                DebugLogExportSuccess = True
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Unable to create/write to LockdownTransfer debug file at " & DebugLogExportPath, EventLogType.Warning, ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uploads one batch, records its GUIDs, and on success clears NeedsUpload on the matching
    ''' pending web rows. It throws with the service message on failure, after the debug lines are
    ''' written.
    ''' </summary>
    Private Sub ExportResidentBatchToWeb(residentDataList As List(Of ResidentWebImportResidentData), type As ILockdownTransferResidentUploadTypes)

        If ExportDebugLog Then
            DebugFileContents.AppendLine("-----------------Service Call: UploadResidents({" & residentDataList?.Count.ToString & " objects}, " & [Enum].GetName(type.GetType, type) & ")-----------------")
        End If
        Dim Result As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse = WS.UploadResidents(residentDataList, type)
        Dim NewlyUploadedGuids As New List(Of Guid)
        ' GUIDs are recorded before Success is checked, so a failed batch's GUIDs are still in
        ' ExportedResidentGUIDs.
        For Each prop As ResidentWebImportResidentData In residentDataList
            ExportedResidentGUIDs.Add(prop.GUID)
            NewlyUploadedGuids.Add(prop.GUID)
            If ExportDebugLog Then DebugFileContents.AppendLine(GetDebugString(prop))
        Next
        If Result.Success Then
            NumResidentsUploaded += NewlyUploadedGuids.Count
            If Not _IsDifferential Then
                EventLogEntry(Me.GetType, String.Format("Full Resident Web Export uploaded {0} residents. Total: {1}", NewlyUploadedGuids.Count.ToString, NumResidentsUploaded), EventLogType.Information)
            End If
            Dim WebResidents As New WebResidentList
            Dim Fes As New FinancialEntityList
            ' Guid.Empty seeds the quoted IN list so it is valid even when the batch is empty.
            Dim FederationIDsForQuery As String = "('" & Guid.Empty.ToString & "'"
            For Each id As Guid In NewlyUploadedGuids
                FederationIDsForQuery &= ",'" & id.ToString & "'"
            Next
            FederationIDsForQuery &= ")"

            ' GUIDs are turned back into entity IDs because pending web rows are keyed by
            ' ResidentEntityID.
            Fes.DBFind(False, FinancialEntityList.DBFindEnum.ByGUIDList, FederationIDsForQuery)
            Dim ExportedEntityIDsForQuery As String = Fes.BuildEntityIDListString
            WebResidents.DBFind(False, WebResidentList.DbFindEnum.AllPendingUploads, Nothing)
            ' Only pending rows for this batch's entities are cleared; other pending rows stay for
            ' later runs.
            WebResidents.ActivateFilter("ResidentEntityID in " & ExportedEntityIDsForQuery, "", DataViewRowState.CurrentRows)
            For Each wr As WebResident In WebResidents
                wr.NeedsUpload = False
            Next
            WebResidents.DBUpdate()
        End If
        If ExportDebugLog Then
            DebugFileContents.AppendLine("-----------------Service Call Complete: UploadResidents() - IsSuccess:" & Result.Success.ToString & " -----------------")
            DebugFileContents.AppendLine("")
        End If
        If Not Result.Success Then Throw New Exception(Result.Message)
    End Sub

    ''' <summary>
    ''' Builds a one-line record of every upload field for the debug file; any conversion error
    ''' yields a fixed error line instead of stopping the export.
    ''' </summary>
    Private Function GetDebugString(ByVal res As ResidentWebImportResidentData) As String
        Dim strResult As String = String.Empty
        Try
            strResult &= "{Birthday: " & res.Birthday.ToString & "}, " &
                "{EntityID: " & res.EntityID.ToString & "}, " &
                "{FirstName: " & res.FirstName & "}, " &
                "{GUID: " & res.GUID.ToString & "}, " &
                "{ID: " & res.ID & "}, " &
                "{LastName: " & res.LastName & "}, " &
                "{Location1: " & res.Location1 & "}, " &
                "{Location2: " & res.Location2 & "}, " &
                "{Location3: " & res.Location3 & "}, " &
                "{Location4: " & res.Location4 & "}, " &
                "{MiddleName: " & res.MiddleName & "}, " &
                "{NoCommunication: " & res.NoCommunication.ToString & "}, " &
                "{NoMoneyReceipts: " & res.NoMoneyReceipts.ToString & "}, " &
                "{NoVideoCommunication: " & res.NoVideoCommunication.ToString & "}, " &
                "{OverrideID: " & res.OverrideID & "}, " &
                "{ScheduledReleaseDate: " & res.ScheduledReleaseDate.ToString & "}, " &
                "{SensitiveID: " & res.SensitiveID & "}, " &
                "{Soundex: " & res.Soundex & "}, " &
                "{Suffix: " & res.Suffix & "}, " &
                "{Visible: " & res.Visible.ToString & "}"
        Catch ex As Exception
            'Silent fail just use default result string
            strResult = "ERROR: threw exception attempting to convert this info to a string."
        End Try
        Return strResult
    End Function


End Class

''' <summary>
''' Writes one pipe-delimited response line per imported bill line. It matches each line through its
''' mapping to a posted transaction, and flags only the matched mappings as exported once the file
''' is written.
''' </summary>
Public Class UCBillResponseExport
    Inherits TFFileFromString

    Private _Mappings As New InterfaceMappingList
    Private _Transactions As New TransactionList
    Private _ImportedLines As New List(Of UCBillResponseExportLine)
    ''' <summary>
    ''' Persists across Export calls on this instance, so a transaction ID already written is
    ''' skipped later as a duplicate.
    ''' </summary>
    Private _ExportedIDs As New List(Of Long)

    Public Property ImportedLines() As List(Of UCBillResponseExportLine)
        Get
            Return _ImportedLines
        End Get
        Set(ByVal value As List(Of UCBillResponseExportLine))
            _ImportedLines = value
        End Set
    End Property

    ''' <summary>
    ''' Builds "(-1,id1,id2,...)" from the lines' transaction IDs, loads the matching unexported
    ''' mappings, then loads the transactions their Mapping2 IDs point to.
    ''' </summary>
    Public Sub BeforeExport()
        If _ImportedLines IsNot Nothing AndAlso _ImportedLines.Count > 0 Then
            Dim idList As New StringBuilder
            idList.Append("(-1")
            For Each line As UCBillResponseExportLine In _ImportedLines
                idList.Append(",")
                idList.Append(line.UCTransactionID)
            Next
            idList.Append(")")
            _Mappings.DBFind(True, InterfaceMappingList.DBFindEnum.ByMapping1IDListUnexportedGenericBill, idList.ToString)
            If _Mappings.Count > 0 Then
                Dim fincountsIDList As String = _Mappings.BuildMapping2IDList
                _Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, fincountsIDList)
            End If
        End If
    End Sub

    Public Sub Export()
        ' Nothing is written, not even an empty file, when there are no imported lines.
        If _ImportedLines.Count > 0 Then
            BeforeExport()
            Dim matchedMappings As New List(Of InterfaceMapping)
            For Each line As UCBillResponseExportLine In _ImportedLines
                If Not _ExportedIDs.Contains(line.UCTransactionID) Then
                    _ExportedIDs.Add(line.UCTransactionID)
                    Dim mapping As InterfaceMapping = _Mappings.FindByFindType(InterfaceMappingList.FindEnum.ByMapping1ID, line.UCTransactionID)
                    If mapping IsNot Nothing Then
                        Dim trans As Transaction = _Transactions.Find(mapping.Mapping2ID)
                        If trans IsNot Nothing Then
                            line.TransactionID = trans.TransactionID
                            line.DateBilled = trans.DatePosted
                            line.AmountBilled = trans.WriteAmount
                            line.Success = "true"
                            ' Each mapping is marked as soon as it matches, and saved only
                            ' after ExportFile runs.
                            mapping.ExportID = 1
                            matchedMappings.Add(mapping)
                        End If
                    End If
                    If line.Success <> "true" Then
                        ' Assigning Nothing gives the value-type defaults: 0 for the IDs and
                        ' amount, and Date.MinValue for DateBilled, which formats as
                        ' 01010001120000.
                        line.TransactionID = Nothing
                        line.DateBilled = Nothing
                        line.AmountBilled = Nothing
                    End If
                    _FileContents.Append(line.ResidentID)
                    _FileContents.Append("|")
                    ' hh is the 12-hour hour with no AM/PM marker, so 1 AM and 1 PM both print 01.
                    _FileContents.Append(line.UCBillDateTime.ToString("MMddyyyyhhmmss"))
                    _FileContents.Append("|")
                    _FileContents.Append(line.UCTransactionID)
                    _FileContents.Append("|")
                    _FileContents.Append(line.TransactionID)
                    _FileContents.Append("|")
                    _FileContents.Append(line.FundName)
                    _FileContents.Append("|")
                    _FileContents.Append(line.DateBilled.ToString("MMddyyyyhhmmss"))
                    _FileContents.Append("|")
                    _FileContents.Append(line.AmountBilled)
                    _FileContents.Append("|")
                    _FileContents.Append(line.Success)
                    _FileContents.Append(vbCrLf)
                Else
                    EventLogEntry(Me.GetType, "Duplicate of Transaction " & line.UCTransactionID & " excluded from export.", EventLogType.Warning)
                End If
            Next
            AfterExport()
            For Each matched As InterfaceMapping In matchedMappings
                matched.DBUpdate(Nothing)
            Next
        End If
    End Sub

    Public Sub AfterExport()
        ExportFile(Nothing)
    End Sub
End Class

''' <summary>
''' One bill line, read from an imported file and filled in during export; Success stays "false"
''' unless a posted transaction is matched.
''' </summary>
Public Class UCBillResponseExportLine

    Public ResidentID As String = String.Empty
    Public UCBillDateTime As Date
    Public UCTransactionID As Long = 0
    Public TransactionID As Long = 0
    Public FundName As String = String.Empty
    Public DateBilled As Date
    Public AmountBilled As Long = 0
    Public Success As String = "false"
End Class

''' <summary>
''' Writes one semicolon-delimited line per money add: transaction ID, resident ID and the amount
''' left after bills and bill payments.
''' </summary>
Public Class MoneyAddExport
    Inherits TFFileFromString

    Public Sub BeforeExport()
        ' The name uses the 24-hour HH. Two exports in the same second get the same file
        ' name.
        _FileName = IO.Path.Combine(GlobalSettings.UserOptions.ImportFolder(""), "Deposits" & System.DateTime.Now.ToString("MMddyyyyHHmmss") & ".csv")
    End Sub

    Public Sub Export(ByVal Adds As TransactionList)
        Dim Transactions As New TransactionList
        Dim AllTrans As New TransactionList
        ' The file name is set and the file written only when there is at least one add.
        If Adds.Count > 0 Then
            BeforeExport()
            For Each MAdd As Transaction In Adds
                Dim AmtDue As Integer = 0
                ' The same list object is reused for each add's child-transaction query.
                Transactions.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, MAdd.TransactionID)
                For Each Tran As Transaction In Transactions
                    ' Example: an add of 5000 with bill and bill-payment children of 1200 and 300
                    ' gives 5000 - 1500 = 3500. An entry whose type is not Add contributes only
                    ' the negative child total.
                    If Tran.Type = Transaction.TransactionType.Bill Or Tran.Type = Transaction.TransactionType.BillPayment Then
                        AmtDue -= Tran.ClrAmount
                    End If
                Next
                If MAdd.Type = Transaction.TransactionType.Add Then
                    AmtDue += MAdd.ClrAmount
                End If
                Dim fl As New FinancialEntityList
                fl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, MAdd.PrimaryEntityID)
                ' Adds whose primary entity is not found are left out of the file.
                If fl.Count > 0 Then
                    Dim fe As FinancialEntity = fl(0)
                    _FileContents.Append(MAdd.TransactionID & ";")
                    _FileContents.Append(fe.ResidentIDString & ";")
                    _FileContents.Append(AmtDue)
                    _FileContents.Append(vbCrLf)
                End If
            Next
            AfterExport()
        End If
    End Sub

    Public Sub AfterExport()
        ExportFile(Nothing)
    End Sub
End Class
