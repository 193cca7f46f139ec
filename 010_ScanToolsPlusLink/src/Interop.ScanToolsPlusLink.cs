/*
 * Receives scanning-manager event callbacks through the _IScanningManagerEvents interface and
 * hands each one to a delegate kept in a public field. Every interface method follows one pattern:
 * it checks its own delegate field, invokes it with the incoming argument if one is set, and
 * otherwise returns without doing anything. These thirty-one fields, plus one integer cookie, are
 * the only state; code that wires up listeners assigns or combines delegates into them, and the
 * constructor starts every field as null or zero. Events come in two families: the On-prefixed
 * ones carry specific payload types, and the rest all carry a ScanEventArgs.
 */
namespace ScanToolsPlusLink
{ 
    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so COM clients reach
    /// this object only through the interfaces it implements; FHidden marks the type as hidden in a
    /// type library so browsing tools do not list it.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(
         System.Runtime.InteropServices.ClassInterfaceType.None)] 
    [System.Runtime.InteropServices.TypeLibType(
         System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)] 
    public sealed class _IScanningManagerEvents_SinkHelper : _IScanningManagerEvents
    {
        /// <summary>
        /// Public so the subscribing side can store or combine handlers directly; a combined
        /// multicast delegate here calls each attached handler in the order they were combined.
        /// </summary>
        public _IScanningManagerEvents_OnDocCompleteEventHandler 
            m_OnDocCompleteDelegate;
        /// <summary>
        /// The DocOutput received from the event source is passed to the handlers unchanged; the
        /// sink adds no filtering or conversion of its own.
        /// </summary>
        public void OnDocComplete(DocOutput a)
        {
            // A null field means nobody subscribed, so the notification is dropped with no error;
            // an exception thrown by a handler is not caught here and goes back to whoever raised
            // the event.
            if (m_OnDocCompleteDelegate != null)
                     m_OnDocCompleteDelegate(a);
        }
        public _IScanningManagerEvents_OnSheetAtPrintHeadEventHandler
            m_OnSheetAtPrintHeadDelegate;
        /// <summary>
        /// Same forwarding pattern, with the SheetOutput argument handed on as received.
        /// </summary>
        public void OnSheetAtPrintHead(SheetOutput a)
        {
            if (m_OnSheetAtPrintHeadDelegate != null)
                    m_OnSheetAtPrintHeadDelegate(a);
        }
        public _IScanningManagerEvents_OnSessionCompleteEventHandler 
            m_OnSessionCompleteDelegate;
        /// <summary>
        /// Takes no argument, unlike SessionComplete further down, which carries a ScanEventArgs;
        /// the two use separate fields, so a handler attached to one never sees calls made to the
        /// other.
        /// </summary>
        public void OnSessionComplete()
        {
            if (m_OnSessionCompleteDelegate != null)
                m_OnSessionCompleteDelegate();
        }
        public _IScanningManagerEvents_OnScanErrorEventHandler 
            m_OnScanErrorDelegate;
        /// <summary>
        /// Kept apart from the ScanEventArgs-based ScanError below; a listener that wants both
        /// kinds of scan error must attach to both fields.
        /// </summary>
        public void OnScanError(scanErrors a)
        {
            if (m_OnScanErrorDelegate != null)
                m_OnScanErrorDelegate(a);
        }
        public _IScanningManagerEvents_OnGeneralErrorEventHandler 
            m_OnGeneralErrorDelegate;
        /// <summary>
        /// GeneralError has no ScanEventArgs-based counterpart in this class, so this is the only
        /// route for that payload.
        /// </summary>
        public void OnGeneralError(GeneralError a)
        {
            if (m_OnGeneralErrorDelegate != null)
                m_OnGeneralErrorDelegate(a);
        }
        public _IScanningManagerEvents_OnDiagDataAvailableEventHandler 
            m_OnDiagDataAvailableDelegate;
        /// <summary>
        /// The omrBuffer goes through untouched, and DiagDataAvailable further down is a separate
        /// callback with its own field.
        /// </summary>
        public void OnDiagDataAvailable(omrBuffer a)
        {
            if (m_OnDiagDataAvailableDelegate != null)
                m_OnDiagDataAvailableDelegate(a);
        }
        public _IScanningManagerEvents_OnScannerButtonPressedEventHandler 
            m_OnScannerButtonPressedDelegate;
        /// <summary>
        /// The button value arrives as a plain int and is forwarded as is; nothing here checks or
        /// translates it.
        /// </summary>
        public void OnScannerButtonPressed(int a)
        {
            if (m_OnScannerButtonPressedDelegate != null)
                m_OnScannerButtonPressedDelegate(a);
        }
        public _IScanningManagerEvents_SessionInitEventHandler 
            m_SessionInitDelegate;
        /// <summary>
        /// From here on every callback carries a ScanEventArgs, and each method forwards it
        /// unchanged to the matching delegate field.
        /// </summary>
        public void SessionInit(ScanEventArgs a)
        {
            if (m_SessionInitDelegate != null)
                  m_SessionInitDelegate(a);
        }
        public _IScanningManagerEvents_SheetAcquiredEventHandler 
            m_SheetAcquiredDelegate;
        public void SheetAcquired(ScanEventArgs a)
        {
            if (m_SheetAcquiredDelegate != null)
                   m_SheetAcquiredDelegate(a);
        }
        public _IScanningManagerEvents_FormIdentifiedEventHandler 
            m_FormIdentifiedDelegate;
        public void FormIdentified(ScanEventArgs a)
        {
            if (m_FormIdentifiedDelegate != null)
                  m_FormIdentifiedDelegate(a);
        }
        public _IScanningManagerEvents_ResolvedEventHandler 
            m_ResolvedDelegate;
        public void Resolved(ScanEventArgs a)
        {
            if (m_ResolvedDelegate != null)
                m_ResolvedDelegate(a);
        }
        public _IScanningManagerEvents_PreScoreEventHandler 
            m_PreScoreDelegate;
        public void PreScore(ScanEventArgs a)
        {
            if (m_PreScoreDelegate != null)
                  m_PreScoreDelegate(a);
        }
        public _IScanningManagerEvents_XPrintEventHandler 
            m_XPrintDelegate;
        public void XPrint(ScanEventArgs a)
        {
            if (m_XPrintDelegate != null)
                   m_XPrintDelegate(a);
        }
        public _IScanningManagerEvents_ClipEventHandler 
            m_ClipDelegate;
        public void Clip(ScanEventArgs a)
        {
            if (m_ClipDelegate != null)
                 m_ClipDelegate(a);
        }
        public _IScanningManagerEvents_DocStackedEventHandler 
            m_DocStackedDelegate;
        public void DocStacked(ScanEventArgs a)
        {
            if (m_DocStackedDelegate!=null)
                m_DocStackedDelegate(a);
        }
        public _IScanningManagerEvents_DocCompleteEventHandler 
            m_DocCompleteDelegate;
        /// <summary>
        /// Not the same as OnDocComplete at the top: that one carries a DocOutput, this one a
        /// ScanEventArgs, and each has its own field.
        /// </summary>
        public void DocComplete(ScanEventArgs a)
        {
            if (m_DocCompleteDelegate != null)
                   m_DocCompleteDelegate(a);
        }
        public _IScanningManagerEvents_DocRejectedEventHandler 
            m_DocRejectedDelegate;
        public void DocRejected(ScanEventArgs a)
        {
            if (m_DocRejectedDelegate != null)
                m_DocRejectedDelegate(a);
        }
        public _IScanningManagerEvents_DiagDataAvailableEventHandler 
            m_DiagDataAvailableDelegate;
        public void DiagDataAvailable(ScanEventArgs a)
        {
            if (m_DiagDataAvailableDelegate != null)
                m_DiagDataAvailableDelegate(a);
        }
        public _IScanningManagerEvents_ServerMessageBoxEventHandler 
            m_ServerMessageBoxDelegate;
        public void ServerMessageBox(ScanEventArgs a)
        {
            if (m_ServerMessageBoxDelegate != null)
                m_ServerMessageBoxDelegate(a);
        }
        public _IScanningManagerEvents_ScanErrorEventHandler 
            m_ScanErrorDelegate;
        /// <summary>
        /// Counterpart of OnScanError; the two are never merged, so subscribing to this one alone
        /// misses errors raised through the other callback.
        /// </summary>
        public void ScanError(ScanEventArgs a)
        {
            if (m_ScanErrorDelegate != null)
                m_ScanErrorDelegate(a);
        }
        public _IScanningManagerEvents_ScannerButtonPressedEventHandler 
            m_ScannerButtonPressedDelegate;
        /// <summary>
        /// Counterpart of OnScannerButtonPressed, which receives a bare int instead of a
        /// ScanEventArgs.
        /// </summary>
        public void ScannerButtonPressed(ScanEventArgs a)
        {
            if (m_ScannerButtonPressedDelegate != null)
                m_ScannerButtonPressedDelegate(a);
        }
        public _IScanningManagerEvents_SessionCompleteEventHandler 
            m_SessionCompleteDelegate;
        /// <summary>
        /// Counterpart of the argument-less OnSessionComplete; a handler attached here never sees
        /// calls made to that one.
        /// </summary>
        public void SessionComplete(ScanEventArgs a)
        {
            if (m_SessionCompleteDelegate != null)
                m_SessionCompleteDelegate(a);
        }
        public _IScanningManagerEvents_DocInitEventHandler 
            m_DocInitDelegate;
        public void DocInit(ScanEventArgs a)
        {
            if (m_DocInitDelegate != null)
                m_DocInitDelegate(a);
        }
        public _IScanningManagerEvents_DocCancelledEventHandler 
            m_DocCancelledDelegate;
        public void DocCancelled(ScanEventArgs a)
        {
            if (m_DocCancelledDelegate != null)
                m_DocCancelledDelegate(a);
        }
        public _IScanningManagerEvents_PreTerminateEventHandler 
            m_PreTerminateDelegate;
        public void PreTerminate(ScanEventArgs a)
        {
            if (m_PreTerminateDelegate != null)
                m_PreTerminateDelegate(a);
        }
        public _IScanningManagerEvents_SheetStackedEventHandler 
            m_SheetStackedDelegate;
        public void SheetStacked(ScanEventArgs a)
        {
            if (m_SheetStackedDelegate != null)
                m_SheetStackedDelegate(a);
        }
        public _IScanningManagerEvents_SheetCancelledEventHandler 
            m_SheetCancelledDelegate;
        public void SheetCancelled(ScanEventArgs a)
        {
            if (m_SheetCancelledDelegate != null)
                m_SheetCancelledDelegate(a);
        }
        public _IScanningManagerEvents_SheetInitEventHandler 
            m_SheetInitDelegate;
        public void SheetInit(ScanEventArgs a)
        {
            if (m_SheetInitDelegate != null)
                m_SheetInitDelegate(a);
        }
        public _IScanningManagerEvents_SheetCompleteEventHandler 
            m_SheetCompleteDelegate;
        public void SheetComplete(ScanEventArgs a)
        {
            if (m_SheetCompleteDelegate != null)
                m_SheetCompleteDelegate(a);
        }
        public _IScanningManagerEvents_ScannerSearchEventHandler 
            m_ScannerSearchDelegate;
        public void ScannerSearch(ScanEventArgs a)
        {
            if (m_ScannerSearchDelegate != null)
                m_ScannerSearchDelegate(a);
        }
        public _IScanningManagerEvents_ScannerFoundEventHandler 
            m_ScannerFoundDelegate;
        public void ScannerFound(ScanEventArgs a)
        {
            if (m_ScannerFoundDelegate != null)
                m_ScannerFoundDelegate(a);
        }
        /// <summary>
        /// Starts at 0; no method in this class reads or changes it, so it holds whatever value the
        /// connecting code assigns.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in the same assembly can create a sink; outside code gets one
        /// only through that assembly.
        /// </summary>
        internal _IScanningManagerEvents_SinkHelper()
        {
            // These assignments repeat the defaults the runtime already gives fields, so a fresh
            // sink forwards nothing until a field is assigned; adding an event to the interface
            // needs its own field, forwarding method and a line in this list.
            m_dwCookie = 0;
            m_OnDocCompleteDelegate = null;
            m_OnSheetAtPrintHeadDelegate = null;
            m_OnSessionCompleteDelegate = null;
            m_OnScanErrorDelegate = null;
            m_OnGeneralErrorDelegate = null;
            m_OnDiagDataAvailableDelegate = null;
            m_OnScannerButtonPressedDelegate = null;
            m_SessionInitDelegate = null;
            m_SheetAcquiredDelegate = null;
            m_FormIdentifiedDelegate = null;
            m_ResolvedDelegate = null;
            m_PreScoreDelegate = null;
            m_XPrintDelegate = null;
            m_ClipDelegate = null;
            m_DocStackedDelegate = null;
            m_DocCompleteDelegate = null;
            m_DocRejectedDelegate = null;
            m_DiagDataAvailableDelegate = null;
            m_ServerMessageBoxDelegate = null;
            m_ScanErrorDelegate = null;
            m_ScannerButtonPressedDelegate = null;
            m_SessionCompleteDelegate = null;
            m_DocInitDelegate = null;
            m_DocCancelledDelegate = null;
            m_PreTerminateDelegate = null;
            m_SheetStackedDelegate = null;
            m_SheetCancelledDelegate = null;
            m_SheetInitDelegate = null;
            m_SheetCompleteDelegate = null;
            m_ScannerSearchDelegate = null;
            m_ScannerFoundDelegate = null;
        }
    };

}//end of namespace ScanToolsPlusLink
