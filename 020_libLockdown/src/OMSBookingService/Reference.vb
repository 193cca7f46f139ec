' Defines the XML message shapes exchanged with a booking web service: request objects that
' callers fill in and pass to XmlSerializer, and response objects that the serializer fills from
' the service's reply. Each class is a plain property bag, and every property reads and writes its
' private backing field with no checks, so whatever a caller sets, including Nothing or empty
' strings, is what goes into the XML. Every request class except AddUpdateBookingRequest carries a
' SecurityToken, and AddUpdateBookingRequest2 adds that token by inheriting from it. Most requests
' then name inmates through InmateID arrays or give a date and a location string. On the reply
' side, loadInmatePicturesResponseReturn nests one RequestInformation for the whole call and
' BookingResults for each booking. The XML attributes, not the property code, decide element
' names, namespaces and nesting, so editing them changes the message format the service sees.
Option Strict On
Option Explicit On


Namespace OMSBookingService
    
    ''' <summary>
    ''' Maps the inmate-picture request. The XmlType namespace puts the type itself in the service
    ''' namespace, while the Unqualified form on each member writes its child elements with no
    ''' namespace; both have to match the service schema for the elements to bind. Serializable
    ''' permits runtime serialization of instances, and DebuggerStepThrough makes the debugger step
    ''' over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class LoadInmatePicturesRequest
        
        ''' <summary>
        ''' Credential string sent as-is; nothing here sets or checks it, and if it is left Nothing
        ''' the SecurityToken element is left out of the XML entirely.
        ''' </summary>
        Private securityTokenField As String
        
        Private inmateIdentifierField() As InmateID
        
        ''' <summary>
        ''' Free text sent unchanged; no list of allowed values is enforced in this class.
        ''' </summary>
        Private poseField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set
                Me.securityTokenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray with XmlArrayItem nests the list: one InmateIdentifier wrapper element holding
        ''' one InmateIDList element per entry, so two IDs serialize as a wrapper with two
        ''' InmateIDList children. A Nothing array leaves the wrapper out, and an empty array writes
        ''' an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("InmateIDList", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property InmateIdentifier() As InmateID()
            Get
                Return Me.inmateIdentifierField
            End Get
            Set
                Me.inmateIdentifierField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Pose() As String
            Get
                Return Me.poseField
            End Get
            Set
                Me.poseField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One identifier for an inmate: a value paired with the kind of identifier it is. It is the
    ''' item type shared by the picture, lookup and add/update booking requests.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class InmateID
        
        Private inmateIDValueField As String
        
        ''' <summary>
        ''' An enum field starts at the enum's zero value, and as a value type it is always written,
        ''' so an InmateIDType that was never set still goes into the XML as that zero value.
        ''' </summary>
        Private inmateIDTypeField As inmateIdentifierTypeEnum
        
        ''' <summary>
        ''' IsNullable true makes a Nothing value serialize as an empty element marked xsi:nil
        ''' instead of being dropped, so each InmateID always writes both of its elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property InmateIDValue() As String
            Get
                Return Me.inmateIDValueField
            End Get
            Set
                Me.inmateIDValueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InmateIDType() As inmateIdentifierTypeEnum
            Get
                Return Me.inmateIDTypeField
            End Get
            Set
                Me.inmateIDTypeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Requests images after a date for a location. XmlType gives no type name, so the class name,
    ''' with its lowercase first letter, is used as the XML type name and must not be renamed
    ''' casually.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class getImagesRequest
        
        Private securityTokenField As String
        
        ''' <summary>
        ''' Date is a value type, so an AfterDate that was never set holds Date.MinValue and is
        ''' still serialized; the service then receives that minimum date as the cutoff.
        ''' </summary>
        Private afterDateField As Date
        
        ''' <summary>
        ''' Sent unchanged; the element name is the property name, Jlocat, with exactly this casing.
        ''' </summary>
        Private jlocatField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set
                Me.securityTokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AfterDate() As Date
            Get
                Return Me.afterDateField
            End Get
            Set
                Me.afterDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Jlocat() As String
            Get
                Return Me.jlocatField
            End Get
            Set
                Me.jlocatField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same members as getImagesRequest plus a column-search choice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class GetBookingsAfterDateRequest
        
        Private securityTokenField As String
        
        Private afterDateField As Date
        
        Private jlocatField As String
        
        ''' <summary>
        ''' Holds the column-search choice; unset, it stays at the enum's zero value and is sent as
        ''' that value.
        ''' </summary>
        Private bookingsAfterDateColumnSearchEnumField As bookingsAfterDateColumnSearchEnum
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set
                Me.securityTokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AfterDate() As Date
            Get
                Return Me.afterDateField
            End Get
            Set
                Me.afterDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Jlocat() As String
            Get
                Return Me.jlocatField
            End Get
            Set
                Me.jlocatField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property shares its name with its enum type apart from the case of the first letter.
        ''' The XML element takes the property's name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BookingsAfterDateColumnSearchEnum() As bookingsAfterDateColumnSearchEnum
            Get
                Return Me.bookingsAfterDateColumnSearchEnumField
            End Get
            Set
                Me.bookingsAfterDateColumnSearchEnumField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Requests the active booking records for a location string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class GetActiveBookingRecordsRequest
        
        Private securityTokenField As String
        
        Private jlocatField As String
        
        ''' <summary>
        ''' Boolean is always serialized; leaving it unset sends false.
        ''' </summary>
        Private isSimpleField As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set
                Me.securityTokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Jlocat() As String
            Get
                Return Me.jlocatField
            End Get
            Set
                Me.jlocatField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IsSimple() As Boolean
            Get
                Return Me.isSimpleField
            End Get
            Set
                Me.isSimpleField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the inmate as one string rather than as structured members, so any XML placed in
    ''' InmateData is escaped as text when serialized, not nested as elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class AddInmateRequest
        
        Private securityTokenField As String
        
        Private inmateDataField As String
        
        Private jLocatField As String
        
        ''' <summary>
        ''' Also a plain string, escaped as text on the way out; nothing in this class loads or
        ''' applies it.
        ''' </summary>
        Private interfaceXSLTField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set
                Me.securityTokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InmateData() As String
            Get
                Return Me.inmateDataField
            End Get
            Set
                Me.inmateDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Note the capital L: this class writes a JLocat element, while the read requests write
        ''' Jlocat, and XML names are case-sensitive.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property JLocat() As String
            Get
                Return Me.jLocatField
            End Get
            Set
                Me.jLocatField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InterfaceXSLT() As String
            Get
                Return Me.interfaceXSLTField
            End Get
            Set
                Me.interfaceXSLTField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Looks up inmates by one or more InmateID entries, with a flag to limit what is returned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class LookUpInmateByInmateIdentifierRequest
        
        Private securityTokenField As String
        
        Private inmateIdentifierField() As InmateID
        
        ''' <summary>
        ''' Always serialized; false unless set.
        ''' </summary>
        Private returnLatestOnlyField As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set
                Me.securityTokenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper layout as LoadInmatePicturesRequest: an InmateIdentifier element holding
        ''' one InmateIDList element per entry, with a Nothing array leaving the wrapper out.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("InmateIDList", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property InmateIdentifier() As InmateID()
            Get
                Return Me.inmateIdentifierField
            End Get
            Set
                Me.inmateIdentifierField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ReturnLatestOnly() As Boolean
            Get
                Return Me.returnLatestOnlyField
            End Get
            Set
                Me.returnLatestOnlyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Requests releases after a date for a location, with a column-search choice; its layout
    ''' mirrors GetBookingsAfterDateRequest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class GetReleasesRequest
        
        Private securityTokenField As String
        
        Private afterDateField As Date
        
        Private jlocatField As String
        
        ''' <summary>
        ''' Enum value type, so it is sent as the enum's zero value when unset.
        ''' </summary>
        Private releasesColumnSearchEnumField As releasesColumnSearchEnum
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set
                Me.securityTokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AfterDate() As Date
            Get
                Return Me.afterDateField
            End Get
            Set
                Me.afterDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Jlocat() As String
            Get
                Return Me.jlocatField
            End Get
            Set
                Me.jlocatField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with AfterDate, the value is always written because it is a value type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ReleasesColumnSearchEnum() As releasesColumnSearchEnum
            Get
                Return Me.releasesColumnSearchEnumField
            End Get
            Set
                Me.releasesColumnSearchEnumField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlInclude registers AddUpdateBookingRequest2 with the serializer, so an instance of the
    ''' subclass can stand where this base type is declared and is written with an xsi:type marker
    ''' naming the subclass. Without it, serializing the subclass through a base-typed member fails
    ''' because the type was not expected. This base class has no SecurityToken of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AddUpdateBookingRequest2))>  _
    Public Class AddUpdateBookingRequest
        
        Private inmateIdentifierField() As InmateID
        
        Private inmateDataField As String
        
        Private jLocatField As String
        
        ''' <summary>
        ''' Unlike the other requests, XmlElement on an array gives no wrapper: each entry becomes
        ''' its own InmateIdentifier element directly inside the request, so two IDs produce two
        ''' sibling InmateIdentifier elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("InmateIdentifier", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InmateIdentifier() As InmateID()
            Get
                Return Me.inmateIdentifierField
            End Get
            Set
                Me.inmateIdentifierField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property InmateData() As String
            Get
                Return Me.inmateDataField
            End Get
            Set
                Me.inmateDataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property JLocat() As String
            Get
                Return Me.jLocatField
            End Get
            Set
                Me.jLocatField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds the SecurityToken to the base booking request. Because it inherits the base members,
    ''' serializing an instance writes the base elements first and then SecurityToken.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class AddUpdateBookingRequest2
        Inherits AddUpdateBookingRequest
        
        Private securityTokenField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SecurityToken() As String
            Get
                Return Me.securityTokenField
            End Get
            Set
                Me.securityTokenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply shape that the serializer fills in: one RequestInformation for the call and a list of
    ''' BookingResults. AnonymousType marks it as an inline schema type rather than a named one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class loadInmatePicturesResponseReturn
        
        Private requestInformationField As RequestInformation
        
        Private bookingResultsField() As BookingResults
        
        ''' <summary>
        ''' The RequestInformation element binds only when it arrives in this namespace; an element
        ''' with the same name in any other namespace is treated as unknown, and the property stays
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No wrapper here: each repeated BookingResults element in the reply becomes one array
        ''' entry, in document order, matched by this element name and namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dsicdiiti.com/oms/BookingResuts")>  _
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
    ''' Call-level status from the reply: an error code and its text, both kept as strings with no
    ''' parsing or mapping in this class.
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
        ''' No XmlElement attribute, so the element name is ErrorCode and it is matched in this
        ''' class's own namespace rather than unqualified.
        ''' </summary>
        Public Property ErrorCode() As String
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property
        
        Public Property ErrorText() As String
            Get
                Return Me.errorTextField
            End Get
            Set
                Me.errorTextField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome for a single booking: its own error code and text next to the Booking it concerns,
    ''' so results are reported one booking at a time rather than only for the call as a whole.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.dsicdiiti.com/oms/BookingResuts")>  _
    Public Class BookingResults
        
        Private bookingErrorCodeField As String
        
        Private bookingErrorTextField As String
        
        Private bookingField As Booking
        
        ''' <summary>
        ''' Like ErrorCode, it takes its name from the property and its namespace from this class.
        ''' </summary>
        Public Property BookingErrorCode() As String
            Get
                Return Me.bookingErrorCodeField
            End Get
            Set
                Me.bookingErrorCodeField = value
            End Set
        End Property
        
        Public Property BookingErrorText() As String
            Get
                Return Me.bookingErrorTextField
            End Get
            Set
                Me.bookingErrorTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Booking element sits in a namespace separate from this class's; its contents are
        ''' mapped onto the Booking type, and a Booking element in any other namespace leaves this
        ''' property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dsicdiiti.com/oms/Booking")>  _
        Public Property Booking() As Booking
            Get
                Return Me.bookingField
            End Get
            Set
                Me.bookingField = value
            End Set
        End Property
    End Class
    
End Namespace
