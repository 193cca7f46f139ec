''' <summary>
''' Defines enumerations that XmlSerializer reads and writes for debtor files under one shared XML
''' namespace. They cover identifier kinds, phone types, result statuses, debtor reasons, collection
''' status, states, transaction kinds, unit types and a yes/no flag. Members serialize under their
''' own names unless an XmlEnum attribute substitutes text that is not a legal identifier.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov", IncludeInSchema:=False)>
Public Enum ItemChoiceType
    ''' <summary>
    ''' IncludeInSchema is False for this enum, so it is left out of any exported schema.
    ''' </summary>
    DriversLicenseNumber
    SSN
    FEIN
End Enum

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.revenue.wi.gov")>
Public Enum PhoneTypePhoneID
    Home
    Business
    Cell
End Enum

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.revenue.wi.gov")>
Public Enum ResultsTypeStatus
    CONTACTINFO
    ACCEPTED
    BANKRUPTCY
    DUPLICATE
    NOADDRESS
    NOMATCHINGSSN
    NOID
    SSNVALIDATION
    MINIMUMBALANCE
    NAMEMISMATCH
    NOORIGINAL
    BUSINESSCLOSED
    DECEASED
    NOFEIN
    FILEDUPLICATES
    INVALIDDEBTID
    INCORRECTTRANSTYPE
    MISSINGNAME
    INVALIDSTATE
    NOAGENCYID
    NOMATCHINGAGENCYID
    NOAIN
    NODESC
    NOINTERESTRATE
    NOASSESSDATE
    NOMATCHINGDEBT
    INVALIDRECALL
    PAYMENTAMOUNT
    INVALIDFILESTATUS
    CLOSEDDEBT
    ''' <summary>
    ''' The XML text contains a slash, so the member name drops it and the attribute maps between
    ''' the two.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("NAME/IDFILEMISMATCH")>
    NAMEIDFILEMISMATCH
End Enum

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.revenue.wi.gov")>
Public Enum SDCReturnFileTypeDebtorReason
    SATISFIED
    UNCOLLECTABLE
    MINBALANCE
    RECALL
    DECEASED
    BANKRUPT
    MISMATCHID
    BUSINESSCLOSED
End Enum

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.revenue.wi.gov")>
Public Enum SDCSummaryFileTypeDebtorCollectionStatus
    Review
    ''' <summary>
    ''' These XML values contain spaces, so both members are mapped to their spaced text.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("Voluntary PayPln")>
    VoluntaryPayPln
    <System.Xml.Serialization.XmlEnumAttribute("Involuntary Pmt")>
    InvoluntaryPmt
End Enum

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Enum StateType
    AL
    AK
    ''' <summary>
    ''' AS, IN, ME and OR are Visual Basic keywords, so they are bracketed; the brackets are not
    ''' part of the name, so they serialize as the plain letters.
    ''' </summary>
    [AS]
    AZ
    AR
    CA
    CO
    MP
    CT
    DE
    DC
    FM
    FL
    GA
    GU
    HI
    ID
    IL
    [IN]
    IA
    KS
    KY
    LA
    [ME]
    MH
    MD
    MA
    MI
    MN
    MS
    MO
    MT
    NE
    NV
    NH
    NJ
    NM
    NY
    NC
    ND
    OH
    OK
    [OR]
    PW
    PA
    PR
    RI
    SC
    SD
    TN
    TX
    VI
    UT
    VT
    VA
    WA
    WV
    WI
    WY
    AA
    AE
    AP
End Enum

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Enum TransEnumType
    ''' <summary>
    ''' Members serialize as digits: NewDebtor writes 1, and reading 5 yields RemoveCoDebtor, while
    ''' no member maps to 4.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>
    NewDebtor
    <System.Xml.Serialization.XmlEnumAttribute("2")>
    DebtorUpdate
    <System.Xml.Serialization.XmlEnumAttribute("3")>
    RecallDebt
    <System.Xml.Serialization.XmlEnumAttribute("5")>
    RemoveCoDebtor
End Enum

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Enum UnitTypeType
    APARTMENT
    BUILDING
    BASEMENT
    DEPARTMENT
    FLOOR
    FRONT
    HANGAR
    LOBBY
    LOT
    LOWER
    OFFICE
    PENTHOUSE
    PIER
    REAR
    ROOM
    SIDE
    SLIP
    SPACE
    SUITE
    [STOP]
    TRAILER
    UNIT
    UPPER
    ''' <summary>
    ''' The XML value # is not a legal identifier, so it is held by the member named Item.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("#")>
    Item
End Enum

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Enum YesNoType
    N
    Y
End Enum
