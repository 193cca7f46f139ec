' Records that the lobby-kiosk client exchanges in SOAP encoded form: Resident pairs a resident
' key with a booking number, and Transfer describes one money transfer with its id, resident,
' amount, source, status, time and reference. Transfer is both the reply of the pending-transfer
' query and the argument of the confirmation call, so the same shape goes out and comes back. The
' classes hold no logic, only properties over backing fields that the serializer fills.
Option Strict Off
Option Explicit On

' Data types of the lobby-kiosk web reference (ResidentWs, SOAP encoded) that its client methods
' send and return, in the form the proxy generator gives them, with the members the program uses.

Namespace TelmateLobbyKioskService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ActionWebService")>  _
    Partial Public Class Resident
        
        Private resident_keyField As String
        
        Public Property resident_key() As String
            Get
                Return Me.resident_keyField
            End Get
            Set
                Me.resident_keyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' booking_number is a string separate from resident_key. The two are not linked or checked
        ''' against each other here.
        ''' </summary>
        Private booking_numberField As String
        
        Public Property booking_number() As String
            Get
                Return Me.booking_numberField
            End Get
            Set
                Me.booking_numberField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ActionWebService")>  _
    Partial Public Class Transfer
        
        Private telmate_transfer_idField As String
        
        Public Property telmate_transfer_id() As String
            Get
                Return Me.telmate_transfer_idField
            End Get
            Set
                Me.telmate_transfer_idField = value
            End Set
        End Property
        
        Private resident_keyField As String
        
        Public Property resident_key() As String
            Get
                Return Me.resident_keyField
            End Get
            Set
                Me.resident_keyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Double holds the amount in binary floating point, so a value such as 0.1 is not exact
        ''' and sums of amounts can drift by tiny fractions. Round before comparing against a fixed
        ''' decimal figure.
        ''' </summary>
        Private amountField As Double
        
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        Private sourceField As String
        
        Public Property source() As String
            Get
                Return Me.sourceField
            End Get
            Set
                Me.sourceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stores the status as free text from the service, with no checks against allowed values.
        ''' </summary>
        Private statusField As String
        
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date is a value type, so a reply without transfer_time leaves Date.MinValue here rather
        ''' than Nothing. Callers must test for that value before treating it as a real time.
        ''' </summary>
        Private transfer_timeField As Date
        
        Public Property transfer_time() As Date
            Get
                Return Me.transfer_timeField
            End Get
            Set
                Me.transfer_timeField = value
            End Set
        End Property
        
        Private reference_idField As String
        
        Public Property reference_id() As String
            Get
                Return Me.reference_idField
            End Get
            Set
                Me.reference_idField = value
            End Set
        End Property
    End Class
End Namespace
