' Defines the XML-serializable types that the LockdownWeb service calls send and return. Each
' class is a plain holder in which a private field backs a public read/write property;
' XmlSerializer reads and writes those properties, and the XmlType namespace ties every type to
' the service schema. Result classes wrap a single status enum, while list types such as wsOrder
' and wsLockdownAchTransaction nest arrays of detail rows. The completion-argument classes of this
' namespace cast their returned objects to these types, and property names act as element names,
' so a renamed property no longer matches what the service sends.
Option Strict Off
Option Explicit On

' Data types of the LockdownWeb web reference that its client methods send and return,
' in the form the proxy generator gives them, with the members the program uses.

Namespace LockdownTransactionsWeb
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' EncryptedAnswer is stored and returned unchanged; no encryption, decryption or checking
        ''' happens in this class.
        ''' </summary>
        Private encryptedAnswerField As String
        
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer, so it reads 0 when never set and XmlSerializer still writes it. An unset
        ''' code cannot be told apart from a code of 0.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class RemoteTrans
        
        ''' <summary>
        ''' RemoteTrans is the flat record of one remote transaction. Amount is an Integer, so it
        ''' holds whole numbers only, up to 2,147,483,647.
        ''' </summary>
        Private amountField As Integer
        
        Public Property Amount() As Integer
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string, so any leading zeros or letters in the code are kept exactly as given.
        ''' </summary>
        Private aTMCodeField As String
        
        Public Property ATMCode() As String
            Get
                Return Me.aTMCodeField
            End Get
            Set
                Me.aTMCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Date value type, so if never set it holds its minimum value, and that value is still
        ''' serialized.
        ''' </summary>
        Private aTMDatePostedField As Date
        
        Public Property ATMDatePosted() As Date
            Get
                Return Me.aTMDatePostedField
            End Get
            Set
                Me.aTMDatePostedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string with no format or length check in this class.
        ''' </summary>
        Private customerCodeField As String
        
        Public Property CustomerCode() As String
            Get
                Return Me.customerCodeField
            End Get
            Set
                Me.customerCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set independently of ATMDatePosted; nothing here orders or compares the two dates.
        ''' </summary>
        Private dateUploadedField As Date
        
        Public Property DateUploaded() As Date
            Get
                Return Me.dateUploadedField
            End Get
            Set
                Me.dateUploadedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid is a value type, so this and the other Guid fields are always written, even when
        ''' never assigned.
        ''' </summary>
        Private depositorGUIDField As System.Guid
        
        Public Property DepositorGUID() As System.Guid
            Get
                Return Me.depositorGUIDField
            End Get
            Set
                Me.depositorGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A String left as Nothing is omitted from the XML, so the service sees a missing element
        ''' rather than an empty one.
        ''' </summary>
        Private depositorIPField As String
        
        Public Property DepositorIP() As String
            Get
                Return Me.depositorIPField
            End Get
            Set
                Me.depositorIPField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain Integer, written even when 0.
        ''' </summary>
        Private gCNumberField As Integer
        
        Public Property GCNumber() As Integer
            Get
                Return Me.gCNumberField
            End Get
            Set
                Me.gCNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String so leading zeros survive; for example, 0042 would become 42 as an
        ''' Integer.
        ''' </summary>
        Private last4CCField As String
        
        Public Property Last4CC() As String
            Get
                Return Me.last4CCField
            End Get
            Set
                Me.last4CCField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Fees are held apart from Amount. No total is computed in this class, so any sum is left
        ''' to the code that reads it.
        ''' </summary>
        Private otherFeeField As Integer
        
        Public Property OtherFee() As Integer
            Get
                Return Me.otherFeeField
            End Get
            Set
                Me.otherFeeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as a String, so formatting characters in the account are kept as given.
        ''' </summary>
        Private phoneAccountField As String
        
        Public Property PhoneAccount() As String
            Get
                Return Me.phoneAccountField
            End Get
            Set
                Me.phoneAccountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A bare Integer with no enum, so any value passes through unchecked.
        ''' </summary>
        Private phoneProviderIDField As Integer
        
        Public Property PhoneProviderID() As Integer
            Get
                Return Me.phoneProviderIDField
            End Get
            Set
                Me.phoneProviderIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set independently of DepositorGUID; nothing here requires the two to differ.
        ''' </summary>
        Private recipientGUIDField As System.Guid
        
        Public Property RecipientGUID() As System.Guid
            Get
                Return Me.recipientGUIDField
            End Get
            Set
                Me.recipientGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A second fee kept alongside OtherFee; neither is derived from the other or from Amount.
        ''' </summary>
        Private tFFeeField As Integer
        
        Public Property TFFee() As Integer
            Get
                Return Me.tFFeeField
            End Get
            Set
                Me.tFFeeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Identifies this record; no uniqueness check happens here.
        ''' </summary>
        Private transactionGUIDField As System.Guid
        
        Public Property TransactionGUID() As System.Guid
            Get
                Return Me.transactionGUIDField
            End Get
            Set
                Me.transactionGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A separate Guid from TransactionGUID; nothing in this class links the two.
        ''' </summary>
        Private reversingTransactionGUIDField As System.Guid
        
        Public Property ReversingTransactionGUID() As System.Guid
            Get
                Return Me.reversingTransactionGUIDField
            End Get
            Set
                Me.reversingTransactionGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A bare Integer rather than an enum, so no member list limits its values and any number
        ''' is passed on as is.
        ''' </summary>
        Private typeField As Integer
        
        Public Property Type() As Integer
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like DepositorIP, left out of the XML when Nothing.
        ''' </summary>
        Private userAgentField As String
        
        Public Property UserAgent() As String
            Get
                Return Me.userAgentField
            End Get
            Set
                Me.userAgentField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' No explicit values, so Success is 0, Failure 1 and Duplicate 2. XmlSerializer writes the
    ''' member name rather than the number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Enum ResultCodes
        
        Success
        
        Failure
        
        Duplicate
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class wsSaveRemoteTransactionResponse
        
        ''' <summary>
        ''' Defaults to Success (0), so a response object created locally and never filled reads as
        ''' successful.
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
        
        ''' <summary>
        ''' Free text; nothing here ties its content to ResultCode.
        ''' </summary>
        Private messageField As String
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Success is 0, MessageNotFound 1 and GeneralFailure 2, and the member names are what go on
    ''' the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Enum Results
        
        Success
        
        MessageNotFound
        
        GeneralFailure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class VerifyEmailBillResult
        
        ''' <summary>
        ''' The only member of VerifyEmailBillResult; an unfilled object reads Success.
        ''' </summary>
        Private resultField As Results
        
        Public Property Result() As Results
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Success is 0, TransactionNotFound 1 and GeneralFailure 2, the same names as
    ''' VerifyCalrevelTransactionResults but a different type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Enum TransResults
        
        Success
        
        TransactionNotFound
        
        GeneralFailure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class VerifyTimedProductTransaction
        
        ''' <summary>
        ''' Shared by the fund and refund checks; the object itself does not record which of the two
        ''' it answers.
        ''' </summary>
        Private resultField As TransResults
        
        Public Property Result() As TransResults
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same names and values as TransResults (0 to 2), yet assigning one to the other still needs a
    ''' cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Enum VerifyCalrevelTransactionResults
        
        Success
        
        TransactionNotFound
        
        GeneralFailure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class VerifyCalrevelTransaction
        
        ''' <summary>
        ''' The only member of VerifyCalrevelTransaction; its default is Success.
        ''' </summary>
        Private resultField As VerifyCalrevelTransactionResults
        
        Public Property Result() As VerifyCalrevelTransactionResults
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Success is 0, Duplicate 1, PartnerNotFound 2 and GeneralFailure 3. Duplicate is 1 here but 2
    ''' in ResultCodes, so converting between the two enums by number mixes them up.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Enum VerifyCustomerOrderImportResults
        
        Success
        
        Duplicate
        
        PartnerNotFound
        
        GeneralFailure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class VerifyCustomerOrderImport
        
        ''' <summary>
        ''' Defaults to Success (0) until the response fills it.
        ''' </summary>
        Private resultField As VerifyCustomerOrderImportResults
        
        Public Property Result() As VerifyCustomerOrderImportResults
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class Client
        
        ''' <summary>
        ''' Client describes one machine by its name, the version text it runs and its last error
        ''' text, all held as strings without any format check.
        ''' </summary>
        Private machineNameField As String
        
        Public Property MachineName() As String
            Get
                Return Me.machineNameField
            End Get
            Set
                Me.machineNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because the version is text, comparing two values with &lt; compares characters, so 10.0
        ''' sorts before 9.0; a numeric comparison needs parsing first.
        ''' </summary>
        Private lockdownVersionField As String
        
        Public Property LockdownVersion() As String
            Get
                Return Me.lockdownVersionField
            End Get
            Set
                Me.lockdownVersionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when there is no error text; it is then left out of the XML.
        ''' </summary>
        Private lastErrorField As String
        
        Public Property LastError() As String
            Get
                Return Me.lastErrorField
            End Get
            Set
                Me.lastErrorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Success is 0 and Failure 1; an unset field therefore reads Success.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Enum ResponseCodeEnum
        
        Success
        
        Failure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class wsUpdateLockdownVersionResponse
        
        ''' <summary>
        ''' Shared by the version, database-size, client-list and PIN calls, so the code alone does
        ''' not tell which call produced it.
        ''' </summary>
        Private responseCodeField As ResponseCodeEnum
        
        Public Property ResponseCode() As ResponseCodeEnum
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text accompanying ResponseCode; it can be Nothing even on Failure.
        ''' </summary>
        Private messageField As String
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Success is 0, TransactionNotFound 1, SQLError 2 and GeneralFailure 3. GeneralFailure is 3
    ''' here but 2 in TransResults.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Enum AchTransResults
        
        Success
        
        TransactionNotFound
        
        SQLError
        
        GeneralFailure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class VerifyLockdownAchTransaction
        
        ''' <summary>
        ''' Defaults to Success (0) until the response fills it.
        ''' </summary>
        Private resultField As AchTransResults
        
        Public Property Result() As AchTransResults
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class wsLockdownAchTransactionDetail
        
        ''' <summary>
        ''' wsLockdownAchTransactionDetail is one row under a wsLockdownAchTransaction. SubType is a
        ''' bare Integer, so its values are not limited by any enum.
        ''' </summary>
        Private subTypeField As Integer
        
        Public Property SubType() As Integer
            Get
                Return Me.subTypeField
            End Get
            Set
                Me.subTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer amount of this row only; the header keeps its own Amount.
        ''' </summary>
        Private amountField As Integer
        
        Public Property Amount() As Integer
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A value-type Date, so it is always written, even if never set.
        ''' </summary>
        Private transDateField As Date
        
        Public Property TransDate() As Date
            Get
                Return Me.transDateField
            End Get
            Set
                Me.transDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Identifies the transaction this row refers to; nothing here checks it against the
        ''' header.
        ''' </summary>
        Private transactionGUIDField As System.Guid
        
        Public Property TransactionGUID() As System.Guid
            Get
                Return Me.transactionGUIDField
            End Get
            Set
                Me.transactionGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain Integer, written even when 0.
        ''' </summary>
        Private gCNumberField As Integer
        
        Public Property GCNumber() As Integer
            Get
                Return Me.gCNumberField
            End Get
            Set
                Me.gCNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another bare Integer code; nothing in this class limits its values.
        ''' </summary>
        Private phoneACHTypeField As Integer
        
        Public Property PhoneACHType() As Integer
            Get
                Return Me.phoneACHTypeField
            End Get
            Set
                Me.phoneACHTypeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class wsLockdownAchTransaction
        
        ''' <summary>
        ''' wsLockdownAchTransaction is the header of one ACH entry. Its Amount is stored, not
        ''' summed from Details, so the two need not agree; for example, rows of 100 and 200 do not
        ''' force a header Amount of 300.
        ''' </summary>
        Private amountField As Integer
        
        Public Property Amount() As Integer
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text name of the facility; it is held apart from FacilityCode, and nothing keeps the two
        ''' in step.
        ''' </summary>
        Private facilityNameField As String
        
        Public Property FacilityName() As String
            Get
                Return Me.facilityNameField
            End Get
            Set
                Me.facilityNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string code; leading zeros are kept.
        ''' </summary>
        Private facilityCodeField As String
        
        Public Property FacilityCode() As String
            Get
                Return Me.facilityCodeField
            End Get
            Set
                Me.facilityCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Date value type, always serialized even when unset.
        ''' </summary>
        Private aCHBatchDateField As Date
        
        Public Property ACHBatchDate() As Date
            Get
                Return Me.aCHBatchDateField
            End Get
            Set
                Me.aCHBatchDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer version number, so comparisons are numeric, unlike the text version in
        ''' Client.
        ''' </summary>
        Private versionField As Integer
        
        Public Property Version() As Integer
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A bare Integer, separate from the SubType and PhoneACHType codes of the detail rows.
        ''' </summary>
        Private aCHTypeField As Integer
        
        Public Property ACHType() As Integer
            Get
                Return Me.aCHTypeField
            End Get
            Set
                Me.aCHTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean, so it reads False until set.
        ''' </summary>
        Private isFacilityImportedField As Boolean
        
        Public Property IsFacilityImported() As Boolean
            Get
                Return Me.isFacilityImportedField
            End Get
            Set
                Me.isFacilityImportedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Guid reference; nothing here says which record it points to.
        ''' </summary>
        Private gUIDRefField As System.Guid
        
        Public Property GUIDRef() As System.Guid
            Get
                Return Me.gUIDRefField
            End Get
            Set
                Me.gUIDRefField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Details may be Nothing or empty. XmlSerializer writes the array as a wrapper element
        ''' with one child per row.
        ''' </summary>
        Private detailsField As wsLockdownAchTransactionDetail()
        
        Public Property Details() As wsLockdownAchTransactionDetail()
            Get
                Return Me.detailsField
            End Get
            Set
                Me.detailsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class FeatureSupportedResult
        
        ''' <summary>
        ''' EmailCode is a String here, while AnswerComponents holds it as an Integer, so a code of
        ''' 007 keeps its zeros here but becomes 7 there.
        ''' </summary>
        Private emailCodeField As String
        
        Public Property EmailCode() As String
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean defaulting to False, so an entry read without this element counts as not
        ''' supported.
        ''' </summary>
        Private supportedField As Boolean
        
        Public Property Supported() As Boolean
            Get
                Return Me.supportedField
            End Get
            Set
                Me.supportedField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class GetVendingMachinesResult
        
        ''' <summary>
        ''' GetVendingMachinesResult pairs one machine Guid with its name; nothing here enforces
        ''' unique names.
        ''' </summary>
        Private vendingMachineGuidField As System.Guid
        
        Public Property VendingMachineGuid() As System.Guid
            Get
                Return Me.vendingMachineGuidField
            End Get
            Set
                Me.vendingMachineGuidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when unset, in which case it is omitted from the XML.
        ''' </summary>
        Private vendingMachineNameField As String
        
        Public Property VendingMachineName() As String
            Get
                Return Me.vendingMachineNameField
            End Get
            Set
                Me.vendingMachineNameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class WebFacility
        
        ''' <summary>
        ''' WebFacility holds a facility's EmailCode as text, the same type as in
        ''' FeatureSupportedResult, so the two can be matched directly.
        ''' </summary>
        Private emailCodeField As String
        
        Public Property EmailCode() As String
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Display name only; nothing here links it to a code.
        ''' </summary>
        Private facilityNameField As String
        
        Public Property FacilityName() As String
            Get
                Return Me.facilityNameField
            End Get
            Set
                Me.facilityNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' EmailConnector is 0 and PhoneLogic 1. This is a different enum from UpdateProcessTypes in
    ''' LockdownProxy, where EmailConnector is 4, so the two do not convert by number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Enum ServiceTypes
        
        EmailConnector
        
        PhoneLogic
    End Enum
    
    ''' <summary>
    ''' CreditCardOnline is 0, OffsiteBackups 1 and LockdownOffsiteBackup 2; the member names are
    ''' what XmlSerializer sends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Public Enum Features
        
        CreditCardOnline
        
        OffsiteBackups
        
        LockdownOffsiteBackup
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class wsFeatureSetting
        
        ''' <summary>
        ''' wsFeatureSetting is one key/value pair. Duplicate keys are not prevented, so a
        ''' dictionary built from the array has to decide which value wins.
        ''' </summary>
        Private keyField As String
        
        Public Property Key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always text; any number or flag inside must be parsed by the reader.
        ''' </summary>
        Private valueField As String
        
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class FeatureSettingsResponse
        
        ''' <summary>
        ''' A Boolean defaulting to False, so an unfilled response reads as unsuccessful.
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
        ''' Can be Nothing even when Success is True; nothing here ties the two together.
        ''' </summary>
        Private featureSettingsField As wsFeatureSetting()
        
        Public Property FeatureSettings() As wsFeatureSetting()
            Get
                Return Me.featureSettingsField
            End Get
            Set
                Me.featureSettingsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class LockdownCredentialResponse
        
        ''' <summary>
        ''' LockdownCredentialResponse reports the credential check through fields rather than
        ''' exceptions; Success defaults to False.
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
        ''' A Guid value, always serialized, even when Success is False.
        ''' </summary>
        Private userGUIDField As System.Guid
        
        Public Property UserGUID() As System.Guid
            Get
                Return Me.userGUIDField
            End Get
            Set
                Me.userGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text name; Nothing when unset and then omitted from the XML.
        ''' </summary>
        Private webUserField As String
        
        Public Property WebUser() As String
            Get
                Return Me.webUserField
            End Get
            Set
                Me.webUserField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text; nothing here requires it.
        ''' </summary>
        Private defaultCommentField As String
        
        Public Property DefaultComment() As String
            Get
                Return Me.defaultCommentField
            End Get
            Set
                Me.defaultCommentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Filled independently of Success; nothing here guarantees it is set when Success is
        ''' False.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class wsOrderReceiptItem
        
        ''' <summary>
        ''' wsOrderReceiptItem is one receipt line. Price, quantity, subtotal, tax, shipping and
        ''' totals are stored separately; nothing derives ProductSubTotal from ProductPrice times
        ''' Qty, so a price of 250 with Qty 3 gives 750 only if the sender put it there.
        ''' </summary>
        Private productNameField As String
        
        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set
                Me.productNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer, so only whole numbers are held.
        ''' </summary>
        Private productPriceField As Integer
        
        Public Property ProductPrice() As Integer
            Get
                Return Me.productPriceField
            End Get
            Set
                Me.productPriceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer that may be 0 or negative; nothing here limits it.
        ''' </summary>
        Private qtyField As Integer
        
        Public Property Qty() As Integer
            Get
                Return Me.qtyField
            End Get
            Set
                Me.qtyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as received rather than computed, as noted for the whole line.
        ''' </summary>
        Private productSubTotalField As Integer
        
        Public Property ProductSubTotal() As Integer
            Get
                Return Me.productSubTotalField
            End Get
            Set
                Me.productSubTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Tax for this line, held apart from the totals.
        ''' </summary>
        Private totalTaxField As Integer
        
        Public Property TotalTax() As Integer
            Get
                Return Me.totalTaxField
            End Get
            Set
                Me.totalTaxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shipping value carried on the line; nothing here spreads or sums it across lines.
        ''' </summary>
        Private shippingOnOrderField As Integer
        
        Public Property ShippingOnOrder() As Integer
            Get
                Return Me.shippingOnOrderField
            End Get
            Set
                Me.shippingOnOrderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Total and OrderTotal are set independently; neither is computed from the other.
        ''' </summary>
        Private totalField As Integer
        
        Public Property Total() As Integer
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Carried on each line, so every line of one order can repeat the same value.
        ''' </summary>
        Private orderTotalField As Integer
        
        Public Property OrderTotal() As Integer
            Get
                Return Me.orderTotalField
            End Get
            Set
                Me.orderTotalField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/LockdownWeb/")>  _
    Partial Public Class wsOrder
        
        ''' <summary>
        ''' wsOrder summarizes one batch of orders with its totals, and Details holds the receipt
        ''' lines.
        ''' </summary>
        Private batchIDField As Integer
        
        Public Property BatchID() As Integer
            Get
                Return Me.batchIDField
            End Get
            Set
                Me.batchIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Date value type, always written even when unset.
        ''' </summary>
        Private batchDateField As Date
        
        Public Property BatchDate() As Date
            Get
                Return Me.batchDateField
            End Get
            Set
                Me.batchDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text name of the facility; no code field accompanies it here.
        ''' </summary>
        Private facilityNameField As String
        
        Public Property FacilityName() As String
            Get
                Return Me.facilityNameField
            End Get
            Set
                Me.facilityNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text with no format check.
        ''' </summary>
        Private familyNameField As String
        
        Public Property FamilyName() As String
            Get
                Return Me.familyNameField
            End Get
            Set
                Me.familyNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String, so leading zeros in an ID are preserved.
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
        
        ''' <summary>
        ''' A second text identifier stored apart from ResidentID; nothing links the two.
        ''' </summary>
        Private residentNameIDField As String
        
        Public Property ResidentNameID() As String
            Get
                Return Me.residentNameIDField
            End Get
            Set
                Me.residentNameIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text reference, omitted from the XML when Nothing.
        ''' </summary>
        Private lockdownReferenceField As String
        
        Public Property LockdownReference() As String
            Get
                Return Me.lockdownReferenceField
            End Get
            Set
                Me.lockdownReferenceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored, not counted from Details, so it need not equal Details.Length.
        ''' </summary>
        Private orderCountField As Integer
        
        Public Property OrderCount() As Integer
            Get
                Return Me.orderCountField
            End Get
            Set
                Me.orderCountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer held apart from Total; nothing here computes one from the other.
        ''' </summary>
        Private totalChargedField As Integer
        
        Public Property TotalCharged() As Integer
            Get
                Return Me.totalChargedField
            End Get
            Set
                Me.totalChargedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as sent; it is not summed from the TotalTax of the lines.
        ''' </summary>
        Private taxTotalField As Integer
        
        Public Property TaxTotal() As Integer
            Get
                Return Me.taxTotalField
            End Get
            Set
                Me.taxTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as sent; it is not summed from the ShippingOnOrder of the lines.
        ''' </summary>
        Private shippingTotalField As Integer
        
        Public Property ShippingTotal() As Integer
            Get
                Return Me.shippingTotalField
            End Get
            Set
                Me.shippingTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored total of the batch; nothing here checks it against TotalCharged, TaxTotal or
        ''' ShippingTotal.
        ''' </summary>
        Private totalField As Integer
        
        Public Property Total() As Integer
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A commission figure held apart from every total above.
        ''' </summary>
        Private batchCommissionTotalField As Integer
        
        Public Property BatchCommissionTotal() As Integer
            Get
                Return Me.batchCommissionTotalField
            End Get
            Set
                Me.batchCommissionTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A second commission figure, stored rather than derived.
        ''' </summary>
        Private tFShippingCommissionTotalField As Integer
        
        Public Property TFShippingCommissionTotal() As Integer
            Get
                Return Me.tFShippingCommissionTotalField
            End Get
            Set
                Me.tFShippingCommissionTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' May be Nothing or empty. When present, each wsOrderReceiptItem is serialized as a child
        ''' element of this order.
        ''' </summary>
        Private detailsField As wsOrderReceiptItem()
        
        Public Property Details() As wsOrderReceiptItem()
            Get
                Return Me.detailsField
            End Get
            Set
                Me.detailsField = value
            End Set
        End Property
    End Class
End Namespace
