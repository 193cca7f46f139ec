' Defines the SOAP shape of each operation the client calls. Every request and response is a
' message contract whose single Body member is a data contract holding the actual fields. The
' interface at the end pairs each request type with its response type under a SOAP action. A
' caller fills a ...RequestBody, wraps it in the matching ...Request and passes it to the
' interface method; the reply comes back as a ...Response whose Body holds one result object.
' Every request body here opens with the same five members in the same order, and the three
' WithOptions bodies add requestOptions after inmates.
Option Strict Off
Option Explicit On

' Service contract and message contracts of this service reference, in the form the
' proxy generator gives them, with the parts its client sends and reads.

Namespace TALSALIADebitTimeProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class BookInmatesRequest
        
        ''' <summary>
        ''' IsWrapped is false, so no element is added for the message contract itself. Body is
        ''' written directly as the SOAP body's only child, named BookInmates in the given
        ''' namespace, which is how the operation name reaches the service. Changing Name or
        ''' Namespace changes the XML the service has to match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="BookInmates", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As BookInmatesRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing, so a request built this way carries no BookInmates content until
        ''' Body is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference as is, with no check. Passing Nothing gives the same
        ''' result as the parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal Body As BookInmatesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BookInmatesRequestBody
        
        ''' <summary>
        ''' Order fixes each element's position regardless of declaration or alphabetical order:
        ''' encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.
        ''' EmitDefaultValue false means a Nothing string is left out entirely rather than sent as a
        ''' nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        ''' <summary>
        ''' Unlike the string members, this Integer keeps EmitDefaultValue at its default, so it is
        ''' always sent. An unset value goes out as 0, and on reading a missing element also leaves
        ''' 0, so 0 cannot be told apart from absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        ''' <summary>
        ''' A plain string carried inside the message body, separate from the address the client
        ''' channel connects to. Like the other strings, it is omitted when Nothing but sent as an
        ''' empty element when it is an empty string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        ''' <summary>
        ''' A Nothing array is omitted, while an empty array is written as an empty element, so the
        ''' two reach the service differently. Each entry is written under the data contract name of
        ''' TALSALIAResident.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public inmates As TALSALIAResident()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the members' Order, so a positional call lines up with the XML order.
        ''' Each argument is assigned unchecked. Because inmates is an array, only its reference is
        ''' stored, and changes the caller makes to that array before sending show up in the
        ''' message.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As TALSALIAResident())
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.inmates = inmates
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class BookInmatesWithOptionsRequest
        
        ''' <summary>
        ''' Same shape as BookInmatesRequest, but the body element is named BookInmatesWithOptions.
        ''' That name, together with its own SOAP action, tells the service this is the variant that
        ''' also reads requestOptions.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="BookInmatesWithOptions", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As BookInmatesWithOptionsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As BookInmatesWithOptionsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BookInmatesWithOptionsRequestBody
        
        ''' <summary>
        ''' The first six members match BookInmatesRequestBody in name, Order and EmitDefaultValue.
        ''' The two bodies differ only by requestOptions and by the element name that wraps them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public inmates As TALSALIAResident()
        
        ''' <summary>
        ''' Order 6 places this after inmates. EmitDefaultValue stays at its default, so a Nothing
        ''' value is still written, as a nil element, rather than left out the way the strings and
        ''' the array are.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public requestOptions As RequestOptions
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same assignments as the BookInmates body constructor, with requestOptions appended last
        ''' to match its Order. Passing Nothing for it still produces a nil element on the wire.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As TALSALIAResident(), ByVal requestOptions As RequestOptions)
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.inmates = inmates
            Me.requestOptions = requestOptions
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ReleaseInmatesRequest
        
        ''' <summary>
        ''' The body element is named ReleaseInmates. Apart from that name and its action, this
        ''' request carries exactly the fields of BookInmatesRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ReleaseInmates", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As ReleaseInmatesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As ReleaseInmatesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ReleaseInmatesRequestBody
        
        ''' <summary>
        ''' Fields and wire order repeat the BookInmates body: encryptedAnswer at Order 0 through
        ''' inmates at 5, strings and the array omitted when Nothing, and emailCode always present.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        ''' <summary>
        ''' An empty array and a Nothing array give different XML here too: an empty element in the
        ''' first case, no element in the second.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public inmates As TALSALIAResident()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Plain field-by-field assignment in Order sequence. No member is validated, so an empty
        ''' siteId or a Nothing inmates array goes to the service unchanged, the Nothing array by
        ''' being left out of the XML.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As TALSALIAResident())
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.inmates = inmates
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateInmatesWithOptionsRequest
        
        ''' <summary>
        ''' The body element is named UpdateInmatesWithOptions, and the body holds the seven-member
        ''' layout shared by the options variants.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateInmatesWithOptions", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As UpdateInmatesWithOptionsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateInmatesWithOptionsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateInmatesWithOptionsRequestBody
        
        ''' <summary>
        ''' Same seven members, Orders and emit rules as BookInmatesWithOptionsRequestBody, so the
        ''' same values placed in either body produce identically ordered XML under a different
        ''' wrapper name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public inmates As TALSALIAResident()
        
        ''' <summary>
        ''' Written even when Nothing, as in the other options bodies. The reply for this operation
        ''' is the same TALSALIAUpdateInmatesResponse type that UpdateInmates returns, so a caller
        ''' reads results from both calls the same way.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public requestOptions As RequestOptions
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven arguments in wire order, with requestOptions last. Omitting the options means
        ''' passing Nothing, which still sends a nil requestOptions element rather than none.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As TALSALIAResident(), ByVal requestOptions As RequestOptions)
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.inmates = inmates
            Me.requestOptions = requestOptions
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RosterSyncWithOptionsRequest
        
        ''' <summary>
        ''' The body element is named RosterSyncWithOptions. Its reply uses the same
        ''' TALSALIARosterSyncResponse type as RosterSync, so only the request side differs between
        ''' the two calls.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RosterSyncWithOptions", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As RosterSyncWithOptionsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As RosterSyncWithOptionsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RosterSyncWithOptionsRequestBody
        
        ''' <summary>
        ''' The leading five members, Orders 0 to 4, are the same in every request body in this
        ''' file. Code that fills them for one operation fills them the same way for this one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public inmates As TALSALIAResident()
        
        ''' <summary>
        ''' The one member that separates this body from RosterSyncRequestBody. It is sent as nil
        ''' when Nothing, so the service always finds a requestOptions element in this message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public requestOptions As RequestOptions
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns all seven fields unchecked in Order sequence. Swapping two String arguments, for
        ''' example siteId and Endpoint, compiles silently because they share a type, and sends each
        ''' value under the wrong element.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As TALSALIAResident(), ByVal requestOptions As RequestOptions)
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.inmates = inmates
            Me.requestOptions = requestOptions
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateInmatesRequest
        
        ''' <summary>
        ''' Wraps UpdateInmatesRequestBody as the body element UpdateInmates, with no options
        ''' member. UpdateInmatesWithOptionsRequest above is the variant that adds one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateInmates", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As UpdateInmatesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateInmatesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateInmatesRequestBody
        
        ''' <summary>
        ''' encryptedAnswer at Order 0 is omitted when Nothing. Because it has the lowest Order,
        ''' when it is present it is always the first child of the UpdateInmates element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        ''' <summary>
        ''' Order 5 makes this the last element of the body. When it is Nothing the body simply ends
        ''' after siteId, or earlier if the strings are Nothing too.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public inmates As TALSALIAResident()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six arguments in wire order, matching the BookInmates, ReleaseInmates, RosterSync,
        ''' InmateBalances and EnableInmates body constructors one for one.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As TALSALIAResident())
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.inmates = inmates
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RosterSyncRequest
        
        ''' <summary>
        ''' Wraps RosterSyncRequestBody as the body element RosterSync. Its reply type,
        ''' TALSALIARosterSyncResponse, is shared with RosterSyncWithOptions.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RosterSync", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As RosterSyncRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As RosterSyncRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RosterSyncRequestBody
        
        ''' <summary>
        ''' Same six-member layout as the other inmates-array bodies. Only the wrapping element name
        ''' and the SOAP action tell this request apart from them on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        ''' <summary>
        ''' The array is carried as is, and nothing here limits its length or removes repeated
        ''' entries, so whatever the caller puts in goes out in that order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public inmates As TALSALIAResident()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Field-by-field assignment with no checks; the inmates array is kept by reference, as in
        ''' the other constructors.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As TALSALIAResident())
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.inmates = inmates
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class InmateBalancesRequest
        
        ''' <summary>
        ''' Wraps InmateBalancesRequestBody as the body element InmateBalances. The reply type name
        ''' is singular, TALSALIAInmateBalanceResponse, even though the operation name is plural.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InmateBalances", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As InmateBalancesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As InmateBalancesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class InmateBalancesRequestBody
        
        ''' <summary>
        ''' Same six members as the other inmates-array bodies, with the same Orders. emailCode is
        ''' again the only member that is always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        ''' <summary>
        ''' The array holds the residents this request covers. It follows the same omit-when-Nothing
        ''' rule as every other inmates member in this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public inmates As TALSALIAResident()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the six fields in wire order without validation. Like the others, this body is a
        ''' plain container that does no work of its own.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As TALSALIAResident())
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.inmates = inmates
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RefundInmateRequest
        
        ''' <summary>
        ''' Wraps RefundInmateRequestBody as the body element RefundInmate. Unlike the inmates-array
        ''' operations, its body names a single resident.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RefundInmate", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As RefundInmateRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As RefundInmateRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RefundInmateRequestBody
        
        ''' <summary>
        ''' The five shared members keep Orders 0 to 4 here too, so productId, customerTransactionId
        ''' and residentId follow them at 5, 6 and 7.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        ''' <summary>
        ''' EmitDefaultValue is left at its default, so this member is written whatever value it
        ''' holds, including its type's default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public productId As TALSALIAProducts
        
        ''' <summary>
        ''' A Guid is a value type with EmitDefaultValue at its default, so it is always written. A
        ''' body built without setting it still sends a Guid element, carrying Guid's default value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public customerTransactionId As System.Guid
        
        ''' <summary>
        ''' A single String in place of the inmates array, omitted when Nothing. With no residentId
        ''' element the service receives a refund request that names no resident.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public residentId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Eight arguments in wire order. productId and customerTransactionId come between siteId
        ''' and residentId, so positional calls must keep that order to match the XML.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal productId As TALSALIAProducts, ByVal customerTransactionId As System.Guid, ByVal residentId As String)
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.productId = productId
            Me.customerTransactionId = customerTransactionId
            Me.residentId = residentId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class EnableInmatesRequest
        
        ''' <summary>
        ''' Wraps EnableInmatesRequestBody as the body element EnableInmates, with the same
        ''' six-member body as BookInmates and ReleaseInmates.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="EnableInmates", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As EnableInmatesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As EnableInmatesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class EnableInmatesRequestBody
        
        ''' <summary>
        ''' Leading members as in every request body: three strings omitted when Nothing and
        ''' emailCode always written, ahead of Endpoint and siteId.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        ''' <summary>
        ''' Same omit-when-Nothing rule as the other inmates arrays. An empty array still produces
        ''' an empty inmates element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public inmates As TALSALIAResident()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six unchecked assignments in wire order. The array reference is kept rather than copied,
        ''' as elsewhere in this file.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As TALSALIAResident())
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.inmates = inmates
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PurchasePINDebitResponse
        
        ''' <summary>
        ''' Reply wrapper for PurchasePINDebit. It is unwrapped like the requests, so the SOAP
        ''' body's only child is the PurchasePINDebitResponse element, and its content is read into
        ''' Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PurchasePINDebitResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As PurchasePINDebitResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As PurchasePINDebitResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class PurchasePINDebitResponseBody
        
        ''' <summary>
        ''' The single result member has EmitDefaultValue false and is not required, so a reply body
        ''' without this element leaves the field Nothing. Callers reading
        ''' Body.PurchasePINDebitResult need to handle Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public PurchasePINDebitResult As TALSALIAPurchasePINDebitResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal PurchasePINDebitResult As TALSALIAPurchasePINDebitResponse)
            MyBase.New
            Me.PurchasePINDebitResult = PurchasePINDebitResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class BookInmatesResponse
        
        ''' <summary>
        ''' Reply to BookInmates. When the reply is read, the BookInmatesResponse element is matched
        ''' by this name and namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="BookInmatesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As BookInmatesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As BookInmatesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BookInmatesResponseBody
        
        ''' <summary>
        ''' Left Nothing when the reply lacks a BookInmatesResult element, since the member is
        ''' neither required nor emitted by default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public BookInmatesResult As TALSALIABookInmatesResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal BookInmatesResult As TALSALIABookInmatesResponse)
            MyBase.New
            Me.BookInmatesResult = BookInmatesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class BookInmatesWithOptionsResponse
        
        ''' <summary>
        ''' Reply to BookInmatesWithOptions. Its result field holds the same type as
        ''' BookInmatesResponseBody, so both calls are read alike.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="BookInmatesWithOptionsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As BookInmatesWithOptionsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As BookInmatesWithOptionsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BookInmatesWithOptionsResponseBody
        
        ''' <summary>
        ''' Same TALSALIABookInmatesResponse type as BookInmatesResult, but under its own element
        ''' name. A reply carrying BookInmatesResult instead would leave this Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public BookInmatesWithOptionsResult As TALSALIABookInmatesResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal BookInmatesWithOptionsResult As TALSALIABookInmatesResponse)
            MyBase.New
            Me.BookInmatesWithOptionsResult = BookInmatesWithOptionsResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ReleaseInmatesResponse
        
        ''' <summary>
        ''' Reply to ReleaseInmates, read from the ReleaseInmatesResponse element in the given
        ''' namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ReleaseInmatesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As ReleaseInmatesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As ReleaseInmatesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ReleaseInmatesResponseBody
        
        ''' <summary>
        ''' Nothing when the reply omits ReleaseInmatesResult. Callers need to check for it before
        ''' reading members of the result.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public ReleaseInmatesResult As TALSALIAReleaseInmatesResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ReleaseInmatesResult As TALSALIAReleaseInmatesResponse)
            MyBase.New
            Me.ReleaseInmatesResult = ReleaseInmatesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateInmatesWithOptionsResponse
        
        ''' <summary>
        ''' Reply to UpdateInmatesWithOptions; it shares its result type with UpdateInmatesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateInmatesWithOptionsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As UpdateInmatesWithOptionsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateInmatesWithOptionsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateInmatesWithOptionsResponseBody
        
        ''' <summary>
        ''' Holds TALSALIAUpdateInmatesResponse under the element name
        ''' UpdateInmatesWithOptionsResult. It is Nothing when that element is missing from the
        ''' reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateInmatesWithOptionsResult As TALSALIAUpdateInmatesResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateInmatesWithOptionsResult As TALSALIAUpdateInmatesResponse)
            MyBase.New
            Me.UpdateInmatesWithOptionsResult = UpdateInmatesWithOptionsResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RosterSyncWithOptionsResponse
        
        ''' <summary>
        ''' Reply to RosterSyncWithOptions, read from the RosterSyncWithOptionsResponse element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RosterSyncWithOptionsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As RosterSyncWithOptionsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As RosterSyncWithOptionsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RosterSyncWithOptionsResponseBody
        
        ''' <summary>
        ''' Same TALSALIARosterSyncResponse type as RosterSyncResult, and Nothing when the reply
        ''' lacks this element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RosterSyncWithOptionsResult As TALSALIARosterSyncResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RosterSyncWithOptionsResult As TALSALIARosterSyncResponse)
            MyBase.New
            Me.RosterSyncWithOptionsResult = RosterSyncWithOptionsResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateInmatesResponse
        
        ''' <summary>
        ''' Reply to UpdateInmates, read from the UpdateInmatesResponse element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateInmatesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As UpdateInmatesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateInmatesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateInmatesResponseBody
        
        ''' <summary>
        ''' Shares its type with UpdateInmatesWithOptionsResult, so one routine can read either
        ''' result. It is Nothing when the reply omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateInmatesResult As TALSALIAUpdateInmatesResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateInmatesResult As TALSALIAUpdateInmatesResponse)
            MyBase.New
            Me.UpdateInmatesResult = UpdateInmatesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RosterSyncResponse
        
        ''' <summary>
        ''' Reply to RosterSync, read from the RosterSyncResponse element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RosterSyncResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As RosterSyncResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As RosterSyncResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RosterSyncResponseBody
        
        ''' <summary>
        ''' Nothing when the reply has no RosterSyncResult element, as with every result member in
        ''' this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RosterSyncResult As TALSALIARosterSyncResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RosterSyncResult As TALSALIARosterSyncResponse)
            MyBase.New
            Me.RosterSyncResult = RosterSyncResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class InmateBalancesResponse
        
        ''' <summary>
        ''' Reply to InmateBalances, read from the InmateBalancesResponse element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InmateBalancesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As InmateBalancesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As InmateBalancesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class InmateBalancesResponseBody
        
        ''' <summary>
        ''' The element is InmateBalancesResult while its type is the singular
        ''' TALSALIAInmateBalanceResponse. It is Nothing when the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public InmateBalancesResult As TALSALIAInmateBalanceResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InmateBalancesResult As TALSALIAInmateBalanceResponse)
            MyBase.New
            Me.InmateBalancesResult = InmateBalancesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RefundInmateResponse
        
        ''' <summary>
        ''' Reply to RefundInmate, read from the RefundInmateResponse element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RefundInmateResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As RefundInmateResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As RefundInmateResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RefundInmateResponseBody
        
        ''' <summary>
        ''' Holds TALSALIARefundResponse and is Nothing when the reply lacks a RefundInmateResult
        ''' element, so callers check before use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RefundInmateResult As TALSALIARefundResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RefundInmateResult As TALSALIARefundResponse)
            MyBase.New
            Me.RefundInmateResult = RefundInmateResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class EnableInmatesResponse
        
        ''' <summary>
        ''' Reply to EnableInmates, read from the EnableInmatesResponse element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="EnableInmatesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As EnableInmatesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As EnableInmatesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class EnableInmatesResponseBody
        
        ''' <summary>
        ''' Holds TALSALIAEnableInmatesResponse and is Nothing when the reply omits
        ''' EnableInmatesResult.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public EnableInmatesResult As TALSALIAEnableInmatesResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal EnableInmatesResult As TALSALIAEnableInmatesResponse)
            MyBase.New
            Me.EnableInmatesResult = EnableInmatesResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Service contract that the client channel implements. ConfigurationName is the string a
    ''' client endpoint's contract setting must match for that endpoint to be found. Each operation
    ''' appears twice, once blocking and once returning a Task, and each takes and returns only the
    ''' message contracts above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://tempuri.org/", ConfigurationName:="TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1Soap")>  _
    Public Interface TALSALIADebitTimeProxy1Soap
        
        ''' <summary>
        ''' Action is sent as the request's SOAP action and is what the service dispatches on.
        ''' ReplyAction "*" fixes no particular action for the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/PurchasePINDebit", ReplyAction:="*")>  _
        Function PurchasePINDebit(ByVal request As PurchasePINDebitRequest) As PurchasePINDebitResponse
        
        ''' <summary>
        ''' Shares its Action with the blocking PurchasePINDebit, so WCF treats the two as one
        ''' operation. The Task form changes only how the caller waits, not the message sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/PurchasePINDebit", ReplyAction:="*")>  _
        Function PurchasePINDebitAsync(ByVal request As PurchasePINDebitRequest) As System.Threading.Tasks.Task(Of PurchasePINDebitResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/BookInmates", ReplyAction:="*")>  _
        Function BookInmates(ByVal request As BookInmatesRequest) As BookInmatesResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/BookInmates", ReplyAction:="*")>  _
        Function BookInmatesAsync(ByVal request As BookInmatesRequest) As System.Threading.Tasks.Task(Of BookInmatesResponse)
        
        ''' <summary>
        ''' The WithOptions operations send their own request types but return result types shared
        ''' with their plain counterparts; the same pairing holds for UpdateInmates and RosterSync
        ''' below.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/BookInmatesWithOptions", ReplyAction:="*")>  _
        Function BookInmatesWithOptions(ByVal request As BookInmatesWithOptionsRequest) As BookInmatesWithOptionsResponse
        
        ''' <summary>
        ''' The Task form of BookInmatesWithOptions, with the same Action and the same message on
        ''' the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/BookInmatesWithOptions", ReplyAction:="*")>  _
        Function BookInmatesWithOptionsAsync(ByVal request As BookInmatesWithOptionsRequest) As System.Threading.Tasks.Task(Of BookInmatesWithOptionsResponse)
        
        ''' <summary>
        ''' Takes and returns message contracts, so a caller has to build ReleaseInmatesRequestBody,
        ''' wrap it, and read ReleaseInmatesResult from the reply's Body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ReleaseInmates", ReplyAction:="*")>  _
        Function ReleaseInmates(ByVal request As ReleaseInmatesRequest) As ReleaseInmatesResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ReleaseInmates", ReplyAction:="*")>  _
        Function ReleaseInmatesAsync(ByVal request As ReleaseInmatesRequest) As System.Threading.Tasks.Task(Of ReleaseInmatesResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateInmatesWithOptions", ReplyAction:="*")>  _
        Function UpdateInmatesWithOptions(ByVal request As UpdateInmatesWithOptionsRequest) As UpdateInmatesWithOptionsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateInmatesWithOptions", ReplyAction:="*")>  _
        Function UpdateInmatesWithOptionsAsync(ByVal request As UpdateInmatesWithOptionsRequest) As System.Threading.Tasks.Task(Of UpdateInmatesWithOptionsResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RosterSyncWithOptions", ReplyAction:="*")>  _
        Function RosterSyncWithOptions(ByVal request As RosterSyncWithOptionsRequest) As RosterSyncWithOptionsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RosterSyncWithOptions", ReplyAction:="*")>  _
        Function RosterSyncWithOptionsAsync(ByVal request As RosterSyncWithOptionsRequest) As System.Threading.Tasks.Task(Of RosterSyncWithOptionsResponse)
        
        ''' <summary>
        ''' The plain form of UpdateInmatesWithOptions: the same reply type, but a request body
        ''' without requestOptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateInmates", ReplyAction:="*")>  _
        Function UpdateInmates(ByVal request As UpdateInmatesRequest) As UpdateInmatesResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateInmates", ReplyAction:="*")>  _
        Function UpdateInmatesAsync(ByVal request As UpdateInmatesRequest) As System.Threading.Tasks.Task(Of UpdateInmatesResponse)
        
        ''' <summary>
        ''' Its reply type is shared with RosterSyncWithOptions above; only the request differs, by
        ''' requestOptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RosterSync", ReplyAction:="*")>  _
        Function RosterSync(ByVal request As RosterSyncRequest) As RosterSyncResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RosterSync", ReplyAction:="*")>  _
        Function RosterSyncAsync(ByVal request As RosterSyncRequest) As System.Threading.Tasks.Task(Of RosterSyncResponse)
        
        ''' <summary>
        ''' Called with an inmates array like most operations here. The result is read from
        ''' InmateBalancesResult in the reply Body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InmateBalances", ReplyAction:="*")>  _
        Function InmateBalances(ByVal request As InmateBalancesRequest) As InmateBalancesResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InmateBalances", ReplyAction:="*")>  _
        Function InmateBalancesAsync(ByVal request As InmateBalancesRequest) As System.Threading.Tasks.Task(Of InmateBalancesResponse)
        
        ''' <summary>
        ''' Unlike the inmates-array operations above, its request body carries one residentId
        ''' together with productId and customerTransactionId.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RefundInmate", ReplyAction:="*")>  _
        Function RefundInmate(ByVal request As RefundInmateRequest) As RefundInmateResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RefundInmate", ReplyAction:="*")>  _
        Function RefundInmateAsync(ByVal request As RefundInmateRequest) As System.Threading.Tasks.Task(Of RefundInmateResponse)
        
        ''' <summary>
        ''' Same six-member request layout as BookInmates. The Action and the body element name are
        ''' what tell the two apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/EnableInmates", ReplyAction:="*")>  _
        Function EnableInmates(ByVal request As EnableInmatesRequest) As EnableInmatesResponse
        
        ''' <summary>
        ''' The Task form of EnableInmates. Awaiting it yields the same EnableInmatesResponse the
        ''' blocking call returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/EnableInmates", ReplyAction:="*")>  _
        Function EnableInmatesAsync(ByVal request As EnableInmatesRequest) As System.Threading.Tasks.Task(Of EnableInmatesResponse)
        
    End Interface
End Namespace
