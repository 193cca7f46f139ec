' A three-value outcome enum, serialized to XML under a fixed namespace.
Namespace AlvoZaKioskService
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://deposits.alvoza.example/alvozakioskservice/")>  _
    Public Enum Types
        
        ''' <summary>
        ''' SUCCESS is 0, so an unset Types value reads as SUCCESS.
        ''' </summary>
        SUCCESS
        
        FAILURE
        
        UNKNOWN
    End Enum
End Namespace
