' Declares the contract of the tokenized debit card service. Each operation takes a token string,
' an integer code and a request object, and returns a typed response. Each operation also has a
' task-based twin bound to the same SOAP action. Five operations share one load request type and
' one activate-and-load response type: activation, plain loading, PIN setting and both card
' registrations. A change to either shared type therefore affects all five at once.
Option Strict Off
Option Explicit On

' Service contract and message contracts of this service reference, in the form the
' proxy generator gives them, with the parts its client sends and reads.

Namespace TokenizedDebitCardsService
    
    ''' <summary>
    ''' ConfigurationName is the value that the contract attribute of a client endpoint in
    ''' configuration must match for this interface to be found.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://tempuri.org/", ConfigurationName:="TokenizedDebitCardsService.ITokenizedDebitCards")>  _
    Public Interface ITokenizedDebitCards
        
        ''' <summary>
        ''' Parameter names become the XML element names in the wrapped request. The first four
        ''' operations spell token and emailCode in lower case and the later ones capitalize them,
        ''' so each spelling must match what the service expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ActivateAndLoad", ReplyAction:="*")>  _
        Function ActivateAndLoad(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
        
        ''' <summary>
        ''' Task-based form of the same operation. Awaiting it yields the same reply type as the
        ''' synchronous call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ActivateAndLoad", ReplyAction:="*")>  _
        Function ActivateAndLoadAsync(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsActivateAndLoadResponse)
        
        ''' <summary>
        ''' This uses its own request and response types, so changes to the shared load types do not
        ''' affect it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AccountInquiry", ReplyAction:="*")>  _
        Function AccountInquiry(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsAccountInquiryRequest) As ITokenizedDebitCardsAccountInquiryResponse
        
        ''' <summary>
        ''' Same action as AccountInquiry, so the service cannot tell the two calling styles apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AccountInquiry", ReplyAction:="*")>  _
        Function AccountInquiryAsync(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsAccountInquiryRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsAccountInquiryResponse)
        
        ''' <summary>
        ''' Reversing a load has its own request type instead of reusing the load request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UnloadForVoid", ReplyAction:="*")>  _
        Function UnloadForVoid(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsVoidRequest) As ITokenizedDebitCardsVoidResponse
        
        ''' <summary>
        ''' Task-based twin of UnloadForVoid, sharing its action and message shapes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UnloadForVoid", ReplyAction:="*")>  _
        Function UnloadForVoidAsync(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsVoidRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsVoidResponse)
        
        ''' <summary>
        ''' Like the other operations, this still requires the token and code alongside its own
        ''' request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetBatches", ReplyAction:="*")>  _
        Function GetBatches(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsGetBatchesRequest) As ITokenizedDebitCardsGetBatchesResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetBatches", ReplyAction:="*")>  _
        Function GetBatchesAsync(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsGetBatchesRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsGetBatchesResponse)
        
        ''' <summary>
        ''' This reuses the activate-and-load response, so a plain load reports success, amount and
        ''' error through the same members as an activation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Load", ReplyAction:="*")>  _
        Function Load(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
        
        ''' <summary>
        ''' Task-based twin of Load, sharing its action and types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Load", ReplyAction:="*")>  _
        Function LoadAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsActivateAndLoadResponse)
        
        ''' <summary>
        ''' Returns a response type of its own, unlike the load-style operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetTransactionHistory", ReplyAction:="*")>  _
        Function GetTransactionHistory(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsGetTransactionHistoryRequest) As ITokenizedDebitCardsGetTransactionHistoryResponse
        
        ''' <summary>
        ''' Task-based twin of GetTransactionHistory.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetTransactionHistory", ReplyAction:="*")>  _
        Function GetTransactionHistoryAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsGetTransactionHistoryRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsGetTransactionHistoryResponse)
        
        ''' <summary>
        ''' One of the capitalized-parameter operations, with its own request and response pair.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WorkReleaseGraduate", ReplyAction:="*")>  _
        Function WorkReleaseGraduate(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsWorkReleaseGraduateRequest) As ITokenizedDebitCardsWorkReleaseGraduateResponse
        
        ''' <summary>
        ''' Task-based twin of WorkReleaseGraduate.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WorkReleaseGraduate", ReplyAction:="*")>  _
        Function WorkReleaseGraduateAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsWorkReleaseGraduateRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsWorkReleaseGraduateResponse)
        
        ''' <summary>
        ''' Registration sends the full load request shape, Amount included, and reads the
        ''' activate-and-load response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RegisterPerDiemCard", ReplyAction:="*")>  _
        Function RegisterPerDiemCard(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
        
        ''' <summary>
        ''' Task-based twin of RegisterPerDiemCard.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RegisterPerDiemCard", ReplyAction:="*")>  _
        Function RegisterPerDiemCardAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsActivateAndLoadResponse)
        
        ''' <summary>
        ''' This has the same message shapes as RegisterPerDiemCard and differs from it only in the
        ''' SOAP action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RegisterDirectDepositCard", ReplyAction:="*")>  _
        Function RegisterDirectDepositCard(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
        
        ''' <summary>
        ''' Task-based twin of RegisterDirectDepositCard.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RegisterDirectDepositCard", ReplyAction:="*")>  _
        Function RegisterDirectDepositCardAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsActivateAndLoadResponse)
        
        ''' <summary>
        ''' Also built on the shared load request and response types. The request class declares no
        ''' PIN member.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SetPINAndLoad", ReplyAction:="*")>  _
        Function SetPINAndLoad(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
        
        ''' <summary>
        ''' Task-based twin of SetPINAndLoad, sharing its action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SetPINAndLoad", ReplyAction:="*")>  _
        Function SetPINAndLoadAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of ITokenizedDebitCardsActivateAndLoadResponse)
        
    End Interface
End Namespace
