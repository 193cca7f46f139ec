' Defines a service contract over request and response types from the imported
' BratevioBiDirectional namespace, offering five operations, each in three forms. Each operation
' has a blocking call plus a Begin/End pair in the IAsyncResult pattern. Begin starts the call and
' returns an IAsyncResult, which also reaches the callback. The matching End must later be called
' with that same object to obtain the response.
Imports libLockdown.BratevioBiDirectional

Public Interface IBratevioBiDirectional

    ''' <summary>
    ''' Blocking form, taking the request object and handing back its response directly.
    ''' </summary>
    Function AccountInquiry(ByVal AccountInquiryRequest As AccountInquiryRequest) As AccountInquiryResponse

    ''' <summary>
    ''' Under the IAsyncResult pattern, asyncState comes back as the AsyncState of the returned
    ''' IAsyncResult, so the callback can tell which call finished.
    ''' </summary>
    Function BeginAccountInquiry(ByVal AccountInquiryRequest As AccountInquiryRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    ''' <summary>
    ''' Pass only an IAsyncResult obtained from BeginAccountInquiry; the same pairing holds for
    ''' every Begin/End pair below.
    ''' </summary>
    Function EndAccountInquiry(ByVal asyncResult As System.IAsyncResult) As AccountInquiryResponse


    Function PostTransaction(ByVal PostTransactionRequest As PostTransactionRequest) As PostTransactionResponse

    Function BeginPostTransaction(ByVal PostTransactionRequest As PostTransactionRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndPostTransaction(ByVal asyncResult As System.IAsyncResult) As PostTransactionResponse


    Function MassPostTransaction(ByVal MassPostTransactionRequest As MassPostTransactionRequest) As MassPostTransactionResponse

    Function BeginMassPostTransaction(ByVal MassPostTransactionRequest As MassPostTransactionRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndMassPostTransaction(ByVal asyncResult As System.IAsyncResult) As MassPostTransactionResponse


    Function SynchronizeAccounts(ByVal SynchronizeAccountsRequest As SynchronizeAccountsRequest) As SynchronizeAccountsResponse

    Function BeginSynchronizeAccounts(ByVal SynchronizeAccountsRequest As SynchronizeAccountsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndSynchronizeAccounts(ByVal asyncResult As System.IAsyncResult) As SynchronizeAccountsResponse


    Function SynchronizeAccountUpdates(ByVal SynchronizeAccountUpdatesRequest As SynchronizeAccountUpdatesRequest) As SynchronizeAccountUpdatesResponse

    Function BeginSynchronizeAccountUpdates(ByVal SynchronizeAccountUpdatesRequest As SynchronizeAccountUpdatesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndSynchronizeAccountUpdates(ByVal asyncResult As System.IAsyncResult) As SynchronizeAccountUpdatesResponse


End Interface
