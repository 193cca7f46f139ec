' Declares the completion delegates for the asynchronous operations of the OMS booking web service
' proxy: picture loads, lookups by each identifier, booking, release and image queries, and the
' add, update and booking calls. Each delegate fixes its own CompletedEventArgs type, so an
' operation's completed event accepts only a handler written for that operation. These
' System.Web.Services proxies raise such events through the synchronization context captured when
' the Async call starts. In a forms application the handler therefore runs on the thread that
' started the call, and without a context it runs on a pool thread.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace OMSBookingService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub loadInmatePicturesCompletedEventHandler(ByVal sender As Object, ByVal e As loadInmatePicturesCompletedEventArgs)
    
    ''' <summary>
    ''' Loading one picture by pose and loading all pictures are separate operations, each with its
    ''' own result type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub loadInmatePictureByPoseCompletedEventHandler(ByVal sender As Object, ByVal e As loadInmatePictureByPoseCompletedEventArgs)
    
    ''' <summary>
    ''' A caller that needs the booking number must wait for this event; the Async call itself
    ''' returns nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getNextBookingNumberCompletedEventHandler(ByVal sender As Object, ByVal e As getNextBookingNumberCompletedEventArgs)
    
    ''' <summary>
    ''' getReleasesAfterDateBySystemDate is its own operation beside getReleasesAfterDate, so moving
    ''' between them changes both the call and the handler type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getReleasesAfterDateBySystemDateCompletedEventHandler(ByVal sender As Object, ByVal e As getReleasesAfterDateBySystemDateCompletedEventArgs)
    
    ''' <summary>
    ''' The lookUpAll forms for PCP and PIN are separate from the single lookUpInmateBy forms, and
    ''' neither form's handler fits the other's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub lookUpAllInmatesByPCPCompletedEventHandler(ByVal sender As Object, ByVal e As lookUpAllInmatesByPCPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getBookingsAfterDateBySystemDateCompletedEventHandler(ByVal sender As Object, ByVal e As getBookingsAfterDateBySystemDateCompletedEventArgs)
    
    ''' <summary>
    ''' getActiveBookingsSimple, getActiveBookings and getActiveBookingRecords each complete through
    ''' their own delegate; handlers are not shared between them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getActiveBookingsSimpleCompletedEventHandler(ByVal sender As Object, ByVal e As getActiveBookingsSimpleCompletedEventArgs)
    
    ''' <summary>
    ''' addUpdateInmate2 and addUpdateInmate are distinct operations with distinct argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub addUpdateInmate2CompletedEventHandler(ByVal sender As Object, ByVal e As addUpdateInmate2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getReleasesCompletedEventHandler(ByVal sender As Object, ByVal e As getReleasesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub lookUpInmateByPCPCompletedEventHandler(ByVal sender As Object, ByVal e As lookUpInmateByPCPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getReleasesAfterDateCompletedEventHandler(ByVal sender As Object, ByVal e As getReleasesAfterDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getActiveBookingsCompletedEventHandler(ByVal sender As Object, ByVal e As getActiveBookingsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub loadInmatePicturesBySysidCompletedEventHandler(ByVal sender As Object, ByVal e As loadInmatePicturesBySysidCompletedEventArgs)
    
    ''' <summary>
    ''' Each of the six kinds in inmateIdentifierTypeEnum also has its own lookUpInmateBy delegate,
    ''' by PCP, PIN, SysID, SID, FBIID and CID. This one covers the lookup that takes the identifier
    ''' kind as a parameter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub lookUpInmateByInmateIdentifierCompletedEventHandler(ByVal sender As Object, ByVal e As lookUpInmateByInmateIdentifierCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub lookUpInmateByPinCompletedEventHandler(ByVal sender As Object, ByVal e As lookUpInmateByPinCompletedEventArgs)
    
    ''' <summary>
    ''' getImagesAfterDate and getImages complete through separate delegates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getImagesAfterDateCompletedEventHandler(ByVal sender As Object, ByVal e As getImagesAfterDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub lookUpInmateBySysIDCompletedEventHandler(ByVal sender As Object, ByVal e As lookUpInmateBySysIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub addInmateCompletedEventHandler(ByVal sender As Object, ByVal e As addInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub lookUpInmateBySIDCompletedEventHandler(ByVal sender As Object, ByVal e As lookUpInmateBySIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getBookingsAfterDateCompletedEventHandler(ByVal sender As Object, ByVal e As getBookingsAfterDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getActiveBookingRecordsCompletedEventHandler(ByVal sender As Object, ByVal e As getActiveBookingRecordsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub lookUpAllInmatesByPinCompletedEventHandler(ByVal sender As Object, ByVal e As lookUpAllInmatesByPinCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getBookingsCompletedEventHandler(ByVal sender As Object, ByVal e As getBookingsCompletedEventArgs)
    
    ''' <summary>
    ''' bookNewInmate and bookNewInmateWithTranslation are separate operations, each with its own
    ''' completion type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub bookNewInmateCompletedEventHandler(ByVal sender As Object, ByVal e As bookNewInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub lookUpInmateByFBIIDCompletedEventHandler(ByVal sender As Object, ByVal e As lookUpInmateByFBIIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getImagesCompletedEventHandler(ByVal sender As Object, ByVal e As getImagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub addUpdateInmateCompletedEventHandler(ByVal sender As Object, ByVal e As addUpdateInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub bookNewInmateWithTranslationCompletedEventHandler(ByVal sender As Object, ByVal e As bookNewInmateWithTranslationCompletedEventArgs)
    
    ''' <summary>
    ''' Completion of the CID lookup. Its result, like every result here, is only valid when the
    ''' arguments report no error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub lookUpInmateByCIDCompletedEventHandler(ByVal sender As Object, ByVal e As lookUpInmateByCIDCompletedEventArgs)
End Namespace
