' Defines the request and response shapes exchanged with the CBM interface service. Requests carry
' a resident ID, one transaction, a transaction array or a since-date, and the full-sync request
' carries no members at all. Responses carry an entity object, a transaction response, or arrays
' of either. Every type is a plain holder whose properties only read and write a private backing
' field, so validation, defaults and null handling rest with the callers. AccountInquiryResponse
' nests EntityObject and PostTransactionRequest nests Transaction, the batch and sync types hold
' arrays of those, and all share one schema namespace so that XmlSerializer can match the
' service's elements.
Option Strict Off
Option Explicit On

' Schema types of the CBMInterface web reference that its client methods send and return, in
' the form the proxy generator gives them, with the members the program uses.

Namespace BratevioBiDirectional
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class EntityObject
        
        ''' <summary>
        ''' The resident ID is kept as text, so leading zeros and non-numeric characters pass
        ''' through unchanged; no format is checked on this side.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class Transaction
        
        ''' <summary>
        ''' The program's transaction ID, sent as text; TransactionResponse carries a field of the
        ''' same name, which is how an answer can be paired with the post it belongs to.
        ''' </summary>
        Private lockdownTxnIDField As String
        
        Public Property LockdownTxnID() As String
            Get
                Return Me.lockdownTxnIDField
            End Get
            Set
                Me.lockdownTxnIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The posting code has no default and stays Nothing until set; the IO class fills it from
        ''' the user option that matches the interface entry's type.
        ''' </summary>
        Private txnCodeField As String
        
        Public Property TxnCode() As String
            Get
                Return Me.txnCodeField
            End Get
            Set
                Me.txnCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class TransactionResponse
        
        ''' <summary>
        ''' The echoed transaction ID; it is the only field tying a response to a Transaction, which
        ''' matters most in batch answers.
        ''' </summary>
        Private lockdownTxnIDField As String
        
        Public Property LockdownTxnID() As String
            Get
                Return Me.lockdownTxnIDField
            End Get
            Set
                Me.lockdownTxnIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean fields default to False, so an answer that leaves this out reads as a failure,
        ''' not a success.
        ''' </summary>
        Private successField As Boolean
        
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This flag is independent of Success, and nothing here stops both from being True.
        ''' PostTransaction in the IO class tests Success first, so such an answer counts there as a
        ''' success, not a duplicate.
        ''' </summary>
        Private isDuplicateTransactionField As Boolean
        
        Public Property IsDuplicateTransaction() As Boolean
            Get
                Return Me.isDuplicateTransactionField
            End Get
            Set
                Me.isDuplicateTransactionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class AccountInquiryRequest
        
        ''' <summary>
        ''' The only input of an inquiry; an unset ID is sent as Nothing, and no check on this side
        ''' rejects it.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class AccountInquiryResponse
        
        ''' <summary>
        ''' Nothing when the service sends no account element. AccountInquiry in the IO class treats
        ''' that case as not found.
        ''' </summary>
        Private entityObjectField As EntityObject
        
        Public Property EntityObject() As EntityObject
            Get
                Return Me.entityObjectField
            End Get
            Set
                Me.entityObjectField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class PostTransactionRequest
        
        ''' <summary>
        ''' Holds exactly one Transaction; several posts need MassPostTransactionRequest rather than
        ''' repeated assignment to this property.
        ''' </summary>
        Private transactionField As Transaction
        
        Public Property Transaction() As Transaction
            Get
                Return Me.transactionField
            End Get
            Set
                Me.transactionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class PostTransactionResponse
        
        ''' <summary>
        ''' May be Nothing even after a call that did not fail, so callers test it before reading
        ''' Success; PostTransaction then falls back to Failure.
        ''' </summary>
        Private transactionResponseField As TransactionResponse
        
        Public Property TransactionResponse() As TransactionResponse
            Get
                Return Me.transactionResponseField
            End Get
            Set
                Me.transactionResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class MassPostTransactionRequest
        
        ''' <summary>
        ''' The array is stored by reference, so changes the caller makes to it after assignment
        ''' still show in what gets sent.
        ''' </summary>
        Private transactionListField As Transaction()
        
        Public Property TransactionList() As Transaction()
            Get
                Return Me.transactionListField
            End Get
            Set
                Me.transactionListField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class MassPostTransactionResponse
        
        ''' <summary>
        ''' Nothing here enforces that this list matches the request list in order or count, so
        ''' answers are best paired with their posts through LockdownTxnID.
        ''' </summary>
        Private transactionResponseListField As TransactionResponse()
        
        Public Property TransactionResponseList() As TransactionResponse()
            Get
                Return Me.transactionResponseListField
            End Get
            Set
                Me.transactionResponseListField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class SynchronizeAccountsRequest
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class SynchronizeAccountsResponse
        
        ''' <summary>
        ''' Nothing when the service sends no list, so a count has to test for Nothing first, as
        ''' SynchronizeAccounts does by counting that case as zero.
        ''' </summary>
        Private entityObjectListField As EntityObject()
        
        Public Property EntityObjectList() As EntityObject()
            Get
                Return Me.entityObjectListField
            End Get
            Set
                Me.entityObjectListField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class SynchronizeAccountUpdatesRequest
        
        ''' <summary>
        ''' Date is a value type, so an unset SinceDate is Date.MinValue, not Nothing, and is still
        ''' sent; a caller that forgets to set it asks for every update since 1 January of year 1.
        ''' </summary>
        Private sinceDateField As Date
        
        Public Property SinceDate() As Date
            Get
                Return Me.sinceDateField
            End Get
            Set
                Me.sinceDateField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bratevio.net.cbm/CBMInterface/schemas")>  _
    Partial Public Class SynchronizeAccountUpdatesResponse
        
        ''' <summary>
        ''' Same array shape as the full sync's answer, so code that reads EntityObject arrays works
        ''' with either response.
        ''' </summary>
        Private entityObjectListField As EntityObject()
        
        Public Property EntityObjectList() As EntityObject()
            Get
                Return Me.entityObjectListField
            End Get
            Set
                Me.entityObjectListField = value
            End Set
        End Property
    End Class
End Namespace
