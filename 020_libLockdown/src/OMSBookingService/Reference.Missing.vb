' Declares the enums the booking proxy sends as parameters and the Booking record it reads back,
' all mapped with XmlSerializer attributes to the service's XML namespaces. The enums have no
' XmlEnum attributes, so their member names are the text written on the wire. Booking keeps each
' value, dates included, as a plain string in a private backing field behind a public property.
' The housing data is nested as a HousingAPI object.
Option Strict Off
Option Explicit On

' Types of the OMS booking web reference that its pieces name, in the form the proxy generator
' gives them, with the members the program uses.

Namespace OMSBookingService
    
    ''' <summary>
    ''' Member names are serialized as they stand, so renaming one or changing its case changes what
    ''' the service gets; the numbers, SYSID 0 through FBIID 5, are not sent. It has the same six
    ''' names as OMSAccountingService.inmateIdentifierTypeEnum but is a separate type, so values
    ''' need converting to pass between the two proxies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Enum inmateIdentifierTypeEnum
        
        SYSID
        
        SID
        
        PIN
        
        PCP
        
        CID
        
        FBIID
    End Enum
    
    ''' <summary>
    ''' Written by name; RELEASE_DATE, being 0, is what a field of this type sends when never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Enum releasesColumnSearchEnum
        
        RELEASE_DATE
        
        SYSTEM_DATE
    End Enum
    
    ''' <summary>
    ''' Written by name; BOOKING_DATE, being 0, is the default, and SYSTEM_DATE is 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Public Enum bookingsAfterDateColumnSearchEnum
        
        BOOKING_DATE
        
        SYSTEM_DATE
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.dsicdiiti.com/oms/Booking")>  _
    Partial Public Class Booking
        
        ''' <summary>
        ''' XmlSerializer ignores private fields and works through the public property. The element
        ''' name therefore comes from the property SYSID, not from this field, and an absent element
        ''' leaves Nothing here.
        ''' </summary>
        Private sYSIDField As String
        
        Public Property SYSID() As String
            Get
                Return Me.sYSIDField
            End Get
            Set
                Me.sYSIDField = value
            End Set
        End Property
        
        Private pCPField As String
        
        Public Property PCP() As String
            Get
                Return Me.pCPField
            End Get
            Set
                Me.pCPField = value
            End Set
        End Property
        
        Private pINField As String
        
        Public Property PIN() As String
            Get
                Return Me.pINField
            End Get
            Set
                Me.pINField = value
            End Set
        End Property
        
        Private fIRST_NAMEField As String
        
        Public Property FIRST_NAME() As String
            Get
                Return Me.fIRST_NAMEField
            End Get
            Set
                Me.fIRST_NAMEField = value
            End Set
        End Property
        
        Private mIDDLE_NAMEField As String
        
        Public Property MIDDLE_NAME() As String
            Get
                Return Me.mIDDLE_NAMEField
            End Get
            Set
                Me.mIDDLE_NAMEField = value
            End Set
        End Property
        
        Private lAST_NAMEField As String
        
        Public Property LAST_NAME() As String
            Get
                Return Me.lAST_NAMEField
            End Get
            Set
                Me.lAST_NAMEField = value
            End Set
        End Property
        
        Private sUFFIXField As String
        
        Public Property SUFFIX() As String
            Get
                Return Me.sUFFIXField
            End Get
            Set
                Me.sUFFIXField = value
            End Set
        End Property
        
        Private sEXField As String
        
        Public Property SEX() As String
            Get
                Return Me.sEXField
            End Get
            Set
                Me.sEXField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as the text the service sends and never parsed here, so callers turn it into a date
        ''' themselves and must allow for Nothing, empty or malformed values.
        ''' </summary>
        Private bIRTH_DATEField As String
        
        Public Property BIRTH_DATE() As String
            Get
                Return Me.bIRTH_DATEField
            End Get
            Set
                Me.bIRTH_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same as BIRTH_DATE: text as received, converted by the caller.
        ''' </summary>
        Private cOMMIT_DATEField As String
        
        Public Property COMMIT_DATE() As String
            Get
                Return Me.cOMMIT_DATEField
            End Get
            Set
                Me.cOMMIT_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text as received. Nothing when the reply has no such element, which callers must handle
        ''' before parsing.
        ''' </summary>
        Private rELEASE_DATEField As String
        
        Public Property RELEASE_DATE() As String
            Get
                Return Me.rELEASE_DATEField
            End Get
            Set
                Me.rELEASE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when the reply carries no HousingAPI element, so code reading housing members
        ''' must check it first.
        ''' </summary>
        Private housingAPIField As HousingAPI
        
        Public Property HousingAPI() As HousingAPI
            Get
                Return Me.housingAPIField
            End Get
            Set
                ' Replaces the whole nested object; it is not merged into any existing one.
                Me.housingAPIField = value
            End Set
        End Property
    End Class
End Namespace
