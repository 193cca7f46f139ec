' Defines the objects the Reliance service proxy serializes into requests and reads back from
' replies: a credential set and an inmate record going out, and several reply types coming back.
' Each class is a plain set of public read/write properties over private fields, and those
' properties are what the XML serializer reads and writes, so any logic added to a getter or
' setter changes what is sent or received. Several reply classes have the same members yet stay
' separate types, because each completion argument casts to one exact type, and merging or
' renaming them would break those casts and the XML type mapping.
Option Strict Off
Option Explicit On

' Data types of the RelianceDebitTimeProxy web reference that its client methods send and
' return, in the form the proxy generator gives them, with the members the program uses.

Namespace RelianceDebitTimeService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' AnswerComponents pairs a string with an integer code; nothing in this class reads or
        ''' checks either value.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' The serializer takes element names from property names, not field names, so renaming
        ''' EncryptedAnswer changes the XML it writes and reads.
        ''' </summary>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmailCode is an Integer, so it is always written, as 0 when never set, and a non-numeric
        ''' value in a reply makes deserialization fail.
        ''' </summary>
        Private emailCodeField As Integer
        
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsRelianceCredentials
        
        ''' <summary>
        ''' Connection settings sent with calls as one serialized object; every member is a String
        ''' with no checks, and a member left as Nothing is omitted from the XML.
        ''' </summary>
        Private webServiceEndpointField As String
        
        Public Property WebServiceEndpoint() As String
            Get
                Return Me.webServiceEndpointField
            End Get
            Set
                Me.webServiceEndpointField = value
            End Set
        End Property
        
        Private siteCodeField As String
        
        Public Property SiteCode() As String
            Get
                Return Me.siteCodeField
            End Get
            Set
                Me.siteCodeField = value
            End Set
        End Property
        
        Private vendorIDField As String
        
        Public Property VendorID() As String
            Get
                Return Me.vendorIDField
            End Get
            Set
                Me.vendorIDField = value
            End Set
        End Property
        
        Private userNameField As String
        
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property
        
        Private passwordField As String
        
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        ''' <summary>
        ''' CertificateName is only stored and serialized here; nothing in this class loads a
        ''' certificate from it.
        ''' </summary>
        Private certificateNameField As String
        
        Public Property CertificateName() As String
            Get
                Return Me.certificateNameField
            End Get
            Set
                Me.certificateNameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsRelianceInmate
        
        ''' <summary>
        ''' Inmate record sent to the service; ResidentID is a String, so leading zeros and
        ''' non-numeric IDs pass through unchanged.
        ''' </summary>
        Private residentIDField As String
        
        Public Property ResidentID() As String
            Get
                Return Me.residentIDField
            End Get
            Set
                Me.residentIDField = value
            End Set
        End Property
        
        Private firstNameField As String
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Private middleNameField As String
        
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        Private lastNameField As String
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Private passcodeField As String
        
        Public Property Passcode() As String
            Get
                Return Me.passcodeField
            End Get
            Set
                Me.passcodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Status of the sync reply. Success is the first member and so has the value 0, which is also
    ''' what an unset ResultCode field holds; a reply whose XML leaves out the code therefore reads
    ''' as Success.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum ResultCodes
        
        Success
        
        Failure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsRelianceSyncInmateResult
        
        ''' <summary>
        ''' Filled from the reply's ResultCode element, which the serializer matches by member name,
        ''' so renaming Success or Failure stops replies from being read.
        ''' </summary>
        Private resultCodeField As ResultCodes
        
        Public Property ResultCode() As ResultCodes
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
        
        Private messageField As String
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ReleasedInmates stays Nothing, not an empty array, when the reply has no such element,
        ''' so a loop over it needs a Nothing check; the getter returns the array itself, so
        ''' changing an element changes the stored result.
        ''' </summary>
        Private releasedInmatesField As String()
        
        Public Property ReleasedInmates() As String()
            Get
                Return Me.releasedInmatesField
            End Get
            Set
                Me.releasedInmatesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class inmateOperationResult
        
        ''' <summary>
        ''' Reply type of the credit, debit, delete and update calls; resultOk starts as False, so a
        ''' reply with no resultOk element reads as not OK.
        ''' </summary>
        Private resultOkField As Boolean
        
        ''' <summary>
        ''' The lower-case property names are the element names matched in the reply, so their case
        ''' has to stay exactly as it is.
        ''' </summary>
        Public Property resultOk() As Boolean
            Get
                Return Me.resultOkField
            End Get
            Set
                Me.resultOkField = value
            End Set
        End Property
        
        Private resultMessageField As String
        
        Public Property resultMessage() As String
            Get
                Return Me.resultMessageField
            End Get
            Set
                Me.resultMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' currentAmount arrives as text, not a number; a caller has to parse it and allow for
        ''' Nothing when the element is absent.
        ''' </summary>
        Private currentAmountField As String
        
        Public Property currentAmount() As String
            Get
                Return Me.currentAmountField
            End Get
            Set
                Me.currentAmountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class addInmateResult
        
        ''' <summary>
        ''' addInmateResult has the same three members as inmateOperationResult but is a separate
        ''' type, so code written against one does not accept the other without copying the fields
        ''' across.
        ''' </summary>
        Private resultOkField As Boolean
        
        Public Property resultOk() As Boolean
            Get
                Return Me.resultOkField
            End Get
            Set
                Me.resultOkField = value
            End Set
        End Property
        
        Private resultMessageField As String
        
        Public Property resultMessage() As String
            Get
                Return Me.resultMessageField
            End Get
            Set
                Me.resultMessageField = value
            End Set
        End Property
        
        Private currentAmountField As String
        
        Public Property currentAmount() As String
            Get
                Return Me.currentAmountField
            End Get
            Set
                Me.currentAmountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class readInmateResult
        
        ''' <summary>
        ''' readInmateResult matches the other reply types member for member and is kept apart
        ''' because ReadInmate's completion arguments cast slot 0 to exactly this type.
        ''' </summary>
        Private resultOkField As Boolean
        
        Public Property resultOk() As Boolean
            Get
                Return Me.resultOkField
            End Get
            Set
                Me.resultOkField = value
            End Set
        End Property
        
        Private resultMessageField As String
        
        Public Property resultMessage() As String
            Get
                Return Me.resultMessageField
            End Get
            Set
                Me.resultMessageField = value
            End Set
        End Property
        
        Private currentAmountField As String
        
        Public Property currentAmount() As String
            Get
                Return Me.currentAmountField
            End Get
            Set
                Me.currentAmountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class activityListResult
        
        ''' <summary>
        ''' activityListResult declares just resultOk and resultMessage and no amount member.
        ''' </summary>
        Private resultOkField As Boolean
        
        Public Property resultOk() As Boolean
            Get
                Return Me.resultOkField
            End Get
            Set
                Me.resultOkField = value
            End Set
        End Property
        
        Private resultMessageField As String
        
        Public Property resultMessage() As String
            Get
                Return Me.resultMessageField
            End Get
            Set
                Me.resultMessageField = value
            End Set
        End Property
    End Class
End Namespace
