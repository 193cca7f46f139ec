' VendorInmate carries one inmate's record out to the service in FullSync, LoadWithResponse and
' Update, and LoadResponse carries the service's answer back from FullSync and LoadWithResponse.
' Both classes only hold values: each public property reads and writes one private field with no
' checks or conversion. XmlSerializer maps those public properties to XML elements in the
' namespace named by the XmlType attribute when a request is built or a response is read. With
' Option Strict Off, implicit narrowing conversions compile in this file.
Option Strict Off
Option Explicit On

' Data types of the InmateInterface web reference (Cysaria inmate service) that its client methods
' send and return, in the form the proxy generator gives them, with the members the program uses.

Namespace CysariaInmateService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class VendorInmate
        
        ''' <summary>
        ''' Holds whatever text the caller sets. Nothing here checks it against the ID passed to
        ''' Exists or the ID returned in a LoadResponse.
        ''' </summary>
        Private inmateIDField As String
        
        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string property left as Nothing is omitted from the XML rather than sent as an empty
        ''' element. The same applies to every string field of both classes.
        ''' </summary>
        Private firstNameField As String
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Private middleNameField As String
        
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        Private lastNameField As String
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Private housingUnitField As String
        
        Public Property HousingUnit() As String
            Get
                Return Me.housingUnitField
            End Get
            Set
                Me.housingUnitField = value
            End Set
        End Property
        
        Private inmatePINField As String
        
        Public Property InmatePIN() As String
            Get
                Return Me.inmatePINField
            End Get
            Set
                Me.inmatePINField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean starts as False and is always written to the XML. An inmate sent without
        ''' InmateActive being set is therefore reported as inactive.
        ''' </summary>
        Private inmateActiveField As Boolean
        
        Public Property InmateActive() As Boolean
            Get
                Return Me.inmateActiveField
            End Get
            Set
                Me.inmateActiveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The suspension time is kept as text, so the caller chooses its date format and the
        ''' serializer sends it unchanged.
        ''' </summary>
        Private suspensionDTField As String
        
        Public Property SuspensionDT() As String
            Get
                Return Me.suspensionDTField
            End Get
            Set
                Me.suspensionDTField = value
            End Set
        End Property
        
        Private photoIDField As String
        
        Public Property PhotoID() As String
            Get
                Return Me.photoIDField
            End Get
            Set
                Me.photoIDField = value
            End Set
        End Property
        
        Private enteredByField As String
        
        Public Property EnteredBy() As String
            Get
                Return Me.enteredByField
            End Get
            Set
                Me.enteredByField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class LoadResponse
        
        ''' <summary>
        ''' Each result carries an inmate ID, so results can be matched to the inmates sent by ID as
        ''' well as by array position.
        ''' </summary>
        Private inmateIDField As String
        
        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Starts as False and stays False when the response has no LoadSuccess element, so a
        ''' missing element reads as a failed load.
        ''' </summary>
        Private loadSuccessField As Boolean
        
        Public Property LoadSuccess() As Boolean
            Get
                Return Me.loadSuccessField
            End Get
            Set
                Me.loadSuccessField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stays Nothing when the response carries no Message element, so code reading it must
        ''' allow for Nothing.
        ''' </summary>
        Private messageField As String
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
End Namespace
