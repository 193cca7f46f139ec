Option Strict Off
Option Explicit On

' Enumerations of the GTLICMPinService web reference, in the form the proxy generator gives them.

Namespace GTLICMPinService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum TransactionSource
        
        Lockdown
        
        Kiosk
    End Enum
End Namespace
