' Declares the lookup enumerations for FinancialEntityList, an enumerator over its entity rows,
' and shared helpers that run pending interface releases and build resident lists.
' ProcessPendingLANDAVELReleases loads the releases named in GlobalSettings, together with their
' actions, entities and primary contacts. For each entity it may refund phone time, then releases
' the resident inside a database transaction, and it adds the IDs of entities whose release fails
' to the caller's list. EntityEnumerator either snapshots rows when it is built or reads the
' parent list's current rows on every step. The remaining members turn the list's entities into ID
' strings or passcode lists, or load residents by ID list or by restriction.
Imports libLockdown.GenericImport

Partial Public Class FinancialEntityList
    Inherits TableCollectionBase(Of FinancialEntity)

#Region " Enumerations "

    ''' <summary>
    ''' Keys for in-memory finds on an already loaded list, as opposed to DBFindEnum, which selects
    ''' the database query; members take implicit values starting at 0.
    ''' </summary>
    Public Enum FindEnum

        ByEntityID
        ByBookingNumber
        ByResidentIDString
        ByName
        ByLedgerReference
        ByPhoneOrderID
        ByGUID
        ByPhoneInterfaceResidentID
        ByResidentWristbandID
        ByPhotoFile
        PrimaryForResidentID

    End Enum

    ''' <summary>
    ''' Selects the database query used by DBFind. Members without an explicit value take the
    ''' previous value plus one, so EntityGroup through FundsToSweep_InFundGroup run from 1 to 12
    ''' and ResidentIDString through WithSecTransactionsSinceDate run from 100 to 116. Inserting a
    ''' member in the middle of a run renumbers every implicit member after it, up to the next
    ''' explicit value.
    ''' </summary>
    Public Enum DBFindEnum

        EntityGroup = 1
        EntityID
        EntityName

        SiteFundName
        FundsToSweep
        VendorName
        CustomerName
        All
        SiteFunds
        BondFunds
        MultipleEntityIDs
        FundsToSweep_InFundGroup

        ''' <summary>
        ''' Starts a new run at 100, which ends at WithSecTransactionsSinceDate = 116 before the
        ''' jump to 120.
        ''' </summary>
        ResidentIDString = 100
        BookingID
        LastNameActiveOnly
        LastNameAll
        LastNameInactiveOnly
        WithOrderPreorders
        WithOrdersOnInvoice
        WithPendingCredits
        WithTransactionsSinceDate
        SSNAdvanced
        BookingIDAdvanced
        WithOrdersOfProductID
        WithRestrictionIDManAssigned
        LastNameActiveOnlyLike
        LastNameAllLike
        LastNameInactiveOnlyLike
        WithSecTransactionsSinceDate
        ''' <summary>
        ''' This run goes from 120 to WithPendingCreditForSaleEntitiesNoVend = 126, which leaves
        ''' room below the explicit 130 that follows.
        ''' </summary>
        WithUnpostedHandheldOrders = 120
        LastNameActiveOnlyLikeMerge
        LastNameAllLikeMerge
        LastNameInactiveOnlyLikeMerge
        WithOrderPreordersForCustomer
        WithPendingCreditsNoVend
        WithPendingCreditForSaleEntitiesNoVend

        MaxSSNResident = 130

        ''' <summary>
        ''' The eight fuzzy members take 140 through 147, so the run ends exactly before the
        ''' explicit DOCNumber = 148.
        ''' </summary>
        LastNameActiveOnlyFuzzy = 140
        LastNameInactiveOnlyFuzzy
        LastNameActiveOnlyLikeFuzzy
        LastNameAllLikeFuzzy
        LastNameInactiveOnlyLikeFuzzy
        LastNameActiveOnlyLikeMergeFuzzy
        LastNameAllLikeMergeFuzzy
        LastNameInactiveOnlyLikeMergeFuzzy

        DOCNumber = 148
        MergeEntityID = 149
        ResidentIDList = 150

        ''' <summary>
        ''' From here to 193 every member carries an explicit value, so reordering these lines does
        ''' not change any number.
        ''' </summary>
        NameActiveOnlyFuzzy = 151
        NameInactiveOnlyFuzzy = 152
        NameActiveOnlyLikeFuzzy = 153
        NameAllLikeFuzzy = 154
        NameInactiveOnlyLikeFuzzy = 155
        NameActiveOnlyLikeMergeFuzzy = 156
        NameAllLikeMergeFuzzy = 157
        NameInactiveOnlyLikeMergeFuzzy = 158

        NameActiveOnly = 159
        NameInactiveOnly = 160
        NameActiveOnlyLike = 161
        NameAllLike = 162
        NameInactiveOnlyLike = 163
        NameActiveOnlyLikeMerge = 164
        NameAllLikeMerge = 165
        NameInactiveOnlyLikeMerge = 166
        NameAll = 167


        ByPhoneID = 170
        WithSavingsBalanceForBankAccountID = 171
        ByPrimaryBankIDs = 172
        NeedsSettlement = 173
        WithOrdersOnInvoiceList = 174
        ResidentIDNumericPortion = 175
        SocialSecurityID = 176
        ByGUID = 177
        ByPhoneOrderID = 178
        WithTransactionsSinceDateInvolvingDisplayEntity = 179
        WithSecTransactionsSinceDateInvolvingDisplayEntity = 180
        ByDriversLicense = 181
        ByGUIDList = 182
        WithPendingCreditForSaleEntities = 183
        EntityInListNotInList = 184
        AllResidentsWithDebt = 185
        ResidentsWithDebtInIDList = 186
        AllResidentsWithDebtBySubAccount = 187
        ByPhoneInterfaceResidentID = 188
        ByResidentWristbandID = 189
        EntityIDListForEMIncludeUnassigned = 190
        AllActive = 191
        ResidentsByPrivilegeLevelInList = 192
        ActiveOnsiteFunds = 193

        ''' <summary>
        ''' InactiveGroup and InactiveTodayGroup follow implicitly as 202 and 203.
        ''' </summary>
        ActiveGroup = 201
        InactiveGroup
        InactiveTodayGroup
        WithActiveBillsGreaterOrEqualTo = 250

        ''' <summary>
        ''' The run continues implicitly to ResidentsWithBalanceBelow = 507.
        ''' </summary>
        ActiveGroupOpenBetweenDates = 500
        InactiveGroupCloseBetweenDates
        ResidentsCloseBetweenDatesWithBalanceBelow
        ResidentsActiveWithBalanceBelow
        EntityGroupAndSubGroup
        WithTransactionsBetweenDates
        WithSecTransactionsBetweenDates
        ResidentsWithBalanceBelow

        ResidentsPendingReleaseAfterBonding = 600
        ResidentsPendingReleaseAfterNonCancelledBonding = 601

        ''' <summary>
        ''' EntityIDListForEM and EntityIDListAndGroup become 701 and 702. EntityIDList is the query
        ''' that ProcessPendingLANDAVELReleases uses to load the releasing entities.
        ''' </summary>
        EntityIDList = 700
        EntityIDListForEM
        EntityIDListAndGroup

        Alt_ID = 800
        BondingAgency = 801
        ExternalFunds = 802
        FindByPhonePassword = 803
        FindDisplayable = 804
        IsClosedAccount = 805
        ResidentReleaseDateAfter = 806
        SearchByFacilityResidentsEmployers = 807
        dbfRestrictionAndFeature = 808

    End Enum

    ''' <summary>
    ''' Lists the choices All, Active and Inactive, which take the values 0, 1 and 2.
    ''' </summary>
    Public Enum ResidentListType

        All
        Active
        Inactive

    End Enum

    Public Enum BuildIntegerEnum

        EntityID

    End Enum

    ''' <summary>
    ''' Lists the load targets; all of them take implicit values starting at 0.
    ''' </summary>
    Public Enum DBLoadEnum

        Location1
        Location2
        Location3
        Location4
        Location2By1
        Location3By2
        Location4By3
        Jurisdiction
        District
        EMType

    End Enum

#End Region

#Region " Enumerators "

    ''' <summary>
    ''' Walks the parent list's rows and wraps each row in a new FinancialEntity on every read of
    ''' Current, so two reads at the same position return different objects for the same row. In
    ''' locked mode it works on a fixed row snapshot; otherwise it reads the parent's filtered or
    ''' full table each time.
    ''' </summary>
    Public Class EntityEnumerator
        Implements IEnumerator(Of libLockdown.FinancialEntity)

        ''' <summary>
        ''' Starts at -1 so that the first MoveNext lands on row 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As FinancialEntityList
        ''' <summary>
        ''' Filled only in locked mode; in unlocked mode it stays Nothing and is never read.
        ''' </summary>
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

#Region "Implement IDisposable"

        ''' <summary>
        ''' The enumerator holds no resources of its own, so disposing it releases nothing.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            'do nothing
        End Sub

#End Region

        ''' <summary>
        ''' The filter and sort arguments are used only when IsLocked is True. An unlocked
        ''' enumerator ignores them and follows whatever filter the parent list has active.
        ''' </summary>
        Public Sub New(ByVal table As clDatabase.dsEntities.EntitiesDataTable, _
                       ByVal ParentList As FinancialEntityList, ByVal filter As String, ByVal sort As String, _
                       ByVal IsLocked As Boolean)

            If IsLocked = True Then
                ' Copies the selected rows into a list, so later additions, removals or filter
                ' changes on the parent do not change what a locked enumeration returns.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

#Region " IEnumerator<FinancialEntityList> Members "


        ''' <summary>
        ''' Reading Current before MoveNext, or after MoveNext has returned False, indexes outside
        ''' the rows.
        ''' </summary>
        Public ReadOnly Property Current() As libLockdown.FinancialEntity Implements System.Collections.Generic.IEnumerator(Of libLockdown.FinancialEntity).Current
            Get
                If _IsLocked = True Then
                    Return New FinancialEntity(_rows(_iCurrentRow))
                Else
                    ' In unlocked mode the row comes from the parent's active filter if there is
                    ' one, otherwise from the whole table, and this is checked again on every
                    ' read.
                    If _ParentList.IsFilterActive = True Then
                        Return New FinancialEntity(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New FinancialEntity(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

#End Region

#Region " IEnumerator Members "


        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current()
            End Get
        End Property

        ''' <summary>
        ''' Advances first and then checks the bound. For 3 rows, the calls return True at positions
        ''' 0, 1 and 2 and False at position 3.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext

            _iCurrentRow += 1

            If _IsLocked = True Then
                If _iCurrentRow > (_rows.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' Uses the parent's Count as the bound. This assumes that Count matches whichever
                ' row source Current reads, filtered or full.
                If _iCurrentRow > (_ParentList.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            End If

        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset

            _iCurrentRow = -1

        End Sub

#End Region

    End Class

#End Region

    ''' <summary>
    ''' Runs the pending interface release for every entity whose release ID is in
    ''' GlobalSettings.EntityReleaseIDsReleasing. The method logs failures instead of throwing them.
    ''' Only failures in the release phase add the entity ID to ErrorNotificationIDs, and each ID is
    ''' added at most once.
    ''' </summary>
    Public Shared Sub ProcessPendingLANDAVELReleases(ByRef ErrorNotificationIDs As ArrayList)
        Dim erl As New EntityReleaseList
        Dim earal As New EntityReleaseActionList
        Dim fel As FinancialEntityList
        Dim er As EntityRelease
        Dim fe As FinancialEntity
        Dim earoptionlist As EntityReleaseActionList
        Dim cl As ContactList
        Dim bDoReleaseOrig As Boolean = True
        Dim bDoReleaseNew As Boolean = True
        Dim rl As New RestrictionList
        Dim rc As RestrictionCheck = Nothing
        Dim ear As EntityReleaseAction

        ' Everything the loop needs is loaded in bulk first: releases, action-type actions with
        ' their conditions, option-type actions, entities and primary contacts. Each iteration
        ' then filters these in memory instead of querying per resident.
        erl.DBFind(True, EntityReleaseList.DBFindEnum.ByEntityReleaseIDList, Globals.GlobalSettings.EntityReleaseIDsReleasing)
        earal.DBFind(True, EntityReleaseActionList.DBFindEnum.ActiveByEntityReleaseIDListAndProcessType, erl.BuildListString(EntityReleaseList.ListEnum.EntityReleaseID), EntityReleaseAction.ProcessTypes.ActionType)
        earal.LoadReleaseActionConditions()
        earoptionlist = New EntityReleaseActionList()
        earoptionlist.DBFind(True, EntityReleaseActionList.DBFindEnum.ActiveByEntityReleaseIDListAndProcessType, erl.BuildListString(EntityReleaseList.ListEnum.EntityReleaseID), EntityReleaseAction.ProcessTypes.OptionType)
        fel = New FinancialEntityList()
        fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, erl.BuildListString(EntityReleaseList.ListEnum.EntityID))
        cl = New ContactList()
        ' Loads only primary contacts; the release phase uses the first one that matches the
        ' entity's filter, if there is one.
        cl.DBFind(True, ContactList.DBFindEnum.EntityIDListAndType, fel.BuildEntityIDListString, Contact.ContactType.Primary)

        'load restrictions and set a restriction check
        rl.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction())
        ' rc is created only when the configured primary resident restriction exists, and it is
        ' read only under the same rl.Count check.
        If rl.Count > 0 Then
            rc = New RestrictionCheck(rl.Item(0).RestrictionID)
        End If

        For Each fe In fel
            er = erl.Find(EntityReleaseList.FindEnum.EntityID, fe.EntityID)
            ' Entities without a matching release record are skipped without any logging or error
            ' entry.
            If IsNothing(er) Then Continue For
            Try
                'First make sure the inmate qualifies for release
                bDoReleaseOrig = True
                ' Both flags are reset for every entity, so a resident that was refused earlier
                ' does not carry its refusal over to the next one.
                bDoReleaseNew = True
                If rl.Count > 0 Then
                    ' When the restriction exists and the entity does not match it, the release
                    ' phase is skipped silently: no status change and no entry in
                    ' ErrorNotificationIDs.
                    If rc.RestrictionMatches(fe, False).Count <= 0 Then bDoReleaseOrig = False
                End If
                ' The phone-time refund runs only at the PhoneDebitRefundPending step. Entities at
                ' any other step go straight to release with bDoReleaseOrig still True.
                If bDoReleaseOrig AndAlso
                    er.ReleaseStep = EntityRelease.ReleaseSteps.PhoneDebitRefundPending Then

                    Dim strError As String

                    strError = fe.PhoneTimeRefund()
                    ' A non-blank string from PhoneTimeRefund counts as failure. The status moves
                    ' to PhoneDebitRefundFinished only on success.
                    If strError.Trim.Length > 0 Then
                        Throw New Exception(strError)
                    Else
                        fe.UpdateReleaseStatus(EntityRelease.ReleaseSteps.PhoneDebitRefundFinished)
                    End If
                End If
            Catch ex As Exception
                EventLogEntry(GetType(FinancialEntityList), "Error refunding inmate phone time: " & ex.Message, EventLogType.Error)
                ' A refund failure is logged and blocks the release for this entity, but it does
                ' not add the entity to ErrorNotificationIDs.
                bDoReleaseOrig = False
            End Try
            Try
                If bDoReleaseOrig Then
                    ' Deactivating first clears the previous entity's filter. The new filters then
                    ' select this release's actions and this entity's contacts by ID.
                    earal.DeactivateFilter()
                    earal.ActivateFilter("EntityReleaseID = " & er.EntityReleaseID, String.Empty, DataViewRowState.CurrentRows)
                    cl.DeactivateFilter()
                    cl.ActivateFilter("EntityID = " & er.EntityID, String.Empty, DataViewRowState.CurrentRows)

                    Dim TransactionID As Integer = 0
                    ' These defaults are the values handed to ReleaseResidentOrig; only
                    ' PaymentDate, PostingDate and ACHActive can be changed by the interface
                    ' switch below.
                    Dim ec As FinancialEntity.ResidentReleaseType = FinancialEntity.ResidentReleaseType.NoDisburse
                    Dim TrustLANDAVELFileID As String = String.Empty
                    Dim PaymentDescription As String = "Automatic Interface Release"
                    Dim ModuleID As Long = 0
                    Dim ArtemisID As Long = 0
                    Dim LANDAVELPostWithoutDisburse As Boolean = False
                    Dim ArtemisFileID As Long = 0
                    Dim ArtemisBatchID As Long = 0
                    Dim ArtemisBatchComplete As Boolean = False
                    Dim PaymentDate As Date = modMisc.DateNow
                    Dim PostingDate As Date = modMisc.DateNow
                    Dim PaymentNotes As String = String.Empty
                    Dim IOPassthroughID As Long = 0
                    Dim VendType As Long = 0
                    Dim AddOnPhoneTransferEntity As FinancialEntity = Nothing
                    Dim AddOnPhoneTransferVendorDebit As Integer = 0
                    Dim AddOnPhoneTransferCustomerCredit As Integer = 0
                    Dim AddOnDevenTransferEntity As FinancialEntity = Nothing
                    Dim AddOnDevenTransferVendorDebit As Integer = 0
                    Dim AddOnDevenTransferCustomerCredit As Integer = 0
                    Dim PrimaryAccountName As String = String.Empty
                    Dim PrimaryAccountRoutingTransit As String = String.Empty
                    Dim EnableExternalSavingsProcessing As Boolean = False
                    Dim TFBankName As String = String.Empty
                    Dim TFBankRoutingTransit As String = String.Empty
                    Dim TFBankAccount As String = String.Empty
                    Dim ExternalAccountName As String = String.Empty
                    Dim ExternalRoutingTransit As String = String.Empty
                    Dim ExternalAccount As String = String.Empty
                    Dim ExternalTransferReference As String = String.Empty
                    Dim ExternalSavingsReference As String = String.Empty
                    Dim DeductFeesReference As String = String.Empty
                    Dim EOBReconKey As String = String.Empty
                    Dim ACHLastResponse As String = String.Empty
                    ' Automatic refund starts from the user option. The Portage, ComputerArts,
                    ' KCDS and SyvaRa cases below turn it off.
                    Dim ACHActive As Boolean = Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled()
                    Dim ReturnInquiry As Boolean = False
                    Dim AppendInquiry As Boolean = False
                    Dim AddOnInquiry As Boolean = False
                    Dim CelltraxExportFile As Byte() = Nothing
                    Dim CelltraxExportDetails As Byte() = Nothing
                    Dim CelltraxExportDetailsString As String = String.Empty
                    Dim ExportCelltraxFile As Boolean = False
                    Dim CelltraxExportDetailsPopulated As Boolean = False
                    Select Case Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface()
                        Case TFFileIOBase.Interfaces.Portage
                            ' Portage overrides both the payment date and the posting date with
                            ' the stored release date for this entity, if there is one; otherwise
                            ' both keep the current date.
                            If Globals.GlobalSettings.PortageLANDAVELReleaseDates.ContainsKey(fe.EntityID) Then
                                PaymentDate = CDate(Globals.GlobalSettings.PortageLANDAVELReleaseDates(fe.EntityID))
                                PostingDate = CDate(Globals.GlobalSettings.PortageLANDAVELReleaseDates(fe.EntityID))
                            End If
                            ACHActive = False
                        Case TFFileIOBase.Interfaces.ComputerArts,
                             TFFileIOBase.Interfaces.KCDS,
                             TFFileIOBase.Interfaces.SyvaRa
                            'Do not push outstanding funds to LANDAVEL, we don't have a refunds landavel file

                            ACHActive = False
                        ' For TFGeneric, a BalanceCloseCondition option on the release decides
                        ' whether a full release happens. If there is no such option, the release
                        ' goes ahead.
                        Case TFFileIOBase.Interfaces.TFGeneric
                            'RMS Case 15526
                            Dim Exceeded As Integer

                            Dim BC As FullRosterClose.BalanceCloseCondition
                            Dim BCAction As EntityReleaseAction = New EntityReleaseAction

                            'Get balance close condition
                            BCAction = earoptionlist.Find(EntityReleaseActionList.FindEnum.OptionTypeAndEntityReleaseID, "BalanceCloseCondition", er.EntityReleaseID)
                            If Not IsNothing(BCAction) Then
                                ' The threshold comes from DataValue1 through CInt, so a
                                ' non-numeric value throws and sends this entity to the error
                                ' path.
                                Exceeded = CInt(BCAction.DataValue1)

                                BC = New FullRosterClose.BalanceCloseCondition(Exceeded)

                                'Validate the balance close condition
                                If Not BC.Validate(fe) Then
                                    ' When validation fails, the resident is not released; further
                                    ' down the status is only set to ReleaseFinished.
                                    bDoReleaseNew = False
                                End If

                                ' The option is marked processed whatever the validation result.
                                ' This update runs before JoinTransaction, so the later rollback
                                ' does not undo it.
                                BCAction.IsProcessed = True
                                BCAction.DBUpdate()
                            End If
                    End Select

                    ' From here to CommitTransaction, any exception lands in the catch, which
                    ' rolls back the database work done inside the transaction.
                    Globals.GlobalSettings.Database.JoinTransaction()

                    If bDoReleaseNew Then
                        ' Returns the ID of the release transaction; the lookup below treats a
                        ' missing row as a failed release.
                        TransactionID = fe.ReleaseResidentOrig(ec,
                                                           TrustLANDAVELFileID,
                                                           PaymentDescription,
                                                           ModuleID,
                                                           ArtemisID,
                                                           LANDAVELPostWithoutDisburse,
                                                           ArtemisFileID, ArtemisBatchID, ArtemisBatchComplete,
                                                           PaymentDate, PostingDate, PaymentNotes, IOPassthroughID,
                                                           VendType,
                                                           AddOnPhoneTransferEntity, AddOnPhoneTransferVendorDebit, AddOnPhoneTransferCustomerCredit,
                                                           AddOnDevenTransferEntity, AddOnDevenTransferVendorDebit, AddOnDevenTransferCustomerCredit,
                                                           PrimaryAccountName, PrimaryAccountRoutingTransit,
                                                           EnableExternalSavingsProcessing,
                                                           TFBankName, TFBankRoutingTransit, TFBankAccount,
                                                           ExternalAccountName, ExternalRoutingTransit, ExternalAccount,
                                                           ExternalTransferReference, ExternalSavingsReference, DeductFeesReference,
                                                           EOBReconKey, ACHLastResponse, ACHActive,
                                                           ReturnInquiry, AppendInquiry, AddOnInquiry,
                                                           CelltraxExportFile, CelltraxExportDetails, CelltraxExportDetailsString,
                                                           ExportCelltraxFile, CelltraxExportDetailsPopulated)
                        Dim tl As New TransactionList
                        Dim t As Transaction

                        ' Reloads the transaction so its GUIDReference can key the debt-letter
                        ' event.
                        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
                        If tl.Count > 0 Then
                            t = tl.Item(0)

                            'handle specific interface and inmate portal functionality now that the full resident release is complete
                            Select Case Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface
                                Case TFFileIOBase.Interfaces.PTS
                                    'PTS only, BRS 12-21-09.xxx - When auto closing via LANDAVEL file we need to set the first debt letter date so
                                    'the inmate portal displays the dialog box when they logon.
                                    If Globals.GlobalSettings.UserOptions.DebtLetterOnAutoClose() Then
                                        ' The first debt letter event is created only when the
                                        ' option is on and the entity still owes a positive total
                                        ' debt.
                                        If fe.GetTotalDebt > 0 Then
                                            fe.CreateResidentEvent(ResidentEvent.Actions.FirstLetterSent, New Guid(t.GUIDReference), New PaymentPlanList())
                                        End If
                                    End If

                                ' For every other interface, the release's actions are split into
                                ' property actions and general actions, and both are run against
                                ' the entity and its primary contact.
                                Case Else
                                    If earal.Count > 0 Then
                                        Dim eral_prop As New PropertyActionList()
                                        Dim eral_action As New ActionList()
                                        Dim ActionData_prop_action As GenericImport.ActionData

                                        earal.GenerateLANDAVELActionLists(eral_prop, eral_action)
                                        If cl.Count > 0 Then
                                            ActionData_prop_action = New GenericImport.ActionData(New Object() {fe, cl.Item(0)})
                                        Else
                                            ' When the entity has no primary contact, a new
                                            ' primary Contact for this entity is built in memory
                                            ' so that the actions still get a contact object.
                                            Dim ic As New Contact
                                            ic.Type = Contact.ContactType.Primary
                                            ic.EntityID = fe.EntityID
                                            ActionData_prop_action = New GenericImport.ActionData(New Object() {fe, ic})
                                        End If
                                        eral_prop.ExecuteActions(ActionData_prop_action)
                                        eral_action.ExecuteActions(ActionData_prop_action)
                                        ' The entity is saved only if the actions changed a field,
                                        ' which avoids a write when nothing changed.
                                        If fe.AnyFieldModified Then fe.DBUpdate()
                                    End If
                            End Select
                        Else
                            Throw New Exception("Resident wasn't released.")
                        End If
                    Else
                        ' Reached only when the TFGeneric balance condition failed: the release is
                        ' recorded as finished without running ReleaseResidentOrig.
                        fe.UpdateReleaseStatus(EntityRelease.ReleaseSteps.ReleaseFinished)
                    End If

                    ' The release actions are marked processed inside the transaction, so a later
                    ' failure before commit rolls these flags back too.
                    For Each ear In earal
                        ear.IsProcessed = True
                        ear.DBUpdate()
                    Next

                    Globals.GlobalSettings.Database.CommitTransaction()
                End If
            Catch ex As Exception
                EventLogEntry(GetType(FinancialEntityList), "Error releasing inmate: " & ex.Message, EventLogType.Error)

                ' Checking Contains first keeps each entity ID in the caller's list at most once,
                ' even across repeated calls with the same list.
                If Not ErrorNotificationIDs.Contains(fe.EntityID) Then
                    ErrorNotificationIDs.Add(fe.EntityID)
                End If

                Globals.GlobalSettings.Database.RollbackTransaction()
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Shorthand for the unrestricted search by ID list; the restriction arguments are passed as
    ''' False and Nothing.
    ''' </summary>
    Public Shared Function GetResidentsInList_Ordered(ByVal IDsList As String, ByVal filter As String) As FinancialEntityList
        Return GetResidentsInList_Ordered(IDsList, filter, False, Nothing, Nothing)
    End Function

    Public Shared Function GetResidentsInList_Ordered(ByVal IDsList As String, ByVal filter As String, _
                                            ByVal restrictSearch As Boolean, ByVal restrictions As RestrictionList, ByVal groupOperation As clDatabase.SearchParameterGroup.LogicalOperationEnum) As FinancialEntityList
        Dim fel As New FinancialEntityList

        ' Without restrictions, the search loads residents from IDsList. With restrictions,
        ' IDsList is ignored and the search covers all residents that match the restrictions
        ' combined by groupOperation.
        If restrictSearch = False Then
            fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDListAndGroup, IDsList, FinancialEntity.EntityGroupEnum.Resident, Nothing, False)
        Else
            fel.DBFindByRestriction(True, DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, restrictions, groupOperation)
        End If

        ' Puts the caller's filter text in ActivateFilter's second argument with an empty first
        ' argument. This is the reverse of the filter calls in ProcessPendingLANDAVELReleases,
        ' which put the row expression first.
        fel.ActivateFilter(String.Empty, filter, DataViewRowState.CurrentRows)

        Return fel
    End Function

    ''' <summary>
    ''' Returns passcodes in enumeration order and skips zero and negative values. Duplicates are
    ''' kept, so two entities that share passcode 1234 give two entries.
    ''' </summary>
    Public Function BuildPhonePasscodeList() As List(Of Integer)
        Dim returnList As New List(Of Integer)

        For Each fe As FinancialEntity In Me
            If fe.PhonePassword > 0 Then returnList.Add(fe.PhonePassword)
        Next
        Return returnList
    End Function
    Public Function BuildEntityIDListString() As String
        ' "(id,id...)", which the contact finds' ID-list check passes; "(-1)" when empty, so the
        ' IN list stays valid and matches no entity (0 stands for "none" in some tables).
        Dim sList As String = ""
        For Each fe As FinancialEntity In Me
            ' For entity IDs 5 and 9, sList becomes ",5,9", and the leading comma is dropped below
            ' to give "(5,9)".
            sList &= "," & fe.EntityID
        Next
        Return "(" & If(sList.Length = 0, "-1", sList.Substring(1)) & ")"
    End Function
End Class
