' Declares the enums and the request and response classes passed to the file transfer service
' through WCF data-contract serialization, each under the same contract namespace so the
' serializer matches it to the service's schema. The request classes derive from
' FileTransferRequestBase and the responses from FileTransferResponseBase, and these declarations
' add no members, so what they carry comes from those bases. LockdownTransferMock returns new,
' empty instances of the three response types.
Option Strict Off
Option Explicit On

' Data contracts of the LockdownTransfer service reference that its client sends and returns,
' in the form the proxy generator gives them, with the members the program uses.

Namespace LockdownTransfer
    
    ''' <summary>
    ''' The contract name, not the VB type name, is what goes on the wire. Each EnumMember has no
    ''' Value, so the member names themselves are written, and renaming a member changes what the
    ''' service receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DestFolderType", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer")>  _
    Public Enum DestFolderType
        
        ''' <summary>
        ''' Value 0, so a DestFolderType field that is never set serializes as FromSite.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FromSite
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ToSite
        
        ''' <summary>
        ''' Value 2, after ToSite at 1; the numbers stay on this side, since only the names are
        ''' serialized.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Upgrade
    End Enum
    
    ''' <summary>
    ''' Success is 0 and Failure is 1, so a default AcknowledgeType reads as Success even when
    ''' nothing set it. This field alone cannot tell an unset value apart from a real success.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcknowledgeType", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer")>  _
    Public Enum AcknowledgeType
        
        ''' <summary>
        ''' Serialized as the text Success, whatever its numeric value.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Success
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Failure
    End Enum
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UpdateCustomerSiteRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Partial Public Class UpdateCustomerSiteRequest
        Inherits FileTransferRequestBase
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="LastUpgradeDateRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Partial Public Class LastUpgradeDateRequest
        Inherits FileTransferRequestBase
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UpdateCustomerSiteResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Partial Public Class UpdateCustomerSiteResponse
        Inherits FileTransferResponseBase
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DeleteCustomerFileResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Partial Public Class DeleteCustomerFileResponse
        Inherits FileTransferResponseBase
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UploadFileResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Partial Public Class UploadFileResponse
        Inherits FileTransferResponseBase
    End Class
End Namespace
