' Maps the XML return records of several account transaction operations of a SOAP web service onto
' .NET objects, and hands the outcome of that service's asynchronous calls to completion handlers.
' Four of the return classes share one flat shape of strings and decimals, where each decimal is
' paired with a Boolean flag that decides whether its element is written and records whether it
' was read. The account history return instead holds a request-information object and a repeated
' list of transaction results. Each completed-event-args class keeps the object array given to its
' Friend constructor; its Result property first rethrows any recorded error or cancellation, then
' casts element zero to the matching return type. Option Strict On forbids implicit narrowing and
' late binding in the whole file, so every Result getter must convert from Object explicitly with
' CType.
Option Strict On
Option Explicit On


Namespace OMSAccountingService
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class getTransactionStatusResponseReturn
        
        ''' <summary>
        ''' The properties read and write these fields directly and do nothing else. XmlSerializer
        ''' reaches the fields only through the public properties, while the Serializable attribute
        ''' lets runtime serialization copy the fields themselves. String fields start as Nothing
        ''' and stay Nothing when a response omits their element. DebuggerStepThrough on the class
        ''' makes the debugger step over these accessors, so a breakpoint placed inside one is not
        ''' reached by stepping.
        ''' </summary>
        Private inmateIDField As String
        
        Private inmateIDTypeField As String
        
        ''' <summary>
        ''' Held as text, so the value keeps whatever formatting the service sent, such as leading
        ''' zeros, instead of being parsed into a number.
        ''' </summary>
        Private zalribex_transIDField As String
        
        Private transCodeField As String
        
        ''' <summary>
        ''' Decimal cannot be Nothing, so an absent element and an explicit zero both leave this at
        ''' 0D; only tamtFieldSpecified tells the two cases apart.
        ''' </summary>
        Private tamtField As Decimal
        
        ''' <summary>
        ''' Starts False, so a newly built object omits the tamt element on serialization until a
        ''' caller sets tamtSpecified.
        ''' </summary>
        Private tamtFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same pairing as tamtField: 0D here carries no meaning until dsi_rnumFieldSpecified has
        ''' been checked.
        ''' </summary>
        Private dsi_rnumField As Decimal
        
        Private dsi_rnumFieldSpecified As Boolean
        
        ''' <summary>
        ''' The two error fields are plain strings; nothing in this class checks them or ties them
        ''' to the numeric fields, so callers must interpret a failure themselves.
        ''' </summary>
        Private dsi_errorCodeField As String
        
        Private dsi_errorDescField As String
        
        ''' <summary>
        ''' Unqualified form makes XmlSerializer read and write this child element with no
        ''' namespace, even though the enclosing type sits in the service namespace. A response that
        ''' put the child in a namespace would not match this property, which would then stay
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer matches property names to element names exactly and case-sensitively, so
        ''' renaming zalribex_transID would change the XML it maps to unless an explicit element
        ''' name were added to the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property zalribex_transID() As String
            Get
                Return Me.zalribex_transIDField
            End Get
            Set
                Me.zalribex_transIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returned exactly as received; no set of allowed codes is enforced here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set
                Me.transCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Parsed with invariant XML number rules, so text such as 12.50 becomes 12.50D, while a
        ''' comma decimal separator or an empty element makes deserialization fail instead of
        ''' producing zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                Return Me.tamtField
            End Get
            Set
                Me.tamtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, while XmlSerializer treats a Boolean
        ''' named after a member plus Specified as that member's presence switch. For example, tamt
        ''' = 0D with tamtSpecified False writes no tamt element, and setting tamtSpecified True
        ''' writes tamt with the value 0. On reading, the flag becomes True only when a tamt element
        ''' is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                Return Me.tamtFieldSpecified
            End Get
            Set
                Me.tamtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same presence rule as tamt: the element is written only while
        ''' dsi_rnumSpecified is True, so assigning dsi_rnum alone, say 42D, still sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set
                Me.dsi_rnumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check this before relying on dsi_rnum after a response is read; False means the element
        ''' was missing and the 0D default is meaningless.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A missing element leaves Nothing, while an empty element gives an empty string, so a
        ''' caller that tests only for Nothing will treat an empty code as present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set
                Me.dsi_errorCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Passed through as received; no trimming or length limit is applied here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorDesc() As String
            Get
                Return Me.dsi_errorDescField
            End Get
            Set
                Me.dsi_errorDescField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class postInmateTransactionByPinWithDepfromResponseReturn
        
        ''' <summary>
        ''' Declares the same ten fields in the same order as getTransactionStatusResponseReturn.
        ''' The two classes share no base type or interface, so code that handles both must be
        ''' written once per class or copy the values across field by field.
        ''' </summary>
        Private inmateIDField As String
        
        Private inmateIDTypeField As String
        
        Private zalribex_transIDField As String
        
        Private transCodeField As String
        
        ''' <summary>
        ''' As in every flat return class in this namespace, 0D is the value whether or not the
        ''' amount element arrived.
        ''' </summary>
        Private tamtField As Decimal
        
        ''' <summary>
        ''' Controls whether tamt is emitted; while this stays False the amount is omitted from the
        ''' XML entirely.
        ''' </summary>
        Private tamtFieldSpecified As Boolean
        
        Private dsi_rnumField As Decimal
        
        Private dsi_rnumFieldSpecified As Boolean
        
        Private dsi_errorCodeField As String
        
        Private dsi_errorDescField As String
        
        ''' <summary>
        ''' Unqualified, like every element of this class, so these children are written without a
        ''' namespace inside the namespaced parent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property zalribex_transID() As String
            Get
                Return Me.zalribex_transIDField
            End Get
            Set
                Me.zalribex_transIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set
                Me.transCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same invariant decimal parsing as the other tamt properties, so a malformed
        ''' amount fails the whole response rather than this one field.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                Return Me.tamtField
            End Get
            Set
                Me.tamtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because XmlIgnore hides this property, a response can set it only by containing a tamt
        ''' element; an incoming element named tamtSpecified would not map to it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                Return Me.tamtFieldSpecified
            End Get
            Set
                Me.tamtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with dsi_rnumSpecified below; reading this value without checking the flag cannot
        ''' tell a real zero from a missing element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set
                Me.dsi_rnumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Cleared by default, so a request built from a new instance would leave dsi_rnum out even
        ''' if it holds a nonzero value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not coupled to dsi_errorDesc; either one can be present while the other is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set
                Me.dsi_errorCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorDesc() As String
            Get
                Return Me.dsi_errorDescField
            End Get
            Set
                Me.dsi_errorDescField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class getAccountHistoryResponseReturn
        
        ''' <summary>
        ''' Unlike the flat return classes, this one holds a request-information object and an array
        ''' of transaction results; both fields start as Nothing and no Specified flags are
        ''' involved, because reference types can simply be Nothing when absent.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' An array rather than a list: the getter hands out the stored array itself, so changes a
        ''' caller makes to its elements are seen by this object, and the field is Nothing until
        ''' something assigns it.
        ''' </summary>
        Private inmateTransactionResultsField() As InmateTransactionResults
        
        ''' <summary>
        ''' Uses its own namespace instead of the service namespace given on the class, so an
        ''' element with the same local name in any other namespace does not match and the property
        ''' stays Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array writes one InmateTransactionResults element per item directly
        ''' inside the parent with no wrapping element; for example, three items produce three
        ''' sibling elements. A Nothing array writes none, so callers must not assume this property
        ''' is non-empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("InmateTransactionResults", [Namespace]:="http://www.dordero.com/oms/inmateTransactionResults")>  _
        Public Property InmateTransactionResults() As InmateTransactionResults()
            Get
                Return Me.inmateTransactionResultsField
            End Get
            Set
                Me.inmateTransactionResultsField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class postInmateTransactionByPCPResponseReturn
        
        ''' <summary>
        ''' Uses the same flat layout again, and its Specified flags follow the same presence rule,
        ''' so serializing a fresh instance without setting them sends neither amount.
        ''' </summary>
        Private inmateIDField As String
        
        Private inmateIDTypeField As String
        
        Private zalribex_transIDField As String
        
        Private transCodeField As String
        
        ''' <summary>
        ''' Holds 0D until a tamt element is read or a caller assigns a value.
        ''' </summary>
        Private tamtField As Decimal
        
        ''' <summary>
        ''' Becomes True only when a response contains tamt or a caller sets it; it is never derived
        ''' from tamtField.
        ''' </summary>
        Private tamtFieldSpecified As Boolean
        
        Private dsi_rnumField As Decimal
        
        Private dsi_rnumFieldSpecified As Boolean
        
        Private dsi_errorCodeField As String
        
        Private dsi_errorDescField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property zalribex_transID() As String
            Get
                Return Me.zalribex_transIDField
            End Get
            Set
                Me.zalribex_transIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set
                Me.transCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name comes from the property name, so tamt here maps to an unqualified tamt
        ''' element just as in the other flat classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                Return Me.tamtField
            End Get
            Set
                Me.tamtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting tamt does not touch this flag; a caller that wants the amount written must also
        ''' set tamtSpecified True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                Return Me.tamtFieldSpecified
            End Get
            Set
                Me.tamtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like tamt, a decimal parsed by invariant rules; malformed text fails the read instead of
        ''' defaulting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set
                Me.dsi_rnumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reports presence of dsi_rnum after a read; False means the 0D in dsi_rnum is only the
        ''' type default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when absent and an empty string when the element is present but empty; check
        ''' both when testing for an error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set
                Me.dsi_errorCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorDesc() As String
            Get
                Return Me.dsi_errorDescField
            End Get
            Set
                Me.dsi_errorDescField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class postInmateTransactionResponseReturn
        
        ''' <summary>
        ''' Same flat layout once more, with the same Unqualified child elements, decimal parsing
        ''' and Specified presence flags as the other transaction return classes.
        ''' </summary>
        Private inmateIDField As String
        
        Private inmateIDTypeField As String
        
        Private zalribex_transIDField As String
        
        Private transCodeField As String
        
        Private tamtField As Decimal
        
        Private tamtFieldSpecified As Boolean
        
        Private dsi_rnumField As Decimal
        
        Private dsi_rnumFieldSpecified As Boolean
        
        Private dsi_errorCodeField As String
        
        Private dsi_errorDescField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property zalribex_transID() As String
            Get
                Return Me.zalribex_transIDField
            End Get
            Set
                Me.zalribex_transIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set
                Me.transCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A decimal parsed with invariant XML rules; its presence is governed by tamtSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                Return Me.tamtField
            End Get
            Set
                Me.tamtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept out of the XML by XmlIgnore; it only switches tamt on or off and records whether
        ''' tamt was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                Return Me.tamtFieldSpecified
            End Get
            Set
                Me.tamtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds 0D both when the element is absent and when it is sent as zero; dsi_rnumSpecified
        ''' separates the two.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set
                Me.dsi_rnumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for dsi_rnum to appear in serialized output; it stays False after
        ''' deserializing a response without that element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No validation or mapping of codes happens here; the string is kept exactly as read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set
                Me.dsi_errorCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept independently of dsi_errorCode; a response may fill either one without the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorDesc() As String
            Get
                Return Me.dsi_errorDescField
            End Get
            Set
                Me.dsi_errorDescField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getAccountHistoryByPCPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept exactly as passed to the constructor; only element zero is ever read, by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these arguments; exception, cancelled
        ''' and userState go to AsyncCompletedEventArgs, which exposes them as Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result when Error is set throws TargetInvocationException wrapping that error,
        ''' and when Cancelled is True it throws InvalidOperationException; handlers should check
        ''' Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As getAccountHistoryByPCPResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' With an Object source, CType throws InvalidCastException if element zero has
                ' another type and returns Nothing for a Nothing element; a Nothing or empty
                ' results array fails with NullReferenceException or IndexOutOfRangeException
                ' instead.
                Return CType(Me.results(0),getAccountHistoryByPCPResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class postInmateTransactionWithAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The constructor stores the array reference without copying it, so later changes made by
        ''' its creator would show through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As postInmateTransactionWithAddressResponseReturn
            Get
                ' The check must come before indexing and casting; in the other order, a failed
                ' call would surface as a cast or index error instead of its real exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),postInmateTransactionWithAddressResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class updateAccountBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' VB requires MyBase.New to be the first statement, so Error, Cancelled and UserState
            ' are fixed before the results array is stored.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As updateAccountBalanceResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing is cached: each read repeats the check and the cast and returns the same
                ' object from element zero.
                Return CType(Me.results(0),updateAccountBalanceResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getAllAccountBalancesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As getAllAccountBalancesResponseReturn
            Get
                ' RaiseExceptionIfNecessary is a protected helper of AsyncCompletedEventArgs; it
                ' returns normally only when Error is Nothing and Cancelled is False.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),getAllAccountBalancesResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class postInmateTransactionByPinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState is passed through unchanged, so a handler can match this completion to the
            ' call that started it by comparing UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As postInmateTransactionByPinResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' This class only ever casts to postInmateTransactionByPinResponseReturn; any
                ' other object in element zero makes Result throw.
                Return CType(Me.results(0),postInmateTransactionByPinResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getAccountBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' cancelled True with exception Nothing still makes Result throw, because the base
            ' check tests Cancelled on its own.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As getAccountBalanceResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' If results holds one getAccountBalanceResponseReturn, Result returns it; if the
                ' array had two items, the second would be ignored.
                Return CType(Me.results(0),getAccountBalanceResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getAccountHistoryByPinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As getAccountHistoryByPinResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' The error and cancellation check runs on every read of Result, not only the
                ' first.
                Return CType(Me.results(0),getAccountHistoryByPinResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getAccountSettingsByPinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The constructor validates nothing; a bad array shows up only when Result is first
            ' read, not at construction.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As getAccountSettingsByPinResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing in element zero passes the cast and is returned as Nothing, so a
                ' successful completion does not guarantee a non-Nothing Result.
                Return CType(Me.results(0),getAccountSettingsByPinResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class updateAccountBalance2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As updateAccountBalance2ResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Result has no setter; the outcome can change only through the array the
                ' constructor received.
                Return CType(Me.results(0),updateAccountBalance2ResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class postInmateTransactionByPinWithAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState stay readable even when Result would throw, because
            ' they come from the base class and skip the check.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As postInmateTransactionByPinWithAddressResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast here is a reference conversion, so the returned object is the same
                ' instance held in element zero, not a copy.
                Return CType(Me.results(0),postInmateTransactionByPinWithAddressResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getAccountSettingsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As getAccountSettingsResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Only index zero is read; the class never looks at the array's length.
                Return CType(Me.results(0),getAccountSettingsResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class postInmateTransactionByPCPWithDepfromCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As postInmateTransactionByPCPWithDepfromResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Result type is fixed to postInmateTransactionByPCPWithDepfromResponseReturn;
                ' putting any other type in element zero fails on the cast.
                Return CType(Me.results(0),postInmateTransactionByPCPWithDepfromResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class postInmateTransactionByPCPWithAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As postInmateTransactionByPCPWithAddressResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result from a cancelled completion throws before the array is touched,
                ' so a Nothing array is not reached in that case.
                Return CType(Me.results(0),postInmateTransactionByPCPWithAddressResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class postInmateTransactionWithDepfromCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As postInmateTransactionWithDepfromResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Same check-then-cast order as every Result getter in this namespace.
                Return CType(Me.results(0),postInmateTransactionWithDepfromResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getTransactionStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As getTransactionStatusResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' On success this returns the getTransactionStatusResponseReturn declared above,
                ' whose tamtSpecified and dsi_rnumSpecified must be checked before tamt or
                ' dsi_rnum are trusted.
                Return CType(Me.results(0),getTransactionStatusResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class postInmateTransactionByPinWithDepfromCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As postInmateTransactionByPinWithDepfromResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the flat postInmateTransactionByPinWithDepfromResponseReturn declared
                ' above, with its error fields left for the caller to inspect.
                Return CType(Me.results(0),postInmateTransactionByPinWithDepfromResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getAccountHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As getAccountHistoryResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the history record declared above; its InmateTransactionResults array
                ' may be Nothing when the response contained no result elements.
                Return CType(Me.results(0),getAccountHistoryResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class postInmateTransactionByPCPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As postInmateTransactionByPCPResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the postInmateTransactionByPCPResponseReturn declared above; a
                ' service-reported error arrives in its dsi_errorCode and dsi_errorDesc, not as an
                ' exception here.
                Return CType(Me.results(0),postInmateTransactionByPCPResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class postInmateTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As postInmateTransactionResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the postInmateTransactionResponseReturn declared above; only transport
                ' errors or cancellation recorded in the base class make this getter throw before
                ' the cast.
                Return CType(Me.results(0),postInmateTransactionResponseReturn)
            End Get
        End Property
    End Class
    
End Namespace
