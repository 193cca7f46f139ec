' Typed completion arguments for the event-based CreditAccount and GetAccountInformation calls.
' Each class stores the raw results array it is given. Its Result getter first throws if the call
' failed or was cancelled, and only then casts the first element to the operation's response type.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CalbemexProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreditAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array from the SOAP call; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly, such as the client's completion callback, can
        ''' create these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CreditAccountResponse1
            Get
                ' RaiseExceptionIfNecessary throws when the call failed or was cancelled, so the
                ' cast below runs only for a completed call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CreditAccountResponse1)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAccountInformationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same shape as the args above, but for GetAccountInformation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetAccountInformationResponse1
            Get
                ' Throws on error or cancellation before the results array is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAccountInformationResponse1)
            End Get
        End Property
    End Class
    
End Namespace
