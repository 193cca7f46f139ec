' Requests and responses the file transfer service exchanges as XML. Each request type inherits
' the warehouse and site credentials from FileTransferRequestBase and adds only the fields its
' call needs, such as a folder, a file name or file content. Each response type inherits an
' acknowledgement and a message from FileTransferResponseBase and adds its own result, such as a
' file list or an upgrade date. The XmlInclude lists on the two base classes let the serializer
' write and read a derived type where the base type is declared. Every property only stores and
' returns its backing field, with no checks or conversions.
Option Strict Off
Option Explicit On

' Data types of the FileTransferMgmtWS web reference (the LOFTS file transfer service) that its
' client methods send and return, in the form the proxy generator gives them, with the members
' WebServices uses.

Namespace FileTransferWSProxy
    
    ''' <summary>
    ''' Picks which of the service's folders a list, download, delete or upload request works on. It
    ''' is serialized by member name, so the spelling of each member must match the service's
    ''' schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum DestFolderType
        
        ''' <summary>
        ''' FromSite is value 0, so a request whose DestFolder is never set still sends FromSite
        ''' rather than leaving the element out.
        ''' </summary>
        FromSite
        
        ''' <summary>
        ''' ToSite is value 1.
        ''' </summary>
        ToSite
        
        ''' <summary>
        ''' Upgrade is value 2.
        ''' </summary>
        Upgrade
    End Enum
    
    ''' <summary>
    ''' Outcome flag carried by every response through FileTransferResponseBase.Acknowledge.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum AcknowledgeType
        
        ''' <summary>
        ''' Success is value 0, so a response object built locally without setting Acknowledge reads
        ''' as Success.
        ''' </summary>
        Success
        
        ''' <summary>
        ''' Failure is value 1. Message is the field that can carry the service's accompanying text.
        ''' </summary>
        Failure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UpdateCustomerSiteRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerFileListRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DownLoadFilesRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DeleteCustomerFileRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LastUpgradeDateRequest)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FileTransferRequestBase
        
        ''' <summary>
        ''' Kept on the base class so that every derived request sends these four values along with
        ''' its own fields.
        ''' </summary>
        Private warehouseCodeField As String
        
        ''' <summary>
        ''' The serializer writes each public property as an element named after it, so renaming a
        ''' property changes the XML the service receives.
        ''' </summary>
        Public Property WarehouseCode() As String
            Get
                Return Me.warehouseCodeField
            End Get
            Set
                Me.warehouseCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as a plain element of the request XML, like the other three fields.
        ''' </summary>
        Private warehousePasswordField As String
        
        Public Property WarehousePassword() As String
            Get
                Return Me.warehousePasswordField
            End Get
            Set
                Me.warehousePasswordField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Site code that identifies the sending site to the service, alongside the warehouse code.
        ''' </summary>
        Private siteCodeField As String
        
        Public Property SiteCode() As String
            Get
                Return Me.siteCodeField
            End Get
            Set
                Me.siteCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Site password, sent together with the site code in the same request.
        ''' </summary>
        Private sitePasswordField As String
        
        Public Property SitePassword() As String
            Get
                Return Me.sitePasswordField
            End Get
            Set
                Me.sitePasswordField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateCustomerSiteRequest
        Inherits FileTransferRequestBase
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CustomerFileListRequest
        Inherits FileTransferRequestBase
        
        ''' <summary>
        ''' A list request names only the folder. Its answer is the CustomerFileList array of
        ''' CustomerFileListResponse.
        ''' </summary>
        Private destFolderField As DestFolderType
        
        Public Property DestFolder() As DestFolderType
            Get
                Return Me.destFolderField
            End Get
            Set
                Me.destFolderField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DownLoadFilesRequest
        Inherits FileTransferRequestBase
        
        ''' <summary>
        ''' Together with FileName, this identifies the file to fetch.
        ''' </summary>
        Private destFolderField As DestFolderType
        
        Public Property DestFolder() As DestFolderType
            Get
                Return Me.destFolderField
            End Get
            Set
                Me.destFolderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Spelled FileName with a capital N here, while DeleteCustomerFileRequest and
        ''' UploadFileRequest use Filename. The element names differ accordingly, and each must keep
        ''' the spelling the service expects.
        ''' </summary>
        Private fileNameField As String
        
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DeleteCustomerFileRequest
        Inherits FileTransferRequestBase
        
        ''' <summary>
        ''' Folder that holds the file to delete; it uses the same values as the list and download
        ''' requests.
        ''' </summary>
        Private destFolderField As DestFolderType
        
        Public Property DestFolder() As DestFolderType
            Get
                Return Me.destFolderField
            End Get
            Set
                Me.destFolderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Filename, with a lower-case n, becomes the element name in the delete request's XML.
        ''' </summary>
        Private filenameField As String
        
        Public Property Filename() As String
            Get
                Return Me.filenameField
            End Get
            Set
                Me.filenameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class LastUpgradeDateRequest
        Inherits FileTransferRequestBase
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UpdateCustomerSiteResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerFileListResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DeleteCustomerFileResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LastUpgradeDateResponse)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FileTransferResponseBase
        
        ''' <summary>
        ''' Set by the service on each response type through inheritance. Callers compare it with
        ''' AcknowledgeType.Success to decide whether the call worked.
        ''' </summary>
        Private acknowledgeField As AcknowledgeType
        
        Public Property Acknowledge() As AcknowledgeType
            Get
                Return Me.acknowledgeField
            End Get
            Set
                Me.acknowledgeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text the service returns with the acknowledgement; it is Nothing when the XML has
        ''' no such element.
        ''' </summary>
        Private messageField As String
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CustFileTransferObject
        
        ''' <summary>
        ''' One entry of a file list, holding only the file's name.
        ''' </summary>
        Private fileNameField As String
        
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateCustomerSiteResponse
        Inherits FileTransferResponseBase
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CustomerFileListResponse
        Inherits FileTransferResponseBase
        
        ''' <summary>
        ''' When the XML has no list element, the serializer leaves this as Nothing rather than an
        ''' empty array, so a caller checks for Nothing before looping over it.
        ''' </summary>
        Private customerFileListField As CustFileTransferObject()
        
        Public Property CustomerFileList() As CustFileTransferObject()
            Get
                Return Me.customerFileListField
            End Get
            Set
                Me.customerFileListField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DeleteCustomerFileResponse
        Inherits FileTransferResponseBase
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class LastUpgradeDateResponse
        Inherits FileTransferResponseBase
        
        ''' <summary>
        ''' If the response has no date element, this keeps Date.MinValue, which a caller cannot
        ''' tell apart from a real value without checking for it.
        ''' </summary>
        Private lastUpgradeDateTimeField As Date
        
        Public Property LastUpgradeDateTime() As Date
            Get
                Return Me.lastUpgradeDateTimeField
            End Get
            Set
                Me.lastUpgradeDateTimeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UploadFileRequest
        Inherits FileTransferRequestBase
        
        ''' <summary>
        ''' The bytes of the file being sent. The whole file is held in memory and placed in the
        ''' request XML.
        ''' </summary>
        Private contentField() As Byte
        
        ''' <summary>
        ''' base64Binary makes the serializer send the bytes as Base64 text. For example, 3 bytes
        ''' become 4 characters, so a 300 KB file adds about 400 KB of text to the request.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Content() As Byte()
            Get
                Return Me.contentField
            End Get
            Set
                Me.contentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Folder the uploaded file goes to, using the same values as the other requests.
        ''' </summary>
        Private destFolderField As DestFolderType
        
        Public Property DestFolder() As DestFolderType
            Get
                Return Me.destFolderField
            End Get
            Set
                Me.destFolderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Name to store the uploaded file under, spelled Filename as in the delete request.
        ''' </summary>
        Private filenameField As String
        
        Public Property Filename() As String
            Get
                Return Me.filenameField
            End Get
            Set
                Me.filenameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UploadFileResponse
        Inherits FileTransferResponseBase
    End Class
End Namespace
