Option Strict Off
Option Explicit On

' Enumerations of the ZenriVio web reference, in the form the proxy generator gives them.

Namespace ZenriVio
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum StatusTypeEnum
        
        Active
        
        Inactive
    End Enum
End Namespace
