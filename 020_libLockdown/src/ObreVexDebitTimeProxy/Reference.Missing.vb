Option Strict Off
Option Explicit On

' Reply type of the ObreVex debit-time web reference that its completion arguments name, in the
' form the proxy generator gives it.

Namespace ObreVexDebitTimeProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ObreVexResponseObject
    End Class
End Namespace
