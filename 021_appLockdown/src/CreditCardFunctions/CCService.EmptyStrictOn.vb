Option Strict On
Option Explicit On


Namespace CreditCardFunctions
    
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
    End Class
    
End Namespace
