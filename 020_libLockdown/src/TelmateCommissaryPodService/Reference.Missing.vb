' Records that the commissary client exchanges with its service in SOAP encoded form: orders,
' their lines, catalog items, photos and order totals. Each class is only public read-write
' properties over private backing fields, so XmlSerializer can build an instance through the
' implicit parameterless constructor and fill it through the setters. A CwsOrder carries its lines
' as an array of CwsOrderItem, so an order and its items travel as one object graph. Being
' partial, each class can take further members in another file of the same namespace.
Option Strict Off
Option Explicit On

' Data types of the CommissaryWs web reference (SOAP encoded) that its client methods send
' and return, in the form the proxy generator gives them, with the members the program uses.

Namespace TelmateCommissaryPodService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ActionWebService")>  _
    Partial Public Class CommissaryTotal
        
        ''' <summary>
        ''' The serializer reads and writes these backing fields through the properties. The
        ''' property names, not the field names, become the element names, because no attribute
        ''' renames them, so renaming a property changes what the service receives.
        ''' </summary>
        Private telmate_order_idField As String
        
        Public Property telmate_order_id() As String
            Get
                Return Me.telmate_order_idField
            End Get
            Set
                Me.telmate_order_idField = value
            End Set
        End Property
        
        Private reference_idField As String
        
        Public Property reference_id() As String
            Get
                Return Me.reference_idField
            End Get
            Set
                Me.reference_idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Keys and ids are kept as strings. Values with leading zeros or letters therefore
        ''' round-trip unchanged and are never parsed here.
        ''' </summary>
        Private resident_keyField As String
        
        Public Property resident_key() As String
            Get
                Return Me.resident_keyField
            End Get
            Set
                Me.resident_keyField = value
            End Set
        End Property
        
        Private statusField As String
        
        ''' <summary>
        ''' Holds the status as free text exactly as the service sends it. Nothing in this class
        ''' checks it against a set of allowed values.
        ''' </summary>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ActionWebService")>  _
    Partial Public Class CwsOrderItem
        
        Private item_keyField As String
        
        Public Property item_key() As String
            Get
                Return Me.item_keyField
            End Get
            Set
                Me.item_keyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer starts at 0 and, as a value type, is always written. An item whose quantity
        ''' was never set is therefore sent with 0 instead of being left out.
        ''' </summary>
        Private quantityField As Integer
        
        Public Property quantity() As Integer
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ActionWebService")>  _
    Partial Public Class CwsOrder
        
        Private telmate_order_idField As String
        
        Public Property telmate_order_id() As String
            Get
                Return Me.telmate_order_idField
            End Get
            Set
                Me.telmate_order_idField = value
            End Set
        End Property
        
        Private resident_keyField As String
        
        Public Property resident_key() As String
            Get
                Return Me.resident_keyField
            End Get
            Set
                Me.resident_keyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Starts as Nothing, so the order carries no lines until an array is assigned. Items are
        ''' sent in array order, each as a CwsOrderItem element of the encoded array.
        ''' </summary>
        Private order_itemsField As CwsOrderItem()
        
        Public Property order_items() As CwsOrderItem()
            Get
                Return Me.order_itemsField
            End Get
            Set
                Me.order_itemsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ActionWebService")>  _
    Partial Public Class CwsCatalogItem
        
        Private item_keyField As String
        
        ''' <summary>
        ''' Only item_key is mapped. Any other element the service sends for a catalog item is
        ''' skipped by the deserializer and lost, so a new field first needs a new property here.
        ''' </summary>
        Public Property item_key() As String
            Get
                Return Me.item_keyField
            End Get
            Set
                Me.item_keyField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ActionWebService")>  _
    Partial Public Class Photo
        
        Private item_keyField As String
        
        ''' <summary>
        ''' Has the same single-key shape as CwsCatalogItem. The program knows a photo only by this
        ''' key.
        ''' </summary>
        Public Property item_key() As String
            Get
                Return Me.item_keyField
            End Get
            Set
                Me.item_keyField = value
            End Set
        End Property
    End Class
End Namespace
