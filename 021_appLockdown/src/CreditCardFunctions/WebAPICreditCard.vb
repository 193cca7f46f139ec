' Defines plain data classes that the .NET XmlSerializer maps to and from XML elements in fixed
' XML namespaces: stored payment methods with billing details, a settlement request and its reply,
' a debit-card error record, the reply from removing subscription methods, a card block status, a
' bank account code and per-Bin counts. Each class is private fields behind Get/Set properties
' with no logic, so values pass unchanged between calling code and the serializer. Each value-type
' property is paired with a Boolean ...Specified property that the serializer checks before
' writing the element and sets when it reads one, so callers must set both for a value to go out.
' String properties marked IsNullable are written as nil elements when Nothing, while unmarked
' strings are left out. RemoveAllMethodsAsSubscriptionResponse nests a WSPaymentMethod, so the two
' are read and written together.
Imports System.ServiceModel

Namespace CreditCardFunctions
#Region " Credit Cards "
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>
    Partial Public Class WSPaymentMethod

        ''' <summary>
        ''' The fields hold exactly what the properties were last set to; no property trims,
        ''' validates or defaults a value, so a Nothing string stays Nothing and every Boolean in a
        ''' new instance starts False. Members are declared in alphabetical order, and adding one
        ''' out of that order changes the element sequence the serializer writes.
        ''' </summary>
        Private address1Field As String
        Private address2Field As String
        Private cityField As String
        Private exMonthField As String
        Private exYearField As String
        Private firstNameField As String
        Private isSubscriptionMethodField As Boolean
        ''' <summary>
        ''' Starts False, so a new WSPaymentMethod leaves IsSubscriptionMethod out of the XML even
        ''' after isSubscriptionMethodField is set True, until this flag is also set.
        ''' </summary>
        Private isSubscriptionMethodFieldSpecified As Boolean
        Private lastNameField As String
        Private maskedAccountField As String
        Private middleNameField As String
        Private nameField As String
        Private paymentTicketField As String
        Private stateField As String
        Private suffixField As String
        Private threeDsBIN_NoDisplayOrPermStorageField As String
        Private typeField As PaymentMethodPaymentMethodTypes
        Private typeFieldSpecified As Boolean
        Private zIPField As String

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor to create the object before it
        ''' fills the properties from XML; dropping this one while adding only constructors with
        ''' parameters would break reading.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' IsNullable:=True makes a Nothing value serialize as an empty element marked
        ''' xsi:nil="true" instead of being left out, and reading such an element gives Nothing
        ''' back.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Address1() As String
            Get
                Return address1Field
            End Get
            Set(value As String)
                address1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Address2() As String
            Get
                Return address2Field
            End Get
            Set(value As String)
                address2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property City() As String
            Get
                Return cityField
            End Get
            Set(value As String)
                cityField = value
            End Set
        End Property

        ''' <summary>
        ''' ExMonth is kept as text, so a value such as "03" keeps its leading zero and nothing here
        ''' checks its range; ExYear below passes through the same way.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ExMonth() As String
            Get
                Return exMonthField
            End Get
            Set(value As String)
                exMonthField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ExYear() As String
            Get
                Return exYearField
            End Get
            Set(value As String)
                exYearField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property FirstName() As String
            Get
                Return firstNameField
            End Get
            Set(value As String)
                firstNameField = value
            End Set
        End Property

        ''' <summary>
        ''' A Boolean can't be Nothing, so IsNullable doesn't apply; whether the value is written
        ''' depends only on IsSubscriptionMethodSpecified. With IsSubscriptionMethod = True and the
        ''' flag False, the XML carries no element for it at all.
        ''' </summary>
        Public Property IsSubscriptionMethod() As Boolean
            Get
                Return isSubscriptionMethodField
            End Get
            Set(value As Boolean)
                isSubscriptionMethodField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; the serializer recognises the Name plus
        ''' Specified pairing by convention, checks the flag before writing IsSubscriptionMethod and
        ''' sets it True when that element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property IsSubscriptionMethodSpecified() As Boolean
            Get
                Return isSubscriptionMethodFieldSpecified
            End Get
            Set(value As Boolean)
                isSubscriptionMethodFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property LastName() As String
            Get
                Return lastNameField
            End Get
            Set(value As String)
                lastNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property MaskedAccount() As String
            Get
                Return maskedAccountField
            End Get
            Set(value As String)
                maskedAccountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property MiddleName() As String
            Get
                Return middleNameField
            End Get
            Set(value As String)
                middleNameField = value
            End Set
        End Property

        ''' <summary>
        ''' Name is a separate element from FirstName, MiddleName, LastName and Suffix; nothing here
        ''' builds one from the others, so each must be set on its own.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Name() As String
            Get
                Return nameField
            End Get
            Set(value As String)
                nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the strings around it, PaymentTicket has no IsNullable setting, so a Nothing
        ''' value is left out of the XML instead of being written as a nil element.
        ''' </summary>
        Public Property PaymentTicket() As String
            Get
                Return paymentTicketField
            End Get
            Set(value As String)
                paymentTicketField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property State() As String
            Get
                Return stateField
            End Get
            Set(value As String)
                stateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Suffix() As String
            Get
                Return suffixField
            End Get
            Set(value As String)
                suffixField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ThreeDsBIN_NoDisplayOrPermStorage() As String
            Get
                Return threeDsBIN_NoDisplayOrPermStorageField
            End Get
            Set(value As String)
                threeDsBIN_NoDisplayOrPermStorageField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets only escape the identifier; the property and its XML element are both named
        ''' Type.
        ''' </summary>
        Public Property [Type]() As PaymentMethodPaymentMethodTypes
            Get
                Return typeField
            End Get
            Set(value As PaymentMethodPaymentMethodTypes)
                typeField = value
            End Set
        End Property

        ''' <summary>
        ''' Left False, Type is never written, whatever value it holds; after reading, False here
        ''' means the XML had no Type element and Type still holds its default value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property TypeSpecified() As Boolean
            Get
                Return typeFieldSpecified
            End Get
            Set(value As Boolean)
                typeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as text, so postal codes with letters, spaces or a dash pass through unchanged; no
        ''' format check is made.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ZIP() As String
            Get
                Return zIPField
            End Get
            Set(value As String)
                zIPField = value
            End Set
        End Property

    End Class

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>
    Partial Public Class WSPaymentMethod3

        ''' <summary>
        ''' Carries the WSPaymentMethod members except ThreeDsBIN_NoDisplayOrPermStorage, and adds
        ''' CardType, DateRemoved, ID and UserGuid. The two classes share no base type, so moving
        ''' data between them has to be done property by property.
        ''' </summary>
        Private address1Field As String
        Private address2Field As String
        Private cardTypeField As String
        Private cityField As String
        ''' <summary>
        ''' DateTime can't be Nothing and defaults to DateTime.MinValue, so
        ''' dateRemovedFieldSpecified is the only way to mark the date as absent.
        ''' </summary>
        Private dateRemovedField As System.DateTime
        Private dateRemovedFieldSpecified As Boolean
        Private exMonthField As String
        Private exYearField As String
        Private firstNameField As String
        Private idField As Integer
        Private idFieldSpecified As Boolean
        Private isSubscriptionMethodField As Boolean
        Private isSubscriptionMethodFieldSpecified As Boolean
        Private lastNameField As String
        Private maskedAccountField As String
        Private middleNameField As String
        Private nameField As String
        Private paymentTicketField As String
        Private stateField As String
        Private suffixField As String
        Private typeField As PaymentMethodPaymentMethodTypes
        Private typeFieldSpecified As Boolean
        Private userGuidField As String
        Private zIPField As String

        Public Sub New()
        End Sub

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Address1() As String
            Get
                Return address1Field
            End Get
            Set(value As String)
                address1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Address2() As String
            Get
                Return address2Field
            End Get
            Set(value As String)
                address2Field = value
            End Set
        End Property

        ''' <summary>
        ''' CardType is a free string beside the Type property; nothing here keeps the two in step.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property CardType() As String
            Get
                Return cardTypeField
            End Get
            Set(value As String)
                cardTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property City() As String
            Get
                Return cityField
            End Get
            Set(value As String)
                cityField = value
            End Set
        End Property

        ''' <summary>
        ''' Written in XML date-time form only when DateRemovedSpecified is True; a record read
        ''' without the element leaves DateRemoved at DateTime.MinValue and the flag False, so check
        ''' the flag before treating the date as real.
        ''' </summary>
        Public Property DateRemoved() As System.DateTime
            Get
                Return dateRemovedField
            End Get
            Set(value As System.DateTime)
                dateRemovedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property DateRemovedSpecified() As Boolean
            Get
                Return dateRemovedFieldSpecified
            End Get
            Set(value As Boolean)
                dateRemovedFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ExMonth() As String
            Get
                Return exMonthField
            End Get
            Set(value As String)
                exMonthField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ExYear() As String
            Get
                Return exYearField
            End Get
            Set(value As String)
                exYearField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property FirstName() As String
            Get
                Return firstNameField
            End Get
            Set(value As String)
                firstNameField = value
            End Set
        End Property

        ''' <summary>
        ''' An ID of 0 and a missing ID look the same in this property; IDSpecified tells them apart
        ''' after reading, and must be set True for an assigned ID to be sent.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return idField
            End Get
            Set(value As Integer)
                idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property IDSpecified() As Boolean
            Get
                Return idFieldSpecified
            End Get
            Set(value As Boolean)
                idFieldSpecified = value
            End Set
        End Property

        Public Property IsSubscriptionMethod() As Boolean
            Get
                Return isSubscriptionMethodField
            End Get
            Set(value As Boolean)
                isSubscriptionMethodField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property IsSubscriptionMethodSpecified() As Boolean
            Get
                Return isSubscriptionMethodFieldSpecified
            End Get
            Set(value As Boolean)
                isSubscriptionMethodFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property LastName() As String
            Get
                Return lastNameField
            End Get
            Set(value As String)
                lastNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property MaskedAccount() As String
            Get
                Return maskedAccountField
            End Get
            Set(value As String)
                maskedAccountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property MiddleName() As String
            Get
                Return middleNameField
            End Get
            Set(value As String)
                middleNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Name() As String
            Get
                Return nameField
            End Get
            Set(value As String)
                nameField = value
            End Set
        End Property

        Public Property PaymentTicket() As String
            Get
                Return paymentTicketField
            End Get
            Set(value As String)
                paymentTicketField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property State() As String
            Get
                Return stateField
            End Get
            Set(value As String)
                stateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Suffix() As String
            Get
                Return suffixField
            End Get
            Set(value As String)
                suffixField = value
            End Set
        End Property

        Public Property [Type]() As PaymentMethodPaymentMethodTypes
            Get
                Return typeField
            End Get
            Set(value As PaymentMethodPaymentMethodTypes)
                typeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property TypeSpecified() As Boolean
            Get
                Return typeFieldSpecified
            End Get
            Set(value As Boolean)
                typeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Typed String, so whatever text is assigned goes out as is with no format check; having
        ''' no IsNullable setting, a Nothing value is left out rather than sent as nil.
        ''' </summary>
        Public Property UserGuid() As String
            Get
                Return userGuidField
            End Get
            Set(value As String)
                userGuidField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ZIP() As String
            Get
                Return zIPField
            End Get
            Set(value As String)
                zIPField = value
            End Set
        End Property

    End Class

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>
    Partial Public Class CCSettleRequest

        ''' <summary>
        ''' Amount and FeeAmount hold whole numbers only; the class does no conversion or range
        ''' check, so a negative value is sent as is. Each has its own Specified flag.
        ''' </summary>
        Private amountField As Integer
        Private amountFieldSpecified As Boolean
        Private feeAmountField As Integer
        Private feeAmountFieldSpecified As Boolean
        Private transGuidField As String

        ''' <summary>
        ''' The empty constructor leaves Amount and FeeAmount at 0, both flags False and TransGuid
        ''' Nothing, so a request built without setting anything serializes with none of its
        ''' elements.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Amount = 1500 with AmountSpecified left False produces a request with no Amount element;
        ''' AmountSpecified = True is needed for 1500 to be sent. FeeAmount works the same way with
        ''' its own flag.
        ''' </summary>
        Public Property Amount() As Integer
            Get
                Return amountField
            End Get
            Set(value As Integer)
                amountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property AmountSpecified() As Boolean
            Get
                Return amountFieldSpecified
            End Get
            Set(value As Boolean)
                amountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of Amount: nothing here adds, compares or checks the two against each other.
        ''' </summary>
        Public Property FeeAmount() As Integer
            Get
                Return feeAmountField
            End Get
            Set(value As Integer)
                feeAmountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property FeeAmountSpecified() As Boolean
            Get
                Return feeAmountFieldSpecified
            End Get
            Set(value As Boolean)
                feeAmountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The one string in the request; with no IsNullable setting, a Nothing value means the
        ''' request carries no TransGuid element.
        ''' </summary>
        Public Property TransGuid() As String
            Get
                Return transGuidField
            End Get
            Set(value As String)
                transGuidField = value
            End Set
        End Property

    End Class

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>
    Partial Public Class CCSettleResponse

        ''' <summary>
        ''' Filled by the serializer from a reply: strings come back Nothing when the element is
        ''' absent or nil, and ResponseCode holds a read value only when ResponseCodeSpecified is
        ''' True.
        ''' </summary>
        Private errorCodeField As String
        Private errorMessageField As String
        Private responseCodeField As Integer
        Private responseCodeFieldSpecified As Boolean
        Private transactionGuidField As String

        Public Sub New()
        End Sub

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ErrorCode() As String
            Get
                Return errorCodeField
            End Get
            Set(value As String)
                errorCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ErrorMessage() As String
            Get
                Return errorMessageField
            End Get
            Set(value As String)
                errorMessageField = value
            End Set
        End Property

        ''' <summary>
        ''' A reply lacking this element leaves ResponseCode at 0 with the flag False; a test of
        ''' ResponseCode = 0 alone can't tell that apart from a real 0.
        ''' </summary>
        Public Property ResponseCode() As Integer
            Get
                Return responseCodeField
            End Get
            Set(value As Integer)
                responseCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property ResponseCodeSpecified() As Boolean
            Get
                Return responseCodeFieldSpecified
            End Get
            Set(value As Boolean)
                responseCodeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Named TransactionGuid, not TransGuid as in CCSettleRequest; the element names differ, so
        ''' code that pairs a reply with its request must match each by its own name.
        ''' </summary>
        Public Property TransactionGuid() As String
            Get
                Return transactionGuidField
            End Get
            Set(value As String)
                transactionGuidField = value
            End Set
        End Property

    End Class
#End Region

    ''' <summary>
    ''' Not Partial, so every member of this class is declared here. Its five value-type members
    ''' each carry a Specified flag, and ClearedByGUID is the only string without IsNullable.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>
    Public Class WSDebitCardError

        Private aNIField As String
        Private agentnumberField As String
        Private clearedByGUIDField As String
        Private clientIDField As String
        Private clientIPAddressField As String
        Private customerCodeField As String
        Private dateClearedField As System.DateTime
        Private dateClearedFieldSpecified As Boolean
        Private debitCardErrorIDField As Integer
        Private debitCardErrorIDFieldSpecified As Boolean
        Private debitLibraryField As DebitCardErrorDebitCardLibrary
        Private debitLibraryFieldSpecified As Boolean
        Private errorCodeField As String
        ''' <summary>
        ''' ErrorDate is a String while DateCleared is a DateTime, so the error date passes through
        ''' as text with no parsing and no Specified flag; a Nothing value goes out as nil.
        ''' </summary>
        Private errorDateField As String
        Private errorMessageField As String
        Private isClearedField As Boolean
        Private isClearedFieldSpecified As Boolean
        Private typeField As DebitCardErrorErrorType
        Private typeFieldSpecified As Boolean

        Public Sub New()
        End Sub

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ANI() As String
            Get
                Return aNIField
            End Get
            Set(value As String)
                aNIField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Agentnumber() As String
            Get
                Return agentnumberField
            End Get
            Set(value As String)
                agentnumberField = value
            End Set
        End Property

        Public Property ClearedByGUID() As String
            Get
                Return clearedByGUIDField
            End Get
            Set(value As String)
                clearedByGUIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ClientID() As String
            Get
                Return clientIDField
            End Get
            Set(value As String)
                clientIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Held as text; no address parsing or check is made.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ClientIPAddress() As String
            Get
                Return clientIPAddressField
            End Get
            Set(value As String)
                clientIPAddressField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property CustomerCode() As String
            Get
                Return customerCodeField
            End Get
            Set(value As String)
                customerCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' IsCleared and DateCleared are separate fields with separate flags; nothing here keeps
        ''' them consistent, so setting IsCleared True fills neither DateCleared nor
        ''' DateClearedSpecified.
        ''' </summary>
        Public Property DateCleared() As System.DateTime
            Get
                Return dateClearedField
            End Get
            Set(value As System.DateTime)
                dateClearedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property DateClearedSpecified() As Boolean
            Get
                Return dateClearedFieldSpecified
            End Get
            Set(value As Boolean)
                dateClearedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A value of 0 with DebitCardErrorIDSpecified False means the XML had no ID element.
        ''' </summary>
        Public Property DebitCardErrorID() As Integer
            Get
                Return debitCardErrorIDField
            End Get
            Set(value As Integer)
                debitCardErrorIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property DebitCardErrorIDSpecified() As Boolean
            Get
                Return debitCardErrorIDFieldSpecified
            End Get
            Set(value As Boolean)
                debitCardErrorIDFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when DebitLibrarySpecified is True; a reply without the element leaves this
        ''' at its default value and the flag False.
        ''' </summary>
        Public Property DebitLibrary() As DebitCardErrorDebitCardLibrary
            Get
                Return debitLibraryField
            End Get
            Set(value As DebitCardErrorDebitCardLibrary)
                debitLibraryField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property DebitLibrarySpecified() As Boolean
            Get
                Return debitLibraryFieldSpecified
            End Get
            Set(value As Boolean)
                debitLibraryFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ErrorCode() As String
            Get
                Return errorCodeField
            End Get
            Set(value As String)
                errorCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ErrorDate() As String
            Get
                Return errorDateField
            End Get
            Set(value As String)
                errorDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property ErrorMessage() As String
            Get
                Return errorMessageField
            End Get
            Set(value As String)
                errorMessageField = value
            End Set
        End Property

        Public Property IsCleared() As Boolean
            Get
                Return isClearedField
            End Get
            Set(value As Boolean)
                isClearedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property IsClearedSpecified() As Boolean
            Get
                Return isClearedFieldSpecified
            End Get
            Set(value As Boolean)
                isClearedFieldSpecified = value
            End Set
        End Property

        Public Property [Type]() As DebitCardErrorErrorType
            Get
                Return typeField
            End Get
            Set(value As DebitCardErrorErrorType)
                typeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property TypeSpecified() As Boolean
            Get
                Return typeFieldSpecified
            End Get
            Set(value As Boolean)
                typeFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Holds one WSPaymentMethod and a success flag; since Method is nullable, the XML can carry
    ''' Success with a nil Method.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>
    Public Class RemoveAllMethodsAsSubscriptionResponse

        Private methodField As WSPaymentMethod
        Private successField As Boolean
        Private successFieldSpecified As Boolean

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Nested object: a Nothing value is written as a nil element and a nil element reads back
        ''' as Nothing, so check it before reading its properties.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Method() As WSPaymentMethod
            Get
                Return methodField
            End Get
            Set(value As WSPaymentMethod)
                methodField = value
            End Set
        End Property

        ''' <summary>
        ''' Read Success together with SuccessSpecified; a reply without the element leaves Success
        ''' False, which looks the same as an explicit False.
        ''' </summary>
        Public Property Success() As Boolean
            Get
                Return successField
            End Get
            Set(value As Boolean)
                successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property SuccessSpecified() As Boolean
            Get
                Return successFieldSpecified
            End Get
            Set(value As Boolean)
                successFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' XmlType sets only the namespace here, so the lower-case class name is also the XML type
    ''' name; renaming the class changes that name.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>
    Public Class wsCard

        Private blockingAvailableField As Boolean
        Private blockingAvailableFieldSpecified As Boolean
        Private isBlockedField As Boolean
        Private isBlockedFieldSpecified As Boolean
        Private last4CCField As String
        Private transactionIDField As Integer
        Private transactionIDFieldSpecified As Boolean

        Public Sub New()
        End Sub

        ''' <summary>
        ''' BlockingAvailable and IsBlocked are independent flags; the class does not stop IsBlocked
        ''' being True while BlockingAvailable is False.
        ''' </summary>
        Public Property BlockingAvailable() As Boolean
            Get
                Return blockingAvailableField
            End Get
            Set(value As Boolean)
                blockingAvailableField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property BlockingAvailableSpecified() As Boolean
            Get
                Return blockingAvailableFieldSpecified
            End Get
            Set(value As Boolean)
                blockingAvailableFieldSpecified = value
            End Set
        End Property

        Public Property IsBlocked() As Boolean
            Get
                Return isBlockedField
            End Get
            Set(value As Boolean)
                isBlockedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property IsBlockedSpecified() As Boolean
            Get
                Return isBlockedFieldSpecified
            End Get
            Set(value As Boolean)
                isBlockedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a string, so leading zeros such as "0042" survive; no length check limits it to
        ''' four characters.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Last4CC() As String
            Get
                Return last4CCField
            End Get
            Set(value As String)
                last4CCField = value
            End Set
        End Property

        ''' <summary>
        ''' Sent only when TransactionIDSpecified is True; otherwise the XML has no element and the
        ''' receiver gets no value for it.
        ''' </summary>
        Public Property TransactionID() As Integer
            Get
                Return transactionIDField
            End Get
            Set(value As Integer)
                transactionIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property TransactionIDSpecified() As Boolean
            Get
                Return transactionIDFieldSpecified
            End Get
            Set(value As Boolean)
                transactionIDFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' XmlType gives this class a dotted type name and a namespace different from the other
    ''' classes, so renaming the VB class doesn't change its XML identity, but changing either
    ''' attribute value does.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType(TypeName:="WsTransferClasses.BankAccountCode", [Namespace]:="http://schemas.datacontract.org/2004/07/SecureService.WsTransferClasses")>
    Public Class WsTransferClassesBankAccountCode

        ''' <summary>
        ''' All three members are nullable strings with no Specified flags, so a new instance
        ''' serializes as three nil elements.
        ''' </summary>
        Private accountField As String
        Private customerCodeField As String
        Private routingField As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Kept as text, so leading zeros survive; no digit or length check is made on Account or
        ''' on Routing below.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Account() As String
            Get
                Return accountField
            End Get
            Set(value As String)
                accountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property CustomerCode() As String
            Get
                Return customerCodeField
            End Get
            Set(value As String)
                customerCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Routing() As String
            Get
                Return routingField
            End Get
            Set(value As String)
                routingField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Counts arrive as plain Integers; no property derives one from another, so Successes plus
    ''' Failures is never checked against UniqueCards.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>
    Public Class BinSummary

        Private binField As String
        Private failuresField As Integer
        Private failuresFieldSpecified As Boolean
        Private successesField As Integer
        Private successesFieldSpecified As Boolean
        Private uniqueCardsField As Integer
        Private uniqueCardsFieldSpecified As Boolean

        Public Sub New()
        End Sub

        <System.Xml.Serialization.XmlElement(IsNullable:=True)>
        Public Property Bin() As String
            Get
                Return binField
            End Get
            Set(value As String)
                binField = value
            End Set
        End Property

        ''' <summary>
        ''' A reply with Failures 3 but no Successes element gives Successes 0 and
        ''' SuccessesSpecified False; use the flag to tell that from a real zero.
        ''' </summary>
        Public Property Failures() As Integer
            Get
                Return failuresField
            End Get
            Set(value As Integer)
                failuresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property FailuresSpecified() As Boolean
            Get
                Return failuresFieldSpecified
            End Get
            Set(value As Boolean)
                failuresFieldSpecified = value
            End Set
        End Property

        Public Property Successes() As Integer
            Get
                Return successesField
            End Get
            Set(value As Integer)
                successesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property SuccessesSpecified() As Boolean
            Get
                Return successesFieldSpecified
            End Get
            Set(value As Boolean)
                successesFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same rule as the other counts: UniqueCards is written only when UniqueCardsSpecified is
        ''' True.
        ''' </summary>
        Public Property UniqueCards() As Integer
            Get
                Return uniqueCardsField
            End Get
            Set(value As Integer)
                uniqueCardsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()>
        Public Property UniqueCardsSpecified() As Boolean
            Get
                Return uniqueCardsFieldSpecified
            End Get
            Set(value As Boolean)
                uniqueCardsFieldSpecified = value
            End Set
        End Property

    End Class

End Namespace
