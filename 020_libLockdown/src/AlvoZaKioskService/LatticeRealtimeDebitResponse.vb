' Holds a realtime debit's status and reason text as public fields, serialized as XML under the
' kiosk service namespace.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace AlvoZaKioskService
<XmlType([Namespace]:="http://deposits.kiosk-vendor.example/kioskservice/")>
Public Class LatticeRealtimeDebitResponse

    Public Status As Types

    Public StatusReason As String

End Class

End Namespace
