' Stand-in for Microsoft.Web.Services2.WebServicesClientProtocol (Web Services Enhancements 2.0),
' the base of 016 DebitCardsWse. The WSE pipeline adds security tokens from its own context, which
' the callers never fill; every call is handed on as it stands to SoapHttpClientProtocol.
Public Class WebServicesClientProtocol
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
End Class
