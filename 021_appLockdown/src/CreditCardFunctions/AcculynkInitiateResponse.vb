' Holds the reply to an initiate call as a plain data object mapped by XmlSerializer, and every
' property just reads or writes its backing field. The string members are nullable elements passed
' through unparsed, so callers must do any conversion of Exponent, Modulus or GUID into another
' type. Status is the only value-type member, and it pairs with StatusSpecified to record whether
' its element was present.
Namespace CreditCardFunctions
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="Acculynk.InitiateResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/libSecureService")> _
Partial Public Class AcculynkInitiateResponse

    Private errorMessageField As String

    Private errorcodeField As String

    Private exponentField As String

    Private gUIDField As String

    Private last4CCField As String

    Private modulusField As String

    Private statusField As Boolean

    Private statusFieldSpecified As Boolean

    Private transIDField As String

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ErrorMessage() As String
        Get
            Return Me.errorMessageField
        End Get
        Set(value As String)
            Me.errorMessageField = value
        End Set
    End Property

    ''' <summary>
    ''' Binding is case-sensitive, so Errorcode (lowercase c) must keep its spelling next to
    ''' ErrorMessage to match the incoming element names.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Errorcode() As String
        Get
            Return Me.errorcodeField
        End Get
        Set(value As String)
            Me.errorcodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Exponent() As String
        Get
            Return Me.exponentField
        End Get
        Set(value As String)
            Me.exponentField = value
        End Set
    End Property

    ''' <summary>
    ''' VB names are case-insensitive, so inside this class a bare Guid resolves to this String
    ''' property and not to System.Guid. Code in this class must write System.Guid to reach the
    ''' structure.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property GUID() As String
        Get
            Return Me.gUIDField
        End Get
        Set(value As String)
            Me.gUIDField = value
        End Set
    End Property

    ''' <summary>
    ''' This is kept as a String so leading zeros survive: a value of 0042 stays four characters,
    ''' where an Integer would read it as 42.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Last4CC() As String
        Get
            Return Me.last4CCField
        End Get
        Set(value As String)
            Me.last4CCField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Modulus() As String
        Get
            Return Me.modulusField
        End Get
        Set(value As String)
            Me.modulusField = value
        End Set
    End Property

    ''' <summary>
    ''' A missing Status element reads as False, so check StatusSpecified before treating False as a
    ''' stated result.
    ''' </summary>
    Public Property Status() As Boolean
        Get
            Return Me.statusField
        End Get
        Set(value As Boolean)
            Me.statusField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property StatusSpecified() As Boolean
        Get
            Return Me.statusFieldSpecified
        End Get
        Set(value As Boolean)
            Me.statusFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TransID() As String
        Get
            Return Me.transIDField
        End Get
        Set(value As String)
            Me.transIDField = value
        End Set
    End Property
End Class
End Namespace
