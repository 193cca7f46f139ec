' Holds the reply to a set-method-as-subscription call: the WSPaymentMethod returned and a Success
' flag, both mapped by XmlSerializer through plain field-backed properties.
Namespace CreditCardFunctions
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> _
Partial Public Class SetMethodAsSubscriptionResponse

    Private methodField As WSPaymentMethod

    Private successField As Boolean

    Private successFieldSpecified As Boolean

    ''' <summary>
    ''' Because IsNullable is set, a Nothing Method is written as an xsi:nil element. On reading,
    ''' Method can be Nothing whatever Success says, so callers must check it before use.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Method() As WSPaymentMethod
        Get
            Return Me.methodField
        End Get
        Set(value As WSPaymentMethod)
            Me.methodField = value
        End Set
    End Property

    ''' <summary>
    ''' An absent Success element reads as False, the same as an explicit false; SuccessSpecified
    ''' tells the two cases apart and controls whether Success is written.
    ''' </summary>
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set(value As Boolean)
            Me.successField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SuccessSpecified() As Boolean
        Get
            Return Me.successFieldSpecified
        End Get
        Set(value As Boolean)
            Me.successFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
