' Declares part of a SOAP client proxy class, CCService, which inherits SoapHttpClientProtocol and
' is tied by attribute to the BasicHttpBinding_ICCService binding. For each service operation it
' holds one private SendOrPostCallback field and one public Completed event. The names pair each
' field with its event, and both lists keep the same order. A private Boolean flag between the two
' lists is the only state here that is not a delegate. DebuggerStepThrough makes the debugger step
' over these members, and DesignerCategory("code") has Visual Studio open the class as code rather
' than in a designer.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_ICCService", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback field per service operation, in the same order as the Completed events
        ''' declared further down. Keep the two lists aligned when adding or removing an operation
        ''' so each event has a matching field. SendOrPostCallback takes a single Object, the state
        ''' object handed along with the post. When one of these is passed to
        ''' SoapHttpClientProtocol.InvokeAsync, the library runs it through the
        ''' SynchronizationContext captured when the call began. Under Windows Forms that is the UI
        ''' thread that started the call.
        ''' </summary>
        Private GetWeeklyDepositTotalOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AuthorizeCreditCard, AuthorizeCreditCard2, AuthorizeCreditCards and
        ''' AuthorizeCreditCardEncrypted each have their own field and event. Nothing here links one
        ''' of them to another.
        ''' </summary>
        Private AuthorizeCreditCardOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The trailing 2 is part of the operation name. This field and
        ''' AuthorizeCreditCard2Completed belong to an operation separate from AuthorizeCreditCard,
        ''' not an overload of it.
        ''' </summary>
        Private AuthorizeCreditCard2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Differs from AuthorizeCreditCardOperationCompleted only by the plural s. VB treats the
        ''' two as unrelated fields, so mixing them up still compiles.
        ''' </summary>
        Private AuthorizeCreditCardsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Starts as Nothing, like every callback field here. Calling Invoke on a Nothing delegate
        ''' throws NullReferenceException.
        ''' </summary>
        Private AuthorizeCreditCardEncryptedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveSwipedCardEncryptedCompleted, which is declared in the matching slot of
        ''' the event list.
        ''' </summary>
        Private SaveSwipedCardEncryptedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its event, GetUpdatedTransactionInfoCompleted, uses the delegate type
        ''' GetUpdatedTransactionInfoCompletedEventHandler. Field, event and delegate all share one
        ''' stem.
        ''' </summary>
        Private GetUpdatedTransactionInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Heads the GetTransactionsAll group. The unfiltered form and each filtered form below
        ''' keep their own field.
        ''' </summary>
        Private GetTransactionsAllOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ByDate form of GetTransactionsAll. Assigning it has no effect on
        ''' GetTransactionsAllOperationCompleted.
        ''' </summary>
        Private GetTransactionsAllByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' First of five AllByDateAnd fields: EntityGuidList, InmateID, Name, Amount and
        ''' TransGuidList. GetTransacionsGenericFind sits between the first and the second.
        ''' </summary>
        Private GetTransactionsAllByDateAndEntityGuidListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its event keeps the same spelling, GetTransacionsGenericFindCompleted, so field and
        ''' event still match by name. Renaming only one of the two would break that match.
        ''' </summary>
        Private GetTransacionsGenericFindOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Second AllByDateAnd field. Its event has the same stem with Completed added.
        ''' </summary>
        Private GetTransactionsAllByDateAndInmateIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Name form of the AllByDateAnd group, paired with
        ''' GetTransactionsAllByDateAndNameCompleted.
        ''' </summary>
        Private GetTransactionsAllByDateAndNameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Amount form of the AllByDateAnd group, paired with
        ''' GetTransactionsAllByDateAndAmountCompleted.
        ''' </summary>
        Private GetTransactionsAllByDateAndAmountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last AllByDateAnd field. Like the EntityGuidList field above, its name ends in GuidList.
        ''' </summary>
        Private GetTransactionsAllByDateAndTransGuidListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Fraudulent pair: this field and the ByDate field below serve two operations with two
        ''' events.
        ''' </summary>
        Private GetTransactionsAllFraudulentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ByDate form of GetTransactionsAllFraudulent, matched by
        ''' GetTransactionsAllFraudulentByDateCompleted.
        ''' </summary>
        Private GetTransactionsAllFraudulentByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The singular Transaction in the name sets it apart from the GetTransactions fields
        ''' around it. It pairs with GetTransactionByIDCompleted.
        ''' </summary>
        Private GetTransactionByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Also uses the singular Transaction. Its event is
        ''' GetTransactionSuccessfulByOrigTransactionIDCompleted.
        ''' </summary>
        Private GetTransactionSuccessfulByOrigTransactionIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The ByStateList and ByDateByStateList forms of GetFirstTransactionApprovedAllCustomers
        ''' each keep their own field.
        ''' </summary>
        Private GetFirstTransactionApprovedAllCustomersByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Differs from the field above only by the added ByDate.
        ''' </summary>
        Private GetFirstTransactionApprovedAllCustomersByDateByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetTransactionsNewerThanIDCompleted.
        ''' </summary>
        Private GetTransactionsNewerThanIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The AllCustomers trio comes in this order: base, BetweenDates, BetweenDatesByStateList.
        ''' The families after it put BetweenDatesByStateList before BetweenDates instead. The
        ''' events repeat whichever order each family uses.
        ''' </summary>
        Private GetTransactionsApprovedAllCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' BetweenDates form for AllCustomers. Here it precedes the ByStateList form, unlike in the
        ''' families below.
        ''' </summary>
        Private GetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ByStateList form for AllCustomers, the last of the trio.
        ''' </summary>
        Private GetTransactionsApprovedAllCustomersBetweenDatesByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Four families start here: ArgentACH, ACH, NonACH and ArgentNonACH. Each has a base
        ''' field, a BetweenDatesByStateList field and a BetweenDates field, in that order.
        ''' </summary>
        Private GetTransactionsApprovedArgentACHCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The ACH family has the same three-field shape as the ArgentACH family above.
        ''' </summary>
        Private GetTransactionsApprovedACHCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedACHCustomersBetweenDatesByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' NonACH names differ from the ACH ones only by the Non prefix. A text search for
        ''' ACHCustomers matches both families.
        ''' </summary>
        Private GetTransactionsApprovedNonACHCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ArgentNonACH family, the last of the four.
        ''' </summary>
        Private GetTransactionsApprovedArgentNonACHCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The ForCustomerID family also has all three forms: base, BetweenDatesByStateList, then
        ''' BetweenDates.
        ''' </summary>
        Private GetTransactionsApprovedForCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedForCustomerIDBetweenDatesByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The Failed family is base, BetweenDatesByStateList and BetweenDates, then ForCustomerID
        ''' and ForCustomerIDBetweenDates. No ForCustomerID form with ByStateList is declared for
        ''' it.
        ''' </summary>
        Private GetTransactionsFailedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsFailedBetweenDatesByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsFailedBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Per-customer Failed field. Its BetweenDates form follows directly.
        ''' </summary>
        Private GetTransactionsFailedForCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The Voided family mirrors the Failed family field for field: five fields in the same
        ''' order.
        ''' </summary>
        Private GetTransactionsVoidedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsVoidedBetweenDatesByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsVoidedBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Per-customer Voided field, matching GetTransactionsFailedForCustomerIDOperationCompleted
        ''' in shape.
        ''' </summary>
        Private GetTransactionsVoidedForCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ACH and Argent check operations are declared as parallel families, each with its own
        ''' field. A change to one family leaves the matching member of the other unchanged.
        ''' </summary>
        Private GetTransactionsACHUnprocessedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Counterpart of the ACHUnprocessed field just above. ACH and ArgentCheck fields alternate
        ''' through the unprocessed group.
        ''' </summary>
        Private GetTransactionsArgentCheckUnprocessedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' BetweenDates form of ACHUnprocessed. The ArgentCheck form follows it.
        ''' </summary>
        Private GetTransactionsACHUnprocessedBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ACHBatchDate pairs with CheckBatchDate below, whose name has no Argent prefix.
        ''' </summary>
        Private GetTransactionsACHBatchDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsCheckBatchDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Per-customer ACH unprocessed field. Its ArgentCheck counterpart follows.
        ''' </summary>
        Private GetTransactionsACHUnprocessedByCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' In this pair the ArgentCheck field comes before its ACH counterpart, the reverse of the
        ''' pairs above. The events keep the same reversed order.
        ''' </summary>
        Private GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ByStateList form of ACHBatchDateByCustomerID. No CheckBatchDate field with ByStateList
        ''' is declared.
        ''' </summary>
        Private GetTransactionsACHBatchDateByCustomerIDByStateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsACHBatchDateByCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its BetweenDates form is declared far below, next to GetPreviousAchBatchForCustomer,
        ''' rather than here.
        ''' </summary>
        Private GetTransactionsCheckBatchDateByCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' BetweenDates form of ACHBatchDateByCustomerID. It ends the transaction-listing block
        ''' before the customer fields.
        ''' </summary>
        Private GetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Customer fields begin here. GetCustomersAll, GetCustomersAllACH and
        ''' GetCustomersAllNonACH are three fields for three events.
        ''' </summary>
        Private GetCustomersAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomersAllACHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomersAllNonACHOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lookup by ID. The ByCode field below is a separate callback.
        ''' </summary>
        Private GetCustomerByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomerByCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Writes Ach in mixed case, as does GetPreviousAchBatchForCustomer. Because VB ignores
        ''' case, code that writes ACH in either name still binds to these members.
        ''' </summary>
        Private GetLatestAchBatchDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Combines the ByStateList and ByDate filters in one operation name.
        ''' </summary>
        Private GetCustomersCCDatesByStateListByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UpdateATMCustomer and UpdateATMTransaction below are separate operations with separate
        ''' fields.
        ''' </summary>
        Private UpdateATMCustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateATMTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Base GetPaymentMethods field. The V2, ByUniqueID and ByIDList forms each have their own.
        ''' </summary>
        Private GetPaymentMethodsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetPaymentMethods and GetPaymentMethodsV2 are separate operations with separate
        ''' callbacks. The same holds for GetPaymentMethodV1ByUniqueID and
        ''' GetPaymentMethodByUniqueID.
        ''' </summary>
        Private GetPaymentMethodsV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' V1 appears in this name but not in GetPaymentMethodByUniqueID below. The two names
        ''' differ by V1 alone.
        ''' </summary>
        Private GetPaymentMethodV1ByUniqueIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its event is GetPaymentMethodByUniqueIDCompleted. Any casing of the name binds to it.
        ''' </summary>
        Private GetPaymentMethodByUniqueIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CentinelLookupOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SetMethodAsSubscription has its own field. RemoveAllMethodsAsSubscription, near the end
        ''' of the list, is not linked to it.
        ''' </summary>
        Private SetMethodAsSubscriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetSubscriptionMethodCompleted.
        ''' </summary>
        Private GetSubscriptionMethodOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AcculynkCheckBinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Not linked to RemoveAllMethodsAsSubscriptionOperationCompleted, despite the shared
        ''' Remove prefix.
        ''' </summary>
        Private RemovePaymentMethodOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ForPaymentMethod form of GetWeeklyDepositTotal, the first field of the whole list.
        ''' </summary>
        Private GetWeeklyDepositTotalForPaymentMethodOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The 2 suffix names a separate field, following the same naming as AuthorizeCreditCard2.
        ''' </summary>
        Private GetWeeklyDepositTotalForPaymentMethod2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private AcculynkInitiatePINOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AcculynkAuthorizePINOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SetOverrideDate field. ClearOVerrideDate below keeps its own.
        ''' </summary>
        Private SetOverrideDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' VB identifiers ignore case, so this field and its event can be written as
        ''' ClearOverrideDate in calling code and still bind here. For the same reason, no second
        ''' member may differ from this name only in letter case.
        ''' </summary>
        Private ClearOVerrideDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetPreviousAchBatchForCustomerCompleted, declared in the same slot of the
        ''' event list.
        ''' </summary>
        Private GetPreviousAchBatchForCustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Declared apart from the other CheckBatchDate fields. Its event sits in the matching
        ''' position, after GetPreviousAchBatchForCustomerCompleted.
        ''' </summary>
        Private GetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AcculynkTransactionStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AcculynkTransactionStatus2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetBinSummaryCompleted.
        ''' </summary>
        Private GetBinSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The singular CustomerCode and BankAccount here, and the plural CustomerCodes and
        ''' BankAccounts below, name two operations.
        ''' </summary>
        Private GetCustomerCodeForBankAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Plural form, with its own event GetCustomerCodesForBankAccountsCompleted.
        ''' </summary>
        Private GetCustomerCodesForBankAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CheckTransactionLimitCompleted.
        ''' </summary>
        Private CheckTransactionLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Listing by payment ticket. VerifyTransactionByPaymentTicket below has a separate field.
        ''' </summary>
        Private GetTransactionsByPaymentTicketOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Settle and SettleMultiple each have their own field and event.
        ''' </summary>
        Private SettleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SettleMultipleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetTransactionsOutstandingHoldsCompleted.
        ''' </summary>
        Private GetTransactionsOutstandingHoldsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ByIDList form of GetPaymentMethods, kept apart from the V2 and ByUniqueID fields above.
        ''' </summary>
        Private GetPaymentMethodsByIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TransactionsSyncedCompleted. The name has no Get prefix.
        ''' </summary>
        Private TransactionsSyncedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CheckEditBankSettingsPasswordCompleted.
        ''' </summary>
        Private CheckEditBankSettingsPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ForUser block field. The ForTransaction form follows, spelled with BLock.
        ''' </summary>
        Private BlockCreditCardsForUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' BLock and Block spell the same identifier in VB because case is ignored.
        ''' BlockCreditCardsForUser and BLockCreditCardsForTransaction are still different members
        ''' because the rest of the name differs.
        ''' </summary>
        Private BLockCreditCardsForTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ForUser unblock field, spelled UnBlock. The ForTransaction form below uses UnBLock.
        ''' </summary>
        Private UnBlockCreditCardsForUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UnBLock here and UnBlock in UnBlockCreditCardsForUser differ only in case within that
        ''' word. The two members are told apart by ForUser and ForTransaction.
        ''' </summary>
        Private UnBLockCreditCardsForTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Plural Cards for users and singular Card for transactions. The two fields are separate.
        ''' </summary>
        Private GetCardsForUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCardForTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Plural Methods, unlike SetMethodAsSubscription. The two are not linked.
        ''' </summary>
        Private RemoveAllMethodsAsSubscriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Verify by payment ticket. The GUID form below is a separate callback.
        ''' </summary>
        Private VerifyTransactionByPaymentTicketOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyTransactionByTransactionGUIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Four DebitCardErrors fields follow: UnCleared, All, ByType and Save, each with its own
        ''' event.
        ''' </summary>
        Private GetUnClearedDebitCardErrorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllDebitCardErrorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDebitCardErrorsByTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDebitCardErrorsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with HasResidentHitDebitCardReleaseLimitCompleted.
        ''' </summary>
        Private HasResidentHitDebitCardReleaseLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last callback field. Add new operations after it so that the field list and the event
        ''' list keep the same order.
        ''' </summary>
        Private GetBatchTotalOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Starts False, as every Boolean field does in VB, until code in this class assigns it.
        ''' Being Private, it can be set only from within CCService, including its other Partial
        ''' declarations.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Each Completed event below has a delegate type named after it plus EventHandler.
        ''' Subscribers attach with AddHandler or a WithEvents variable and Handles. RaiseEvent on
        ''' an event with no handlers attached does nothing, so a call started without a subscriber
        ''' finishes silently. More than one pending call may share one event. The inherited
        ''' InvokeAsync and CancelAsync tell those calls apart only by the user state object each
        ''' was started with. A second pending call with the same state object is rejected by the
        ''' library.
        ''' </summary>
        Public Event GetWeeklyDepositTotalCompleted As GetWeeklyDepositTotalCompletedEventHandler
        
        ''' <summary>
        ''' VB holds this event's handlers in a hidden field named
        ''' AuthorizeCreditCardCompletedEvent, so no other member may take that name.
        ''' </summary>
        Public Event AuthorizeCreditCardCompleted As AuthorizeCreditCardCompletedEventHandler
        
        ''' <summary>
        ''' A separate event from AuthorizeCreditCardCompleted. A handler attached to one does not
        ''' receive the other's completions.
        ''' </summary>
        Public Event AuthorizeCreditCard2Completed As AuthorizeCreditCard2CompletedEventHandler
        
        ''' <summary>
        ''' Only code inside CCService, including its other Partial declarations, can RaiseEvent
        ''' this. Code outside can only add or remove handlers.
        ''' </summary>
        Public Event AuthorizeCreditCardsCompleted As AuthorizeCreditCardsCompletedEventHandler
        
        ''' <summary>
        ''' Handlers attached to this event run in the order they were added.
        ''' </summary>
        Public Event AuthorizeCreditCardEncryptedCompleted As AuthorizeCreditCardEncryptedCompletedEventHandler
        
        ''' <summary>
        ''' If one handler throws, the handlers added after it are not called for that completion.
        ''' </summary>
        Public Event SaveSwipedCardEncryptedCompleted As SaveSwipedCardEncryptedCompletedEventHandler
        
        ''' <summary>
        ''' Adding the same handler twice makes it run twice per completion. It must then be removed
        ''' once for each add.
        ''' </summary>
        Public Event GetUpdatedTransactionInfoCompleted As GetUpdatedTransactionInfoCompletedEventHandler
        
        ''' <summary>
        ''' RemoveHandler with a handler that was never added leaves the list unchanged and does not
        ''' throw.
        ''' </summary>
        Public Event GetTransactionsAllCompleted As GetTransactionsAllCompletedEventHandler
        
        ''' <summary>
        ''' A WithEvents variable of type CCService moves its Handles bindings for this event to
        ''' each new instance assigned to it.
        ''' </summary>
        Public Event GetTransactionsAllByDateCompleted As GetTransactionsAllByDateCompletedEventHandler
        
        ''' <summary>
        ''' Matches GetTransactionsAllByDateAndEntityGuidListOperationCompleted, the first
        ''' AllByDateAnd field.
        ''' </summary>
        Public Event GetTransactionsAllByDateAndEntityGuidListCompleted As GetTransactionsAllByDateAndEntityGuidListCompletedEventHandler
        
        ''' <summary>
        ''' Keeps the spelling GetTransacionsGenericFind, the same as its field. A handler must name
        ''' it with that spelling.
        ''' </summary>
        Public Event GetTransacionsGenericFindCompleted As GetTransacionsGenericFindCompletedEventHandler
        
        ''' <summary>
        ''' Second AllByDateAnd event, in the same position as its field.
        ''' </summary>
        Public Event GetTransactionsAllByDateAndInmateIDCompleted As GetTransactionsAllByDateAndInmateIDCompletedEventHandler
        
        Public Event GetTransactionsAllByDateAndNameCompleted As GetTransactionsAllByDateAndNameCompletedEventHandler
        
        Public Event GetTransactionsAllByDateAndAmountCompleted As GetTransactionsAllByDateAndAmountCompletedEventHandler
        
        ''' <summary>
        ''' Last AllByDateAnd event. The delegate type is named after it plus EventHandler.
        ''' </summary>
        Public Event GetTransactionsAllByDateAndTransGuidListCompleted As GetTransactionsAllByDateAndTransGuidListCompletedEventHandler
        
        ''' <summary>
        ''' Fraudulent events come in a pair, all and ByDate, matching the two fields.
        ''' </summary>
        Public Event GetTransactionsAllFraudulentCompleted As GetTransactionsAllFraudulentCompletedEventHandler
        
        Public Event GetTransactionsAllFraudulentByDateCompleted As GetTransactionsAllFraudulentByDateCompletedEventHandler
        
        ''' <summary>
        ''' Singular Transaction. It is distinct from every GetTransactions event.
        ''' </summary>
        Public Event GetTransactionByIDCompleted As GetTransactionByIDCompletedEventHandler
        
        Public Event GetTransactionSuccessfulByOrigTransactionIDCompleted As GetTransactionSuccessfulByOrigTransactionIDCompletedEventHandler
        
        ''' <summary>
        ''' The ByStateList and ByDateByStateList forms each raise their own event.
        ''' </summary>
        Public Event GetFirstTransactionApprovedAllCustomersByStateListCompleted As GetFirstTransactionApprovedAllCustomersByStateListCompletedEventHandler
        
        Public Event GetFirstTransactionApprovedAllCustomersByDateByStateListCompleted As GetFirstTransactionApprovedAllCustomersByDateByStateListCompletedEventHandler
        
        ''' <summary>
        ''' Pairs with GetTransactionsNewerThanIDOperationCompleted.
        ''' </summary>
        Public Event GetTransactionsNewerThanIDCompleted As GetTransactionsNewerThanIDCompletedEventHandler
        
        ''' <summary>
        ''' AllCustomers events in field order: base, BetweenDates, BetweenDatesByStateList.
        ''' </summary>
        Public Event GetTransactionsApprovedAllCustomersCompleted As GetTransactionsApprovedAllCustomersCompletedEventHandler
        
        Public Event GetTransactionsApprovedAllCustomersBetweenDatesCompleted As GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventHandler
        
        Public Event GetTransactionsApprovedAllCustomersBetweenDatesByStateListCompleted As GetTransactionsApprovedAllCustomersBetweenDatesByStateListCompletedEventHandler
        
        ''' <summary>
        ''' The four families begin here with the same order as their fields: base,
        ''' BetweenDatesByStateList, BetweenDates.
        ''' </summary>
        Public Event GetTransactionsApprovedArgentACHCustomersCompleted As GetTransactionsApprovedArgentACHCustomersCompletedEventHandler
        
        Public Event GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListCompleted As GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListCompletedEventHandler
        
        Public Event GetTransactionsApprovedArgentACHCustomersBetweenDatesCompleted As GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' ACH family events, shaped like the ArgentACH ones above.
        ''' </summary>
        Public Event GetTransactionsApprovedACHCustomersCompleted As GetTransactionsApprovedACHCustomersCompletedEventHandler
        
        Public Event GetTransactionsApprovedACHCustomersBetweenDatesByStateListCompleted As GetTransactionsApprovedACHCustomersBetweenDatesByStateListCompletedEventHandler
        
        Public Event GetTransactionsApprovedACHCustomersBetweenDatesCompleted As GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' NonACH family. A handler on an ACH event does not receive these completions.
        ''' </summary>
        Public Event GetTransactionsApprovedNonACHCustomersCompleted As GetTransactionsApprovedNonACHCustomersCompletedEventHandler
        
        Public Event GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListCompleted As GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListCompletedEventHandler
        
        Public Event GetTransactionsApprovedNonACHCustomersBetweenDatesCompleted As GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' ArgentNonACH family, the last of the four.
        ''' </summary>
        Public Event GetTransactionsApprovedArgentNonACHCustomersCompleted As GetTransactionsApprovedArgentNonACHCustomersCompletedEventHandler
        
        Public Event GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListCompleted As GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListCompletedEventHandler
        
        Public Event GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompleted As GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' ForCustomerID events, in the three-form order of their fields.
        ''' </summary>
        Public Event GetTransactionsApprovedForCustomerIDCompleted As GetTransactionsApprovedForCustomerIDCompletedEventHandler
        
        Public Event GetTransactionsApprovedForCustomerIDBetweenDatesByStateListCompleted As GetTransactionsApprovedForCustomerIDBetweenDatesByStateListCompletedEventHandler
        
        Public Event GetTransactionsApprovedForCustomerIDBetweenDatesCompleted As GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' Failed family events: five in all, with no ByStateList form for ForCustomerID.
        ''' </summary>
        Public Event GetTransactionsFailedCompleted As GetTransactionsFailedCompletedEventHandler
        
        Public Event GetTransactionsFailedBetweenDatesByStateListCompleted As GetTransactionsFailedBetweenDatesByStateListCompletedEventHandler
        
        Public Event GetTransactionsFailedBetweenDatesCompleted As GetTransactionsFailedBetweenDatesCompletedEventHandler
        
        Public Event GetTransactionsFailedForCustomerIDCompleted As GetTransactionsFailedForCustomerIDCompletedEventHandler
        
        Public Event GetTransactionsFailedForCustomerIDBetweenDatesCompleted As GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' Voided events match the Failed events one for one.
        ''' </summary>
        Public Event GetTransactionsVoidedCompleted As GetTransactionsVoidedCompletedEventHandler
        
        Public Event GetTransactionsVoidedBetweenDatesByStateListCompleted As GetTransactionsVoidedBetweenDatesByStateListCompletedEventHandler
        
        Public Event GetTransactionsVoidedBetweenDatesCompleted As GetTransactionsVoidedBetweenDatesCompletedEventHandler
        
        Public Event GetTransactionsVoidedForCustomerIDCompleted As GetTransactionsVoidedForCustomerIDCompletedEventHandler
        
        Public Event GetTransactionsVoidedForCustomerIDBetweenDatesCompleted As GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' ACH and ArgentCheck unprocessed events alternate, as their fields do.
        ''' </summary>
        Public Event GetTransactionsACHUnprocessedCompleted As GetTransactionsACHUnprocessedCompletedEventHandler
        
        Public Event GetTransactionsArgentCheckUnprocessedCompleted As GetTransactionsArgentCheckUnprocessedCompletedEventHandler
        
        Public Event GetTransactionsACHUnprocessedBetweenDatesCompleted As GetTransactionsACHUnprocessedBetweenDatesCompletedEventHandler
        
        Public Event GetTransactionsArgentCheckUnprocessedBetweenDatesCompleted As GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' ACHBatchDate pairs with CheckBatchDate, which follows it.
        ''' </summary>
        Public Event GetTransactionsACHBatchDateCompleted As GetTransactionsACHBatchDateCompletedEventHandler
        
        Public Event GetTransactionsCheckBatchDateCompleted As GetTransactionsCheckBatchDateCompletedEventHandler
        
        Public Event GetTransactionsACHUnprocessedByCustomerIDCompleted As GetTransactionsACHUnprocessedByCustomerIDCompletedEventHandler
        
        Public Event GetTransactionsArgentCheckUnprocessedByCustomerIDCompleted As GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventHandler
        
        ''' <summary>
        ''' ArgentCheck before ACH in this pair, matching the reversed field order.
        ''' </summary>
        Public Event GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompleted As GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventHandler
        
        Public Event GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompleted As GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' Has no Check counterpart, like its field.
        ''' </summary>
        Public Event GetTransactionsACHBatchDateByCustomerIDByStateListCompleted As GetTransactionsACHBatchDateByCustomerIDByStateListCompletedEventHandler
        
        Public Event GetTransactionsACHBatchDateByCustomerIDCompleted As GetTransactionsACHBatchDateByCustomerIDCompletedEventHandler
        
        ''' <summary>
        ''' Per-customer CheckBatchDate event. Its BetweenDates form is declared far below.
        ''' </summary>
        Public Event GetTransactionsCheckBatchDateByCustomerIDCompleted As GetTransactionsCheckBatchDateByCustomerIDCompletedEventHandler
        
        ''' <summary>
        ''' Closes the transaction-listing events before the customer events.
        ''' </summary>
        Public Event GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompleted As GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' Three customer listings are declared: all, ACH and non-ACH, each with its own event.
        ''' </summary>
        Public Event GetCustomersAllCompleted As GetCustomersAllCompletedEventHandler
        
        Public Event GetCustomersAllACHCompleted As GetCustomersAllACHCompletedEventHandler
        
        Public Event GetCustomersAllNonACHCompleted As GetCustomersAllNonACHCompletedEventHandler
        
        ''' <summary>
        ''' Lookup by ID. ByCode raises a separate event.
        ''' </summary>
        Public Event GetCustomerByIDCompleted As GetCustomerByIDCompletedEventHandler
        
        Public Event GetCustomerByCodeCompleted As GetCustomerByCodeCompletedEventHandler
        
        ''' <summary>
        ''' Mixed-case Ach. Code that writes ACH still binds to it.
        ''' </summary>
        Public Event GetLatestAchBatchDateCompleted As GetLatestAchBatchDateCompletedEventHandler
        
        ''' <summary>
        ''' Pairs with GetCustomersCCDatesByStateListByDateOperationCompleted.
        ''' </summary>
        Public Event GetCustomersCCDatesByStateListByDateCompleted As GetCustomersCCDatesByStateListByDateCompletedEventHandler
        
        ''' <summary>
        ''' Separate from UpdateATMTransactionCompleted below.
        ''' </summary>
        Public Event UpdateATMCustomerCompleted As UpdateATMCustomerCompletedEventHandler
        
        Public Event UpdateATMTransactionCompleted As UpdateATMTransactionCompletedEventHandler
        
        Public Event GetPaymentMethodsCompleted As GetPaymentMethodsCompletedEventHandler
        
        ''' <summary>
        ''' A handler for GetPaymentMethodsCompleted is not attached to this V2 event, and the
        ''' reverse is also true.
        ''' </summary>
        Public Event GetPaymentMethodsV2Completed As GetPaymentMethodsV2CompletedEventHandler
        
        ''' <summary>
        ''' V1 in the name is the only difference from GetPaymentMethodByUniqueIDCompleted below.
        ''' </summary>
        Public Event GetPaymentMethodV1ByUniqueIDCompleted As GetPaymentMethodV1ByUniqueIDCompletedEventHandler
        
        Public Event GetPaymentMethodByUniqueIDCompleted As GetPaymentMethodByUniqueIDCompletedEventHandler
        
        Public Event CentinelLookupCompleted As CentinelLookupCompletedEventHandler
        
        ''' <summary>
        ''' Separate from RemoveAllMethodsAsSubscriptionCompleted.
        ''' </summary>
        Public Event SetMethodAsSubscriptionCompleted As SetMethodAsSubscriptionCompletedEventHandler
        
        Public Event GetSubscriptionMethodCompleted As GetSubscriptionMethodCompletedEventHandler
        
        Public Event AcculynkCheckBinCompleted As AcculynkCheckBinCompletedEventHandler
        
        ''' <summary>
        ''' Not raised for RemoveAllMethodsAsSubscription completions, which have their own event.
        ''' </summary>
        Public Event RemovePaymentMethodCompleted As RemovePaymentMethodCompletedEventHandler
        
        ''' <summary>
        ''' GetWeeklyDepositTotal, GetWeeklyDepositTotalForPaymentMethod and
        ''' GetWeeklyDepositTotalForPaymentMethod2 each have their own event. Subscribe to the one
        ''' whose call was started.
        ''' </summary>
        Public Event GetWeeklyDepositTotalForPaymentMethodCompleted As GetWeeklyDepositTotalForPaymentMethodCompletedEventHandler
        
        ''' <summary>
        ''' The 2 suffix names a separate event from GetWeeklyDepositTotalForPaymentMethodCompleted.
        ''' </summary>
        Public Event GetWeeklyDepositTotalForPaymentMethod2Completed As GetWeeklyDepositTotalForPaymentMethod2CompletedEventHandler
        
        Public Event AcculynkInitiatePINCompleted As AcculynkInitiatePINCompletedEventHandler
        
        Public Event AcculynkAuthorizePINCompleted As AcculynkAuthorizePINCompletedEventHandler
        
        ''' <summary>
        ''' Counterpart by name of ClearOVerrideDateCompleted. Each has its own handlers.
        ''' </summary>
        Public Event SetOverrideDateCompleted As SetOverrideDateCompletedEventHandler
        
        ''' <summary>
        ''' May be written as ClearOverrideDateCompleted in calling code, because VB ignores case in
        ''' identifiers.
        ''' </summary>
        Public Event ClearOVerrideDateCompleted As ClearOVerrideDateCompletedEventHandler
        
        ''' <summary>
        ''' Mixed-case Ach, like GetLatestAchBatchDateCompleted.
        ''' </summary>
        Public Event GetPreviousAchBatchForCustomerCompleted As GetPreviousAchBatchForCustomerCompletedEventHandler
        
        ''' <summary>
        ''' Declared apart from the other CheckBatchDate events, in the same slot as its field.
        ''' </summary>
        Public Event GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompleted As GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventHandler
        
        ''' <summary>
        ''' AcculynkTransactionStatus and AcculynkTransactionStatus2 raise separate events, so a
        ''' handler on one does not see completions of the other.
        ''' </summary>
        Public Event AcculynkTransactionStatusCompleted As AcculynkTransactionStatusCompletedEventHandler
        
        Public Event AcculynkTransactionStatus2Completed As AcculynkTransactionStatus2CompletedEventHandler
        
        Public Event GetBinSummaryCompleted As GetBinSummaryCompletedEventHandler
        
        ''' <summary>
        ''' Singular form. Plural CustomerCodes has its own event below.
        ''' </summary>
        Public Event GetCustomerCodeForBankAccountCompleted As GetCustomerCodeForBankAccountCompletedEventHandler
        
        Public Event GetCustomerCodesForBankAccountsCompleted As GetCustomerCodesForBankAccountsCompletedEventHandler
        
        ''' <summary>
        ''' Pairs with CheckTransactionLimitOperationCompleted.
        ''' </summary>
        Public Event CheckTransactionLimitCompleted As CheckTransactionLimitCompletedEventHandler
        
        ''' <summary>
        ''' Separate from VerifyTransactionByPaymentTicketCompleted.
        ''' </summary>
        Public Event GetTransactionsByPaymentTicketCompleted As GetTransactionsByPaymentTicketCompletedEventHandler
        
        ''' <summary>
        ''' Settle completions arrive here and never on SettleMultipleCompleted.
        ''' </summary>
        Public Event SettleCompleted As SettleCompletedEventHandler
        
        Public Event SettleMultipleCompleted As SettleMultipleCompletedEventHandler
        
        Public Event GetTransactionsOutstandingHoldsCompleted As GetTransactionsOutstandingHoldsCompletedEventHandler
        
        ''' <summary>
        ''' ByIDList form. It is separate from GetPaymentMethodsCompleted and the V2 event.
        ''' </summary>
        Public Event GetPaymentMethodsByIDListCompleted As GetPaymentMethodsByIDListCompletedEventHandler
        
        ''' <summary>
        ''' Pairs with TransactionsSyncedOperationCompleted.
        ''' </summary>
        Public Event TransactionsSyncedCompleted As TransactionsSyncedCompletedEventHandler
        
        ''' <summary>
        ''' Pairs with CheckEditBankSettingsPasswordOperationCompleted.
        ''' </summary>
        Public Event CheckEditBankSettingsPasswordCompleted As CheckEditBankSettingsPasswordCompletedEventHandler
        
        ''' <summary>
        ''' ForUser block event. The ForTransaction event follows.
        ''' </summary>
        Public Event BlockCreditCardsForUserCompleted As BlockCreditCardsForUserCompletedEventHandler
        
        ''' <summary>
        ''' Any casing of this name binds to this event in VB, including
        ''' BlockCreditCardsForTransactionCompleted.
        ''' </summary>
        Public Event BLockCreditCardsForTransactionCompleted As BLockCreditCardsForTransactionCompletedEventHandler
        
        ''' <summary>
        ''' ForUser unblock event, separate from the ForTransaction one.
        ''' </summary>
        Public Event UnBlockCreditCardsForUserCompleted As UnBlockCreditCardsForUserCompletedEventHandler
        
        ''' <summary>
        ''' Any casing of this name binds to this event in VB, including
        ''' UnBlockCreditCardsForTransactionCompleted.
        ''' </summary>
        Public Event UnBLockCreditCardsForTransactionCompleted As UnBLockCreditCardsForTransactionCompletedEventHandler
        
        ''' <summary>
        ''' Plural Cards. GetCardForTransactionCompleted is a separate event.
        ''' </summary>
        Public Event GetCardsForUserCompleted As GetCardsForUserCompletedEventHandler
        
        Public Event GetCardForTransactionCompleted As GetCardForTransactionCompletedEventHandler
        
        ''' <summary>
        ''' Plural Methods, separate from SetMethodAsSubscriptionCompleted.
        ''' </summary>
        Public Event RemoveAllMethodsAsSubscriptionCompleted As RemoveAllMethodsAsSubscriptionCompletedEventHandler
        
        ''' <summary>
        ''' VerifyTransactionByPaymentTicket and VerifyTransactionByTransactionGUID take different
        ''' keys and complete through different events.
        ''' </summary>
        Public Event VerifyTransactionByPaymentTicketCompleted As VerifyTransactionByPaymentTicketCompletedEventHandler
        
        ''' <summary>
        ''' Keyed by transaction GUID. The payment-ticket form above raises a different event.
        ''' </summary>
        Public Event VerifyTransactionByTransactionGUIDCompleted As VerifyTransactionByTransactionGUIDCompletedEventHandler
        
        ''' <summary>
        ''' Four DebitCardErrors events follow, each matching its field.
        ''' </summary>
        Public Event GetUnClearedDebitCardErrorsCompleted As GetUnClearedDebitCardErrorsCompletedEventHandler
        
        Public Event GetAllDebitCardErrorsCompleted As GetAllDebitCardErrorsCompletedEventHandler
        
        Public Event GetDebitCardErrorsByTypeCompleted As GetDebitCardErrorsByTypeCompletedEventHandler
        
        Public Event SaveDebitCardErrorsCompleted As SaveDebitCardErrorsCompletedEventHandler
        
        ''' <summary>
        ''' Pairs with HasResidentHitDebitCardReleaseLimitOperationCompleted.
        ''' </summary>
        Public Event HasResidentHitDebitCardReleaseLimitCompleted As HasResidentHitDebitCardReleaseLimitCompletedEventHandler
        
        ''' <summary>
        ''' Last of the events. Its field, GetBatchTotalOperationCompleted, is likewise the last
        ''' callback field, which keeps the two lists in step.
        ''' </summary>
        Public Event GetBatchTotalCompleted As GetBatchTotalCompletedEventHandler
        
    End Class
    
End Namespace
