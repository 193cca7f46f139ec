' Describes the data returned by a SOAP service that lists person records with attached documents.
' A response object pairs an array of person records with a status object; each record can carry
' an array of document links, and each link wraps a document holding raw bytes, a file name, a
' modification date and several URLs. A completed-event args type carries that response out of an
' event-based async call, with a matching handler delegate. A separate small type pairs an
' encrypted answer string with an integer code. All types are plain mutable property holders with
' no validation, filled and written by XmlSerializer.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TelteDorProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ExtensionDataObject
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WSDoc
        
        ''' <summary>
        ''' ExtensionDataObject declares no members, so XmlSerializer fills nothing into it, and any
        ''' content the service sends inside this element is not kept on the object.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        
        ''' <summary>
        ''' Marked base64Binary, so the bytes travel as base64 text about a third larger than the
        ''' raw data: 3000 bytes become 4000 characters. With no IsNullable setting, Nothing omits
        ''' the element entirely.
        ''' </summary>
        Private dataField() As Byte
        
        ''' <summary>
        ''' A Date with no Specified flag is always written, and a missing element leaves
        ''' Date.MinValue, so callers cannot tell an absent date from a real one by this value.
        ''' </summary>
        Private dateModifiedField As Date
        
        ''' <summary>
        ''' XmlSerializer writes the enum member name; an incoming name the enum does not declare
        ''' makes deserialization throw, while a missing element leaves the enum's zero value.
        ''' </summary>
        Private docTypeField As EnumDocumentTypeId
        
        ''' <summary>
        ''' Unlike the upload types, the strings here have no IsNullable setting, so Nothing is
        ''' omitted from the XML rather than sent as nil.
        ''' </summary>
        Private fileNameField As String
        
        ''' <summary>
        ''' An Integer with no Specified flag, so a missing element reads as 0.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' The main URL and the three thumbnail URLs are independent strings; none is derived from
        ''' Data or from each other here.
        ''' </summary>
        Private uRLField As String
        
        Private uRL_ThumbnailLargeField As String
        
        Private uRL_ThumbnailMediumField As String
        
        Private uRL_ThumbnailSmallField As String
        
        '''<remarks/>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Data() As Byte()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DateModified() As Date
            Get
                Return Me.dateModifiedField
            End Get
            Set
                Me.dateModifiedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DocType() As EnumDocumentTypeId
            Get
                Return Me.docTypeField
            End Get
            Set
                Me.docTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property URL_ThumbnailLarge() As String
            Get
                Return Me.uRL_ThumbnailLargeField
            End Get
            Set
                Me.uRL_ThumbnailLargeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property URL_ThumbnailMedium() As String
            Get
                Return Me.uRL_ThumbnailMediumField
            End Get
            Set
                Me.uRL_ThumbnailMediumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property URL_ThumbnailSmall() As String
            Get
                Return Me.uRL_ThumbnailSmallField
            End Get
            Set
                Me.uRL_ThumbnailSmallField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WSInmateDoc
        
        Private extensionDataField As ExtensionDataObject
        
        ''' <summary>
        ''' The wrapped document; Nothing when the element is absent, so callers must check it
        ''' before reading Doc.Data or Doc.URL.
        ''' </summary>
        Private docField As WSDoc
        
        ''' <summary>
        ''' This link's own Id, separate from Doc.Id on the wrapped document.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' A second classification alongside Doc.DocType; the two use different enum types and
        ''' nothing here keeps them consistent.
        ''' </summary>
        Private inmateDocTypeField As EnumInmateDocTypeId
        
        ''' <summary>
        ''' Refers back to a WSInmate.InmateId; no check here ensures the link matches the record
        ''' whose Documents array contains it.
        ''' </summary>
        Private inmateIdField As Integer
        
        '''<remarks/>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Doc() As WSDoc
            Get
                Return Me.docField
            End Get
            Set
                Me.docField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InmateDocType() As EnumInmateDocTypeId
            Get
                Return Me.inmateDocTypeField
            End Get
            Set
                Me.inmateDocTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InmateId() As Integer
            Get
                Return Me.inmateIdField
            End Get
            Set
                Me.inmateIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WSInmate
        
        ''' <summary>
        ''' Like the other types, an empty ExtensionDataObject that keeps no incoming content.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        
        ''' <summary>
        ''' AccountId, AccountStatusId, BookingId, InmateId and SiteId are Integers with no
        ''' Specified flags, so a missing value and 0 read the same.
        ''' </summary>
        Private accountIdField As Integer
        
        Private accountStatusIdField As Integer
        
        Private address1Field As String
        
        Private alternateIdField As String
        
        ''' <summary>
        ''' Decimal keeps fractional amounts exact: 0.1 plus 0.2 stays 0.3 after a round trip, where
        ''' a Double would not.
        ''' </summary>
        Private balanceField As Decimal
        
        Private bookingIdField As Integer
        
        Private cityField As String
        
        Private countryField As String
        
        ''' <summary>
        ''' DOB and the three dates that follow have no Specified flags; a record lacking any of
        ''' them reports Date.MinValue for that field.
        ''' </summary>
        Private dOBField As Date
        
        Private dateAllowedVisitationField As Date
        
        Private dateArrivedField As Date
        
        Private dateReleasedField As Date
        
        ''' <summary>
        ''' Array of document links; with no IsNullable setting, Nothing is omitted when writing,
        ''' and a missing element leaves Nothing when reading, so check before looping.
        ''' </summary>
        Private documentsField() As WSInmateDoc
        
        ''' <summary>
        ''' ExternalId, AlternateId and SubjectId are three separate string identifiers; nothing
        ''' here links them to each other or to the integer ids.
        ''' </summary>
        Private externalIdField As String
        
        Private firstNameField As String
        
        Private genderField As String
        
        Private inmateIdField As Integer
        
        ''' <summary>
        ''' A Boolean with no Specified flag, so a missing element reads as False.
        ''' </summary>
        Private isActiveField As Boolean
        
        Private lastNameField As String
        
        ''' <summary>
        ''' A single location string, unlike the six numbered location slots of the upload record
        ''' type.
        ''' </summary>
        Private locationField As String
        
        Private middleNameField As String
        
        ''' <summary>
        ''' Free text; no set of allowed values is enforced here.
        ''' </summary>
        Private onLineStatusField As String
        
        ''' <summary>
        ''' PIN and PINSecret are held and serialized as ordinary string elements.
        ''' </summary>
        Private pINField As String
        
        Private pINSecretField As String
        
        Private phoneField As String
        
        Private raceField As String
        
        ''' <summary>
        ''' Stored as a string, so any formatting such as separators or leading zeros stays exactly
        ''' as received.
        ''' </summary>
        Private sSNField As String
        
        Private siteIdField As Integer
        
        Private stateField As String
        
        ''' <summary>
        ''' Status, OnLineStatus and Type are free strings; no allowed values are enforced here.
        ''' </summary>
        Private statusField As String
        
        Private subjectIdField As String
        
        Private typeField As String
        
        ''' <summary>
        ''' A string rather than a number, which keeps leading zeros and extended formats intact.
        ''' </summary>
        Private zipField As String
        
        '''<remarks/>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AccountId() As Integer
            Get
                Return Me.accountIdField
            End Get
            Set
                Me.accountIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AccountStatusId() As Integer
            Get
                Return Me.accountStatusIdField
            End Get
            Set
                Me.accountStatusIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AlternateId() As String
            Get
                Return Me.alternateIdField
            End Get
            Set
                Me.alternateIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Balance() As Decimal
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BookingId() As Integer
            Get
                Return Me.bookingIdField
            End Get
            Set
                Me.bookingIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DOB() As Date
            Get
                Return Me.dOBField
            End Get
            Set
                Me.dOBField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DateAllowedVisitation() As Date
            Get
                Return Me.dateAllowedVisitationField
            End Get
            Set
                Me.dateAllowedVisitationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DateArrived() As Date
            Get
                Return Me.dateArrivedField
            End Get
            Set
                Me.dateArrivedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DateReleased() As Date
            Get
                Return Me.dateReleasedField
            End Get
            Set
                Me.dateReleasedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Documents() As WSInmateDoc()
            Get
                Return Me.documentsField
            End Get
            Set
                Me.documentsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Gender() As String
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InmateId() As Integer
            Get
                Return Me.inmateIdField
            End Get
            Set
                Me.inmateIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OnLineStatus() As String
            Get
                Return Me.onLineStatusField
            End Get
            Set
                Me.onLineStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PIN() As String
            Get
                Return Me.pINField
            End Get
            Set
                Me.pINField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PINSecret() As String
            Get
                Return Me.pINSecretField
            End Get
            Set
                Me.pINSecretField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Race() As String
            Get
                Return Me.raceField
            End Get
            Set
                Me.raceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SSN() As String
            Get
                Return Me.sSNField
            End Get
            Set
                Me.sSNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SiteId() As Integer
            Get
                Return Me.siteIdField
            End Get
            Set
                Me.siteIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubjectId() As String
            Get
                Return Me.subjectIdField
            End Get
            Set
                Me.subjectIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class TelteDorGetInmatesResponse
        
        ''' <summary>
        ''' Nothing when the element is missing and an empty array when it is present but empty;
        ''' callers must handle both before iterating.
        ''' </summary>
        Private inmatesField() As WSInmate
        
        ''' <summary>
        ''' Status object paired with the records; it is read separately from Inmates, and nothing
        ''' here ties the two together.
        ''' </summary>
        Private responseField As WSResponse
        
        '''<remarks/>
        Public Property Inmates() As WSInmate()
            Get
                Return Me.inmatesField
            End Get
            Set
                Me.inmatesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Response() As WSResponse
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' Carried as an opaque string; nothing here decrypts or checks it.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' An Integer with no Specified flag, so a missing element reads as 0.
        ''' </summary>
        Private emailCodeField As Integer
        
        '''<remarks/>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmatesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results array handed over by the async invoke; only element 0 is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code inside this assembly constructs it; exception, cancelled and
        ''' userState go to the base class, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TelteDorGetInmatesResponse
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException if the call was
                ' cancelled, or a TargetInvocationException wrapping the error if it failed, so
                ' handlers should test Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' The operation has a single return value, so the response is always element 0 of
                ' results.
                Return CType(Me.results(0),TelteDorGetInmatesResponse)
            End Get
        End Property
    End Class
End Namespace
