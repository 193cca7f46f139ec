Namespace CreditCardFunctions

    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

#Region "Events"

#End Region

    End Class

End Namespace
