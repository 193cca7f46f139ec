' Declares a SOAP client contract: URL, credentials, pre-authentication, and one call taking and
' returning XML strings.
Imports System.Net


Public Interface ISpillmanService

    Property URL() As String

    Property Credentials() As ICredentials

    Property PreAuthenticate() As Boolean

    '''<remarks/>
    Function processXMLDocument(ByVal xml As String) As <System.Xml.Serialization.SoapElementAttribute("processXMLDocumentReturn")> String


End Interface
