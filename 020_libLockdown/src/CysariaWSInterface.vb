' Two classes push resident records to outside phone systems. CysaRiaWSInterface builds
' VendorInmate records and sends them to the Cysaria web service, either as a batch through the
' list overload of Export or one resident at a time through ExportResident. The shared
' InmateVersions table maps EntityID to the last version string that loaded successfully, so a
' batch resends only residents that are new, changed or under a future loss-of-privilege date.
' Both send paths hold InmateVersions.SyncRoot for their whole run and call CheckLOPRestriction
' for the suspension date. CysariaXML instead writes one XML record per resident to a file named
' by BeforeExport, filled by ExportResident and handed to ExportFile by AfterExport.
Imports libLockdown.libConstants

Public Class CysaRiaWSInterface
    Inherits TFFileFromString
    ''' <summary>
    ''' Sent as SuspensionDT when CheckLOPRestriction returns its 1/1/1900 "no restriction"
    ''' sentinel. Unlike a real loss-of-privilege date, it is formatted as is, without a
    ''' ToUniversalTime conversion.
    ''' </summary>
    Private Const DefaultSuspensionDate As Date = #1/1/1970#
    ''' <summary>
    ''' Keys are EntityIDs; values are EntityVersion bytes turned into strings by ByteArrayToString.
    ''' An entry is written only after the service confirms a load, and it is removed whenever a
    ''' resend is wanted.
    ''' </summary>
    Private Shared _InmateVersions As New Hashtable
    ''' <summary>
    ''' Each Get returns a new synchronized wrapper around the same table. The wrappers share the
    ''' table's SyncRoot, so both export methods lock one object. Set swaps in a different table.
    ''' </summary>
    Shared Property InmateVersions As Hashtable
        Get
            Return Hashtable.Synchronized(_InmateVersions)
        End Get
        Set(ByVal value As Hashtable)
            _InmateVersions = value
        End Set
    End Property

    ''' <summary>
    ''' Selects how InmatePIN is built. Both export methods use identical Select Case blocks, so a
    ''' change to one format must be made in both places.
    ''' </summary>
    Public Enum PINExportTypes
        DefaultPINFormat
        ResidentIDAppendPINIfAvailable
        ResidentIDAndPIN
        PhoneOrderIDOnly
        PhoneOrderIDAndPIN
    End Enum
    ''' <summary>
    ''' Ignores Nothing. Otherwise it sends through ExportResident, which reads every option from
    ''' the global user options instead of taking parameters.
    ''' </summary>
    Sub Export(ByVal Resident As FinancialEntity)

        If Not Resident Is Nothing Then
            ExportResident(Resident)
        End If

    End Sub

    ''' <summary>
    ''' A batch sync. A true EmptyInmateVersions makes it a full sync: the table is cleared first,
    ''' the service's FullSync replaces LoadWithResponse, and the table is rebuilt only from
    ''' residents confirmed in this run. AppendPin and PhotosEnabled stand in for the user options
    ''' that ExportResident reads.
    ''' </summary>
    Sub Export(ByVal Residents As FinancialEntityList, ByVal PinExportType As PINExportTypes, ByVal AppendPin As Boolean, ByVal PhotosEnabled As Boolean, ByVal CysariaWSUser As String, ByVal CysariaWSPass As String, ByVal CysariaWSEndpoint As String, ByVal EmptyInmateVersions As Boolean)
        Dim WSGeneratedCount As Integer = 0
        Dim UpdatedInmateVersions As New Hashtable

        Dim InmateArray As New ArrayList
        Dim count As Integer = 0
        Dim Resident As FinancialEntity
        Dim ResidentsToBeSynced As New Hashtable
        Dim RemoveFromUpdatedList As New ArrayList


        '********* Get user options
        Dim InnerRestrictionList As New RestrictionList
        Dim Restriction As Restriction

        ' The lock is held across the web call, which may take up to five minutes. During that
        ' time a single-resident export waits.
        SyncLock InmateVersions.SyncRoot
            If EmptyInmateVersions Then
                InmateVersions.Clear()
            End If
            ' If the option is 0 or no restriction has that ID, Restriction stays Nothing. Every
            ' resident then keeps the 1/1/1900 sentinel and is sent only when its version changed.
            If (Globals.GlobalSettings.UserOptions.LossOfPhonePrivilegeRestrictionID() > 0) Then
                InnerRestrictionList.dbfind(True, RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.LossOfPhonePrivilegeRestrictionID())
                If InnerRestrictionList.Count > 0 Then
                    Restriction = InnerRestrictionList.Item(0)
                End If
            End If


            For Each Resident In Residents
                'For now just add them

                Dim ResidentVersion As String = modMisc.ByteArrayToString(Resident.EntityVersion)
                Dim ResidentUpdated As Boolean = False
                ' 1/1/1900 is the sentinel from CheckLOPRestriction for "no loss of privilege".
                ' Further down it is compared by exact value.
                Dim ResidentLOPDate As Date = #1/1/1900#

                '*********** Check Loss of Privilege Restriction
                If (Not Restriction Is Nothing) Then
                    ResidentLOPDate = CheckLOPRestriction(Restriction, Resident)
                End If

                ' A resident never confirmed before, or whose version string differs from the
                ' stored one, counts as updated.
                If Not InmateVersions.Contains(Resident.EntityID) Then
                    ResidentUpdated = True
                Else
                    If InmateVersions(Resident.EntityID) <> ResidentVersion Then
                        ResidentUpdated = True
                    End If
                End If

                ' A future suspension date forces a resend even when the version is unchanged. For
                ' example, a rule match gives today plus 20 years, so that resident is sent on
                ' every run. Removing the stored version means it returns only if this send is
                ' confirmed.
                If ResidentUpdated OrElse ResidentLOPDate > modMisc.DateNow() Then
                    ' If the same EntityID appears twice in Residents, the later version string
                    ' wins.
                    If Not UpdatedInmateVersions.Contains(Resident.EntityID) Then
                        UpdatedInmateVersions.Add(Resident.EntityID, ResidentVersion)
                    Else
                        UpdatedInmateVersions(Resident.EntityID) = ResidentVersion
                    End If

                    If InmateVersions.Contains(Resident.EntityID) Then
                        InmateVersions.Remove(Resident.EntityID)
                    End If
                End If

                If UpdatedInmateVersions.Contains(Resident.EntityID) Then
                    Dim nVendorInmate As New CysariaInmateService.VendorInmate

                    With Resident
                        nVendorInmate.FirstName = .FirstName
                        nVendorInmate.MiddleName = .MiddleName
                        nVendorInmate.LastName = .LastName
                        nVendorInmate.InmateID = .ResidentIDString
                        ' The four location parts are joined with single spaces and only the ends
                        ' are trimmed. Locations "A", "", "3", "" give "A  3", with the inner
                        ' double space kept.
                        nVendorInmate.HousingUnit = String.Concat(.Location1, " ", .Location2, " ", .Location3, " ", .Location4).Trim
                    End With

                    Select Case PinExportType
                        Case PINExportTypes.DefaultPINFormat
                            ' PhoneOrderID counts only when it is longer than one character after
                            ' trimming. With PhoneOrderID "77", AppendPin on and PhonePassword 42,
                            ' the PIN is "770042". With a blank PhoneOrderID and ResidentIDString
                            ' "1001", it is "10010042". A PhonePassword of 0 or 1 leaves just
                            ' "1001".
                            If Resident.PhoneOrderID.Trim.Length > 1 Then
                                If Not AppendPin Then
                                    nVendorInmate.InmatePIN = Resident.PhoneOrderID.Trim
                                Else
                                    nVendorInmate.InmatePIN = String.Concat(Resident.PhoneOrderID.Trim, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                                End If
                            Else
                                If Resident.PhonePassword > 1 Then
                                    nVendorInmate.InmatePIN = String.Concat(Resident.ResidentIDString, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                                Else
                                    nVendorInmate.InmatePIN = Resident.ResidentIDString
                                End If
                            End If
                        Case PINExportTypes.PhoneOrderIDAndPIN
                            ' Appends the padded password even when PhoneOrderID is blank. A blank
                            ' PhoneOrderID with PhonePassword 42 gives "0042".
                            nVendorInmate.InmatePIN = String.Concat(Resident.PhoneOrderID.Trim, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                        Case PINExportTypes.PhoneOrderIDOnly
                            ' Unlike the default format, a one-character PhoneOrderID is accepted
                            ' here.
                            If Resident.PhoneOrderID.Trim.Length > 0 Then
                                nVendorInmate.InmatePIN = Resident.PhoneOrderID.Trim
                            Else
                                nVendorInmate.InmatePIN = Resident.ResidentIDString.Trim
                            End If
                        Case PINExportTypes.ResidentIDAndPIN
                            nVendorInmate.InmatePIN = String.Concat(Resident.ResidentIDString, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                        Case PINExportTypes.ResidentIDAppendPINIfAvailable
                            If Resident.PhonePassword > 1 Then
                                nVendorInmate.InmatePIN = String.Concat(Resident.ResidentIDString, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                            Else
                                nVendorInmate.InmatePIN = Resident.ResidentIDString
                            End If
                    End Select
                    If ResidentLOPDate = #1/1/1900# Then
                        nVendorInmate.SuspensionDT = DefaultSuspensionDate.ToString("yyyy-MM-ddTHH:mm:ssZ")
                    Else
                        ' ToUniversalTime treats the date as local time before formatting. A
                        ' DateRemove or today-plus-20-years value therefore shifts by the
                        ' machine's UTC offset.
                        nVendorInmate.SuspensionDT = ResidentLOPDate.ToUniversalTime.ToString("yyyy-MM-ddTHH:mm:ssZ")
                    End If


                    nVendorInmate.InmateActive = Resident.IsActive


                    If PhotosEnabled Then
                        ' PhotoID is the SocialSecurityID with its dashes removed. The
                        ' CysaRiaSendPhotoName option below can overwrite it.
                        nVendorInmate.PhotoID = Resident.SocialSecurityID.Replace("-", "")
                    End If

                    ' When CysaRiaSendPhotoName is on, the photo file name replaces any PhotoID set
                    ' above. A missing or unparsable path sends an empty string.
                    If Globals.GlobalSettings.UserOptions.CysaRiaSendPhotoName Then
                        Dim PhotoFileName As String = String.Empty
                        If Resident.PhotoFile.Length > 0 Then
                            Try
                                Dim fle As New System.IO.FileInfo(Resident.PhotoFile)
                                PhotoFileName = fle.Name
                            Catch ex As Exception
                            End Try
                        End If
                        nVendorInmate.PhotoID = PhotoFileName
                    End If

                    'If the InmateArray already has this inmate then keep one, otherwise add it
                    If Not InmateArray.Contains(nVendorInmate) Then
                        InmateArray.Add(nVendorInmate)
                    End If

                    ' Each sent InmateID starts as False and becomes True only when a response
                    ' with that ID comes back. This is how the code finds residents the service
                    ' never acknowledged.
                    If Not ResidentsToBeSynced.Contains(nVendorInmate.InmateID) Then
                        ResidentsToBeSynced.Add(nVendorInmate.InmateID, False)
                    End If

                End If
            Next
            Resident = Nothing

            ' The upper bound is Count - 1, so an empty list gives a zero-length array and the web
            ' call below is skipped.
            Dim InmateArrayList(InmateArray.Count - 1) As CysariaInmateService.VendorInmate
            ' Copies the collected records into the typed array in the same order, as the service
            ' calls need.
            DebugFile(InmateArray, InmateArrayList)
            LogToLog4Net("Inmates to pass into the Cysaria sync functions: " & InmateArrayList.Length, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Dim response As CysariaInmateService.LoadResponse()
            If InmateArrayList.Length > 0 Then
                Dim inmateWS As New CysariaInmateService.InmateInterface

                inmateWS.Url = CysariaWSEndpoint
                ' 300000 milliseconds, which is five minutes.
                inmateWS.Timeout = 300000
                Try
                    If EmptyInmateVersions Then
                        response = inmateWS.FullSync(CysariaWSUser, CysariaWSPass, InmateArrayList)
                    Else
                        response = inmateWS.LoadWithResponse(CysariaWSUser, CysariaWSPass, InmateArrayList)
                    End If
                    Dim LoadedCount As Integer = 0
                    If Not response Is Nothing Then
                        ' A short response is only logged. The loops below still handle whatever
                        ' did come back, and unanswered IDs are dropped later.
                        If response.Length <> InmateArrayList.Length Then
                            EventLogEntry(Me.GetType(), "Sent " & InmateArrayList.Length & " to Cysaria and only received " & response.Length & " responses back.", EventLogType.Error)
                        End If
                    Else
                        EventLogEntry(Me.GetType(), "Sent " & InmateArrayList.Length & " to Cysaria and didn't receive any responses back.", EventLogType.Error)
                    End If


                    If Not response Is Nothing Then
                    ' An InmateID the code did not send is added as False. That makes the cleanup
                    ' loop look it up in Residents as well.
                    For Each CysariaResponse As CysariaInmateService.LoadResponse In response
                        If ResidentsToBeSynced.Contains(CysariaResponse.InmateID) Then
                            ResidentsToBeSynced(CysariaResponse.InmateID) = True
                        Else
                            ResidentsToBeSynced.Add(CysariaResponse.InmateID, False)
                        End If

                        ' LoadedCount counts the responses whose LoadSuccess is false, and the
                        ' summary reports it as the failed count.
                        If Not CysariaResponse.LoadSuccess Then
                            EventLogEntry(Me.GetType(), "Inmate " & CysariaResponse.InmateID & " failed to load with reason " & CysariaResponse.Message, EventLogType.Error)
                            LoadedCount = LoadedCount + 1
                        End If

                    Next
                    End If
                    EventLogEntry(Me.GetType(), "Cysaria WS Full Synced " & InmateArrayList.Length & " accounts.  There were " & count & " inmates marked as inactive due to restrictions.  " & LoadedCount & " failed to sync over at this time and will be marked to try again on the next sync.", EventLogType.Information)
                Catch ex As Exception
                    EventLogEntry(Me.GetType(), ex.ToString, EventLogType.Error)
                    Throw ex
                End Try

            End If

            If Not response Is Nothing Then
                EventLogEntry(Me.GetType(), "response count returned from cysaria: " & response.Length, EventLogType.Information)
            Else
                EventLogEntry(Me.GetType(), "responses came back as nothing...", EventLogType.Information)
            End If

            If (Not response Is Nothing) Then
                If (response.Length > 0) Then
                    For Each CysariaResponse As CysariaInmateService.LoadResponse In response
                        ' Drops failed loads from both tables so they are treated as changed next
                        ' time. Residents.Find maps the returned InmateID back to a resident by
                        ' ResidentIDString.
                        If (Not CysariaResponse.LoadSuccess) Then
                            Resident = Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, CysariaResponse.InmateID)
                            If UpdatedInmateVersions.Contains(Resident.EntityID) Then
                                UpdatedInmateVersions.Remove(Resident.EntityID)
                            End If
                            If InmateVersions.Contains(Resident.EntityID) Then
                                InmateVersions.Remove(Resident.EntityID)
                            End If

                        End If


                    Next
                End If

            End If

            Resident = Nothing
            ' Any ID still False never got a response, for example when the service returned fewer
            ' entries or Nothing. Those residents are also dropped so they resend next time.
            For Each k As String In ResidentsToBeSynced.Keys
                If ResidentsToBeSynced(k) = False Then
                    Resident = Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, k)
                    If UpdatedInmateVersions.Contains(Resident.EntityID) Then
                        UpdatedInmateVersions.Remove(Resident.EntityID)
                    End If
                    If InmateVersions.Contains(Resident.EntityID) Then
                        InmateVersions.Remove(Resident.EntityID)
                    End If
                End If
            Next

            Resident = Nothing

            'Try to recreate inmateversions on full sync
            If EmptyInmateVersions Then
                InmateVersions.Clear()
            End If
            ' Writes back each version that survived the failure and no-response removals.
            ' Residents that were skipped as unchanged keep their existing entries.
            For Each Resident In Residents
                If UpdatedInmateVersions.Contains(Resident.EntityID) Then
                    If Not RemoveFromUpdatedList.Contains(Resident.EntityID) Then
                        If (InmateVersions.Contains(Resident.EntityID)) Then
                            InmateVersions(Resident.EntityID) = UpdatedInmateVersions(Resident.EntityID)
                        Else
                            InmateVersions.Add(Resident.EntityID, UpdatedInmateVersions(Resident.EntityID))
                        End If
                    End If
                End If
            Next
        End SyncLock
    End Sub
    ''' <summary>
    ''' Sends one resident using endpoint, credentials, PIN format and photo options from the global
    ''' user options. Exists decides the path: a value other than 1 leads to LoadWithResponse, but
    ''' only for an active resident. A value of 1 leads to Update. Only the load path reads or
    ''' changes InmateVersions.
    ''' </summary>
    Sub ExportResident(ByVal Resident As FinancialEntity)

        Dim inmateWS As New CysariaInmateService.InmateInterface
        inmateWS.Url = Globals.GlobalSettings.UserOptions.CysariaWSEndpoint

        Dim nVendorInmate As New CysariaInmateService.VendorInmate
        Dim InnerRestrictionList As New RestrictionList
        Dim Restriction As Restriction
        Dim LossOfPhonePrivilegeBatch As New RestrictionRuleList
        Dim LossOfPhonePrivilegeRule As RestrictionRule
        Dim LossOfPhonePrivilegeAssignmentList As New RestrictionAssignmentList
        Dim LossOfPhonePrivilegeAssignment As RestrictionAssignment
        Dim FutureSuspendedDT As Date = #1/1/1900#

        Dim batchCount As Integer = 0
        Dim inmateIsInCysaRia As Boolean = False
        Dim wsresponse As CysariaInmateService.LoadResponse
        Dim loadedActiveStates As New Hashtable
        Dim loadResponses As CysariaInmateService.LoadResponse()
        Dim loadFlag As Boolean = False
        Dim LoadedInmates As New ArrayList
        ' Same lock as the batch export, so a single send cannot interleave with a batch rebuild
        ' of the table.
        SyncLock InmateVersions.SyncRoot
            Dim ResidentVersion As String = modMisc.ByteArrayToString(Resident.EntityVersion)
            If (Globals.GlobalSettings.UserOptions.LossOfPhonePrivilegeRestrictionID > 0) Then
                InnerRestrictionList.dbfind(True, RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.LossOfPhonePrivilegeRestrictionID)
                If InnerRestrictionList.Count > 0 Then
                    Restriction = InnerRestrictionList.Item(0)
                End If
            End If
            ' Called even when no restriction was found. In that case it returns the 1/1/1900
            ' sentinel.
            FutureSuspendedDT = CheckLOPRestriction(Restriction, Resident)
            With nVendorInmate
                .FirstName = Resident.FirstName
                .MiddleName = Resident.MiddleName
                .LastName = Resident.LastName
                .InmateID = Resident.ResidentIDString()
                .HousingUnit = String.Concat(Resident.Location1, " ", Resident.Location2, " ", Resident.Location3, " ", Resident.Location4).Trim
                ' Only this path fills EnteredBy; the batch export leaves it unset.
                .EnteredBy = Globals.GlobalSettings.CurrentUser.UserName
            End With

            ' Same PIN rules as the batch export. The append choice for the default format comes
            ' from CysariaWSAppendPINToPhoneOrderID here.
            Select Case Globals.GlobalSettings.UserOptions.CysariaWSExportPINType

                Case PINExportTypes.DefaultPINFormat
                    If Resident.PhoneOrderID.Trim.Length > 1 Then
                        If Not Globals.GlobalSettings.UserOptions.CysariaWSAppendPINToPhoneOrderID Then
                            nVendorInmate.InmatePIN = Resident.PhoneOrderID.Trim
                        Else
                            nVendorInmate.InmatePIN = String.Concat(Resident.PhoneOrderID.Trim, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                        End If
                    Else
                        If Resident.PhonePassword > 1 Then
                            nVendorInmate.InmatePIN = String.Concat(Resident.ResidentIDString, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                        Else
                            nVendorInmate.InmatePIN = Resident.ResidentIDString
                        End If
                    End If
                Case PINExportTypes.PhoneOrderIDAndPIN
                    nVendorInmate.InmatePIN = String.Concat(Resident.PhoneOrderID.Trim, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                Case PINExportTypes.PhoneOrderIDOnly
                    If Resident.PhoneOrderID.Trim.Length > 0 Then
                        nVendorInmate.InmatePIN = Resident.PhoneOrderID.Trim
                    Else
                        nVendorInmate.InmatePIN = Resident.ResidentIDString.Trim
                    End If
                Case PINExportTypes.ResidentIDAndPIN
                    nVendorInmate.InmatePIN = String.Concat(Resident.ResidentIDString, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                Case PINExportTypes.ResidentIDAppendPINIfAvailable
                    If Resident.PhonePassword > 1 Then
                        nVendorInmate.InmatePIN = String.Concat(Resident.ResidentIDString, Resident.PhonePassword.ToString.PadLeft(4, "0"))
                    Else
                        nVendorInmate.InmatePIN = Resident.ResidentIDString
                    End If
            End Select

            nVendorInmate.InmateActive = Resident.IsActive

            If FutureSuspendedDT = #1/1/1900# Then
                nVendorInmate.SuspensionDT = DefaultSuspensionDate.ToString("yyyy-MM-ddTHH:mm:ssZ")
            Else
                nVendorInmate.SuspensionDT = FutureSuspendedDT.ToUniversalTime.ToString("yyyy-MM-ddTHH:mm:ssZ")
            End If

            If Globals.GlobalSettings.UserOptions.CysaRiaPhotosEnabled Then
                nVendorInmate.PhotoID = Resident.SocialSecurityID.Replace("-", "")
            End If

            If Globals.GlobalSettings.UserOptions.CysaRiaSendPhotoName Then
                Dim PhotoFileName As String = String.Empty
                If Resident.PhotoFile.Length > 0 Then
                    Try
                        Dim fle As New System.IO.FileInfo(Resident.PhotoFile)
                        PhotoFileName = fle.Name
                    Catch ex As Exception
                    End Try
                End If
                nVendorInmate.PhotoID = PhotoFileName
            End If
            'If inmate is not in array list already then add it
            If Not LoadedInmates.Contains(nVendorInmate) Then
                LoadedInmates.Add(nVendorInmate)
            End If
            Dim ipArray(0) As CysariaInmateService.VendorInmate
            Dim newInmateInsertArray(0) As CysariaInmateService.VendorInmate
            ' ipArray is the one-element payload for LoadWithResponse. The Update call sends
            ' nVendorInmate directly.
            ipArray(0) = nVendorInmate
            newInmateInsertArray(0) = ipArray(0)
            DebugFile(LoadedInmates, newInmateInsertArray)
            Try
                ' Any return value other than 1 is handled as "not present". An inactive resident
                ' on this branch is not sent at all.
                If inmateWS.Exists(Globals.GlobalSettings.UserOptions.CysariaWSUserID, Globals.GlobalSettings.UserOptions.CysariaWSUserKey, nVendorInmate.InmateID) <> 1 Then
                    If Resident.IsActive Then
                        loadResponses = inmateWS.LoadWithResponse(Globals.GlobalSettings.UserOptions.CysariaWSUserID, Globals.GlobalSettings.UserOptions.CysariaWSUserKey, ipArray)

                        Dim countLoaded As Integer = 0
                        If Not loadResponses Is Nothing Then
                            If loadResponses.Length <> ipArray.Length Then
                                EventLogEntry(Me.GetType(), "Sent " & ipArray.Length & " to Cysaria and only received " & loadResponses.Length & " responses back.", EventLogType.Error)
                            End If
                        Else
                            EventLogEntry(Me.GetType(), "Sent " & ipArray.Length & " to Cysaria and didn't receive any responses back.", EventLogType.Error)
                        End If

                        Dim failedLoad As Boolean = False
                        If Not loadResponses Is Nothing Then
                        ' On success the stored version is updated, so a later batch skips this
                        ' resident if it is unchanged. Once failedLoad is set it stays true, so no
                        ' later response in the loop stores the version.
                        For Each wsresponse In loadResponses
                            If wsresponse.InmateID = Resident.ResidentIDString Then
                                inmateIsInCysaRia = True
                            End If
                            If Not wsresponse.LoadSuccess Then
                                EventLogEntry(Me.GetType(), "Inmate " & wsresponse.InmateID & " failed to load with reason " & wsresponse.Message, EventLogType.Error)
                                If (InmateVersions.Contains(Resident.EntityID)) Then
                                    InmateVersions.Remove(Resident.EntityID)
                                End If
                                failedLoad = True

                            End If
                            If Not failedLoad Then
                                If InmateVersions.Contains(Resident.EntityID) Then
                                    InmateVersions(Resident.EntityID) = ResidentVersion
                                Else
                                    InmateVersions.Add(Resident.EntityID, ResidentVersion)
                                End If
                            End If

                        Next
                        End If
                    End If
                Else
                    ' The Update result is not inspected, and InmateVersions is left unchanged on
                    ' this path.
                    inmateWS.Update(Globals.GlobalSettings.UserOptions.CysariaWSUserID, Globals.GlobalSettings.UserOptions.CysariaWSUserKey, nVendorInmate)
                End If

            Catch ex As Exception
                Throw ex
            End Try
        End SyncLock
    End Sub
    ''' <summary>
    ''' Copies InmateArray into Inmates index by index. The caller must size Inmates to at least
    ''' InmateArray.Count elements.
    ''' </summary>
    Private Sub DebugFile(ByVal InmateArray As ArrayList, ByRef Inmates() As CysariaInmateService.VendorInmate)
        Try
            For i = 0 To InmateArray.Count - 1
                Dim objInmate As CysariaInmateService.VendorInmate = InmateArray(i)
                Inmates(i) = objInmate
            Next
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Returns the date until which the resident loses phone privileges, or the 1/1/1900 sentinel
    ''' when the restriction is Nothing or inactive or does not apply. An auto-assign rule that
    ''' matches the resident wins first and gives today plus 20 years. Otherwise the first active
    ''' manual assignment for the resident gives its DateRemove when it auto-removes, or today plus
    ''' 20 years when it does not.
    ''' </summary>
    Private Function CheckLOPRestriction(ByVal LOPRestriction As Restriction, ByVal Resident As FinancialEntity) As Date
        Dim LOPDate As Date = #1/1/1900#
        Dim LOPRuleList As New RestrictionRuleList
        Dim LOPRule As RestrictionRule
        Dim LOPAssignmentList As New RestrictionAssignmentList
        Dim LOPAssignment As RestrictionAssignment
        Dim ResidentLOP As Boolean
        If Not LOPRestriction Is Nothing Then
            If LOPRestriction.IsActive Then
                If LOPRestriction.IsAutoAssign Then
                    ' Rules are loaded only for auto-assign restrictions, and assignments only for
                    ' manual-assign ones. If neither flag is set, nothing is loaded and the
                    ' sentinel is returned.
                    LOPRuleList.DBFind(True, RestrictionRuleList.DBFindEnum.ByRestrictionID, LOPRestriction.RestrictionID)
                End If

                If LOPRestriction.IsManualAssign Then
                    LOPAssignmentList.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, LOPRestriction.RestrictionID)
                End If

                ResidentLOP = False

                'check Rule-based restrictions
                For Each LOPRule In LOPRuleList
                    If LOPRule.IsMatch(Resident) Then
                        LOPDate = modMisc.DateToday.AddYears(20)
                        ResidentLOP = True
                        Exit For
                    End If
                Next LOPRule

                If Not ResidentLOP Then
                    ' Narrows the loaded assignments to this resident; for EntityID 57 the filter
                    ' is "EntityID=57".
                    LOPAssignmentList.ActivateFilter("EntityID=" & Resident.EntityID, "", DataViewRowState.CurrentRows)
                    If LOPAssignmentList.Count > 0 Then
                        ' Only the first matching assignment is used, even if the resident has
                        ' several.
                        LOPAssignment = LOPAssignmentList.Item(0)
                        If LOPAssignment.IsAutoRemove Then
                            LOPDate = LOPAssignment.DateRemove
                        Else
                            LOPDate = modMisc.DateToday.AddYears(20)
                        End If
                    End If
                End If

            End If

        End If

        Return LOPDate

    End Function

End Class
''' <summary>
''' Writes one RCATS XML record per resident into the ICSEnforcer export folder. Each record goes to
''' its own file, and the inherited ExportFile writes it.
''' </summary>
Public Class CysariaXML
    Inherits TFFileFromString
    Enum RecordType
        Add
        Modify
        Delete
    End Enum
    ''' <summary>
    ''' Sets _FileName and starts an empty _FileContents. It must run before anything is appended,
    ''' which ExportResident ensures by calling it first.
    ''' </summary>
    Sub BeforeExport(ByVal Resident As FinancialEntity)

        ' The name is the resident ID plus month, day, four-digit year, 24-hour hour, minute,
        ' second and millisecond. If that name already exists, a "1" is added before ".xml".
        If Not System.IO.File.Exists(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath(), Resident.ResidentIDString & DateTime.Now.ToString("MMddyyyyHHmmssfff") & ".xml")) Then
            _FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath(), Resident.ResidentIDString & DateTime.Now.ToString("MMddyyyyHHmmssfff") & ".xml")
        Else
            _FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath(), Resident.ResidentIDString & DateTime.Now.ToString("MMddyyyyHHmmssfff") & "1.xml")
        End If


        _FileContents = New System.Text.StringBuilder

    End Sub
    Sub ExportResident(ByVal Resident As FinancialEntity, ByVal Type As RecordType)

        BeforeExport(Resident)

        ' Lines end in CR LF (Chr(13) Chr(10)) except the closing RCATS tag.
        _FileContents.Append("<?xml version=""1.0""?>" & Chr(13) & Chr(10))
        _FileContents.Append("<RCATS xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xsi:noNamespaceSchemaLocation=""/opt/radical/xml/schemas/RcatsExternalInterface.xsd"">" & Chr(13) & Chr(10))
        If Type = RecordType.Add Then
            _FileContents.Append("<INMATE-IDENTIFICATION-RECORD ACTION=""ADD"">" & Chr(13) & Chr(10))
        ElseIf Type = RecordType.Delete Then
            _FileContents.Append("<INMATE-IDENTIFICATION-RECORD ACTION=""DELETE"">" & Chr(13) & Chr(10))
        Else
            _FileContents.Append("<INMATE-IDENTIFICATION-RECORD ACTION=""MODIFY"">" & Chr(13) & Chr(10))
        End If


        ' A new GUID without dashes, which is 32 hexadecimal characters, so each file carries a
        ' distinct transaction ID.
        _FileContents.Append("<TRANSACTION-ID>" & Guid.NewGuid.ToString.Replace("-", "") & "</TRANSACTION-ID>" & Chr(13) & Chr(10))
        _FileContents.Append("<INMATE-ID>" & Resident.ResidentIDString & "</INMATE-ID>" & Chr(13) & Chr(10))
        'We are not allowed to spot drop any data...
        If Type = RecordType.Add OrElse Type = RecordType.Modify Then
            ' A PhonePassword of 0 writes "0000" even if PhoneOrderID is set. Otherwise a
            ' PhoneOrderID longer than one character wins. Failing that, the password is written
            ' without padding, so 42 becomes "42".
            If Resident.PhonePassword = 0 Then
                _FileContents.Append("<PIN>" & "0000" & "</PIN>" & Chr(13) & Chr(10))
            ElseIf Resident.PhoneOrderID.Trim.Length > 1 Then
                _FileContents.Append("<PIN>" & Resident.PhoneOrderID.Trim & "</PIN>" & Chr(13) & Chr(10))
            Else
                _FileContents.Append("<PIN>" & Resident.PhonePassword & "</PIN>" & Chr(13) & Chr(10))
            End If

            ' SecurityElement.Escape turns characters such as & and < in names into XML entities.
            _FileContents.Append("<LAST-NAME>" & System.Security.SecurityElement.Escape(Resident.LastName) & "</LAST-NAME>" & Chr(13) & Chr(10))
            _FileContents.Append("<FIRST-NAME>" & System.Security.SecurityElement.Escape(Resident.FirstName) & "</FIRST-NAME>" & Chr(13) & Chr(10))
            _FileContents.Append("<MIDDLE-NAME>" & System.Security.SecurityElement.Escape(Resident.MiddleName) & "</MIDDLE-NAME>" & Chr(13) & Chr(10))
            _FileContents.Append("<MAX-PANS>0</MAX-PANS>" & Chr(13) & Chr(10))
            If Resident.IsActive Then
                _FileContents.Append("<DISPOSITION>ACTIVE</DISPOSITION>" & Chr(13) & Chr(10))
            Else
                _FileContents.Append("<DISPOSITION>DISABLED</DISPOSITION>" & Chr(13) & Chr(10))
            End If
            _FileContents.Append("<BILLING-TYPE>DEFAULT</BILLING-TYPE>" & Chr(13) & Chr(10))
            _FileContents.Append("<RECORDING-TYPE>DEFAULT</RECORDING-TYPE>" & Chr(13) & Chr(10))
            _FileContents.Append("<COMMENTS></COMMENTS>" & Chr(13) & Chr(10))

        End If


        _FileContents.Append("</INMATE-IDENTIFICATION-RECORD>" & Chr(13) & Chr(10))
        _FileContents.Append("</RCATS>")

        AfterExport()

    End Sub

    ''' <summary>
    ''' Passes a Nothing stream to the inherited ExportFile. If that throws, it tries once more with
    ''' the same argument, and a second exception propagates to the caller.
    ''' </summary>
    Sub AfterExport()

        Dim ds As System.IO.Stream
        Try
            ds = Nothing
            ExportFile(ds)
        Catch ex As Exception
            ds = Nothing
            ExportFile(ds)
        End Try

    End Sub

End Class
