/*
 * Connects a COM object's connection-point event source to .NET delegates, one event per
 * add_/remove_ pair. The constructor keeps the object's connection-point container; the first add_
 * call for any event looks up a single connection point by GUID and creates the shared helper
 * list. Every add_ method advises a new sink helper on that connection point, stores the returned
 * cookie and the handler in that helper's field for its own event, and appends the helper to the
 * list. Every remove_ method finds the first helper whose field for that event equals the given
 * handler, unadvises it by cookie and, if it was the last helper, releases the connection point
 * and drops the list so the next add_ starts again from Init.
 */
namespace ScanToolsPlusLink
{
    #pragma warning disable 0169
    #pragma warning disable 0649

    using System;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Threading;
    using System.Collections;

    /// <summary>
    /// Event sink helper class to enable .NET clients to handle
    /// event notifications from the strongly typed
    /// _IScanningManagerEvents_Event interface. This is included 
    /// for language parity with VB and C#.NET clients that can
    /// use the +=, -=, and Handles mechanisms to attach and remove event handlers.
    /// </summary>
    internal sealed partial class _IScanningManagerEvents_EventProvider : _IScanningManagerEvents_Event, IDisposable
    {
        /// <summary>
        /// Only the container is kept here; no connection point is requested until the first add_
        /// call. For a COM object the cast runs QueryInterface, so an object that is not a
        /// connection-point container fails here with an InvalidCastException. A null argument
        /// passes the cast and fails only later, when Init calls FindConnectionPoint on it.
        /// </summary>
        public _IScanningManagerEvents_EventProvider(Object ObjectWithConnectionPoints)
        {
            m_ConnectionPointContainer = (UCOMIConnectionPointContainer) ObjectWithConnectionPoints;
        }

        /// <summary>
        /// Runs the type's Finalize directly on the calling thread and then turns off the later
        /// finalizer call, so that cleanup runs once per instance instead of waiting for the
        /// garbage collector.
        /// </summary>
        public void Dispose()
        {
            // Finalize is protected, so NonPublic is needed to find it; reflection returns the
            // most derived Finalize for the runtime type, and that is the method invoked here with
            // no arguments.
            this.GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            // Because Finalize has just run, this stops the garbage collector from calling it a
            // second time on this instance.
            System.GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Assigned once by the constructor and only read afterwards, by Init; it outlives every
        /// connection point fetched from it.
        /// </summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Null before the first add_ and again after the last handler is removed. Init sets it
        /// together with the helper list, and the final removal clears both together, so every add_
        /// and remove_ checks this field or the list before using them.
        /// </summary>
        private UCOMIConnectionPoint m_ConnectionPoint;        
        /// <summary>
        /// Holds one sink helper per successful add_, in the order they were added. Helpers for
        /// every event share this list, which is why each remove_ tests only its own event's
        /// delegate field and skips helpers whose field is null.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        // Class initializer

        private void Init()
        {
            UCOMIConnectionPoint pTmpMorLifeCP;
            // The GUID of the outgoing interface this provider subscribes to, built with the
            // Guid(byte[]) constructor. The same GUID is used for every event, so all handlers
            // share one connection point.
            Guid g = new Guid(new byte[] { 0x4c, 0xa1, 0xe, 0x39, 0x30, 0x57, 0x8b, 0x43, 0xaa, 0xb6, 0x8, 0xc, 0xd8, 0x3, 0x66, 0x93 });
            // The interop signature takes the GUID by ref. A failing HRESULT is raised as an
            // exception, in which case neither field below is assigned, the connection point stays
            // null, and the next add_ calls Init again.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out pTmpMorLifeCP);
            // Stored only after the lookup succeeds, so the null test in each add_ reflects
            // whether a connection point is actually held.
            m_ConnectionPoint = pTmpMorLifeCP;
            // A new list is created each time Init runs. Init runs only while the connection point
            // is null, which after the first time means the final removal has already dropped the
            // previous list.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        #region __IScanningManagerEvents_Event Members

        /// <summary>
        /// Registers one SessionComplete handler by giving it its own sink helper and its own
        /// Advise cookie, so adding the same handler twice gives two independent subscriptions.
        /// </summary>
        public void add_SessionComplete(_IScanningManagerEvents_SessionCompleteEventHandler eventHandler)
        {
            // Every add_ and remove_ locks the same instance, so a lazy Init, an Advise and the
            // list append cannot interleave with a removal that is releasing the connection point.
            Monitor.Enter(this);
            try
            {
                // The first add_ for any event finds the connection point null; so does the first
                // add_ after all handlers have been removed.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                // Each handler gets its own helper instead of sharing one, because every Advise
                // call returns a separate cookie that later identifies exactly this subscription.
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // If Advise throws, the helper is never added to the list, so no remove_ will try
                // to unadvise a cookie that was never issued.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                // Kept on the helper because Unadvise in the matching remove_ needs this exact
                // value.
                pSinkHelper.m_dwCookie = cookie;
                // Only the SessionComplete field is assigned on this helper, which is the field
                // remove_SessionComplete matches against.
                pSinkHelper.m_SessionCompleteDelegate = eventHandler;
                // Appended only after Advise has succeeded, so every entry in the list holds a
                // live cookie.
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                // Releases the lock even when Init or Advise throws, so a failed subscription does
                // not block later add_ or remove_ calls.
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Cancels one earlier add_SessionComplete with an equal handler: it removes that helper
        /// from the list, unadvises its cookie and, if the list is then empty, releases the
        /// connection point. A handler that was never added matches nothing, and the call does
        /// nothing.
        /// </summary>
        public void remove_SessionComplete(_IScanningManagerEvents_SessionCompleteEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                // The list exists only between the first add of any event and the removal of the
                // last handler; when it is absent, count is zero and nothing is removed.
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                // Example: with helpers [A(SessionComplete), B(DocComplete)], count is 2; at i =
                // 0, A's field equals the handler, A is removed and unadvised, and the connection
                // point is kept because count was not 1.
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Delegate.Equals compares target and method, so a new delegate built from the
                    // same method and instance also matches. The null test skips helpers that were
                    // created by other add_ methods.
                    if (pSinkHelper.m_SessionCompleteDelegate != null && 
                       pSinkHelper.m_SessionCompleteDelegate.Equals(eventHandler) == true)
                    {
                        // Removing at i while looping forward is harmless only because the loop
                        // ends with break right after; continuing would shift the later entries
                        // onto already-visited indices.
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        // Ends this helper's subscription using the cookie that Advise returned
                        // when it was added.
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // count was read before RemoveAt, so a value of 1 means the helper just
                        // removed was the only one, for any event, and the list is now empty.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            // Drops this provider's reference to the connection point's runtime
                            // wrapper right away, instead of waiting for the garbage collector.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            // Clearing both fields together keeps them in step: the next add_ sees
                            // null, calls Init, and gets a fresh connection point and list.
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // Only the first matching helper is removed, so a handler added twice
                        // needs two remove_ calls before it stops being called.
                        break;
                    }
                } //for
            }
            finally
            {
                // Releases the lock even when Unadvise or ReleaseComObject throws.
                Monitor.Exit(this);
            }
        }public void add_ScannerButtonPressed(_IScanningManagerEvents_ScannerButtonPressedEventHandler eventHandler)
        {
            // Same steps as every other add_: lock, call Init lazily, advise a new helper, record
            // its cookie and this handler, and append the helper.
            Monitor.Enter(this);
            try
            {
                // This is true both for the first subscription ever made and after every event's
                // handlers have been removed.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // A separate cookie per ScannerButtonPressed handler means each one can be
                // unadvised alone later.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Sets only the ScannerButtonPressed field, which remove_ScannerButtonPressed
                // tests.
                pSinkHelper.m_ScannerButtonPressedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the first helper whose ScannerButtonPressed delegate equals the handler; helpers
        /// registered for other events are skipped because this field is null on them.
        /// </summary>
        public void remove_ScannerButtonPressed(_IScanningManagerEvents_ScannerButtonPressedEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                // A null list means no handlers of any kind are registered, so the loop does not
                // run and the call returns without effect.
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    if (pSinkHelper.m_ScannerButtonPressedDelegate != null && 
                       pSinkHelper.m_ScannerButtonPressedDelegate.Equals(eventHandler) == true)
                    {
                        // Removal comes before Unadvise; the immediate break keeps the shifted
                        // indices from mattering.
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // Example: one ScannerButtonPressed helper and nothing else gives count 1,
                        // so after this removal the connection point is released and both fields
                        // are reset.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // Stops after the first match; any duplicate registrations of the same
                        // handler stay subscribed.
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_ScanError(_IScanningManagerEvents_ScanErrorEventHandler eventHandler)
        {
            // Subscribes a ScanError handler through a new sink helper on the shared connection
            // point, creating that connection point first if none is held.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The cookie issued here is what remove_ScanError later passes to Unadvise.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_ScanErrorDelegate = eventHandler;
                // Entries are appended, so a later remove_ScanError scans them in the order they
                // were added and finds the earliest equal handler.
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Undoes one add_ScanError whose handler is equal to this one; if no helper matches, the
        /// list and connection point are left unchanged.
        /// </summary>
        public void remove_ScanError(_IScanningManagerEvents_ScanErrorEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Equality, not reference identity, decides the match, so a newly built
                    // delegate for the same method and target still removes the subscription.
                    if (pSinkHelper.m_ScanErrorDelegate != null && 
                       pSinkHelper.m_ScanErrorDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // Pre-removal count of 1 means this was the last helper of any event, not
                        // only of ScanError.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            // Released only when no helper remains, because every other
                            // subscription still relies on this same connection point.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_ServerMessageBox(_IScanningManagerEvents_ServerMessageBoxEventHandler eventHandler)
        {
            // Adds a ServerMessageBox handler with its own sink helper and its own Advise cookie.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // Creates the connection point and the list before first use; neither exists
                    // before the first subscription or after the last removal.
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the ServerMessageBox field is assigned on this helper.
                pSinkHelper.m_ServerMessageBoxDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes one ServerMessageBox subscription, chosen as the first helper in the list whose
        /// ServerMessageBox delegate is equal to the handler.
        /// </summary>
        public void remove_ServerMessageBox(_IScanningManagerEvents_ServerMessageBoxEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // The null test keeps helpers created for other events, whose ServerMessageBox
                    // field is not assigned here, from being compared.
                    if (pSinkHelper.m_ServerMessageBoxDelegate != null && 
                       pSinkHelper.m_ServerMessageBoxDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        // Unadvise runs after the helper has already left the list; if it throws,
                        // the helper is not put back.
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            // With the list gone, the next remove_ for any event sees count 0, and
                            // the next add_ rebuilds state through Init.
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_DiagDataAvailable(_IScanningManagerEvents_DiagDataAvailableEventHandler eventHandler)
        {
            // Registers a DiagDataAvailable handler, calling Init lazily, under the same instance
            // lock as all the other add_ and remove_ methods.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Each DiagDataAvailable handler gets its own Advise call and its own cookie.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Stores the handler in the DiagDataAvailable field, the one field
                // remove_DiagDataAvailable reads.
                pSinkHelper.m_DiagDataAvailableDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Cancels one DiagDataAvailable subscription whose handler is equal to the argument.
        /// </summary>
        public void remove_DiagDataAvailable(_IScanningManagerEvents_DiagDataAvailableEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                // count is taken once before the loop; since the loop breaks right after the only
                // RemoveAt, the shorter list is never indexed past its end.
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    if (pSinkHelper.m_DiagDataAvailableDelegate != null && 
                       pSinkHelper.m_DiagDataAvailableDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // Example: helpers [DocComplete, DiagDataAvailable] give count 2, so
                        // removing the second leaves the connection point in place for the
                        // DocComplete handler.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_DocRejected(_IScanningManagerEvents_DocRejectedEventHandler eventHandler)
        {
            // Adds a DocRejected handler as a separate subscription; registering the same handler
            // twice makes two helpers and two cookies.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // If Advise fails, the exception leaves the method after the lock is released, and
                // no helper or cookie is recorded.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // The DocRejected field is the only delegate field assigned on this helper.
                pSinkHelper.m_DocRejectedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the earliest DocRejected subscription whose handler matches, and releases the
        /// connection point if that leaves no helpers for any event.
        /// </summary>
        public void remove_DocRejected(_IScanningManagerEvents_DocRejectedEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Only helpers whose DocRejected field is set can match; all others are passed
                    // over.
                    if (pSinkHelper.m_DocRejectedDelegate != null && 
                       pSinkHelper.m_DocRejectedDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // The test uses the count captured before RemoveAt, not the list's current
                        // Count.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_DocComplete(_IScanningManagerEvents_DocCompleteEventHandler eventHandler)
        {
            // Subscribes a DocComplete handler with its own sink helper on the shared connection
            // point.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The returned cookie identifies just this helper's subscription on the connection
                // point.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // remove_DocComplete later compares against this DocComplete field.
                pSinkHelper.m_DocCompleteDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes one DocComplete subscription whose handler is equal to the argument; if none
        /// matches, nothing changes.
        /// </summary>
        public void remove_DocComplete(_IScanningManagerEvents_DocCompleteEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Matching by equality means any delegate for the same method and target
                    // removes the earliest such registration.
                    if (pSinkHelper.m_DocCompleteDelegate != null && 
                       pSinkHelper.m_DocCompleteDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            // The connection point is released only once the last helper of every
                            // event has been removed.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_DocStacked(_IScanningManagerEvents_DocStackedEventHandler eventHandler)
        {
            // Adds a DocStacked handler, creating the connection point and list first if none are
            // held.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise gives this DocStacked helper its own cookie.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the DocStacked field is set, so just remove_DocStacked can match this
                // helper.
                pSinkHelper.m_DocStackedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Cancels the first DocStacked subscription whose handler is equal to the argument.
        /// </summary>
        public void remove_DocStacked(_IScanningManagerEvents_DocStackedEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Helpers from other events leave this field unassigned, so the null test
                    // skips them.
                    if (pSinkHelper.m_DocStackedDelegate != null && 
                       pSinkHelper.m_DocStackedDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            // Nulling the list as well as the connection point keeps the two
                            // fields in step for the null test in every add_ method.
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_Clip(_IScanningManagerEvents_ClipEventHandler eventHandler)
        {
            // Registers a Clip handler as an independent subscription with its own cookie.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // A separate cookie per Clip handler lets one be unadvised without touching the
                // others.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the Clip field is assigned on this helper.
                pSinkHelper.m_ClipDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the earliest Clip subscription whose handler is equal to the argument.
        /// </summary>
        public void remove_Clip(_IScanningManagerEvents_ClipEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Delegate equality, not the same instance, decides which helper is removed.
                    if (pSinkHelper.m_ClipDelegate != null && 
                       pSinkHelper.m_ClipDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // Example: a single Clip helper gives count 1, so this removal releases
                        // the connection point and the next add_ of any event calls Init.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_XPrint(_IScanningManagerEvents_XPrintEventHandler eventHandler)
        {
            // Adds an XPrint handler through a new sink helper, calling Init lazily as every add_
            // does.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise is called once per XPrint handler, and each call issues its own cookie.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // The XPrint field is the only one assigned here.
                pSinkHelper.m_XPrintDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Undoes one add_XPrint whose handler is equal to the argument.
        /// </summary>
        public void remove_XPrint(_IScanningManagerEvents_XPrintEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Only helpers with an XPrint delegate are compared; others are skipped.
                    if (pSinkHelper.m_XPrintDelegate != null && 
                       pSinkHelper.m_XPrintDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            // Releases the connection point only after the last helper for any
                            // event has gone.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_PreScore(_IScanningManagerEvents_PreScoreEventHandler eventHandler)
        {
            // Subscribes a PreScore handler with its own helper and its own Advise cookie.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The cookie is kept so that exactly this PreScore subscription can be ended
                // later.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the PreScore field is assigned on this helper.
                pSinkHelper.m_PreScoreDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the first PreScore subscription whose handler is equal to the argument, if there
        /// is one.
        /// </summary>
        public void remove_PreScore(_IScanningManagerEvents_PreScoreEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Skips helpers whose PreScore field is null, which covers every helper
                    // created by another add_ method.
                    if (pSinkHelper.m_PreScoreDelegate != null && 
                       pSinkHelper.m_PreScoreDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // A handler registered twice with add_PreScore keeps its second
                        // subscription after one call here.
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_Resolved(_IScanningManagerEvents_ResolvedEventHandler eventHandler)
        {
            // Adds a Resolved handler; if no connection point is held, Init creates it first.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The cookie from this Advise identifies this Resolved subscription only.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Assigns only the Resolved field on the new helper.
                pSinkHelper.m_ResolvedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes one Resolved subscription with an equal handler.
        /// </summary>
        public void remove_Resolved(_IScanningManagerEvents_ResolvedEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // The null test skips helpers created for other events.
                    if (pSinkHelper.m_ResolvedDelegate != null && 
                       pSinkHelper.m_ResolvedDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // Pre-removal count of 1 means the list is now empty, whichever events
                        // were registered before.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_FormIdentified(_IScanningManagerEvents_FormIdentifiedEventHandler eventHandler)
        {
            // Registers a FormIdentified handler with its own sink helper on the shared connection
            // point.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Each FormIdentified handler is advised separately and receives its own cookie.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the FormIdentified field is assigned on this helper.
                pSinkHelper.m_FormIdentifiedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the earliest FormIdentified subscription whose handler is equal to the argument.
        /// </summary>
        public void remove_FormIdentified(_IScanningManagerEvents_FormIdentifiedEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Only helpers that carry a FormIdentified delegate can match.
                    if (pSinkHelper.m_FormIdentifiedDelegate != null && 
                       pSinkHelper.m_FormIdentifiedDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            // Setting these fields to null makes the next add_ of any event call
                            // Init again.
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_SessionInit(_IScanningManagerEvents_SessionInitEventHandler eventHandler)
        {
            // Adds a SessionInit handler as its own subscription, calling Init lazily if needed.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The cookie returned here is kept for the Unadvise in remove_SessionInit.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Assigns only the SessionInit field.
                pSinkHelper.m_SessionInitDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes one SessionInit subscription whose handler is equal to the argument.
        /// </summary>
        public void remove_SessionInit(_IScanningManagerEvents_SessionInitEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Helpers created for other events are not compared, because this field is
                    // null on them.
                    if (pSinkHelper.m_SessionInitDelegate != null && 
                       pSinkHelper.m_SessionInitDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // Ends the search after the first match, leaving any duplicate SessionInit
                        // registrations subscribed.
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_OnScannerButtonPressed(_IScanningManagerEvents_OnScannerButtonPressedEventHandler eventHandler)
        {
            // Subscribes an OnScannerButtonPressed handler through its own helper; this event has
            // its own delegate field, separate from the one for ScannerButtonPressed.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Each OnScannerButtonPressed handler receives its own cookie from Advise.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the OnScannerButtonPressed field is set, so remove_ScannerButtonPressed
                // never matches this helper.
                pSinkHelper.m_OnScannerButtonPressedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the first helper whose OnScannerButtonPressed delegate is equal to the handler.
        /// </summary>
        public void remove_OnScannerButtonPressed(_IScanningManagerEvents_OnScannerButtonPressedEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // A handler added through add_ScannerButtonPressed is stored in a different
                    // field and is not found here.
                    if (pSinkHelper.m_OnScannerButtonPressedDelegate != null && 
                       pSinkHelper.m_OnScannerButtonPressedDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // count is the size before RemoveAt, so 1 means no helpers of any event
                        // remain.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_OnDiagDataAvailable(_IScanningManagerEvents_OnDiagDataAvailableEventHandler eventHandler)
        {
            // Adds an OnDiagDataAvailable handler; like every add_, it creates the connection
            // point and list first if none are held.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The cookie from this Advise is unique to this subscription.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the OnDiagDataAvailable field is assigned, separate from the
                // DiagDataAvailable field.
                pSinkHelper.m_OnDiagDataAvailableDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Cancels one OnDiagDataAvailable subscription whose handler is equal to the argument.
        /// </summary>
        public void remove_OnDiagDataAvailable(_IScanningManagerEvents_OnDiagDataAvailableEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Only helpers with an OnDiagDataAvailable delegate are compared.
                    if (pSinkHelper.m_OnDiagDataAvailableDelegate != null && 
                       pSinkHelper.m_OnDiagDataAvailableDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            // Released only when this was the last helper of any event.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_OnGeneralError(_IScanningManagerEvents_OnGeneralErrorEventHandler eventHandler)
        {
            // Registers an OnGeneralError handler with its own helper and its own cookie.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // A separate Advise per handler means each OnGeneralError subscription can be
                // ended alone.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Assigns only the OnGeneralError field.
                pSinkHelper.m_OnGeneralErrorDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the earliest OnGeneralError subscription whose handler is equal to the argument.
        /// </summary>
        public void remove_OnGeneralError(_IScanningManagerEvents_OnGeneralErrorEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Helpers created for other events have no OnGeneralError delegate and are
                    // skipped.
                    if (pSinkHelper.m_OnGeneralErrorDelegate != null && 
                       pSinkHelper.m_OnGeneralErrorDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            // The list is dropped together with the connection point, so a later
                            // remove_ of any event sees count 0.
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_OnScanError(_IScanningManagerEvents_OnScanErrorEventHandler eventHandler)
        {
            // Subscribes an OnScanError handler with its own helper; its delegate field is
            // separate from the one used by add_ScanError.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise gives this OnScanError subscription its own cookie.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the OnScanError field is set here.
                pSinkHelper.m_OnScanErrorDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the first helper whose OnScanError delegate is equal to the handler.
        /// </summary>
        public void remove_OnScanError(_IScanningManagerEvents_OnScanErrorEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Handlers registered through add_ScanError sit in a different field and are
                    // not matched here.
                    if (pSinkHelper.m_OnScanErrorDelegate != null && 
                       pSinkHelper.m_OnScanErrorDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // Example: helpers [OnScanError, SessionInit] give count 2, so the
                        // connection point stays for the SessionInit handler.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_OnSessionComplete(_IScanningManagerEvents_OnSessionCompleteEventHandler eventHandler)
        {
            // Adds an OnSessionComplete handler, calling Init lazily, as its own subscription.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The cookie is kept so that only this OnSessionComplete subscription is unadvised
                // later.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Assigns the OnSessionComplete field, which is separate from the SessionComplete
                // field.
                pSinkHelper.m_OnSessionCompleteDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes one OnSessionComplete subscription with an equal handler.
        /// </summary>
        public void remove_OnSessionComplete(_IScanningManagerEvents_OnSessionCompleteEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Only helpers with an OnSessionComplete delegate are compared against the
                    // argument.
                    if (pSinkHelper.m_OnSessionCompleteDelegate != null && 
                       pSinkHelper.m_OnSessionCompleteDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // Only the first match is removed.
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_OnSheetAtPrintHead(_IScanningManagerEvents_OnSheetAtPrintHeadEventHandler eventHandler)
        {
            // Registers an OnSheetAtPrintHead handler with its own sink helper and cookie.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Each OnSheetAtPrintHead handler is advised separately.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the OnSheetAtPrintHead field is assigned on this helper.
                pSinkHelper.m_OnSheetAtPrintHeadDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the earliest OnSheetAtPrintHead subscription whose handler is equal to the
        /// argument.
        /// </summary>
        public void remove_OnSheetAtPrintHead(_IScanningManagerEvents_OnSheetAtPrintHeadEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Helpers for other events are skipped because their OnSheetAtPrintHead field
                    // is null.
                    if (pSinkHelper.m_OnSheetAtPrintHeadDelegate != null && 
                       pSinkHelper.m_OnSheetAtPrintHeadDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            // Releases the connection point only after the last remaining helper
                            // of any event has been removed.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                Monitor.Exit(this);
            }
        }public void add_OnDocComplete(_IScanningManagerEvents_OnDocCompleteEventHandler eventHandler)
        {
            // Adds an OnDocComplete handler as its own subscription, separate from those made
            // through add_DocComplete.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _IScanningManagerEvents_SinkHelper pSinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The cookie returned here is what remove_OnDocComplete later passes to Unadvise.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Assigns only the OnDocComplete field on the new helper.
                pSinkHelper.m_OnDocCompleteDelegate = eventHandler;
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Cancels one OnDocComplete subscription whose handler is equal to the argument; if none
        /// matches, nothing changes.
        /// </summary>
        public void remove_OnDocComplete(_IScanningManagerEvents_OnDocCompleteEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    _IScanningManagerEvents_SinkHelper pSinkHelper = 
                        (_IScanningManagerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    // Only helpers with an OnDocComplete delegate can match; helpers created
                    // through add_DocComplete use a different field.
                    if (pSinkHelper.m_OnDocCompleteDelegate != null && 
                       pSinkHelper.m_OnDocCompleteDelegate.Equals(eventHandler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i/*index*/);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // A pre-removal count of 1 means this was the only helper, so the shared
                        // connection point is no longer needed.
                        if (count == 1) // m_aEventSinkHelpers is empty
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                } //for
            }
            finally
            {
                // Releases the instance lock on every path, whether a helper matched or not.
                Monitor.Exit(this);
            }
        }
        #endregion
    }
}
