/*
 * Receives the scanning manager's event calls through the _IScanningManagerEvents interface and
 * hands each one to a delegate stored in a public field of the same name. The class holds no logic
 * of its own: each interface method checks its one delegate field and, if a delegate is there,
 * calls it with the argument it received. Code that creates the helper fills in the delegate
 * fields it cares about. Every event whose field is still null is dropped without any effect.
 * ClassInterfaceType.None means COM generates no class interface, so COM callers reach the object
 * only through the interfaces it implements.
 */
using System.Runtime.InteropServices;

namespace ScanToolsPlusLink
{
    /// <summary>
    /// _IScanningManagerEvents_SinkHelper.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _IScanningManagerEvents_SinkHelper : _IScanningManagerEvents
    {
        /// <summary>
        /// Set to zero by the constructor and never read or changed inside this class, so any
        /// meaning it has comes from the code that owns the helper.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// These fourteen fields serve the methods that take a ScanEventArgs. Each field matches
        /// one interface method by name, and a field left null turns that event into a no-op.
        /// </summary>
        public _IScanningManagerEvents_SessionCompleteEventHandler m_SessionCompleteDelegate;
        public _IScanningManagerEvents_ScannerButtonPressedEventHandler m_ScannerButtonPressedDelegate;
        public _IScanningManagerEvents_ScanErrorEventHandler m_ScanErrorDelegate;
        public _IScanningManagerEvents_ServerMessageBoxEventHandler m_ServerMessageBoxDelegate;
        public _IScanningManagerEvents_DiagDataAvailableEventHandler m_DiagDataAvailableDelegate;
        public _IScanningManagerEvents_DocRejectedEventHandler m_DocRejectedDelegate;
        public _IScanningManagerEvents_DocCompleteEventHandler m_DocCompleteDelegate;
        public _IScanningManagerEvents_DocStackedEventHandler m_DocStackedDelegate;
        public _IScanningManagerEvents_ClipEventHandler m_ClipDelegate;
        public _IScanningManagerEvents_XPrintEventHandler m_XPrintDelegate;
        public _IScanningManagerEvents_PreScoreEventHandler m_PreScoreDelegate;
        public _IScanningManagerEvents_ResolvedEventHandler m_ResolvedDelegate;
        public _IScanningManagerEvents_FormIdentifiedEventHandler m_FormIdentifiedDelegate;
        public _IScanningManagerEvents_SessionInitEventHandler m_SessionInitDelegate;
        /// <summary>
        /// These seven fields serve the On-prefixed methods, which pass typed values (an int, a
        /// buffer, an error, output objects, or nothing) instead of ScanEventArgs, so each field
        /// has its own delegate type.
        /// </summary>
        public _IScanningManagerEvents_OnScannerButtonPressedEventHandler m_OnScannerButtonPressedDelegate;
        public _IScanningManagerEvents_OnDiagDataAvailableEventHandler m_OnDiagDataAvailableDelegate;
        public _IScanningManagerEvents_OnGeneralErrorEventHandler m_OnGeneralErrorDelegate;
        public _IScanningManagerEvents_OnScanErrorEventHandler m_OnScanErrorDelegate;
        public _IScanningManagerEvents_OnSessionCompleteEventHandler m_OnSessionCompleteDelegate;
        public _IScanningManagerEvents_OnSheetAtPrintHeadEventHandler m_OnSheetAtPrintHeadDelegate;
        public _IScanningManagerEvents_OnDocCompleteEventHandler m_OnDocCompleteDelegate;
        
        /// <summary>
        /// SessionComplete.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void SessionComplete(ScanEventArgs args)
        {
            // A null field means no handler was assigned. In that case the call returns with no
            // effect, so the helper can be used with only some events wired up.
            if (m_SessionCompleteDelegate != null)
            {
                // The call happens on the caller's thread, and any exception the handler throws
                // goes back to the caller of SessionComplete, because nothing here catches it.
                m_SessionCompleteDelegate(args);
            }
        }

        /// <summary>
        /// ScannerButtonPressed.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void ScannerButtonPressed(ScanEventArgs args)
        {
            // Uses the ScanEventArgs signature. It is separate from OnScannerButtonPressed below,
            // which has its own field and delegate type.
            if (m_ScannerButtonPressedDelegate != null)
            {
                m_ScannerButtonPressedDelegate(args);
            }
        }

        /// <summary>
        /// ScanError.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void ScanError(ScanEventArgs args)
        {
            // Handles errors in the ScanEventArgs form. OnScanError and OnGeneralError go through
            // separate fields, so wiring this one does not catch those.
            if (m_ScanErrorDelegate != null)
            {
                m_ScanErrorDelegate(args);
            }
        }

        /// <summary>
        /// ServerMessageBox.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void ServerMessageBox(ScanEventArgs args)
        {
            // Same pattern: passes args to the handler when one is assigned, and otherwise ignores
            // the event.
            if (m_ServerMessageBoxDelegate != null)
            {
                m_ServerMessageBoxDelegate(args);
            }
        }

        /// <summary>
        /// DiagDataAvailable.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void DiagDataAvailable(ScanEventArgs args)
        {
            // Separate from OnDiagDataAvailable, which receives an omrBuffer instead of
            // ScanEventArgs.
            if (m_DiagDataAvailableDelegate != null)
            {
                m_DiagDataAvailableDelegate(args);
            }
        }

        /// <summary>
        /// DocRejected.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void DocRejected(ScanEventArgs args)
        {
            // The handler gets the same args reference that was passed in, with nothing added or
            // changed here.
            if (m_DocRejectedDelegate != null)
            {
                m_DocRejectedDelegate(args);
            }
        }

        /// <summary>
        /// DocComplete.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void DocComplete(ScanEventArgs args)
        {
            // Separate from OnDocComplete, which receives a DocOutput and goes through its own
            // field.
            if (m_DocCompleteDelegate != null)
            {
                m_DocCompleteDelegate(args);
            }
        }

        /// <summary>
        /// DocStacked.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void DocStacked(ScanEventArgs args)
        {
            // Same null check and forwarding as the other ScanEventArgs events.
            if (m_DocStackedDelegate != null)
            {
                m_DocStackedDelegate(args);
            }
        }

        /// <summary>
        /// Clip.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void Clip(ScanEventArgs args)
        {
            // With no handler assigned, this event has no effect.
            if (m_ClipDelegate != null)
            {
                m_ClipDelegate(args);
            }
        }

        /// <summary>
        /// XPrint.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void XPrint(ScanEventArgs args)
        {
            // Forwards args unchanged to the handler.
            if (m_XPrintDelegate != null)
            {
                m_XPrintDelegate(args);
            }
        }

        /// <summary>
        /// PreScore.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void PreScore(ScanEventArgs args)
        {
            // Same pattern as the events above.
            if (m_PreScoreDelegate != null)
            {
                m_PreScoreDelegate(args);
            }
        }

        /// <summary>
        /// Resolved.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void Resolved(ScanEventArgs args)
        {
            // Forwards to m_ResolvedDelegate when it is set.
            if (m_ResolvedDelegate != null)
            {
                m_ResolvedDelegate(args);
            }
        }

        /// <summary>
        /// FormIdentified.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void FormIdentified(ScanEventArgs args)
        {
            // Forwards to m_FormIdentifiedDelegate when it is set.
            if (m_FormIdentifiedDelegate != null)
            {
                m_FormIdentifiedDelegate(args);
            }
        }

        /// <summary>
        /// SessionInit.
        /// </summary>
        /// <param name="args">ScanEventArgs value</param>
        public void SessionInit(ScanEventArgs args)
        {
            // Separate from SessionComplete. A caller that tracks sessions has to wire both fields
            // to see the start and the end.
            if (m_SessionInitDelegate != null)
            {
                m_SessionInitDelegate(args);
            }
        }

        /// <summary>
        /// OnScannerButtonPressed.
        /// </summary>
        /// <param name="button">int value</param>
        public void OnScannerButtonPressed(int button)
        {
            // The button value is passed through as a plain int, with no range check.
            if (m_OnScannerButtonPressedDelegate != null)
            {
                m_OnScannerButtonPressedDelegate(button);
            }
        }

        /// <summary>
        /// OnDiagDataAvailable.
        /// </summary>
        /// <param name="buffer">omrBuffer value</param>
        public void OnDiagDataAvailable(omrBuffer buffer)
        {
            // The omrBuffer is handed to the handler as received.
            if (m_OnDiagDataAvailableDelegate != null)
            {
                m_OnDiagDataAvailableDelegate(buffer);
            }
        }

        /// <summary>
        /// OnGeneralError.
        /// </summary>
        /// <param name="error">GeneralError value</param>
        public void OnGeneralError(GeneralError error)
        {
            // Only this method uses the GeneralError type. The ScanEventArgs-based ScanError and
            // the scanErrors-based OnScanError need their own handlers.
            if (m_OnGeneralErrorDelegate != null)
            {
                m_OnGeneralErrorDelegate(error);
            }
        }

        /// <summary>
        /// OnScanError.
        /// </summary>
        /// <param name="error">scanErrors value</param>
        public void OnScanError(scanErrors error)
        {
            // Passes the scanErrors value straight through, and does nothing when no handler is
            // set.
            if (m_OnScanErrorDelegate != null)
            {
                m_OnScanErrorDelegate(error);
            }
        }

        /// <summary>
        /// OnSessionComplete.
        /// </summary>
        public void OnSessionComplete()
        {
            // The only event with no argument, so the handler is called with an empty argument
            // list.
            if (m_OnSessionCompleteDelegate != null)
            {
                m_OnSessionCompleteDelegate();
            }
        }

        /// <summary>
        /// OnSheetAtPrintHead.
        /// </summary>
        /// <param name="sheet">SheetOutput value</param>
        public void OnSheetAtPrintHead(SheetOutput sheet)
        {
            // Forwards the SheetOutput to the handler when one is assigned.
            if (m_OnSheetAtPrintHeadDelegate != null)
            {
                m_OnSheetAtPrintHeadDelegate(sheet);
            }
        }

        /// <summary>
        /// OnDocComplete.
        /// </summary>
        /// <param name="doc">DocOutput value</param>
        public void OnDocComplete(DocOutput doc)
        {
            // Last of the On-prefixed events. It forwards the DocOutput unchanged.
            if (m_OnDocCompleteDelegate != null)
            {
                m_OnDocCompleteDelegate(doc);
            }
        }
        
        /// <summary>
        /// Because the constructor is internal, only code in this assembly can create the helper.
        /// The public fields are still open to anyone who holds a reference to it.
        /// </summary>
        internal _IScanningManagerEvents_SinkHelper()
        {
            // These assignments set the same values the fields would have by default. The helper
            // starts with a zero cookie and every event unwired.
            m_dwCookie = 0;
            m_SessionCompleteDelegate = null;
            m_ScannerButtonPressedDelegate = null;
            m_ScanErrorDelegate = null;
            m_ServerMessageBoxDelegate = null;
            m_DiagDataAvailableDelegate = null;
            m_DocRejectedDelegate = null;
            m_DocCompleteDelegate = null;
            m_DocStackedDelegate = null;
            m_ClipDelegate = null;
            m_XPrintDelegate = null;
            m_PreScoreDelegate = null;
            m_ResolvedDelegate = null;
            m_FormIdentifiedDelegate = null;
            m_SessionInitDelegate = null;
            m_OnScannerButtonPressedDelegate = null;
            m_OnDiagDataAvailableDelegate = null;
            m_OnGeneralErrorDelegate = null;
            m_OnScanErrorDelegate = null;
            m_OnSessionCompleteDelegate = null;
            m_OnSheetAtPrintHeadDelegate = null;
            m_OnDocCompleteDelegate = null;
        }
    }
}
