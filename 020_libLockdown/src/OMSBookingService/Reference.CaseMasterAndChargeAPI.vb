' Defines two XML-serializable data classes for case records: CaseMasterAPI holds one case, and
' CaseChargeAPI holds one charge on that case. A CaseMasterAPI holds an array of CaseChargeAPI
' objects, alongside references to CaseArrestAPI, CaseHearingAPI, BondMasterAPI and
' CaseTimeServedAPI objects, and each charge in turn holds a CaseChargeSentenceAPI. An
' XmlSerializer therefore walks from the case down into each charge as nested elements, each
' nested type in its own XML namespace. Every property is a plain get/set over a private field,
' with no validation or conversion, and dates, flags and codes travel as strings. Every Decimal
' member is paired with a Boolean Specified property that decides whether the serializer writes it
' at all.
Option Strict On
Option Explicit On


Namespace OMSBookingService
    
    ''' <summary>
    ''' Serializable lets formatter-based serialization copy the private fields directly.
    ''' AnonymousType:=true means the class has no named schema type of its own and only describes
    ''' the content of its element. The Namespace argument sets the XML namespace of the child
    ''' elements that this class's properties produce. DebuggerStepThrough makes the debugger step
    ''' over these accessors rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dordero.com/oms/caseMasterAPI")>  _
    Public Class CaseMasterAPI
        
        ''' <summary>
        ''' A Decimal cannot be Nothing, so an unset CASE_PK reads as 0, and 0 cannot be told apart
        ''' from a real key by value alone. For that reason the serializer consults the companion
        ''' flag below rather than this value when deciding whether to write the element.
        ''' </summary>
        Private cASE_PKField As Decimal
        
        ''' <summary>
        ''' XmlSerializer links this flag to CASE_PK purely by the name pattern
        ''' "&lt;property&gt;Specified". If the flag is False, no CASE_PK element is written; when
        ''' an element is read, the serializer sets the flag to True. For example, setting CASE_PK =
        ''' 42D without setting CASE_PKSpecified = True produces XML with no CASE_PK at all.
        ''' </summary>
        Private cASE_PKFieldSpecified As Boolean
        
        ''' <summary>
        ''' SYSID uses the same value-plus-flag pair as CASE_PK. CaseChargeAPI declares its own
        ''' SYSID, and nothing in either class copies one value into the other.
        ''' </summary>
        Private sYSIDField As Decimal
        
        Private sYSIDFieldSpecified As Boolean
        
        ''' <summary>
        ''' String members need no Specified flag. A Nothing value leaves the element out, while an
        ''' empty string is written as an empty element, so the two states survive a round trip as
        ''' different XML.
        ''' </summary>
        Private cASE_NUMBERField As String
        
        Private cASE_TYPEField As String
        
        ''' <summary>
        ''' The YN suffix is only part of the name. The field accepts any text, and nothing here
        ''' restricts it to particular letters, so consumers have to compare the string themselves.
        ''' </summary>
        Private sENTENCED_YNField As String
        
        Private dOCUMENT_TYPEField As String
        
        Private iA_REQUIRED_YNField As String
        
        Private oTNField As String
        
        ''' <summary>
        ''' Dates are kept as raw strings rather than DateTime. Whatever text is read is written
        ''' back unchanged, and an unparseable date never causes a serialization error here.
        ''' DateTimeMask and DateMask travel alongside, but this class applies neither of them.
        ''' </summary>
        Private sTATUS_DATEField As String
        
        Private cASE_STATUSField As String
        
        Private cOMMITMENT_DATEField As String
        
        Private cOMMITTING_AUTHORITYField As String
        
        Private jURISDICTION_CODEField As String
        
        Private cONVICTION_DATEField As String
        
        Private dISCHARGE_DATEField As String
        
        Private dISCHARGING_OFFICERField As String
        
        Private rEASON_FOR_DISCHARGEField As String
        
        Private dISPOSITIONField As String
        
        Private dISPOSITION_DATEField As String
        
        Private jUDGEField As String
        
        Private mAGISTRATE_DOCKETField As String
        
        Private sT_ATTRNY_FILE_DATEField As String
        
        Private pAROLE_VIOLATOR_YNField As String
        
        Private pAROLE_S_OR_CField As String
        
        Private pAROLE_OFFICERField As String
        
        Private aUTOMATIC_PAROLEField As String
        
        Private pROBATION_VIOLATORField As String
        
        Private pAROLE_DETAINER_REASONField As String
        
        Private yOUTHFUL_OFFENDER_YNField As String
        
        Private tRY_AS_ADULTField As String
        
        ''' <summary>
        ''' CASE_ORDER is stored and written but used for nothing inside the class. The order of the
        ''' CaseChargeAPI array, not any numeric order field, decides the order in which charge
        ''' elements appear.
        ''' </summary>
        Private cASE_ORDERField As Decimal
        
        Private cASE_ORDERFieldSpecified As Boolean
        
        ''' <summary>
        ''' LINK_TO is a Decimal with its own Specified flag, whereas CONSECUTIVE_TO further down is
        ''' a String. A caller moving a value between them must convert it, and LINK_TO is only
        ''' emitted once LINK_TOSpecified is True.
        ''' </summary>
        Private lINK_TOField As Decimal
        
        Private lINK_TOFieldSpecified As Boolean
        
        Private lINK_TYPEField As String
        
        Private dISCHARGE_TYPEField As String
        
        Private aDDING_OFFICERField As String
        
        Private dATE_ADDEDField As String
        
        Private cONSECUTIVE_TOField As String
        
        Private aDM_TYPEField As String
        
        Private sENTENCE_DATEField As String
        
        ''' <summary>
        ''' With XmlElement("NOTES") on an array, each string becomes its own repeated NOTES sibling
        ''' element, with no wrapping container. For example, {"a", "b"} is written as two NOTES
        ''' elements, while Nothing or an empty array is written as none.
        ''' </summary>
        Private nOTESField As String()
        
        ''' <summary>
        ''' This array holds the case's charges. Each entry is serialized as a repeated
        ''' CaseChargeAPI element qualified by the charge namespace, with no wrapper element. For
        ''' example, three charges give three sibling elements, and Nothing gives none.
        ''' </summary>
        Private caseChargeAPIField As CaseChargeAPI()
        
        ''' <summary>
        ''' Unlike the charges, hearings and bonds, the arrest is a single object, so at most one
        ''' CaseArrestAPI element is written. Leaving it as Nothing omits that element entirely.
        ''' </summary>
        Private caseArrestAPIField As CaseArrestAPI
        
        ''' <summary>
        ''' Hearings follow the same flattened repeated-element layout as charges, in their own
        ''' namespace, and their order in the array is their order in the XML.
        ''' </summary>
        Private caseHearingAPIField As CaseHearingAPI()
        
        ''' <summary>
        ''' Bond records are a flattened array in their own namespace, like the charges and
        ''' hearings.
        ''' </summary>
        Private bondMasterAPIField As BondMasterAPI()
        
        ''' <summary>
        ''' Time served is a single optional child object, like the arrest. A Nothing value writes
        ''' no element for it.
        ''' </summary>
        Private caseTimeServedAPIField As CaseTimeServedAPI
        
        ''' <summary>
        ''' Because of the XmlAttribute on its property, this value is written as an attribute of
        ''' the case element itself rather than as a child element. A Nothing value means the
        ''' attribute is not written.
        ''' </summary>
        Private dateTimeMaskField As String
        
        Private dateMaskField As String
        
        '''<remarks/>
        Public Property CASE_PK() As Decimal
            Get
                ' The getter hands back the stored value directly, with no default substituted
                ' when nothing was ever set.
                Return Me.cASE_PKField
            End Get
            Set
                ' The setter accepts any Decimal, including negative values and zero, and it
                ' leaves CASE_PKSpecified untouched, so the caller must set that flag separately.
                Me.cASE_PKField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CASE_PKSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself from being serialized as an element. It only
                ' steers whether CASE_PK is written.
                Return Me.cASE_PKFieldSpecified
            End Get
            Set
                Me.cASE_PKFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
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
                ' During deserialization the serializer calls this setter with True when a SYSID
                ' element is present. A case without SYSID in the input therefore leaves the flag
                ' False.
                Me.sYSIDFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CASE_NUMBER() As String
            Get
                ' The case number is returned exactly as stored. No trimming or case change is
                ' applied in either direction.
                Return Me.cASE_NUMBERField
            End Get
            Set
                Me.cASE_NUMBERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CASE_TYPE() As String
            Get
                Return Me.cASE_TYPEField
            End Get
            Set
                Me.cASE_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SENTENCED_YN() As String
            Get
                Return Me.sENTENCED_YNField
            End Get
            Set
                Me.sENTENCED_YNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DOCUMENT_TYPE() As String
            Get
                Return Me.dOCUMENT_TYPEField
            End Get
            Set
                Me.dOCUMENT_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IA_REQUIRED_YN() As String
            Get
                Return Me.iA_REQUIRED_YNField
            End Get
            Set
                Me.iA_REQUIRED_YNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OTN() As String
            Get
                Return Me.oTNField
            End Get
            Set
                Me.oTNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property STATUS_DATE() As String
            Get
                Return Me.sTATUS_DATEField
            End Get
            Set
                ' The date text is stored exactly as given, so an invalid or differently formatted
                ' date is accepted here and only surfaces wherever a consumer parses it.
                Me.sTATUS_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CASE_STATUS() As String
            Get
                Return Me.cASE_STATUSField
            End Get
            Set
                Me.cASE_STATUSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property COMMITMENT_DATE() As String
            Get
                Return Me.cOMMITMENT_DATEField
            End Get
            Set
                Me.cOMMITMENT_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property COMMITTING_AUTHORITY() As String
            Get
                Return Me.cOMMITTING_AUTHORITYField
            End Get
            Set
                Me.cOMMITTING_AUTHORITYField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property JURISDICTION_CODE() As String
            Get
                Return Me.jURISDICTION_CODEField
            End Get
            Set
                Me.jURISDICTION_CODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CONVICTION_DATE() As String
            Get
                Return Me.cONVICTION_DATEField
            End Get
            Set
                Me.cONVICTION_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISCHARGE_DATE() As String
            Get
                Return Me.dISCHARGE_DATEField
            End Get
            Set
                Me.dISCHARGE_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISCHARGING_OFFICER() As String
            Get
                Return Me.dISCHARGING_OFFICERField
            End Get
            Set
                Me.dISCHARGING_OFFICERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property REASON_FOR_DISCHARGE() As String
            Get
                Return Me.rEASON_FOR_DISCHARGEField
            End Get
            Set
                Me.rEASON_FOR_DISCHARGEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISPOSITION() As String
            Get
                Return Me.dISPOSITIONField
            End Get
            Set
                Me.dISPOSITIONField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISPOSITION_DATE() As String
            Get
                Return Me.dISPOSITION_DATEField
            End Get
            Set
                Me.dISPOSITION_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property JUDGE() As String
            Get
                Return Me.jUDGEField
            End Get
            Set
                Me.jUDGEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MAGISTRATE_DOCKET() As String
            Get
                Return Me.mAGISTRATE_DOCKETField
            End Get
            Set
                Me.mAGISTRATE_DOCKETField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ST_ATTRNY_FILE_DATE() As String
            Get
                Return Me.sT_ATTRNY_FILE_DATEField
            End Get
            Set
                Me.sT_ATTRNY_FILE_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PAROLE_VIOLATOR_YN() As String
            Get
                Return Me.pAROLE_VIOLATOR_YNField
            End Get
            Set
                Me.pAROLE_VIOLATOR_YNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PAROLE_S_OR_C() As String
            Get
                Return Me.pAROLE_S_OR_CField
            End Get
            Set
                Me.pAROLE_S_OR_CField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PAROLE_OFFICER() As String
            Get
                Return Me.pAROLE_OFFICERField
            End Get
            Set
                Me.pAROLE_OFFICERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AUTOMATIC_PAROLE() As String
            Get
                Return Me.aUTOMATIC_PAROLEField
            End Get
            Set
                Me.aUTOMATIC_PAROLEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PROBATION_VIOLATOR() As String
            Get
                Return Me.pROBATION_VIOLATORField
            End Get
            Set
                Me.pROBATION_VIOLATORField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PAROLE_DETAINER_REASON() As String
            Get
                Return Me.pAROLE_DETAINER_REASONField
            End Get
            Set
                Me.pAROLE_DETAINER_REASONField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property YOUTHFUL_OFFENDER_YN() As String
            Get
                Return Me.yOUTHFUL_OFFENDER_YNField
            End Get
            Set
                Me.yOUTHFUL_OFFENDER_YNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TRY_AS_ADULT() As String
            Get
                Return Me.tRY_AS_ADULTField
            End Get
            Set
                Me.tRY_AS_ADULTField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CASE_ORDER() As Decimal
            Get
                Return Me.cASE_ORDERField
            End Get
            Set
                ' Writing the order value does not reorder any array or set CASE_ORDERSpecified.
                ' Both of those are left to the caller.
                Me.cASE_ORDERField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CASE_ORDERSpecified() As Boolean
            Get
                Return Me.cASE_ORDERFieldSpecified
            End Get
            Set
                Me.cASE_ORDERFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LINK_TO() As Decimal
            Get
                Return Me.lINK_TOField
            End Get
            Set
                Me.lINK_TOField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LINK_TOSpecified() As Boolean
            Get
                Return Me.lINK_TOFieldSpecified
            End Get
            Set
                Me.lINK_TOFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LINK_TYPE() As String
            Get
                Return Me.lINK_TYPEField
            End Get
            Set
                Me.lINK_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISCHARGE_TYPE() As String
            Get
                Return Me.dISCHARGE_TYPEField
            End Get
            Set
                Me.dISCHARGE_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ADDING_OFFICER() As String
            Get
                Return Me.aDDING_OFFICERField
            End Get
            Set
                Me.aDDING_OFFICERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DATE_ADDED() As String
            Get
                Return Me.dATE_ADDEDField
            End Get
            Set
                Me.dATE_ADDEDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CONSECUTIVE_TO() As String
            Get
                Return Me.cONSECUTIVE_TOField
            End Get
            Set
                Me.cONSECUTIVE_TOField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ADM_TYPE() As String
            Get
                Return Me.aDM_TYPEField
            End Get
            Set
                Me.aDM_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SENTENCE_DATE() As String
            Get
                Return Me.sENTENCE_DATEField
            End Get
            Set
                Me.sENTENCE_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NOTES")>  _
        Public Property NOTES() As String()
            Get
                ' The getter returns the array reference itself, not a copy, so editing an element
                ' through this reference changes the object's notes directly.
                Return Me.nOTESField
            End Get
            Set
                ' The setter keeps the caller's array instance. Changes the caller later makes to
                ' that array show up in the next serialization.
                Me.nOTESField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("CaseChargeAPI", [Namespace]:="http://www.dordero.com/oms/CaseChargeAPI")>  _
        Public Property CaseChargeAPI() As CaseChargeAPI()
            Get
                ' The element name and namespace come from the XmlElement attribute, and namespace
                ' strings are compared case-sensitively. The attribute text must therefore match
                ' the incoming documents exactly, capitalisation included, or the charges are
                ' silently skipped on read.
                Return Me.caseChargeAPIField
            End Get
            Set
                Me.caseChargeAPIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/caseArrestAPI")>  _
        Public Property CaseArrestAPI() As CaseArrestAPI
            Get
                ' This XmlElement gives only a namespace, so the element name defaults to the
                ' property name CaseArrestAPI.
                Return Me.caseArrestAPIField
            End Get
            Set
                Me.caseArrestAPIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("CaseHearingAPI", [Namespace]:="http://www.dordero.com/oms/caseHearingAPI")>  _
        Public Property CaseHearingAPI() As CaseHearingAPI()
            Get
                Return Me.caseHearingAPIField
            End Get
            Set
                Me.caseHearingAPIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BondMasterAPI", [Namespace]:="http://www.dordero.com/oms/bondMasterAPI")>  _
        Public Property BondMasterAPI() As BondMasterAPI()
            Get
                ' Bonds are exposed as the stored array reference, so the same sharing applies as
                ' for NOTES.
                Return Me.bondMasterAPIField
            End Get
            Set
                Me.bondMasterAPIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/caseTimeServedAPI")>  _
        Public Property CaseTimeServedAPI() As CaseTimeServedAPI
            Get
                Return Me.caseTimeServedAPIField
            End Get
            Set
                Me.caseTimeServedAPIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DateTimeMask() As String
            Get
                ' Returns the raw mask text. Nothing in the class interprets it or checks it
                ' against the stored date strings.
                Return Me.dateTimeMaskField
            End Get
            Set
                Me.dateTimeMaskField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dordero.com/oms/CaseChargeAPI")>  _
    Public Class CaseChargeAPI
        
        ''' <summary>
        ''' CaseChargeAPI describes one charge, serialized under CaseMasterAPI as a CaseChargeAPI
        ''' element in the charge namespace. Like the case class, it pairs every Decimal with an
        ''' XmlIgnore'd Specified flag that the serializer reads to decide whether to emit that
        ''' value. CHARGE_PK follows that pattern.
        ''' </summary>
        Private cHARGE_PKField As Decimal
        
        Private cHARGE_PKFieldSpecified As Boolean
        
        ''' <summary>
        ''' The charge carries its own CASE_PK, which is independent of the parent's CASE_PK.
        ''' Nothing keeps the two equal, so code building charges must copy the parent key, and set
        ''' CASE_PKSpecified, itself.
        ''' </summary>
        Private cASE_PKField As Decimal
        
        Private cASE_PKFieldSpecified As Boolean
        
        Private sYSIDField As Decimal
        
        Private sYSIDFieldSpecified As Boolean
        
        Private oFFENSE_CODEField As String
        
        Private oFFENSE_DESCRIPTIONField As String
        
        ''' <summary>
        ''' XmlSerializer names elements after the property, not the field. This value is therefore
        ''' written and read as RALSAVIA_CODE regardless of the field's capitalisation.
        ''' </summary>
        Private ralsaVia_CODEField As String
        
        Private gRADEField As String
        
        Private dEGREEField As String
        
        ''' <summary>
        ''' COUNT is a Decimal, so fractional values such as 2.5D are accepted and written as-is.
        ''' Nothing limits it to whole or positive numbers, and it is emitted only when
        ''' COUNTSpecified is True.
        ''' </summary>
        Private cOUNTField As Decimal
        
        Private cOUNTFieldSpecified As Boolean
        
        ''' <summary>
        ''' WEIGHT is a Decimal with the same Specified rule as COUNT. An unset weight is written as
        ''' no element rather than as 0.
        ''' </summary>
        Private wEIGHTField As Decimal
        
        Private wEIGHTFieldSpecified As Boolean
        
        Private dECORATIONSField As String
        
        ''' <summary>
        ''' The offence date is raw text, with the same no-parsing behaviour as the case-level
        ''' dates.
        ''' </summary>
        Private oFFENSE_DATEField As String
        
        Private dISCHARGE_DATEField As String
        
        Private rEASON_FOR_DISCHARGEField As String
        
        Private dISCHARGING_OFFICERField As String
        
        Private dISPOSITIONField As String
        
        Private dISPOSITION_DATEField As String
        
        Private dOMESTIC_VIOLENCE_YNField As String
        
        Private sEX_OFFENSE_YNField As String
        
        ''' <summary>
        ''' The element name is exactly this property's spelling, so renaming the property changes
        ''' the XML it reads and writes. Documents using the current name would then no longer
        ''' populate it.
        ''' </summary>
        Private dNA_REQURED_YNField As String
        
        ''' <summary>
        ''' The Specified flag lets a real zero bail be distinguished from no bail given. For
        ''' example, BAIL_AMOUNT = 0D with BAIL_AMOUNTSpecified = True writes an element holding 0,
        ''' while the same value with the flag False writes nothing.
        ''' </summary>
        Private bAIL_AMOUNTField As Decimal
        
        Private bAIL_AMOUNTFieldSpecified As Boolean
        
        ''' <summary>
        ''' BOND_AMOUNT has its own separate flag. Setting one amount's flag does not cause the
        ''' other amount to be written.
        ''' </summary>
        Private bOND_AMOUNTField As Decimal
        
        Private bOND_AMOUNTFieldSpecified As Boolean
        
        Private dISCHARGE_TYPEField As String
        
        Private cHARGE_ORDERField As Decimal
        
        Private cHARGE_ORDERFieldSpecified As Boolean
        
        Private dEFAULT_AMT_YNField As String
        
        Private nOT_BILL_LAST_DAYField As String
        
        Private oFFENSE_COMMUNITYField As String
        
        ''' <summary>
        ''' BILLING_COMMUNITY is a Decimal with a Specified flag, while OFFENSE_COMMUNITY above is a
        ''' String. Copying a value from one to the other needs an explicit conversion.
        ''' </summary>
        Private bILLING_COMMUNITYField As Decimal
        
        Private bILLING_COMMUNITYFieldSpecified As Boolean
        
        Private fOREIGN_SYSTEM_IDField As String
        
        ''' <summary>
        ''' These case-level values are repeated on each charge as independent strings. Nothing in
        ''' either class fills them from, or checks them against, the parent CaseMasterAPI.
        ''' </summary>
        Private cASE_NUMBERField As String
        
        Private cOMMITTING_AUTHORITYField As String
        
        Private oTNField As String
        
        Private jUDGEField As String
        
        Private aDDING_OFFICERField As String
        
        Private sT_ATTRNY_FILE_DATEField As String
        
        Private cONVICTION_DATEField As String
        
        Private dATE_ADDEDField As String
        
        ''' <summary>
        ''' Charge notes flatten into repeated NOTES elements, like the case notes, but in the
        ''' charge namespace.
        ''' </summary>
        Private nOTESField As String()
        
        Private dNA_SAMPLE_STATUSField As String
        
        ''' <summary>
        ''' Each charge holds at most one sentence object, written as a single child element in its
        ''' own namespace. Nothing leaves that element out.
        ''' </summary>
        Private caseChargeSentenceAPIField As CaseChargeSentenceAPI
        
        ''' <summary>
        ''' As on the case, both masks are XML attributes on the charge element, and they are set
        ''' independently of the case-level masks.
        ''' </summary>
        Private dateTimeMaskField As String
        
        Private dateMaskField As String
        
        '''<remarks/>
        Public Property CHARGE_PK() As Decimal
            Get
                ' The getter returns the stored key even when CHARGE_PKSpecified is False, so
                ' callers should check the flag before trusting a 0.
                Return Me.cHARGE_PKField
            End Get
            Set
                Me.cHARGE_PKField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CHARGE_PKSpecified() As Boolean
            Get
                Return Me.cHARGE_PKFieldSpecified
            End Get
            Set
                Me.cHARGE_PKFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CASE_PK() As Decimal
            Get
                Return Me.cASE_PKField
            End Get
            Set
                Me.cASE_PKField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CASE_PKSpecified() As Boolean
            Get
                Return Me.cASE_PKFieldSpecified
            End Get
            Set
                Me.cASE_PKFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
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
        Public Property OFFENSE_CODE() As String
            Get
                Return Me.oFFENSE_CODEField
            End Get
            Set
                Me.oFFENSE_CODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OFFENSE_DESCRIPTION() As String
            Get
                Return Me.oFFENSE_DESCRIPTIONField
            End Get
            Set
                Me.oFFENSE_DESCRIPTIONField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RALSAVIA_CODE() As String
            Get
                Return Me.ralsaVia_CODEField
            End Get
            Set
                Me.ralsaVia_CODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GRADE() As String
            Get
                Return Me.gRADEField
            End Get
            Set
                Me.gRADEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DEGREE() As String
            Get
                Return Me.dEGREEField
            End Get
            Set
                Me.dEGREEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property COUNT() As Decimal
            Get
                Return Me.cOUNTField
            End Get
            Set
                Me.cOUNTField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property COUNTSpecified() As Boolean
            Get
                Return Me.cOUNTFieldSpecified
            End Get
            Set
                Me.cOUNTFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WEIGHT() As Decimal
            Get
                Return Me.wEIGHTField
            End Get
            Set
                Me.wEIGHTField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property WEIGHTSpecified() As Boolean
            Get
                Return Me.wEIGHTFieldSpecified
            End Get
            Set
                Me.wEIGHTFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DECORATIONS() As String
            Get
                Return Me.dECORATIONSField
            End Get
            Set
                Me.dECORATIONSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OFFENSE_DATE() As String
            Get
                Return Me.oFFENSE_DATEField
            End Get
            Set
                Me.oFFENSE_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISCHARGE_DATE() As String
            Get
                Return Me.dISCHARGE_DATEField
            End Get
            Set
                Me.dISCHARGE_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property REASON_FOR_DISCHARGE() As String
            Get
                Return Me.rEASON_FOR_DISCHARGEField
            End Get
            Set
                Me.rEASON_FOR_DISCHARGEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISCHARGING_OFFICER() As String
            Get
                Return Me.dISCHARGING_OFFICERField
            End Get
            Set
                Me.dISCHARGING_OFFICERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISPOSITION() As String
            Get
                Return Me.dISPOSITIONField
            End Get
            Set
                Me.dISPOSITIONField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISPOSITION_DATE() As String
            Get
                Return Me.dISPOSITION_DATEField
            End Get
            Set
                Me.dISPOSITION_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DOMESTIC_VIOLENCE_YN() As String
            Get
                Return Me.dOMESTIC_VIOLENCE_YNField
            End Get
            Set
                Me.dOMESTIC_VIOLENCE_YNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SEX_OFFENSE_YN() As String
            Get
                Return Me.sEX_OFFENSE_YNField
            End Get
            Set
                Me.sEX_OFFENSE_YNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DNA_REQURED_YN() As String
            Get
                Return Me.dNA_REQURED_YNField
            End Get
            Set
                Me.dNA_REQURED_YNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BAIL_AMOUNT() As Decimal
            Get
                Return Me.bAIL_AMOUNTField
            End Get
            Set
                ' Any Decimal is accepted, including negative amounts. The setter does not touch
                ' BAIL_AMOUNTSpecified.
                Me.bAIL_AMOUNTField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BAIL_AMOUNTSpecified() As Boolean
            Get
                Return Me.bAIL_AMOUNTFieldSpecified
            End Get
            Set
                ' The deserializer sets this flag to True when a BAIL_AMOUNT element is present.
                ' Code that builds charges must set it itself to get the amount written.
                Me.bAIL_AMOUNTFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BOND_AMOUNT() As Decimal
            Get
                Return Me.bOND_AMOUNTField
            End Get
            Set
                Me.bOND_AMOUNTField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BOND_AMOUNTSpecified() As Boolean
            Get
                Return Me.bOND_AMOUNTFieldSpecified
            End Get
            Set
                Me.bOND_AMOUNTFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISCHARGE_TYPE() As String
            Get
                Return Me.dISCHARGE_TYPEField
            End Get
            Set
                Me.dISCHARGE_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CHARGE_ORDER() As Decimal
            Get
                Return Me.cHARGE_ORDERField
            End Get
            Set
                Me.cHARGE_ORDERField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CHARGE_ORDERSpecified() As Boolean
            Get
                Return Me.cHARGE_ORDERFieldSpecified
            End Get
            Set
                Me.cHARGE_ORDERFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DEFAULT_AMT_YN() As String
            Get
                Return Me.dEFAULT_AMT_YNField
            End Get
            Set
                Me.dEFAULT_AMT_YNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NOT_BILL_LAST_DAY() As String
            Get
                Return Me.nOT_BILL_LAST_DAYField
            End Get
            Set
                Me.nOT_BILL_LAST_DAYField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OFFENSE_COMMUNITY() As String
            Get
                Return Me.oFFENSE_COMMUNITYField
            End Get
            Set
                Me.oFFENSE_COMMUNITYField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BILLING_COMMUNITY() As Decimal
            Get
                Return Me.bILLING_COMMUNITYField
            End Get
            Set
                Me.bILLING_COMMUNITYField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BILLING_COMMUNITYSpecified() As Boolean
            Get
                Return Me.bILLING_COMMUNITYFieldSpecified
            End Get
            Set
                Me.bILLING_COMMUNITYFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FOREIGN_SYSTEM_ID() As String
            Get
                Return Me.fOREIGN_SYSTEM_IDField
            End Get
            Set
                Me.fOREIGN_SYSTEM_IDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CASE_NUMBER() As String
            Get
                Return Me.cASE_NUMBERField
            End Get
            Set
                Me.cASE_NUMBERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property COMMITTING_AUTHORITY() As String
            Get
                Return Me.cOMMITTING_AUTHORITYField
            End Get
            Set
                Me.cOMMITTING_AUTHORITYField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OTN() As String
            Get
                Return Me.oTNField
            End Get
            Set
                Me.oTNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property JUDGE() As String
            Get
                Return Me.jUDGEField
            End Get
            Set
                Me.jUDGEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ADDING_OFFICER() As String
            Get
                Return Me.aDDING_OFFICERField
            End Get
            Set
                Me.aDDING_OFFICERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ST_ATTRNY_FILE_DATE() As String
            Get
                Return Me.sT_ATTRNY_FILE_DATEField
            End Get
            Set
                Me.sT_ATTRNY_FILE_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CONVICTION_DATE() As String
            Get
                Return Me.cONVICTION_DATEField
            End Get
            Set
                Me.cONVICTION_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DATE_ADDED() As String
            Get
                Return Me.dATE_ADDEDField
            End Get
            Set
                Me.dATE_ADDEDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NOTES")>  _
        Public Property NOTES() As String()
            Get
                ' The stored array is returned without copying, so it is shared with whoever set
                ' or read it.
                Return Me.nOTESField
            End Get
            Set
                Me.nOTESField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DNA_SAMPLE_STATUS() As String
            Get
                Return Me.dNA_SAMPLE_STATUSField
            End Get
            Set
                Me.dNA_SAMPLE_STATUSField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/caseChargeSentenceAPI")>  _
        Public Property CaseChargeSentenceAPI() As CaseChargeSentenceAPI
            Get
                ' The getter returns the shared sentence object, so edits made through it change
                ' this charge directly.
                Return Me.caseChargeSentenceAPIField
            End Get
            Set
                Me.caseChargeSentenceAPIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DateTimeMask() As String
            Get
                Return Me.dateTimeMaskField
            End Get
            Set
                ' The text is stored as given, and it is written as an attribute only when it is
                ' not Nothing.
                Me.dateTimeMaskField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
End Namespace
