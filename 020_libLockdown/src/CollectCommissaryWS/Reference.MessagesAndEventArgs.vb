' Defines the XML-serializable data types exchanged with a commissary web service, plus the
' event-argument types that deliver results of its asynchronous calls. Plain record classes
' describe products, receipt lines, per-resident order amounts, hold balances and settle failures,
' and some nest inside others: a CollectBalance holds a CollectOrder, which holds SelectedProduct
' items, and a SettleHoldsRequest carries OrderAmount items. Every response derives from
' CollectCommissaryResponse, so each carries a Code and can be read through the base type. Each
' CompletedEventArgs class holds the raw result array from an asynchronous call and casts its
' first element to the matching response type when Result is read.
Namespace CollectCommissaryWS

    ''' <summary>
    ''' Describes one catalogue product as the service sends it. XmlType places it in the service's
    ''' XML namespace, so XmlSerializer reads and writes elements named after the public properties
    ''' below, in the order they are declared. Renaming or reordering a property changes the wire
    ''' format. Serializable lets runtime serializers copy the private fields directly.
    ''' DebuggerStepThrough makes the debugger skip these accessors, and DesignerCategory("code")
    ''' keeps the file out of the visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class CollectCommissaryProduct
        
        ''' <summary>
        ''' Private backing fields are not written by XmlSerializer, which uses only the public
        ''' properties. They do matter to Serializable-based serialization, so renaming a field
        ''' breaks data stored that way while leaving the XML unchanged.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Prices here are whole Integer values with no fractional part. This class does not say
        ''' which unit they are counted in.
        ''' </summary>
        Private partnerPriceField As Integer
        
        Private salePriceField As Integer
        
        Private orderCodeField As String
        
        Private isActiveField As Boolean
        
        ''' <summary>
        ''' The four tax values are independent Integers. Nothing in this class combines them or
        ''' relates them to any of the prices.
        ''' </summary>
        Private tax1Field As Integer
        
        Private tax2Field As Integer
        
        Private tax3Field As Integer
        
        Private tax4Field As Integer
        
        ''' <summary>
        ''' ExceptAmount is stored as given. No code here reads it or checks its range.
        ''' </summary>
        Private exceptAmountField As Integer
        
        ''' <summary>
        ''' When its element is absent, a Boolean stays at its default of False. A missing
        ''' OutOfStock element therefore reads the same as an explicit false.
        ''' </summary>
        Private outOfStockField As Boolean
        
        Private webPriceField As Integer
        
        Private massField As Integer
        
        Private volumeField As Integer
        
        Private isWebSellableField As Boolean
        
        ''' <summary>
        ''' A Nothing Name is left out of the XML rather than sent as nil, because the element is
        ''' not marked IsNullable. On reading, an absent element leaves Name as Nothing.
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' PartnerPrice, SalePrice and WebPrice are kept separately. No code here derives one from
        ''' another or checks that they agree.
        ''' </summary>
        Public Property PartnerPrice() As Integer
            Get
                Return Me.partnerPriceField
            End Get
            Set
                Me.partnerPriceField = value
            End Set
        End Property
        
        Public Property SalePrice() As Integer
            Get
                Return Me.salePriceField
            End Get
            Set
                Me.salePriceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' OrderCode is the string identifier that also appears on ReceiptData and SelectedProduct
        ''' under the same property name and type.
        ''' </summary>
        Public Property OrderCode() As String
            Get
                Return Me.orderCodeField
            End Get
            Set
                Me.orderCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsActive, OutOfStock and IsWebSellable are three independent flags. Any combination can
        ''' be set, and nothing here makes one imply another.
        ''' </summary>
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        Public Property Tax1() As Integer
            Get
                Return Me.tax1Field
            End Get
            Set
                Me.tax1Field = value
            End Set
        End Property
        
        Public Property Tax2() As Integer
            Get
                Return Me.tax2Field
            End Get
            Set
                Me.tax2Field = value
            End Set
        End Property
        
        Public Property Tax3() As Integer
            Get
                Return Me.tax3Field
            End Get
            Set
                Me.tax3Field = value
            End Set
        End Property
        
        Public Property Tax4() As Integer
            Get
                Return Me.tax4Field
            End Get
            Set
                Me.tax4Field = value
            End Set
        End Property
        
        Public Property ExceptAmount() As Integer
            Get
                Return Me.exceptAmountField
            End Get
            Set
                Me.exceptAmountField = value
            End Set
        End Property
        
        Public Property OutOfStock() As Boolean
            Get
                Return Me.outOfStockField
            End Get
            Set
                Me.outOfStockField = value
            End Set
        End Property
        
        Public Property WebPrice() As Integer
            Get
                Return Me.webPriceField
            End Get
            Set
                Me.webPriceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mass and Volume are plain Integers. They are not checked for sign or for a zero value.
        ''' </summary>
        Public Property Mass() As Integer
            Get
                Return Me.massField
            End Get
            Set
                Me.massField = value
            End Set
        End Property
        
        Public Property Volume() As Integer
            Get
                Return Me.volumeField
            End Get
            Set
                Me.volumeField = value
            End Set
        End Property
        
        Public Property IsWebSellable() As Boolean
            Get
                Return Me.isWebSellableField
            End Get
            Set
                Me.isWebSellableField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one sold line for a resident, as sent to the service. It combines the product's
    ''' OrderCode, quantity and sale price with the resident's four tax values and the batch it came
    ''' from. The last three properties are Nullable. They are the only members in this class that
    ''' can be explicitly empty on the wire, and the other value-type members are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class ReceiptData
        
        Private orderCodeField As String
        
        ''' <summary>
        ''' Quantity and SalePrice are stored separately. No line total is computed here, so
        ''' anything that needs a total must multiply them itself.
        ''' </summary>
        Private quantityField As Integer
        
        Private salePriceField As Integer
        
        ''' <summary>
        ''' RemoteEntityID is a plain Integer. An unset value is sent as the type's default rather
        ''' than being omitted.
        ''' </summary>
        Private remoteEntityIDField As Integer
        
        Private residentGuidField As System.Guid
        
        ''' <summary>
        ''' The four resident tax fields follow the same numbering as Tax1 to Tax4 on
        ''' CollectCommissaryProduct, but no code here copies values between the two classes.
        ''' </summary>
        Private residentTaxes1Field As Integer
        
        Private residentTaxes2Field As Integer
        
        Private residentTaxes3Field As Integer
        
        Private residentTaxes4Field As Integer
        
        Private origBatchGuidField As System.Guid
        
        ''' <summary>
        ''' IsOnsite and IsWebOrder are independent, so all four true/false combinations can be
        ''' expressed. Nothing here rejects any of them.
        ''' </summary>
        Private isOnsiteField As Boolean
        
        Private isWebOrderField As Boolean
        
        ''' <summary>
        ''' These three Nullable fields let the caller say "no value" rather than sending a default
        ''' number or GUID.
        ''' </summary>
        Private remoteInvoiceReferenceField As System.Nullable(Of System.Guid)
        
        Private remoteInvoiceDetailIDField As System.Nullable(Of Integer)
        
        Private origOrderIDField As System.Nullable(Of Integer)
        
        Public Property OrderCode() As String
            Get
                Return Me.orderCodeField
            End Get
            Set
                Me.orderCodeField = value
            End Set
        End Property
        
        Public Property Quantity() As Integer
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        Public Property SalePrice() As Integer
            Get
                Return Me.salePriceField
            End Get
            Set
                Me.salePriceField = value
            End Set
        End Property
        
        Public Property RemoteEntityID() As Integer
            Get
                Return Me.remoteEntityIDField
            End Get
            Set
                Me.remoteEntityIDField = value
            End Set
        End Property
        
        Public Property ResidentGuid() As System.Guid
            Get
                Return Me.residentGuidField
            End Get
            Set
                Me.residentGuidField = value
            End Set
        End Property
        
        Public Property ResidentTaxes1() As Integer
            Get
                Return Me.residentTaxes1Field
            End Get
            Set
                Me.residentTaxes1Field = value
            End Set
        End Property
        
        Public Property ResidentTaxes2() As Integer
            Get
                Return Me.residentTaxes2Field
            End Get
            Set
                Me.residentTaxes2Field = value
            End Set
        End Property
        
        Public Property ResidentTaxes3() As Integer
            Get
                Return Me.residentTaxes3Field
            End Get
            Set
                Me.residentTaxes3Field = value
            End Set
        End Property
        
        Public Property ResidentTaxes4() As Integer
            Get
                Return Me.residentTaxes4Field
            End Get
            Set
                Me.residentTaxes4Field = value
            End Set
        End Property
        
        Public Property OrigBatchGuid() As System.Guid
            Get
                Return Me.origBatchGuidField
            End Get
            Set
                Me.origBatchGuidField = value
            End Set
        End Property
        
        Public Property IsOnsite() As Boolean
            Get
                Return Me.isOnsiteField
            End Get
            Set
                Me.isOnsiteField = value
            End Set
        End Property
        
        Public Property IsWebOrder() As Boolean
            Get
                Return Me.isWebOrderField
            End Get
            Set
                Me.isWebOrderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable:=true makes XmlSerializer write an element marked xsi:nil when the value is
        ''' Nothing, instead of dropping it. On reading, a nil element produces Nothing again, so
        ''' "present but empty" survives the round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RemoteInvoiceReference() As System.Nullable(Of System.Guid)
            Get
                Return Me.remoteInvoiceReferenceField
            End Get
            Set
                Me.remoteInvoiceReferenceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same nil handling as RemoteInvoiceReference: a Nothing Integer? is written as a nil
        ''' element and read back as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RemoteInvoiceDetailID() As System.Nullable(Of Integer)
            Get
                Return Me.remoteInvoiceDetailIDField
            End Get
            Set
                Me.remoteInvoiceDetailIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' OrigOrderID is handled the same way. Nothing stays distinguishable from an order ID of
        ''' any number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property OrigOrderID() As System.Nullable(Of Integer)
            Get
                Return Me.origOrderIDField
            End Get
            Set
                Me.origOrderIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one resident's order total, split by where it was placed (onsite or offsite) and by
    ''' whether it came through the web. No code here makes Amount equal the sum of the four split
    ''' amounts, so whoever fills this in is responsible for consistency. It is sent inside the
    ''' OrderTotals array of SettleHoldsRequest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class OrderAmount
        
        Private residentGuidField As System.Guid
        
        Private amountField As Integer
        
        Private offsiteAmountField As Integer
        
        Private onsiteAmountField As Integer
        
        Private offsiteWebAmountField As Integer
        
        Private onsiteWebAmountField As Integer
        
        Private remoteEntityIDField As Integer
        
        ''' <summary>
        ''' IsWebCommissary is a flag stored alongside the web split amounts. This class does not
        ''' use it to select or zero any of them.
        ''' </summary>
        Private isWebCommissaryField As Boolean
        
        Public Property ResidentGuid() As System.Guid
            Get
                Return Me.residentGuidField
            End Get
            Set
                Me.residentGuidField = value
            End Set
        End Property
        
        Public Property Amount() As Integer
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        Public Property OffsiteAmount() As Integer
            Get
                Return Me.offsiteAmountField
            End Get
            Set
                Me.offsiteAmountField = value
            End Set
        End Property
        
        Public Property OnsiteAmount() As Integer
            Get
                Return Me.onsiteAmountField
            End Get
            Set
                Me.onsiteAmountField = value
            End Set
        End Property
        
        Public Property OffsiteWebAmount() As Integer
            Get
                Return Me.offsiteWebAmountField
            End Get
            Set
                Me.offsiteWebAmountField = value
            End Set
        End Property
        
        Public Property OnsiteWebAmount() As Integer
            Get
                Return Me.onsiteWebAmountField
            End Get
            Set
                Me.onsiteWebAmountField = value
            End Set
        End Property
        
        Public Property RemoteEntityID() As Integer
            Get
                Return Me.remoteEntityIDField
            End Get
            Set
                Me.remoteEntityIDField = value
            End Set
        End Property
        
        Public Property IsWebCommissary() As Boolean
            Get
                Return Me.isWebCommissaryField
            End Get
            Set
                Me.isWebCommissaryField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request body for settling holds. One batch reference and facility code apply to every
    ''' OrderAmount in OrderTotals. The array is serialized as a wrapper element holding one
    ''' OrderAmount element per item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class SettleHoldsRequest
        
        Private orderBatchReferenceField As System.Guid
        
        ''' <summary>
        ''' FacilityCode is a string. If it is Nothing, it is left out of the XML rather than sent
        ''' empty.
        ''' </summary>
        Private facilityCodeField As String
        
        ''' <summary>
        ''' The array starts as Nothing and is never created by this class. It must be assigned
        ''' before it is indexed or looped over.
        ''' </summary>
        Private orderTotalsField() As OrderAmount
        
        Public Property OrderBatchReference() As System.Guid
            Get
                Return Me.orderBatchReferenceField
            End Get
            Set
                Me.orderBatchReferenceField = value
            End Set
        End Property
        
        Public Property FacilityCode() As String
            Get
                Return Me.facilityCodeField
            End Get
            Set
                Me.facilityCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter stores the caller's array reference itself. Changes made to that array
        ''' afterwards are visible through this property.
        ''' </summary>
        Public Property OrderTotals() As OrderAmount()
            Get
                Return Me.orderTotalsField
            End Get
            Set
                Me.orderTotalsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry in GetSettleHoldFailuresResponse.Failures. It names the resident, the payment
    ''' transaction and the funding entity for a settle attempt, plus whether it was a web order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class SettleFailures
        
        Private residentGuidField As System.Guid
        
        Private paymentTransactionIDField As Integer
        
        Private fundingEntityIDField As Integer
        
        Private isWebOrderField As Boolean
        
        Public Property ResidentGuid() As System.Guid
            Get
                Return Me.residentGuidField
            End Get
            Set
                Me.residentGuidField = value
            End Set
        End Property
        
        Public Property PaymentTransactionID() As Integer
            Get
                Return Me.paymentTransactionIDField
            End Get
            Set
                Me.paymentTransactionIDField = value
            End Set
        End Property
        
        Public Property FundingEntityID() As Integer
            Get
                Return Me.fundingEntityIDField
            End Get
            Set
                Me.fundingEntityIDField = value
            End Set
        End Property
        
        Public Property IsWebOrder() As Boolean
            Get
                Return Me.isWebOrderField
            End Get
            Set
                Me.isWebOrderField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One product line inside a CollectOrder, identified by OrderCode. Price is stored per line
    ''' alongside Quantity, and no total is computed here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class SelectedProduct
        
        Private orderCodeField As String
        
        Private quantityField As Integer
        
        Private priceField As Integer
        
        Public Property OrderCode() As String
            Get
                Return Me.orderCodeField
            End Get
            Set
                Me.orderCodeField = value
            End Set
        End Property
        
        Public Property Quantity() As Integer
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        Public Property Price() As Integer
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' An order identified by OrderID and its SelectedProduct lines. It appears as the Order
    ''' property of CollectBalance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class CollectOrder
        
        Private orderIDField As Integer
        
        ''' <summary>
        ''' ProductList is Nothing until it is assigned or deserialized. Code walking the lines
        ''' should handle Nothing as well as an empty array.
        ''' </summary>
        Private productListField() As SelectedProduct
        
        Public Property OrderID() As Integer
            Get
                Return Me.orderIDField
            End Get
            Set
                Me.orderIDField = value
            End Set
        End Property
        
        Public Property ProductList() As SelectedProduct()
            Get
                Return Me.productListField
            End Get
            Set
                Me.productListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One resident's balance as returned in GetHoldBalancesResponse.Balances. It carries the same
    ''' PaymentTransactionID and FundingEntityID pair as SettleFailures, plus the associated
    ''' CollectOrder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class CollectBalance
        
        Private residentGuidField As System.Guid
        
        Private balanceField As Integer
        
        Private paymentTransactionIDField As Integer
        
        Private fundingEntityIDField As Integer
        
        ''' <summary>
        ''' Order can be Nothing if the response element is absent, so check it before reading
        ''' OrderID or ProductList.
        ''' </summary>
        Private orderField As CollectOrder
        
        Public Property ResidentGuid() As System.Guid
            Get
                Return Me.residentGuidField
            End Get
            Set
                Me.residentGuidField = value
            End Set
        End Property
        
        Public Property Balance() As Integer
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        Public Property PaymentTransactionID() As Integer
            Get
                Return Me.paymentTransactionIDField
            End Get
            Set
                Me.paymentTransactionIDField = value
            End Set
        End Property
        
        Public Property FundingEntityID() As Integer
            Get
                Return Me.fundingEntityIDField
            End Get
            Set
                Me.fundingEntityIDField = value
            End Set
        End Property
        
        Public Property Order() As CollectOrder
            Get
                Return Me.orderField
            End Get
            Set
                Me.orderField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Abstract base for every response type. Each XmlInclude registers one derived type with
    ''' XmlSerializer, so a response read or written through this base type is resolved to the
    ''' correct subclass using xsi:type. A new response subclass must be added to this list, or
    ''' serializing it through the base type fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UploadInvoiceReferenceResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UploadReceiptDataResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UploadCreditDataResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetBatchStatusResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SettleHoldsResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetSettleHoldFailuresResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetHoldBalancesResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TriggerHoldsResponse))>  _
    Public MustInherit Class CollectCommissaryResponse
        
        ''' <summary>
        ''' Code is the only member shared by all responses. Responses without extra members carry
        ''' only this value.
        ''' </summary>
        Private codeField As Codes
        
        Public Property Code() As Codes
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries nothing beyond Code. Three different completed-event argument types return it: the
    ''' onsite upload, the offsite upload and the clear invoice reference calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class UploadInvoiceReferenceResponse
        Inherits CollectCommissaryResponse
    End Class
    
    ''' <summary>
    ''' Like the other upload responses, it adds no members to the base Code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class UploadReceiptDataResponse
        Inherits CollectCommissaryResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class UploadCreditDataResponse
        Inherits CollectCommissaryResponse
    End Class
    
    ''' <summary>
    ''' Adds a BatchStatus to the base Code. TriggerHoldsResponse declares the same property
    ''' independently instead of sharing it through a common class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class GetBatchStatusResponse
        Inherits CollectCommissaryResponse
        
        Private batchStatusField As Statuses
        
        Public Property BatchStatus() As Statuses
            Get
                Return Me.batchStatusField
            End Get
            Set
                Me.batchStatusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The settle result is reported only through the inherited Code. Per-resident failures come
    ''' back separately through GetSettleHoldFailuresResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class SettleHoldsResponse
        Inherits CollectCommissaryResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class GetSettleHoldFailuresResponse
        Inherits CollectCommissaryResponse
        
        ''' <summary>
        ''' Failures stays Nothing when the response has no Failures element. Callers should treat
        ''' Nothing and an empty array alike before looping.
        ''' </summary>
        Private failuresField() As SettleFailures
        
        Public Property Failures() As SettleFailures()
            Get
                Return Me.failuresField
            End Get
            Set
                Me.failuresField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class GetHoldBalancesResponse
        Inherits CollectCommissaryResponse
        
        ''' <summary>
        ''' Balances follows the same rule as Failures: it can be Nothing, and each element is a
        ''' CollectBalance that may nest an order.
        ''' </summary>
        Private balancesField() As CollectBalance
        
        Public Property Balances() As CollectBalance()
            Get
                Return Me.balancesField
            End Get
            Set
                Me.balancesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Returns the same kind of BatchStatus as GetBatchStatusResponse, which lets a caller see the
    ''' batch state straight from the trigger call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class TriggerHoldsResponse
        Inherits CollectCommissaryResponse
        
        Private batchStatusField As Statuses
        
        Public Property BatchStatus() As Statuses
            Get
                Return Me.batchStatusField
            End Get
            Set
                Me.batchStatusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A pair of values: a string named EncryptedAnswer and an Integer EmailCode. This class only
    ''' stores them and performs no encryption or checking itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/Services/CollectCommissary.asmx/")>  _
    Public Class AnswerComponents
        
        Private encryptedAnswerField As String
        
        Private emailCodeField As Integer
        
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Passed to the completion handler of the asynchronous TriggerHolds call. The base class
    ''' AsyncCompletedEventArgs holds Error, Cancelled and UserState, and this class adds the raw
    ''' results array. Each CompletedEventArgs class below follows the same pattern and differs only
    ''' in the response type that Result casts to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TriggerHoldsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the deserialized return values of the call. The response object is expected at
        ''' index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The three trailing arguments go straight to
        ''' AsyncCompletedEventArgs, so Error, Cancelled and UserState are available before Result
        ''' is touched.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As TriggerHoldsResponse
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled. Reading
                ' Result after a failed call therefore throws, so handlers should check Error and
                ' Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' CType needs results(0) to be a TriggerHoldsResponse or Nothing. Any other object
                ' type raises InvalidCastException here.
                Return CType(Me.results(0),TriggerHoldsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the GetHoldBalances call. Result follows the same check-then-cast
    ''' steps as TriggerHoldsCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetHoldBalancesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetHoldBalancesResponse
            Get
                ' Throws instead of returning a response when the call ended with an error or was
                ' cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetHoldBalancesResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetSettleHoldFailures. Result yields the response whose Failures
    ''' array lists the entries that did not settle.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSettleHoldFailuresCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetSettleHoldFailuresResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetSettleHoldFailuresResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for SettleHolds. The response carries only Code, so Result is useful
    ''' mainly for reading that code after checking Error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SettleHoldsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SettleHoldsResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SettleHoldsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetBatchStatus. Result exposes the BatchStatus once Error and
    ''' Cancelled are clear.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBatchStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetBatchStatusResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetBatchStatusResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for UploadCreditData. The response has only the inherited Code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadCreditDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UploadCreditDataResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UploadCreditDataResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for UploadReceiptData. The response has only the inherited Code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadReceiptDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UploadReceiptDataResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UploadReceiptDataResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the onsite invoice reference upload. It casts to the shared
    ''' UploadInvoiceReferenceResponse, so the handler must use the event type, not the response
    ''' type, to tell this call apart from the offsite and clear calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadOnsiteInvoiceReferenceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UploadInvoiceReferenceResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UploadInvoiceReferenceResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the offsite invoice reference upload. Its Result has the same type
    ''' as the onsite and clear variants.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadOffsiteInvoiceReferenceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UploadInvoiceReferenceResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UploadInvoiceReferenceResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for clearing an invoice reference. It also returns
    ''' UploadInvoiceReferenceResponse, so the same Code handling applies to all three invoice
    ''' reference calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClearInvoiceReferenceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UploadInvoiceReferenceResponse
            Get
                ' As in the other variants, any stored error or a cancellation surfaces here as an
                ' exception before the cast runs.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UploadInvoiceReferenceResponse)
            End Get
        End Property
    End Class
    
End Namespace
