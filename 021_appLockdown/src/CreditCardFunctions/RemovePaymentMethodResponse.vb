' Holds the reply to a remove-payment-method call: a single ResponseCode that XmlSerializer reads
' or writes along with its ResponseCodeSpecified flag.
Namespace CreditCardFunctions
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> _
Partial Public Class RemovePaymentMethodResponse

    Private responseCodeField As RemovePaymentMethodResponseResponseCodes

    Private responseCodeFieldSpecified As Boolean

    Public Property ResponseCode() As RemovePaymentMethodResponseResponseCodes
        Get
            Return Me.responseCodeField
        End Get
        Set(value As RemovePaymentMethodResponseResponseCodes)
            Me.responseCodeField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer sets this True when the ResponseCode element is read, and ResponseCode is
    ''' written only while it is True. When the flag is False, ResponseCode holds its type's default
    ''' value, which should not be read as an answer from the service.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ResponseCodeSpecified() As Boolean
        Get
            Return Me.responseCodeFieldSpecified
        End Get
        Set(value As Boolean)
            Me.responseCodeFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
