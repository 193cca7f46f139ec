' Enumerations the FacilityAch service sends and receives. The XML serializer writes each value by
' its member name, so a renamed member no longer matches what the service reads or returns.
Option Strict Off
Option Explicit On

' Enumerations of the FacilityAch web reference, in the form the proxy generator gives them.

Namespace FacilityAch
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/services/FacilityAch")>  _
    Public Enum TransTypes
        
        InDatabaseSettlement
    End Enum
    
    ''' <summary>
    ''' Members take the values 0 to 3 in the order shown, so Success, being first, is also what an
    ''' unset field of this type holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/services/FacilityAch")>  _
    Public Enum Responses
        
        Success
        
        Duplicate
        
        GeneralFailure
        
        UnknownDestination
    End Enum
End Namespace
