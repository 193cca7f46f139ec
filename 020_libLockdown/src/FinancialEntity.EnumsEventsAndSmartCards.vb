' Holds the resident and fund enumerations and the smart card workflow for a financial entity.
' AssignSmartCard ties a physical card, identified by its CSN, to a property record in the
' configured smart card group and inventory, then writes the resident onto the card.
' FoundSmartCard takes back a card whose record is not assigned and moves any balance left on the
' card into the configured smart card fund. RemoveSmartCard returns the resident's card property
' to inventory, either billing a damaged, lost or stolen fee or, on release, unloading the balance
' and finalizing the card. UpdateSmartCardBalance copies a card balance onto the assigned
' property's Amount. These methods rely on Globals.GlobalSettings for option IDs, the database
' transaction and the cash drawer's bank account, and they call ReadCard before reading CSN or
' Balance.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

#Region " Enums "
    ''' <summary>
    ''' Implicit values count up from the previous member, so Unspecified is 0 and Bondsman is 8.
    ''' Customer is an alias equal to CustomerSite (5), so the two compare equal, and Employer
    ''' continues at 6.
    ''' </summary>
    Public Enum EntityGroupEnum
        Unspecified

        ResidentFund
        SiteFund
        Vendor
        Resident
        CustomerSite
        Customer = CustomerSite
        Employer
        Inventory
        Bondsman

    End Enum

    ''' <summary>
    ''' ResidentIDString is 0 and BookingID is explicitly 2, so value 1 has no name. The implicit
    ''' members run PhoneOrderID 3, DOCNumber 4, FederalID 5 and SocialSecurityID 6.
    ''' </summary>
    Public Enum ResidentIDTypes
        ResidentIDString

        BookingID = 2
        PhoneOrderID
        DOCNumber
        FederalID
        SocialSecurityID
        RFIDTag = 7 ' wristband ID type the order screen names; next free value after SocialSecurityID

    End Enum

    ''' <summary>
    ''' Force is 0, so it is the value of an uninitialised variable of this type.
    ''' </summary>
    Public Enum ForceReceiptOptions
        Force
        DoNotForce
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so 0 is not a named release type. The explicit members run from
    ''' CheckDisburse 1 to DirectDepositDebitDisburse 12. Every alias below equals NoDisburse (3),
    ''' so parsing any of those names gives 3. Because several names share 3, ToString on that value
    ''' may return any one of them, so code should compare values rather than names.
    ''' </summary>
    Public Enum ResidentReleaseType
        CheckDisburse = 1
        CashDisburse
        NoDisburse
        MergeAccount
        GroupReleaseCheck
        GroupReleaseCash
        GroupReleaseNoDisburse
        SplitDisburse
        DonateDisburse
        DebitDisburse
        GroupReleaseACH
        DirectDepositDebitDisburse
        ' The roster interfaces close accounts under their own release names; none of them
        ' disburses, so each is NoDisburse.
        Automatic = NoDisburse
        AutomaticRelease = NoDisburse
        AutoRelease = NoDisburse
        Backend = NoDisburse
        BratevioDirect = NoDisburse
        Close = NoDisburse
        Credit = NoDisburse
        Deactivated = NoDisburse
        DetentionFacilityRelease = NoDisburse
        DischargedAccountPaidOff = NoDisburse
        DOC = NoDisburse
        DoNotChange = NoDisburse
        FromImportFile = NoDisburse
        Import = NoDisburse
        ModeOfTransportation_Other = NoDisburse
        MovedTransferred = NoDisburse
        NoHousingInfo = NoDisburse
        Other = NoDisburse
        Purge = NoDisburse
        REASON_CLOSED_MANUALLY = NoDisburse
        ReleaseAll = NoDisburse
        Released = NoDisburse
        RELEASED_ON_BALANCE = NoDisburse
        ReleasedAdmin = NoDisburse
        System = NoDisburse
        Transfer = NoDisburse
        Unbond = NoDisburse
        Unknown = NoDisburse
        Unspecified = NoDisburse
    End Enum

    Public Enum PayrollDeductionFormat
        Standard
        WV
    End Enum

    Public Enum BalanceSourceTypes
        Local
        CollectCommissary
    End Enum

    Public Enum CreditReversalTypes
        CheckForInventoryCount
        DoNotCheckForInventoryCount
    End Enum

    ''' <summary>
    ''' The first three values match ResidentReleaseType (1 to 3), so a numeric cast between the two
    ''' enums keeps their meaning. ACHDisburse is 4, which in ResidentReleaseType is MergeAccount,
    ''' not GroupReleaseACH (11).
    ''' </summary>
    Public Enum ResidentGroupReleaseType
        CheckDisburse = 1
        CashDisburse
        NoDisburse
        ACHDisburse
    End Enum

    Public Enum BondPaymentActivity
        NotPayingBonds
        PayingBonds
    End Enum

    ''' <summary>
    ''' Values run None 0, First 1, Second 2, Third 3, MissedPayment 4, then ElectronicMonitoring 5
    ''' through SupervisionMass 8.
    ''' </summary>
    Public Enum DebtLetterTypes
        None

        First

        Second

        Third

        MissedPayment

        ElectronicMonitoring
        Supervision
        ElectronicMonitoringMass
        SupervisionMass

    End Enum

    ''' <summary>
    ''' Housed is an alias for None, both 0, so an unset value reads as Housed. NotHoused is 1.
    ''' </summary>
    Public Enum ResidentSubGroups
        None
        NotHoused
        ' A housed resident is the plain resident sub group.
        Housed = None
    End Enum

    Public Enum FundSubGroups
        None
        DebitAgency
    End Enum

    ''' <summary>
    ''' Values are explicit from 1 to 4, so a default 0 matches no member.
    ''' </summary>
    Public Enum BillPaymentTypeEnum
        ThisTransactionOnly = 1
        MainBalance = 2
        AllFunds = 3
        SpecifiedAmount = 4
    End Enum

    Public Enum MerchandiseSaleTypes
        OutsideSale
        ResidentSale
    End Enum

    Public Enum RestrictableTasks
        MoneyReceipts = 1
        WebOrders = 2
    End Enum

    ''' <summary>
    ''' Unspecified (0) and NotUsed (-1) are different values, so a check for one does not catch the
    ''' other.
    ''' </summary>
    Public Enum EthnicGroupEnum
        Unspecified
        Native_American
        Arabic
        Black
        Hispanic
        Oriental
        White
        East_Indian
        Pacific_Islander
        ' New entities start with no ethnic group recorded.
        NotUsed = -1
    End Enum

    Public Enum BankingFeeTypes
        FirstBankingFee
        SecondBankingFee
        BondFee
        FeesPaymentFee
    End Enum

#End Region
#Region "Events"
    Public Delegate Sub MaximumChangedEventHandler(ByVal Max As Long)
    Public Delegate Sub ProgressUpdateEventHandler(ByVal Value As Long)

    Public Delegate Sub QBPostFailuresEventHandler(ByVal Failures As String)

    Public Delegate Sub INVMaximumChangedEventHandler(ByVal Max As Long)
    Public Delegate Sub INVProgressUpdateEventHandler(ByVal Value As Long)

#End Region


#Region "Methods"
    ''' <summary>
    ''' Looks up the web resident rows for this EntityID. Unless forceNew is set, the first existing
    ''' row is flagged NeedsUpload and saved. When no row exists, or when forceNew is True, a new
    ''' flagged row is inserted, even if rows are already there. Errors are only written to the
    ''' event log and never rethrown, so the caller gets no signal of failure.
    ''' </summary>
    Public Sub UpdateWebResidentStatus(Optional ByVal forceNew As Boolean = False)
        Try


            Dim rs As New WebResidentList()
            rs.DBFind(False, WebResidentList.DbFindEnum.ByResidentEntityID, EntityID)
            If forceNew = False AndAlso rs.Count > 0 Then
                rs.Item(0).NeedsUpload = True
                rs.Item(0).DBUpdate()
            Else
                With New WebResident
                    .ResidentEntityID = EntityID
                    .NeedsUpload = True
                    .DBNew()
                End With
            End If
        Catch ex As Exception
            modMisc.EventLogEntry(GetType(FinancialEntity), "Error checking if resident needs web upload. " + ex.Message, EventLogType.Error)
        End Try
    End Sub


    Public Function AssignSmartCard(ByRef SmartCard As ISmartCard, ByRef Errors As String) As Boolean
        '   Assign a smart card to a resident
        Dim ReturnValue As Boolean = False
        ' Any card already assigned to this resident is fetched first, but it is only tested after
        ' the reader check and ReadCard.
        Dim sc As ResidentProperty
        sc = modSmartCards.GetAssignedSmartCard(Me)

        If SmartCard Is Nothing Then
            Errors = "Card Reader Not Initialized"
            Return False
        End If

        ' ReadCard fills in CSN, which the property filters, the duplicate check and the new
        ' property record all use.
        SmartCard.ReadCard()
        Try

            'get my smart card out
            If Not (sc Is Nothing) Then
                ReturnValue = False
                Errors = "The resident currently has a smart card issued to their account.  You must release it first."
                Return ReturnValue
            End If

            ' The same GUID goes to sc.Assign, so one identifier marks this assignment.
            Dim UniqueID As System.Guid = Guid.NewGuid
            ' Both IDs must be configured. A zero from either throws, and the outer catch returns
            ' the message through Errors with False.
            Dim PropertyGroupID As Integer = Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID()
            Dim SmartCardPropertyInventoryID As Integer = Globals.GlobalSettings.UserOptions.SmartCardPropertyInventoryID()

            '   Look up unused smart card
            If (PropertyGroupID = 0) Then Throw New Exception("Smart Card Property Group must be set")
            If (SmartCardPropertyInventoryID = 0) Then Throw New Exception("Smart Card inventory must be set")

            Dim sclist As New ResidentPropertyList
            ' Fetches every unassigned property in the smart card group and inventory, then
            ' narrows it in memory to the row whose ItemNumber is this card's CSN.
            sclist.DBFind(True, ResidentPropertyList.DBFindEnum.AllUnassignedByGroup, PropertyGroupID, 0, SmartCardPropertyInventoryID)

            sclist.ActivateFilter("ItemNumber = '" + SmartCard.CSN + "'")

            ' No unassigned row for this CSN means that either a row exists but is assigned, or no
            ' row exists at all. The BySmartCardNumber lookup tells the two apart. If a row is
            ' found, the card belongs to someone, so assignment stops and the previous assignee is
            ' named when it can be found.
            If sclist.Count <= 0 Then
                Dim newList As New ResidentPropertyList
                newList.DBFind(True, ResidentPropertyList.DBFindEnum.BySmartCardNumber, SmartCard.CSN, 0, Globals.GlobalSettings.UserOptions.SmartCardPropertyInventoryID)

                If newList.Count > 0 Then
                    ReturnValue = False

                    Dim out As FinancialEntity = modSmartCards.GetPreviousSmartCardAssignee(SmartCard)

                    If Not out Is Nothing Then
                        Errors = "This Smart Card is currently assigned to the resident " + out.DisplayNameID + ".  You must release it from them before assigning it to someone else."
                    Else
                        Errors = "This Smart Card is currently assigned to an unknown resident.  Please verify that this card is not assigned out to anyone before continuing."
                    End If


                    Return ReturnValue
                End If

                ' No record exists yet, so a property named "Smart Card" is created with the CSN
                ' as its item number in the configured group and inventory. The same unassigned
                ' query and CSN filter then run again, so sclist picks up the new row.
                With New FinancialEntity
                    .CreateProperty("Smart Card", 0, Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID(), modMisc.DateNow(), "", "", "", "",
                                    SmartCard.CSN, Nothing, "", False,
                                    ResidentProperty.PropertyCondition.Average, 0, 1, Globals.GlobalSettings.UserOptions.SmartCardPropertyInventoryID())

                End With

                '   fetch again
                sclist.DBFind(True, ResidentPropertyList.DBFindEnum.AllUnassignedByGroup, PropertyGroupID, 0, SmartCardPropertyInventoryID)
                sclist.ActivateFilter("ItemNumber = '" + SmartCard.CSN + "'")
            End If

            ' The first row that matches the CSN becomes the property to assign.
            sc = sclist.Item(0)
            'Smart card does not need to be returned to the proper inventory.

            Dim Restriction As String = ""

            ' IsAssignable sets Restriction to the name of whatever blocks issuing, and that name
            ' goes into the error text.
            If sc.IsAssignable(Me, 1, Restriction) Then
                'only time I have to verify the card is a smart card
                If SmartCard Is Nothing Then
                    Errors = "Reader Not Initialized"
                    Return False
                End If

                ' When the card fails validation, SmartCardValidForAssign fills Errors itself.
                If modSmartCards.SmartCardValidForAssign(SmartCard, Errors) Then
                    Try
                        'assign card
                        Globals.GlobalSettings.Database.JoinTransaction()
                        sc.Assign(EntityID, modMisc.DateNow(), "Smart Card #" & SmartCard.CSN & " assigned to resident " & DisplayNameID, UniqueID)

                        'update the card itself
                        Dim iscErr As ISmartCardErrorsInterface = ServiceWrappers.GetSmartCardError()
                        ' The object from GetSmartCardError is replaced straight away. Only the
                        ' ErrorCode and ErrorMessage that AssignResidentToSmartCard returns are
                        ' read.
                        iscErr = modSmartCards.AssignResidentToSmartCard(SmartCard, Me)

                        If (iscErr.ErrorCode = ISmartCardErrorsInterface.SmartCardErrorEnum.Success) Then
                            ReturnValue = True
                        Else
                            Throw New Exception("The card assignment failed with the following reason: " & vbNewLine & iscErr.ErrorCode.ToString & " - " & iscErr.ErrorMessage)
                        End If

                        Globals.GlobalSettings.Database.CommitTransaction()

                    Catch ex As Exception
                        Globals.GlobalSettings.Database.RollbackTransaction()
                        ReturnValue = False
                        Errors = "There was a problem assigning the card: " & vbNewLine & vbNewLine & ex.Message
                    End Try

                Else
                    ReturnValue = False
                    'Errors will be set by the called function
                End If
            Else
                ReturnValue = False
                Errors = "The restriction " & Restriction & " is preventing the system from issuing the Smart Card."
            End If

        Catch t As MultipleSmartCardsException
            ReturnValue = False
            Errors = t.Message
        Catch ex As Exception
            ReturnValue = False
            Errors = ex.Message
        End Try

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Recovers a card that is not assigned to anyone. A card with no property record at all also
    ''' gets through the check below.
    ''' </summary>
    Public Function FoundSmartCard(ByVal SmartCard As ISmartCard, ByRef Errors As String) As Boolean
        If SmartCard Is Nothing Then
            Errors = "Card Reader not initialized"
            Return False
        End If

        SmartCard.ReadCard()

        '   Make sure smart card IS currently assigned
        Dim sclist As New ResidentPropertyList
        sclist.DBFind(True, ResidentPropertyList.DBFindEnum.BySmartCardNumber, SmartCard.CSN, 0, Globals.GlobalSettings.UserOptions.SmartCardPropertyInventoryID)

        ' A row whose EntityID is not zero means the card is still assigned, so it is refused with
        ' the holder's name when GetPreviousSmartCardAssignee finds one.
        If sclist.Count > 0 AndAlso sclist.Item(0).EntityID <> 0 Then
            '   Already assigned, so won't recover card
            Dim previous As FinancialEntity = modSmartCards.GetPreviousSmartCardAssignee(SmartCard)
            If Not previous Is Nothing Then
                Errors = "This card has not been reported lost/damaged.  This card is currently assigned to " & previous.DisplayNameID & "."
            Else
                Errors = "This card has not been reported lost/damaged.  This card is currently assigned to an unknown resident."
            End If
            Return False
        End If

        Try
            ' The fund billing and the card write are committed together. The commit comes only
            ' after WriteCard returns, so an exception from the write rolls back the balance
            ' transfer.
            Globals.GlobalSettings.Database.JoinTransaction()

            '   Staying in the co-pilot method, collect Balance
            Dim fn As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.SmartCardFundID)
            If fn Is Nothing Then
                Errors = "Cannot find smart card fund"
                Globals.GlobalSettings.Database.RollbackTransaction()
                Return False
            End If

            ' Example: a card balance of 500 is billed between fn and this entity as a CardUnload
            ' for 500. The card is then written with balance 0 and LastLoadID moved up by one, say
            ' from 7 to 8. With a zero balance nothing is billed, but the card is still reset.
            If SmartCard.Balance > 0 Then
                'Move the balance from the resident fund to the user collect fund
                fn.BillInternal(Nothing, Me, SmartCard.Balance,
                        "Remaining Smart Card balance from found card.",
                        Transaction.BillTypeEnum.CardUnload,
                        Globals.GlobalSettings.CashDrawer.BankAccountID,
                        0, modMisc.DateNow(), modMisc.DateNow(), Guid.NewGuid().ToString())
            End If
            SmartCard.Balance = 0
            SmartCard.LastLoadID += 1
            ' A ResidentID of 0 marks the card as unassigned on the card itself, which matches the
            ' unassigned property record.
            SmartCard.ResidentID = 0

            SmartCard.WriteCard()

            Globals.GlobalSettings.Database.CommitTransaction()

            Return True

        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Errors = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes a smart card from Resident and does financial analysis
    ''' </summary>
    ''' <returns>True on successful withdraw, false otherwise</returns>
    Public Function RemoveSmartCard(ByRef SmartCard As ISmartCard, ByVal RemoveType As ISmartCard.RemoveSmartCardType, ByVal ReturnInventory As FinancialEntity, ByRef Balance As Integer, ByRef Errors As String) As Boolean
        Dim pg As PropertyGroup
        Dim ManualCount As System.Guid
        Dim fn As FinancialEntity
        Dim ReturnValue As Boolean = False
        ' One transaction covers the whole removal, and every exit below either commits it or
        ' rolls it back.
        Try
            'user runs command to withdraw card
            'app should look up card

            Globals.GlobalSettings.Database.JoinTransaction()

            Dim sc As ResidentProperty
            ' Only a card currently assigned to this resident can be removed. Without one, the
            ' transaction is rolled back before the property group is loaded.
            sc = modSmartCards.GetAssignedSmartCard(Me)

            If sc Is Nothing Then
                ReturnValue = False
                Errors = "The resident currently does not have a Smart Card issued to their account."
                Globals.GlobalSettings.Database.RollbackTransaction()
                Return ReturnValue
            End If

            Dim pgl As New PropertyGroupList
            pgl.DBFind(PropertyGroupList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID)
            ' pg, the configured smart card property group, is needed by both ValidateForReturn
            ' and ReturnProperty in every branch.
            pg = pgl.Item(0)

            ManualCount = Nothing

            Dim resetID As Integer = 0

            Errors = ""
            Select Case RemoveType

                ' The damaged, lost and stolen paths never read or write the physical card, so
                ' SmartCard may be Nothing here. The property is returned to ReturnInventory
                ' before any fee is worked out.
                Case ISmartCard.RemoveSmartCardType.Damaged, ISmartCard.RemoveSmartCardType.Lost, ISmartCard.RemoveSmartCardType.Stolen
                    If modSmartCards.SmartCardValidForUnassign(fn, sc, Errors) Then
                        If sc.ValidateForReturn(pg, Errors) Then
                            sc.ReturnProperty(modMisc.DateNow, ReturnInventory, pg, ManualCount)

                            Dim Description As String = ""
                            Dim Fee As Integer = 0

                            Dim Fund As FinancialEntity = Nothing

                            Select Case RemoveType
                                Case ISmartCard.RemoveSmartCardType.Damaged
                                    Description = "Damaged Smart Card Fee"
                                    Fee = Globals.GlobalSettings.UserOptions.SmartCardDamagedFeeAmount()
                                    Fund = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.SmartCardDamageFundID)
                                Case ISmartCard.RemoveSmartCardType.Lost
                                    Description = "Lost Smart Card Fee"
                                    Fee = Globals.GlobalSettings.UserOptions.SmartCardLostFeeAmount()
                                    Fund = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.SmartCardLostFundID)
                                Case ISmartCard.RemoveSmartCardType.Stolen
                                    Description = "Stolen Smart Card Fee"
                                    Fee = Globals.GlobalSettings.UserOptions.SmartCardStolenFeeAmount()
                                    Fund = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.SmartCardStolenFundID)
                                Case Else
                                    ReturnValue = False
                                    Throw New Exception("Unrecognized remove type")
                            End Select

                            ' A fee is billed only when the configured amount is positive and its
                            ' fund is found. For example, a lost fee of 500 with a configured fund
                            ' bills 500 from this entity to that fund as SalesFees. A fee of 0, or
                            ' a missing fund, skips billing, yet the removal still returns True.
                            If (Fee > 0 AndAlso Not Fund Is Nothing) Then
                                resetID = BillInternal(Nothing, Fund, Fee, Description, Transaction.BillTypeEnum.SalesFees, Globals.GlobalSettings.CashDrawer.BankAccountID,
                                                    0, modMisc.DateNow(), modMisc.DateNow(), Guid.NewGuid().ToString())
                            End If

                            ReturnValue = True
                        Else
                            ReturnValue = False
                        End If
                    Else
                        ReturnValue = False
                        'Errors will be set by the called function
                    End If

                ' Release is the only path that needs the reader. ReadCard must come before
                ' Balance is copied into the ByRef parameter.
                Case ISmartCard.RemoveSmartCardType.Release
                    If SmartCard Is Nothing Then Throw New Exception("Smart Card Reader must be initialized before release")
                    SmartCard.ReadCard()
                    ' The caller receives the card balance even if the validation that follows
                    ' fails.
                    Balance = SmartCard.Balance
                    If modSmartCards.SmartCardValidForRelease(fn, SmartCard, sc, Errors) Then
                        If sc.ValidateForReturn(pg, Errors) Then

                            Dim refundBalance As Integer = 0
                            ' Example: a balance of 250 is billed as a CardUnload between fn and
                            ' this entity, and LastLoadID is raised. A balance of 0 bills nothing
                            ' and leaves LastLoadID unchanged.
                            If (Balance > 0) Then
                                'Move the balance from the resident fund back to the user collect fund
                                resetID = fn.BillInternal(Nothing, Me, SmartCard.Balance,
                                                            "Remaining Smart Card balance refund at card release.",
                                                            Transaction.BillTypeEnum.CardUnload,
                                                            Globals.GlobalSettings.CashDrawer.BankAccountID,
                                                            0, modMisc.DateNow(), modMisc.DateNow(), Guid.NewGuid().ToString())
                                '   refresh card
                                SmartCard.LastLoadID += 1

                            End If

                            'In memory only set for amount
                            sc.Amount = 0

                            ' Amount was zeroed first, so the returned property carries no
                            ' balance.
                            sc.ReturnProperty(modMisc.DateNow, ReturnInventory, pg, ManualCount)


                            SmartCard.Balance = 0
                            ' Balance and owner are cleared in memory first, so FinalizeSmartCard
                            ' sees a card with no balance and no resident. A non-Success result
                            ' throws, which rolls back the billing and the property return.
                            SmartCard.ResidentID = 0


                            Dim gf As ISmartCardErrorsInterface = ServiceWrappers.GetSmartCardError()
                            gf = modSmartCards.FinalizeSmartCard(SmartCard)

                            If gf.ErrorCode = ISmartCardErrorsInterface.SmartCardErrorEnum.Success Then
                                ReturnValue = True
                            Else
                                Throw New Exception(gf.ErrorMessage)
                            End If

                        Else
                            ReturnValue = False
                        End If
                    Else
                        ReturnValue = False
                    End If
                ' Any remove type other than Damaged, Lost, Stolen or Release throws and is rolled
                ' back.
                Case Else
                    Throw New Exception("No route in withdrawal system for non-damaged/lost cards")
            End Select

            ' A validation failure that returns False without throwing still reaches this commit,
            ' carrying whatever Errors the validator set.
            Globals.GlobalSettings.Database.CommitTransaction()

        Catch t As NSFException
            ReturnValue = False
            Errors = t.Message
            Globals.GlobalSettings.Database.RollbackTransaction()
        Catch t As MultipleSmartCardsException
            ReturnValue = False
            Errors = t.Message
            Globals.GlobalSettings.Database.RollbackTransaction()
        Catch ex As Exception
            ReturnValue = False
            Errors = ex.Message
            Globals.GlobalSettings.Database.RollbackTransaction()
        End Try

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Copies a card balance onto the Amount of the property assigned to this resident. No
    ''' transaction is joined here.
    ''' </summary>
    Public Function UpdateSmartCardBalance(ByVal CardNumber As String, ByVal Balance As Integer, ByRef Errors As String) As Boolean
        '   Update U.Amount of the Resident Property with that of the new Amount of the smart card
        Dim ReturnValue As Boolean = False
        ' Errors is filled in ahead of time, so a False from SmartCardPropertyValidForUpdate that
        ' leaves Errors alone still carries a message.
        Errors = "Unknown error occured"
        Try
            Dim sc As ResidentProperty = modSmartCards.GetAssignedSmartCard(Me)
            ' The validator checks the assigned property against CardNumber and fills Errors when
            ' they don't match or the property is missing.
            If modSmartCards.SmartCardPropertyValidForUpdate(sc, CardNumber, Errors) Then
                'Key point:  there IS a resident property for our balance and a resident property to go with the card.
                'Make the smart card money bend to our will!

                sc.Amount = Balance
                ' Example: a Balance of 1200 sets Amount to 1200, and UpdateProperty saves it. A
                ' success leaves Errors holding the preset text.
                sc.UpdateProperty()
                ReturnValue = True
            Else
                ReturnValue = False
            End If

        Catch t As MultipleSmartCardsException
            ReturnValue = False
            Errors = t.Message
        Catch ex As Exception
            ReturnValue = False
            Errors = ex.Message
        End Try

        Return ReturnValue
    End Function

#End Region


End Class
