' Declares the XML shapes exchanged with the TelteDor service. The request carries login, site
' code and endpoint strings. The response base reports validity together with lists of error codes
' and messages. XmlSerializer reads and writes these types through their public properties. Each
' property only stores or returns its backing field, with no checks or conversions, so validation
' falls to the callers and the service.
Option Strict Off
Option Explicit On

' Data types of the TelteDorProxy web reference that its client sends and returns, in the form
' the proxy generator gives them, with the members the program uses.

Namespace TelteDorProxy
    
    ''' <summary>
    ''' XmlSerializer writes and reads enum values by member name, so renaming a member breaks
    ''' matching with the service's XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum WSErrorCode
        
        ''' <summary>
        ''' This is the only code declared here. A reply carrying any other code text makes
        ''' XmlSerializer throw while reading the response.
        ''' </summary>
        InValidToken
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WSResponse
        
        ''' <summary>
        ''' Defaults to False, so a reply that lacks this element reads as invalid.
        ''' </summary>
        Private isValidField As Boolean
        
        Public Property IsValid() As Boolean
            Get
                Return Me.isValidField
            End Get
            Set
                Me.isValidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stays Nothing when the reply has no codes, so callers must check for Nothing before
        ''' iterating.
        ''' </summary>
        Private errorCodesField As WSErrorCode()
        
        Public Property ErrorCodes() As WSErrorCode()
            Get
                Return Me.errorCodesField
            End Get
            Set
                Me.errorCodesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here ties its length or order to ErrorCodes, so each list must be read on its
        ''' own.
        ''' </summary>
        Private messagesField As String()
        
        Public Property Messages() As String()
            Get
                Return Me.messagesField
            End Get
            Set
                Me.messagesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class TelteDorRequest
        
        ''' <summary>
        ''' The username and password below travel as plain strings inside the SOAP body. Nothing in
        ''' this class alters them.
        ''' </summary>
        Private usernameField As String
        
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
        
        Private passwordField As String
        
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other request fields, this is serialized as an element in the request namespace
        ''' and left out when it is Nothing.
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
        
        Private endpointField As String
        
        ''' <summary>
        ''' This is carried inside the request body. It is separate from the client's Url, which
        ''' alone decides where the call is sent.
        ''' </summary>
        Public Property Endpoint() As String
            Get
                Return Me.endpointField
            End Get
            Set
                Me.endpointField = value
            End Set
        End Property
    End Class
End Namespace
