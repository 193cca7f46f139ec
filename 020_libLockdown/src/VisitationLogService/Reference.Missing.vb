Option Strict Off
Option Explicit On

' Enumeration of the VisitationLogService web reference that its pieces name, in the form the
' proxy generator gives it, with the members the program uses.

Namespace VisitationLogService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/VisitationLogService")>  _
    Public Enum ResultCodes
        
        Success
        
        UnknownError
        
        DuplicateEntry
        
        DuplicateRecord
        
        SQLError
        
        wsSuccess
        
        wsFail
        
        wsNSF
    End Enum
End Namespace
