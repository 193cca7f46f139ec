' Defines four data classes whose public properties map one to one onto the elements and
' attributes that XmlSerializer reads and writes, each class in its own fixed XML namespace.
' SocialAPI is the only class here that contains others: it holds arrays of SocialAddressesAPI and
' ImportantPersonsAPI, which are written as repeated child elements inside a SocialAPI element,
' while AliasAPI stands alone. Every property is a plain get and set over a private backing field
' with no validation, so whatever a caller assigns is exactly what gets serialized. Each Decimal
' value is paired with a Boolean Specified flag that decides whether its element is written at
' all. No Shared state exists, so instances are independent of one another.
Option Strict On
Option Explicit On


Namespace OMSBookingService
    
    ''' <summary>
    ''' AnonymousType:=true gives this class no named schema type of its own, and the Namespace
    ''' value puts every child element of an AliasAPI in the aliasAPI namespace; elements arriving
    ''' under another namespace URI are not matched and leave these properties at their defaults. No
    ''' constructor is declared, so Visual Basic supplies the public parameterless one that
    ''' XmlSerializer needs to create instances while reading. Serializable lets runtime serializers
    ''' copy the private fields, DebuggerStepThrough makes the debugger pass over these accessors
    ''' when stepping, and DesignerCategory("code") opens the file in the code editor rather than a
    ''' designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.oms-service.example/oms/aliasAPI")>  _
    Public Class AliasAPI
        
        ''' <summary>
        ''' Decimal starts at 0, so this field alone cannot tell an absent SYSID from a real zero;
        ''' sYSIDFieldSpecified, declared next, carries that distinction.
        ''' </summary>
        Private sYSIDField As Decimal
        
        Private sYSIDFieldSpecified As Boolean
        
        Private lASTNAMEField As String
        
        Private fIRSTNAMField As String
        
        Private mIDDLEField As String
        
        Private lSOUNDField As String
        
        Private sSNUMField As String
        
        Private x_KEYField As Decimal
        
        Private x_KEYFieldSpecified As Boolean
        
        Private dOBField As String
        
        Private aLIAS_SOURCEField As String
        
        ''' <summary>
        ''' Starts as Nothing. The NOTES property returns and stores this array reference directly,
        ''' so a caller that changes an element of the returned array changes this object's data
        ''' too.
        ''' </summary>
        Private nOTESField() As String
        
        ''' <summary>
        ''' Both mask fields start as Nothing and are exposed as XML attributes, not as child
        ''' elements.
        ''' </summary>
        Private dateTimeMaskField As String
        
        Private dateMaskField As String
        
        ''' <summary>
        ''' No XmlElementAttribute renames this property, so the element name is the property name
        ''' itself; renaming the property changes which XML element it reads and writes.
        ''' </summary>
        Public Property SYSID() As Decimal
            Get
                Return Me.sYSIDField
            End Get
            Set
                Me.sYSIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer looks for a Boolean named after a member plus Specified. When the flag is
        ''' False, SYSID is left out of the output, and when reading it is set True if a SYSID
        ''' element was present. XmlIgnore keeps the flag from becoming an element itself. Example:
        ''' SYSID = 0 with SYSIDSpecified = False writes no SYSID element, while the same 0 with the
        ''' flag True writes a SYSID element holding 0.
        ''' </summary>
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
        ''' String properties need no Specified flag. A value of Nothing is omitted from the output,
        ''' but an empty string still produces an empty LASTNAME element, so "" and Nothing
        ''' serialize differently.
        ''' </summary>
        Public Property LASTNAME() As String
            Get
                Return Me.lASTNAMEField
            End Get
            Set
                Me.lASTNAMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The spelling FIRSTNAM is the element name. Changing it to any other spelling would stop
        ''' this property from matching the element in existing XML.
        ''' </summary>
        Public Property FIRSTNAM() As String
            Get
                Return Me.fIRSTNAMField
            End Get
            Set
                Me.fIRSTNAMField = value
            End Set
        End Property
        
        Public Property MIDDLE() As String
            Get
                Return Me.mIDDLEField
            End Get
            Set
                Me.mIDDLEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored exactly as given. Nothing in this class derives LSOUND from LASTNAME or checks
        ''' the two against each other, so keeping them consistent is up to whoever sets them.
        ''' </summary>
        Public Property LSOUND() As String
            Get
                Return Me.lSOUNDField
            End Get
            Set
                Me.lSOUNDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as free text with no format or length check here; any string assigned is serialized
        ''' unchanged.
        ''' </summary>
        Public Property SSNUM() As String
            Get
                Return Me.sSNUMField
            End Get
            Set
                Me.sSNUMField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same pairing as SYSID. Assigning X_KEY alone does not put it in the output;
        ''' X_KEYSpecified must also be set True.
        ''' </summary>
        Public Property X_KEY() As Decimal
            Get
                Return Me.x_KEYField
            End Get
            Set
                Me.x_KEYField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After deserialization, a False value here means the X_KEY element was missing, and X_KEY
        ''' then reads as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property X_KEYSpecified() As Boolean
            Get
                Return Me.x_KEYFieldSpecified
            End Get
            Set
                Me.x_KEYFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String rather than a date type, so no parsing or validation happens during
        ''' serialization, and any text read from the element comes back unchanged.
        ''' </summary>
        Public Property DOB() As String
            Get
                Return Me.dOBField
            End Get
            Set
                Me.dOBField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text, omitted from the output when left as Nothing.
        ''' </summary>
        Public Property ALIAS_SOURCE() As String
            Get
                Return Me.aLIAS_SOURCEField
            End Get
            Set
                Me.aLIAS_SOURCEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElementAttribute on an array flattens it, so each entry becomes its own NOTES element
        ''' directly inside AliasAPI with no wrapping container. An array of three strings writes
        ''' three sibling NOTES elements, and Nothing writes none.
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
        ''' XmlAttributeAttribute writes this value as an attribute on the AliasAPI element itself.
        ''' When it is left as Nothing, the attribute is omitted.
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
        ''' No rule ties this value to DOB or any other field in the class. Whatever text is
        ''' assigned is written out as the DateMask attribute.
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
    ''' Largest of the four classes and the only one that nests the others. Its own scalar fields
    ''' serialize in the socialAPI namespace, while its two child arrays use the namespaces named on
    ''' those properties. Like the other classes, it declares no constructor and relies on the
    ''' implicit public one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.oms-service.example/oms/socialAPI")>  _
    Public Class SocialAPI
        
        Private sYSIDField As Decimal
        
        Private sYSIDFieldSpecified As Boolean
        
        Private lADDR1Field As String
        
        Private lADDR2Field As String
        
        Private lCITYField As String
        
        Private lSTATEField As String
        
        Private lZIPField As String
        
        Private cITIZENField As String
        
        Private pLBIRTHField As String
        
        ''' <summary>
        ''' Every Decimal field in this class is declared with a Boolean partner right after it.
        ''' When adding or renaming one, keep the pair in step, because XmlSerializer finds the flag
        ''' by the public property name plus Specified.
        ''' </summary>
        Private dEPENDField As Decimal
        
        Private dEPENDFieldSpecified As Boolean
        
        Private sPOUSEField As String
        
        Private sINCOMEField As Decimal
        
        Private sINCOMEFieldSpecified As Boolean
        
        Private eMNAMEField As String
        
        Private eMPHONEField As String
        
        Private sPSENAMEField As String
        
        Private sPSEADDR1Field As String
        
        Private sPSEADDR2Field As String
        
        Private sPSEPHONEField As String
        
        Private sPSECITYField As String
        
        Private sPSESTATEField As String
        
        Private sPSEZIPField As String
        
        Private sTDRIVEField As String
        
        Private rELIGIONField As String
        
        Private cHURCHField As Decimal
        
        Private cHURCHFieldSpecified As Boolean
        
        Private pARENTField As String
        
        Private fJOBSTField As String
        
        Private mJOBSTField As String
        
        Private fEDUCField As Decimal
        
        Private fEDUCFieldSpecified As Boolean
        
        Private mEDUCField As Decimal
        
        Private mEDUCFieldSpecified As Boolean
        
        Private fAGEField As Decimal
        
        Private fAGEFieldSpecified As Boolean
        
        Private mAGEField As Decimal
        
        Private mAGEFieldSpecified As Boolean
        
        Private fJAILField As String
        
        Private mJAILField As String
        
        Private sIBLINGField As Decimal
        
        Private sIBLINGFieldSpecified As Boolean
        
        Private sJAILField As String
        
        Private sRANKField As Decimal
        
        Private sRANKFieldSpecified As Boolean
        
        Private fCONDField As Decimal
        
        Private fCONDFieldSpecified As Boolean
        
        Private gANGField As String
        
        Private cOBField As String
        
        Private cORESField As String
        
        Private fFAMField As String
        
        Private fLNAMField As String
        
        Private fADDR1Field As String
        
        Private fADDR2Field As String
        
        Private fCITYField As String
        
        Private fSTATEField As String
        
        Private fZIPField As String
        
        Private mFNAMField As String
        
        Private mLNAMField As String
        
        Private mADDR1Field As String
        
        Private mADDR2Field As String
        
        Private mCITYField As String
        
        Private mSTATEField As String
        
        Private mZIPField As String
        
        Private eMADDR1Field As String
        
        Private eMADDR2Field As String
        
        Private eMCITYField As String
        
        Private eMSTATEField As String
        
        Private fPHONEField As String
        
        Private mPHONEField As String
        
        Private eMPHONE2Field As String
        
        Private eMZIPField As String
        
        Private aDDR_KEYField As Decimal
        
        Private aDDR_KEYFieldSpecified As Boolean
        
        Private iJAILField As String
        
        Private dL_NUMBERField As String
        
        Private nOTESField() As String
        
        ''' <summary>
        ''' Child records are held by array reference. Nothing here means no SocialAddressesAPI
        ''' elements are written.
        ''' </summary>
        Private socialAddressesAPIField() As SocialAddressesAPI
        
        ''' <summary>
        ''' Same arrangement as the address array. Left as Nothing, no ImportantPersonsAPI elements
        ''' appear in the output.
        ''' </summary>
        Private importantPersonsAPIField() As ImportantPersonsAPI
        
        Private dateTimeMaskField As String
        
        Private dateMaskField As String
        
        ''' <summary>
        ''' SYSID is also a member of SocialAddressesAPI and ImportantPersonsAPI, but nothing here
        ''' copies or checks it between a SocialAPI and its children; each object serializes
        ''' whatever was assigned to it.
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
        ''' One of several address-like string groups in this class, alongside the SPSE, F, M and EM
        ''' prefixed groups. Each property is independent, and none is validated.
        ''' </summary>
        Public Property LADDR1() As String
            Get
                Return Me.lADDR1Field
            End Get
            Set
                Me.lADDR1Field = value
            End Set
        End Property
        
        Public Property LADDR2() As String
            Get
                Return Me.lADDR2Field
            End Get
            Set
                Me.lADDR2Field = value
            End Set
        End Property
        
        Public Property LCITY() As String
            Get
                Return Me.lCITYField
            End Get
            Set
                Me.lCITYField = value
            End Set
        End Property
        
        Public Property LSTATE() As String
            Get
                Return Me.lSTATEField
            End Get
            Set
                Me.lSTATEField = value
            End Set
        End Property
        
        Public Property LZIP() As String
            Get
                Return Me.lZIPField
            End Get
            Set
                Me.lZIPField = value
            End Set
        End Property
        
        Public Property CITIZEN() As String
            Get
                Return Me.cITIZENField
            End Get
            Set
                Me.cITIZENField = value
            End Set
        End Property
        
        Public Property PLBIRTH() As String
            Get
                Return Me.pLBIRTHField
            End Get
            Set
                Me.pLBIRTHField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because this is a Decimal, a fractional value such as 2.5 serializes as written; nothing
        ''' restricts it to whole numbers.
        ''' </summary>
        Public Property DEPEND() As Decimal
            Get
                Return Me.dEPENDField
            End Get
            Set
                Me.dEPENDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' If a caller sets DEPEND = 3 but leaves this flag False, the serialized SocialAPI has no
        ''' DEPEND element. Anyone reading that XML back sees DEPEND as 0 with DEPENDSpecified
        ''' False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DEPENDSpecified() As Boolean
            Get
                Return Me.dEPENDFieldSpecified
            End Get
            Set
                Me.dEPENDFieldSpecified = value
            End Set
        End Property
        
        Public Property SPOUSE() As String
            Get
                Return Me.sPOUSEField
            End Get
            Set
                Me.sPOUSEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal keeps exact decimal digits, so a value such as 1234.56 round-trips through the
        ''' XML text without binary floating-point rounding.
        ''' </summary>
        Public Property SINCOME() As Decimal
            Get
                Return Me.sINCOMEField
            End Get
            Set
                Me.sINCOMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set True alongside SINCOME for the value to appear in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SINCOMESpecified() As Boolean
            Get
                Return Me.sINCOMEFieldSpecified
            End Get
            Set
                Me.sINCOMEFieldSpecified = value
            End Set
        End Property
        
        Public Property EMNAME() As String
            Get
                Return Me.eMNAMEField
            End Get
            Set
                Me.eMNAMEField = value
            End Set
        End Property
        
        Public Property EMPHONE() As String
            Get
                Return Me.eMPHONEField
            End Get
            Set
                Me.eMPHONEField = value
            End Set
        End Property
        
        Public Property SPSENAME() As String
            Get
                Return Me.sPSENAMEField
            End Get
            Set
                Me.sPSENAMEField = value
            End Set
        End Property
        
        Public Property SPSEADDR1() As String
            Get
                Return Me.sPSEADDR1Field
            End Get
            Set
                Me.sPSEADDR1Field = value
            End Set
        End Property
        
        Public Property SPSEADDR2() As String
            Get
                Return Me.sPSEADDR2Field
            End Get
            Set
                Me.sPSEADDR2Field = value
            End Set
        End Property
        
        Public Property SPSEPHONE() As String
            Get
                Return Me.sPSEPHONEField
            End Get
            Set
                Me.sPSEPHONEField = value
            End Set
        End Property
        
        Public Property SPSECITY() As String
            Get
                Return Me.sPSECITYField
            End Get
            Set
                Me.sPSECITYField = value
            End Set
        End Property
        
        Public Property SPSESTATE() As String
            Get
                Return Me.sPSESTATEField
            End Get
            Set
                Me.sPSESTATEField = value
            End Set
        End Property
        
        Public Property SPSEZIP() As String
            Get
                Return Me.sPSEZIPField
            End Get
            Set
                Me.sPSEZIPField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text. No format is imposed here.
        ''' </summary>
        Public Property STDRIVE() As String
            Get
                Return Me.sTDRIVEField
            End Get
            Set
                Me.sTDRIVEField = value
            End Set
        End Property
        
        Public Property RELIGION() As String
            Get
                Return Me.rELIGIONField
            End Get
            Set
                Me.rELIGIONField = value
            End Set
        End Property
        
        ''' <summary>
        ''' CHURCH is numeric while RELIGION is a String, so only CHURCH needs CHURCHSpecified set
        ''' True before it appears in the output.
        ''' </summary>
        Public Property CHURCH() As Decimal
            Get
                Return Me.cHURCHField
            End Get
            Set
                Me.cHURCHField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CHURCHSpecified() As Boolean
            Get
                Return Me.cHURCHFieldSpecified
            End Get
            Set
                Me.cHURCHFieldSpecified = value
            End Set
        End Property
        
        Public Property PARENT() As String
            Get
                Return Me.pARENTField
            End Get
            Set
                Me.pARENTField = value
            End Set
        End Property
        
        Public Property FJOBST() As String
            Get
                Return Me.fJOBSTField
            End Get
            Set
                Me.fJOBSTField = value
            End Set
        End Property
        
        Public Property MJOBST() As String
            Get
                Return Me.mJOBSTField
            End Get
            Set
                Me.mJOBSTField = value
            End Set
        End Property
        
        ''' <summary>
        ''' FEDUC and MEDUC are separate Decimal values, each with its own Specified flag. Setting
        ''' one flag says nothing about the other.
        ''' </summary>
        Public Property FEDUC() As Decimal
            Get
                Return Me.fEDUCField
            End Get
            Set
                Me.fEDUCField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FEDUCSpecified() As Boolean
            Get
                Return Me.fEDUCFieldSpecified
            End Get
            Set
                Me.fEDUCFieldSpecified = value
            End Set
        End Property
        
        Public Property MEDUC() As Decimal
            Get
                Return Me.mEDUCField
            End Get
            Set
                Me.mEDUCField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MEDUCSpecified() As Boolean
            Get
                Return Me.mEDUCFieldSpecified
            End Get
            Set
                Me.mEDUCFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pairing rule as the other Decimals. FAGE = 0 with FAGESpecified True writes an
        ''' explicit 0, while a False flag writes nothing.
        ''' </summary>
        Public Property FAGE() As Decimal
            Get
                Return Me.fAGEField
            End Get
            Set
                Me.fAGEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FAGESpecified() As Boolean
            Get
                Return Me.fAGEFieldSpecified
            End Get
            Set
                Me.fAGEFieldSpecified = value
            End Set
        End Property
        
        Public Property MAGE() As Decimal
            Get
                Return Me.mAGEField
            End Get
            Set
                Me.mAGEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MAGESpecified() As Boolean
            Get
                Return Me.mAGEFieldSpecified
            End Get
            Set
                Me.mAGEFieldSpecified = value
            End Set
        End Property
        
        Public Property FJAIL() As String
            Get
                Return Me.fJAILField
            End Get
            Set
                Me.fJAILField = value
            End Set
        End Property
        
        Public Property MJAIL() As String
            Get
                Return Me.mJAILField
            End Get
            Set
                Me.mJAILField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Decimal with no range check, so negative or fractional values are accepted and
        ''' serialized.
        ''' </summary>
        Public Property SIBLING() As Decimal
            Get
                Return Me.sIBLINGField
            End Get
            Set
                Me.sIBLINGField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SIBLINGSpecified() As Boolean
            Get
                Return Me.sIBLINGFieldSpecified
            End Get
            Set
                Me.sIBLINGFieldSpecified = value
            End Set
        End Property
        
        Public Property SJAIL() As String
            Get
                Return Me.sJAILField
            End Get
            Set
                Me.sJAILField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with SRANKSpecified. Reading XML without an SRANK element leaves this at 0.
        ''' </summary>
        Public Property SRANK() As Decimal
            Get
                Return Me.sRANKField
            End Get
            Set
                Me.sRANKField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SRANKSpecified() As Boolean
            Get
                Return Me.sRANKFieldSpecified
            End Get
            Set
                Me.sRANKFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last value of this group of Decimals. Its flag is handled exactly like the others.
        ''' </summary>
        Public Property FCOND() As Decimal
            Get
                Return Me.fCONDField
            End Get
            Set
                Me.fCONDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FCONDSpecified() As Boolean
            Get
                Return Me.fCONDFieldSpecified
            End Get
            Set
                Me.fCONDFieldSpecified = value
            End Set
        End Property
        
        Public Property GANG() As String
            Get
                Return Me.gANGField
            End Get
            Set
                Me.gANGField = value
            End Set
        End Property
        
        Public Property COB() As String
            Get
                Return Me.cOBField
            End Get
            Set
                Me.cOBField = value
            End Set
        End Property
        
        Public Property CORES() As String
            Get
                Return Me.cORESField
            End Get
            Set
                Me.cORESField = value
            End Set
        End Property
        
        Public Property FFAM() As String
            Get
                Return Me.fFAMField
            End Get
            Set
                Me.fFAMField = value
            End Set
        End Property
        
        Public Property FLNAM() As String
            Get
                Return Me.fLNAMField
            End Get
            Set
                Me.fLNAMField = value
            End Set
        End Property
        
        Public Property FADDR1() As String
            Get
                Return Me.fADDR1Field
            End Get
            Set
                Me.fADDR1Field = value
            End Set
        End Property
        
        Public Property FADDR2() As String
            Get
                Return Me.fADDR2Field
            End Get
            Set
                Me.fADDR2Field = value
            End Set
        End Property
        
        Public Property FCITY() As String
            Get
                Return Me.fCITYField
            End Get
            Set
                Me.fCITYField = value
            End Set
        End Property
        
        Public Property FSTATE() As String
            Get
                Return Me.fSTATEField
            End Get
            Set
                Me.fSTATEField = value
            End Set
        End Property
        
        Public Property FZIP() As String
            Get
                Return Me.fZIPField
            End Get
            Set
                Me.fZIPField = value
            End Set
        End Property
        
        Public Property MFNAM() As String
            Get
                Return Me.mFNAMField
            End Get
            Set
                Me.mFNAMField = value
            End Set
        End Property
        
        Public Property MLNAM() As String
            Get
                Return Me.mLNAMField
            End Get
            Set
                Me.mLNAMField = value
            End Set
        End Property
        
        Public Property MADDR1() As String
            Get
                Return Me.mADDR1Field
            End Get
            Set
                Me.mADDR1Field = value
            End Set
        End Property
        
        Public Property MADDR2() As String
            Get
                Return Me.mADDR2Field
            End Get
            Set
                Me.mADDR2Field = value
            End Set
        End Property
        
        Public Property MCITY() As String
            Get
                Return Me.mCITYField
            End Get
            Set
                Me.mCITYField = value
            End Set
        End Property
        
        Public Property MSTATE() As String
            Get
                Return Me.mSTATEField
            End Get
            Set
                Me.mSTATEField = value
            End Set
        End Property
        
        Public Property MZIP() As String
            Get
                Return Me.mZIPField
            End Get
            Set
                Me.mZIPField = value
            End Set
        End Property
        
        Public Property EMADDR1() As String
            Get
                Return Me.eMADDR1Field
            End Get
            Set
                Me.eMADDR1Field = value
            End Set
        End Property
        
        Public Property EMADDR2() As String
            Get
                Return Me.eMADDR2Field
            End Get
            Set
                Me.eMADDR2Field = value
            End Set
        End Property
        
        Public Property EMCITY() As String
            Get
                Return Me.eMCITYField
            End Get
            Set
                Me.eMCITYField = value
            End Set
        End Property
        
        Public Property EMSTATE() As String
            Get
                Return Me.eMSTATEField
            End Get
            Set
                Me.eMSTATEField = value
            End Set
        End Property
        
        Public Property FPHONE() As String
            Get
                Return Me.fPHONEField
            End Get
            Set
                Me.fPHONEField = value
            End Set
        End Property
        
        Public Property MPHONE() As String
            Get
                Return Me.mPHONEField
            End Get
            Set
                Me.mPHONEField = value
            End Set
        End Property
        
        Public Property EMPHONE2() As String
            Get
                Return Me.eMPHONE2Field
            End Get
            Set
                Me.eMPHONE2Field = value
            End Set
        End Property
        
        Public Property EMZIP() As String
            Get
                Return Me.eMZIPField
            End Get
            Set
                Me.eMZIPField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ADDR_KEY on the parent and ADDR_ID on each SocialAddressesAPI child are independent
        ''' values, and no code here links or validates them.
        ''' </summary>
        Public Property ADDR_KEY() As Decimal
            Get
                Return Me.aDDR_KEYField
            End Get
            Set
                Me.aDDR_KEYField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ADDR_KEYSpecified() As Boolean
            Get
                Return Me.aDDR_KEYFieldSpecified
            End Get
            Set
                Me.aDDR_KEYFieldSpecified = value
            End Set
        End Property
        
        Public Property IJAIL() As String
            Get
                Return Me.iJAILField
            End Get
            Set
                Me.iJAILField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text, omitted from the output when left as Nothing.
        ''' </summary>
        Public Property DL_NUMBER() As String
            Get
                Return Me.dL_NUMBERField
            End Get
            Set
                Me.dL_NUMBERField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As in AliasAPI, each entry becomes its own NOTES element, but here in the socialAPI
        ''' namespace.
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
        ''' The Namespace given here must match the one in SocialAddressesAPI's own
        ''' XmlTypeAttribute. Element name and namespace together identify the child elements, so
        ''' changing either side alone stops existing child elements from being read into this
        ''' array. Two addresses are written as two sibling SocialAddressesAPI elements with no
        ''' enclosing wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SocialAddressesAPI", [Namespace]:="http://www.oms-service.example/oms/socialAddressesAPI")>  _
        Public Property SocialAddressesAPI() As SocialAddressesAPI()
            Get
                Return Me.socialAddressesAPIField
            End Get
            Set
                Me.socialAddressesAPIField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same matching rule as the address array: this Namespace must equal the one declared on
        ''' the ImportantPersonsAPI class. Each array entry becomes one ImportantPersonsAPI child
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ImportantPersonsAPI", [Namespace]:="http://www.oms-service.example/oms/importantPersonsAPI")>  _
        Public Property ImportantPersonsAPI() As ImportantPersonsAPI()
            Get
                Return Me.importantPersonsAPIField
            End Get
            Set
                Me.importantPersonsAPIField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Applies to the SocialAPI element only. SocialAddressesAPI children carry their own
        ''' DateTimeMask attribute and ImportantPersonsAPI has none, and nothing here copies this
        ''' value down to them.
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
        ''' Written as an attribute when not Nothing. As with DateTimeMask, it is not propagated to
        ''' child objects.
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
    ''' Holds one address entry. In this file it appears only as an array member of SocialAPI, and
    ''' its XmlType namespace is the one repeated on SocialAPI.SocialAddressesAPI.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.oms-service.example/oms/socialAddressesAPI")>  _
    Public Class SocialAddressesAPI
        
        Private sYSIDField As Decimal
        
        Private sYSIDFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to 0. aDDR_IDFieldSpecified records whether the element was present or should
        ''' be written.
        ''' </summary>
        Private aDDR_IDField As Decimal
        
        Private aDDR_IDFieldSpecified As Boolean
        
        Private aDDR1Field As String
        
        Private aDDR2Field As String
        
        Private cITYField As String
        
        Private sTATEField As String
        
        Private zIPField As String
        
        Private pHONEField As String
        
        Private hISTORY_ENTER_DATEField As String
        
        Private nOTESField() As String
        
        Private dateTimeMaskField As String
        
        Private dateMaskField As String
        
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
        ''' Setting ADDR_ID without also setting ADDR_IDSpecified True leaves the element out, so
        ''' the receiver sees no ADDR_ID for this entry.
        ''' </summary>
        Public Property ADDR_ID() As Decimal
            Get
                Return Me.aDDR_IDField
            End Get
            Set
                Me.aDDR_IDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ADDR_IDSpecified() As Boolean
            Get
                Return Me.aDDR_IDFieldSpecified
            End Get
            Set
                Me.aDDR_IDFieldSpecified = value
            End Set
        End Property
        
        Public Property ADDR1() As String
            Get
                Return Me.aDDR1Field
            End Get
            Set
                Me.aDDR1Field = value
            End Set
        End Property
        
        Public Property ADDR2() As String
            Get
                Return Me.aDDR2Field
            End Get
            Set
                Me.aDDR2Field = value
            End Set
        End Property
        
        Public Property CITY() As String
            Get
                Return Me.cITYField
            End Get
            Set
                Me.cITYField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Square brackets are Visual Basic's escaped-identifier syntax. The property and its XML
        ''' element are still named STATE.
        ''' </summary>
        Public Property [STATE]() As String
            Get
                Return Me.sTATEField
            End Get
            Set
                Me.sTATEField = value
            End Set
        End Property
        
        Public Property ZIP() As String
            Get
                Return Me.zIPField
            End Get
            Set
                Me.zIPField = value
            End Set
        End Property
        
        Public Property PHONE() As String
            Get
                Return Me.pHONEField
            End Get
            Set
                Me.pHONEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A String like DOB in AliasAPI, so nothing is parsed and any text round-trips unchanged.
        ''' Comparing or ordering these values as dates is left to callers.
        ''' </summary>
        Public Property HISTORY_ENTER_DATE() As String
            Get
                Return Me.hISTORY_ENTER_DATEField
            End Get
            Set
                Me.hISTORY_ENTER_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each entry becomes its own NOTES element, scoped to this address rather than to the
        ''' parent SocialAPI.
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
        ''' Each address element can carry its own DateTimeMask attribute, independent of the
        ''' parent's.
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
    ''' Unlike the other three classes, this one has no NOTES array and no DateTimeMask or DateMask
    ''' attributes, so its element carries only child elements. Its two Decimal identifiers,
    ''' IMPORTANT_PERSON_ID and SYSID, each have a Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.oms-service.example/oms/importantPersonsAPI")>  _
    Public Class ImportantPersonsAPI
        
        ''' <summary>
        ''' Defaults to 0 until assigned. Its flag, declared next, decides whether the element is
        ''' written.
        ''' </summary>
        Private iMPORTANT_PERSON_IDField As Decimal
        
        Private iMPORTANT_PERSON_IDFieldSpecified As Boolean
        
        Private sYSIDField As Decimal
        
        Private sYSIDFieldSpecified As Boolean
        
        Private eMERG_CONTField As String
        
        Private rEL_TYPEField As String
        
        Private lNAMEField As String
        
        Private fNAMEField As String
        
        Private aDDRESS1Field As String
        
        Private aDDRESS2Field As String
        
        Private cITYField As String
        
        Private sTATEField As String
        
        Private zIPField As String
        
        Private pHONEField As String
        
        Private kEEP_SEPARATEField As String
        
        Private lSOUNDField As String
        
        Private fSOUNDField As String
        
        ''' <summary>
        ''' Leaving IMPORTANT_PERSON_IDSpecified False sends no IMPORTANT_PERSON_ID element at all,
        ''' rather than one holding 0.
        ''' </summary>
        Public Property IMPORTANT_PERSON_ID() As Decimal
            Get
                Return Me.iMPORTANT_PERSON_IDField
            End Get
            Set
                Me.iMPORTANT_PERSON_IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set True by XmlSerializer when an IMPORTANT_PERSON_ID element is read. Excluded from the
        ''' XML itself by XmlIgnore.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IMPORTANT_PERSON_IDSpecified() As Boolean
            Get
                Return Me.iMPORTANT_PERSON_IDFieldSpecified
            End Get
            Set
                Me.iMPORTANT_PERSON_IDFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of the parent SocialAPI's SYSID. Each must be assigned, and its Specified
        ''' flag set, on its own object.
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
        ''' Typed as a String, not a Boolean, so any text is accepted and serialized as given.
        ''' </summary>
        Public Property EMERG_CONT() As String
            Get
                Return Me.eMERG_CONTField
            End Get
            Set
                Me.eMERG_CONTField = value
            End Set
        End Property
        
        Public Property REL_TYPE() As String
            Get
                Return Me.rEL_TYPEField
            End Get
            Set
                Me.rEL_TYPEField = value
            End Set
        End Property
        
        Public Property LNAME() As String
            Get
                Return Me.lNAMEField
            End Get
            Set
                Me.lNAMEField = value
            End Set
        End Property
        
        Public Property FNAME() As String
            Get
                Return Me.fNAMEField
            End Get
            Set
                Me.fNAMEField = value
            End Set
        End Property
        
        Public Property ADDRESS1() As String
            Get
                Return Me.aDDRESS1Field
            End Get
            Set
                Me.aDDRESS1Field = value
            End Set
        End Property
        
        Public Property ADDRESS2() As String
            Get
                Return Me.aDDRESS2Field
            End Get
            Set
                Me.aDDRESS2Field = value
            End Set
        End Property
        
        Public Property CITY() As String
            Get
                Return Me.cITYField
            End Get
            Set
                Me.cITYField = value
            End Set
        End Property
        
        Public Property [STATE]() As String
            Get
                Return Me.sTATEField
            End Get
            Set
                Me.sTATEField = value
            End Set
        End Property
        
        Public Property ZIP() As String
            Get
                Return Me.zIPField
            End Get
            Set
                Me.zIPField = value
            End Set
        End Property
        
        Public Property PHONE() As String
            Get
                Return Me.pHONEField
            End Get
            Set
                Me.pHONEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also a String with no value check. Whatever text is assigned is written as the
        ''' KEEP_SEPARATE element.
        ''' </summary>
        Public Property KEEP_SEPARATE() As String
            Get
                Return Me.kEEP_SEPARATEField
            End Get
            Set
                Me.kEEP_SEPARATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given. Nothing here derives LSOUND from LNAME, so keeping the two consistent
        ''' is up to whoever sets them.
        ''' </summary>
        Public Property LSOUND() As String
            Get
                Return Me.lSOUNDField
            End Get
            Set
                Me.lSOUNDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same as LSOUND, but alongside FNAME. No value is computed or checked in this class.
        ''' </summary>
        Public Property FSOUND() As String
            Get
                Return Me.fSOUNDField
            End Get
            Set
                Me.fSOUNDField = value
            End Set
        End Property
    End Class
    
End Namespace
