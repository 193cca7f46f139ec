' Declares the callback signatures for the asynchronous completion of each Lattice PIN and
' debit-balance call. These cover adding, changing, looking up and updating a PIN, in plain and II
' forms, and reading or updating a PIN's debit balance. LatticeDebitRealtimeTimeIO makes its
' balance and PIN calls synchronously through ILatticeDebitTimeService, so it attaches none of
' these handlers. Option Strict Off permits implicit narrowing and late binding here.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace LatticeDebitTimeProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LatticeAddPinCompletedEventHandler(ByVal sender As Object, ByVal e As LatticeAddPinCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LatticeAddPinIICompletedEventHandler(ByVal sender As Object, ByVal e As LatticeAddPinIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LatticeChangePinCompletedEventHandler(ByVal sender As Object, ByVal e As LatticeChangePinCompletedEventArgs)
    
    ''' <summary>
    ''' Completion of the balance lookup, which DebitInquiry makes synchronously; there a found
    ''' PIN's balance becomes the return value and a missing PIN gives -1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LatticeGetPinDebitBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As LatticeGetPinDebitBalanceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LatticeGetPinInfoCompletedEventHandler(ByVal sender As Object, ByVal e As LatticeGetPinInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LatticeGetPinInfoIICompletedEventHandler(ByVal sender As Object, ByVal e As LatticeGetPinInfoIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LatticeUpdatePinCompletedEventHandler(ByVal sender As Object, ByVal e As LatticeUpdatePinCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LatticeUpdatePinIICompletedEventHandler(ByVal sender As Object, ByVal e As LatticeUpdatePinIICompletedEventArgs)
    
    ''' <summary>
    ''' Completion of the balance change that ExecuteTransaction sends synchronously; a negative
    ''' amount there takes balance off, as GetRefund does with the whole balance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LatticeUpdatePinDebitBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As LatticeUpdatePinDebitBalanceCompletedEventArgs)
End Namespace
