Option Strict Off
Option Explicit On

' Enumerations of the kiosk-manager web reference, in the form the proxy generator gives them.
' The proxy's own AccountType keeps its types from binding to modAccounting.AccountType.

Namespace LANVAVIO
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.drarofen.com/kioskmanager/xsd")>  _
    Public Enum AccountType
        
        DEBIT
        
        PREPAID
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.drarofen.com/kioskmanager/xsd")>  _
    Public Enum AccountStatus
        
        ACTIVE
        
        INACTIVE
    End Enum
End Namespace
