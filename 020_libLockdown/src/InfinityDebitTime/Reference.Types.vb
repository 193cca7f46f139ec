' Holds the three message types, each a public property over a private field with no checks, so a
' value set is exactly what XmlSerializer writes and a value read is exactly what it got.
' Authentication and ResidentInfo travel as request parts, and DebitAccount comes back from every
' client call. The XmlType namespace on each class has to match the service's, or elements are not
' bound and properties stay at their defaults. Partial lets members be added in another file.
Option Strict Off
Option Explicit On

' Data types of the Infinity debit-time web reference (Processor) that its client methods send and
' return, in the form the proxy generator gives them, with the members the program uses.

Namespace InfinityDebitTime
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Authentication
        
        ''' <summary>
        ''' Filled from UserOptions by InfinityDebit.Auth on every call.
        ''' </summary>
        Private usernameField As String
        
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
    Partial Public Class ResidentInfo
        
        ''' <summary>
        ''' Carries FinancialEntity.PhoneInterfaceResidentID, as set by InfinityDebit.Info.
        ''' </summary>
        Private residentIdField As String
        
        Public Property ResidentId() As String
            Get
                Return Me.residentIdField
            End Get
            Set
                Me.residentIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DebitAccount
        
        ''' <summary>
        ''' Cents as an Integer, so 1250 means 12.50. DebitInquiry returns it only when ErrorMessage
        ''' is empty, and -1 otherwise.
        ''' </summary>
        Private currentBalanceInCentsField As Integer
        
        Public Property CurrentBalanceInCents() As Integer
            Get
                Return Me.currentBalanceInCentsField
            End Get
            Set
                Me.currentBalanceInCentsField = value
            End Set
        End Property
        
        Private isActiveField As Boolean
        
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer, so callers narrow their Long transaction IDs with CInt before sending.
        ''' </summary>
        Private transactionIdField As Integer
        
        Public Property TransactionId() As Integer
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Callers take Nothing or empty as success. In InfinityDebit.ToResponse, a message
        ''' containing "duplicate" in any case sets DuplicateTrans.
        ''' </summary>
        Private errorMessageField As String
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
    End Class
End Namespace
