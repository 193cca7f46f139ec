' Holds plain data classes that XmlSerializer maps to and from the XML bodies of web-service calls
' about account balances, balance updates and transaction history; none of them has logic beyond
' field-backed properties. Request objects flow outward: UpdateAccountBalanceRequest2 inherits
' SecurityToken from securityKeyBaseRequest, and the XmlInclude attributes on the abstract bases
' let a member typed as a base carry that subclass. Response objects flow inward: the
' ResponseReturn wrappers pair a RequestInformation error block with nested result classes.
' Optional numbers are a value plus an XmlIgnore'd Specified flag that the serializer reads on
' write and sets on read, so builders must set both and readers must check the flag. Element names
' come from property names and namespaces from the attributes, so renaming a property or editing a
' namespace changes the XML format.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OMSAccountingService

    ''' <summary>
    ''' Outer result of an account-history query: one RequestInformation block for errors about the
    ''' call as a whole, plus per-transaction result entries. AnonymousType:=True makes the
    ''' serializer treat this as an inline type with no schema type name of its own, so it is bound
    ''' through the element that contains it rather than by an xsi:type name. Serializable and
    ''' DebuggerStepThrough affect only runtime serialization and debugger stepping; XmlSerializer
    ''' does not use them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getAccountHistoryByPCPResponseReturn

        ''' <summary>
        ''' Call-level status; it stays Nothing when the response has no matching RequestInformation
        ''' element, so code must check it for Nothing before reading its error fields.
        ''' </summary>
        Private requestInformationField As RequestInformation

        ''' <summary>
        ''' The setter stores the caller's array reference as given, so later changes to that
        ''' array's entries show through this property.
        ''' </summary>
        Private inmateTransactionResultsField() As InmateTransactionResults

        ''' <summary>
        ''' The element is written under the property name in the same namespace that the
        ''' RequestInformation class declares for itself, not in this class's namespace. An element
        ''' in any other namespace is treated as unknown and skipped, leaving the property Nothing
        ''' without an error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set(ByVal value As RequestInformation)
                Me.requestInformationField = value
            End Set
        End Property

        ''' <summary>
        ''' Because this is XmlElement and not XmlArray, the items are written flat: each entry
        ''' becomes its own InmateTransactionResults element directly under this object, with no
        ''' wrapper around the list. Three history entries therefore appear as three sibling
        ''' elements, all in the namespace given here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("InmateTransactionResults", [Namespace]:="http://www.dsicdiiti.com/oms/inmateTransactionResults")>  _
        Public Property InmateTransactionResults() As InmateTransactionResults()
            Get
                Return Me.inmateTransactionResultsField
            End Get
            Set(ByVal value() As InmateTransactionResults)
                Me.inmateTransactionResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Error block shared by the history and balance-update responses. Neither property has a Form
    ''' or Namespace setting, so ErrorCode and ErrorText are qualified with the namespace declared
    ''' on this type, unlike the Unqualified elements most other classes here use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
    Public Class RequestInformation

        Private errorCodeField As String

        Private errorTextField As String

        ''' <summary>
        ''' A missing element leaves this Nothing while an empty element gives an empty string, so
        ''' code that tests for "no error" has to treat both cases.
        ''' </summary>
        Public Property ErrorCode() As String
            Get
                Return Me.errorCodeField
            End Get
            Set(ByVal value As String)
                Me.errorCodeField = value
            End Set
        End Property

        Public Property ErrorText() As String
            Get
                Return Me.errorTextField
            End Get
            Set(ByVal value As String)
                Me.errorTextField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifier pair placed in UpdateAccountBalanceRequest2's InmateIdentifier list: a string
    ''' value plus an inmateIdentifierTypeEnum value. Unlike the anonymous response types, this one
    ''' is a named schema type in the service namespace, so it can also be referenced by type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class InmateID

        Private inmateIDValueField As String

        Private inmateIDTypeField As inmateIdentifierTypeEnum

        ''' <summary>
        ''' IsNullable:=True makes a Nothing value go out as an empty element marked xsi:nil="true"
        ''' instead of being dropped, so this element is present in every serialized InmateID.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property InmateIDValue() As String
            Get
                Return Me.inmateIDValueField
            End Get
            Set(ByVal value As String)
                Me.inmateIDValueField = value
            End Set
        End Property

        ''' <summary>
        ''' An enum is a value type with no Specified companion, so this element is written every
        ''' time, using whatever the field holds; an InmateID whose type was never assigned sends
        ''' the enum's zero value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InmateIDType() As inmateIdentifierTypeEnum
            Get
                Return Me.inmateIDTypeField
            End Get
            Set(ByVal value As inmateIdentifierTypeEnum)
                Me.inmateIDTypeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Abstract, member-less root of the request hierarchy. The XmlInclude attributes list the
    ''' subclasses the serializer must know when a member or parameter is typed as baseRequest; such
    ''' an object is then written with an xsi:type attribute naming its concrete type. A new request
    ''' subclass needs its own XmlInclude here, or serializing it through a baseRequest reference
    ''' throws InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(securityKeyBaseRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UpdateAccountBalanceRequest2)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public MustInherit Class baseRequest
    End Class

    ''' <summary>
    ''' Abstract middle layer that gives every request derived from it a SecurityToken. It repeats
    ''' the XmlInclude for UpdateAccountBalanceRequest2 so members typed as securityKeyBaseRequest
    ''' also accept that subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UpdateAccountBalanceRequest2)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public MustInherit Class securityKeyBaseRequest
        Inherits baseRequest

        ''' <summary>
        ''' Inherited by UpdateAccountBalanceRequest2; the token is held and sent exactly as the
        ''' caller supplies it, with no encoding or checking here.
        ''' </summary>
        Private securityTokenField As String

        ''' <summary>
        ''' Written unqualified and, since the serializer emits base-class members before derived
        ''' ones, ahead of the subclass's own elements. No IsNullable is set, so a Nothing token
        ''' produces no element at all rather than a nil one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set(ByVal value As String)
                Me.securityTokenField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Balance-update request that inherits SecurityToken and adds an account ID, a balance and a
    ''' list of identifiers. It sits in the baseRequest hierarchy, unlike the separate
    ''' UpdateAccountBalanceRequest class, which declares its own SecurityToken and carries an
    ''' amount and a system ID instead of an identifier list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class UpdateAccountBalanceRequest2
        Inherits securityKeyBaseRequest

        Private accountIDField As String

        ''' <summary>
        ''' Balance has no Specified flag, so it is serialized every time; an instance whose balance
        ''' was never set sends 0, which the receiver cannot tell apart from a real zero.
        ''' </summary>
        Private balanceField As Decimal

        ''' <summary>
        ''' Backing array for the nested identifier list; the setter keeps the caller's reference
        ''' rather than a copy.
        ''' </summary>
        Private inmateIdentifierField() As InmateID

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AccountID() As String
            Get
                Return Me.accountIDField
            End Get
            Set(ByVal value As String)
                Me.accountIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Balance() As Decimal
            Get
                Return Me.balanceField
            End Get
            Set(ByVal value As Decimal)
                Me.balanceField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArray plus XmlArrayItem nest the list: one InmateIdentifier wrapper element holds one
        ''' InmateIDList element per InmateID. Two identifiers give a wrapper with two InmateIDList
        ''' children, an empty array gives an empty wrapper, and Nothing gives no wrapper at all.
        ''' IsNullable:=False on the items means Nothing entries inside the array are not written as
        ''' nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("InmateIDList", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property InmateIdentifier() As InmateID()
            Get
                Return Me.inmateIdentifierField
            End Get
            Set(ByVal value() As InmateID)
                Me.inmateIdentifierField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Balance record for one account. Every member except Description is a value type paired with
    ''' a Specified flag: on write the serializer emits Balance only if BalanceSpecified is True,
    ''' and on read it sets BalanceSpecified to True when a Balance element was present. Setting
    ''' Balance to 12.50 without setting BalanceSpecified therefore sends nothing for the balance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class InmateAccountBalance

        Private descriptionField As String

        Private balanceField As Decimal

        ''' <summary>
        ''' False by default, so a freshly created instance serializes only Description, and that
        ''' only when Description is not Nothing.
        ''' </summary>
        Private balanceFieldSpecified As Boolean

        Private availableBalanceField As Decimal

        Private availableBalanceFieldSpecified As Boolean

        ''' <summary>
        ''' AccountID and SystemID are Long here, while UpdateAccountBalanceRequest carries
        ''' same-named values as strings and updateAccountBalanceResponseReturnInmateBalance carries
        ''' SYSID as Decimal, so code that moves values between these classes has to convert them.
        ''' </summary>
        Private accountIDField As Long

        Private accountIDFieldSpecified As Boolean

        Private systemIDField As Long

        Private systemIDFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(ByVal value As String)
                Me.descriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Balance() As Decimal
            Get
                Return Me.balanceField
            End Get
            Set(ByVal value As Decimal)
                Me.balanceField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. It is tied to Balance only by the name
        ''' Balance plus "Specified", so renaming either property breaks the pairing without any
        ''' error and Balance then becomes an always-written element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BalanceSpecified() As Boolean
            Get
                Return Me.balanceFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.balanceFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AvailableBalance() As Decimal
            Get
                Return Me.availableBalanceField
            End Get
            Set(ByVal value As Decimal)
                Me.availableBalanceField = value
            End Set
        End Property

        ''' <summary>
        ''' Same pairing as BalanceSpecified: AvailableBalance is read or written only as this flag
        ''' says.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AvailableBalanceSpecified() As Boolean
            Get
                Return Me.availableBalanceFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.availableBalanceFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AccountID() As Long
            Get
                Return Me.accountIDField
            End Get
            Set(ByVal value As Long)
                Me.accountIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AccountIDSpecified() As Boolean
            Get
                Return Me.accountIDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.accountIDFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SystemID() As Long
            Get
                Return Me.systemIDField
            End Get
            Set(ByVal value As Long)
                Me.systemIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SystemIDSpecified() As Boolean
            Get
                Return Me.systemIDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.systemIDFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Standalone balance-update request: it does not inherit from baseRequest, so the XmlInclude
    ''' lists on those bases do not cover it and it cannot be passed where a baseRequest is
    ''' expected. All four members are written as unqualified elements named after the properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class UpdateAccountBalanceRequest

        ''' <summary>
        ''' Declared here directly rather than inherited, so changes to
        ''' securityKeyBaseRequest.SecurityToken do not affect this class.
        ''' </summary>
        Private securityTokenField As String

        ''' <summary>
        ''' SystemID and AccountID are strings, so formatting such as leading zeros reaches the
        ''' service exactly as the caller writes it, and no numeric range check is made.
        ''' </summary>
        Private systemIDField As String

        Private amountField As Decimal

        Private accountIDField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set(ByVal value As String)
                Me.securityTokenField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SystemID() As String
            Get
                Return Me.systemIDField
            End Get
            Set(ByVal value As String)
                Me.systemIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Amount has no Specified flag and is always sent; an unset Amount goes out as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set(ByVal value As Decimal)
                Me.amountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AccountID() As String
            Get
                Return Me.accountIDField
            End Get
            Set(ByVal value As String)
                Me.accountIDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of the history response: a per-transaction error code and text plus the
    ''' transaction details. Like RequestInformation, its properties have no Form setting, so the
    ''' three child elements are qualified with this type's namespace. An entry whose detail element
    ''' is missing has InmateTransaction left Nothing even when the error fields are filled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dsicdiiti.com/oms/inmateTransactionResults")>  _
    Public Class InmateTransactionResults

        Private transactionErrorCodeField As String

        Private transactionErrorTextField As String

        ''' <summary>
        ''' Single nested record per entry, not an array; Nothing when the detail element is absent.
        ''' </summary>
        Private inmateTransactionField As InmateTransactionResultsInmateTransaction

        Public Property TransactionErrorCode() As String
            Get
                Return Me.transactionErrorCodeField
            End Get
            Set(ByVal value As String)
                Me.transactionErrorCodeField = value
            End Set
        End Property

        Public Property TransactionErrorText() As String
            Get
                Return Me.transactionErrorTextField
            End Get
            Set(ByVal value As String)
                Me.transactionErrorTextField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name is the property name, InmateTransaction, not the longer class name.
        ''' </summary>
        Public Property InmateTransaction() As InmateTransactionResultsInmateTransaction
            Get
                Return Me.inmateTransactionField
            End Get
            Set(ByVal value As InmateTransactionResultsInmateTransaction)
                Me.inmateTransactionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Detail record of one transaction. Every Decimal member has a Specified companion and is
    ''' meaningful only when that flag is True; string members have none and are Nothing when their
    ''' element is missing. TDATE and BACKDATE are kept as raw strings, so any date comparison or
    ''' sorting must first parse them in whatever format the service sends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dsicdiiti.com/oms/inmateTransactionResults")>  _
    Public Class InmateTransactionResultsInmateTransaction

        ''' <summary>
        ''' Decimal even for identifier-like values; turning one into an integer type needs an
        ''' explicit conversion, which throws OverflowException for values outside that type's
        ''' range.
        ''' </summary>
        Private pTF_IDField As Decimal

        ''' <summary>
        ''' Set to True by the serializer only when a PTF_ID element was read; a response without it
        ''' leaves PTF_ID at 0 and this flag False, which is how absence is told apart from a real
        ''' 0.
        ''' </summary>
        Private pTF_IDFieldSpecified As Boolean

        Private sYSIDField As Decimal

        Private sYSIDFieldSpecified As Boolean

        Private dLNField As String

        ''' <summary>
        ''' Kept as text with no format checking, so values pass through exactly as received.
        ''' </summary>
        Private tDATEField As String

        Private tAMTField As Decimal

        Private tAMTFieldSpecified As Boolean

        Private tRANSCODEField As Decimal

        Private tRANSCODEFieldSpecified As Boolean

        Private dEPFROMField As String

        Private dEPCKField As String

        Private cCODEField As String

        Private tAXAMTField As Decimal

        Private tAXAMTFieldSpecified As Boolean

        Private tISTAXField As String

        Private eMPIDField As String

        Private rNUMField As String

        Private rEVERSEDField As String

        Private bALATBEGField As Decimal

        Private bALATBEGFieldSpecified As Boolean

        Private jLOCATField As String

        Private oFFRNUMField As String

        Private bACKDATEField As String

        Private rEVOFFIDField As String

        Private bATCHVEROFFField As String

        Private bATCHNUMField As Decimal

        Private bATCHNUMFieldSpecified As Boolean

        Private bATCH_DESCField As String

        Private aCCOUNT_TYPEField As Decimal

        Private aCCOUNT_TYPEFieldSpecified As Boolean

        Private zERO_TRANSACTIONField As String

        Private aVAILABLE_BEFOREField As Decimal

        Private aVAILABLE_BEFOREFieldSpecified As Boolean

        Private cOST_REC_BEFOREField As Decimal

        Private cOST_REC_BEFOREFieldSpecified As Boolean

        Private tO_COST_REC_ONLYField As String

        Private gL_LINKField As String

        Private mEMOField As String

        Private cASE_NUMBERField As String

        Private cOMMISSARYField As String

        Private dEPOSIT_METHODField As String

        Private pINField As String

        Private pHONE_TXField As String

        Private hOLD_TRANSField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property PTF_ID() As Decimal
            Get
                Return Me.pTF_IDField
            End Get
            Set(ByVal value As Decimal)
                Me.pTF_IDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PTF_IDSpecified() As Boolean
            Get
                Return Me.pTF_IDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.pTF_IDFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set(ByVal value As Decimal)
                Me.sYSIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SYSIDSpecified() As Boolean
            Get
                Return Me.sYSIDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sYSIDFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DLN() As String
            Get
                Return Me.dLNField
            End Get
            Set(ByVal value As String)
                Me.dLNField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TDATE() As String
            Get
                Return Me.tDATEField
            End Get
            Set(ByVal value As String)
                Me.tDATEField = value
            End Set
        End Property

        ''' <summary>
        ''' When TAMTSpecified is False, the 0 held here means the element was missing, not that the
        ''' amount was zero, so totals should skip such entries or treat them separately.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TAMT() As Decimal
            Get
                Return Me.tAMTField
            End Get
            Set(ByVal value As Decimal)
                Me.tAMTField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TAMTSpecified() As Boolean
            Get
                Return Me.tAMTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tAMTFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TRANSCODE() As Decimal
            Get
                Return Me.tRANSCODEField
            End Get
            Set(ByVal value As Decimal)
                Me.tRANSCODEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TRANSCODESpecified() As Boolean
            Get
                Return Me.tRANSCODEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tRANSCODEFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DEPFROM() As String
            Get
                Return Me.dEPFROMField
            End Get
            Set(ByVal value As String)
                Me.dEPFROMField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DEPCK() As String
            Get
                Return Me.dEPCKField
            End Get
            Set(ByVal value As String)
                Me.dEPCKField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CCODE() As String
            Get
                Return Me.cCODEField
            End Get
            Set(ByVal value As String)
                Me.cCODEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TAXAMT() As Decimal
            Get
                Return Me.tAXAMTField
            End Get
            Set(ByVal value As Decimal)
                Me.tAXAMTField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TAXAMTSpecified() As Boolean
            Get
                Return Me.tAXAMTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tAXAMTFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TISTAX() As String
            Get
                Return Me.tISTAXField
            End Get
            Set(ByVal value As String)
                Me.tISTAXField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property EMPID() As String
            Get
                Return Me.eMPIDField
            End Get
            Set(ByVal value As String)
                Me.eMPIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property RNUM() As String
            Get
                Return Me.rNUMField
            End Get
            Set(ByVal value As String)
                Me.rNUMField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property REVERSED() As String
            Get
                Return Me.rEVERSEDField
            End Get
            Set(ByVal value As String)
                Me.rEVERSEDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BALATBEG() As Decimal
            Get
                Return Me.bALATBEGField
            End Get
            Set(ByVal value As Decimal)
                Me.bALATBEGField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BALATBEGSpecified() As Boolean
            Get
                Return Me.bALATBEGFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.bALATBEGFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property JLOCAT() As String
            Get
                Return Me.jLOCATField
            End Get
            Set(ByVal value As String)
                Me.jLOCATField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property OFFRNUM() As String
            Get
                Return Me.oFFRNUMField
            End Get
            Set(ByVal value As String)
                Me.oFFRNUMField = value
            End Set
        End Property

        ''' <summary>
        ''' Like TDATE, a raw string; comparing two of these as strings orders them by characters,
        ''' not by date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BACKDATE() As String
            Get
                Return Me.bACKDATEField
            End Get
            Set(ByVal value As String)
                Me.bACKDATEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property REVOFFID() As String
            Get
                Return Me.rEVOFFIDField
            End Get
            Set(ByVal value As String)
                Me.rEVOFFIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BATCHVEROFF() As String
            Get
                Return Me.bATCHVEROFFField
            End Get
            Set(ByVal value As String)
                Me.bATCHVEROFFField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BATCHNUM() As Decimal
            Get
                Return Me.bATCHNUMField
            End Get
            Set(ByVal value As Decimal)
                Me.bATCHNUMField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BATCHNUMSpecified() As Boolean
            Get
                Return Me.bATCHNUMFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.bATCHNUMFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BATCH_DESC() As String
            Get
                Return Me.bATCH_DESCField
            End Get
            Set(ByVal value As String)
                Me.bATCH_DESCField = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal with a Specified flag, the same type as ACCOUNT_TYPE in
        ''' updateAccountBalanceResponseReturnInmateBalance, so values copy between the two without
        ''' conversion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ACCOUNT_TYPE() As Decimal
            Get
                Return Me.aCCOUNT_TYPEField
            End Get
            Set(ByVal value As Decimal)
                Me.aCCOUNT_TYPEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ACCOUNT_TYPESpecified() As Boolean
            Get
                Return Me.aCCOUNT_TYPEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.aCCOUNT_TYPEFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Plain string; nothing here converts it to Boolean, so callers compare the raw text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ZERO_TRANSACTION() As String
            Get
                Return Me.zERO_TRANSACTIONField
            End Get
            Set(ByVal value As String)
                Me.zERO_TRANSACTIONField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AVAILABLE_BEFORE() As Decimal
            Get
                Return Me.aVAILABLE_BEFOREField
            End Get
            Set(ByVal value As Decimal)
                Me.aVAILABLE_BEFOREField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AVAILABLE_BEFORESpecified() As Boolean
            Get
                Return Me.aVAILABLE_BEFOREFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.aVAILABLE_BEFOREFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property COST_REC_BEFORE() As Decimal
            Get
                Return Me.cOST_REC_BEFOREField
            End Get
            Set(ByVal value As Decimal)
                Me.cOST_REC_BEFOREField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property COST_REC_BEFORESpecified() As Boolean
            Get
                Return Me.cOST_REC_BEFOREFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cOST_REC_BEFOREFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TO_COST_REC_ONLY() As String
            Get
                Return Me.tO_COST_REC_ONLYField
            End Get
            Set(ByVal value As String)
                Me.tO_COST_REC_ONLYField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property GL_LINK() As String
            Get
                Return Me.gL_LINKField
            End Get
            Set(ByVal value As String)
                Me.gL_LINKField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MEMO() As String
            Get
                Return Me.mEMOField
            End Get
            Set(ByVal value As String)
                Me.mEMOField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CASE_NUMBER() As String
            Get
                Return Me.cASE_NUMBERField
            End Get
            Set(ByVal value As String)
                Me.cASE_NUMBERField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property COMMISSARY() As String
            Get
                Return Me.cOMMISSARYField
            End Get
            Set(ByVal value As String)
                Me.cOMMISSARYField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DEPOSIT_METHOD() As String
            Get
                Return Me.dEPOSIT_METHODField
            End Get
            Set(ByVal value As String)
                Me.dEPOSIT_METHODField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property PIN() As String
            Get
                Return Me.pINField
            End Get
            Set(ByVal value As String)
                Me.pINField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property PHONE_TX() As String
            Get
                Return Me.pHONE_TXField
            End Get
            Set(ByVal value As String)
                Me.pHONE_TXField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property HOLD_TRANS() As String
            Get
                Return Me.hOLD_TRANSField
            End Get
            Set(ByVal value As String)
                Me.hOLD_TRANSField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result of posting one transaction: echoed identifier and type strings, a transaction ID and
    ''' code, then the amount, a result number and error fields. Property names are lower or mixed
    ''' case and serve directly as element names, which XML matches case-sensitively, so inmateID
    ''' here and an InmateID element elsewhere are different elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class postInmateTransactionWithAddressResponseReturn

        Private inmateIDField As String

        Private inmateIDTypeField As String

        Private kcn_transIDField As String

        Private transCodeField As String

        ''' <summary>
        ''' tamt and dsi_rnum are the only value-type members of this class; each pairs with its own
        ''' Specified flag and is meaningful only when that flag is True.
        ''' </summary>
        Private tamtField As Decimal

        Private tamtFieldSpecified As Boolean

        Private dsi_rnumField As Decimal

        Private dsi_rnumFieldSpecified As Boolean

        Private dsi_errorCodeField As String

        Private dsi_errorDescField As String

        ''' <summary>
        ''' Renaming this property to match the casing used in other classes would change the
        ''' element name and stop it binding to the response.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set(ByVal value As String)
                Me.inmateIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inmateIDType() As String
            Get
                Return Me.inmateIDTypeField
            End Get
            Set(ByVal value As String)
                Me.inmateIDTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kcn_transID() As String
            Get
                Return Me.kcn_transIDField
            End Get
            Set(ByVal value As String)
                Me.kcn_transIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transCode() As String
            Get
                Return Me.transCodeField
            End Get
            Set(ByVal value As String)
                Me.transCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tamt() As Decimal
            Get
                Return Me.tamtField
            End Get
            Set(ByVal value As Decimal)
                Me.tamtField = value
            End Set
        End Property

        ''' <summary>
        ''' False after reading a response with no tamt element, in which case tamt holds 0 rather
        ''' than a posted amount.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tamtSpecified() As Boolean
            Get
                Return Me.tamtFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tamtFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_rnum() As Decimal
            Get
                Return Me.dsi_rnumField
            End Get
            Set(ByVal value As Decimal)
                Me.dsi_rnumField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dsi_rnumSpecified() As Boolean
            Get
                Return Me.dsi_rnumFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.dsi_rnumFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' dsi_errorCode and dsi_errorDesc are unparsed strings; a missing element leaves Nothing
        ''' and an empty one leaves an empty string, so code testing them should handle both.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorCode() As String
            Get
                Return Me.dsi_errorCodeField
            End Get
            Set(ByVal value As String)
                Me.dsi_errorCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dsi_errorDesc() As String
            Get
                Return Me.dsi_errorDescField
            End Get
            Set(ByVal value As String)
                Me.dsi_errorDescField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Balance-update response: the same RequestInformation error block used by the history
    ''' response, plus one balance record. The error block is bound only in its own namespace, while
    ''' InmateBalance has no attribute and is qualified with this type's namespace under its
    ''' property name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class updateAccountBalanceResponseReturn

        ''' <summary>
        ''' Shares the RequestInformation class with getAccountHistoryByPCPResponseReturn, so error
        ''' handling written for one response type works unchanged for the other.
        ''' </summary>
        Private requestInformationField As RequestInformation

        Private inmateBalanceField As updateAccountBalanceResponseReturnInmateBalance

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set(ByVal value As RequestInformation)
                Me.requestInformationField = value
            End Set
        End Property

        ''' <summary>
        ''' A single object, not an array; it is Nothing when the response has no InmateBalance
        ''' element, for instance when only an error block comes back.
        ''' </summary>
        Public Property InmateBalance() As updateAccountBalanceResponseReturnInmateBalance
            Get
                Return Me.inmateBalanceField
            End Get
            Set(ByVal value As updateAccountBalanceResponseReturnInmateBalance)
                Me.inmateBalanceField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Balance record returned by the update. All four members are Decimal with Specified flags, so
    ''' a reader must check BALANCESpecified before using BALANCE. The member names and types differ
    ''' from InmateAccountBalance (BALANCE versus Balance, Decimal SYSID versus Long SystemID), so
    ''' the two classes do not map onto each other without explicit copying and conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class updateAccountBalanceResponseReturnInmateBalance

        Private bALANCE_IDField As Decimal

        Private bALANCE_IDFieldSpecified As Boolean

        Private sYSIDField As Decimal

        Private sYSIDFieldSpecified As Boolean

        Private aCCOUNT_TYPEField As Decimal

        Private aCCOUNT_TYPEFieldSpecified As Boolean

        Private bALANCEField As Decimal

        Private bALANCEFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BALANCE_ID() As Decimal
            Get
                Return Me.bALANCE_IDField
            End Get
            Set(ByVal value As Decimal)
                Me.bALANCE_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' Set by the serializer only when BALANCE_ID was present in the response; otherwise
        ''' BALANCE_ID stays 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BALANCE_IDSpecified() As Boolean
            Get
                Return Me.bALANCE_IDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.bALANCE_IDFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set(ByVal value As Decimal)
                Me.sYSIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SYSIDSpecified() As Boolean
            Get
                Return Me.sYSIDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sYSIDFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ACCOUNT_TYPE() As Decimal
            Get
                Return Me.aCCOUNT_TYPEField
            End Get
            Set(ByVal value As Decimal)
                Me.aCCOUNT_TYPEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ACCOUNT_TYPESpecified() As Boolean
            Get
                Return Me.aCCOUNT_TYPEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.aCCOUNT_TYPEFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' When building this object by hand, for example to stub a response in a test, set
        ''' BALANCESpecified to True along with BALANCE, or serializing it drops the balance
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BALANCE() As Decimal
            Get
                Return Me.bALANCEField
            End Get
            Set(ByVal value As Decimal)
                Me.bALANCEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BALANCESpecified() As Boolean
            Get
                Return Me.bALANCEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.bALANCEFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
