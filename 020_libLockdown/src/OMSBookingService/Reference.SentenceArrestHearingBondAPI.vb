' Maps four XML records to and from .NET objects through the XmlSerializer, one class per record,
' each bound to its own XML namespace. Each class is a flat set of private fields behind
' properties that only read and write them; nothing here validates, converts or links one class to
' another, so every rule comes from the serializer attributes. The first three classes mark
' optional numbers with a companion Boolean XxxSpecified flag, which must be set along with the
' value. BondMasterAPI instead uses Nullable(Of Decimal) and nil-able elements. All four carry
' repeated note elements and two mask strings that are written as XML attributes, not child
' elements.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OMSBookingService

    ''' <summary>
    ''' AnonymousType:=True means the element's type is declared inline in its schema, so the
    ''' serializer matches this class by element name inside its namespace, not by a named schema
    ''' type. XML in any other namespace is not matched and leaves the fields at their defaults.
    ''' Serializable also allows runtime serialization of the same fields. DebuggerStepThrough makes
    ''' the debugger step over these simple accessors. By default the serializer skips elements that
    ''' match no property instead of failing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.dsicdiiti.com/oms/caseChargeSentenceAPI", AnonymousType:=True)> _
    Public Class CaseChargeSentenceAPI

        ''' <summary>
        ''' Each value-type field below is paired with a Boolean ...FieldSpecified field, and the
        ''' two go together. The number is written to XML only when its flag is True, so a nonzero
        ''' value whose flag is still False is silently dropped. On read, a missing element leaves
        ''' the number at 0 and the flag False.
        ''' </summary>
        Private sENTENCE_PKField As Decimal

        ''' <summary>
        ''' Flags start False, so a newly constructed object writes none of the optional numeric
        ''' elements until the caller turns each one on.
        ''' </summary>
        Private sENTENCE_PKFieldSpecified As Boolean

        Private cHARGE_PKField As Decimal

        Private cHARGE_PKFieldSpecified As Boolean

        ''' <summary>
        ''' Dates are kept as raw strings, so the serializer neither parses nor formats them.
        ''' Whatever text is assigned is written as is, and a malformed date is not caught here. A
        ''' Nothing string writes no element at all, because these elements are not marked nullable.
        ''' </summary>
        Private mIN_DATEField As String

        Private mAX_DATEField As String

        ''' <summary>
        ''' The range is split into four independent parts (years, months, days, hours), each with
        ''' its own flag. For example, 2 years 6 months needs MIN_YEARS = 2 and MIN_MONTHS = 6 with
        ''' both flags True. Nothing normalises or adds up the parts: 18 months stays 18 and is not
        ''' carried into years.
        ''' </summary>
        Private mIN_YEARSField As Decimal

        Private mIN_YEARSFieldSpecified As Boolean

        Private mIN_MONTHSField As Decimal

        Private mIN_MONTHSFieldSpecified As Boolean

        Private mIN_DAYSField As Decimal

        Private mIN_DAYSFieldSpecified As Boolean

        Private mIN_HOURSField As Decimal

        Private mIN_HOURSFieldSpecified As Boolean

        Private mAX_YEARSField As Decimal

        Private mAX_YEARSFieldSpecified As Boolean

        Private mAX_MONTHSField As Decimal

        Private mAX_MONTHSFieldSpecified As Boolean

        Private mAX_DAYSField As Decimal

        Private mAX_DAYSFieldSpecified As Boolean

        Private mAX_HOURSField As Decimal

        Private mAX_HOURSFieldSpecified As Boolean

        ''' <summary>
        ''' TOTAL_DAYS is stored apart from the year/month/day/hour parts. Nothing in this class
        ''' computes it from them or checks that they agree.
        ''' </summary>
        Private tOTAL_DAYSField As Decimal

        Private tOTAL_DAYSFieldSpecified As Boolean

        Private eFFECTIVE_DATEField As String

        Private sENTENCE_ORDER_NUMField As Decimal

        Private sENTENCE_ORDER_NUMFieldSpecified As Boolean

        Private sENTENCE_TYPEField As String

        ''' <summary>
        ''' SENTENCE_ORDER_LINK is just another Decimal with a flag here. No reference to another
        ''' object is kept or resolved, so matching it to any SENTENCE_ORDER_NUM is left to the
        ''' caller.
        ''' </summary>
        Private sENTENCE_ORDER_LINKField As Decimal

        Private sENTENCE_ORDER_LINKFieldSpecified As Boolean

        ''' <summary>
        ''' Money amounts use Decimal, which holds a value such as 125.50 exactly, with no binary
        ''' rounding. The same flag rule applies: with FINESSpecified False, even a nonzero amount
        ''' is left out of the XML.
        ''' </summary>
        Private fINESField As Decimal

        Private fINESFieldSpecified As Boolean

        Private cOSTSField As Decimal

        Private cOSTSFieldSpecified As Boolean

        Private rESTITUTIONField As Decimal

        Private rESTITUTIONFieldSpecified As Boolean

        Private sENTENCE_DATEField As String

        ''' <summary>
        ''' A third set of split duration parts. It follows the same per-part flag rule as the MIN_
        ''' and MAX_ sets and is not tied to them in any way.
        ''' </summary>
        Private pROB_YEARSField As Decimal

        Private pROB_YEARSFieldSpecified As Boolean

        Private pROB_MONTHSField As Decimal

        Private pROB_MONTHSFieldSpecified As Boolean

        Private pROB_DAYSField As Decimal

        Private pROB_DAYSFieldSpecified As Boolean

        Private pROB_HOURSField As Decimal

        Private pROB_HOURSFieldSpecified As Boolean

        Private pROB_DATEField As String

        Private sENTENCE_CONDITIONField As String

        ''' <summary>
        ''' The INCLUDE_ members are strings, so the serializer does not limit them to true/false.
        ''' Any text assigned is written unchanged.
        ''' </summary>
        Private iNCLUDE_EFFECTIVE_DATEField As String

        Private iNCLUDE_FINESField As String

        Private rELEASE_DATEField As String

        Private dISCHARGE_DATEField As String

        Private dISCHARGE_TYPEField As String

        ''' <summary>
        ''' Backs the NOTE property. Both Nothing and an empty array write no NOTE elements.
        ''' </summary>
        Private nOTEField() As String

        ''' <summary>
        ''' The two mask fields are written as attributes of this element, not as child elements. No
        ''' code in the class applies them to the date strings above.
        ''' </summary>
        Private dateTimeMaskField As String

        Private dateMaskField As String

        ''' <summary>
        ''' As with every property in these classes, the accessors only pass the value through to
        ''' the backing field. Assignment does no validation, range check or change notification.
        ''' </summary>
        Public Property SENTENCE_PK() As Decimal
            Get
                Return Me.sENTENCE_PKField
            End Get
            Set(ByVal value As Decimal)
                Me.sENTENCE_PKField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer recognises the Xxx /
        ''' XxxSpecified naming pair: it checks the flag on write and sets it to True on read when
        ''' the SENTENCE_PK element is present. Renaming either property breaks the pairing, and the
        ''' number would then be written every time.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SENTENCE_PKSpecified() As Boolean
            Get
                Return Me.sENTENCE_PKFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sENTENCE_PKFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Example: CHARGE_PK = 42 with CHARGE_PKSpecified = True writes a CHARGE_PK element
        ''' containing 42. With the flag False the element is absent, even though the property still
        ''' returns 42.
        ''' </summary>
        Public Property CHARGE_PK() As Decimal
            Get
                Return Me.cHARGE_PKField
            End Get
            Set(ByVal value As Decimal)
                Me.cHARGE_PKField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CHARGE_PKSpecified() As Boolean
            Get
                Return Me.cHARGE_PKFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cHARGE_PKFieldSpecified = value
            End Set
        End Property

        Public Property MIN_DATE() As String
            Get
                Return Me.mIN_DATEField
            End Get
            Set(ByVal value As String)
                Me.mIN_DATEField = value
            End Set
        End Property

        Public Property MAX_DATE() As String
            Get
                Return Me.mAX_DATEField
            End Get
            Set(ByVal value As String)
                Me.mAX_DATEField = value
            End Set
        End Property

        Public Property MIN_YEARS() As Decimal
            Get
                Return Me.mIN_YEARSField
            End Get
            Set(ByVal value As Decimal)
                Me.mIN_YEARSField = value
            End Set
        End Property

        ''' <summary>
        ''' This flag covers MIN_YEARS only. Setting MIN_MONTHSSpecified does not cause MIN_YEARS to
        ''' be written, so a range given in years and months needs both flags.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MIN_YEARSSpecified() As Boolean
            Get
                Return Me.mIN_YEARSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mIN_YEARSFieldSpecified = value
            End Set
        End Property

        Public Property MIN_MONTHS() As Decimal
            Get
                Return Me.mIN_MONTHSField
            End Get
            Set(ByVal value As Decimal)
                Me.mIN_MONTHSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MIN_MONTHSSpecified() As Boolean
            Get
                Return Me.mIN_MONTHSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mIN_MONTHSFieldSpecified = value
            End Set
        End Property

        Public Property MIN_DAYS() As Decimal
            Get
                Return Me.mIN_DAYSField
            End Get
            Set(ByVal value As Decimal)
                Me.mIN_DAYSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MIN_DAYSSpecified() As Boolean
            Get
                Return Me.mIN_DAYSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mIN_DAYSFieldSpecified = value
            End Set
        End Property

        Public Property MIN_HOURS() As Decimal
            Get
                Return Me.mIN_HOURSField
            End Get
            Set(ByVal value As Decimal)
                Me.mIN_HOURSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MIN_HOURSSpecified() As Boolean
            Get
                Return Me.mIN_HOURSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mIN_HOURSFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The MAX_ parts are separate from the MIN_ parts. No check keeps the maximum at or above
        ''' the minimum; for example, MIN_YEARS = 5 and MAX_YEARS = 3 are both accepted and
        ''' serialized.
        ''' </summary>
        Public Property MAX_YEARS() As Decimal
            Get
                Return Me.mAX_YEARSField
            End Get
            Set(ByVal value As Decimal)
                Me.mAX_YEARSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MAX_YEARSSpecified() As Boolean
            Get
                Return Me.mAX_YEARSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mAX_YEARSFieldSpecified = value
            End Set
        End Property

        Public Property MAX_MONTHS() As Decimal
            Get
                Return Me.mAX_MONTHSField
            End Get
            Set(ByVal value As Decimal)
                Me.mAX_MONTHSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MAX_MONTHSSpecified() As Boolean
            Get
                Return Me.mAX_MONTHSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mAX_MONTHSFieldSpecified = value
            End Set
        End Property

        Public Property MAX_DAYS() As Decimal
            Get
                Return Me.mAX_DAYSField
            End Get
            Set(ByVal value As Decimal)
                Me.mAX_DAYSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MAX_DAYSSpecified() As Boolean
            Get
                Return Me.mAX_DAYSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mAX_DAYSFieldSpecified = value
            End Set
        End Property

        Public Property MAX_HOURS() As Decimal
            Get
                Return Me.mAX_HOURSField
            End Get
            Set(ByVal value As Decimal)
                Me.mAX_HOURSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MAX_HOURSSpecified() As Boolean
            Get
                Return Me.mAX_HOURSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mAX_HOURSFieldSpecified = value
            End Set
        End Property

        Public Property TOTAL_DAYS() As Decimal
            Get
                Return Me.tOTAL_DAYSField
            End Get
            Set(ByVal value As Decimal)
                Me.tOTAL_DAYSField = value
            End Set
        End Property

        ''' <summary>
        ''' After a read, 0 with this flag True means the element was present and held 0. 0 with the
        ''' flag False means the element was absent. Callers must test the flag to tell the two
        ''' apart.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOTAL_DAYSSpecified() As Boolean
            Get
                Return Me.tOTAL_DAYSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tOTAL_DAYSFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' An empty string and Nothing behave differently here. An empty string is written as an
        ''' empty EFFECTIVE_DATE element, while Nothing writes no element.
        ''' </summary>
        Public Property EFFECTIVE_DATE() As String
            Get
                Return Me.eFFECTIVE_DATEField
            End Get
            Set(ByVal value As String)
                Me.eFFECTIVE_DATEField = value
            End Set
        End Property

        Public Property SENTENCE_ORDER_NUM() As Decimal
            Get
                Return Me.sENTENCE_ORDER_NUMField
            End Get
            Set(ByVal value As Decimal)
                Me.sENTENCE_ORDER_NUMField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SENTENCE_ORDER_NUMSpecified() As Boolean
            Get
                Return Me.sENTENCE_ORDER_NUMFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sENTENCE_ORDER_NUMFieldSpecified = value
            End Set
        End Property

        Public Property SENTENCE_TYPE() As String
            Get
                Return Me.sENTENCE_TYPEField
            End Get
            Set(ByVal value As String)
                Me.sENTENCE_TYPEField = value
            End Set
        End Property

        Public Property SENTENCE_ORDER_LINK() As Decimal
            Get
                Return Me.sENTENCE_ORDER_LINKField
            End Get
            Set(ByVal value As Decimal)
                Me.sENTENCE_ORDER_LINKField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SENTENCE_ORDER_LINKSpecified() As Boolean
            Get
                Return Me.sENTENCE_ORDER_LINKFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sENTENCE_ORDER_LINKFieldSpecified = value
            End Set
        End Property

        Public Property FINES() As Decimal
            Get
                Return Me.fINESField
            End Get
            Set(ByVal value As Decimal)
                Me.fINESField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FINESSpecified() As Boolean
            Get
                Return Me.fINESFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.fINESFieldSpecified = value
            End Set
        End Property

        Public Property COSTS() As Decimal
            Get
                Return Me.cOSTSField
            End Get
            Set(ByVal value As Decimal)
                Me.cOSTSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property COSTSSpecified() As Boolean
            Get
                Return Me.cOSTSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cOSTSFieldSpecified = value
            End Set
        End Property

        Public Property RESTITUTION() As Decimal
            Get
                Return Me.rESTITUTIONField
            End Get
            Set(ByVal value As Decimal)
                Me.rESTITUTIONField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RESTITUTIONSpecified() As Boolean
            Get
                Return Me.rESTITUTIONFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.rESTITUTIONFieldSpecified = value
            End Set
        End Property

        Public Property SENTENCE_DATE() As String
            Get
                Return Me.sENTENCE_DATEField
            End Get
            Set(ByVal value As String)
                Me.sENTENCE_DATEField = value
            End Set
        End Property

        Public Property PROB_YEARS() As Decimal
            Get
                Return Me.pROB_YEARSField
            End Get
            Set(ByVal value As Decimal)
                Me.pROB_YEARSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PROB_YEARSSpecified() As Boolean
            Get
                Return Me.pROB_YEARSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.pROB_YEARSFieldSpecified = value
            End Set
        End Property

        Public Property PROB_MONTHS() As Decimal
            Get
                Return Me.pROB_MONTHSField
            End Get
            Set(ByVal value As Decimal)
                Me.pROB_MONTHSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PROB_MONTHSSpecified() As Boolean
            Get
                Return Me.pROB_MONTHSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.pROB_MONTHSFieldSpecified = value
            End Set
        End Property

        Public Property PROB_DAYS() As Decimal
            Get
                Return Me.pROB_DAYSField
            End Get
            Set(ByVal value As Decimal)
                Me.pROB_DAYSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PROB_DAYSSpecified() As Boolean
            Get
                Return Me.pROB_DAYSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.pROB_DAYSFieldSpecified = value
            End Set
        End Property

        Public Property PROB_HOURS() As Decimal
            Get
                Return Me.pROB_HOURSField
            End Get
            Set(ByVal value As Decimal)
                Me.pROB_HOURSField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PROB_HOURSSpecified() As Boolean
            Get
                Return Me.pROB_HOURSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.pROB_HOURSFieldSpecified = value
            End Set
        End Property

        Public Property PROB_DATE() As String
            Get
                Return Me.pROB_DATEField
            End Get
            Set(ByVal value As String)
                Me.pROB_DATEField = value
            End Set
        End Property

        Public Property SENTENCE_CONDITION() As String
            Get
                Return Me.sENTENCE_CONDITIONField
            End Get
            Set(ByVal value As String)
                Me.sENTENCE_CONDITIONField = value
            End Set
        End Property

        Public Property INCLUDE_EFFECTIVE_DATE() As String
            Get
                Return Me.iNCLUDE_EFFECTIVE_DATEField
            End Get
            Set(ByVal value As String)
                Me.iNCLUDE_EFFECTIVE_DATEField = value
            End Set
        End Property

        Public Property INCLUDE_FINES() As String
            Get
                Return Me.iNCLUDE_FINESField
            End Get
            Set(ByVal value As String)
                Me.iNCLUDE_FINESField = value
            End Set
        End Property

        Public Property RELEASE_DATE() As String
            Get
                Return Me.rELEASE_DATEField
            End Get
            Set(ByVal value As String)
                Me.rELEASE_DATEField = value
            End Set
        End Property

        Public Property DISCHARGE_DATE() As String
            Get
                Return Me.dISCHARGE_DATEField
            End Get
            Set(ByVal value As String)
                Me.dISCHARGE_DATEField = value
            End Set
        End Property

        Public Property DISCHARGE_TYPE() As String
            Get
                Return Me.dISCHARGE_TYPEField
            End Get
            Set(ByVal value As String)
                Me.dISCHARGE_TYPEField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement("NOTE") flattens the array into repeated sibling NOTE elements with no
        ''' wrapping container. For example, three strings produce three NOTE elements in a row
        ''' directly inside this element. Each string becomes one element's text, and on read the
        ''' array keeps document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NOTE")> _
        Public Property NOTE() As String()
            Get
                Return Me.nOTEField
            End Get
            Set(ByVal value() As String)
                Me.nOTEField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute writes this value as an attribute of the enclosing element. A Nothing value
        ''' leaves the attribute off.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DateTimeMask() As String
            Get
                Return Me.dateTimeMaskField
            End Get
            Set(ByVal value As String)
                Me.dateTimeMaskField = value
            End Set
        End Property

        ''' <summary>
        ''' Handled the same way as DateTimeMask. The two masks are independent, and no code in this
        ''' class reads either one.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DateMask() As String
            Get
                Return Me.dateMaskField
            End Get
            Set(ByVal value As String)
                Me.dateMaskField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Maps an inline-typed element in its own namespace, separate from the other three classes.
    ''' Elements written for one class therefore cannot be read into another, even where names such
    ''' as CASE_PK or NOTES repeat. Only CASE_PK and SYSID are numbers, and both follow the
    ''' Specified-flag rule; every other member is a string that is written when not Nothing and
    ''' left out otherwise.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.dsicdiiti.com/oms/caseArrestAPI", AnonymousType:=True)> _
    Public Class CaseArrestAPI

        ''' <summary>
        ''' A Decimal with a companion flag. A CASE_PK of 0 cannot be told apart from a missing one
        ''' unless the flag is checked.
        ''' </summary>
        Private cASE_PKField As Decimal

        Private cASE_PKFieldSpecified As Boolean

        Private sYSIDField As Decimal

        Private sYSIDFieldSpecified As Boolean

        ''' <summary>
        ''' Kept as text, like the dates in CaseChargeSentenceAPI, so serialization does no date
        ''' parsing or time zone conversion.
        ''' </summary>
        Private aRREST_DATEField As String

        Private aRREST_NUMBERField As String

        Private cITATION_NUMBERField As String

        Private wARRANT_NUMBERField As String

        Private aRRESTING_AGENCYField As String

        ''' <summary>
        ''' The arrest address and the vehicle address are separate sets of fields with no shared
        ''' type. Any change to address handling has to be made in both sets.
        ''' </summary>
        Private aDDRESS_1Field As String

        Private aDDRESS_2Field As String

        Private cITYField As String

        Private sTATEField As String

        Private vEHICLE_REG_STATEField As String

        Private vEHICLE_REG_NUMBERField As String

        Private vEHICLE_VINField As String

        Private vEHICLE_DISPOSITIONField As String

        Private vEHICLE_ADDRESS_1Field As String

        Private vEHICLE_ADDRESS_2Field As String

        Private vEHICLE_CITYField As String

        Private vEHICLE_STATEField As String

        ''' <summary>
        ''' Three fixed officer slots instead of a collection. A fourth value has no place in this
        ''' record.
        ''' </summary>
        Private aRREST_OFFICERField As String

        Private aRREST_OFFICER2Field As String

        Private aRREST_OFFICER3Field As String

        ''' <summary>
        ''' ZIP is a string, so leading zeros are kept; a numeric type would drop them.
        ''' </summary>
        Private zIPField As String

        ''' <summary>
        ''' Backs NOTES. The element name here is the plural NOTES, while CaseChargeSentenceAPI uses
        ''' NOTE, so the two are not interchangeable when reading XML.
        ''' </summary>
        Private nOTESField() As String

        Private dateTimeMaskField As String

        Private dateMaskField As String

        Public Property CASE_PK() As Decimal
            Get
                Return Me.cASE_PKField
            End Get
            Set(ByVal value As Decimal)
                Me.cASE_PKField = value
            End Set
        End Property

        ''' <summary>
        ''' On read, the serializer sets this to True only when a CASE_PK element was found.
        ''' Otherwise it keeps whatever value it held before.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CASE_PKSpecified() As Boolean
            Get
                Return Me.cASE_PKFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cASE_PKFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' SYSID here is a Decimal with a flag, but BondMasterAPI declares SYSID as Nullable(Of
        ''' Decimal). Code that copies between the two must turn the flag into HasValue and back;
        ''' for example, a False flag should become Nothing, not 0.
        ''' </summary>
        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set(ByVal value As Decimal)
                Me.sYSIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SYSIDSpecified() As Boolean
            Get
                Return Me.sYSIDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sYSIDFieldSpecified = value
            End Set
        End Property

        Public Property ARREST_DATE() As String
            Get
                Return Me.aRREST_DATEField
            End Get
            Set(ByVal value As String)
                Me.aRREST_DATEField = value
            End Set
        End Property

        ''' <summary>
        ''' Identifiers such as the arrest, citation and warrant numbers are strings. Any characters
        ''' are accepted, and uniqueness is not checked anywhere in this class.
        ''' </summary>
        Public Property ARREST_NUMBER() As String
            Get
                Return Me.aRREST_NUMBERField
            End Get
            Set(ByVal value As String)
                Me.aRREST_NUMBERField = value
            End Set
        End Property

        Public Property CITATION_NUMBER() As String
            Get
                Return Me.cITATION_NUMBERField
            End Get
            Set(ByVal value As String)
                Me.cITATION_NUMBERField = value
            End Set
        End Property

        Public Property WARRANT_NUMBER() As String
            Get
                Return Me.wARRANT_NUMBERField
            End Get
            Set(ByVal value As String)
                Me.wARRANT_NUMBERField = value
            End Set
        End Property

        Public Property ARRESTING_AGENCY() As String
            Get
                Return Me.aRRESTING_AGENCYField
            End Get
            Set(ByVal value As String)
                Me.aRRESTING_AGENCYField = value
            End Set
        End Property

        Public Property ADDRESS_1() As String
            Get
                Return Me.aDDRESS_1Field
            End Get
            Set(ByVal value As String)
                Me.aDDRESS_1Field = value
            End Set
        End Property

        Public Property ADDRESS_2() As String
            Get
                Return Me.aDDRESS_2Field
            End Get
            Set(ByVal value As String)
                Me.aDDRESS_2Field = value
            End Set
        End Property

        Public Property CITY() As String
            Get
                Return Me.cITYField
            End Get
            Set(ByVal value As String)
                Me.cITYField = value
            End Set
        End Property

        Public Property STATE() As String
            Get
                Return Me.sTATEField
            End Get
            Set(ByVal value As String)
                Me.sTATEField = value
            End Set
        End Property

        Public Property VEHICLE_REG_STATE() As String
            Get
                Return Me.vEHICLE_REG_STATEField
            End Get
            Set(ByVal value As String)
                Me.vEHICLE_REG_STATEField = value
            End Set
        End Property

        Public Property VEHICLE_REG_NUMBER() As String
            Get
                Return Me.vEHICLE_REG_NUMBERField
            End Get
            Set(ByVal value As String)
                Me.vEHICLE_REG_NUMBERField = value
            End Set
        End Property

        Public Property VEHICLE_VIN() As String
            Get
                Return Me.vEHICLE_VINField
            End Get
            Set(ByVal value As String)
                Me.vEHICLE_VINField = value
            End Set
        End Property

        Public Property VEHICLE_DISPOSITION() As String
            Get
                Return Me.vEHICLE_DISPOSITIONField
            End Get
            Set(ByVal value As String)
                Me.vEHICLE_DISPOSITIONField = value
            End Set
        End Property

        Public Property VEHICLE_ADDRESS_1() As String
            Get
                Return Me.vEHICLE_ADDRESS_1Field
            End Get
            Set(ByVal value As String)
                Me.vEHICLE_ADDRESS_1Field = value
            End Set
        End Property

        Public Property VEHICLE_ADDRESS_2() As String
            Get
                Return Me.vEHICLE_ADDRESS_2Field
            End Get
            Set(ByVal value As String)
                Me.vEHICLE_ADDRESS_2Field = value
            End Set
        End Property

        Public Property VEHICLE_CITY() As String
            Get
                Return Me.vEHICLE_CITYField
            End Get
            Set(ByVal value As String)
                Me.vEHICLE_CITYField = value
            End Set
        End Property

        Public Property VEHICLE_STATE() As String
            Get
                Return Me.vEHICLE_STATEField
            End Get
            Set(ByVal value As String)
                Me.vEHICLE_STATEField = value
            End Set
        End Property

        Public Property ARREST_OFFICER() As String
            Get
                Return Me.aRREST_OFFICERField
            End Get
            Set(ByVal value As String)
                Me.aRREST_OFFICERField = value
            End Set
        End Property

        Public Property ARREST_OFFICER2() As String
            Get
                Return Me.aRREST_OFFICER2Field
            End Get
            Set(ByVal value As String)
                Me.aRREST_OFFICER2Field = value
            End Set
        End Property

        Public Property ARREST_OFFICER3() As String
            Get
                Return Me.aRREST_OFFICER3Field
            End Get
            Set(ByVal value As String)
                Me.aRREST_OFFICER3Field = value
            End Set
        End Property

        Public Property ZIP() As String
            Get
                Return Me.zIPField
            End Get
            Set(ByVal value As String)
                Me.zIPField = value
            End Set
        End Property

        ''' <summary>
        ''' Repeated NOTES elements are collected into this array in document order. Each element's
        ''' text becomes one entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NOTES")> _
        Public Property NOTES() As String()
            Get
                Return Me.nOTESField
            End Get
            Set(ByVal value() As String)
                Me.nOTESField = value
            End Set
        End Property

        ''' <summary>
        ''' The attribute name comes from the property name, so renaming DateTimeMask changes the
        ''' attribute the serializer reads and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DateTimeMask() As String
            Get
                Return Me.dateTimeMaskField
            End Get
            Set(ByVal value As String)
                Me.dateTimeMaskField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DateMask() As String
            Get
                Return Me.dateMaskField
            End Get
            Set(ByVal value As String)
                Me.dateMaskField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Maps an inline-typed element in its own namespace. HEARING_PK, CASE_PK and SYSID are Decimal
    ''' and SAC_ID is Double, each paired with a Specified flag. Every other member is a string that
    ''' is written only when not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.dsicdiiti.com/oms/caseHearingAPI", AnonymousType:=True)> _
    Public Class CaseHearingAPI

        Private hEARING_PKField As Decimal

        Private hEARING_PKFieldSpecified As Boolean

        Private cASE_PKField As Decimal

        Private cASE_PKFieldSpecified As Boolean

        Private sYSIDField As Decimal

        Private sYSIDFieldSpecified As Boolean

        ''' <summary>
        ''' HDATE and HTYPE are plain strings; HDATE is carried as text and never parsed as a date.
        ''' </summary>
        Private hDATEField As String

        Private hTYPEField As String

        Private dISPOSITIONField As String

        Private jUDGEField As String

        Private mAGISTRATE_NUMBERField As String

        Private mAGISTRATE_DOCKETField As String

        Private cOURT_LOCATIONField As String

        Private cOURT_NAMEField As String

        ''' <summary>
        ''' SAC_ID is the only Double in these classes, so its value is stored as binary floating
        ''' point. A value such as 0.1 cannot be held exactly, and whole numbers above 2^53
        ''' (9,007,199,254,740,992) may lose their last digits.
        ''' </summary>
        Private sAC_IDField As Double

        Private sAC_IDFieldSpecified As Boolean

        Private nOTESField() As String

        Private dateTimeMaskField As String

        Private dateMaskField As String

        ''' <summary>
        ''' Example: a hearing read from XML that has no HEARING_PK element returns 0 here and False
        ''' from HEARING_PKSpecified.
        ''' </summary>
        Public Property HEARING_PK() As Decimal
            Get
                Return Me.hEARING_PKField
            End Get
            Set(ByVal value As Decimal)
                Me.hEARING_PKField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property HEARING_PKSpecified() As Boolean
            Get
                Return Me.hEARING_PKFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.hEARING_PKFieldSpecified = value
            End Set
        End Property

        Public Property CASE_PK() As Decimal
            Get
                Return Me.cASE_PKField
            End Get
            Set(ByVal value As Decimal)
                Me.cASE_PKField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CASE_PKSpecified() As Boolean
            Get
                Return Me.cASE_PKFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cASE_PKFieldSpecified = value
            End Set
        End Property

        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set(ByVal value As Decimal)
                Me.sYSIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SYSIDSpecified() As Boolean
            Get
                Return Me.sYSIDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sYSIDFieldSpecified = value
            End Set
        End Property

        Public Property HDATE() As String
            Get
                Return Me.hDATEField
            End Get
            Set(ByVal value As String)
                Me.hDATEField = value
            End Set
        End Property

        Public Property HTYPE() As String
            Get
                Return Me.hTYPEField
            End Get
            Set(ByVal value As String)
                Me.hTYPEField = value
            End Set
        End Property

        Public Property DISPOSITION() As String
            Get
                Return Me.dISPOSITIONField
            End Get
            Set(ByVal value As String)
                Me.dISPOSITIONField = value
            End Set
        End Property

        Public Property JUDGE() As String
            Get
                Return Me.jUDGEField
            End Get
            Set(ByVal value As String)
                Me.jUDGEField = value
            End Set
        End Property

        Public Property MAGISTRATE_NUMBER() As String
            Get
                Return Me.mAGISTRATE_NUMBERField
            End Get
            Set(ByVal value As String)
                Me.mAGISTRATE_NUMBERField = value
            End Set
        End Property

        Public Property MAGISTRATE_DOCKET() As String
            Get
                Return Me.mAGISTRATE_DOCKETField
            End Get
            Set(ByVal value As String)
                Me.mAGISTRATE_DOCKETField = value
            End Set
        End Property

        ''' <summary>
        ''' COURT_LOCATION also appears on BondMasterAPI, but there it is nil-able. Here, Nothing
        ''' leaves the element out instead of writing xsi:nil.
        ''' </summary>
        Public Property COURT_LOCATION() As String
            Get
                Return Me.cOURT_LOCATIONField
            End Get
            Set(ByVal value As String)
                Me.cOURT_LOCATIONField = value
            End Set
        End Property

        Public Property COURT_NAME() As String
            Get
                Return Me.cOURT_NAMEField
            End Get
            Set(ByVal value As String)
                Me.cOURT_NAMEField = value
            End Set
        End Property

        ''' <summary>
        ''' When written, the Double is formatted in XML number form. Special values therefore
        ''' appear as NaN, INF or -INF, not as .NET's own text for them.
        ''' </summary>
        Public Property SAC_ID() As Double
            Get
                Return Me.sAC_IDField
            End Get
            Set(ByVal value As Double)
                Me.sAC_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' The same flag rule as the Decimal members: SAC_ID is sent only when this is True,
        ''' whatever value the Double holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SAC_IDSpecified() As Boolean
            Get
                Return Me.sAC_IDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sAC_IDFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' XML names are case-sensitive, so the element name NOTES must match exactly for repeated
        ''' notes to be collected here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NOTES")> _
        Public Property NOTES() As String()
            Get
                Return Me.nOTESField
            End Get
            Set(ByVal value() As String)
                Me.nOTESField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DateTimeMask() As String
            Get
                Return Me.dateTimeMaskField
            End Get
            Set(ByVal value As String)
                Me.dateTimeMaskField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DateMask() As String
            Get
                Return Me.dateMaskField
            End Get
            Set(ByVal value As String)
                Me.dateMaskField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Maps an inline-typed element in its own namespace using a different scheme for optional
    ''' values. Numbers are Nullable(Of Decimal), and every member except BONDID, NOTES and the two
    ''' masks carries IsNullable:=True. A Nothing value is written as an empty element marked
    ''' xsi:nil="true" instead of being left out, so each of these elements appears in the output. A
    ''' nil element on input reads back as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.dsicdiiti.com/oms/bondMasterAPI", AnonymousType:=True)> _
    Public Class BondMasterAPI

        ''' <summary>
        ''' BONDID is a plain Decimal with neither a flag nor Nullable, so it is written every time.
        ''' An unset BONDID goes out as 0.
        ''' </summary>
        Private bONDIDField As Decimal

        ''' <summary>
        ''' Nullable(Of Decimal) takes the place of the Specified flag, with HasValue acting as the
        ''' flag. For example, SYSID = 7 writes 7, and SYSID = Nothing writes a nil SYSID element.
        ''' </summary>
        Private sYSIDField As System.Nullable(Of Decimal)

        Private tYPE_IDField As String

        Private dATE_SETField As String

        Private sET_BYField As String

        Private bONDTYPEField As String

        Private sPECCONDField As String

        Private b_STATUSField As String

        ''' <summary>
        ''' Amounts stay exact in Decimal. Nothing links ORIGINAL_BOND_AMT, ADD_AMT and CASH_ALT_AMT
        ''' to one another, so any total must be worked out by the caller.
        ''' </summary>
        Private oRIGINAL_BOND_AMTField As System.Nullable(Of Decimal)

        Private cASH_ALTField As String

        Private cASH_ALT_AMTField As System.Nullable(Of Decimal)

        Private pOSTED_BYField As String

        Private rELEASING_OFFICERField As String

        Private dATE_POSTEDField As String

        Private aDD_AMTField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' B_PERCENT has no range check, so both 15 and 0.15 are accepted and written as given.
        ''' </summary>
        Private b_PERCENTField As System.Nullable(Of Decimal)

        Private cOURT_DATEField As String

        Private cOURT_LOCATIONField As String

        Private jLOCATField As String

        ''' <summary>
        ''' CASE_PK is nullable here, while CaseArrestAPI and CaseHearingAPI use a Decimal plus a
        ''' flag for it.
        ''' </summary>
        Private cASE_PKField As System.Nullable(Of Decimal)

        Private b_PAYEEField As System.Nullable(Of Decimal)

        Private nOTESField() As String

        Private dateTimeMaskField As String

        Private dateMaskField As String

        Public Property BONDID() As Decimal
            Get
                Return Me.bONDIDField
            End Get
            Set(ByVal value As Decimal)
                Me.bONDIDField = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable:=True makes the serializer write an element with xsi:nil="true" when the
        ''' value is Nothing. It also accepts such a nil element on read and turns it into Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property SYSID() As System.Nullable(Of Decimal)
            Get
                Return Me.sYSIDField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.sYSIDField = value
            End Set
        End Property

        ''' <summary>
        ''' For strings, IsNullable:=True also separates Nothing from an empty string. Nothing is
        ''' written as a nil element, while an empty string is an empty element with no nil marker.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TYPE_ID() As String
            Get
                Return Me.tYPE_IDField
            End Get
            Set(ByVal value As String)
                Me.tYPE_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' Dates are text here, as in the other classes. A missing date is sent as nil, not as an
        ''' empty string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property DATE_SET() As String
            Get
                Return Me.dATE_SETField
            End Get
            Set(ByVal value As String)
                Me.dATE_SETField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property SET_BY() As String
            Get
                Return Me.sET_BYField
            End Get
            Set(ByVal value As String)
                Me.sET_BYField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property BONDTYPE() As String
            Get
                Return Me.bONDTYPEField
            End Get
            Set(ByVal value As String)
                Me.bONDTYPEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property SPECCOND() As String
            Get
                Return Me.sPECCONDField
            End Get
            Set(ByVal value As String)
                Me.sPECCONDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property B_STATUS() As String
            Get
                Return Me.b_STATUSField
            End Get
            Set(ByVal value As String)
                Me.b_STATUSField = value
            End Set
        End Property

        ''' <summary>
        ''' Reading .Value on an unset amount throws InvalidOperationException. Check HasValue
        ''' first, or use GetValueOrDefault, which returns 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property ORIGINAL_BOND_AMT() As System.Nullable(Of Decimal)
            Get
                Return Me.oRIGINAL_BOND_AMTField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.oRIGINAL_BOND_AMTField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property CASH_ALT() As String
            Get
                Return Me.cASH_ALTField
            End Get
            Set(ByVal value As String)
                Me.cASH_ALTField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: CASH_ALT_AMT = 250.00D writes 250.00, because Decimal keeps its scale. After
        ''' reading a nil CASH_ALT_AMT element, HasValue is False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property CASH_ALT_AMT() As System.Nullable(Of Decimal)
            Get
                Return Me.cASH_ALT_AMTField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.cASH_ALT_AMTField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property POSTED_BY() As String
            Get
                Return Me.pOSTED_BYField
            End Get
            Set(ByVal value As String)
                Me.pOSTED_BYField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property RELEASING_OFFICER() As String
            Get
                Return Me.rELEASING_OFFICERField
            End Get
            Set(ByVal value As String)
                Me.rELEASING_OFFICERField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property DATE_POSTED() As String
            Get
                Return Me.dATE_POSTEDField
            End Get
            Set(ByVal value As String)
                Me.dATE_POSTEDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property ADD_AMT() As System.Nullable(Of Decimal)
            Get
                Return Me.aDD_AMTField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.aDD_AMTField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property B_PERCENT() As System.Nullable(Of Decimal)
            Get
                Return Me.b_PERCENTField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.b_PERCENTField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property COURT_DATE() As String
            Get
                Return Me.cOURT_DATEField
            End Get
            Set(ByVal value As String)
                Me.cOURT_DATEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property COURT_LOCATION() As String
            Get
                Return Me.cOURT_LOCATIONField
            End Get
            Set(ByVal value As String)
                Me.cOURT_LOCATIONField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property JLOCAT() As String
            Get
                Return Me.jLOCATField
            End Get
            Set(ByVal value As String)
                Me.jLOCATField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property CASE_PK() As System.Nullable(Of Decimal)
            Get
                Return Me.cASE_PKField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.cASE_PKField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property B_PAYEE() As System.Nullable(Of Decimal)
            Get
                Return Me.b_PAYEEField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.b_PAYEEField = value
            End Set
        End Property

        ''' <summary>
        ''' NOTES has no IsNullable, so a Nothing array writes no elements instead of a nil one,
        ''' unlike the members above.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NOTES")> _
        Public Property NOTES() As String()
            Get
                Return Me.nOTESField
            End Get
            Set(ByVal value() As String)
                Me.nOTESField = value
            End Set
        End Property

        ''' <summary>
        ''' An attribute cannot be nil, so a Nothing mask is simply left off the element, even in
        ''' this class where the child elements are nil-able.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DateTimeMask() As String
            Get
                Return Me.dateTimeMaskField
            End Get
            Set(ByVal value As String)
                Me.dateTimeMaskField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DateMask() As String
            Get
                Return Me.dateMaskField
            End Get
            Set(ByVal value As String)
                Me.dateMaskField = value
            End Set
        End Property
    End Class

End Namespace
