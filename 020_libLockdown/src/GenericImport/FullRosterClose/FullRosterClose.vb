' Closes the accounts of active residents that are missing from an import, gated by configurable
' conditions. FullSource conditions, such as record count and source name, are checked once
' against the whole import, and any failure cancels all closing. PerResident conditions, such as
' balance, are checked for each candidate, and a failure spares only that resident. ConditionData
' carries the shared inputs, filled once by CloseAccounts, with CurrentResident updated for each
' resident. After a close, PerResident conditions can record themselves as EntityReleaseActions,
' and close actions are either run at once or queued, depending on whether the current user is a
' service user.
Namespace GenericImport.FullRosterClose

    ''' <summary>
    ''' Input passed to every condition's Validate; each condition reads only the member it needs.
    ''' </summary>
    Public Class ConditionData

        Public Property ActiveResidents() As FinancialEntityList
        Public Property ImportedIDs() As ArrayList
        Public Property CurrentResident() As FinancialEntity
        Public Property RecordSourceName() As String

    End Class

    ''' <summary>
    ''' Base for close conditions. Type decides whether CloseAccounts checks a condition once per
    ''' import or once per resident candidate, and SaveForLater stores the condition's setting as a
    ''' release action.
    ''' </summary>
    Public MustInherit Class FullRosterCloseCondition

        Protected _Type As ConditionType

        Public MustOverride Function Validate(ByVal Data As ConditionData) As Boolean
        Public MustOverride Sub SaveForLater(Resident As FinancialEntity, Data As ConditionData)

        Public Enum ConditionType

            ''' <summary>
            ''' Condition is evaluated when RecordSet is imported.
            ''' In other words, we don't care about which resident this is
            ''' </summary>
            FullSource = 0

            ''' <summary>
            ''' Condition is evaluated on a per resident basis
            ''' </summary>
            PerResident = 1
        End Enum

        Public ReadOnly Property Type As ConditionType
            Get
                Return _Type
            End Get
        End Property

        Public Sub New(ByVal Type As ConditionType)
            _Type = Type
        End Sub

    End Class

    ''' <summary>
    ''' FullSource condition that requires a minimum number of imported IDs before any account may
    ''' be closed.
    ''' </summary>
    Public Class RecordCountCloseCondition
        Inherits FullRosterCloseCondition

        Private _MinRecordsToClose As Integer
        ''' <summary>
        ''' OptionName and OptionType become the ActionName and ActionType of the release action
        ''' written by SaveForLater.
        ''' </summary>
        Public ReadOnly Property OptionName As String = "RequiredRecordsToClose"
        Public ReadOnly Property OptionType As String = "RecordCountCloseCondition"
        ''' <summary>
        ''' Override RequiredRecordsToClose operator property if a value is set for it.
        ''' </summary>
        ''' <param name="MinRecordsToClose">The number of records to be imported, at the minimum, in order for a full roster close to occur</param>
        Public Sub New(ByVal MinRecordsToClose As Integer)
            MyBase.New(ConditionType.FullSource)
            _MinRecordsToClose = MinRecordsToClose
        End Sub

        Public Overrides Function Validate(ByVal Data As ConditionData) As Boolean
            Return Validate(Data.ImportedIDs)
        End Function

        ''' <summary>
        ''' Checks the Record Count in the Source Directory to verify if it meets the threshold
        ''' </summary>
        ''' <param name="ImportedIDs">List of Resident IDs that were imported</param>
        ''' <returns>True if the number of Imported Residents exceeds the required limit. False if it does not.</returns>
        Public Overloads Function Validate(ByVal ImportedIDs As ArrayList) As Boolean
            ' Equality passes, so with a minimum of 100, exactly 100 imported IDs give True and 99
            ' give False. Every ArrayList entry counts, duplicates included.
            Return (ImportedIDs.Count >= _MinRecordsToClose)
        End Function

        ''' <summary>
        ''' Stores the minimum as an option action on the resident's first release record, inserting
        ''' a new row on each call. A resident without any release record gets nothing.
        ''' </summary>
        Public Overrides Sub SaveForLater(Resident As FinancialEntity, Data As ConditionData)

            Dim oEntityReleaseList As New EntityReleaseList()
            oEntityReleaseList.DBFind(EntityReleaseList.DBFindEnum.ByEntityID, Resident.EntityID)
            If oEntityReleaseList.Count > 0 Then
                Dim RelRec As EntityRelease = oEntityReleaseList(0)
                Dim EntityReleaseAction As New EntityReleaseAction()
                EntityReleaseAction.EntityReleaseID = RelRec.EntityReleaseID
                EntityReleaseAction.ProcessType = EntityReleaseAction.ProcessTypes.OptionType
                EntityReleaseAction.ActionType = OptionType
                EntityReleaseAction.ActionName = OptionName
                EntityReleaseAction.DataValue1 = _MinRecordsToClose
                EntityReleaseAction.DBNew()
            End If
        End Sub

    End Class

    ''' <summary>
    ''' PerResident condition that allows closing only when the resident's primary account balance
    ''' is at or below a limit.
    ''' </summary>
    Public Class BalanceCloseCondition
        Inherits FullRosterCloseCondition

        Private _MinBalance As Integer
        Public ReadOnly Property OptionName As String = "BalanceThreshold"
        Public ReadOnly Property OptionType As String = "BalanceCloseCondition"
        Public Sub New(ByVal MinBalance As Integer)
            MyBase.New(ConditionType.PerResident)
            _MinBalance = MinBalance
        End Sub

        Public Overrides Function Validate(ByVal Data As ConditionData) As Boolean
            Return Validate(Data.CurrentResident)
        End Function

        Public Overloads Function Validate(ByVal Resident As FinancialEntity) As Boolean
            ' With a limit of 0, a balance of 0 or less passes and any positive balance keeps the
            ' account open.
            Return Resident.GetPrimaryAccountBalance <= _MinBalance
        End Function

        ''' <summary>
        ''' Queues the limit as an option action on the resident's first release record, unless an
        ''' active action with the same name, type, values, release and processed state already
        ''' exists. This keeps repeated imports from piling up identical rows.
        ''' </summary>
        Public Overrides Sub SaveForLater(Resident As FinancialEntity, Data As ConditionData)
            Dim ActionFlag As Boolean = True
            ' QUEUE UP THIS ACTIVITY FOR LATER
            Dim oEntityReleaseList As New EntityReleaseList()
            oEntityReleaseList.DBFind(EntityReleaseList.DBFindEnum.ByEntityID, Resident.EntityID)
            If oEntityReleaseList.Count > 0 Then
                Dim RelRec As EntityRelease = oEntityReleaseList(0)
                Dim entReleaseAct As New EntityReleaseAction()
                entReleaseAct.EntityReleaseID = RelRec.EntityReleaseID
                entReleaseAct.ProcessType = EntityReleaseAction.ProcessTypes.OptionType
                entReleaseAct.ActionType = OptionType
                entReleaseAct.ActionName = OptionName

                entReleaseAct.DataValue1 = _MinBalance
                Dim oEntityReleaseActions As New EntityReleaseActionList
                ' The comparison below also covers DataValue2 and IsProcessed, which stay at their
                ' defaults on the new action.
                oEntityReleaseActions.DBFind(True, EntityReleaseActionList.DBFindEnum.ActiveByEntityReleaseID, RelRec.EntityReleaseID)
                For Each oReleaseAction As EntityReleaseAction In oEntityReleaseActions
                    If oReleaseAction.ActionName = entReleaseAct.ActionName _
                        AndAlso oReleaseAction.ActionType = entReleaseAct.ActionType _
                        AndAlso oReleaseAction.DataValue1 = entReleaseAct.DataValue1 _
                        AndAlso oReleaseAction.DataValue2 = entReleaseAct.DataValue2 _
                        AndAlso oReleaseAction.EntityReleaseID = entReleaseAct.EntityReleaseID _
                        AndAlso oReleaseAction.IsProcessed = entReleaseAct.IsProcessed Then
                        ActionFlag = False
                    End If
                Next
                If ActionFlag Then
                    entReleaseAct.DBNew()
                End If
            End If
        End Sub
    End Class

    ''' <summary>
    ''' FullSource condition that allows closing only when the record source name matches a regular
    ''' expression.
    ''' </summary>
    Public Class RecordSourceNameCloseCondition
        Inherits FullRosterCloseCondition

        Private _RecordSourceNameRegEx As String
        Public ReadOnly Property OptionType As String = "RecordSourceNameCloseCondition"
        Public ReadOnly Property OptionName As String = "RecordSourceNameRegEx"

        Public Sub New(ByVal RecordSourceNameRegEx As String)
            MyBase.New(ConditionType.FullSource)
            _RecordSourceNameRegEx = RecordSourceNameRegEx
        End Sub

        Public Overrides Function Validate(ByVal Data As ConditionData) As Boolean
            Return Validate(Data.RecordSourceName)
        End Function

        Public Overloads Function Validate(ByVal RecordSourceName As String) As Boolean
            'will store a reference to the regular expression
            Dim FilterRegEx As Text.RegularExpressions.Regex

            'we'll use regex's to filter the files
            FilterRegEx = New Text.RegularExpressions.Regex(_RecordSourceNameRegEx)

            ' The pattern is built on every call, and an invalid pattern throws when built. The
            ' match is unanchored, so the pattern roster accepts daily_roster.csv unless ^ or $ is
            ' used. A Nothing name makes IsMatch throw.
            Return FilterRegEx.IsMatch(RecordSourceName)
        End Function

        ''' <summary>
        ''' Stores the pattern as an option action on the resident's first release record, inserting
        ''' a new row on each call.
        ''' </summary>
        Public Overrides Sub SaveForLater(Resident As FinancialEntity, Data As ConditionData)
            Dim oEntityReleaseList As New EntityReleaseList()
            oEntityReleaseList.DBFind(EntityReleaseList.DBFindEnum.ByEntityID, Resident.EntityID)
            If oEntityReleaseList.Count > 0 Then
                Dim RelRec As EntityRelease = oEntityReleaseList(0)
                Dim EntityReleaseAction As New EntityReleaseAction()
                EntityReleaseAction.EntityReleaseID = RelRec.EntityReleaseID
                EntityReleaseAction.ProcessType = EntityReleaseAction.ProcessTypes.OptionType
                EntityReleaseAction.ActionType = OptionType
                EntityReleaseAction.ActionName = OptionName
                EntityReleaseAction.DataValue1 = _RecordSourceNameRegEx
                EntityReleaseAction.DBNew()
            End If
        End Sub
    End Class


    ''' <summary>
    ''' Runs the roster close with a condition list and options. The options decide whether
    ''' properties are released, whether a full release or a plain close is done, and whether close
    ''' errors stop the run.
    ''' </summary>
    Public Class FullRosterClose

        Private _Conditions As FullRosterCloseCOnditionList
        Private _CloseOptions As FullRosterCloseOptions

        Public Sub New(ByVal Conditions As FullRosterCloseCOnditionList, ByVal CloseOptions As FullRosterCloseOptions)
            _Conditions = Conditions
            _CloseOptions = CloseOptions
        End Sub

        ''' <summary>
        ''' Close Accounts if the file meets the thresholds for file size,
        ''' Resident currency amounts, and Resient activity status.
        ''' </summary>
        ''' <param name="ActiveResidents">List of financial entities that are active in the database</param>
        ''' <param name="ImportedEntityIDs">List of imported Record IDs in the import file</param>
        ''' <param name="CloseActions">Actions to perform on the close</param>
        ''' <param name="RecordSourceName">Name of the source file or interface.</param>
        ''' <remarks></remarks>
        Public Sub CloseAccounts(ByVal ActiveResidents As FinancialEntityList, _
                                 ByVal ImportedEntityIDs As ArrayList, _
                                 ByVal CloseActions As ActionList,
                                 ByVal RecordSourceName As String)
            ' One ConditionData serves every condition; only CurrentResident changes inside the
            ' loop below.
            Dim oCondData As New ConditionData()
            oCondData.ActiveResidents = ActiveResidents
            oCondData.ImportedIDs = ImportedEntityIDs
            oCondData.RecordSourceName = RecordSourceName
            Dim bNoCloseErrors = True

            Dim bPreconditionsFail As Boolean = True 'Unless otherwise specified, preconditions == pass

            ' FullSource conditions are checked in list order, and the first False stops the check
            ' and cancels all closing. With no FullSource conditions in the list, closing
            ' proceeds.
            For Each condition As FullRosterCloseCondition In _Conditions
                If condition.Type = FullRosterCloseCondition.ConditionType.FullSource Then
                    bPreconditionsFail = condition.Validate(oCondData)
                    If bPreconditionsFail = False Then
                        Exit For
                    End If
                End If
            Next

            If bPreconditionsFail = True Then
                'Closes active resident accounts that are not present in the imported records.
                For Each Resident As FinancialEntity In ActiveResidents
                    oCondData.CurrentResident = Resident
                    ' ArrayList.Contains compares boxed values with Equals, so the imported IDs
                    ' must be boxed as the same numeric type as EntityID; a boxed Integer 5 does
                    ' not equal a boxed Long 5.
                    If ImportedEntityIDs.Contains(Resident.EntityID) = False Then
                        ' The IsActive check runs for each resident, so inactive entries in the
                        ' passed list are skipped.
                        If Resident.IsActive Then
                            Dim CloseResident As Boolean = True 'Unless otherwise specified, close the account

                            'loop through the conditions
                            For Each Condition As FullRosterCloseCondition In _Conditions
                                ' A resident is closed only if every PerResident condition passes;
                                ' the first failing one ends the check.
                                If Condition.Type = FullRosterCloseCondition.ConditionType.PerResident Then
                                    CloseResident = Condition.Validate(oCondData)
                                    If CloseResident = False Then
                                        'condition evaluation == false
                                        Exit For
                                    End If
                                End If
                            Next

                            'If entity passes all conditions
                            If CloseResident = True Then

                                'Close the resident account
                                Dim strErrorMessage As String = String.Empty
                                bNoCloseErrors = True

                                ' Property release errors are collected rather than thrown.
                                ' Because the Try wraps the whole loop, the first failure stops
                                ' the release of the remaining properties.
                                If _CloseOptions.ReleaseProperty = True Then

                                    Dim residentProperties As New ResidentPropertyList
                                    residentProperties.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, Resident.EntityID, Nothing, 0)

                                    Try
                                        For Each residentProperty As ResidentProperty In residentProperties
                                            residentProperty.Release("Self", DateNow)
                                        Next
                                    Catch ex As Exception
                                        strErrorMessage &= ex.Message & vbCrLf
                                    End Try
                                End If

                                If _CloseOptions.PerformRelease Then
                                    ' Full release with no disbursement, with the accumulated
                                    ' error text passed as the last argument; it runs regardless
                                    ' of earlier property release errors.
                                    Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.NoDisburse, "", "AUTOMATIC RELEASE BY LANDAVEL", 0, 0, False, 0, 0, False, DateNow, DateNow, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""), False, False, False, Nothing, Nothing, strErrorMessage)
                                Else
                                    'check for best-before transactions without payments
                                    Dim oTransactions As New TransactionList
                                    ' Without a full release, each cleared bond is checked for
                                    ' missing payments, and each non-empty report is added to the
                                    ' error text.
                                    oTransactions.DBFind(True, TransactionList.DBFindEnum.BondsByEntityID, Resident.EntityID)
                                    If oTransactions.Count > 0 Then
                                        Dim strMissingPayments As String = String.Empty
                                        For Each bond As Transaction In oTransactions
                                            If bond.IsCleared Then
                                                strMissingPayments = bond.CheckForMissingPayments(Resident)

                                                If strMissingPayments <> String.Empty Then
                                                    strErrorMessage &= strMissingPayments & vbCrLf
                                                End If
                                            End If
                                        Next
                                    End If

                                    'If no issues have come up, close account.
                                    If strErrorMessage = String.Empty Then
                                        ' Any error text, including text from the property
                                        ' releases above, leaves the entity open.
                                        Resident.CloseEntity()
                                    End If
                                End If

                                ' Unless IgnoreCloseErrors is set, the first resident with errors
                                ' throws and stops the run; residents handled before it are not
                                ' undone here.
                                If strErrorMessage.Length > 0 Then
                                    If _CloseOptions.IgnoreCloseErrors = False Then
                                        Throw New Exception(strErrorMessage)
                                    Else
                                        EventLogEntry(Me.GetType(), strErrorMessage, EventLogType.Error)
                                        ' CloseActions are skipped for this resident; the flag is
                                        ' reset before the next resident is closed.
                                        bNoCloseErrors = False
                                    End If
                                End If

                                ' For a service user, each PerResident condition records its
                                ' setting on the resident's release record, even when errors were
                                ' ignored.
                                For Each condition As FullRosterCloseCondition In _Conditions
                                    If condition.Type = FullRosterCloseCondition.ConditionType.PerResident Then
                                        If Globals.GlobalSettings.CurrentUser.IsServiceUser = True Then
                                            'these aren't true conditions anymore but rather bookkeeping for actions that occur after a close has taken place
                                            condition.SaveForLater(Resident, oCondData)
                                        End If
                                    End If
                                Next

                                Dim oContacts As New ContactList
                                oContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
                                Dim oContact As Contact = oContacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)

                                ' Creates and saves an empty primary contact when none exists, so
                                ' the close actions always receive a contact.
                                If oContact Is Nothing Then
                                    oContact = oContacts.NewContact()
                                    oContact.EntityID = Resident.EntityID
                                    oContact.DBUpdate()
                                End If


                                Dim actionData As ActionData
                                actionData = New ActionData(New Object() {Resident, oContact})

                                ' Close actions are skipped for a resident with ignored errors.
                                ' Otherwise a service user queues them against the resident, and
                                ' any other user runs them now with the resident and contact.
                                If CloseActions IsNot Nothing Then
                                    If bNoCloseErrors = True Then
                                        If Globals.GlobalSettings.CurrentUser.IsServiceUser = True Then
                                            CloseActions.SaveForLater(Resident)
                                        Else
                                            CloseActions.ExecuteActions(actionData)
                                        End If
                                    End If
                                End If

                                ' Each record is written back only when something changed it
                                ' during the close.
                                If Resident.AnyFieldModified Then
                                    Resident.DBUpdate()
                                End If
                                If oContact.AnyFieldModified Then
                                    oContact.DBUpdate()
                                End If

                            End If
                        End If
                    End If
                Next
            End If
        End Sub

    End Class

End Namespace
