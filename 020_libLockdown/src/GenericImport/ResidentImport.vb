' Imports resident records by finding or creating the resident and primary contact for each
' record's identity value, opening or reopening the account where the record's actions allow,
' saving, and running the configured action lists. BeforeImport must run first: in the full-roster
' modes it loads every active resident and their primary contacts, and it always empties
' _ImportedResidents. ImportRecord handles one record and appends each processed EntityID.
' AfterImport compares that list with the roster to run the active-not-in-file actions and, for
' the close and release modes, the full-roster close.
Namespace GenericImport
    Public Class ResidentImport
        Inherits ImportBase

        ''' <summary>
        ''' Cache searched before the database; per-ID lookups in LoadResidentData query into this
        ''' same list. In non-full-roster modes BeforeImport does not reset it.
        ''' </summary>
        Private _ActiveResidents As New FinancialEntityList
        Private _Contacts As New ContactList
        ''' <summary>
        ''' EntityIDs of residents fully processed this run; records left early through an ignore
        ''' are not added, so AfterImport treats those residents as not in the file.
        ''' </summary>
        Private _ImportedResidents As New ArrayList
        Private _OpenActions As ActionList
        Private _CloseActions As ActionList
        Private _ActiveNotInFileActions As ActionList
        Private _Options As ResidentImportOptions
        ''' <summary>
        ''' Created only for the FullRosterClose and FullRosterRelease types; Nothing otherwise,
        ''' which skips the roster close in AfterImport.
        ''' </summary>
        Private _FullRosterClose As FullRosterClose.FullRosterClose
        Sub New(ByVal RecordSource As RecordSource, _
                ByVal Database As clDatabase.Database, _
                ByVal IdentityField As ImportField, _
                ByVal DataFields As ImportFieldList, _
                ByVal PropertyActions As PropertyActionList, _
                ByVal PostDBUpdateActions As ActionList, _
                ByVal RecordActions As ActionList, _
                ByVal OpenActions As ActionList, _
                ByVal CloseActions As ActionList, _
                ByVal Options As ResidentImportOptions, _
                ByVal ActiveNotInFileActions As ActionList)
            MyBase.New(RecordSource, Database, IdentityField, DataFields, PropertyActions, PostDBUpdateActions, RecordActions)
            _OpenActions = OpenActions
            _CloseActions = CloseActions
            _ActiveNotInFileActions = ActiveNotInFileActions
            If Options Is Nothing Then
                _Options = New ResidentImportOptions
            Else
                _Options = Options
            End If
            If _Options.CloseOptions.Type = ResidentImportOptions.AccountCloseOptions.Types.FullRosterClose OrElse _
                _Options.CloseOptions.Type = ResidentImportOptions.AccountCloseOptions.Types.FullRosterRelease Then
                ' The closer gets three conditions: a balance threshold, a minimum record count
                ' and a regex on the source name. PerformRelease is True only for
                ' FullRosterRelease.
                Dim conditions As New FullRosterClose.FullRosterCloseCOnditionList
                conditions.Add(New FullRosterClose.BalanceCloseCondition(_Options.CloseOptions.BalanceThreshold))
                conditions.Add(New FullRosterClose.RecordCountCloseCondition(_Options.CloseOptions.RequiredRecordsToClose))
                conditions.Add(New FullRosterClose.RecordSourceNameCloseCondition(_Options.CloseOptions.RecordSourceNameRegEx))
                Dim fullRosterOptions As New FullRosterCloseOptions
                fullRosterOptions.PerformRelease = _Options.CloseOptions.Type = ResidentImportOptions.AccountCloseOptions.Types.FullRosterRelease
                fullRosterOptions.IgnoreCloseErrors = _Options.CloseOptions.IgnoreCloseErrors
                fullRosterOptions.ReleaseProperty = _Options.CloseOptions.ReleaseProperty
                _FullRosterClose = New FullRosterClose.FullRosterClose(conditions, fullRosterOptions)
            End If
        End Sub

        Protected Overrides Sub BeforeImport()
            ' FullRosterNoClose also loads the roster here, so active-not-in-file actions see
            ' every active resident, but the constructor builds no closer for it.
            If _Options.CloseOptions.Type = ResidentImportOptions.AccountCloseOptions.Types.FullRosterClose OrElse _
                _Options.CloseOptions.Type = ResidentImportOptions.AccountCloseOptions.Types.FullRosterNoClose OrElse _
                _Options.CloseOptions.Type = ResidentImportOptions.AccountCloseOptions.Types.FullRosterRelease Then
                _ActiveResidents = New FinancialEntityList
                _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, 0, 0)
                _Contacts = New ContactList
                _Contacts.DBFind(True, ContactList.DBFindEnum.EntityIDListAndType, _ActiveResidents.BuildEntityIDListString, Contact.ContactType.Primary)
            End If
            _ImportedResidents.Clear()
        End Sub

        ''' <summary>
        ''' Always hands back a non-Nothing resident and contact: the resident is looked up in the
        ''' cache, then in the database by resident ID, and otherwise created in the Resident group.
        ''' A contact is searched only when a resident was found; otherwise a new primary contact is
        ''' made, which is not added to _Contacts.
        ''' </summary>
        Private Sub LoadResidentData(ByVal IdentityFieldValue As String, ByRef Resident As FinancialEntity, ByRef Contact As Contact)
            Resident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, IdentityFieldValue)
            If Resident Is Nothing Then
                _ActiveResidents.DBFind(False, FinancialEntityList.DBFindEnum.ResidentIDString, IdentityFieldValue)
                Resident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, IdentityFieldValue)
            End If
            If Not Resident Is Nothing Then
                Contact = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)
                If Contact Is Nothing Then
                    _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, libLockdown.Contact.ContactType.Primary)
                    Contact = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)
                End If
            End If
            If Resident Is Nothing Then
                Resident = New FinancialEntity
                Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            End If
            If Contact Is Nothing Then
                Contact = New Contact
                Contact.Type = libLockdown.Contact.ContactType.Primary
            End If
        End Sub

        Protected Overrides Sub ImportRecord(ByVal IdentityField As ImportField)
            Dim Resident As FinancialEntity
            Dim Contact As Contact
            Dim OpenedResident As Boolean = False
            Dim ActiveBeforeImporting As Boolean = False
            LoadResidentData(IdentityField.ParsedValue, Resident, Contact)
            ' Active status is captured next, before the property actions run, so the close step
            ' can detect an active-to-inactive change caused by this record.
            Dim Data As New ActionData(Resident, Contact)
            'load resident status here for ignore
            ActiveBeforeImporting = Resident.IsActive
            'Execute PropertyActions
            For Each PropertyAction As PropertyAction In _PropertyActions
                PropertyAction.Execute(Data)
            Next
            'Check for 'Ignore this record' action
            If _PostDBUpdateActions.ContainsValidAction(GetType(IgnoreRecordAction), Data) OrElse _
                _RecordActions.ContainsValidAction(GetType(IgnoreRecordAction), Data) Then
                ' After this exit the method writes nothing for the record and does not add it to
                ' _ImportedResidents.
                EventLogEntry(Me.GetType, "Record Ignored by IgnoreRecordAction", EventLogType.Error)
                Exit Sub
            End If
            If Resident.IsNew Then
                'Check for Close actions only. Resident may not need to be opened
                If (_PostDBUpdateActions.ContainsValidAction(GetType(CloseAction), Data) OrElse _
                    _RecordActions.ContainsValidAction(GetType(CloseAction), Data) OrElse _
                    _PostDBUpdateActions.ContainsValidAction(GetType(ReleaseAction), Data) OrElse _
                    _RecordActions.ContainsValidAction(GetType(ReleaseAction), Data)) AndAlso _
                    _Options.CloseOptions.IgnoreOpensOnImmediateCloses Then
                    ' With IgnoreOpensOnImmediateCloses set, a new resident whose record would
                    ' close or release at once is never created. Without it, the resident is
                    ' opened here and the close or release actions run later in the same record.
                    EventLogEntry(Me.GetType, "Record Ignored for new Resident due to a Close or Release Action", EventLogType.Error)
                    Exit Sub
                Else
                    Resident.OpenEntity(_Database, 0, Transaction.AddTypeEnum.Cash, String.Empty, GlobalSettings.UserOptions.AdmitKitEnabled(""), DateNow, DateNow, String.Empty, 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                    OpenedResident = True
                End If
            Else
                'Resident exists 
                If Not (Resident.IsActive) Then
                    If Not (_PostDBUpdateActions.ContainsValidAction(GetType(CloseAction), Data) OrElse _
                        _RecordActions.ContainsValidAction(GetType(CloseAction), Data) OrElse _
                        _PostDBUpdateActions.ContainsValidAction(GetType(ReleaseAction), Data) OrElse _
                        _RecordActions.ContainsValidAction(GetType(ReleaseAction), Data)) Then
                        ' An inactive resident is reopened only when no close or release action
                        ' applies; otherwise the record is still saved and its actions still run,
                        ' without a reopen.
                        Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                        OpenedResident = True
                    Else
                        EventLogEntry(Me.GetType, "Record Ignored for Reopened Resident due to a Close or Release Action", EventLogType.Error)
                    End If
                End If
            End If
            ' The resident is saved before the contact so that Contact.EntityID is taken from the
            ' resident just opened or updated.
            If Resident.AnyFieldModified Then Resident.DBUpdate(Nothing)
            If Contact.IsNew OrElse Contact.AnyFieldModified Then
                Contact.EntityID = Resident.EntityID
                Contact.DBUpdate(Nothing)
            End If

            'Execute Open Actions if this is the first action
            If OpenedResident Then _OpenActions.ExecuteActions(Data)

            'Execute Post DB Update actions
            _PostDBUpdateActions.ExecuteActions(Data)

            'Execute CloseActions if this is the first time the resident is being closed
            'False is put in so that only non-saveforlater actions are executed
            Dim HasPendingRelease As Boolean = Resident.HasPendingRelease
            ' Close actions run only on a transition this record caused: active at the start and
            ' now inactive or pending release. Example: a ReleaseAction leaves the resident active
            ' with a pending release; for a service user the close actions are queued with
            ' SaveForLater, otherwise they run now.
            If ActiveBeforeImporting And (Not Resident.IsActive OrElse HasPendingRelease) Then
                If Resident.IsActive AndAlso GlobalSettings.CurrentUser.IsServiceUser Then
                    _CloseActions.SaveForLater(Resident)
                Else
                    _CloseActions.ExecuteActions(Data)
                End If
            End If

            'Execute the rest of the Record Actions. Save for later them if there is a pending release, 
            If HasPendingRelease AndAlso Resident.IsActive Then
                ' Record actions are deferred the same way while a release is pending and the
                ' resident is still active, whatever the user.
                _RecordActions.SaveForLater(Resident)
            Else
                _RecordActions.ExecuteActions(Data)
            End If
            ' A second save persists any resident fields the actions above changed; the contact is
            ' not saved again here.
            If Resident.AnyFieldModified Then Resident.DBUpdate(Nothing)
            _ImportedResidents.Add(Resident.EntityID)
        End Sub

        Protected Overrides Sub AfterImport()
            ' Active-not-in-file actions need a non-empty list and at least RequiredRecordsToApply
            ' imported residents; with a requirement of 50, 49 imported records skip them and 50
            ' run them.
            If _ActiveNotInFileActions.Count > 0 AndAlso Not (_Options.ActiveNotInFileOptions.RequiredRecordsToApply > _ImportedResidents.Count) Then
                ActiveNotInFileActions()
            End If
            ' The roster close receives the same roster and imported IDs, plus the close actions
            ' and the record source's name.
            If Not _FullRosterClose Is Nothing Then _FullRosterClose.CloseAccounts(_ActiveResidents, _ImportedResidents, _CloseActions, _RecordSource.CurrentSourceName)
        End Sub

        Private Sub ActiveNotInFileActions()
            ' Walks the roster loaded in BeforeImport; in non-full-roster modes the list holds
            ' only what per-ID lookups added.
            For Each Resident As FinancialEntity In _ActiveResidents
                If Not _ImportedResidents.Contains(Resident.EntityID) Then
                    ' Contacts are re-read from the database per resident rather than from
                    ' _Contacts; a missing primary contact is created and saved before the actions
                    ' run, so they receive a linked contact.
                    Dim Contacts As New ContactList
                    Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, libLockdown.Contact.ContactType.Primary)
                    Dim Contact As Contact = Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)
                    If Contact Is Nothing Then
                        Contact = Contacts.NewContact
                        Contact.EntityID = Resident.EntityID
                        Contact.DBUpdate(Nothing)
                    End If
                    Dim Data As New ActionData(Resident, Contact)
                    _ActiveNotInFileActions.ExecuteActions(Data)
                    If Resident.AnyFieldModified Then Resident.DBUpdate(Nothing)
                    If Contact.IsNew OrElse Contact.AnyFieldModified Then
                        Contact.EntityID = Resident.EntityID
                        Contact.DBUpdate(Nothing)
                    End If
                End If
            Next
        End Sub

    End Class
End Namespace
