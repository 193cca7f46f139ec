' Defines the data classes that XmlSerializer fills from the responses of an accounting web
' service: balance lists, single balances, transaction histories, account settings and the results
' of posting a transaction. Each class is a set of private fields behind plain get/set properties,
' and the XML attributes on those properties decide element names, namespaces and whether an
' element is written. Outer response classes pair a RequestInformation element with either one
' nested object or an array, and the nested classes hold the actual values. Numeric value members
' come with a Boolean Specified flag that the serializer both reads and sets, so callers must
' check or set that flag together with the value. No property validates or transforms anything:
' whatever the serializer or a caller assigns is returned unchanged.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OMSAccountingService
    
    ''' <summary>
    ''' AnonymousType:=true tells XmlSerializer that the schema declares this shape inline under its
    ''' parent element rather than as a named type, so no xsi:type name is expected for it. The
    ''' Namespace argument is the default namespace for members that don't override it.
    ''' Serializable, DebuggerStepThrough and DesignerCategory affect binary serialization, debugger
    ''' stepping and designer handling only, not the XML shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getAllAccountBalancesResponseReturn
        
        ''' <summary>
        ''' Filled from the RequestInformation element, which the property maps to its own
        ''' namespace. By default XmlSerializer skips an element with that name in any other
        ''' namespace rather than failing, so this field then stays Nothing.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' The XmlElementAttribute on Balance makes each entry a repeated, unwrapped Balance
        ''' element directly inside the response, so three Balance elements become an array of
        ''' length three. The field starts as Nothing and changes only when the serializer or a
        ''' caller assigns it, so test for Nothing before looping.
        ''' </summary>
        Private balanceField() As InmateAccountBalance
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Balance", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Balance() As InmateAccountBalance()
            Get
                ' Returns the stored array reference itself. A caller that replaces an entry in it
                ' changes what this object holds.
                Return Me.balanceField
            End Get
            Set
                ' If Nothing is assigned, serializing this object writes no Balance elements at
                ' all.
                Me.balanceField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class postInmateTransactionByPinResponseReturn
        
        ''' <summary>
        ''' String members such as this one have no Specified partner. A missing element leaves
        ''' Nothing, and a Nothing string is not written on output, so Nothing already means absent.
        ''' </summary>
        Private inmateIDField As String
        
        Private inmateIDTypeField As String
        
        ''' <summary>
        ''' Kept as text, so any leading zeros or non-digit characters in the value are preserved
        ''' exactly as received.
        ''' </summary>
        Private kcn_transIDField As String
        
        Private transCodeField As String
        
        ''' <summary>
        ''' Decimal is a value type that defaults to 0, so the value alone can't show whether the
        ''' element arrived; tamtFieldSpecified records that. Example: a response containing tamt
        ''' with text 0 gives tamt 0 and tamtSpecified True, while a response with no tamt element
        ''' gives tamt 0 and tamtSpecified False.
        ''' </summary>
        Private tamtField As Decimal
        
        ''' <summary>
        ''' XmlSerializer sets this to True when it reads a tamt element. When writing, it emits
        ''' tamt only if this is True, so code that builds the object must set both the value and
        ''' the flag.
        ''' </summary>
        Private tamtFieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses the same value-plus-flag arrangement as tamt. Read dsi_rnum only after checking
        ''' dsi_rnumSpecified, because an absent element also yields 0.
        ''' </summary>
        Private dsi_rnumField As Decimal
        
        Private dsi_rnumFieldSpecified As Boolean
        
        ''' <summary>
        ''' The error code and description arrive as plain strings and nothing here interprets them,
        ''' so any success or failure test based on them belongs to the caller.
        ''' </summary>
        Private dsi_errorCodeField As String
        
        Private dsi_errorDescField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kcn_transID() As String
            Get
                Return Me.kcn_transIDField
            End Get
            Set
                Me.kcn_transIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set
                Me.transCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                Return Me.tamtField
            End Get
            Set
                Me.tamtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag from becoming an element of its own. The serializer
                ' finds it only through the name pattern tamt followed by Specified, so renaming
                ' either property silently breaks the link and tamt is then always written and the
                ' flag never set.
                Return Me.tamtFieldSpecified
            End Get
            Set
                Me.tamtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set
                Me.dsi_rnumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                ' The same naming rule applies here: the link to dsi_rnum holds only while this
                ' property is named dsi_rnum followed by Specified.
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set
                Me.dsi_errorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getAccountBalanceResponseReturn
        
        ''' <summary>
        ''' Carries the same RequestInformation shape as the other responses, in the separate
        ''' namespace set on its property.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' This is a single nested object, not an array. Its property has no XmlElementAttribute,
        ''' so the element is named InmateBalance and is qualified with this class's namespace. That
        ''' differs from PrisonerAccountSettings in the settings responses, which is explicitly
        ''' unqualified.
        ''' </summary>
        Private inmateBalanceField As getAccountBalanceResponseReturnInmateBalance
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InmateBalance() As getAccountBalanceResponseReturnInmateBalance
            Get
                ' Returns Nothing when the response had no matching InmateBalance element, so
                ' reading BALANCE through it would then throw NullReferenceException.
                Return Me.inmateBalanceField
            End Get
            Set
                Me.inmateBalanceField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getAccountBalanceResponseReturnInmateBalance
        
        ''' <summary>
        ''' Each of the four Decimal members here has its own Specified flag. Any of them may be
        ''' missing from the response, and 0 would otherwise look like a real value.
        ''' </summary>
        Private bALANCE_IDField As Decimal
        
        Private bALANCE_IDFieldSpecified As Boolean
        
        ''' <summary>
        ''' SYSID is Decimal here but Nullable(Of Long) in the account settings classes. With Option
        ''' Strict on, copying or comparing between them needs an explicit conversion such as CLng,
        ''' which rounds a fractional value and throws OverflowException outside the Long range.
        ''' </summary>
        Private sYSIDField As Decimal
        
        Private sYSIDFieldSpecified As Boolean
        
        ''' <summary>
        ''' ACCOUNT_TYPE is compared as a Decimal, so 1 and 1.0 are equal. No set of allowed values
        ''' is enforced in this class.
        ''' </summary>
        Private aCCOUNT_TYPEField As Decimal
        
        Private aCCOUNT_TYPEFieldSpecified As Boolean
        
        ''' <summary>
        ''' BALANCE keeps the amount as Decimal parses it from the XML text, so no binary
        ''' floating-point rounding is introduced. Check BALANCESpecified first, since an absent
        ''' element and a zero balance both read as 0.
        ''' </summary>
        Private bALANCEField As Decimal
        
        Private bALANCEFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BALANCE_ID() As Decimal
            Get
                Return Me.bALANCE_IDField
            End Get
            Set
                Me.bALANCE_IDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BALANCE_IDSpecified() As Boolean
            Get
                ' To read, use BALANCE_ID only when this is True. To write, assign BALANCE_ID and
                ' then set this to True, or the element is dropped from the output.
                Return Me.bALANCE_IDFieldSpecified
            End Get
            Set
                Me.bALANCE_IDFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set
                Me.sYSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SYSIDSpecified() As Boolean
            Get
                ' A SYSID of 0 with this flag False means the element was absent, not that the
                ' identifier is zero.
                Return Me.sYSIDFieldSpecified
            End Get
            Set
                Me.sYSIDFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ACCOUNT_TYPE() As Decimal
            Get
                Return Me.aCCOUNT_TYPEField
            End Get
            Set
                Me.aCCOUNT_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ACCOUNT_TYPESpecified() As Boolean
            Get
                ' This is the only sign that ACCOUNT_TYPE was actually sent, because the Decimal
                ' field reads 0 either way.
                Return Me.aCCOUNT_TYPEFieldSpecified
            End Get
            Set
                Me.aCCOUNT_TYPEFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BALANCE() As Decimal
            Get
                Return Me.bALANCEField
            End Get
            Set
                Me.bALANCEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BALANCESpecified() As Boolean
            Get
                ' If this is False, treat BALANCE as unknown rather than as a zero amount.
                Return Me.bALANCEFieldSpecified
            End Get
            Set
                Me.bALANCEFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getAccountHistoryByPinResponseReturn
        
        ''' <summary>
        ''' The same RequestInformation element again, mapped through its property to the separate
        ''' namespace.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Transaction results come as repeated InmateTransactionResults elements in the namespace
        ''' declared on the property, not in this class's namespace. Elements with that name in any
        ''' other namespace are not collected into the array.
        ''' </summary>
        Private inmateTransactionResultsField() As InmateTransactionResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("InmateTransactionResults", [Namespace]:="http://www.dsicdiiti.com/oms/inmateTransactionResults")>  _
        Public Property InmateTransactionResults() As InmateTransactionResults()
            Get
                ' Returns Nothing when the serializer assigned no array, so a Length check on its
                ' own can throw NullReferenceException.
                Return Me.inmateTransactionResultsField
            End Get
            Set
                Me.inmateTransactionResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getAccountSettingsByPinResponseReturn
        
        ''' <summary>
        ''' The same RequestInformation mapping as the other response classes.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' PrisonerAccountSettings is mapped as Unqualified, so it must appear with no namespace.
        ''' The same element placed in the service namespace would be skipped, and this field would
        ''' stay Nothing.
        ''' </summary>
        Private prisonerAccountSettingsField As getAccountSettingsByPinResponseReturnPrisonerAccountSettings
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property PrisonerAccountSettings() As getAccountSettingsByPinResponseReturnPrisonerAccountSettings
            Get
                Return Me.prisonerAccountSettingsField
            End Get
            Set
                Me.prisonerAccountSettingsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getAccountSettingsByPinResponseReturnPrisonerAccountSettings
        
        ''' <summary>
        ''' Nullable(Of Long) with IsNullable:=true replaces a Specified flag here. An element
        ''' marked xsi:nil reads as Nothing, an absent element also leaves Nothing, and Nothing is
        ''' written back as a nil element rather than left out.
        ''' </summary>
        Private sYSIDField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Kept as raw text with no date parsing, so whatever format the service sends passes
        ''' through unchanged. Any conversion to DateTime, and handling of text that doesn't parse,
        ''' is up to the caller.
        ''' </summary>
        Private lAST_ROOMBOARD_DATEField As String
        
        ''' <summary>
        ''' A String, not a Boolean, so callers compare its values as text. Nothing here trims or
        ''' normalises case.
        ''' </summary>
        Private eXCLUDE_EXTERNALField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property SYSID() As System.Nullable(Of Long)
            Get
                ' Check HasValue before reading Value, since Value on an empty Nullable throws
                ' InvalidOperationException.
                Return Me.sYSIDField
            End Get
            Set
                Me.sYSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property LAST_ROOMBOARD_DATE() As String
            Get
                Return Me.lAST_ROOMBOARD_DATEField
            End Get
            Set
                Me.lAST_ROOMBOARD_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property EXCLUDE_EXTERNAL() As String
            Get
                Return Me.eXCLUDE_EXTERNALField
            End Get
            Set
                Me.eXCLUDE_EXTERNALField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class updateAccountBalance2ResponseReturn
        
        ''' <summary>
        ''' Holds the RequestInformation element in its separate namespace, like the other response
        ''' classes.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Same layout as the getAccountBalance response, but typed with its own nested class.
        ''' Values can't be assigned between the two results without copying member by member.
        ''' </summary>
        Private inmateBalanceField As updateAccountBalance2ResponseReturnInmateBalance
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InmateBalance() As updateAccountBalance2ResponseReturnInmateBalance
            Get
                ' Returns Nothing when no InmateBalance element in this class's namespace was
                ' present in the response.
                Return Me.inmateBalanceField
            End Get
            Set
                Me.inmateBalanceField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class updateAccountBalance2ResponseReturnInmateBalance
        
        ''' <summary>
        ''' This class has the same field set as getAccountBalanceResponseReturnInmateBalance but is
        ''' a separate type. Code that handles both must copy each value together with its Specified
        ''' flag, because copying only the value leaves the flag False and the element is then not
        ''' written.
        ''' </summary>
        Private bALANCE_IDField As Decimal
        
        Private bALANCE_IDFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal like the other SYSID here, so the Option Strict conversion rules for the
        ''' settings classes' Nullable(Of Long) SYSID apply.
        ''' </summary>
        Private sYSIDField As Decimal
        
        Private sYSIDFieldSpecified As Boolean
        
        Private aCCOUNT_TYPEField As Decimal
        
        Private aCCOUNT_TYPEFieldSpecified As Boolean
        
        ''' <summary>
        ''' As in the other balance class, a zero here means nothing until BALANCESpecified confirms
        ''' the element arrived.
        ''' </summary>
        Private bALANCEField As Decimal
        
        Private bALANCEFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BALANCE_ID() As Decimal
            Get
                Return Me.bALANCE_IDField
            End Get
            Set
                ' Assigning the value does not touch BALANCE_IDSpecified; the two are independent
                ' fields.
                Me.bALANCE_IDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BALANCE_IDSpecified() As Boolean
            Get
                Return Me.bALANCE_IDFieldSpecified
            End Get
            Set
                ' The serializer sets this on read, and only it or the caller ever changes it.
                Me.bALANCE_IDFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set
                Me.sYSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SYSIDSpecified() As Boolean
            Get
                Return Me.sYSIDFieldSpecified
            End Get
            Set
                Me.sYSIDFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ACCOUNT_TYPE() As Decimal
            Get
                Return Me.aCCOUNT_TYPEField
            End Get
            Set
                Me.aCCOUNT_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ACCOUNT_TYPESpecified() As Boolean
            Get
                Return Me.aCCOUNT_TYPEFieldSpecified
            End Get
            Set
                Me.aCCOUNT_TYPEFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BALANCE() As Decimal
            Get
                Return Me.bALANCEField
            End Get
            Set
                Me.bALANCEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BALANCESpecified() As Boolean
            Get
                Return Me.bALANCEFieldSpecified
            End Get
            Set
                Me.bALANCEFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class postInmateTransactionByPinWithAddressResponseReturn
        
        ''' <summary>
        ''' Has the same ten members as the other post-transaction results. These classes share no
        ''' base type or interface, so common handling has to be written per class or done through
        ''' reflection.
        ''' </summary>
        Private inmateIDField As String
        
        Private inmateIDTypeField As String
        
        Private kcn_transIDField As String
        
        Private transCodeField As String
        
        ''' <summary>
        ''' Example: if tamt is set to 25.75 but tamtSpecified stays False, serializing this object
        ''' writes no tamt element; setting tamtSpecified to True makes it write 25.75.
        ''' </summary>
        Private tamtField As Decimal
        
        ''' <summary>
        ''' False by default on a new instance, so a value assigned to tamt alone is never sent.
        ''' </summary>
        Private tamtFieldSpecified As Boolean
        
        ''' <summary>
        ''' dsi_rnum follows the same rule: its value counts only when dsi_rnumFieldSpecified is
        ''' True.
        ''' </summary>
        Private dsi_rnumField As Decimal
        
        Private dsi_rnumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing when the response had no such element. The class does not distinguish an empty
        ''' string from an absent element beyond that.
        ''' </summary>
        Private dsi_errorCodeField As String
        
        Private dsi_errorDescField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kcn_transID() As String
            Get
                Return Me.kcn_transIDField
            End Get
            Set
                Me.kcn_transIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set
                Me.transCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                Return Me.tamtField
            End Get
            Set
                Me.tamtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                Return Me.tamtFieldSpecified
            End Get
            Set
                Me.tamtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set
                Me.dsi_rnumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set
                Me.dsi_errorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getAccountSettingsResponseReturn
        
        ''' <summary>
        ''' The same RequestInformation element as the by-PIN settings response, in its separate
        ''' namespace.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Typed with its own settings class even though the by-PIN response holds an identical
        ''' shape, so the two aren't interchangeable without copying.
        ''' </summary>
        Private prisonerAccountSettingsField As getAccountSettingsResponseReturnPrisonerAccountSettings
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property PrisonerAccountSettings() As getAccountSettingsResponseReturnPrisonerAccountSettings
            Get
                ' Nothing when no unqualified PrisonerAccountSettings element was present.
                Return Me.prisonerAccountSettingsField
            End Get
            Set
                Me.prisonerAccountSettingsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getAccountSettingsResponseReturnPrisonerAccountSettings
        
        ''' <summary>
        ''' Uses the nillable Nullable(Of Long) arrangement, so no Specified flag exists or is
        ''' needed; Nothing covers both nil and absent.
        ''' </summary>
        Private sYSIDField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Raw date text, passed through unparsed exactly as in the by-PIN settings class.
        ''' </summary>
        Private lAST_ROOMBOARD_DATEField As String
        
        ''' <summary>
        ''' Compared by callers as a string; nothing here maps it to a Boolean.
        ''' </summary>
        Private eXCLUDE_EXTERNALField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property SYSID() As System.Nullable(Of Long)
            Get
                ' Check HasValue before using Value, or an InvalidOperationException follows when
                ' the element was nil or absent.
                Return Me.sYSIDField
            End Get
            Set
                Me.sYSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property LAST_ROOMBOARD_DATE() As String
            Get
                Return Me.lAST_ROOMBOARD_DATEField
            End Get
            Set
                Me.lAST_ROOMBOARD_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property EXCLUDE_EXTERNAL() As String
            Get
                Return Me.eXCLUDE_EXTERNALField
            End Get
            Set
                Me.eXCLUDE_EXTERNALField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class postInmateTransactionByPCPWithDepfromResponseReturn
        
        ''' <summary>
        ''' Same member set and XML mapping as the other post-transaction results, repeated as an
        ''' independent type.
        ''' </summary>
        Private inmateIDField As String
        
        Private inmateIDTypeField As String
        
        Private kcn_transIDField As String
        
        Private transCodeField As String
        
        ''' <summary>
        ''' Read tamt only together with tamtSpecified; a 0 here with the flag False means the
        ''' element was missing.
        ''' </summary>
        Private tamtField As Decimal
        
        Private tamtFieldSpecified As Boolean
        
        ''' <summary>
        ''' dsi_rnum keeps the Decimal exactly as parsed, and dsi_rnumFieldSpecified tells whether
        ''' it was present.
        ''' </summary>
        Private dsi_rnumField As Decimal
        
        Private dsi_rnumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Free-form text returned as is; any code-to-meaning mapping lives outside this class.
        ''' </summary>
        Private dsi_errorCodeField As String
        
        Private dsi_errorDescField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kcn_transID() As String
            Get
                Return Me.kcn_transIDField
            End Get
            Set
                Me.kcn_transIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set
                Me.transCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                ' Returns the stored Decimal even when tamtSpecified is False, in which case it is
                ' just the default 0 or a value assigned earlier.
                Return Me.tamtField
            End Get
            Set
                Me.tamtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                Return Me.tamtFieldSpecified
            End Get
            Set
                Me.tamtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set
                Me.dsi_rnumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set
                Me.dsi_errorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class postInmateTransactionByPCPWithAddressResponseReturn
        
        ''' <summary>
        ''' Another copy of the post-transaction result layout, with unqualified elements in the
        ''' same order and the same Specified flags.
        ''' </summary>
        Private inmateIDField As String
        
        Private inmateIDTypeField As String
        
        Private kcn_transIDField As String
        
        Private transCodeField As String
        
        ''' <summary>
        ''' On read, a missing tamt element leaves both this field and its flag at their defaults of
        ''' 0 and False.
        ''' </summary>
        Private tamtField As Decimal
        
        Private tamtFieldSpecified As Boolean
        
        ''' <summary>
        ''' As with tamt, the paired flag below is the only way to tell a sent 0 from an omitted
        ''' element.
        ''' </summary>
        Private dsi_rnumField As Decimal
        
        Private dsi_rnumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing unless the response carried this element; empty text reads as an empty string,
        ''' not Nothing.
        ''' </summary>
        Private dsi_errorCodeField As String
        
        Private dsi_errorDescField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kcn_transID() As String
            Get
                Return Me.kcn_transIDField
            End Get
            Set
                Me.kcn_transIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set
                Me.transCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                Return Me.tamtField
            End Get
            Set
                Me.tamtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                Return Me.tamtFieldSpecified
            End Get
            Set
                ' Set together with tamt when building this object by hand, or tamt is left out of
                ' the output.
                Me.tamtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set
                Me.dsi_rnumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set
                Me.dsi_errorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class postInmateTransactionWithDepfromResponseReturn
        
        ''' <summary>
        ''' The last of the post-transaction result types; it shares its members and mapping with
        ''' the others but no code with them.
        ''' </summary>
        Private inmateIDField As String
        
        Private inmateIDTypeField As String
        
        Private kcn_transIDField As String
        
        Private transCodeField As String
        
        ''' <summary>
        ''' Holds the amount as Decimal, with tamtFieldSpecified recording whether the element was
        ''' present.
        ''' </summary>
        Private tamtField As Decimal
        
        Private tamtFieldSpecified As Boolean
        
        ''' <summary>
        ''' dsi_rnum again needs its Specified flag checked, because 0 is also the value after an
        ''' absent element.
        ''' </summary>
        Private dsi_rnumField As Decimal
        
        Private dsi_rnumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Error text arrives unparsed; any decision on whether the posting failed is made by the
        ''' caller.
        ''' </summary>
        Private dsi_errorCodeField As String
        
        Private dsi_errorDescField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kcn_transID() As String
            Get
                Return Me.kcn_transIDField
            End Get
            Set
                Me.kcn_transIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set
                Me.transCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                Return Me.tamtField
            End Get
            Set
                Me.tamtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                Return Me.tamtFieldSpecified
            End Get
            Set
                Me.tamtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set
                Me.dsi_rnumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set
                ' The serializer sets this to True while reading dsi_rnum. A caller that clears it
                ' suppresses dsi_rnum on output even if the value is non-zero.
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set
                Me.dsi_errorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorDesc() As String
            Get
                Return Me.dsi_errorDescField
            End Get
            Set
                ' Stores the description string as given, with no length limit or trimming applied
                ' here.
                Me.dsi_errorDescField = value
            End Set
        End Property
    End Class
    
End Namespace
