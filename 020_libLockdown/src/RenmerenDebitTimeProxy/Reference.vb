' Defines the XML-serializable message types exchanged with a web service about PINs, their sites,
' balances and status, plus the event-argument classes that hand each asynchronous call's result
' to its completion handler. The data classes hold no logic: each public property reads and writes
' one private backing field, and XmlSerializer maps the properties to elements in the namespace
' set by XmlType. Most result types end with the same PinFound, Status and Message members, and
' their numeric and Boolean members are Nullable, so an absent or nil value stays distinct from 0
' or False. Each completion class stores the raw results array and exposes a typed Result that
' first rethrows any error or cancellation and then casts the first element.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RenmerenDebitTimeProxy

    ''' <summary>
    ''' Pairs an answer string with an integer code. Unlike the result types it has no Status or
    ''' Message, and its code is a plain Integer rather than Nullable. Serializable allows runtime
    ''' serialization, DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory code makes Visual Studio open the file as code rather than in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AnswerComponents

        ''' <summary>
        ''' Opaque text: nothing in this class encrypts, decrypts or checks it, so whatever string
        ''' the caller assigns is serialized as is.
        ''' </summary>
        Private encryptedAnswerField As String

        ''' <summary>
        ''' A new instance starts at 0. Because the type is not Nullable, XmlSerializer always
        ''' writes this element, and a reply that lacks it leaves the field at 0, so "no code" and
        ''' code 0 look the same.
        ''' </summary>
        Private emailCodeField As Integer

        ''' <summary>
        ''' With no IsNullable setting on a String, a Nothing value makes XmlSerializer omit the
        ''' element instead of writing a nil marker.
        ''' </summary>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set(value As String)
                Me.encryptedAnswerField = value
            End Set
        End Property

        ''' <summary>
        ''' Any Integer is accepted, including negatives. The setter applies no range check.
        ''' </summary>
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set(value As Integer)
                Me.emailCodeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply type carrying a site, a PIN, two balances, an Active flag and the common outcome
    ''' members. Every numeric and Boolean member is Nullable, so a consumer must test HasValue
    ''' before reading Value, which throws InvalidOperationException when the element came back nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ReleasePinResult

        Private siteIdField As String

        ''' <summary>
        ''' Nullable so that a reply can carry no PIN at all. That case arrives as a nil element and
        ''' reads back as Nothing, not as 0.
        ''' </summary>
        Private pinField As System.Nullable(Of Integer)

        ''' <summary>
        ''' The two balances are independent, and either may be Nothing. VB lifts arithmetic over
        ''' Nullable, so OldBalance 120 minus UpdatedBalance 90 gives 30, but 120 minus Nothing
        ''' gives Nothing rather than throwing or treating the missing value as 0.
        ''' </summary>
        Private updatedBalanceField As System.Nullable(Of Integer)

        Private oldBalanceField As System.Nullable(Of Integer)

        Private activeField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' PinFound and Status are separate tri-state flags. Nothing in this type ties one to the
        ''' other, so each of the nine combinations of True, False and Nothing can be represented.
        ''' </summary>
        Private pinFoundField As System.Nullable(Of Boolean)

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        ''' <summary>
        ''' SiteId is declared ahead of Pin here, while the twelve-member reply types put Pin first.
        ''' XmlSerializer writes elements in declaration order, so reordering properties changes the
        ''' element sequence on the wire.
        ''' </summary>
        Public Property SiteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set(value As String)
                Me.siteIdField = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable:=True makes XmlSerializer write an element marked xsi:nil when Pin is Nothing
        ''' and read such an element back as Nothing, instead of dropping the element entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Pin() As System.Nullable(Of Integer)
            Get
                Return Me.pinField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.pinField = value
            End Set
        End Property

        ''' <summary>
        ''' GetValueOrDefault() on a nil UpdatedBalance returns 0, which cannot be told apart from a
        ''' real zero balance. Check HasValue when that difference matters.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property UpdatedBalance() As System.Nullable(Of Integer)
            Get
                Return Me.updatedBalanceField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.updatedBalanceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property OldBalance() As System.Nullable(Of Integer)
            Get
                Return Me.oldBalanceField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.oldBalanceField = value
            End Set
        End Property

        ''' <summary>
        ''' In VB, If r.Active Then treats Nothing as False, and Not Nothing is still Nothing. With
        ''' Active = Nothing, both If r.Active and If Not r.Active skip their bodies, so test
        ''' HasValue when the unknown case needs its own handling.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                Return Me.activeField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.activeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property PinFound() As System.Nullable(Of Boolean)
            Get
                Return Me.pinFoundField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.pinFoundField = value
            End Set
        End Property

        ''' <summary>
        ''' Status follows the same three-valued rules as Active: comparing it with = True yields
        ''' Nothing, not False, when it holds no value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        ''' <summary>
        ''' Without IsNullable, a Nothing Message is left out of the output, and a reply lacking the
        ''' element leaves the property Nothing. Guard before calling string methods on it.
        ''' </summary>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries only the outcome members, with no PIN or balance echoed back. A handler that needs
    ''' those values for display or logging has to keep them from its own request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DeletePinResult

        Private pinFoundField As System.Nullable(Of Boolean)

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        ''' <summary>
        ''' A nil PinFound reads as Nothing, and If r.PinFound Then takes the False path for it, the
        ''' same as an explicit False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property PinFound() As System.Nullable(Of Boolean)
            Get
                Return Me.pinFoundField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.pinFoundField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        ''' <summary>
        ''' Message is the only free-text member here and has no length or content limit in this
        ''' class.
        ''' </summary>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of a PIN list. It has the same twelve members in the same order as AddPinResult,
    ''' UpdatePinResult, UpdatePinDebitBalanceResult, GetPinInfoResult and ChangePinResult, but
    ''' these are distinct types with no shared base or conversion, so moving data between them
    ''' means copying each property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PinInfoResultII

        ''' <summary>
        ''' Because the PIN is an Integer, a value parsed from text loses leading zeros: 0042 is
        ''' stored and serialized as 42.
        ''' </summary>
        Private pinField As System.Nullable(Of Integer)

        Private siteIdField As String

        Private nameField As String

        Private activeField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Balance is a whole number held in an Integer. VB checks integer overflow by default, so
        ''' caller code adding to a value near Integer.MaxValue throws OverflowException rather than
        ''' wrapping.
        ''' </summary>
        Private balanceField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Held as free text. This class applies no validation or allowed set of values to
        ''' RecLevel.
        ''' </summary>
        Private recLevelField As String

        Private locationField As String

        ''' <summary>
        ''' Held as a String rather than a DateTime, so serialization never parses, reformats or
        ''' converts it between time zones. Code that needs a date must parse whatever format
        ''' arrives and handle Nothing.
        ''' </summary>
        Private activationDateField As String

        Private notesField As String

        Private pinFoundField As System.Nullable(Of Boolean)

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        ''' <summary>
        ''' The nil handling matches the other Pin members: Nothing round-trips as an xsi:nil
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Pin() As System.Nullable(Of Integer)
            Get
                Return Me.pinField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.pinField = value
            End Set
        End Property

        Public Property SiteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set(value As String)
                Me.siteIdField = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                Return Me.activeField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.activeField = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable and nil-capable, so a list entry may arrive without a balance. Summing entries
        ''' with lifted addition turns the whole total into Nothing as soon as one entry's Balance
        ''' is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Balance() As System.Nullable(Of Integer)
            Get
                Return Me.balanceField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.balanceField = value
            End Set
        End Property

        Public Property RecLevel() As String
            Get
                Return Me.recLevelField
            End Get
            Set(value As String)
                Me.recLevelField = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set(value As String)
                Me.locationField = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing value is omitted from output, and the serializer passes any other string
        ''' through as text.
        ''' </summary>
        Public Property ActivationDate() As String
            Get
                Return Me.activationDateField
            End Get
            Set(value As String)
                Me.activationDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Notes may hold any text. XmlSerializer escapes characters such as &lt; and &amp; on
        ''' output and restores them on input, so callers should not pre-escape them.
        ''' </summary>
        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set(value As String)
                Me.notesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property PinFound() As System.Nullable(Of Boolean)
            Get
                Return Me.pinFoundField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.pinFoundField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wrapper around the array of list entries. With no array attributes, XmlSerializer writes the
    ''' property as an element named PinInfoResultII that contains one child element per item, each
    ''' named after the item type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PinInfoResultList

        ''' <summary>
        ''' A Nothing array omits the wrapper element, and a reply without it leaves the field
        ''' Nothing. For Each over Nothing throws NullReferenceException, so test for Nothing before
        ''' iterating.
        ''' </summary>
        Private pinInfoResultIIField() As PinInfoResultII

        Public Property PinInfoResultII() As PinInfoResultII()
            Get
                Return Me.pinInfoResultIIField
            End Get
            Set(value As PinInfoResultII())
                Me.pinInfoResultIIField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to a list request: outcome Status and Message, two nullable counts, and the nested
    ''' wrapper. It has no PinFound member, unlike the single-PIN replies. Reaching one entry takes
    ''' two hops, r.PinInfoResultList.PinInfoResultII(i), and either level can be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetPinListResult

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        ''' <summary>
        ''' Count and Total are independent of each other and of the array. Nothing here checks them
        ''' against the array's Length, so loops should be bounded by Length: a Count of 25 over a
        ''' 20-entry array would fail at index 20.
        ''' </summary>
        Private countField As System.Nullable(Of Integer)

        Private totalField As System.Nullable(Of Integer)

        Private pinInfoResultListField As PinInfoResultList

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property

        ''' <summary>
        ''' Nil-capable, so a missing count reads as Nothing rather than 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Count() As System.Nullable(Of Integer)
            Get
                Return Me.countField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.countField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Total() As System.Nullable(Of Integer)
            Get
                Return Me.totalField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.totalField = value
            End Set
        End Property

        ''' <summary>
        ''' The nested wrapper is a separate object, so an instance can exist with Status set and no
        ''' list at all.
        ''' </summary>
        Public Property PinInfoResultList() As PinInfoResultList
            Get
                Return Me.pinInfoResultListField
            End Get
            Set(value As PinInfoResultList)
                Me.pinInfoResultListField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Single-PIN reply with the twelve-member shape. Pin is Nullable here too, so a reply can
    ''' carry no PIN, and reading Pin.Value without checking HasValue would throw.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AddPinResult

        Private pinField As System.Nullable(Of Integer)

        Private siteIdField As String

        Private nameField As String

        Private activeField As System.Nullable(Of Boolean)

        Private balanceField As System.Nullable(Of Integer)

        Private recLevelField As String

        Private locationField As String

        Private activationDateField As String

        Private notesField As String

        Private pinFoundField As System.Nullable(Of Boolean)

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        ''' <summary>
        ''' When filling this object by hand, leave Pin as Nothing to have it serialized as nil.
        ''' Assigning 0 writes a real 0 element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Pin() As System.Nullable(Of Integer)
            Get
                Return Me.pinField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.pinField = value
            End Set
        End Property

        Public Property SiteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set(value As String)
                Me.siteIdField = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                Return Me.activeField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.activeField = value
            End Set
        End Property

        ''' <summary>
        ''' An unset Balance stays Nothing; the type never defaults it to 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Balance() As System.Nullable(Of Integer)
            Get
                Return Me.balanceField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.balanceField = value
            End Set
        End Property

        Public Property RecLevel() As String
            Get
                Return Me.recLevelField
            End Get
            Set(value As String)
                Me.recLevelField = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set(value As String)
                Me.locationField = value
            End Set
        End Property

        Public Property ActivationDate() As String
            Get
                Return Me.activationDateField
            End Get
            Set(value As String)
                Me.activationDateField = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set(value As String)
                Me.notesField = value
            End Set
        End Property

        ''' <summary>
        ''' PinFound, Status and Message together describe the outcome; none of them is derived from
        ''' the other members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property PinFound() As System.Nullable(Of Boolean)
            Get
                Return Me.pinFoundField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.pinFoundField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Another reply with the twelve-member shape. Since it matches PinInfoResultII member for
    ''' member, a display routine written for one can be copied for the other, but not shared
    ''' without a common interface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UpdatePinResult

        Private pinField As System.Nullable(Of Integer)

        Private siteIdField As String

        Private nameField As String

        Private activeField As System.Nullable(Of Boolean)

        Private balanceField As System.Nullable(Of Integer)

        Private recLevelField As String

        Private locationField As String

        Private activationDateField As String

        Private notesField As String

        Private pinFoundField As System.Nullable(Of Boolean)

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        ''' <summary>
        ''' Nothing here checks that the returned Pin equals the one a caller asked about; compare
        ''' them explicitly if that matters.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Pin() As System.Nullable(Of Integer)
            Get
                Return Me.pinField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.pinField = value
            End Set
        End Property

        Public Property SiteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set(value As String)
                Me.siteIdField = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                Return Me.activeField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.activeField = value
            End Set
        End Property

        ''' <summary>
        ''' Balance may be Nothing even when Status is True, because the type enforces no link
        ''' between the two.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Balance() As System.Nullable(Of Integer)
            Get
                Return Me.balanceField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.balanceField = value
            End Set
        End Property

        Public Property RecLevel() As String
            Get
                Return Me.recLevelField
            End Get
            Set(value As String)
                Me.recLevelField = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set(value As String)
                Me.locationField = value
            End Set
        End Property

        ''' <summary>
        ''' Free text again; nothing converts or validates it as a date.
        ''' </summary>
        Public Property ActivationDate() As String
            Get
                Return Me.activationDateField
            End Get
            Set(value As String)
                Me.activationDateField = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set(value As String)
                Me.notesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property PinFound() As System.Nullable(Of Boolean)
            Get
                Return Me.pinFoundField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.pinFoundField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply with the twelve-member shape returned for a balance update. It reports one Balance
    ''' only, unlike ReleasePinResult, which carries both an old and an updated balance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UpdatePinDebitBalanceResult

        Private pinField As System.Nullable(Of Integer)

        Private siteIdField As String

        Private nameField As String

        Private activeField As System.Nullable(Of Boolean)

        Private balanceField As System.Nullable(Of Integer)

        Private recLevelField As String

        Private locationField As String

        Private activationDateField As String

        Private notesField As String

        Private pinFoundField As System.Nullable(Of Boolean)

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Pin() As System.Nullable(Of Integer)
            Get
                Return Me.pinField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.pinField = value
            End Set
        End Property

        Public Property SiteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set(value As String)
                Me.siteIdField = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                Return Me.activeField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.activeField = value
            End Set
        End Property

        ''' <summary>
        ''' The only balance in this reply. Treat Nothing as unknown, not as zero, before comparing
        ''' it with a previous value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Balance() As System.Nullable(Of Integer)
            Get
                Return Me.balanceField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.balanceField = value
            End Set
        End Property

        Public Property RecLevel() As String
            Get
                Return Me.recLevelField
            End Get
            Set(value As String)
                Me.recLevelField = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set(value As String)
                Me.locationField = value
            End Set
        End Property

        Public Property ActivationDate() As String
            Get
                Return Me.activationDateField
            End Get
            Set(value As String)
                Me.activationDateField = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set(value As String)
                Me.notesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property PinFound() As System.Nullable(Of Boolean)
            Get
                Return Me.pinFoundField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.pinFoundField = value
            End Set
        End Property

        ''' <summary>
        ''' With Status = Nothing, r.Status = True evaluates to Nothing, and an If on that takes the
        ''' False path.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Single-PIN lookup reply with the twelve-member shape, used as-is by GetPinInfoResult
    ''' consumers; only the type name separates it from the list-entry type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetPinInfoResult

        Private pinField As System.Nullable(Of Integer)

        Private siteIdField As String

        Private nameField As String

        Private activeField As System.Nullable(Of Boolean)

        Private balanceField As System.Nullable(Of Integer)

        Private recLevelField As String

        Private locationField As String

        Private activationDateField As String

        Private notesField As String

        Private pinFoundField As System.Nullable(Of Boolean)

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Pin() As System.Nullable(Of Integer)
            Get
                Return Me.pinField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.pinField = value
            End Set
        End Property

        Public Property SiteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set(value As String)
                Me.siteIdField = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                Return Me.activeField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.activeField = value
            End Set
        End Property

        ''' <summary>
        ''' Nil-capable balance. Code that formats it should handle Nothing explicitly, since
        ''' ToString on a Nothing Nullable returns an empty string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Balance() As System.Nullable(Of Integer)
            Get
                Return Me.balanceField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.balanceField = value
            End Set
        End Property

        Public Property RecLevel() As String
            Get
                Return Me.recLevelField
            End Get
            Set(value As String)
                Me.recLevelField = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set(value As String)
                Me.locationField = value
            End Set
        End Property

        Public Property ActivationDate() As String
            Get
                Return Me.activationDateField
            End Get
            Set(value As String)
                Me.activationDateField = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set(value As String)
                Me.notesField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept next to Status so a reply can report a successful exchange in which the lookup
        ''' itself found nothing, or the reverse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property PinFound() As System.Nullable(Of Boolean)
            Get
                Return Me.pinFoundField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.pinFoundField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Slimmer seven-member reply without Active, RecLevel, Location, ActivationDate or Notes.
    ''' SiteId precedes Pin here, as in ReleasePinResult and unlike the twelve-member types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetPinDebitBalanceResult

        Private siteIdField As String

        Private pinField As System.Nullable(Of Integer)

        Private nameField As String

        Private balanceField As System.Nullable(Of Integer)

        Private pinFoundField As System.Nullable(Of Boolean)

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        ''' <summary>
        ''' Declaring SiteId first fixes it as the first element on the wire. Moving this property
        ''' changes the XML sequence.
        ''' </summary>
        Public Property SiteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set(value As String)
                Me.siteIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Pin() As System.Nullable(Of Integer)
            Get
                Return Me.pinField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.pinField = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' The sole balance value in this reply, Nullable and nil-capable like the other balances.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Balance() As System.Nullable(Of Integer)
            Get
                Return Me.balanceField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.balanceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property PinFound() As System.Nullable(Of Boolean)
            Get
                Return Me.pinFoundField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.pinFoundField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply with the twelve-member shape; a caller gets the PIN's full record back alongside the
    ''' outcome members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ChangePinResult

        Private pinField As System.Nullable(Of Integer)

        Private siteIdField As String

        Private nameField As String

        Private activeField As System.Nullable(Of Boolean)

        Private balanceField As System.Nullable(Of Integer)

        Private recLevelField As String

        Private locationField As String

        Private activationDateField As String

        Private notesField As String

        Private pinFoundField As System.Nullable(Of Boolean)

        Private statusField As System.Nullable(Of Boolean)

        Private messageField As String

        ''' <summary>
        ''' Nullable, so a reply may omit the PIN entirely. Check HasValue before treating this as
        ''' the PIN now on record.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Pin() As System.Nullable(Of Integer)
            Get
                Return Me.pinField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.pinField = value
            End Set
        End Property

        Public Property SiteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set(value As String)
                Me.siteIdField = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                Return Me.activeField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.activeField = value
            End Set
        End Property

        ''' <summary>
        ''' No arithmetic happens here; the value is passed through exactly as serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Balance() As System.Nullable(Of Integer)
            Get
                Return Me.balanceField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.balanceField = value
            End Set
        End Property

        Public Property RecLevel() As String
            Get
                Return Me.recLevelField
            End Get
            Set(value As String)
                Me.recLevelField = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set(value As String)
                Me.locationField = value
            End Set
        End Property

        Public Property ActivationDate() As String
            Get
                Return Me.activationDateField
            End Get
            Set(value As String)
                Me.activationDateField = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set(value As String)
                Me.notesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property PinFound() As System.Nullable(Of Boolean)
            Get
                Return Me.pinFoundField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.pinFoundField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Status() As System.Nullable(Of Boolean)
            Get
                Return Me.statusField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.statusField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set(value As String)
                Me.messageField = value
            End Set
        End Property
    End Class
End Namespace

Namespace RenmerenDebitTimeProxy
    ''' <summary>
    ''' Event data raised when an asynchronous call producing a ChangePinResult completes.
    ''' AsyncCompletedEventArgs keeps the exception, cancellation flag and user state passed to
    ''' MyBase.New, and this class adds only the typed result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenmerenChangePinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw return values as Object. Only index 0 is ever read, and it is cast to the typed
        ''' result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can construct it. The array reference is stored
        ''' directly, not copied, so later changes to that array would be visible through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ChangePinResult
            Get
                ' RaiseExceptionIfNecessary throws TargetInvocationException wrapping Error when
                ' the call failed, or InvalidOperationException when it was cancelled. Handlers
                ' should check e.Error and e.Cancelled before touching Result, and the array is
                ' never indexed in those cases.
                Me.RaiseExceptionIfNecessary
                ' CType from Object yields Nothing for a Nothing element, throws
                ' InvalidCastException for any other type, and indexing a zero-length array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),ChangePinResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data whose typed Result is a GetPinDebitBalanceResult. It follows the same
    ''' store-then-cast pattern as the other completion classes here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenmerenGetPinDebitBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Exception, cancelled and userState go straight to the base class; only the results array
        ''' is kept locally.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GetPinDebitBalanceResult
            Get
                ' Reading Result after a failure rethrows the failure here instead of returning
                ' Nothing, so a handler cannot mistake an error for an empty reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetPinDebitBalanceResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for a call returning GetPinInfoResult. The base class supplies Error,
    ''' Cancelled and UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenmerenGetPinInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GetPinInfoResult
            Get
                ' Throws on error or cancellation before any cast, so an unchecked e.Result in a
                ' handler surfaces the original fault wrapped in TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetPinInfoResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for a call returning UpdatePinDebitBalanceResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenmerenUpdatePinDebitBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The userState passed here is the same object a handler reads back through UserState to
        ''' tell concurrent calls apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As UpdatePinDebitBalanceResult
            Get
                ' Guard first, cast second: reversing these would index the array even when the
                ' call failed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UpdatePinDebitBalanceResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for a call returning UpdatePinResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenmerenUpdatePinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As UpdatePinResult
            Get
                ' Each read of Result repeats the check and cast; nothing is cached, so repeated
                ' reads are consistent but not free.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UpdatePinResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for a call returning AddPinResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenmerenAddPinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As AddPinResult
            Get
                ' A cancelled call makes this throw InvalidOperationException, so code that
                ' ignores Cancelled will fault on reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AddPinResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for a call returning GetPinListResult, whose entries sit two levels down in
    ''' the nested wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenmerenGetPinListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GetPinListResult
            Get
                ' Passing this check only means the call itself succeeded; the list inside may
                ' still be Nothing or empty.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetPinListResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for a call returning DeletePinResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenmerenDeletePinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DeletePinResult
            Get
                ' Error and cancellation are raised before the cast, so a successful call's
                ' outcome is then read from the reply's own Status and PinFound.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DeletePinResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for a call returning ReleasePinResult, the reply that carries both old and
    ''' updated balances.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenmerenReleasePinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ReleasePinResult
            Get
                ' Only a successful, uncancelled completion gets past this point to the cast of
                ' results(0).
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReleasePinResult)
            End Get
        End Property
    End Class
End Namespace
