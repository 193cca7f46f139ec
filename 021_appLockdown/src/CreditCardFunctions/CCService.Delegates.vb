Option Strict On
Option Explicit On

Namespace CreditCardFunctions

    ''' <summary>
    ''' The handler types of CCService's Completed events, one per operation; each hands the
    ''' operation's CompletedEventArgs to its subscribers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetWeeklyDepositTotalCompletedEventHandler(ByVal sender As Object, ByVal e As GetWeeklyDepositTotalCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AuthorizeCreditCardCompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeCreditCardCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AuthorizeCreditCard2CompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeCreditCard2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AuthorizeCreditCardsCompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeCreditCardsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AuthorizeCreditCardEncryptedCompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeCreditCardEncryptedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SaveSwipedCardEncryptedCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSwipedCardEncryptedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUpdatedTransactionInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdatedTransactionInfoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsAllCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsAllByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllByDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsAllByDateAndEntityGuidListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllByDateAndEntityGuidListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransacionsGenericFindCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransacionsGenericFindCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsAllByDateAndInmateIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllByDateAndInmateIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsAllByDateAndNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllByDateAndNameCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsAllByDateAndAmountCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllByDateAndAmountCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsAllByDateAndTransGuidListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllByDateAndTransGuidListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsAllFraudulentCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllFraudulentCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsAllFraudulentByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllFraudulentByDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionByIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionSuccessfulByOrigTransactionIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionSuccessfulByOrigTransactionIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFirstTransactionApprovedAllCustomersByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetFirstTransactionApprovedAllCustomersByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFirstTransactionApprovedAllCustomersByDateByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetFirstTransactionApprovedAllCustomersByDateByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsNewerThanIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsNewerThanIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedAllCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedAllCustomersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedAllCustomersBetweenDatesByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedAllCustomersBetweenDatesByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentACHCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentACHCustomersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedACHCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedACHCustomersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedACHCustomersBetweenDatesByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedACHCustomersBetweenDatesByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedNonACHCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedNonACHCustomersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentNonACHCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentNonACHCustomersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedForCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedForCustomerIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedForCustomerIDBetweenDatesByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedForCustomerIDBetweenDatesByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsFailedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsFailedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsFailedBetweenDatesByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsFailedBetweenDatesByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsFailedBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsFailedBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsFailedForCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsFailedForCustomerIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsVoidedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsVoidedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsVoidedBetweenDatesByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsVoidedBetweenDatesByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsVoidedBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsVoidedBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsVoidedForCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsVoidedForCustomerIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsACHUnprocessedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHUnprocessedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsArgentCheckUnprocessedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsArgentCheckUnprocessedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsACHUnprocessedBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHUnprocessedBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsACHBatchDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHBatchDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsCheckBatchDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsCheckBatchDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsACHUnprocessedByCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHUnprocessedByCustomerIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsACHBatchDateByCustomerIDByStateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHBatchDateByCustomerIDByStateListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsACHBatchDateByCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHBatchDateByCustomerIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsCheckBatchDateByCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsCheckBatchDateByCustomerIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustomersAllCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomersAllCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustomersAllACHCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomersAllACHCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustomersAllNonACHCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomersAllNonACHCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustomerByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerByIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustomerByCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerByCodeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLatestAchBatchDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestAchBatchDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustomersCCDatesByStateListByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomersCCDatesByStateListByDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateATMCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateATMCustomerCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateATMTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateATMTransactionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPaymentMethodsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentMethodsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPaymentMethodsV2CompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentMethodsV2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPaymentMethodV1ByUniqueIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentMethodV1ByUniqueIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPaymentMethodByUniqueIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentMethodByUniqueIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CentinelLookupCompletedEventHandler(ByVal sender As Object, ByVal e As CentinelLookupCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SetMethodAsSubscriptionCompletedEventHandler(ByVal sender As Object, ByVal e As SetMethodAsSubscriptionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSubscriptionMethodCompletedEventHandler(ByVal sender As Object, ByVal e As GetSubscriptionMethodCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AcculynkCheckBinCompletedEventHandler(ByVal sender As Object, ByVal e As AcculynkCheckBinCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemovePaymentMethodCompletedEventHandler(ByVal sender As Object, ByVal e As RemovePaymentMethodCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetWeeklyDepositTotalForPaymentMethodCompletedEventHandler(ByVal sender As Object, ByVal e As GetWeeklyDepositTotalForPaymentMethodCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetWeeklyDepositTotalForPaymentMethod2CompletedEventHandler(ByVal sender As Object, ByVal e As GetWeeklyDepositTotalForPaymentMethod2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AcculynkInitiatePINCompletedEventHandler(ByVal sender As Object, ByVal e As AcculynkInitiatePINCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AcculynkAuthorizePINCompletedEventHandler(ByVal sender As Object, ByVal e As AcculynkAuthorizePINCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SetOverrideDateCompletedEventHandler(ByVal sender As Object, ByVal e As SetOverrideDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ClearOVerrideDateCompletedEventHandler(ByVal sender As Object, ByVal e As ClearOVerrideDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPreviousAchBatchForCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As GetPreviousAchBatchForCustomerCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AcculynkTransactionStatusCompletedEventHandler(ByVal sender As Object, ByVal e As AcculynkTransactionStatusCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AcculynkTransactionStatus2CompletedEventHandler(ByVal sender As Object, ByVal e As AcculynkTransactionStatus2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetBinSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetBinSummaryCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustomerCodeForBankAccountCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerCodeForBankAccountCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustomerCodesForBankAccountsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerCodesForBankAccountsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CheckTransactionLimitCompletedEventHandler(ByVal sender As Object, ByVal e As CheckTransactionLimitCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsByPaymentTicketCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsByPaymentTicketCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SettleCompletedEventHandler(ByVal sender As Object, ByVal e As SettleCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SettleMultipleCompletedEventHandler(ByVal sender As Object, ByVal e As SettleMultipleCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTransactionsOutstandingHoldsCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsOutstandingHoldsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPaymentMethodsByIDListCompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentMethodsByIDListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TransactionsSyncedCompletedEventHandler(ByVal sender As Object, ByVal e As TransactionsSyncedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CheckEditBankSettingsPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As CheckEditBankSettingsPasswordCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BlockCreditCardsForUserCompletedEventHandler(ByVal sender As Object, ByVal e As BlockCreditCardsForUserCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BLockCreditCardsForTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As BLockCreditCardsForTransactionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UnBlockCreditCardsForUserCompletedEventHandler(ByVal sender As Object, ByVal e As UnBlockCreditCardsForUserCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UnBLockCreditCardsForTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As UnBLockCreditCardsForTransactionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCardsForUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetCardsForUserCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCardForTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As GetCardForTransactionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveAllMethodsAsSubscriptionCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveAllMethodsAsSubscriptionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub VerifyTransactionByPaymentTicketCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyTransactionByPaymentTicketCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub VerifyTransactionByTransactionGUIDCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyTransactionByTransactionGUIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUnClearedDebitCardErrorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnClearedDebitCardErrorsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllDebitCardErrorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllDebitCardErrorsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDebitCardErrorsByTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetDebitCardErrorsByTypeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SaveDebitCardErrorsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDebitCardErrorsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub HasResidentHitDebitCardReleaseLimitCompletedEventHandler(ByVal sender As Object, ByVal e As HasResidentHitDebitCardReleaseLimitCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetBatchTotalCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchTotalCompletedEventArgs)

End Namespace
