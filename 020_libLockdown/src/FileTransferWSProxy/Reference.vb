' Wraps each web service operation as a blocking method that hands its one request object to the
' inherited Invoke under the operation's name and casts the first result to the reply type. Every
' operation uses document-literal SOAP with wrapped parameters in the tempuri.org namespace, so
' each message body is an element named after the operation. The class keeps no state between
' calls except the inherited Url and connection settings. So Url must be assigned before the first
' operation call.
Option Strict Off
Option Explicit On

' Client of the FileTransferMgmtWS web service (LOFTS file transfer), in the form the proxy generator
' SoapHttpClientProtocol gives it, with the operations WebServices calls. Url is set from the
' settings by the caller.

Namespace FileTransferWSProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FileTransferMgmtWSSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FileTransferMgmtWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' This localhost default stays in use for every call until Url is changed, so an
            ' instance left unconfigured talks only to the local machine.
            Me.Url = "http://localhost/FileTransferMgmtWS.asmx"
        End Sub
        
        ''' <summary>
        ''' The action URI is sent as the SOAPAction header and must match the service's operation
        ''' exactly. Wrapped style puts the request inside an UpdateCustomerSite element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateCustomerSite", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCustomerSite(ByVal request As UpdateCustomerSiteRequest) As UpdateCustomerSiteResponse
            ' Invoke serializes the argument array in order, posts it and blocks until the reply
            ' arrives. A SOAP fault from the server is raised as a SoapException, not returned.
            Dim results() As Object = Me.Invoke("UpdateCustomerSite", New Object() {request})
            ' results(0) holds the deserialized return element. A reply without one yields
            ' Nothing, which CType passes through.
            Return CType(results(0),UpdateCustomerSiteResponse)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReceiveCustomerFileList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReceiveCustomerFileList(ByVal request As CustomerFileListRequest) As CustomerFileListResponse
            ' Same request and reply pattern as UpdateCustomerSite, with only the operation name
            ' and message types changed.
            Dim results() As Object = Me.Invoke("ReceiveCustomerFileList", New Object() {request})
            Return CType(results(0),CustomerFileListResponse)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFile(ByVal request As DownLoadFilesRequest) As Byte()
            Dim results() As Object = Me.Invoke("GetFile", New Object() {request})
            ' The byte array travels as base64 text in the reply and is decoded here, so the whole
            ' file is held in memory at once.
            Return CType(results(0),Byte())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteCustomerFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCustomerFile(ByVal request As DeleteCustomerFileRequest) As DeleteCustomerFileResponse
            ' A failure on the service side surfaces as an exception from Invoke rather than as a
            ' Nothing response.
            Dim results() As Object = Me.Invoke("DeleteCustomerFile", New Object() {request})
            Return CType(results(0),DeleteCustomerFileResponse)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetLastUpgradeDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLastUpgradeDate(ByVal request As LastUpgradeDateRequest) As LastUpgradeDateResponse
            Dim results() As Object = Me.Invoke("GetLastUpgradeDate", New Object() {request})
            ' Like the other operations, the reply object is built entirely by the XML serializer
            ' from the response element.
            Return CType(results(0),LastUpgradeDateResponse)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFile(ByVal request As UploadFileRequest) As UploadFileResponse
            ' The request object is serialized in full into a single message before sending.
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {request})
            Return CType(results(0),UploadFileResponse)
        End Function
    End Class
End Namespace
