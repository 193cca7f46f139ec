' Receives the GetBalanceST web result: unmatched child elements collect in Any, and two
' attributes default to a schema namespace and a table name.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FenlaVex_ITF_Interface

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class GetBalanceSTResponseGetBalanceSTResult

        ''' <summary>
        ''' Takes every child element, since no other member maps to one.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyElementAttribute()> _
        Public Any() As System.Xml.XmlElement

        <System.ComponentModel.DefaultValueAttribute("http://tempuri.org/DataSet1.xsd"), _
         System.Xml.Serialization.XmlAttributeAttribute()> _
        Public [namespace] As String

        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute("InmateBalanceDataTable")> _
        Public tableTypeName As String

        Public Sub New()
            MyBase.New()
            ' Matching the DefaultValue attributes lets the serializer omit these attributes while
            ' they are unchanged.
            Me.[namespace] = "http://tempuri.org/DataSet1.xsd"
            Me.tableTypeName = "InmateBalanceDataTable"
        End Sub
    End Class

End Namespace
