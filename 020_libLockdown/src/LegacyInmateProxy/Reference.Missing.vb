' Both enums serialize as their member names in the tempuri.org XML namespace, so a renamed member
' no longer matches the service's values.
Option Strict Off
Option Explicit On

' Enumerations of the LegacyInmateProxy web reference, in the form the proxy generator gives them.

Namespace LegacyInmateProxy
    
    ''' <summary>
    ''' Underlying values follow declaration order: CreditCard is 0 and DebitCard is 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum PaymentTypeEnum
        
        CreditCard
        
        DebitCard
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum StatusCodesEnum
        
        Success
        
        Failure
    End Enum
End Namespace
