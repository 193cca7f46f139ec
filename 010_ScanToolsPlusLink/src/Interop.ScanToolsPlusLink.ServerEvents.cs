/*
 * Connects COM connection-point events to .NET delegates. A sink helper implements a COM event
 * interface. When the COM source calls one of its methods, the sink invokes the delegate in the
 * matching field, if that field is set. The event provider wraps an object that must be castable
 * to IConnectionPointContainer and finds its connection point lazily on the first handler add. It
 * then advises a new sink per added handler and keeps each cookie so that sink can be unadvised
 * later. Removing the last sink or disposing releases the connection point, a later add looks it
 * up again, and add, remove and dispose all lock on the provider instance.
 */
namespace ScanToolsPlusLink {
    using System.Runtime.InteropServices;
    
    
    // Event Interface Wrapper: ScanToolsPlusLink._IServerEvents_SinkHelper
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _IServerEvents_SinkHelper : _IServerEvents {
        
        /// <summary>
        /// The one handler this sink forwards to. Each add on the provider creates its own sink
        /// holding exactly one handler, so a null here means the sink raises nothing.
        /// </summary>
        public _IServerEvents_LoadManagedUserExitEventHandler m_LoadManagedUserExitDelegate;
        
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this sink. The provider hands it back to
        /// Unadvise to detach exactly this sink; it stays zero until the provider stores the real
        /// value after advising.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Called by the COM event source through the connection point. With no delegate assigned,
        /// the call does nothing. That also covers the moment between Advise and the provider
        /// assigning the handler.
        /// </summary>
        public void LoadManagedUserExit() {
            if ((this.m_LoadManagedUserExitDelegate != null)) {
                // An exception thrown by the handler propagates out of this call back to the COM
                // caller.
                this.m_LoadManagedUserExitDelegate();
            }
        }
        
        /// <summary>
        /// Internal, so only code in this assembly, such as the provider's add method, creates
        /// sinks. A new sink starts with no cookie and no handler.
        /// </summary>
        internal _IServerEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_LoadManagedUserExitDelegate = null;
        }
    }
    
    // Event Interface Wrapper: ScanToolsPlusLink._IServerEvents_EventProvider
    internal sealed partial class _IServerEvents_EventProvider : _IServerEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Source object given to the constructor. It is kept for the provider's lifetime so Init
        /// can look the connection point up again after it has been released.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per successful add, in add order. It is null before the first add,
        /// and again after the last sink is removed or after Dispose, which is why remove tests it
        /// for null.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means not yet connected or already released. Add uses this null test to decide
        /// whether Init must run first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Called from add while the provider lock is held. It resolves the connection point from
        /// the container and starts an empty sink list, so afterwards both fields that add relies
        /// on are non-null.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP;
            System.Guid g;
            // These 16 bytes form the GUID passed to FindConnectionPoint. The container returns
            // the connection point registered under that identifier.
            byte[] bytes = new byte[16] {130, 56, 231, 141, 84, 0, 239, 66, 172, 112, 233, 25, 181, 127, 59, 147};
            g = new System.Guid(bytes);
            // A failing HRESULT from this call surfaces as an exception before either field is
            // assigned. The connection point then stays null and the next add runs Init again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pCP));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Runs when a handler is attached to the LoadManagedUserExit event. Each call advises a
        /// new sink, so attaching the same handler twice gives two sinks, two callbacks per event
        /// and the need for two removes.
        /// </summary>
        public void add_LoadManagedUserExit(_IServerEvents_LoadManagedUserExitEventHandler handler) {
            _IServerEvents_SinkHelper sinkHelper;
            int cookie;
            // The lock covers the lazy Init, the Advise and the list update together. Concurrent
            // add, remove and Dispose calls therefore never see the connection point and the sink
            // list out of step.
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    Init();
                }
                sinkHelper = new _IServerEvents_SinkHelper();
                cookie = 0;
                // Advise registers the sink with the COM source and returns its cookie. The
                // handler is assigned only afterwards, and if Advise throws, the sink is never
                // added to the list.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_LoadManagedUserExitDelegate = handler;
                // The sink is listed only after a successful Advise, so every listed sink has a
                // live cookie for a later Unadvise.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Detaches one sink whose handler equals the given one, comparing delegates by target and
        /// method. Only the first match in add order is removed. An unknown handler, or a call when
        /// no sinks exist, does nothing.
        /// </summary>
        public void remove_LoadManagedUserExit(_IServerEvents_LoadManagedUserExitEventHandler handler) {
            int index;
            int count;
            _IServerEvents_SinkHelper sinkHelper;
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    // count is read before removal, so count == 1 below means this was the only
                    // sink and the list is now empty. Example: with two sinks, removing either
                    // sees count 2 and keeps the connection point; removing the remaining one
                    // later sees count 1 and releases it.
                    count = this.m_aEventSinkHelpers.Count;
                    for (index = 0; (index < count); index = (index + 1)) {
                        sinkHelper = ((_IServerEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_LoadManagedUserExitDelegate != null) 
                                    && sinkHelper.m_LoadManagedUserExitDelegate.Equals(handler))) {
                            // The loop breaks right after this removal, so the shifted indices of
                            // later items are never visited.
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise takes the cookie stored at add time and stops the COM
                            // source from calling this sink.
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1)) {
                                // Releasing the runtime wrapper and nulling both fields puts the
                                // provider back in its initial state. The next add then calls Init
                                // and finds the connection point again through the retained
                                // container.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Only stores the source. The cast throws InvalidCastException if the object does not
        /// support IConnectionPointContainer, and no connection point lookup happens until the
        /// first add.
        /// </summary>
        public _IServerEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Every attached sink is unadvised and the connection point released here. SuppressFinalize
        /// then keeps the garbage collector from running the finalizer afterwards.
        /// </summary>
        public void Dispose() {
            lock (this) {
                // Skipped when nothing was ever added or the last sink was already removed. A
                // second Dispose therefore does nothing here.
                if ((this.m_ConnectionPoint != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1)) {
                        _IServerEvents_SinkHelper sinkHelper = ((_IServerEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Each sink is unadvised by its cookie, while its delegate stays on the
                        // sink object. The list is then dropped as a whole rather than emptied
                        // item by item.
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    // As after the last remove, a later add would run Init again and reconnect,
                    // because the container reference is kept.
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            System.GC.SuppressFinalize(this);
        }
    }
    
    // Event Interface Wrapper: ScanToolsPlusLink._IScanningManagerEvents_SinkHelper
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _IScanningManagerEvents_SinkHelper : _IScanningManagerEvents {
        
        /// <summary>
        /// Each delegate field holds the handler for the event method of the same name. One sink
        /// can carry handlers for several events at once, and methods whose field is unset do
        /// nothing.
        /// </summary>
        public _IScanningManagerEvents_OnDocCompleteEventHandler m_OnDocCompleteDelegate;
        
        public _IScanningManagerEvents_OnSheetAtPrintHeadEventHandler m_OnSheetAtPrintHeadDelegate;
        
        public _IScanningManagerEvents_OnSessionCompleteEventHandler m_OnSessionCompleteDelegate;
        
        public _IScanningManagerEvents_OnScanErrorEventHandler m_OnScanErrorDelegate;
        
        public _IScanningManagerEvents_OnGeneralErrorEventHandler m_OnGeneralErrorDelegate;
        
        public _IScanningManagerEvents_OnDiagDataAvailableEventHandler m_OnDiagDataAvailableDelegate;
        
        public _IScanningManagerEvents_OnScannerButtonPressedEventHandler m_OnScannerButtonPressedDelegate;
        
        public _IScanningManagerEvents_SessionInitEventHandler m_SessionInitDelegate;
        
        public _IScanningManagerEvents_SheetAcquiredEventHandler m_SheetAcquiredDelegate;
        
        public _IScanningManagerEvents_FormIdentifiedEventHandler m_FormIdentifiedDelegate;
        
        public _IScanningManagerEvents_ResolvedEventHandler m_ResolvedDelegate;
        
        public _IScanningManagerEvents_PreScoreEventHandler m_PreScoreDelegate;
        
        public _IScanningManagerEvents_XPrintEventHandler m_XPrintDelegate;
        
        public _IScanningManagerEvents_ClipEventHandler m_ClipDelegate;
        
        public _IScanningManagerEvents_DocStackedEventHandler m_DocStackedDelegate;
        
        public _IScanningManagerEvents_DocCompleteEventHandler m_DocCompleteDelegate;
        
        public _IScanningManagerEvents_DocRejectedEventHandler m_DocRejectedDelegate;
        
        public _IScanningManagerEvents_DiagDataAvailableEventHandler m_DiagDataAvailableDelegate;
        
        public _IScanningManagerEvents_ServerMessageBoxEventHandler m_ServerMessageBoxDelegate;
        
        public _IScanningManagerEvents_ScanErrorEventHandler m_ScanErrorDelegate;
        
        public _IScanningManagerEvents_ScannerButtonPressedEventHandler m_ScannerButtonPressedDelegate;
        
        public _IScanningManagerEvents_SessionCompleteEventHandler m_SessionCompleteDelegate;
        
        public _IScanningManagerEvents_DocInitEventHandler m_DocInitDelegate;
        
        public _IScanningManagerEvents_DocCancelledEventHandler m_DocCancelledDelegate;
        
        public _IScanningManagerEvents_PreTerminateEventHandler m_PreTerminateDelegate;
        
        public _IScanningManagerEvents_SheetStackedEventHandler m_SheetStackedDelegate;
        
        public _IScanningManagerEvents_SheetCancelledEventHandler m_SheetCancelledDelegate;
        
        public _IScanningManagerEvents_SheetInitEventHandler m_SheetInitDelegate;
        
        public _IScanningManagerEvents_SheetCompleteEventHandler m_SheetCompleteDelegate;
        
        public _IScanningManagerEvents_ScannerSearchEventHandler m_ScannerSearchDelegate;
        
        public _IScanningManagerEvents_ScannerFoundEventHandler m_ScannerFoundDelegate;
        
        public _IScanningManagerEvents_WaitEventHandler m_WaitDelegate;
        
        public _IScanningManagerEvents_ScannerSearchCompleteEventHandler m_ScannerSearchCompleteDelegate;
        
        /// <summary>
        /// Advise cookie for this sink. It is zero from the constructor until assigned through this
        /// public field.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// OnDocComplete carries a DocOutput and goes only to its own field. DocComplete below
        /// takes ScanEventArgs and has a separate field, so a handler on one never receives calls
        /// made to the other.
        /// </summary>
        public void OnDocComplete(DocOutput OutputDoc) {
            if ((this.m_OnDocCompleteDelegate != null)) {
                this.m_OnDocCompleteDelegate(OutputDoc);
            }
        }
        
        public void OnSheetAtPrintHead(SheetOutput OutputSheet) {
            if ((this.m_OnSheetAtPrintHeadDelegate != null)) {
                this.m_OnSheetAtPrintHeadDelegate(OutputSheet);
            }
        }
        
        /// <summary>
        /// Takes no arguments. SessionComplete, by contrast, forwards ScanEventArgs through a
        /// separate delegate.
        /// </summary>
        public void OnSessionComplete() {
            if ((this.m_OnSessionCompleteDelegate != null)) {
                this.m_OnSessionCompleteDelegate();
            }
        }
        
        /// <summary>
        /// Receives a scanErrors value. ScanError below is a distinct event carrying ScanEventArgs.
        /// </summary>
        public void OnScanError(scanErrors eventArgs) {
            if ((this.m_OnScanErrorDelegate != null)) {
                this.m_OnScanErrorDelegate(eventArgs);
            }
        }
        
        public void OnGeneralError(GeneralError _idrcError) {
            if ((this.m_OnGeneralErrorDelegate != null)) {
                this.m_OnGeneralErrorDelegate(_idrcError);
            }
        }
        
        /// <summary>
        /// Forwards an omrBuffer. DiagDataAvailable is a separate event with its own field and
        /// argument type.
        /// </summary>
        public void OnDiagDataAvailable(omrBuffer buffer) {
            if ((this.m_OnDiagDataAvailableDelegate != null)) {
                this.m_OnDiagDataAvailableDelegate(buffer);
            }
        }
        
        /// <summary>
        /// Passes the button number as a plain int. ScannerButtonPressed instead passes
        /// ScanEventArgs to a different delegate.
        /// </summary>
        public void OnScannerButtonPressed(int ButtonNumber) {
            if ((this.m_OnScannerButtonPressedDelegate != null)) {
                this.m_OnScannerButtonPressedDelegate(ButtonNumber);
            }
        }
        
        /// <summary>
        /// This method and every event method after it take ScanEventArgs, so their handlers differ
        /// only by which field holds them.
        /// </summary>
        public void SessionInit(ScanEventArgs eventArgs) {
            if ((this.m_SessionInitDelegate != null)) {
                this.m_SessionInitDelegate(eventArgs);
            }
        }
        
        public void SheetAcquired(ScanEventArgs eventArgs) {
            if ((this.m_SheetAcquiredDelegate != null)) {
                this.m_SheetAcquiredDelegate(eventArgs);
            }
        }
        
        public void FormIdentified(ScanEventArgs eventArgs) {
            if ((this.m_FormIdentifiedDelegate != null)) {
                this.m_FormIdentifiedDelegate(eventArgs);
            }
        }
        
        public void Resolved(ScanEventArgs eventArgs) {
            if ((this.m_ResolvedDelegate != null)) {
                this.m_ResolvedDelegate(eventArgs);
            }
        }
        
        public void PreScore(ScanEventArgs eventArgs) {
            if ((this.m_PreScoreDelegate != null)) {
                this.m_PreScoreDelegate(eventArgs);
            }
        }
        
        public void XPrint(ScanEventArgs eventArgs) {
            if ((this.m_XPrintDelegate != null)) {
                this.m_XPrintDelegate(eventArgs);
            }
        }
        
        public void Clip(ScanEventArgs eventArgs) {
            if ((this.m_ClipDelegate != null)) {
                this.m_ClipDelegate(eventArgs);
            }
        }
        
        public void DocStacked(ScanEventArgs eventArgs) {
            if ((this.m_DocStackedDelegate != null)) {
                this.m_DocStackedDelegate(eventArgs);
            }
        }
        
        /// <summary>
        /// Distinct from OnDocComplete above; the COM source decides which of the two it calls.
        /// </summary>
        public void DocComplete(ScanEventArgs eventArgs) {
            if ((this.m_DocCompleteDelegate != null)) {
                this.m_DocCompleteDelegate(eventArgs);
            }
        }
        
        public void DocRejected(ScanEventArgs eventArgs) {
            if ((this.m_DocRejectedDelegate != null)) {
                this.m_DocRejectedDelegate(eventArgs);
            }
        }
        
        public void DiagDataAvailable(ScanEventArgs eventArgs) {
            if ((this.m_DiagDataAvailableDelegate != null)) {
                this.m_DiagDataAvailableDelegate(eventArgs);
            }
        }
        
        public void ServerMessageBox(ScanEventArgs eventArgs) {
            if ((this.m_ServerMessageBoxDelegate != null)) {
                this.m_ServerMessageBoxDelegate(eventArgs);
            }
        }
        
        /// <summary>
        /// Paired by name with OnScanError but routed to m_ScanErrorDelegate, so each needs its own
        /// handler.
        /// </summary>
        public void ScanError(ScanEventArgs eventArgs) {
            if ((this.m_ScanErrorDelegate != null)) {
                this.m_ScanErrorDelegate(eventArgs);
            }
        }
        
        public void ScannerButtonPressed(ScanEventArgs eventArgs) {
            if ((this.m_ScannerButtonPressedDelegate != null)) {
                this.m_ScannerButtonPressedDelegate(eventArgs);
            }
        }
        
        public void SessionComplete(ScanEventArgs eventArgs) {
            if ((this.m_SessionCompleteDelegate != null)) {
                this.m_SessionCompleteDelegate(eventArgs);
            }
        }
        
        public void DocInit(ScanEventArgs eventArgs) {
            if ((this.m_DocInitDelegate != null)) {
                this.m_DocInitDelegate(eventArgs);
            }
        }
        
        public void DocCancelled(ScanEventArgs eventArgs) {
            if ((this.m_DocCancelledDelegate != null)) {
                this.m_DocCancelledDelegate(eventArgs);
            }
        }
        
        /// <summary>
        /// Like every method here, it only forwards the arguments and does nothing itself when its
        /// field is null.
        /// </summary>
        public void PreTerminate(ScanEventArgs eventArgs) {
            if ((this.m_PreTerminateDelegate != null)) {
                this.m_PreTerminateDelegate(eventArgs);
            }
        }
        
        public void SheetStacked(ScanEventArgs eventArgs) {
            if ((this.m_SheetStackedDelegate != null)) {
                this.m_SheetStackedDelegate(eventArgs);
            }
        }
        
        public void SheetCancelled(ScanEventArgs eventArgs) {
            if ((this.m_SheetCancelledDelegate != null)) {
                this.m_SheetCancelledDelegate(eventArgs);
            }
        }
        
        public void SheetInit(ScanEventArgs eventArgs) {
            if ((this.m_SheetInitDelegate != null)) {
                this.m_SheetInitDelegate(eventArgs);
            }
        }
        
        public void SheetComplete(ScanEventArgs eventArgs) {
            if ((this.m_SheetCompleteDelegate != null)) {
                this.m_SheetCompleteDelegate(eventArgs);
            }
        }
        
        public void ScannerSearch(ScanEventArgs eventArgs) {
            if ((this.m_ScannerSearchDelegate != null)) {
                this.m_ScannerSearchDelegate(eventArgs);
            }
        }
        
        public void ScannerFound(ScanEventArgs eventArgs) {
            if ((this.m_ScannerFoundDelegate != null)) {
                this.m_ScannerFoundDelegate(eventArgs);
            }
        }
        
        public void Wait(ScanEventArgs eventArgs) {
            if ((this.m_WaitDelegate != null)) {
                this.m_WaitDelegate(eventArgs);
            }
        }
        
        /// <summary>
        /// Last of the forwarding methods. Its handler sees exactly the ScanEventArgs object the
        /// COM source passed in.
        /// </summary>
        public void ScannerSearchComplete(ScanEventArgs eventArgs) {
            if ((this.m_ScannerSearchCompleteDelegate != null)) {
                this.m_ScannerSearchCompleteDelegate(eventArgs);
            }
        }
        
        /// <summary>
        /// Internal, like the other sink. It clears the cookie and every delegate field, so a new
        /// sink forwards nothing until a handler field is assigned.
        /// </summary>
        internal _IScanningManagerEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnDocCompleteDelegate = null;
            this.m_OnSheetAtPrintHeadDelegate = null;
            this.m_OnSessionCompleteDelegate = null;
            this.m_OnScanErrorDelegate = null;
            this.m_OnGeneralErrorDelegate = null;
            this.m_OnDiagDataAvailableDelegate = null;
            this.m_OnScannerButtonPressedDelegate = null;
            this.m_SessionInitDelegate = null;
            this.m_SheetAcquiredDelegate = null;
            this.m_FormIdentifiedDelegate = null;
            this.m_ResolvedDelegate = null;
            this.m_PreScoreDelegate = null;
            this.m_XPrintDelegate = null;
            this.m_ClipDelegate = null;
            this.m_DocStackedDelegate = null;
            this.m_DocCompleteDelegate = null;
            this.m_DocRejectedDelegate = null;
            this.m_DiagDataAvailableDelegate = null;
            this.m_ServerMessageBoxDelegate = null;
            this.m_ScanErrorDelegate = null;
            this.m_ScannerButtonPressedDelegate = null;
            this.m_SessionCompleteDelegate = null;
            this.m_DocInitDelegate = null;
            this.m_DocCancelledDelegate = null;
            this.m_PreTerminateDelegate = null;
            this.m_SheetStackedDelegate = null;
            this.m_SheetCancelledDelegate = null;
            this.m_SheetInitDelegate = null;
            this.m_SheetCompleteDelegate = null;
            this.m_ScannerSearchDelegate = null;
            this.m_ScannerFoundDelegate = null;
            this.m_WaitDelegate = null;
            this.m_ScannerSearchCompleteDelegate = null;
        }
    }
}
