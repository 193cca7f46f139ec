/*
 * Subscribes .NET delegates to the events a COM object raises through its connection point, and
 * unsubscribes them again. Each add_ method creates a fresh _IScanningManagerEvents_SinkHelper,
 * advises it on the connection point, and records it with its cookie and handler. Each remove_
 * method finds the sink holding that handler, unadvises it and drops it from the list. The
 * connection point is looked up from the container given to the constructor on the first
 * subscription, and released when the last sink goes, so the next add looks it up again. Every
 * pair shares m_ConnectionPoint and m_aEventSinkHelpers and touches them only under lock(this).
 */
using System.Runtime.InteropServices;
using System;
using System.Collections;
namespace ScanToolsPlusLink
{
    #pragma warning disable 108
    #region EventProvider for Event IScanningManagerEvents

    internal sealed partial class _IScanningManagerEvents_EventProvider
    : _IScanningManagerEvents_Event, IDisposable
    {
        /// <summary>
        /// Connection point for the outgoing event interface. It is null until the first add_ call
        /// runs Init, and it is set back to null when a remove_ call takes out the last sink, which
        /// is how the add_ methods know to call Init again.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Set once by the constructor from the wrapped COM object and kept for the object's
        /// lifetime. Each call to Init asks it again for the connection point, so it must stay
        /// valid for as long as handlers can be added.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per successful add_ call, each carrying its cookie and exactly one
        /// non-null handler field. It is null before the first add and after the last removal, and
        /// every remove_ method tests for that null before reading it.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Looks up the connection point and starts an empty sink list. It is only called from the
        /// add_ methods, inside their lock, and only when m_ConnectionPoint is null, so there is
        /// never more than one live connection point per provider.
        /// </summary>
        private void Init()
        {
            // Starts as null so the out argument of FindConnectionPoint has a defined value before
            // the call fills it in.
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // Interface identifier of the outgoing event interface, built from its sixteen bytes
            // in Guid byte order. The container is asked for the connection point that matches
            // exactly this identifier.
            Guid uuid = new Guid(new byte[] { 21, 204, 40, 41, 136, 46, 221, 73, 151, 107, 129, 115, 229, 176, 66, 200 });
            // A failing HRESULT from the COM call surfaces as an exception. The field assignments
            // below are then never reached, m_ConnectionPoint stays null, and the next add_ call
            // retries the lookup.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref uuid, out connectionPoint);
            this.m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)connectionPoint;

            // The list is created only here, so it starts empty each time the connection point is
            // reacquired. Sinks from before a full release are never carried over, because the
            // last removal has already set the list to null.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }



        /// <summary>
        /// Subscribes one handler for OnDocComplete. Every call makes its own advised sink, so
        /// adding the same delegate twice creates two connections, and the event then reaches that
        /// handler once per sink.
        /// </summary>
        public void add_OnDocComplete(_IScanningManagerEvents_OnDocCompleteEventHandler pDelegate)
        {
            // Locking the provider itself serializes this method against every other add_ and
            // remove_ method. The lazy Init, the Advise and the list update therefore happen as
            // one step with respect to the shared fields.
            lock (this)
            {
                // A first subscription, or the first one after the last handler was removed, must
                // look up the connection point again before Advise can be called on it.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                // Placeholder for the out parameter. The value Advise returns is the only handle
                // Unadvise accepts later for this sink.
                int cookie = 0;
                // Registers the new sink with the COM server. If Advise throws, the sink is
                // neither given a cookie nor added to the list, so no remove_ call can ever find a
                // half-registered entry.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                // The cookie is stored on the sink itself because remove_OnDocComplete later finds
                // the sink by its delegate, not by its cookie, and needs the cookie from there to
                // call Unadvise.
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Only this one delegate field is set on the sink. remove_OnDocComplete compares
                // against this same field, so a handler added here can be removed only through the
                // matching remove_ method.
                _IScanningManagerEvents_SinkHelper.m_OnDocCompleteDelegate = pDelegate;
                // Appending keeps subscriptions in the order they were made. Removal scans from
                // index zero, so when the same delegate was added more than once, the earliest of
                // those sinks is the one removed first.
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes one OnDocComplete handler by finding the first sink whose OnDocComplete
        /// delegate equals pDelegate, unadvising it, and taking it out of the list. If no sink
        /// matches, the method changes nothing and reports nothing.
        /// </summary>
        public void remove_OnDocComplete(_IScanningManagerEvents_OnDocCompleteEventHandler pDelegate)
        {
            // Shares the add_ methods' lock, so a removal can never run while Init or Advise is
            // running for another handler.
            lock (this)
            {
                // Null before any handler was added and after the last one was removed. In either
                // state there is nothing to unadvise, so removal is a quiet no-op.
                if (this.m_aEventSinkHelpers == null)
                    return;

                // The count is taken before any removal and means "sinks in the list before this
                // call". It drives both the loop bound and the check for whether this sink was the
                // last one.
                int count = m_aEventSinkHelpers.Count;
                // The loop ends with break right after a RemoveAt, so it never reads an index past
                // the shortened list.
                for (int index = 0; index < count; index++)
                {
                    // Every entry in the list is a _IScanningManagerEvents_SinkHelper, because the
                    // add_ methods are the only code that puts entries into it.
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Sinks made for other events leave this field null, so the null check skips
                    // them before Equals is called. Delegate equality compares the target and
                    // method, so a new delegate built from the same instance method still matches.
                    if (_IScanningManagerEvents_SinkHelper.m_OnDocCompleteDelegate != null && _IScanningManagerEvents_SinkHelper.m_OnDocCompleteDelegate.Equals(pDelegate))
                    {
                        // The entry is taken out of the list before Unadvise runs. If Unadvise
                        // throws, the sink is already gone from the list and the connection point
                        // stays held.
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends the server's delivery to this sink using the cookie Advise returned
                        // when the handler was added.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // count is the size before removal, so 1 means the list is now empty.
                        // Example: with two handlers added, the first removal sees count 2 and
                        // keeps the connection point; the second sees count 1 and releases it.
                        if (count == 1)
                        {
                            // Drops this object's reference to the COM connection point once no
                            // sink needs it.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            // Setting this to null is what makes the next add_ call run Init and
                            // acquire a fresh connection point.
                            this.m_ConnectionPoint = null;
                            // Marks the empty state the remove_ methods test for. Init builds a
                            // new list the next time a handler is added.
                            this.m_aEventSinkHelpers = null;
                        }
                        // Only the first match is removed. A delegate that was added twice needs
                        // two remove calls before both of its sinks are gone.
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one handler for OnSheetAtPrintHead through a sink of its own, following the
        /// same lazy-connect and advise sequence as the other add_ methods.
        /// </summary>
        public void add_OnSheetAtPrintHead(_IScanningManagerEvents_OnSheetAtPrintHeadEventHandler pDelegate)
        {
            lock (this)
            {
                // Needed after a full release as well as on first use. Example: add a handler,
                // remove it (count 1 releases the connection point), then add again, and this line
                // calls Init once more.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The sink is handed to the server before its delegate field is filled in; the
                // delegate is stored on the sink only after Advise returns.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets only the OnSheetAtPrintHead field, the one remove_OnSheetAtPrintHead will
                // later search for.
                _IScanningManagerEvents_SinkHelper.m_OnSheetAtPrintHeadDelegate = pDelegate;
                // Only added after a successful Advise, so every list entry has a valid cookie.
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose OnSheetAtPrintHead delegate equals pDelegate. Handlers
        /// registered through other add_ methods are never touched, even when they are the same
        /// delegate object.
        /// </summary>
        public void remove_OnSheetAtPrintHead(_IScanningManagerEvents_OnSheetAtPrintHeadEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns at once when nothing was ever subscribed or all subscriptions were
                // already removed.
                if (this.m_aEventSinkHelpers == null)
                    return;

                // Snapshot of the list size; it stays valid for the loop because the loop exits
                // immediately after the one RemoveAt.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Compares only the OnSheetAtPrintHead field; sinks holding other event
                    // handlers have it null and are skipped.
                    if (_IScanningManagerEvents_SinkHelper.m_OnSheetAtPrintHeadDelegate != null && _IScanningManagerEvents_SinkHelper.m_OnSheetAtPrintHeadDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise needs the cookie that was stored on this sink by
                        // add_OnSheetAtPrintHead.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // True only when this sink was the single entry left, regardless of which
                        // event it served.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one OnSessionComplete handler. Each call advises a new sink, so the server
        /// holds as many connections as there are handlers across all events.
        /// </summary>
        public void add_OnSessionComplete(_IScanningManagerEvents_OnSessionCompleteEventHandler pDelegate)
        {
            lock (this)
            {
                // Init both fetches the connection point and replaces the list. It must run before
                // Advise, and before the Add call below, which needs a non-null list.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise fills in cookie; a cookie from one connection point is only meaningful to
                // that same connection point's Unadvise.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // The handler lives only on this sink; the provider keeps no separate delegate
                // list per event.
                _IScanningManagerEvents_SinkHelper.m_OnSessionCompleteDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Finds and removes the first sink whose OnSessionComplete delegate equals pDelegate. A
        /// null pDelegate matches nothing, because Equals is only called on non-null fields and
        /// returns false for null.
        /// </summary>
        public void remove_OnSessionComplete(_IScanningManagerEvents_OnSessionCompleteEventHandler pDelegate)
        {
            lock (this)
            {
                // Guards the Count read below, since the list is null in the empty state.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only sinks created by add_OnSessionComplete have this field set, so the
                    // search cannot remove a handler of another event.
                    if (_IScanningManagerEvents_SinkHelper.m_OnSessionCompleteDelegate != null && _IScanningManagerEvents_SinkHelper.m_OnSessionCompleteDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // The sink is already out of the list at this point, so it will not be
                        // found again by a later removal.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Example: three handlers of any events, removed one by one, see counts 3,
                        // 2 and 1; only the third removal releases the connection point.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one handler for OnScanError via a new advised sink stored with its cookie.
        /// </summary>
        public void add_OnScanError(_IScanningManagerEvents_OnScanErrorEventHandler pDelegate)
        {
            lock (this)
            {
                // Ensures m_ConnectionPoint and m_aEventSinkHelpers both exist before they are
                // used on the next lines.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // A failing Advise throws here, before the sink is recorded, leaving the list
                // exactly as it was.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the OnScanError field only; every other delegate field on
                // this sink stays unset.
                _IScanningManagerEvents_SinkHelper.m_OnScanErrorDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink registered for this exact OnScanError handler and unadvises it,
        /// releasing the connection point if it was the last sink.
        /// </summary>
        public void remove_OnScanError(_IScanningManagerEvents_OnScanErrorEventHandler pDelegate)
        {
            lock (this)
            {
                // No list means no subscriptions, so there is nothing to search.
                if (this.m_aEventSinkHelpers == null)
                    return;

                // The count before removal, used below to decide whether the connection point can
                // be released.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Matches on the OnScanError field alone, in list order from the oldest
                    // subscription.
                    if (_IScanningManagerEvents_SinkHelper.m_OnScanErrorDelegate != null && _IScanningManagerEvents_SinkHelper.m_OnScanErrorDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Stops server calls to this sink, using the cookie saved when it was
                        // advised.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Released only when no sink of any event remains; otherwise other
                        // handlers still need the connection point.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one OnGeneralError handler using its own sink and cookie.
        /// </summary>
        public void add_OnGeneralError(_IScanningManagerEvents_OnGeneralErrorEventHandler pDelegate)
        {
            lock (this)
            {
                // After the last removal both shared fields are null, so this check also covers
                // resubscribing.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The COM server receives the sink here, and cookie identifies this registration.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Only the OnGeneralError field is filled, which is the field
                // remove_OnGeneralError searches.
                _IScanningManagerEvents_SinkHelper.m_OnGeneralErrorDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest matching OnGeneralError handler; calls with a delegate that
        /// was never added leave everything unchanged.
        /// </summary>
        public void remove_OnGeneralError(_IScanningManagerEvents_OnGeneralErrorEventHandler pDelegate)
        {
            lock (this)
            {
                // Handles remove being called before any add, or more times than add was called.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // A sink from another add_ method has a null OnGeneralError field and is
                    // passed over.
                    if (_IScanningManagerEvents_SinkHelper.m_OnGeneralErrorDelegate != null && _IScanningManagerEvents_SinkHelper.m_OnGeneralErrorDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // The stored cookie ties this Unadvise to the Advise made in
                        // add_OnGeneralError.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Example: one OnGeneralError handler and one OnScanError handler are
                        // live; removing the first sees count 2, so the connection point stays for
                        // the second.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one OnDiagDataAvailable handler. It uses a separate delegate field from
        /// DiagDataAvailable, so the two must be removed through their own remove_ methods.
        /// </summary>
        public void add_OnDiagDataAvailable(_IScanningManagerEvents_OnDiagDataAvailableEventHandler pDelegate)
        {
            lock (this)
            {
                // Lazily connects on first use, inside the lock so concurrent first subscriptions
                // cannot each run Init.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Creates the server-side registration for this single handler.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets the OnDiagDataAvailable field only; remove_DiagDataAvailable will never
                // match this sink.
                _IScanningManagerEvents_SinkHelper.m_OnDiagDataAvailableDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose OnDiagDataAvailable delegate equals pDelegate and unadvises
        /// it.
        /// </summary>
        public void remove_OnDiagDataAvailable(_IScanningManagerEvents_OnDiagDataAvailableEventHandler pDelegate)
        {
            lock (this)
            {
                // Empty state: return without touching the connection point.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // The null test comes first so Equals is never called on an unset field.
                    if (_IScanningManagerEvents_SinkHelper.m_OnDiagDataAvailableDelegate != null && _IScanningManagerEvents_SinkHelper.m_OnDiagDataAvailableDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise uses the cookie from the matching add, not one from any other
                        // sink.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Count 1 before removal means the list is empty after it, so the
                        // connection point is no longer needed.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one OnScannerButtonPressed handler on a sink of its own; it is separate from
        /// ScannerButtonPressed, which uses a different field.
        /// </summary>
        public void add_OnScannerButtonPressed(_IScanningManagerEvents_OnScannerButtonPressedEventHandler pDelegate)
        {
            lock (this)
            {
                // Connection point and list are recreated here whenever a previous full release
                // left them null.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The cookie returned here must be saved before the sink is listed, since removal
                // relies on it.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // The handler is kept only in this sink's OnScannerButtonPressed field.
                _IScanningManagerEvents_SinkHelper.m_OnScannerButtonPressedDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest OnScannerButtonPressed sink whose delegate equals pDelegate.
        /// </summary>
        public void remove_OnScannerButtonPressed(_IScanningManagerEvents_OnScannerButtonPressedEventHandler pDelegate)
        {
            lock (this)
            {
                // Nothing has been advised when the list is null.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only this event's field is compared, so equal delegates registered for other
                    // events stay subscribed.
                    if (_IScanningManagerEvents_SinkHelper.m_OnScannerButtonPressedDelegate != null && _IScanningManagerEvents_SinkHelper.m_OnScannerButtonPressedDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends the server connection for the matched sink with its stored cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases the shared connection point only when this was the single
                        // remaining sink of any event.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one SessionInit handler through a newly advised sink.
        /// </summary>
        public void add_SessionInit(_IScanningManagerEvents_SessionInitEventHandler pDelegate)
        {
            lock (this)
            {
                // Without this, Advise below would be called on a null connection point after a
                // full release.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The server now holds this sink; cookie identifies it for the matching Unadvise.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the SessionInit field, which remove_SessionInit compares.
                _IScanningManagerEvents_SinkHelper.m_SessionInitDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink holding an equal SessionInit delegate; a non-matching delegate
        /// leaves the list and connection as they are.
        /// </summary>
        public void remove_SessionInit(_IScanningManagerEvents_SessionInitEventHandler pDelegate)
        {
            lock (this)
            {
                // Skips the search when the provider holds no sinks at all.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Sinks created by other add_ methods leave this field null and never match.
                    if (_IScanningManagerEvents_SinkHelper.m_SessionInitDelegate != null && _IScanningManagerEvents_SinkHelper.m_SessionInitDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise with this sink's own cookie, saved in add_SessionInit.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Example: a lone SessionInit handler gives count 1 here, so its removal
                        // also releases the connection point.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one SheetAcquired handler, each call producing an independent sink and
        /// connection.
        /// </summary>
        public void add_SheetAcquired(_IScanningManagerEvents_SheetAcquiredEventHandler pDelegate)
        {
            lock (this)
            {
                // Acquires the connection point on demand, in the same locked section as the
                // Advise that needs it.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Any exception from Advise propagates before the sink is recorded.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets only the SheetAcquired delegate on this sink.
                _IScanningManagerEvents_SinkHelper.m_SheetAcquiredDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the first SheetAcquired sink whose delegate equals pDelegate.
        /// </summary>
        public void remove_SheetAcquired(_IScanningManagerEvents_SheetAcquiredEventHandler pDelegate)
        {
            lock (this)
            {
                // Removal before any add, or after all removals, does nothing.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Searches in subscription order and stops at the first equal SheetAcquired
                    // delegate.
                    if (_IScanningManagerEvents_SinkHelper.m_SheetAcquiredDelegate != null && _IScanningManagerEvents_SinkHelper.m_SheetAcquiredDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // The matching sink is unadvised using the cookie it carries.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // The connection point is released only once the list has no sinks left.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one FormIdentified handler with its own sink and cookie.
        /// </summary>
        public void add_FormIdentified(_IScanningManagerEvents_FormIdentifiedEventHandler pDelegate)
        {
            lock (this)
            {
                // Calls Init only when no connection point is held, so an existing one is reused
                // by later subscriptions.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers the sink with the server, which hands back the cookie for later
                // removal.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // The FormIdentified field is the only delegate this sink carries.
                _IScanningManagerEvents_SinkHelper.m_FormIdentifiedDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the earliest sink holding an equal FormIdentified delegate and unadvises it.
        /// </summary>
        public void remove_FormIdentified(_IScanningManagerEvents_FormIdentifiedEventHandler pDelegate)
        {
            lock (this)
            {
                // In the empty state there is no sink to find and no connection point to release.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Matches only sinks created by add_FormIdentified, since only they set this
                    // field.
                    if (_IScanningManagerEvents_SinkHelper.m_FormIdentifiedDelegate != null && _IScanningManagerEvents_SinkHelper.m_FormIdentifiedDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise is given the cookie stored on the sink when it was advised.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // count still holds the pre-removal size, so 1 here means the list just
                        // became empty.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one Resolved handler via a freshly advised sink.
        /// </summary>
        public void add_Resolved(_IScanningManagerEvents_ResolvedEventHandler pDelegate)
        {
            lock (this)
            {
                // The lookup is repeated only when the previous connection point was released or
                // never acquired.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise returns the cookie for this one registration.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Only the Resolved field is set, so only remove_Resolved can take this sink out.
                _IScanningManagerEvents_SinkHelper.m_ResolvedDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the first sink whose Resolved delegate equals pDelegate; no match means no
        /// change.
        /// </summary>
        public void remove_Resolved(_IScanningManagerEvents_ResolvedEventHandler pDelegate)
        {
            lock (this)
            {
                // Null list: nothing subscribed, so return.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // A null field means the sink belongs to another event and is skipped.
                    if (_IScanningManagerEvents_SinkHelper.m_ResolvedDelegate != null && _IScanningManagerEvents_SinkHelper.m_ResolvedDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Stops delivery to the matched sink using its stored cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Example: after two Resolved handlers are added, removing one sees count
                        // 2 and leaves the connection point for the other.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one PreScore handler on a sink of its own.
        /// </summary>
        public void add_PreScore(_IScanningManagerEvents_PreScoreEventHandler pDelegate)
        {
            lock (this)
            {
                // Init must precede Advise here, since both the connection point and the list may
                // be null.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The sink becomes registered with the server at this call.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the PreScore handler, the field remove_PreScore later compares.
                _IScanningManagerEvents_SinkHelper.m_PreScoreDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink with an equal PreScore delegate, unadvising it and releasing the
        /// connection point if the list becomes empty.
        /// </summary>
        public void remove_PreScore(_IScanningManagerEvents_PreScoreEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns without work when no sinks exist.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only PreScore sinks can match; other events' sinks have this field null.
                    if (_IScanningManagerEvents_SinkHelper.m_PreScoreDelegate != null && _IScanningManagerEvents_SinkHelper.m_PreScoreDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise uses this sink's cookie from add_PreScore.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Release happens only when no sink of any event is left.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one XPrint handler through a new sink and cookie.
        /// </summary>
        public void add_XPrint(_IScanningManagerEvents_XPrintEventHandler pDelegate)
        {
            lock (this)
            {
                // Reacquires the connection point after a full release, or acquires it for the
                // first time.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers this sink alone; cookie identifies it.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Only the XPrint delegate field is set on this sink.
                _IScanningManagerEvents_SinkHelper.m_XPrintDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink whose XPrint delegate equals pDelegate.
        /// </summary>
        public void remove_XPrint(_IScanningManagerEvents_XPrintEventHandler pDelegate)
        {
            lock (this)
            {
                // The empty state has a null list, so the search is skipped.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // The comparison is limited to the XPrint field.
                    if (_IScanningManagerEvents_SinkHelper.m_XPrintDelegate != null && _IScanningManagerEvents_SinkHelper.m_XPrintDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // The stored cookie ends exactly this sink's registration.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Size 1 before removal means the connection point now has no sinks and
                        // can be released.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one Clip handler with its own advised sink.
        /// </summary>
        public void add_Clip(_IScanningManagerEvents_ClipEventHandler pDelegate)
        {
            lock (this)
            {
                // Ensures a connection point and list exist before advising.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise hands the sink to the server and returns the cookie.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the Clip field only.
                _IScanningManagerEvents_SinkHelper.m_ClipDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose Clip delegate equals pDelegate and unadvises it.
        /// </summary>
        public void remove_Clip(_IScanningManagerEvents_ClipEventHandler pDelegate)
        {
            lock (this)
            {
                // Nothing to remove when the list is null.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Sinks of other events leave the Clip field null and are skipped.
                    if (_IScanningManagerEvents_SinkHelper.m_ClipDelegate != null && _IScanningManagerEvents_SinkHelper.m_ClipDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise with the cookie saved when this Clip sink was advised.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Example: a Clip handler and a DocStacked handler are live; removing the
                        // Clip one sees count 2 and keeps the connection point.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one DocStacked handler through a new sink.
        /// </summary>
        public void add_DocStacked(_IScanningManagerEvents_DocStackedEventHandler pDelegate)
        {
            lock (this)
            {
                // Acquires the connection point lazily under the lock.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The sink is registered with the server here.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets only the DocStacked field on the new sink.
                _IScanningManagerEvents_SinkHelper.m_DocStackedDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink with an equal DocStacked delegate.
        /// </summary>
        public void remove_DocStacked(_IScanningManagerEvents_DocStackedEventHandler pDelegate)
        {
            lock (this)
            {
                // No sinks are held, so there is nothing to do.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only DocStacked sinks set this field, so only they can match.
                    if (_IScanningManagerEvents_SinkHelper.m_DocStackedDelegate != null && _IScanningManagerEvents_SinkHelper.m_DocStackedDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends this sink's connection using its cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Released only when this removal empties the list.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one DocComplete handler. Its field is separate from OnDocComplete, so each
        /// event has its own add and remove pair.
        /// </summary>
        public void add_DocComplete(_IScanningManagerEvents_DocCompleteEventHandler pDelegate)
        {
            lock (this)
            {
                // Init runs only when the connection point is null.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Cookie from this Advise is what remove_DocComplete passes to Unadvise.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the DocComplete field, not OnDocComplete.
                _IScanningManagerEvents_SinkHelper.m_DocCompleteDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose DocComplete delegate equals pDelegate; sinks added through
        /// add_OnDocComplete are not considered.
        /// </summary>
        public void remove_DocComplete(_IScanningManagerEvents_DocCompleteEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns at once in the empty state.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only the DocComplete field is compared.
                    if (_IScanningManagerEvents_SinkHelper.m_DocCompleteDelegate != null && _IScanningManagerEvents_SinkHelper.m_DocCompleteDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvises the matching sink with its stored cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // The connection point is dropped only once no sink remains.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one DocRejected handler on a new sink.
        /// </summary>
        public void add_DocRejected(_IScanningManagerEvents_DocRejectedEventHandler pDelegate)
        {
            lock (this)
            {
                // Connects on demand before the Advise below.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers the sink and receives its cookie.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Only the DocRejected delegate is stored on this sink.
                _IScanningManagerEvents_SinkHelper.m_DocRejectedDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink with an equal DocRejected delegate.
        /// </summary>
        public void remove_DocRejected(_IScanningManagerEvents_DocRejectedEventHandler pDelegate)
        {
            lock (this)
            {
                // A null list means no subscriptions exist.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Skips sinks of other events, whose DocRejected field is null.
                    if (_IScanningManagerEvents_SinkHelper.m_DocRejectedDelegate != null && _IScanningManagerEvents_SinkHelper.m_DocRejectedDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Uses the cookie saved by add_DocRejected.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases the connection point only when the list is now empty.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one DiagDataAvailable handler, kept apart from OnDiagDataAvailable by using a
        /// different field.
        /// </summary>
        public void add_DiagDataAvailable(_IScanningManagerEvents_DiagDataAvailableEventHandler pDelegate)
        {
            lock (this)
            {
                // Acquires the connection point if none is held.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the sink; its cookie is saved on the next line.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets the DiagDataAvailable field only.
                _IScanningManagerEvents_SinkHelper.m_DiagDataAvailableDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose DiagDataAvailable delegate equals pDelegate.
        /// </summary>
        public void remove_DiagDataAvailable(_IScanningManagerEvents_DiagDataAvailableEventHandler pDelegate)
        {
            lock (this)
            {
                // Empty state returns without searching.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only DiagDataAvailable sinks can match here.
                    if (_IScanningManagerEvents_SinkHelper.m_DiagDataAvailableDelegate != null && _IScanningManagerEvents_SinkHelper.m_DiagDataAvailableDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends the matched sink's connection with its cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // count 1 before removal means no sinks remain after it.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one ServerMessageBox handler via a new advised sink.
        /// </summary>
        public void add_ServerMessageBox(_IScanningManagerEvents_ServerMessageBoxEventHandler pDelegate)
        {
            lock (this)
            {
                // Ensures the connection point exists before advising.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // The server receives the sink and returns its cookie.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the ServerMessageBox field alone.
                _IScanningManagerEvents_SinkHelper.m_ServerMessageBoxDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink with an equal ServerMessageBox delegate.
        /// </summary>
        public void remove_ServerMessageBox(_IScanningManagerEvents_ServerMessageBoxEventHandler pDelegate)
        {
            lock (this)
            {
                // Nothing is subscribed when the list is null.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Compares only the ServerMessageBox field.
                    if (_IScanningManagerEvents_SinkHelper.m_ServerMessageBoxDelegate != null && _IScanningManagerEvents_SinkHelper.m_ServerMessageBoxDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise with this sink's stored cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // The shared connection point is released only when no sinks are left.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one ScanError handler, separate from OnScanError.
        /// </summary>
        public void add_ScanError(_IScanningManagerEvents_ScanErrorEventHandler pDelegate)
        {
            lock (this)
            {
                // Lazily acquires the connection point under the lock.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers the sink and gets its cookie.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets the ScanError field, which remove_ScanError searches.
                _IScanningManagerEvents_SinkHelper.m_ScanErrorDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose ScanError delegate equals pDelegate.
        /// </summary>
        public void remove_ScanError(_IScanningManagerEvents_ScanErrorEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns when no sinks exist.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // OnScanError sinks have this field null and do not match.
                    if (_IScanningManagerEvents_SinkHelper.m_ScanErrorDelegate != null && _IScanningManagerEvents_SinkHelper.m_ScanErrorDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends the matched sink's registration using its cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Example: one ScanError handler alone gives count 1, so removing it also
                        // releases the connection point.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one ScannerButtonPressed handler, distinct from OnScannerButtonPressed.
        /// </summary>
        public void add_ScannerButtonPressed(_IScanningManagerEvents_ScannerButtonPressedEventHandler pDelegate)
        {
            lock (this)
            {
                // Acquires the connection point if it was never acquired or was released.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the sink with the server.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler only in the ScannerButtonPressed field.
                _IScanningManagerEvents_SinkHelper.m_ScannerButtonPressedDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink holding an equal ScannerButtonPressed delegate.
        /// </summary>
        public void remove_ScannerButtonPressed(_IScanningManagerEvents_ScannerButtonPressedEventHandler pDelegate)
        {
            lock (this)
            {
                // In the empty state there is nothing to search.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only this event's field is compared.
                    if (_IScanningManagerEvents_SinkHelper.m_ScannerButtonPressedDelegate != null && _IScanningManagerEvents_SinkHelper.m_ScannerButtonPressedDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise uses the cookie stored at subscription.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases the connection point only when this was the last sink.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one SessionComplete handler, separate from OnSessionComplete.
        /// </summary>
        public void add_SessionComplete(_IScanningManagerEvents_SessionCompleteEventHandler pDelegate)
        {
            lock (this)
            {
                // Ensures the connection point and list exist before advising.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers the sink; the cookie identifies it later.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets only the SessionComplete field.
                _IScanningManagerEvents_SinkHelper.m_SessionCompleteDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose SessionComplete delegate equals pDelegate.
        /// </summary>
        public void remove_SessionComplete(_IScanningManagerEvents_SessionCompleteEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns when the provider holds no sinks.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Matches only sinks created by add_SessionComplete.
                    if (_IScanningManagerEvents_SinkHelper.m_SessionCompleteDelegate != null && _IScanningManagerEvents_SinkHelper.m_SessionCompleteDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvises the matched sink with its cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases only when this removal leaves no sinks.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one DocInit handler through a new sink.
        /// </summary>
        public void add_DocInit(_IScanningManagerEvents_DocInitEventHandler pDelegate)
        {
            lock (this)
            {
                // Acquires the connection point on first use or after a release.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the sink and fills in the cookie.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the DocInit field only.
                _IScanningManagerEvents_SinkHelper.m_DocInitDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink with an equal DocInit delegate.
        /// </summary>
        public void remove_DocInit(_IScanningManagerEvents_DocInitEventHandler pDelegate)
        {
            lock (this)
            {
                // Nothing to remove in the empty state.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Compares only the DocInit field.
                    if (_IScanningManagerEvents_SinkHelper.m_DocInitDelegate != null && _IScanningManagerEvents_SinkHelper.m_DocInitDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends the sink's registration using its saved cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases the connection point when the list has become empty.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one DocCancelled handler on a sink of its own.
        /// </summary>
        public void add_DocCancelled(_IScanningManagerEvents_DocCancelledEventHandler pDelegate)
        {
            lock (this)
            {
                // Lazily acquires the connection point.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers this sink with the server.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets only the DocCancelled delegate.
                _IScanningManagerEvents_SinkHelper.m_DocCancelledDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose DocCancelled delegate equals pDelegate.
        /// </summary>
        public void remove_DocCancelled(_IScanningManagerEvents_DocCancelledEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns when no sinks exist.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Skips sinks whose DocCancelled field is null.
                    if (_IScanningManagerEvents_SinkHelper.m_DocCancelledDelegate != null && _IScanningManagerEvents_SinkHelper.m_DocCancelledDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise with the cookie from add_DocCancelled.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases only when no sinks remain.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one PreTerminate handler through a new advised sink.
        /// </summary>
        public void add_PreTerminate(_IScanningManagerEvents_PreTerminateEventHandler pDelegate)
        {
            lock (this)
            {
                // Ensures a connection point is held before advising.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers the sink and returns its cookie.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the PreTerminate field only.
                _IScanningManagerEvents_SinkHelper.m_PreTerminateDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink with an equal PreTerminate delegate.
        /// </summary>
        public void remove_PreTerminate(_IScanningManagerEvents_PreTerminateEventHandler pDelegate)
        {
            lock (this)
            {
                // The empty state returns without work.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Compares only the PreTerminate field.
                    if (_IScanningManagerEvents_SinkHelper.m_PreTerminateDelegate != null && _IScanningManagerEvents_SinkHelper.m_PreTerminateDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends the matched sink's connection with its cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // The connection point is released only when this removal empties the
                        // list.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one SheetStacked handler on a new sink.
        /// </summary>
        public void add_SheetStacked(_IScanningManagerEvents_SheetStackedEventHandler pDelegate)
        {
            lock (this)
            {
                // Acquires the connection point if none is held.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the sink with the server.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets the SheetStacked field only.
                _IScanningManagerEvents_SinkHelper.m_SheetStackedDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose SheetStacked delegate equals pDelegate.
        /// </summary>
        public void remove_SheetStacked(_IScanningManagerEvents_SheetStackedEventHandler pDelegate)
        {
            lock (this)
            {
                // Nothing subscribed, nothing to remove.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only SheetStacked sinks can match.
                    if (_IScanningManagerEvents_SinkHelper.m_SheetStackedDelegate != null && _IScanningManagerEvents_SinkHelper.m_SheetStackedDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise uses the sink's own cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases only when no sinks remain.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one SheetCancelled handler through a new sink.
        /// </summary>
        public void add_SheetCancelled(_IScanningManagerEvents_SheetCancelledEventHandler pDelegate)
        {
            lock (this)
            {
                // Lazily acquires the connection point.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers the sink and obtains its cookie.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the SheetCancelled field.
                _IScanningManagerEvents_SinkHelper.m_SheetCancelledDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink with an equal SheetCancelled delegate.
        /// </summary>
        public void remove_SheetCancelled(_IScanningManagerEvents_SheetCancelledEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns in the empty state.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Compares only the SheetCancelled field.
                    if (_IScanningManagerEvents_SinkHelper.m_SheetCancelledDelegate != null && _IScanningManagerEvents_SinkHelper.m_SheetCancelledDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvises with the stored cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases the connection point only if the list is now empty.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one SheetInit handler on a sink of its own.
        /// </summary>
        public void add_SheetInit(_IScanningManagerEvents_SheetInitEventHandler pDelegate)
        {
            lock (this)
            {
                // Acquires the connection point when it is null.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers the sink with the server.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets only the SheetInit delegate.
                _IScanningManagerEvents_SinkHelper.m_SheetInitDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose SheetInit delegate equals pDelegate.
        /// </summary>
        public void remove_SheetInit(_IScanningManagerEvents_SheetInitEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns when no sinks are held.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only SheetInit sinks set this field.
                    if (_IScanningManagerEvents_SinkHelper.m_SheetInitDelegate != null && _IScanningManagerEvents_SinkHelper.m_SheetInitDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends the matched sink's registration.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases only when this was the last sink.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one SheetComplete handler through a new sink.
        /// </summary>
        public void add_SheetComplete(_IScanningManagerEvents_SheetCompleteEventHandler pDelegate)
        {
            lock (this)
            {
                // Ensures the connection point exists.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the sink and returns its cookie.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the SheetComplete field.
                _IScanningManagerEvents_SinkHelper.m_SheetCompleteDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink with an equal SheetComplete delegate.
        /// </summary>
        public void remove_SheetComplete(_IScanningManagerEvents_SheetCompleteEventHandler pDelegate)
        {
            lock (this)
            {
                // Nothing to do in the empty state.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Compares only the SheetComplete field.
                    if (_IScanningManagerEvents_SinkHelper.m_SheetCompleteDelegate != null && _IScanningManagerEvents_SinkHelper.m_SheetCompleteDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise with this sink's cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases the connection point once no sinks remain.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one ScannerSearch handler on a new sink.
        /// </summary>
        public void add_ScannerSearch(_IScanningManagerEvents_ScannerSearchEventHandler pDelegate)
        {
            lock (this)
            {
                // Acquires the connection point lazily.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers the sink with the server.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Sets only the ScannerSearch field.
                _IScanningManagerEvents_SinkHelper.m_ScannerSearchDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Removes the first sink whose ScannerSearch delegate equals pDelegate.
        /// </summary>
        public void remove_ScannerSearch(_IScanningManagerEvents_ScannerSearchEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns when the list is null.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Only ScannerSearch sinks can match.
                    if (_IScanningManagerEvents_SinkHelper.m_ScannerSearchDelegate != null && _IScanningManagerEvents_SinkHelper.m_ScannerSearchDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvises using the stored cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Releases only when the list is now empty.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Subscribes one ScannerFound handler through a new advised sink.
        /// </summary>
        public void add_ScannerFound(_IScanningManagerEvents_ScannerFoundEventHandler pDelegate)
        {
            lock (this)
            {
                // Acquires the connection point if none is held.
                if (this.m_ConnectionPoint == null) this.Init();

                // Create a new sink
                _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = new _IScanningManagerEvents_SinkHelper();
                int cookie = 0;
                // Registers the sink and fills in its cookie.
                this.m_ConnectionPoint.Advise(/*sink*/_IScanningManagerEvents_SinkHelper, out cookie);
                _IScanningManagerEvents_SinkHelper.m_dwCookie = cookie;
                // Stores the handler in the ScannerFound field only.
                _IScanningManagerEvents_SinkHelper.m_ScannerFoundDelegate = pDelegate;
                this.m_aEventSinkHelpers.Add(_IScanningManagerEvents_SinkHelper);
            }
        }
        /// <summary>
        /// Unsubscribes the earliest sink with an equal ScannerFound delegate.
        /// </summary>
        public void remove_ScannerFound(_IScanningManagerEvents_ScannerFoundEventHandler pDelegate)
        {
            lock (this)
            {
                // Returns when no sinks exist.
                if (this.m_aEventSinkHelpers == null)
                    return;

                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    _IScanningManagerEvents_SinkHelper _IScanningManagerEvents_SinkHelper = (_IScanningManagerEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                    // Compares only the ScannerFound field.
                    if (_IScanningManagerEvents_SinkHelper.m_ScannerFoundDelegate != null && _IScanningManagerEvents_SinkHelper.m_ScannerFoundDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends the matched sink's registration with its cookie.
                        this.m_ConnectionPoint.Unadvise(_IScanningManagerEvents_SinkHelper.m_dwCookie);

                        // Example: if ScannerFound is the last live handler, count is 1 and its
                        // removal releases the connection point.
                        if (count == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }

        }




        /// <summary>
        /// Takes the runtime-callable wrapper of the COM source object and keeps it only as a
        /// connection point container. The connection point itself is not looked up here; that
        /// waits for the first add_ call.
        /// </summary>
        public _IScanningManagerEvents_EventProvider(System.Object RCWObject)
        {
            // The cast queries the COM object for IConnectionPointContainer and throws
            // InvalidCastException if the object does not support it, so a provider cannot be
            // built over an object that raises no events.
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)RCWObject;
        }

        /// <summary>
        /// Runs this instance's Finalize method directly, then calls GC.SuppressFinalize so the
        /// runtime does not run the finalizer again during garbage collection.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }

    #endregion
    #pragma warning restore 108
}
