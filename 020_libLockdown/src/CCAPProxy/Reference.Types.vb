' Defines the objects exchanged with the CCAPProxy client. WSCCAPPProxyCredentials is filled by
' the caller and sent with the calls that take credentials, and ResidentResult is the type of each
' element in the arrays the synchronize calls return. Each value lives in a private field behind a
' public property, and the XmlSerializer reads and writes those public properties, so renaming a
' property changes the XML element it maps to. Every class carries the same XML namespace through
' XmlType, and that namespace has to match the service's schema for the values to bind. The last
' three classes declare no members in this file.
Option Strict Off
Option Explicit On

' Data types of the CCAPProxy web reference (the court-system relay) that its client methods send
' and return, in the form the proxy generator gives them, with the members the program uses.

Namespace CCAPProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WSCCAPPProxyCredentials
        
        ''' <summary>
        ''' Backing field for EndPoint. Every field in this file starts at its type's default
        ''' (Nothing for the strings) until a setter or the XmlSerializer fills it.
        ''' </summary>
        Private endPointField As String
        
        ''' <summary>
        ''' SynchronizeAccounts2 carries the endpoint inside this object, whereas
        ''' SynchronizeAccounts passes it as a separate string argument.
        ''' </summary>
        Public Property EndPoint() As String
            Get
                Return Me.endPointField
            End Get
            Set
                ' The setter stores the value as given, with no trimming or checks. A Nothing
                ' string is left out of the serialized request rather than sent as an empty
                ' element.
                Me.endPointField = value
            End Set
        End Property
        
        Private usernameField As String
        
        ''' <summary>
        ''' Goes to the service inside the credentials object on AccountChanges, ClearModifiedFlag,
        ''' DetaineeByPermanentID and SynchronizeAccounts2, the four calls that take this class.
        ''' </summary>
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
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
        
        Private domainField As String
        
        ''' <summary>
        ''' Travels with Username and Password. The class enforces no rule linking the three, so any
        ''' combination, including all Nothing, can be sent.
        ''' </summary>
        Public Property Domain() As String
            Get
                Return Me.domainField
            End Get
            Set
                Me.domainField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ResidentResult
        
        ''' <summary>
        ''' One element of the array that SynchronizeAccounts and SynchronizeAccounts2 return. Its
        ''' string fields stay Nothing when the reply has no matching element for them.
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
        
        Private suffixField As String
        
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date is a value type, so a reply without a book-in date leaves this at the default Date,
        ''' 1/1/0001, rather than Nothing.
        ''' </summary>
        Private bookInDateField As Date
        
        Public Property BookInDate() As Date
            Get
                Return Me.bookInDateField
            End Get
            Set
                Me.bookInDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as text, so an ID such as 00123 keeps its leading zeros and is never parsed as a
        ''' number here.
        ''' </summary>
        Private bookingIDField As String
        
        Public Property BookingID() As String
            Get
                Return Me.bookingIDField
            End Get
            Set
                Me.bookingIDField = value
            End Set
        End Property
        
        Private genderField As String
        
        Public Property Gender() As String
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Location1 to Location6 are six independent strings. Nothing here requires the later ones
        ''' to be filled when the earlier ones are, or the reverse.
        ''' </summary>
        Private location1Field As String
        
        Public Property Location1() As String
            Get
                Return Me.location1Field
            End Get
            Set
                Me.location1Field = value
            End Set
        End Property
        
        Private location2Field As String
        
        Public Property Location2() As String
            Get
                Return Me.location2Field
            End Get
            Set
                Me.location2Field = value
            End Set
        End Property
        
        Private location3Field As String
        
        Public Property Location3() As String
            Get
                Return Me.location3Field
            End Get
            Set
                Me.location3Field = value
            End Set
        End Property
        
        Private location4Field As String
        
        Public Property Location4() As String
            Get
                Return Me.location4Field
            End Get
            Set
                Me.location4Field = value
            End Set
        End Property
        
        Private location5Field As String
        
        Public Property Location5() As String
            Get
                Return Me.location5Field
            End Get
            Set
                Me.location5Field = value
            End Set
        End Property
        
        Private location6Field As String
        
        Public Property Location6() As String
            Get
                Return Me.location6Field
            End Get
            Set
                Me.location6Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer, so an absent value reads as 0 and cannot be told apart from a sent 0. No
        ''' range is enforced on it.
        ''' </summary>
        Private privilegeField As Integer
        
        Public Property Privilege() As Integer
            Get
                Return Me.privilegeField
            End Get
            Set
                Me.privilegeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as the raw Integer the reply gives, with the same 0 default when the element is
        ''' absent.
        ''' </summary>
        Private raceField As Integer
        
        Public Property Race() As Integer
            Get
                Return Me.raceField
            End Get
            Set
                Me.raceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and returned exactly as the text the reply gives. This class applies no format to
        ''' it.
        ''' </summary>
        Private sSNField As String
        
        Public Property SSN() As String
            Get
                Return Me.sSNField
            End Get
            Set
                Me.sSNField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The address parts are separate strings, with no check that StreetAddress1, City, State
        ''' and Zip are filled together.
        ''' </summary>
        Private streetAddress1Field As String
        
        Public Property StreetAddress1() As String
            Get
                Return Me.streetAddress1Field
            End Get
            Set
                Me.streetAddress1Field = value
            End Set
        End Property
        
        Private streetAddress2Field As String
        
        Public Property StreetAddress2() As String
            Get
                Return Me.streetAddress2Field
            End Get
            Set
                Me.streetAddress2Field = value
            End Set
        End Property
        
        Private cityField As String
        
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Private stateField As String
        
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Private zipField As String
        
        Public Property Zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ResidentAccountResult
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AccountChangesRequest
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AccountChangesResponse
    End Class
End Namespace
