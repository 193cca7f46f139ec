' Declares the wire types that DataContractSerializer maps to and from the debit-time service's
' XML. There are two single-member enums shared by every operation, one success record for Book
' and another for Update, a failure record for Release, and empty response classes that only bind
' a contract name and namespace to base types declared elsewhere. Each record keeps a value in a
' private field and exposes it through a DataMember property, and the serializer reads and writes
' through those properties. Equal contract names under different namespaces are separate XML
' types, so one operation's payload cannot stand in for another's.
Option Strict Off
Option Explicit On

' Data contracts of the TALSALIA debit-time service reference that its pieces name and the
' program passes, in the form the proxy generator gives them. The suffixes follow the
' pieces: none for Book, 1 for Release, 2 for Update.

Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' The contract namespace is tempuri.org rather than Book, Release or Update, so this one CLR
    ''' enum serves the messages of all three operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAProducts", [Namespace]:="http://tempuri.org/")>  _
    Public Enum TALSALIAProducts
        
        ''' <summary>
        ''' With no Value given, the wire text is the member name exactly. Incoming XML with any
        ''' other text makes deserialization throw. As the only member, its underlying value is 0,
        ''' which is also the value of an unset field of this type.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PIN_DEBIT_PHONE_TIME
    End Enum
    
    ''' <summary>
    ''' Like TALSALIAProducts, this contract lives in tempuri.org, so Book, Release and Update
    ''' messages all decode the same wire text into this enum.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PaymentMethod", [Namespace]:="http://tempuri.org/")>  _
    Public Enum PaymentMethod
        
        ''' <summary>
        ''' CREDIT_CARD is the only member and has value 0. An unassigned PaymentMethod therefore
        ''' still serializes as CREDIT_CARD, and any other incoming text fails deserialization.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        CREDIT_CARD
    End Enum
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SuccessData", [Namespace]:="Book"),  _
     System.SerializableAttribute()>  _
    Partial Public Class SuccessData
        Inherits Data
        
        ''' <summary>
        ''' OptionalField affects only the formatters that honour SerializableAttribute: a stream
        ''' without this field still deserializes and leaves 0. DataContractSerializer ignores the
        ''' attribute and works through the property below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        ''' <summary>
        ''' With no Order set, the members are written after those of the base type Data, in ordinal
        ''' name order: apin, id, outlet, payType, siteId, statusCode, transId. An incoming element
        ''' out of that order is not assigned. IsRequired defaults to false, so a missing element
        ''' leaves the field's default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When the element is absent, transId stays Guid.Empty, which cannot be told apart from an
        ''' empty Guid the service actually sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private transIdField As System.Guid
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property transId() As System.Guid
            Get
                Return Me.transIdField
            End Get
            Set
                Me.transIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A missing element leaves Nothing, while an empty element yields an empty string, so code
        ''' that reads apin has to handle both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private apinField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property apin() As String
            Get
                Return Me.apinField
            End Get
            Set
                Me.apinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' siteId, outlet and payType follow the same string rules as apin: Nothing when the
        ''' element is missing, an empty string when the element is empty.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private siteIdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property siteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set
                Me.siteIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private outletField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property outlet() As String
            Get
                Return Me.outletField
            End Get
            Set
                Me.outletField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payTypeField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property payType() As String
            Get
                Return Me.payTypeField
            End Get
            Set
                Me.payTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A missing element reads as 0, so a statusCode of 0 does not prove the service sent one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusCodeField As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property statusCode() As Integer
            Get
                Return Me.statusCodeField
            End Get
            Set
                Me.statusCodeField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Book"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        Inherits TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAInmateAPIResponseOfSuccessDataFailureData", [Namespace]:="Book"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAInmateAPIResponseOfSuccessDataFailureData
        Inherits TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABookInmatesFailureResponse", [Namespace]:="Book"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIABookInmatesFailureResponse
        Inherits CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FailureData", [Namespace]:="Release"),  _
     System.SerializableAttribute()>  _
    Partial Public Class FailureData1
        Inherits Data1
        
        ''' <summary>
        ''' FailureData1 sits in the Release namespace and derives from Data1, so its members are
        ''' written after Data1's, in the order failureCode, failureMessage.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failureMessageField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property failureMessage() As String
            Get
                Return Me.failureMessageField
            End Get
            Set
                Me.failureMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The field's type is TALSALIAResponseCodes2, so incoming code text is decoded by that
        ''' type's contract. When the element is missing, the field keeps that enum's zero value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failureCodeField As TALSALIAResponseCodes2
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property failureCode() As TALSALIAResponseCodes2
            Get
                Return Me.failureCodeField
            End Get
            Set
                Me.failureCodeField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Release"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        Inherits TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAInmateAPIResponseOfSuccessDataFailureData", [Namespace]:="Release"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAInmateAPIResponseOfSuccessDataFailureData1
        Inherits TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAReleaseInmatesFailureResponse", [Namespace]:="Release"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAReleaseInmatesFailureResponse
        Inherits CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SuccessData", [Namespace]:="Update"),  _
     System.SerializableAttribute()>  _
    Partial Public Class SuccessData2
        Inherits Data2
        
        ''' <summary>
        ''' SuccessData2 carries the same members as SuccessData, with the same order and default
        ''' rules, but its contract lives in the Update namespace. The two classes are unrelated CLR
        ''' types, so moving data between them means copying it member by member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like SuccessData.transId, a missing element leaves Guid.Empty.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private transIdField As System.Guid
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property transId() As System.Guid
            Get
                Return Me.transIdField
            End Get
            Set
                Me.transIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A missing element gives Nothing and an empty element gives an empty string, just as in
        ''' SuccessData.apin.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private apinField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property apin() As String
            Get
                Return Me.apinField
            End Get
            Set
                Me.apinField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private siteIdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property siteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set
                Me.siteIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private outletField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property outlet() As String
            Get
                Return Me.outletField
            End Get
            Set
                Me.outletField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payTypeField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property payType() As String
            Get
                Return Me.payTypeField
            End Get
            Set
                Me.payTypeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusCodeField As Integer
        
        ''' <summary>
        ''' An absent statusCode reads as 0, the same as a 0 that was actually sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property statusCode() As Integer
            Get
                Return Me.statusCodeField
            End Get
            Set
                Me.statusCodeField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Update"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        Inherits TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAInmateAPIResponseOfSuccessDataFailureData", [Namespace]:="Update"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAInmateAPIResponseOfSuccessDataFailureData2
        Inherits TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAUpdateInmatesFailureResponse", [Namespace]:="Update"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAUpdateInmatesFailureResponse
        Inherits CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
    End Class
End Namespace
