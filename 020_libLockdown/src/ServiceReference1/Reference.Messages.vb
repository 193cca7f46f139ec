' Option Strict Off permits implicit narrowing conversions and late binding in this file.
' ODISWebServicesSoap declares the SOAP operations a client built on it can call: a credential
' submission, user name and password lookups, and queries that return System.Data.DataTable
' results for current inmates, the roster, radio log entries, call type codes, officer
' information, assignments and requests, and active citations, plus a PDF fetch. Every operation
' is declared twice: a blocking form and a Task-returning form with the Async suffix. Both forms
' carry one Action, so WCF maps them to the same message exchange. None is marked one-way, so each
' call waits for a reply.
Option Strict Off
Option Explicit On

' Service contract and message contracts of this service reference, in the form the
' proxy generator gives them, with the parts its client sends and reads.

Namespace ServiceReference1
    
    ''' <summary>
    ''' ConfigurationName is the contract name that the client endpoint configuration must give. The
    ''' Namespace forms the default names of the request and reply elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://records.agency.example/", ConfigurationName:="ServiceReference1.ODISWebServicesSoap")>  _
    Public Interface ODISWebServicesSoap
        
        ''' <summary>
        ''' ReplyAction "*" accepts a reply with any action. The Sub still waits for that reply,
        ''' because it is not marked one-way.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/ODISCredentials", ReplyAction:="*")>  _
        Sub ODISCredentials(ByVal credentialUsername As String, ByVal credentialPassword As String, ByVal ModuleName As String)
        
        ''' <summary>
        ''' Uses the same Action as ODISCredentials, so it is the same operation. The Task completes
        ''' when the reply arrives, or faults if the call fails.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/ODISCredentials", ReplyAction:="*")>  _
        Function ODISCredentialsAsync(ByVal credentialUsername As String, ByVal credentialPassword As String, ByVal ModuleName As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Takes no arguments; the reply body holds the single string result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetUsername", ReplyAction:="*")>  _
        Function GetUsername() As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetUsername", ReplyAction:="*")>  _
        Function GetUsernameAsync() As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Takes no arguments, like GetUsername, and returns the string the service replies with.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetPassword", ReplyAction:="*")>  _
        Function GetPassword() As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetPassword", ReplyAction:="*")>  _
        Function GetPasswordAsync() As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' A DataTable travels with its own schema, so its columns are whatever the service sends
        ''' and are not fixed by this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetCurrentInmate", ReplyAction:="*")>  _
        Function GetCurrentInmate() As System.Data.DataTable
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetCurrentInmate", ReplyAction:="*")>  _
        Function GetCurrentInmateAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Like GetCurrentInmate, it takes no arguments and returns a table whose columns the
        ''' service defines.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetInmateRoster", ReplyAction:="*")>  _
        Function GetInmateRoster() As System.Data.DataTable
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetInmateRoster", ReplyAction:="*")>  _
        Function GetInmateRosterAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLog", ReplyAction:="*")>  _
        Function GetRadioLog() As System.Data.DataTable
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLog", ReplyAction:="*")>  _
        Function GetRadioLogAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLogCallTypeCodes", ReplyAction:="*")>  _
        Function GetRadioLogCallTypeCodes() As System.Data.DataTable
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLogCallTypeCodes", ReplyAction:="*")>  _
        Function GetRadioLogCallTypeCodesAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Parameter names become the element names in the request body, so renaming OfficerID
        ''' would send an element the service does not expect.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLogOfficerInfo", ReplyAction:="*")>  _
        Function GetRadioLogOfficerInfo(ByVal OfficerID As Integer) As System.Data.DataTable
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLogOfficerInfo", ReplyAction:="*")>  _
        Function GetRadioLogOfficerInfoAsync(ByVal OfficerID As Integer) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' The RadioLogID name is likewise part of the request message, here and in
        ''' GetRadioLogOfficerRequest.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLogOfficerAssign", ReplyAction:="*")>  _
        Function GetRadioLogOfficerAssign(ByVal RadioLogID As Integer) As System.Data.DataTable
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLogOfficerAssign", ReplyAction:="*")>  _
        Function GetRadioLogOfficerAssignAsync(ByVal RadioLogID As Integer) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLogOfficerRequest", ReplyAction:="*")>  _
        Function GetRadioLogOfficerRequest(ByVal RadioLogID As Integer) As System.Data.DataTable
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetRadioLogOfficerRequest", ReplyAction:="*")>  _
        Function GetRadioLogOfficerRequestAsync(ByVal RadioLogID As Integer) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetCitationActiveList", ReplyAction:="*")>  _
        Function GetCitationActiveList() As System.Data.DataTable
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetCitationActiveList", ReplyAction:="*")>  _
        Function GetCitationActiveListAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Unlike the other operations, this one takes and returns whole message objects rather
        ''' than separate parameters, so the request and reply layout comes from those two classes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetPDFFile", ReplyAction:="*")>  _
        Function GetPDFFile(ByVal request As GetPDFFileRequest) As GetPDFFileResponse
        
        ''' <summary>
        ''' This is the Task form of GetPDFFile, with the same Action and the same request and
        ''' response classes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://records.agency.example/GetPDFFile", ReplyAction:="*")>  _
        Function GetPDFFileAsync(ByVal request As GetPDFFileRequest) As System.Threading.Tasks.Task(Of GetPDFFileResponse)
        
    End Interface
End Namespace
