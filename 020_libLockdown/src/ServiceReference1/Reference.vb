' Defines the request and reply wrappers for one document-download operation, plus a typed proxy
' over the ODISWebServicesSoap contract. Most proxy methods forward to the channel unchanged and
' return the DataTable or String values the service sends. GetPDFFile is handled differently
' because the contract exchanges message-contract objects. A hidden member satisfies the
' interface, and a public overload builds a GetPDFFileRequest from a file name, calls through the
' interface and unwraps the Byte array from the reply.
Namespace ServiceReference1

    ''' <summary>
    ''' As a message contract with IsWrapped set to True, its members are serialised inside one
    ''' wrapper element named GetPDFFile in the stated namespace. EditorBrowsable Advanced keeps the
    ''' type out of ordinary IntelliSense lists, because callers normally use the string overload of
    ''' GetPDFFile.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetPDFFile", WrapperNamespace:="http://records.agency.example/", IsWrapped:=True)>  _
    Public Class GetPDFFileRequest

        ''' <summary>
        ''' Order 0 fixes this member's position in the message body; being the only member, it is
        ''' the sole element inside the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://records.agency.example/", Order:=0)>  _
        Public FileName As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Sets FileName in one step. GetPDFFile below uses the parameterless constructor and
        ''' assigns the field afterwards, which has the same effect.
        ''' </summary>
        Public Sub New(ByVal FileName As String)
            MyBase.New
            Me.FileName = FileName
        End Sub
    End Class

    ''' <summary>
    ''' Mirrors the request: one wrapped body element named GetPDFFileResponse that carries the file
    ''' content.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetPDFFileResponse", WrapperNamespace:="http://records.agency.example/", IsWrapped:=True)>  _
    Public Class GetPDFFileResponse

        ''' <summary>
        ''' DataType base64Binary makes the XmlSerializer write the Byte array as base64 text, so
        ''' the content grows by about a third on the wire. For example, 3 bytes become 4 characters
        ''' and a 300,000-byte file becomes 400,000 characters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://records.agency.example/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public GetPDFFileResult() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Sets GetPDFFileResult to the given array reference itself; no copy is made in this
        ''' constructor.
        ''' </summary>
        Public Sub New(ByVal GetPDFFileResult() As Byte)
            MyBase.New
            Me.GetPDFFileResult = GetPDFFileResult
        End Sub
    End Class

    ''' <summary>
    ''' Follows the same ClientBase pattern as the transfer proxy. The constructor chosen fixes the
    ''' endpoint, and the channel opens on the first call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ODISWebServicesSoapClient
        Inherits System.ServiceModel.ClientBase(Of ODISWebServicesSoap)
        Implements ODISWebServicesSoap

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Declared as a Sub, so the blocking form returns nothing and only an exception reports
        ''' failure. For the same reason the Async form returns a plain Task with no result.
        ''' </summary>
        Public Sub ODISCredentials(ByVal credentialUsername As String, ByVal credentialPassword As String, ByVal ModuleName As String) Implements ODISWebServicesSoap.ODISCredentials
            MyBase.Channel.ODISCredentials(credentialUsername, credentialPassword, ModuleName)
        End Sub

        Public Function ODISCredentialsAsync(ByVal credentialUsername As String, ByVal credentialPassword As String, ByVal ModuleName As String) As System.Threading.Tasks.Task Implements ODISWebServicesSoap.ODISCredentialsAsync
            Return MyBase.Channel.ODISCredentialsAsync(credentialUsername, credentialPassword, ModuleName)
        End Function

        ''' <summary>
        ''' The proxy stores nothing of its own, so any link between this reply and an earlier
        ''' ODISCredentials call depends on the service and binding, not on this class.
        ''' </summary>
        Public Function GetUsername() As String Implements ODISWebServicesSoap.GetUsername
            Return MyBase.Channel.GetUsername()
        End Function

        Public Function GetUsernameAsync() As System.Threading.Tasks.Task(Of String) Implements ODISWebServicesSoap.GetUsernameAsync
            Return MyBase.Channel.GetUsernameAsync()
        End Function

        Public Function GetPassword() As String Implements ODISWebServicesSoap.GetPassword
            Return MyBase.Channel.GetPassword()
        End Function

        Public Function GetPasswordAsync() As System.Threading.Tasks.Task(Of String) Implements ODISWebServicesSoap.GetPasswordAsync
            Return MyBase.Channel.GetPasswordAsync()
        End Function

        ''' <summary>
        ''' The reply is a System.Data.DataTable whose columns and rows are whatever the service
        ''' serialises; the proxy neither shapes nor checks it.
        ''' </summary>
        Public Function GetCurrentInmate() As System.Data.DataTable Implements ODISWebServicesSoap.GetCurrentInmate
            Return MyBase.Channel.GetCurrentInmate()
        End Function

        Public Function GetCurrentInmateAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements ODISWebServicesSoap.GetCurrentInmateAsync
            Return MyBase.Channel.GetCurrentInmateAsync()
        End Function

        Public Function GetInmateRoster() As System.Data.DataTable Implements ODISWebServicesSoap.GetInmateRoster
            Return MyBase.Channel.GetInmateRoster()
        End Function

        Public Function GetInmateRosterAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements ODISWebServicesSoap.GetInmateRosterAsync
            Return MyBase.Channel.GetInmateRosterAsync()
        End Function

        Public Function GetRadioLog() As System.Data.DataTable Implements ODISWebServicesSoap.GetRadioLog
            Return MyBase.Channel.GetRadioLog()
        End Function

        Public Function GetRadioLogAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements ODISWebServicesSoap.GetRadioLogAsync
            Return MyBase.Channel.GetRadioLogAsync()
        End Function

        Public Function GetRadioLogCallTypeCodes() As System.Data.DataTable Implements ODISWebServicesSoap.GetRadioLogCallTypeCodes
            Return MyBase.Channel.GetRadioLogCallTypeCodes()
        End Function

        Public Function GetRadioLogCallTypeCodesAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements ODISWebServicesSoap.GetRadioLogCallTypeCodesAsync
            Return MyBase.Channel.GetRadioLogCallTypeCodesAsync()
        End Function

        ''' <summary>
        ''' OfficerID is forwarded as given, so zero or negative values reach the service unchanged.
        ''' </summary>
        Public Function GetRadioLogOfficerInfo(ByVal OfficerID As Integer) As System.Data.DataTable Implements ODISWebServicesSoap.GetRadioLogOfficerInfo
            Return MyBase.Channel.GetRadioLogOfficerInfo(OfficerID)
        End Function

        Public Function GetRadioLogOfficerInfoAsync(ByVal OfficerID As Integer) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements ODISWebServicesSoap.GetRadioLogOfficerInfoAsync
            Return MyBase.Channel.GetRadioLogOfficerInfoAsync(OfficerID)
        End Function

        ''' <summary>
        ''' RadioLogID goes through unvalidated, like OfficerID above, and the reply is again a
        ''' DataTable.
        ''' </summary>
        Public Function GetRadioLogOfficerAssign(ByVal RadioLogID As Integer) As System.Data.DataTable Implements ODISWebServicesSoap.GetRadioLogOfficerAssign
            Return MyBase.Channel.GetRadioLogOfficerAssign(RadioLogID)
        End Function

        Public Function GetRadioLogOfficerAssignAsync(ByVal RadioLogID As Integer) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements ODISWebServicesSoap.GetRadioLogOfficerAssignAsync
            Return MyBase.Channel.GetRadioLogOfficerAssignAsync(RadioLogID)
        End Function

        Public Function GetRadioLogOfficerRequest(ByVal RadioLogID As Integer) As System.Data.DataTable Implements ODISWebServicesSoap.GetRadioLogOfficerRequest
            Return MyBase.Channel.GetRadioLogOfficerRequest(RadioLogID)
        End Function

        Public Function GetRadioLogOfficerRequestAsync(ByVal RadioLogID As Integer) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements ODISWebServicesSoap.GetRadioLogOfficerRequestAsync
            Return MyBase.Channel.GetRadioLogOfficerRequestAsync(RadioLogID)
        End Function

        Public Function GetCitationActiveList() As System.Data.DataTable Implements ODISWebServicesSoap.GetCitationActiveList
            Return MyBase.Channel.GetCitationActiveList()
        End Function

        Public Function GetCitationActiveListAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements ODISWebServicesSoap.GetCitationActiveListAsync
            Return MyBase.Channel.GetCitationActiveListAsync()
        End Function

        ''' <summary>
        ''' Implements ODISWebServicesSoap.GetPDFFile under a prefixed name, which frees the public
        ''' name GetPDFFile for the string overload. It exchanges whole message-contract objects.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ServiceReference1_ODISWebServicesSoap_GetPDFFile(ByVal request As GetPDFFileRequest) As GetPDFFileResponse Implements ODISWebServicesSoap.GetPDFFile
            Return MyBase.Channel.GetPDFFile(request)
        End Function

        ''' <summary>
        ''' For a FileName of report.pdf, this builds a request carrying that string, sends it
        ''' through the prefixed member above, and returns only the Byte array taken from the reply
        ''' wrapper.
        ''' </summary>
        Public Function GetPDFFile(ByVal FileName As String) As Byte()
            Dim inValue As GetPDFFileRequest = New GetPDFFileRequest()
            inValue.FileName = FileName
            ' The cast is needed because the implementing member has a different name. The
            ' contract name GetPDFFile taking a GetPDFFileRequest is reachable only through the
            ' interface type.
            Dim retVal As GetPDFFileResponse = CType(Me, ODISWebServicesSoap).GetPDFFile(inValue)
            Return retVal.GetPDFFileResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ServiceReference1_ODISWebServicesSoap_GetPDFFileAsync(ByVal request As GetPDFFileRequest) As System.Threading.Tasks.Task(Of GetPDFFileResponse) Implements ODISWebServicesSoap.GetPDFFileAsync
            Return MyBase.Channel.GetPDFFileAsync(request)
        End Function

        ''' <summary>
        ''' Unlike the blocking overload, this returns a Task of the whole GetPDFFileResponse, so
        ''' after awaiting it the caller must read GetPDFFileResult itself.
        ''' </summary>
        Public Function GetPDFFileAsync(ByVal FileName As String) As System.Threading.Tasks.Task(Of GetPDFFileResponse)
            Dim inValue As GetPDFFileRequest = New GetPDFFileRequest()
            inValue.FileName = FileName
            Return CType(Me, ODISWebServicesSoap).GetPDFFileAsync(inValue)
        End Function
    End Class
End Namespace
