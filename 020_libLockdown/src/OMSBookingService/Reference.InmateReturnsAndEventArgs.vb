' Defines the XML shapes of the booking service's response payloads and the event-argument objects
' given to asynchronous completion handlers. Each ...ResponseReturn class carries one
' RequestInformation element and a flat run of BookingResults elements, and XmlSerializer maps
' them to and from the wire using the element names and namespaces in the attributes. Each
' ...CompletedEventArgs class is built inside this assembly from the object array of a finished
' call, together with its error, cancellation flag and user state. Reading Result first rethrows
' any failure or cancellation, then casts the first array element to the matching response type.
' Handlers should therefore check Error and Cancelled first, or be ready for an exception.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OMSBookingService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class addInmateResponseReturn
        
        ''' <summary>
        ''' Backing store for RequestInformation. The property attribute puts the element in its own
        ''' namespace, so the namespace string must match what the service sends exactly; otherwise
        ''' XmlSerializer treats the element as unknown and this field stays Nothing.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Backing array for BookingResults, with one entry per BookingResults element read from
        ''' the response. When serializing, a Nothing array produces no elements at all.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                ' Returns the stored reference itself, so a caller that changes the returned
                ' object changes what every later reader of this response sees.
                Return Me.requestInformationField
            End Get
            Set
                ' Stores without any check. Because IsNullable is not set on the attribute, a
                ' Nothing value is written as an absent element, not as an xsi:nil element.
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                ' Hands out the array itself, not a copy, so writing into its slots alters this
                ' response. Its length is whatever the serializer built or the caller last
                ' assigned.
                Return Me.bookingResultsField
            End Get
            Set
                ' Replaces the whole array reference. An empty array and Nothing both serialize as
                ' zero BookingResults elements, so a reader on the other side cannot tell them
                ' apart.
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class lookUpInmateBySIDResponseReturn
        
        ''' <summary>
        ''' Filled from the RequestInformation element in the namespace named on the property. The
        ''' layout matches addInmateResponseReturn, so code that reads one response type works the
        ''' same way on this one.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' XmlElement with an explicit name makes this array flat. Two results arrive as two
        ''' sibling BookingResults elements directly under the return element, with no wrapping list
        ''' element.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                ' Returns Nothing when the response carried no matching RequestInformation
                ' element, so callers should test for Nothing before reading its members.
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                ' The array may be Nothing when no BookingResults elements are present, so check
                ' it before reading Length or looping over it.
                Return Me.bookingResultsField
            End Get
            Set
                ' Assigning a new array discards the old reference entirely. Entries are not
                ' merged with earlier ones.
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class getBookingsAfterDateResponseReturn
        
        ''' <summary>
        ''' Holds the request-information part of the response to a booking query filtered by date.
        ''' The reader matches the element only by its name and the namespace on the property.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Holds the flat list of booking results for the date-filtered query. Each BookingResults
        ''' element under the return element adds one slot in the order the elements appear.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                ' Plain pass-through getter with no lazy creation, so a response built in code
                ' keeps this Nothing until something is assigned.
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                ' Returns the live array. For example, if the response had three BookingResults
                ' elements, this returns an array of length 3 whose slots are indexed 0 to 2.
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class getActiveBookingRecordsResponseReturn
        
        ''' <summary>
        ''' Request information for the active-booking-records response. Like the other return types
        ''' here, the element namespace differs from the type's own namespace on the class
        ''' attribute.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Results for the active-booking-records call, stored as a flat array of repeated
        ''' BookingResults elements.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                ' The getter performs no conversion, and it returns exactly what the serializer or
                ' the setter last placed in the field.
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                ' Callers that loop over this array must handle Nothing, because the field starts
                ' with that value and is only set when a value is assigned.
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class lookUpAllInmatesByPinResponseReturn
        
        ''' <summary>
        ''' Request information returned alongside the results of the lookup that returns all
        ''' matches. It is mapped by element name and namespace only.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Holds every booking result the lookup returned. Zero matches can leave this array
        ''' Nothing rather than empty, so test for both.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                ' Shares the same shape as the other return types, so a helper written against
                ' RequestInformation and BookingResults can treat them alike.
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                ' Setting this before serializing controls exactly how many BookingResults
                ' elements are written: one element per array slot.
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class getBookingsResponseReturn
        
        ''' <summary>
        ''' Request information for the general bookings response. The property attribute gives the
        ''' XML namespace, and the class attribute gives the type's own namespace.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' The bookings themselves, stored as a flat array. The element name on the property must
        ''' stay BookingResults, or incoming elements will not bind to this field.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                ' No validation happens on read, and a response that omitted this element simply
                ' yields Nothing here.
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                ' Returns the same array instance on every call, so two readers share and can
                ' affect the same slots.
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class bookNewInmateResponseReturn
        
        ''' <summary>
        ''' Request information echoed with the result of booking a new record. It is read and
        ''' written only through the property below.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Results for the new booking, with one array slot per BookingResults element in the
        ''' reply.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                ' Accepts any RequestInformation reference, including Nothing, without copying it.
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                ' Returns Nothing when the reply carried no BookingResults elements, so check
                ' before indexing slot 0.
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class lookUpInmateByFBIIDResponseReturn
        
        ''' <summary>
        ''' Request information for the lookup response. The mapping depends on the namespace string
        ''' on the property, not on the class's namespace.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Results for the lookup. A missing element leaves the array unset, while several elements
        ''' fill it in arrival order.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                ' Hands back the stored reference unchanged. Nothing here builds a default object
                ' when the element was missing.
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                ' Replacing the array after a response is read does not touch any earlier
                ' reference a caller kept from the getter.
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class getImagesResponseReturn
        
        ''' <summary>
        ''' Request information for the images response, bound to the RequestInformation element in
        ''' the namespace on the property.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' The image query returns its data through the same BookingResults array shape as the
        ''' other responses in this file.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                ' Returns whatever was deserialized or assigned. It is Nothing until one of those
                ' happens.
                Return Me.requestInformationField
            End Get
            Set
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                ' The array is shared, not copied, so sorting it or clearing its slots changes
                ' this response object too.
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class addUpdateInmateResponseReturn
        
        ''' <summary>
        ''' Request information for the add-or-update response. Like its siblings, it is mapped
        ''' purely by element name and namespace.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Add-or-update results, stored flat. An element outside the property's namespace is
        ''' ignored rather than added here.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                ' Stores the reference directly. If one RequestInformation object is assigned to
                ' two responses, both share it.
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                ' Returns the stored array or Nothing. Nothing is created on demand.
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class bookNewInmateWithTranslationResponseReturn
        
        ''' <summary>
        ''' Request information for the booking-with-translation response, read from the element in
        ''' the namespace named on the property.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Results of the booking-with-translation call, held as the same flat BookingResults array
        ''' used throughout this file.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                ' No checks run, so this setter accepts Nothing, and serialization then omits the
                ' element.
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                ' Returns the live array. Its length equals the number of BookingResults elements
                ' read, or the length of the last array assigned.
                Return Me.bookingResultsField
            End Get
            Set
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://ejb.interfaceapi.oms.tnt.dordero.com/")>  _
    Partial Public Class lookUpInmateByCIDResponseReturn
        
        ''' <summary>
        ''' Request information for the lookup response, filled only when the element name and
        ''' namespace both match.
        ''' </summary>
        Private requestInformationField As RequestInformation
        
        ''' <summary>
        ''' Lookup results. For example, a reply with one BookingResults element yields an array of
        ''' length 1 with the result in slot 0.
        ''' </summary>
        Private bookingResultsField() As BookingResults
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.dordero.com/oms/RequestInformation")>  _
        Public Property RequestInformation() As RequestInformation
            Get
                Return Me.requestInformationField
            End Get
            Set
                ' Plain assignment. The previous reference is dropped, and nothing else is
                ' notified.
                Me.requestInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BookingResults", [Namespace]:="http://www.dordero.com/oms/BookingResuts")>  _
        Public Property BookingResults() As BookingResults()
            Get
                Return Me.bookingResultsField
            End Get
            Set
                ' Assigning Nothing here makes the next serialization write no BookingResults
                ' elements for this response.
                Me.bookingResultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class loadInmatePicturesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array from the completed call. Only index 0 is ever read, and only through
        ''' Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these. The base constructor stores the
        ''' error, cancellation flag and user state that RaiseExceptionIfNecessary checks later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array reference without copying or validating it, so a Nothing or
            ' empty array only causes trouble when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As loadInmatePicturesResponseReturn
            Get
                ' Throws TargetInvocationException wrapping Error when the call failed, or
                ' InvalidOperationException when it was cancelled. The cast below runs only after
                ' a clean completion.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element. A Nothing element yields Nothing, an element of another
                ' type raises InvalidCastException, and an empty array raises
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),loadInmatePicturesResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class loadInmatePictureByPoseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same contract as loadInmatePicturesCompletedEventArgs: results, error, cancellation and
        ''' user state are captured once and never changed afterwards.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As loadInmatePictureByPoseResponseReturn
            Get
                ' For example, if Error holds a SoapException from the service, reading Result
                ' throws TargetInvocationException whose InnerException is that SoapException, and
                ' results is never indexed.
                Me.RaiseExceptionIfNecessary
                ' Only the first slot matters, and any further elements in results are ignored.
                Return CType(Me.results(0),loadInmatePictureByPoseResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getNextBookingNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The user state passed here is the token the caller gave when starting the call, and it
        ''' comes back unchanged through UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getNextBookingNumberResponseReturn
            Get
                ' Reading Result on a cancelled call throws InvalidOperationException even when
                ' results holds a value, because this check runs before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' Casts the first slot to the response type. A mismatched type fails here with
                ' InvalidCastException rather than earlier.
                Return CType(Me.results(0),getNextBookingNumberResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getReleasesAfterDateBySystemDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results array as is. The object does not touch it until a handler reads
        ''' Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getReleasesAfterDateBySystemDateResponseReturn
            Get
                ' Checks Error before Cancelled, so a call that both failed and was cancelled
                ' surfaces as TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Returns the first result cast to the response type for this call. A Nothing slot
                ' passes through as Nothing.
                Return CType(Me.results(0),getReleasesAfterDateBySystemDateResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lookUpAllInmatesByPCPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built once per completed call, and its results reference is never replaced afterwards.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As lookUpAllInmatesByPCPResponseReturn
            Get
                ' Guards the cast below. Handlers that already checked Error and Cancelled will
                ' never see this throw.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),lookUpAllInmatesByPCPResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getBookingsAfterDateBySystemDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Forwards error, cancellation and state to AsyncCompletedEventArgs, which exposes them as
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getBookingsAfterDateBySystemDateResponseReturn
            Get
                ' Rethrows any stored failure wrapped in TargetInvocationException, so handlers
                ' should unwrap InnerException to see the original error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),getBookingsAfterDateBySystemDateResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getActiveBookingsSimpleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Holds the raw results of the call until a handler asks for the typed Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getActiveBookingsSimpleResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast uses the element at index 0. An array with no elements fails here with
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),getActiveBookingsSimpleResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class addUpdateInmate2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Only this assembly can construct it, so user code receives it only as a completion
        ''' argument.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As addUpdateInmate2ResponseReturn
            Get
                ' Handlers should test Error first. Otherwise this line turns a failed call into
                ' an exception thrown inside the handler.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),addUpdateInmate2ResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getReleasesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The array is kept by reference, so changing it after construction would change what
        ''' Result returns.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getReleasesResponseReturn
            Get
                ' Stops here on failure or cancellation before the results array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),getReleasesResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lookUpInmateByPCPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same capture pattern as the other completion arguments in this file, with the results
        ''' array stored unmodified.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As lookUpInmateByPCPResponseReturn
            Get
                ' Each read of Result repeats this check, so repeated reads after a failure throw
                ' every time.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),lookUpInmateByPCPResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getReleasesAfterDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Records the outcome of the call; the typed value is produced lazily by Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getReleasesAfterDateResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts without copying. The returned object is the same instance that sits in
                ' results(0).
                Return CType(Me.results(0),getReleasesAfterDateResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getActiveBookingsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Captures the outcome once; Error, Cancelled and UserState then come from the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getActiveBookingsResponseReturn
            Get
                ' Rethrows stored errors wrapped in TargetInvocationException, or signals
                ' cancellation with InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),getActiveBookingsResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class loadInmatePicturesBySysidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Constructor shared in shape with every CompletedEventArgs class here; only the type in
        ''' the Result cast differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As loadInmatePicturesBySysidResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing first element yields a Nothing Result, so handlers should check it
                ' before reading its members.
                Return CType(Me.results(0),loadInmatePicturesBySysidResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lookUpInmateByInmateIdentifierCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results array and passes the remaining outcome data to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As lookUpInmateByInmateIdentifierResponseReturn
            Get
                ' Throws on failure or cancellation, so Result is only ever returned for a call
                ' that completed normally.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),lookUpInmateByInmateIdentifierResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lookUpInmateByPinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The results array is not copied here, so later writes to it remain visible through
        ''' Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As lookUpInmateByPinResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Only the first element is returned. Extra elements, if present, are never
                ' exposed.
                Return CType(Me.results(0),lookUpInmateByPinResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getImagesAfterDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Builds the completion argument from the outcome of the call, without inspecting the
        ''' results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getImagesAfterDateResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts the first slot to the response type; any other type raises
                ' InvalidCastException.
                Return CType(Me.results(0),getImagesAfterDateResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lookUpInmateBySysIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same capture as the other completion classes; no validation is done at construction.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As lookUpInmateBySysIDResponseReturn
            Get
                ' A cancelled call makes this throw InvalidOperationException, even if a result
                ' object was stored.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),lookUpInmateBySysIDResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class addInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Completion argument for the add call; its Result gives back an addInmateResponseReturn
        ''' as defined at the top of this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As addInmateResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' On success, yields an object whose RequestInformation and BookingResults come
                ' straight from the deserialized reply.
                Return CType(Me.results(0),addInmateResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lookUpInmateBySIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Completion argument whose Result is the lookUpInmateBySIDResponseReturn shape
            ' declared above.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As lookUpInmateBySIDResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the first element cast to lookUpInmateBySIDResponseReturn. Its
                ' BookingResults may still be Nothing when nothing matched.
                Return CType(Me.results(0),lookUpInmateBySIDResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getBookingsAfterDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Completion argument for the date-filtered bookings call, paired with
            ' getBookingsAfterDateResponseReturn above.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getBookingsAfterDateResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the typed response. Callers must still check its BookingResults array
                ' for Nothing before looping.
                Return CType(Me.results(0),getBookingsAfterDateResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getActiveBookingRecordsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Captures the outcome of the active-booking-records call, whose typed result class is
            ' declared earlier in this file.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getActiveBookingRecordsResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Hands back getActiveBookingRecordsResponseReturn after the error and
                ' cancellation check has passed.
                Return CType(Me.results(0),getActiveBookingRecordsResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lookUpAllInmatesByPinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Completion argument for the lookup that returns all matches, paired with
            ' lookUpAllInmatesByPinResponseReturn above.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As lookUpAllInmatesByPinResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned object carries every match in its BookingResults array, or Nothing
                ' when the reply held none.
                Return CType(Me.results(0),lookUpAllInmatesByPinResponseReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getBookingsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Completion argument for the general bookings call; its Result type is
            ' getBookingsResponseReturn.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As getBookingsResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the first stored result as getBookingsResponseReturn, after
                ' RaiseExceptionIfNecessary has confirmed a clean completion.
                Return CType(Me.results(0),getBookingsResponseReturn)
            End Get
        End Property
    End Class
    
End Namespace
