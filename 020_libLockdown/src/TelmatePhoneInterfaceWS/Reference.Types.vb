' Records for the phone-time client in literal document form. AuthObject carries the login sent
' with every call. EntityObject describes one resident account with name, PIN, active flag and
' four location fields. ResponseObject reports a call's outcome with a success flag, error text, a
' duplicate flag, a balance and a refund amount. Unlike the commissary and kiosk types, these use
' XmlType, so they follow the plain XML schema rather than SOAP encoding. The classes hold no
' logic, and the serializer builds them through their setters.
Option Strict Off
Option Explicit On

' Data types of the phone-time web reference (RalsaviaPhoneWsService) that its client methods
' send and return, in the form the proxy generator gives them, with the members the program uses.

Namespace TelmatePhoneInterfaceWS
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AuthObject
        
        ''' <summary>
        ''' Username and Password travel as ordinary elements inside the SOAP body of every request.
        ''' They are separate from any HTTP credentials set on the client object.
        ''' </summary>
        Private usernameField As String
        
        ''' <summary>
        ''' Property names set the element names in the service's namespace, case included. Renaming
        ''' Username or any other property therefore changes the request.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class EntityObject
        
        ''' <summary>
        ''' ResidentID is held as a string, the same type as the resident argument of the debit
        ''' calls.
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
        
        ''' <summary>
        ''' String members left as Nothing are omitted from the request. An absent middle name or
        ''' suffix therefore sends no element at all rather than an empty one.
        ''' </summary>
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
        ''' PhonePIN is a string, so a PIN with leading zeros keeps them. Nothing here checks its
        ''' length or digits.
        ''' </summary>
        Private phonePINField As String
        
        Public Property PhonePIN() As String
            Get
                Return Me.phonePINField
            End Get
            Set
                Me.phonePINField = value
            End Set
        End Property
        
        Private isActiveField As Boolean
        
        ''' <summary>
        ''' A Boolean is always written, so an EntityObject whose IsActive was never set goes out as
        ''' false, not as missing.
        ''' </summary>
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The four location fields are independent strings. No order or hierarchy between them is
        ''' enforced here.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ResponseObject
        
        Private successField As Boolean
        
        ''' <summary>
        ''' When a reply omits Success, it reads as False, the Boolean default. A missing flag
        ''' therefore looks like a failure to the caller.
        ''' </summary>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        Private errorMessageField As String
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        Private isDuplicateTransactionField As Boolean
        
        ''' <summary>
        ''' This flag is separate from Success, and this class ties neither to the other, so a
        ''' caller has to read both.
        ''' </summary>
        Public Property IsDuplicateTransaction() As Boolean
            Get
                Return Me.isDuplicateTransactionField
            End Get
            Set
                Me.isDuplicateTransactionField = value
            End Set
        End Property
        
        Private currentBalanceField As Integer
        
        ''' <summary>
        ''' CurrentBalance and RefundAmount are whole Integers with 0 as their default. A reply that
        ''' omits either one reads the same as a real zero.
        ''' </summary>
        Public Property CurrentBalance() As Integer
            Get
                Return Me.currentBalanceField
            End Get
            Set
                Me.currentBalanceField = value
            End Set
        End Property
        
        Private refundAmountField As Integer
        
        Public Property RefundAmount() As Integer
            Get
                Return Me.refundAmountField
            End Get
            Set
                Me.refundAmountField = value
            End Set
        End Property
    End Class
End Namespace
