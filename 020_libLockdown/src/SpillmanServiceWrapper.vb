' Exposes the Spillman SOAP proxy's processXMLDocument call behind ISpillmanService. URL,
' Credentials and PreAuthenticate read and write the proxy's own settings directly, so they must
' be set before processXMLDocument.
Imports System.Net

Public Class SpillmanServiceWrapper
    Implements ISpillmanService

    Private _SoapReference As SpillmanSOAP.ProcessXMLService

    Public Sub New()
        ' Each wrapper owns its own proxy; nothing is shared between instances.
        _SoapReference = New SpillmanSOAP.ProcessXMLService
    End Sub

    ''' <summary>
    ''' The return attribute names the SOAP result element processXMLDocumentReturn.
    ''' </summary>
    Public Overloads Function processXMLDocument(ByVal xml As String) As <System.Xml.Serialization.SoapElement("processXMLDocumentReturn")> String Implements ISpillmanService.processXMLDocument
        Return _SoapReference.processXMLDocument(xml)
    End Function

    Public Property URL As String Implements ISpillmanService.URL
        Get
            Return _SoapReference.Url
        End Get
        Set(value As String)
            _SoapReference.Url = value
        End Set
    End Property

    Public Property Credentials As ICredentials Implements ISpillmanService.Credentials
        Get
            Return _SoapReference.Credentials
        End Get
        Set(value As ICredentials)
            _SoapReference.Credentials = value
        End Set
    End Property

    Public Property PreAuthenticate As Boolean Implements ISpillmanService.PreAuthenticate
        Get
            Return _SoapReference.PreAuthenticate
        End Get
        Set(value As Boolean)
            _SoapReference.PreAuthenticate = value
        End Set
    End Property
End Class
