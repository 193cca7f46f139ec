Option Strict Off
Option Explicit On

' Enumerations of the OMS accounting web reference, in the form the proxy generator gives them.

Namespace OMSAccountingService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Enum inmateIdentifierTypeEnum
        
        SYSID
        
        SID
        
        PIN
        
        PCP
        
        CID
        
        FBIID
    End Enum
End Namespace
