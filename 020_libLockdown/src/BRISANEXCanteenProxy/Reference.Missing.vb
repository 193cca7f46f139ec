' Defines the name the canteen service exchanges as four separate strings: first, middle, last and
' suffix. Each public property only reads or writes its private backing field, with no trimming,
' checks or defaults. The XML attributes let XmlSerializer map the class to the service's schema
' type, and by default the property names become the element names.
Option Strict Off
Option Explicit On

' Data type of the BRISANEXCanteenProxy web reference that its pieces name, in the form the proxy
' generator gives it, with the members the program uses.

Namespace BRISANEXCanteenProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Name
        
        ''' <summary>
        ''' Every part starts as Nothing and stays Nothing until a caller sets it, so code that
        ''' joins the parts must allow for any of the four being unset.
        ''' </summary>
        Private firstField As String
        
        Public Property first() As String
            Get
                Return Me.firstField
            End Get
            Set
                Me.firstField = value
            End Set
        End Property
        
        Private middleField As String
        
        Public Property middle() As String
            Get
                Return Me.middleField
            End Get
            Set
                Me.middleField = value
            End Set
        End Property
        
        Private lastField As String
        
        Public Property last() As String
            Get
                Return Me.lastField
            End Get
            Set
                Me.lastField = value
            End Set
        End Property
        
        Private suffixField As String
        
        Public Property suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
    End Class
End Namespace
