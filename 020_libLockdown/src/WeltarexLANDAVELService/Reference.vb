' Defines the data shapes exchanged with an XML web service about people held, their cell
' placements and their bonds, plus wrappers that hand back the results of asynchronous calls. Each
' result class is a set of private fields behind public get/set properties. XmlSerializer fills
' them by matching XML element names to property names within the service namespace, so the names,
' their case and their declaration order are all part of the wire contract. Each
' CompletedEventArgs class takes the raw results array from an asynchronous call and exposes slot
' 0 as a typed array, throwing first if the call failed or was cancelled. No validation or
' conversion happens here.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WeltarexLANDAVELService
    
    ''' <summary>
    ''' Holds one bond row as the service returns it. XmlType places the XML type in the service's
    ''' namespace, and because no TypeName is given, the type name defaults to the class name, so
    ''' renaming the class changes the schema type it maps to. Serializable also allows runtime
    ''' serialization. DebuggerStepThrough makes the debugger step over these trivial accessors.
    ''' DesignerCategory "code" makes the editor open the class as code rather than in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommBondFullResult
        
        ''' <summary>
        ''' Backing field for inmateID. XmlSerializer ignores private fields and goes through the
        ''' public property, so any logic added to a setter would also run during deserialization.
        ''' </summary>
        Private inmateIDField As String
        
        Private agencyNameField As String
        
        Private casenoField As String
        
        Private warrantNumberField As String
        
        Private citationNumberField As String
        
        Private arrestField As String
        
        Private causeNumberField As String
        
        ''' <summary>
        ''' Nullable, so an absent or nil court date stays distinguishable from a real date; a plain
        ''' Date would silently become Date.MinValue when the element is missing.
        ''' </summary>
        Private courtDateField As System.Nullable(Of Date)
        
        Private courtRoomField As String
        
        ''' <summary>
        ''' Unlike the money and date fields, this is a plain Integer. A missing element leaves it
        ''' at 0, so callers cannot tell "not sent" from a real zero.
        ''' </summary>
        Private depositReqiredField As Integer
        
        Private offenseDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Decimal keeps money amounts exact, so 1500.10 stays 1500.10 rather than picking up
        ''' binary rounding as a Double could. Nothing here means the element was nil or absent.
        ''' </summary>
        Private bailAmountField As System.Nullable(Of Decimal)
        
        Private bondamountField As System.Nullable(Of Decimal)
        
        Private bondfeeField As System.Nullable(Of Decimal)
        
        Private commentField As String
        
        ''' <summary>
        ''' Serialized and matched as an element named exactly inmateID. XML names are
        ''' case-sensitive, so changing the case, for example to InmateID as the cell-placement
        ''' classes use, would leave incoming values unmatched and the property Nothing.
        ''' </summary>
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        Public Property AgencyName() As String
            Get
                Return Me.agencyNameField
            End Get
            Set
                Me.agencyNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' String properties carry no IsNullable flag. A Nothing value is therefore left out of
        ''' outgoing XML instead of being written as nil, and a missing incoming element leaves
        ''' Nothing.
        ''' </summary>
        Public Property Caseno() As String
            Get
                Return Me.casenoField
            End Get
            Set
                Me.casenoField = value
            End Set
        End Property
        
        Public Property WarrantNumber() As String
            Get
                Return Me.warrantNumberField
            End Get
            Set
                Me.warrantNumberField = value
            End Set
        End Property
        
        Public Property citationNumber() As String
            Get
                Return Me.citationNumberField
            End Get
            Set
                Me.citationNumberField = value
            End Set
        End Property
        
        Public Property arrest() As String
            Get
                Return Me.arrestField
            End Get
            Set
                Me.arrestField = value
            End Set
        End Property
        
        Public Property CauseNumber() As String
            Get
                Return Me.causeNumberField
            End Get
            Set
                Me.causeNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable True makes the serializer write Nothing as an element marked xsi:nil="true"
        ''' rather than dropping it, and read such an element back as Nothing. Removing the flag
        ''' changes the XML produced for empty dates.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CourtDate() As System.Nullable(Of Date)
            Get
                Return Me.courtDateField
            End Get
            Set
                Me.courtDateField = value
            End Set
        End Property
        
        Public Property CourtRoom() As String
            Get
                Return Me.courtRoomField
            End Get
            Set
                Me.courtRoomField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read as an Integer with no range check, so any value the service sends, including
        ''' negatives, is stored as is. Non-numeric text in this element makes deserialization of
        ''' the whole response throw.
        ''' </summary>
        Public Property DepositReqired() As Integer
            Get
                Return Me.depositReqiredField
            End Get
            Set
                Me.depositReqiredField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same nil handling as CourtDate. The two dates are independent, so either may be Nothing
        ''' while the other holds a value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property offenseDate() As System.Nullable(Of Date)
            Get
                Return Me.offenseDateField
            End Get
            Set
                Me.offenseDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The three money properties share nil handling but nothing here relates them. Each may be
        ''' Nothing on its own.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BailAmount() As System.Nullable(Of Decimal)
            Get
                Return Me.bailAmountField
            End Get
            Set
                Me.bailAmountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' BailAmount, bondamount and Bondfee are stored separately and never combined here. For
        ''' example, 1000, 100 and 15 arrive as three independent values, and any total is the
        ''' caller's own arithmetic.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property bondamount() As System.Nullable(Of Decimal)
            Get
                Return Me.bondamountField
            End Get
            Set
                Me.bondamountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bondfee() As System.Nullable(Of Decimal)
            Get
                Return Me.bondfeeField
            End Get
            Set
                Me.bondfeeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last, so the serializer emits it as the final element of each record.
        ''' Serialization follows declaration order, which is why reordering properties changes the
        ''' XML written.
        ''' </summary>
        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set
                Me.commentField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Member-for-member the same as CommBondFullResult, but a separate .NET type and XML type with
    ''' no shared base. A value of one cannot be assigned to the other; moving data between them
    ''' means copying each property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommAvailableBondResult
        
        ''' <summary>
        ''' Every String field starts as Nothing and stays so unless the serializer finds a matching
        ''' element.
        ''' </summary>
        Private inmateIDField As String
        
        Private agencyNameField As String
        
        Private casenoField As String
        
        Private warrantNumberField As String
        
        Private citationNumberField As String
        
        Private arrestField As String
        
        Private causeNumberField As String
        
        Private courtDateField As System.Nullable(Of Date)
        
        Private courtRoomField As String
        
        ''' <summary>
        ''' Plain Integer here too, so an omitted element shows up as 0.
        ''' </summary>
        Private depositReqiredField As Integer
        
        Private offenseDateField As System.Nullable(Of Date)
        
        Private bailAmountField As System.Nullable(Of Decimal)
        
        Private bondamountField As System.Nullable(Of Decimal)
        
        Private bondfeeField As System.Nullable(Of Decimal)
        
        Private commentField As String
        
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        Public Property AgencyName() As String
            Get
                Return Me.agencyNameField
            End Get
            Set
                Me.agencyNameField = value
            End Set
        End Property
        
        Public Property Caseno() As String
            Get
                Return Me.casenoField
            End Get
            Set
                Me.casenoField = value
            End Set
        End Property
        
        Public Property WarrantNumber() As String
            Get
                Return Me.warrantNumberField
            End Get
            Set
                Me.warrantNumberField = value
            End Set
        End Property
        
        Public Property citationNumber() As String
            Get
                Return Me.citationNumberField
            End Get
            Set
                Me.citationNumberField = value
            End Set
        End Property
        
        Public Property arrest() As String
            Get
                Return Me.arrestField
            End Get
            Set
                Me.arrestField = value
            End Set
        End Property
        
        Public Property CauseNumber() As String
            Get
                Return Me.causeNumberField
            End Get
            Set
                Me.causeNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nil-aware like the other nullable dates. Check HasValue before reading .Value, because
        ''' .Value on an empty Nullable throws InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CourtDate() As System.Nullable(Of Date)
            Get
                Return Me.courtDateField
            End Get
            Set
                Me.courtDateField = value
            End Set
        End Property
        
        Public Property CourtRoom() As String
            Get
                Return Me.courtRoomField
            End Get
            Set
                Me.courtRoomField = value
            End Set
        End Property
        
        Public Property DepositReqired() As Integer
            Get
                Return Me.depositReqiredField
            End Get
            Set
                Me.depositReqiredField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property offenseDate() As System.Nullable(Of Date)
            Get
                Return Me.offenseDateField
            End Get
            Set
                Me.offenseDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' GetValueOrDefault returns 0 for a nil amount instead of throwing, which suits a caller
        ''' that wants a zero fallback; where 0 is a meaningful amount, test HasValue instead.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BailAmount() As System.Nullable(Of Decimal)
            Get
                Return Me.bailAmountField
            End Get
            Set
                Me.bailAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property bondamount() As System.Nullable(Of Decimal)
            Get
                Return Me.bondamountField
            End Get
            Set
                Me.bondamountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bondfee() As System.Nullable(Of Decimal)
            Get
                Return Me.bondfeeField
            End Get
            Set
                Me.bondfeeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text passed through unchanged; no trimming or length limit is applied.
        ''' </summary>
        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set
                Me.commentField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one placement record: pod, cell and bunk strings, an arm band value, the start date
    ''' and time, and the end date with its reason. Like the other result classes, it is typed into
    ''' the service's namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommCellChangesResult
        
        ''' <summary>
        ''' Plain Integer, so a record arriving without this element deserializes with 0, and 0 may
        ''' simply mean the element was absent.
        ''' </summary>
        Private refnoField As Integer
        
        Private podField As String
        
        Private cellField As String
        
        Private bunkField As String
        
        Private arm_BandField As String
        
        Private in_dateField As System.Nullable(Of Date)
        
        Private in_TimeField As String
        
        Private out_dateField As System.Nullable(Of Date)
        
        Private out_reasonField As String
        
        ''' <summary>
        ''' Matched as element Refno, capital R included, against the service XML.
        ''' </summary>
        Public Property Refno() As Integer
            Get
                Return Me.refnoField
            End Get
            Set
                Me.refnoField = value
            End Set
        End Property
        
        Public Property pod() As String
            Get
                Return Me.podField
            End Get
            Set
                Me.podField = value
            End Set
        End Property
        
        Public Property cell() As String
            Get
                Return Me.cellField
            End Get
            Set
                Me.cellField = value
            End Set
        End Property
        
        ''' <summary>
        ''' pod, cell and bunk are independent strings, and no member combines them into a single
        ''' location value.
        ''' </summary>
        Public Property bunk() As String
            Get
                Return Me.bunkField
            End Get
            Set
                Me.bunkField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The arm band value is text, so any leading zeros or letters survive exactly as sent.
        ''' </summary>
        Public Property Arm_Band() As String
            Get
                Return Me.arm_BandField
            End Get
            Set
                Me.arm_BandField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The placement start is split in two: the date travels here as a nullable Date, while the
        ''' time of day comes as text in In_Time. Building a full timestamp means parsing In_Time
        ''' and adding it to in_date.Value after checking HasValue.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property in_date() As System.Nullable(Of Date)
            Get
                Return Me.in_dateField
            End Get
            Set
                Me.in_dateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String with no format check, so empty or unparseable text passes through
        ''' untouched and only fails wherever a caller parses it.
        ''' </summary>
        Public Property In_Time() As String
            Get
                Return Me.in_TimeField
            End Get
            Set
                Me.in_TimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when the service sends nil or omits the element. Callers must check HasValue
        ''' before comparing it with in_date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property out_date() As System.Nullable(Of Date)
            Get
                Return Me.out_dateField
            End Get
            Set
                Me.out_dateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not tied to out_date by any check, so a reason can exist without a date and a date
        ''' without a reason.
        ''' </summary>
        Public Property out_reason() As String
            Get
                Return Me.out_reasonField
            End Get
            Set
                Me.out_reasonField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one person record: identifiers, name parts, demographic text, a booking value, four
    ''' location strings and priviledge. Every member is a String, so no element of this type can
    ''' fail numeric or date conversion during deserialization, and each missing element simply
    ''' leaves Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommIncellByDinResult
        
        Private inmateIDField As String
        
        ''' <summary>
        ''' Both identifiers are strings, so leading zeros and letters are kept exactly as sent and
        ''' comparisons are textual.
        ''' </summary>
        Private inmateBookingIDField As String
        
        Private firstNameField As String
        
        Private middleNameField As String
        
        Private lastNameField As String
        
        Private suffixField As String
        
        Private raceField As String
        
        Private sexField As String
        
        ''' <summary>
        ''' The birth date is held as text, not Date, and is never parsed here. Its format is
        ''' whatever the service sends, so callers should parse with Date.TryParse to avoid
        ''' exceptions on bad text.
        ''' </summary>
        Private dateOfBirthField As String
        
        ''' <summary>
        ''' The booking date is also text. Sorting by it compares characters, so a value beginning
        ''' with 1 sorts before one beginning with 9 whatever dates they stand for.
        ''' </summary>
        Private bookindateField As String
        
        ''' <summary>
        ''' Four separate location strings, each of which may be Nothing on its own; nothing here
        ''' gives them a fixed meaning or order of importance.
        ''' </summary>
        Private location1Field As String
        
        Private location2Field As String
        
        Private location3Field As String
        
        Private location4Field As String
        
        ''' <summary>
        ''' A free-form string; no set of allowed values is checked.
        ''' </summary>
        Private priviledgeField As String
        
        ''' <summary>
        ''' Capitalised InmateID, unlike the inmateID of the bond classes. Because matching is
        ''' case-sensitive, the two families of classes map different element names and cannot share
        ''' one mapping.
        ''' </summary>
        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        Public Property InmateBookingID() As String
            Get
                Return Me.inmateBookingIDField
            End Get
            Set
                Me.inmateBookingIDField = value
            End Set
        End Property
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        Public Property race() As String
            Get
                Return Me.raceField
            End Get
            Set
                Me.raceField = value
            End Set
        End Property
        
        Public Property Sex() As String
            Get
                Return Me.sexField
            End Get
            Set
                Me.sexField = value
            End Set
        End Property
        
        Public Property DateOfBirth() As String
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                Me.dateOfBirthField = value
            End Set
        End Property
        
        Public Property bookindate() As String
            Get
                Return Me.bookindateField
            End Get
            Set
                Me.bookindateField = value
            End Set
        End Property
        
        Public Property Location1() As String
            Get
                Return Me.location1Field
            End Get
            Set
                Me.location1Field = value
            End Set
        End Property
        
        Public Property Location2() As String
            Get
                Return Me.location2Field
            End Get
            Set
                Me.location2Field = value
            End Set
        End Property
        
        Public Property Location3() As String
            Get
                Return Me.location3Field
            End Get
            Set
                Me.location3Field = value
            End Set
        End Property
        
        Public Property Location4() As String
            Get
                Return Me.location4Field
            End Get
            Set
                Me.location4Field = value
            End Set
        End Property
        
        Public Property priviledge() As String
            Get
                Return Me.priviledgeField
            End Get
            Set
                Me.priviledgeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same fifteen string members as CommIncellByDinResult, in the same order, but a distinct type
    ''' with no shared base class or interface. Code that handles both needs separate overloads or a
    ''' copy step.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommIncellByArmBandResult
        
        Private inmateIDField As String
        
        Private inmateBookingIDField As String
        
        Private firstNameField As String
        
        Private middleNameField As String
        
        Private lastNameField As String
        
        Private suffixField As String
        
        Private raceField As String
        
        Private sexField As String
        
        Private dateOfBirthField As String
        
        ''' <summary>
        ''' The property name bookindate is also the element name, so its spelling must stay exactly
        ''' as is to keep matching the XML.
        ''' </summary>
        Private bookindateField As String
        
        Private location1Field As String
        
        Private location2Field As String
        
        Private location3Field As String
        
        Private location4Field As String
        
        ''' <summary>
        ''' Last member declared, so it is serialized after Location4.
        ''' </summary>
        Private priviledgeField As String
        
        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        Public Property InmateBookingID() As String
            Get
                Return Me.inmateBookingIDField
            End Get
            Set
                Me.inmateBookingIDField = value
            End Set
        End Property
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        Public Property race() As String
            Get
                Return Me.raceField
            End Get
            Set
                Me.raceField = value
            End Set
        End Property
        
        Public Property Sex() As String
            Get
                Return Me.sexField
            End Get
            Set
                Me.sexField = value
            End Set
        End Property
        
        Public Property DateOfBirth() As String
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                Me.dateOfBirthField = value
            End Set
        End Property
        
        Public Property bookindate() As String
            Get
                Return Me.bookindateField
            End Get
            Set
                Me.bookindateField = value
            End Set
        End Property
        
        Public Property Location1() As String
            Get
                Return Me.location1Field
            End Get
            Set
                Me.location1Field = value
            End Set
        End Property
        
        Public Property Location2() As String
            Get
                Return Me.location2Field
            End Get
            Set
                Me.location2Field = value
            End Set
        End Property
        
        Public Property Location3() As String
            Get
                Return Me.location3Field
            End Get
            Set
                Me.location3Field = value
            End Set
        End Property
        
        Public Property Location4() As String
            Get
                Return Me.location4Field
            End Get
            Set
                Me.location4Field = value
            End Set
        End Property
        
        Public Property priviledge() As String
            Get
                Return Me.priviledgeField
            End Get
            Set
                Me.priviledgeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A third copy of the fifteen-string person layout. It serves as the array element type of
    ''' DetaineeFullCompletedEventArgs.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommIncellFullResult
        
        Private inmateIDField As String
        
        Private inmateBookingIDField As String
        
        Private firstNameField As String
        
        Private middleNameField As String
        
        Private lastNameField As String
        
        Private suffixField As String
        
        Private raceField As String
        
        Private sexField As String
        
        Private dateOfBirthField As String
        
        Private bookindateField As String
        
        Private location1Field As String
        
        Private location2Field As String
        
        Private location3Field As String
        
        Private location4Field As String
        
        Private priviledgeField As String
        
        ''' <summary>
        ''' As in the sibling person classes, the element name InmateID is case-sensitive.
        ''' </summary>
        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        Public Property InmateBookingID() As String
            Get
                Return Me.inmateBookingIDField
            End Get
            Set
                Me.inmateBookingIDField = value
            End Set
        End Property
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        Public Property race() As String
            Get
                Return Me.raceField
            End Get
            Set
                Me.raceField = value
            End Set
        End Property
        
        Public Property Sex() As String
            Get
                Return Me.sexField
            End Get
            Set
                Me.sexField = value
            End Set
        End Property
        
        Public Property DateOfBirth() As String
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                Me.dateOfBirthField = value
            End Set
        End Property
        
        Public Property bookindate() As String
            Get
                Return Me.bookindateField
            End Get
            Set
                Me.bookindateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Location1 to Location4 are serialized in numeric order right after bookindate, because
        ''' that is their declaration order.
        ''' </summary>
        Public Property Location1() As String
            Get
                Return Me.location1Field
            End Get
            Set
                Me.location1Field = value
            End Set
        End Property
        
        Public Property Location2() As String
            Get
                Return Me.location2Field
            End Get
            Set
                Me.location2Field = value
            End Set
        End Property
        
        Public Property Location3() As String
            Get
                Return Me.location3Field
            End Get
            Set
                Me.location3Field = value
            End Set
        End Property
        
        Public Property Location4() As String
            Get
                Return Me.location4Field
            End Get
            Set
                Me.location4Field = value
            End Set
        End Property
        
        Public Property priviledge() As String
            Get
                Return Me.priviledgeField
            End Get
            Set
                Me.priviledgeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one posted-bond record: bond and receipt numbers, case, court, charge, cash amount,
    ''' entry date, and the poster with address fields. It is the element type of
    ''' HeldBondsALLCompletedEventArgs.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommOutBondAllResult
        
        ''' <summary>
        ''' Bond and receipt numbers are strings, so formatting such as leading zeros survives the
        ''' round trip and comparisons are textual rather than numeric.
        ''' </summary>
        Private bondnoField As String
        
        Private rectnoField As String
        
        Private casenumField As String
        
        Private courtField As String
        
        Private chargeField As String
        
        ''' <summary>
        ''' Nullable Decimal, so a nil cash amount is Nothing rather than a misleading 0.
        ''' </summary>
        Private bondcashField As System.Nullable(Of Decimal)
        
        Private entrydateField As System.Nullable(Of Date)
        
        Private postedbyField As String
        
        ''' <summary>
        ''' Address parts are separate strings; nothing here joins, trims or validates them.
        ''' </summary>
        Private postaddrField As String
        
        Private postcityField As String
        
        Public Property bondno() As String
            Get
                Return Me.bondnoField
            End Get
            Set
                Me.bondnoField = value
            End Set
        End Property
        
        Public Property rectno() As String
            Get
                Return Me.rectnoField
            End Get
            Set
                Me.rectnoField = value
            End Set
        End Property
        
        Public Property casenum() As String
            Get
                Return Me.casenumField
            End Get
            Set
                Me.casenumField = value
            End Set
        End Property
        
        Public Property court() As String
            Get
                Return Me.courtField
            End Get
            Set
                Me.courtField = value
            End Set
        End Property
        
        Public Property charge() As String
            Get
                Return Me.chargeField
            End Get
            Set
                Me.chargeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nil on the wire becomes Nothing. Summing several records, for example 250, Nothing and
        ''' 100, needs an explicit rule: with GetValueOrDefault the total is 350, while reading
        ''' .Value throws on the middle record.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property bondcash() As System.Nullable(Of Decimal)
            Get
                Return Me.bondcashField
            End Get
            Set
                Me.bondcashField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable with nil support, so a record with no entry date deserializes with Nothing
        ''' instead of Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property entrydate() As System.Nullable(Of Date)
            Get
                Return Me.entrydateField
            End Get
            Set
                Me.entrydateField = value
            End Set
        End Property
        
        Public Property postedby() As String
            Get
                Return Me.postedbyField
            End Get
            Set
                Me.postedbyField = value
            End Set
        End Property
        
        Public Property postaddr() As String
            Get
                Return Me.postaddrField
            End Get
            Set
                Me.postaddrField = value
            End Set
        End Property
        
        Public Property postcity() As String
            Get
                Return Me.postcityField
            End Get
            Set
                Me.postcityField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Repeats the CommOutBondAllResult members in the same order and adds disptype and type after
    ''' postcity, so those two are serialized last. No inheritance links the two classes, so neither
    ''' can stand in for the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommBondByBondNoResult
        
        Private bondnoField As String
        
        Private rectnoField As String
        
        Private casenumField As String
        
        Private courtField As String
        
        Private chargeField As String
        
        Private bondcashField As System.Nullable(Of Decimal)
        
        Private entrydateField As System.Nullable(Of Date)
        
        Private postedbyField As String
        
        Private postaddrField As String
        
        Private postcityField As String
        
        ''' <summary>
        ''' Text with no allowed-value check, like the other descriptive fields.
        ''' </summary>
        Private disptypeField As String
        
        Private typeField As String
        
        Public Property bondno() As String
            Get
                Return Me.bondnoField
            End Get
            Set
                Me.bondnoField = value
            End Set
        End Property
        
        Public Property rectno() As String
            Get
                Return Me.rectnoField
            End Get
            Set
                Me.rectnoField = value
            End Set
        End Property
        
        Public Property casenum() As String
            Get
                Return Me.casenumField
            End Get
            Set
                Me.casenumField = value
            End Set
        End Property
        
        Public Property court() As String
            Get
                Return Me.courtField
            End Get
            Set
                Me.courtField = value
            End Set
        End Property
        
        Public Property charge() As String
            Get
                Return Me.chargeField
            End Get
            Set
                Me.chargeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property bondcash() As System.Nullable(Of Decimal)
            Get
                Return Me.bondcashField
            End Get
            Set
                Me.bondcashField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property entrydate() As System.Nullable(Of Date)
            Get
                Return Me.entrydateField
            End Get
            Set
                Me.entrydateField = value
            End Set
        End Property
        
        Public Property postedby() As String
            Get
                Return Me.postedbyField
            End Get
            Set
                Me.postedbyField = value
            End Set
        End Property
        
        Public Property postaddr() As String
            Get
                Return Me.postaddrField
            End Get
            Set
                Me.postaddrField = value
            End Set
        End Property
        
        Public Property postcity() As String
            Get
                Return Me.postcityField
            End Get
            Set
                Me.postcityField = value
            End Set
        End Property
        
        Public Property disptype() As String
            Get
                Return Me.disptypeField
            End Get
            Set
                Me.disptypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the reserved word Type so it can serve as a property name. They are
        ''' not part of the name, so the serializer still uses an element called type.
        ''' </summary>
        Public Property [type]() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A fourth class with the bond layout of CommBondFullResult. It is the element type returned
    ''' by AvailableBondsByArrestCompletedEventArgs.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommBondByArrestResult
        
        Private inmateIDField As String
        
        Private agencyNameField As String
        
        Private casenoField As String
        
        Private warrantNumberField As String
        
        Private citationNumberField As String
        
        Private arrestField As String
        
        Private causeNumberField As String
        
        Private courtDateField As System.Nullable(Of Date)
        
        Private courtRoomField As String
        
        ''' <summary>
        ''' Integer with a default of 0, as in the other bond classes, so an omitted element reads
        ''' as 0.
        ''' </summary>
        Private depositReqiredField As Integer
        
        Private offenseDateField As System.Nullable(Of Date)
        
        Private bailAmountField As System.Nullable(Of Decimal)
        
        Private bondamountField As System.Nullable(Of Decimal)
        
        Private bondfeeField As System.Nullable(Of Decimal)
        
        Private commentField As String
        
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        Public Property AgencyName() As String
            Get
                Return Me.agencyNameField
            End Get
            Set
                Me.agencyNameField = value
            End Set
        End Property
        
        Public Property Caseno() As String
            Get
                Return Me.casenoField
            End Get
            Set
                Me.casenoField = value
            End Set
        End Property
        
        Public Property WarrantNumber() As String
            Get
                Return Me.warrantNumberField
            End Get
            Set
                Me.warrantNumberField = value
            End Set
        End Property
        
        Public Property citationNumber() As String
            Get
                Return Me.citationNumberField
            End Get
            Set
                Me.citationNumberField = value
            End Set
        End Property
        
        Public Property arrest() As String
            Get
                Return Me.arrestField
            End Get
            Set
                Me.arrestField = value
            End Set
        End Property
        
        Public Property CauseNumber() As String
            Get
                Return Me.causeNumberField
            End Get
            Set
                Me.causeNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nil-aware nullable date; check HasValue before use.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CourtDate() As System.Nullable(Of Date)
            Get
                Return Me.courtDateField
            End Get
            Set
                Me.courtDateField = value
            End Set
        End Property
        
        Public Property CourtRoom() As String
            Get
                Return Me.courtRoomField
            End Get
            Set
                Me.courtRoomField = value
            End Set
        End Property
        
        Public Property DepositReqired() As Integer
            Get
                Return Me.depositReqiredField
            End Get
            Set
                Me.depositReqiredField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property offenseDate() As System.Nullable(Of Date)
            Get
                Return Me.offenseDateField
            End Get
            Set
                Me.offenseDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BailAmount() As System.Nullable(Of Decimal)
            Get
                Return Me.bailAmountField
            End Get
            Set
                Me.bailAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property bondamount() As System.Nullable(Of Decimal)
            Get
                Return Me.bondamountField
            End Get
            Set
                Me.bondamountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bondfee() As System.Nullable(Of Decimal)
            Get
                Return Me.bondfeeField
            End Get
            Set
                Me.bondfeeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last element of the record on output, following declaration order.
        ''' </summary>
        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set
                Me.commentField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The same bond layout again, paired with AvailableBondsByArmbandCompletedEventArgs. The event
    ''' class writes Armband where this class writes ArmBand, so name searches must allow for both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://WeltarexCounty.org/")>  _
    Public Class CommBondByArmBandResult
        
        Private inmateIDField As String
        
        Private agencyNameField As String
        
        Private casenoField As String
        
        Private warrantNumberField As String
        
        Private citationNumberField As String
        
        Private arrestField As String
        
        Private causeNumberField As String
        
        Private courtDateField As System.Nullable(Of Date)
        
        Private courtRoomField As String
        
        Private depositReqiredField As Integer
        
        Private offenseDateField As System.Nullable(Of Date)
        
        Private bailAmountField As System.Nullable(Of Decimal)
        
        Private bondamountField As System.Nullable(Of Decimal)
        
        Private bondfeeField As System.Nullable(Of Decimal)
        
        Private commentField As String
        
        Public Property inmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        Public Property AgencyName() As String
            Get
                Return Me.agencyNameField
            End Get
            Set
                Me.agencyNameField = value
            End Set
        End Property
        
        Public Property Caseno() As String
            Get
                Return Me.casenoField
            End Get
            Set
                Me.casenoField = value
            End Set
        End Property
        
        Public Property WarrantNumber() As String
            Get
                Return Me.warrantNumberField
            End Get
            Set
                Me.warrantNumberField = value
            End Set
        End Property
        
        Public Property citationNumber() As String
            Get
                Return Me.citationNumberField
            End Get
            Set
                Me.citationNumberField = value
            End Set
        End Property
        
        Public Property arrest() As String
            Get
                Return Me.arrestField
            End Get
            Set
                Me.arrestField = value
            End Set
        End Property
        
        Public Property CauseNumber() As String
            Get
                Return Me.causeNumberField
            End Get
            Set
                Me.causeNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CourtDate() As System.Nullable(Of Date)
            Get
                Return Me.courtDateField
            End Get
            Set
                Me.courtDateField = value
            End Set
        End Property
        
        Public Property CourtRoom() As String
            Get
                Return Me.courtRoomField
            End Get
            Set
                Me.courtRoomField = value
            End Set
        End Property
        
        Public Property DepositReqired() As Integer
            Get
                Return Me.depositReqiredField
            End Get
            Set
                Me.depositReqiredField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property offenseDate() As System.Nullable(Of Date)
            Get
                Return Me.offenseDateField
            End Get
            Set
                Me.offenseDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BailAmount() As System.Nullable(Of Decimal)
            Get
                Return Me.bailAmountField
            End Get
            Set
                Me.bailAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property bondamount() As System.Nullable(Of Decimal)
            Get
                Return Me.bondamountField
            End Get
            Set
                Me.bondamountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bondfee() As System.Nullable(Of Decimal)
            Get
                Return Me.bondfeeField
            End Get
            Set
                Me.bondfeeField = value
            End Set
        End Property
        
        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set
                Me.commentField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one asynchronous call to its completion handler. The
    ''' AsyncCompletedEventArgs base holds the error, the cancelled flag and the caller's state
    ''' object, and this subclass adds the raw results array and a typed view of it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AvailableBondsFullCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The call's raw return values as an Object array. Slot 0 is read as the method's return
        ''' value, and the array reference is stored as passed, not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create instances. exception, cancelled and
        ''' userState go straight to the base class, which exposes them as Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each read repeats the check and the cast; no typed value is cached.
        ''' </summary>
        Public ReadOnly Property Result() As CommBondFullResult()
            Get
                ' Throws before touching any result. If Error is set it throws a
                ' TargetInvocationException wrapping that error, and if Cancelled is true it
                ' throws InvalidOperationException. Handlers should therefore test Error and
                ' Cancelled first or catch here.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to the exact array type. A Nothing slot yields Nothing, an empty
                ' results array throws IndexOutOfRangeException, and an object of another type
                ' throws InvalidCastException.
                Return CType(Me.results(0),CommBondFullResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same completion pattern, with Result typed as an array of CommBondByArmBandResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AvailableBondsByArmbandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor stores the error, cancelled flag and user state; this class keeps
        ''' only the results reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CommBondByArmBandResult()
            Get
                ' Reading Result after a failed or cancelled call throws here, never returning a
                ' partial array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CommBondByArmBandResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion wrapper whose Result is an array of CommBondByArrestResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AvailableBondsByArrestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CommBondByArrestResult()
            Get
                Me.RaiseExceptionIfNecessary
                ' A service response with no records can come back as Nothing or as an empty
                ' array, depending on what the call machinery put in slot 0; callers should handle
                ' both.
                Return CType(Me.results(0),CommBondByArrestResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion wrapper whose Result is an array of CommBondByBondNoResult, the layout that
    ''' includes disptype and type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HeldBondsByBondNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CommBondByBondNoResult()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast does not inspect individual elements, so any Nothing entries inside the
                ' array pass through to the caller.
                Return CType(Me.results(0),CommBondByBondNoResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion wrapper whose Result is an array of CommOutBondAllResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HeldBondsALLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CommOutBondAllResult()
            Get
                ' Check first, then cast: the same order as every sibling class, so Error and
                ' Cancelled always win over the data.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CommOutBondAllResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion wrapper whose Result is an array of CommIncellFullResult person records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DetaineeFullCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CommIncellFullResult()
            Get
                ' Throws the wrapped error or the cancellation exception before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CommIncellFullResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion wrapper whose Result is an array of CommIncellByArmBandResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DetaineeByArmBandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CommIncellByArmBandResult()
            Get
                Me.RaiseExceptionIfNecessary
                ' Typed cast of slot 0; a mismatched object throws InvalidCastException rather
                ' than returning a partial result.
                Return CType(Me.results(0),CommIncellByArmBandResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion wrapper whose Result is an array of CommIncellByDinResult. It follows the same
    ''' check-then-cast order as the other wrappers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DetaineeByDinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CommIncellByDinResult()
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 only; any further slots in the results array are ignored by this
                ' property.
                Return CType(Me.results(0),CommIncellByDinResult())
            End Get
        End Property
    End Class
    
End Namespace
