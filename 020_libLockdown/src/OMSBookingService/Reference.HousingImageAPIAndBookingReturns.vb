' Defines the XML shapes used to exchange booking data: four record classes (CaseTimeServedAPI,
' HousingAPI, ImageAPI, CStatusAPI), the BookingNumber pair, and a set of per-operation reply
' wrappers. All of them are mapped by System.Xml.Serialization.XmlSerializer through the
' attributes on each class and property. No class holds logic: every property is a plain get/set
' over its backing field, so all behaviour on the wire comes from those attributes. Decimal
' members are paired with an XmlIgnore'd ...Specified flag that decides whether the element is
' written and records whether it was read. Most wrappers share one layout, a RequestInformation
' element plus a flat BookingResults list, while the getNextBookingNumber reply nests an error
' code, error text and a BookingNumber.
Namespace OMSBookingService

    ''' <summary>
    ''' Maps one time-served entry: ID, SYSID, CASE_PK, CHARGE_PK and TIME_TOTAL as Decimals,
    ''' START_DATE, END_DATE and NOTE as strings. AnonymousType:=True binds the class through the
    ''' element that refers to it rather than through a named schema type. Its child elements are
    ''' expected in the namespace given here, so elements with the same names in any other namespace
    ''' are treated as unknown and leave the properties at their defaults.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dordero.com/oms/caseTimeServedAPI")>  _
    Public Class CaseTimeServedAPI

        ''' <summary>
        ''' Holds ID; it is 0 until set or read, so on its own it cannot tell an absent ID from a
        ''' real zero, which is what idFieldSpecified records.
        ''' </summary>
        Private idField As Decimal

        ''' <summary>
        ''' Presence flag for idField. It is False on a new instance, so no ID element is written
        ''' even after ID is assigned until IDSpecified is also set True.
        ''' </summary>
        Private idFieldSpecified As Boolean

        Private sYSIDField As Decimal

        Private sYSIDFieldSpecified As Boolean

        ''' <summary>
        ''' CASE_PK follows the same rule as ID: it is written only when CASE_PKSpecified is True,
        ''' and after a read its flag shows whether the element arrived.
        ''' </summary>
        Private cASE_PKField As Decimal

        Private cASE_PKFieldSpecified As Boolean

        ''' <summary>
        ''' Dates are stored as text, so the serializer copies them verbatim with no parsing or
        ''' format check, and a Nothing value simply omits the element.
        ''' </summary>
        Private sTART_DATEField As String

        Private eND_DATEField As String

        ''' <summary>
        ''' Decimal keeps the value exact in base 10, so a total such as 0.1 round-trips without the
        ''' binary rounding a Double would add.
        ''' </summary>
        Private tIME_TOTALField As Decimal

        Private tIME_TOTALFieldSpecified As Boolean

        ''' <summary>
        ''' A single free-text string, unlike the NOTES array on HousingAPI, so only one NOTE
        ''' element is read or written.
        ''' </summary>
        Private nOTEField As String

        Private cHARGE_PKField As Decimal

        Private cHARGE_PKFieldSpecified As Boolean

        ''' <summary>
        ''' Serialized as an element named ID. The setter leaves IDSpecified untouched, so assigning
        ''' ID alone never causes it to be sent.
        ''' </summary>
        Public Property ID() As Decimal
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer recognises the
        ''' member-plus-Specified naming pattern, consults the flag on write, and sets it True on
        ''' read when an ID element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' SYSID needs SYSIDSpecified set True to be emitted; otherwise a nonzero value is silently
        ''' dropped on write.
        ''' </summary>
        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set
                Me.sYSIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SYSIDSpecified() As Boolean
            Get
                Return Me.sYSIDFieldSpecified
            End Get
            Set
                Me.sYSIDFieldSpecified = value
            End Set
        End Property

        Public Property CASE_PK() As Decimal
            Get
                Return Me.cASE_PKField
            End Get
            Set
                Me.cASE_PKField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CASE_PKSpecified() As Boolean
            Get
                Return Me.cASE_PKFieldSpecified
            End Get
            Set
                Me.cASE_PKFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' String members need no Specified partner, because Nothing already means the element is
        ''' omitted on write or was missing on read.
        ''' </summary>
        Public Property START_DATE() As String
            Get
                Return Me.sTART_DATEField
            End Get
            Set
                Me.sTART_DATEField = value
            End Set
        End Property

        Public Property END_DATE() As String
            Get
                Return Me.eND_DATEField
            End Get
            Set
                Me.eND_DATEField = value
            End Set
        End Property

        ''' <summary>
        ''' For example, TIME_TOTAL = 3.5 with TIME_TOTALSpecified left False serializes with no
        ''' TIME_TOTAL element, and a reader then sees 0. With the flag set True the element carries
        ''' 3.5.
        ''' </summary>
        Public Property TIME_TOTAL() As Decimal
            Get
                Return Me.tIME_TOTALField
            End Get
            Set
                Me.tIME_TOTALField = value
            End Set
        End Property

        ''' <summary>
        ''' On read, a missing TIME_TOTAL element leaves this False with the value 0, while an
        ''' explicit 0 in the XML gives 0 with the flag True; check the flag to tell the two apart.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TIME_TOTALSpecified() As Boolean
            Get
                Return Me.tIME_TOTALFieldSpecified
            End Get
            Set
                Me.tIME_TOTALFieldSpecified = value
            End Set
        End Property

        Public Property NOTE() As String
            Get
                Return Me.nOTEField
            End Get
            Set
                Me.nOTEField = value
            End Set
        End Property

        ''' <summary>
        ''' Same write and read rule as the other Decimal members: the value is sent only with
        ''' CHARGE_PKSpecified True.
        ''' </summary>
        Public Property CHARGE_PK() As Decimal
            Get
                Return Me.cHARGE_PKField
            End Get
            Set
                Me.cHARGE_PKField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CHARGE_PKSpecified() As Boolean
            Get
                Return Me.cHARGE_PKFieldSpecified
            End Get
            Set
                Me.cHARGE_PKFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Maps one housing record. It holds a Decimal SYSID with its flag, SECTION, BLOCK, CELL and
    ''' BED, the MOVDATE/MOVTIME and VACDATE/VACTIME pairs, RFORM, VACOFF, VASEARCH, RCHECK, JLOCAT,
    ''' MOVING_OFFICER, a repeatable NOTES list, and DateTimeMask and DateMask carried as
    ''' attributes. The dates are strings and the masks only travel beside them, so the serializer
    ''' applies neither mask to any date field.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dordero.com/oms/housingAPI")>  _
    Public Class HousingAPI

        ''' <summary>
        ''' SYSID is the only numeric member here, so it is the only one needing a Specified flag.
        ''' </summary>
        Private sYSIDField As Decimal

        Private sYSIDFieldSpecified As Boolean

        ''' <summary>
        ''' SECTION, BLOCK, CELL and BED are separate strings, each omitted on its own when Nothing,
        ''' so a partial location can be written without placeholders.
        ''' </summary>
        Private sECTIONField As String

        Private bLOCKField As String

        Private cELLField As String

        Private bEDField As String

        ''' <summary>
        ''' The date and time parts are held apart as two strings; nothing here combines them or
        ''' checks that both are filled.
        ''' </summary>
        Private mOVDATEField As String

        Private mOVTIMEField As String

        Private rFORMField As String

        Private vACDATEField As String

        Private vACTIMEField As String

        Private vACOFFField As String

        Private vASEARCHField As String

        Private rCHECKField As String

        Private jLOCATField As String

        Private mOVING_OFFICERField As String

        ''' <summary>
        ''' An array rather than one string: each entry is written as its own NOTES element.
        ''' </summary>
        Private nOTESField() As String

        ''' <summary>
        ''' Backing store for the DateTimeMask attribute; Nothing omits the attribute.
        ''' </summary>
        Private dateTimeMaskField As String

        Private dateMaskField As String

        ''' <summary>
        ''' Written only when SYSIDSpecified is True, like every Decimal member in this namespace.
        ''' </summary>
        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set
                Me.sYSIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SYSIDSpecified() As Boolean
            Get
                Return Me.sYSIDFieldSpecified
            End Get
            Set
                Me.sYSIDFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing SECTION is left out of the output rather than written as an empty element.
        ''' </summary>
        Public Property SECTION() As String
            Get
                Return Me.sECTIONField
            End Get
            Set
                Me.sECTIONField = value
            End Set
        End Property

        Public Property BLOCK() As String
            Get
                Return Me.bLOCKField
            End Get
            Set
                Me.bLOCKField = value
            End Set
        End Property

        Public Property CELL() As String
            Get
                Return Me.cELLField
            End Get
            Set
                Me.cELLField = value
            End Set
        End Property

        Public Property BED() As String
            Get
                Return Me.bEDField
            End Get
            Set
                Me.bEDField = value
            End Set
        End Property

        ''' <summary>
        ''' Held as raw text; any parsing against DateMask or DateTimeMask has to happen outside
        ''' this class.
        ''' </summary>
        Public Property MOVDATE() As String
            Get
                Return Me.mOVDATEField
            End Get
            Set
                Me.mOVDATEField = value
            End Set
        End Property

        Public Property MOVTIME() As String
            Get
                Return Me.mOVTIMEField
            End Get
            Set
                Me.mOVTIMEField = value
            End Set
        End Property

        Public Property RFORM() As String
            Get
                Return Me.rFORMField
            End Get
            Set
                Me.rFORMField = value
            End Set
        End Property

        ''' <summary>
        ''' VACDATE pairs with VACTIME in the same way MOVDATE pairs with MOVTIME, and it is
        ''' likewise not validated here.
        ''' </summary>
        Public Property VACDATE() As String
            Get
                Return Me.vACDATEField
            End Get
            Set
                Me.vACDATEField = value
            End Set
        End Property

        Public Property VACTIME() As String
            Get
                Return Me.vACTIMEField
            End Get
            Set
                Me.vACTIMEField = value
            End Set
        End Property

        Public Property VACOFF() As String
            Get
                Return Me.vACOFFField
            End Get
            Set
                Me.vACOFFField = value
            End Set
        End Property

        Public Property VASEARCH() As String
            Get
                Return Me.vASEARCHField
            End Get
            Set
                Me.vASEARCHField = value
            End Set
        End Property

        Public Property RCHECK() As String
            Get
                Return Me.rCHECKField
            End Get
            Set
                Me.rCHECKField = value
            End Set
        End Property

        Public Property JLOCAT() As String
            Get
                Return Me.jLOCATField
            End Get
            Set
                Me.jLOCATField = value
            End Set
        End Property

        Public Property MOVING_OFFICER() As String
            Get
                Return Me.mOVING_OFFICERField
            End Get
            Set
                Me.mOVING_OFFICERField = value
            End Set
        End Property

        ''' <summary>
        ''' An XmlElement name on an array makes the list flat. For example, {"first", "second"} is
        ''' written as two consecutive NOTES elements with no wrapping parent. On read, consecutive
        ''' NOTES elements are gathered back into the array in document order. A Nothing array
        ''' writes no NOTES element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NOTES")>  _
        Public Property NOTES() As String()
            Get
                Return Me.nOTESField
            End Get
            Set
                Me.nOTESField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute places this on the HousingAPI element itself as an attribute instead of a
        ''' child element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DateTimeMask() As String
            Get
                Return Me.dateTimeMaskField
            End Get
            Set
                Me.dateTimeMaskField = value
            End Set
        End Property

        ''' <summary>
        ''' Also written as an attribute beside DateTimeMask; the two are independent, and either
        ''' may be Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DateMask() As String
            Get
                Return Me.dateMaskField
            End Get
            Set
                Me.dateMaskField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Maps one stored image: IMG_NUMBER and IMG_SYSID as Decimals with Specified flags,
    ''' DATABASE_NAME, IMG_VIEW, DATE_TIME_TAKEN and IMG_DESCRIPTION as strings, and the picture as
    ''' raw bytes. DebuggerStepThrough makes the debugger step over these accessors, so breakpoints
    ''' belong in calling code.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dordero.com/oms/imageAPI")>  _
    Public Class ImageAPI

        ''' <summary>
        ''' Like the other Decimals, it reads as 0 when absent; check IMG_NUMBERSpecified before
        ''' treating 0 as a real number.
        ''' </summary>
        Private iMG_NUMBERField As Decimal

        Private iMG_NUMBERFieldSpecified As Boolean

        Private dATABASE_NAMEField As String

        Private iMG_VIEWField As String

        ''' <summary>
        ''' IMG_SYSID is a separate Decimal with its own flag, so it can be present while IMG_NUMBER
        ''' is not, or the reverse.
        ''' </summary>
        Private iMG_SYSIDField As Decimal

        Private iMG_SYSIDFieldSpecified As Boolean

        Private dATE_TIME_TAKENField As String

        Private iMG_DESCRIPTIONField As String

        ''' <summary>
        ''' The image bytes as held in memory; conversion to and from text happens only inside the
        ''' serializer.
        ''' </summary>
        Private iMAGEField() As Byte

        Public Property IMG_NUMBER() As Decimal
            Get
                Return Me.iMG_NUMBERField
            End Get
            Set
                Me.iMG_NUMBERField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IMG_NUMBERSpecified() As Boolean
            Get
                Return Me.iMG_NUMBERFieldSpecified
            End Get
            Set
                Me.iMG_NUMBERFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' DATABASE_NAME and IMG_VIEW are plain strings and are passed through unchanged.
        ''' </summary>
        Public Property DATABASE_NAME() As String
            Get
                Return Me.dATABASE_NAMEField
            End Get
            Set
                Me.dATABASE_NAMEField = value
            End Set
        End Property

        Public Property IMG_VIEW() As String
            Get
                Return Me.iMG_VIEWField
            End Get
            Set
                Me.iMG_VIEWField = value
            End Set
        End Property

        Public Property IMG_SYSID() As Decimal
            Get
                Return Me.iMG_SYSIDField
            End Get
            Set
                Me.iMG_SYSIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IMG_SYSIDSpecified() As Boolean
            Get
                Return Me.iMG_SYSIDFieldSpecified
            End Get
            Set
                Me.iMG_SYSIDFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A timestamp kept as a string, so the serializer never reinterprets its format or time
        ''' zone.
        ''' </summary>
        Public Property DATE_TIME_TAKEN() As String
            Get
                Return Me.dATE_TIME_TAKENField
            End Get
            Set
                Me.dATE_TIME_TAKENField = value
            End Set
        End Property

        Public Property IMG_DESCRIPTION() As String
            Get
                Return Me.iMG_DESCRIPTIONField
            End Get
            Set
                Me.iMG_DESCRIPTIONField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType base64Binary makes the serializer write the bytes as Base64 text inside the
        ''' IMAGE element and decode them on read. Every 3 bytes become 4 characters, so a
        ''' 30,000-byte picture takes 40,000 characters of XML. The setter stores the caller's array
        ''' reference without copying it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property IMAGE() As Byte()
            Get
                Return Me.iMAGEField
            End Get
            Set
                Me.iMAGEField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Maps one status record: SYSID with its flag, then STATUS, TEMPSTATUS with TEMPSTART and
    ''' TEMPEND, and MEDSTATUS with MEDSTART and MEDEND, all strings. It carries the same
    ''' DateTimeMask and DateMask attributes as HousingAPI.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dordero.com/oms/CStatusAPI")>  _
    Public Class CStatusAPI

        ''' <summary>
        ''' The only Decimal member, so SYSIDSpecified must be True for it to be sent.
        ''' </summary>
        Private sYSIDField As Decimal

        Private sYSIDFieldSpecified As Boolean

        Private sTATUSField As String

        Private tEMPSTATUSField As String

        ''' <summary>
        ''' The start and end strings of each group are independent; nothing here checks that both
        ''' are present or that start precedes end.
        ''' </summary>
        Private tEMPSTARTField As String

        Private tEMPENDField As String

        Private mEDSTATUSField As String

        Private mEDSTARTField As String

        Private mEDENDField As String

        Private dateTimeMaskField As String

        Private dateMaskField As String

        ''' <summary>
        ''' Written only with SYSIDSpecified True; on read, the flag shows whether SYSID arrived.
        ''' </summary>
        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set
                Me.sYSIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SYSIDSpecified() As Boolean
            Get
                Return Me.sYSIDFieldSpecified
            End Get
            Set
                Me.sYSIDFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' STATUS is separate from TEMPSTATUS and MEDSTATUS, and each is read or written with no
        ''' dependency on the others.
        ''' </summary>
        Public Property STATUS() As String
            Get
                Return Me.sTATUSField
            End Get
            Set
                Me.sTATUSField = value
            End Set
        End Property

        Public Property TEMPSTATUS() As String
            Get
                Return Me.tEMPSTATUSField
            End Get
            Set
                Me.tEMPSTATUSField = value
            End Set
        End Property

        Public Property TEMPSTART() As String
            Get
                Return Me.tEMPSTARTField
            End Get
            Set
                Me.tEMPSTARTField = value
            End Set
        End Property

        Public Property TEMPEND() As String
            Get
                Return Me.tEMPENDField
            End Get
            Set
                Me.tEMPENDField = value
            End Set
        End Property

        Public Property MEDSTATUS() As String
            Get
                Return Me.mEDSTATUSField
            End Get
            Set
                Me.mEDSTATUSField = value
            End Set
        End Property

        Public Property MEDSTART() As String
            Get
                Return Me.mEDSTARTField
            End Get
            Set
                Me.mEDSTARTField = value
            End Set
        End Property

        Public Property MEDEND() As String
            Get
                Return Me.mEDENDField
            End Get
            Set
                Me.mEDENDField = value
            End Set
        End Property

        ''' <summary>
        ''' Sent as an attribute on the CStatusAPI element; Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DateTimeMask() As String
            Get
                Return Me.dateTimeMaskField
            End Get
            Set
                Me.dateTimeMaskField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer treats this as text only and never applies it to TEMPSTART, TEMPEND,
        ''' MEDSTART or MEDEND.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DateMask() As String
            Get
                Return Me.dateMaskField
            End Get
            Set
                Me.dateMaskField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for loadInmatePictureByPose: one RequestInformation element and zero or more
    ''' BookingResults elements. The namespace in XmlType would be the default for members, but both
    ''' members name their own namespace, so it governs neither child.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class loadInmatePictureByPoseResponseReturn

        ''' <summary>
        ''' Holds the RequestInformation block; it stays Nothing if the reply lacks that element in
        ''' the expected namespace.
        ''' </summary>
        Private requestInformationField As RequestInformation

        ''' <summary>
        ''' Starts as Nothing and stays so unless the serializer or a caller assigns it, so loops
        ''' over BookingResults need a Nothing check.
        ''' </summary>
        Private bookingResultsField() As BookingResults

        ''' <summary>
        ''' Read and written in its own namespace rather than the wrapper's. An element with the
        ''' same local name in any other namespace is skipped as unknown.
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
        ''' A flat list: each BookingResults element in the given namespace becomes one array entry
        ''' in document order, with no enclosing container. The namespace string must match the
        ''' reply character for character, because elements in any other namespace are not
        ''' collected.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for getNextBookingNumber. Unlike the list-shaped wrappers, it carries one
    ''' nested BookingNumberResult object instead of a BookingResults array.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class getNextBookingNumberResponseReturn

        Private requestInformationField As RequestInformation

        ''' <summary>
        ''' A single object, not an array, so at most one result is kept; it is Nothing when the
        ''' element is absent.
        ''' </summary>
        Private bookingNumberResultField As getNextBookingNumberResponseReturnBookingNumberResult

        ''' <summary>
        ''' Uses the same RequestInformation namespace as every other wrapper here.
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
        ''' Has no XmlElement attribute, so it maps to an element named BookingNumberResult in this
        ''' class's own namespace.
        ''' </summary>
        Public Property BookingNumberResult() As getNextBookingNumberResponseReturnBookingNumberResult
            Get
                Return Me.bookingNumberResultField
            End Get
            Set
                Me.bookingNumberResultField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups BookingNumberErrorCode, BookingNumberErrorText and a nested BookingNumber. Nothing
    ''' here ties the error fields to the number or requires any of them, so each may be Nothing
    ''' independently and callers must inspect all three.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class getNextBookingNumberResponseReturnBookingNumberResult

        ''' <summary>
        ''' Kept as a string, so a numeric-looking code is compared as text, not by value.
        ''' </summary>
        Private bookingNumberErrorCodeField As String

        Private bookingNumberErrorTextField As String

        ''' <summary>
        ''' Remains Nothing unless a BookingNumber element in its namespace is present.
        ''' </summary>
        Private bookingNumberField As BookingNumber

        Public Property BookingNumberErrorCode() As String
            Get
                Return Me.bookingNumberErrorCodeField
            End Get
            Set
                Me.bookingNumberErrorCodeField = value
            End Set
        End Property

        Public Property BookingNumberErrorText() As String
            Get
                Return Me.bookingNumberErrorTextField
            End Get
            Set
                Me.bookingNumberErrorTextField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses a namespace of its own, distinct from the wrapper's, so both must match the reply
        ''' for the number to be read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/BookingNumber")>  _
        Public Property BookingNumber() As BookingNumber
            Get
                Return Me.bookingNumberField
            End Get
            Set
                Me.bookingNumberField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries a single ID string. Its element namespace equals the one named on
    ''' BookingNumberResult.BookingNumber, which is where it is read from.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dordero.com/oms/BookingNumber")>  _
    Public Class BookingNumber

        ''' <summary>
        ''' A string, unlike the Decimal IDs elsewhere, so the value keeps its exact textual form,
        ''' including any leading zeros.
        ''' </summary>
        Private idField As String

        ''' <summary>
        ''' No Specified partner is needed: Nothing means the ID element was absent or never set.
        ''' </summary>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for getReleasesAfterDateBySystemDate, with the same two members and namespaces
    ''' as loadInmatePictureByPoseResponseReturn. Because it is a separate class, changing it leaves
    ''' the other operations' shapes untouched.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class getReleasesAfterDateBySystemDateResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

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
        ''' Entries appear in the order their BookingResults elements occur in the reply.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for lookUpAllInmatesByPCP, sharing the RequestInformation plus BookingResults
    ''' layout. The list may hold many entries, so code that expects a single match must pick one
    ''' explicitly.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class lookUpAllInmatesByPCPResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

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
        ''' Bound to the same BookingResults namespace string as every list-shaped wrapper here; a
        ''' change to it must be made in each class separately.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for getBookingsAfterDateBySystemDate. It has the same members as the other
    ''' list replies, but none of these wrappers declares a shared base type or interface, so code
    ''' handling several of them must reach each one's properties separately.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class getBookingsAfterDateBySystemDateResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for getActiveBookingsSimple, laid out exactly like
    ''' getActiveBookingsResponseReturn; the two can be told apart only by their class.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class getActiveBookingsSimpleResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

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
        ''' May hold zero, one or many entries; nothing here limits the count.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for addUpdateInmate2. It also returns a BookingResults list with
    ''' RequestInformation alongside, not a bare status value.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class addUpdateInmate2ResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for getReleases, using the shared RequestInformation plus flat BookingResults
    ''' layout.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class getReleasesResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for lookUpInmateByPCP. Its shape matches lookUpAllInmatesByPCPResponseReturn,
    ''' so the two differ only in which operation's reply they bind.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class lookUpInmateByPCPResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for getReleasesAfterDate, the counterpart of
    ''' getReleasesAfterDateBySystemDateResponseReturn with identical members.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class getReleasesAfterDateResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for getActiveBookings, with the RequestInformation element and BookingResults
    ''' list in their usual namespaces.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class getActiveBookingsResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for loadInmatePicturesBySysid. It returns a BookingResults list like the other
    ''' replies rather than ImageAPI records directly.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class loadInmatePicturesBySysidResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for lookUpInmateByInmateIdentifier, sharing the common two-member layout.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class lookUpInmateByInmateIdentifierResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for lookUpInmateByPin, again RequestInformation plus a flat BookingResults
    ''' list.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class lookUpInmateByPinResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for getImagesAfterDate, shaped like the other list replies and likewise
    ''' returning BookingResults, not ImageAPI records.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class getImagesAfterDateResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply wrapper for lookUpInmateBySysID, the last of the list-shaped replies, with the same
    ''' members and namespaces as the rest.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Class lookUpInmateBySysIDResponseReturn

        Private requestInformationField As RequestInformation

        Private bookingResultsField() As BookingResults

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
        ''' As in every wrapper, the array is filled only from BookingResults elements in the named
        ''' namespace, in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class

End Namespace
