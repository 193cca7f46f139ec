' Holds a dataset-style XML payload for serialization. Unrecognized child elements are collected
' into Any. The namespace and tableTypeName fields are written as XML attributes, and because
' their initializers equal their DefaultValue, XmlSerializer leaves them out while they are
' unchanged.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FenlaVex_ITF_Interface
    
    ''' <summary>
    ''' Places the type in the tempuri.org XML namespace, so changing this value changes the
    ''' qualified XML type name.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CanteenTransSTCanteenTransactions
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAnyElementAttribute()>  _
        Public Any() As System.Xml.XmlElement
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute("http://tempuri.org/DataSet1.xsd")>  _
        Public [namespace] As String = "http://tempuri.org/DataSet1.xsd"
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute("CanteenDataTable")>  _
        Public tableTypeName As String = "CanteenDataTable"
    End Class
    
End Namespace
