Option Strict Off
Option Explicit On

' Collection contract of the TigerServiceProxy service reference, in the form the proxy
' generator gives it.

Namespace TigerServiceProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfInmateV3", [Namespace]:="http://tempuri.org/", ItemName:="InmateV3"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfInmateV3
        Inherits System.Collections.Generic.List(Of InmateV3)
    End Class
End Namespace
