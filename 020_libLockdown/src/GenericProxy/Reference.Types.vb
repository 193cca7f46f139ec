' Holds the credential object sent with GenericProxy.GetHttpStream: a string answer and an integer
' code, each a backing field behind a read-write property. The class is serializable and mapped to
' an XML type, so both properties travel as elements of the SOAP request.
Option Strict Off
Option Explicit On

' Data type of the GenericProxy web reference, in the form the proxy generator gives it.

Namespace GenericProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AnswerComponents
        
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
        ''' A value type, so the serializer always writes it, sending 0 when the caller never set
        ''' it.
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
End Namespace
