/*
 * Bridges a COM object's connection-point events to .NET add and remove accessors. The first add
 * of any event finds the connection point through Init. Each add then creates its own
 * MultiPageEvents_SinkHelper, registers it with Advise, and stores the returned cookie and the
 * handler in the helper field for that event. All helpers, whatever their event, share one list.
 * Each remove scans that list for the first helper whose field for that event equals the handler,
 * removes it, and calls Unadvise with its cookie. When the last helper goes, the connection point
 * and the list are both reset to null, and every accessor holds a Monitor lock on the provider for
 * its whole body.
 */
namespace MSForms {
    using System.Runtime.InteropServices;

    using System;
    internal sealed partial class MultiPageEvents_EventProvider
            : MultiPageEvents_Event, System.IDisposable
    {

        /// <summary>
        /// Set only by the constructor. Init queries it each time the connection point has to be
        /// found, both on the first subscription and after a reset.
        /// </summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one entry per successful add call, across all event kinds, in subscription order.
        /// It is null before the first add and again after the last helper is removed, which is why
        /// each remove accessor checks for null before scanning.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Found lazily by Init. A remove accessor clears it when it takes out the only remaining
        /// helper. Each add accessor treats null here as the signal to call Init before advising.
        /// </summary>
        private UCOMIConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the connection point for one fixed interface ID and starts a new, empty helper
        /// list. It is called only from add accessors, under their lock, when m_ConnectionPoint is
        /// null, so it runs again after every full reset.
        /// </summary>
        private void Init()
        {
            UCOMIConnectionPoint TempConnectionPoint = null;

            // Guid(byte[]) needs exactly 16 bytes and throws ArgumentException for any other
            // length, so the array must keep that size.
            System.Guid TempGUID = new System.Guid(new byte[] { 0xc8, 0xe, 0x2, 0x7b, 0x6c, 0xaf, 0xce, 0x11, 0x9f, 0x46, 0x0, 0xaa, 0x0, 0x57, 0x4a, 0x4f });
            // The ID goes in by ref and the point comes back through an out argument. If the COM
            // call fails with an exception, the assignment below never runs, m_ConnectionPoint
            // stays null, and the next add retries the lookup.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref TempGUID, out TempConnectionPoint);
            this.m_ConnectionPoint = TempConnectionPoint;
            // Created only after the lookup succeeds, so a failed lookup leaves the list unchanged
            // as well.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes the handler to Zoom by giving it its own sink helper and advise cookie.
        /// Adding the same handler twice creates two helpers, and each one needs its own
        /// remove_Zoom call.
        /// </summary>
        public void add_Zoom(MultiPageEvents_ZoomEventHandler handler)
        {
            // Locks on the provider instance, so the lazy Init, the Advise call and the list
            // update form one step relative to every other add and remove accessor here.
            System.Threading.Monitor.Enter(this);
            try
            {
                // The field is null both before the first subscription and after the last one is
                // removed, so Init runs in either case.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // Only the Zoom field of this helper gets set. Its other delegate fields stay
                // null, which lets every other remove accessor skip it.
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                // Registers the helper as a sink and returns the cookie for this registration. If
                // Advise throws, nothing reaches the list, and the finally block still releases
                // the lock.
                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                // Kept on the helper because remove_Zoom must pass this exact cookie to Unadvise
                // to detach this one sink.
                EventSinkHelper.m_dwCookie = Cookie;
                EventSinkHelper.m_ZoomDelegate = handler;
                // Appended last, so only helpers that were advised successfully ever appear in the
                // list.
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the first Zoom subscription whose delegate equals the handler. A handler that was
        /// never added matches nothing, and the call returns with no effect.
        /// </summary>
        public void remove_Zoom(MultiPageEvents_ZoomEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // This happens when nothing has been added since construction, or when the last
                // helper was already removed.
                if (this.m_aEventSinkHelpers == null) return;
                // The count is read once. Every path that changes the list breaks straight away,
                // so the loop never indexes into the shortened list.
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        // Helpers created by other add accessors leave this field null and are
                        // passed over. For example, with a Click helper at index 0 and a Zoom
                        // helper at index 1, the match is found at index 1.
                        if (TempEventSinkHelper.m_ZoomDelegate != null)
                        {
                            // Delegate.Equals compares target and method, so a handler built again
                            // from the same method on the same object still matches the one that
                            // was added.
                            if (TempEventSinkHelper.m_ZoomDelegate.Equals(handler))
                            {
                                // Removed from the list before Unadvise runs. If Unadvise throws,
                                // the helper is already gone, and the finally block still releases
                                // the lock.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                // The count is the size before removal and covers helpers of every
                                // event kind. With one Zoom and one Scroll helper, removing Zoom
                                // leaves one entry and keeps the connection point.
                                if (count > 1) break;
                                else
                                {
                                    // The list held only this helper, so the provider returns to
                                    // its unsubscribed state. The next add of any event runs Init
                                    // again.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Follows the same subscribe sequence as add_Zoom, but stores the handler in
        /// m_ScrollDelegate.
        /// </summary>
        public void add_Scroll(MultiPageEvents_ScrollEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    // Init replaces the list field, so it has to finish before the Add call below
                    // uses the list.
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // Only m_ScrollDelegate is set, and that is the only field remove_Scroll tests, so
                // a Scroll subscription can be undone only through remove_Scroll.
                EventSinkHelper.m_ScrollDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Suppose the same Scroll handler was added twice. The first call matches index 0 with a
        /// count of 2, removes that entry and breaks, which leaves the second helper and the
        /// connection point in place. A second call is needed to clear it.
        /// </summary>
        public void remove_Scroll(MultiPageEvents_ScrollEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Returning inside try still runs the finally block, so this early exit also
                // releases the lock.
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_ScrollDelegate != null)
                        {
                            // Equals is called on the stored delegate rather than on the handler,
                            // so a null handler simply compares as false instead of throwing.
                            if (TempEventSinkHelper.m_ScrollDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                // A count of 2 before removal leaves one helper in the list, and
                                // the list stays allocated. Only a count of 1 leads to the reset
                                // below.
                                if (count > 1) break;
                                else
                                {
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to RemoveControl. Because of the lock, two first subscriptions on different
        /// threads cannot both run Init.
        /// </summary>
        public void add_RemoveControl(MultiPageEvents_RemoveControlEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // With this field set, a later remove_RemoveControl can locate this helper among
                // helpers of all event kinds.
                EventSinkHelper.m_RemoveControlDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Scans upward from index 0, so when several RemoveControl helpers hold equal delegates,
        /// the earliest subscription is the one undone.
        /// </summary>
        public void remove_RemoveControl(MultiPageEvents_RemoveControlEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_RemoveControlDelegate != null)
                        {
                            if (TempEventSinkHelper.m_RemoveControlDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // The cookie saved by add_RemoveControl selects which of the
                                // possibly many sinks on this connection point to detach.
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // Both fields are cleared together, which keeps them in step,
                                    // because add accessors test only m_ConnectionPoint before
                                    // they use the list.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to MouseUp. Each call costs one Advise and one list entry, even when an equal
        /// handler is already present.
        /// </summary>
        public void add_MouseUp(MultiPageEvents_MouseUpEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // The cookie and the delegate are both set before the helper joins the list that
                // remove_MouseUp searches.
                EventSinkHelper.m_MouseUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes at most one MouseUp subscription per call. Helpers for other events, and MouseUp
        /// helpers with different delegates, are left untouched.
        /// </summary>
        public void remove_MouseUp(MultiPageEvents_MouseUpEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        // The cast relies on every list entry being a MultiPageEvents_SinkHelper.
                        // That holds because only the add accessors in this class put entries into
                        // the list.
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_MouseUpDelegate != null)
                        {
                            if (TempEventSinkHelper.m_MouseUpDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // For example, calling add_MouseUp and then remove_MouseUp
                                    // gives a count of 1 here. Afterwards the provider holds no
                                    // list and no connection point until the next add.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to MouseMove with a dedicated helper and cookie, so several MouseMove
        /// handlers can be attached and later detached one by one.
        /// </summary>
        public void add_MouseMove(MultiPageEvents_MouseMoveEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                // Each Advise on one connection point yields its own cookie, which is what lets
                // remove_MouseMove detach a single sink.
                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                EventSinkHelper.m_MouseMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the first MouseMove subscription that matches the handler. If none matches, the
        /// loop runs to the captured count and exits without changing anything.
        /// </summary>
        public void remove_MouseMove(MultiPageEvents_MouseMoveEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        // A null field means this helper belongs to another event. This test keeps
                        // Equals from being called on a null reference.
                        if (TempEventSinkHelper.m_MouseMoveDelegate != null)
                        {
                            if (TempEventSinkHelper.m_MouseMoveDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                // The break after removal is required, because continuing would
                                // compare the next element against the old count.
                                if (count > 1) break;
                                else
                                {
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to MouseDown. The whole body runs under the provider's lock, so concurrent
        /// adds append to the list one at a time.
        /// </summary>
        public void add_MouseDown(MultiPageEvents_MouseDownEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    // Runs only when no connection point is held, which also covers a provider
                    // that was fully unsubscribed earlier.
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                EventSinkHelper.m_MouseDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the first MouseDown subscription whose delegate equals the handler. Helpers for
        /// other events with the same target and method are not affected, because only
        /// m_MouseDownDelegate is compared.
        /// </summary>
        public void remove_MouseDown(MultiPageEvents_MouseDownEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        // Helpers from other add accessors never set this field, so the check
                        // limits the match to MouseDown subscriptions.
                        if (TempEventSinkHelper.m_MouseDownDelegate != null)
                        {
                            if (TempEventSinkHelper.m_MouseDownDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // The cookie stored at subscription time identifies exactly this
                                // registration to Unadvise.
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to Layout, following the same lazy Init, Advise and store-cookie sequence
        /// used for every event here.
        /// </summary>
        public void add_Layout(MultiPageEvents_LayoutEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // Tying the delegate to this helper, which already owns a cookie, is what lets
                // remove_Layout later find the sink and detach it.
                EventSinkHelper.m_LayoutDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one Layout subscription. If the list is null or has no matching helper, the call
        /// does nothing.
        /// </summary>
        public void remove_Layout(MultiPageEvents_LayoutEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_LayoutDelegate != null)
                        {
                            if (TempEventSinkHelper.m_LayoutDelegate.Equals(handler))
                            {
                                // RemoveAt shifts later entries down by one. That is harmless only
                                // because the loop breaks right after this.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // Reached only when the removed helper was the sole entry of
                                    // any kind, for example a single Layout handler with no other
                                    // subscriptions.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to KeyUp. The Monitor.Exit call in finally pairs with the Enter call above on
        /// every path, including when Init or Advise throws.
        /// </summary>
        public void add_KeyUp(MultiPageEvents_KeyUpEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // Only the KeyUp field is set, so remove_KeyUp is the one accessor that can match
                // this helper.
                EventSinkHelper.m_KeyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the first KeyUp subscription matching the handler, or returns at once if no
        /// subscription of any kind is held.
        /// </summary>
        public void remove_KeyUp(MultiPageEvents_KeyUpEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        // Entries are read by position from the shared list, which still holds
                        // helpers of every event kind in the order they were added.
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_KeyUpDelegate != null)
                        {
                            if (TempEventSinkHelper.m_KeyUpDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                // Example: one KeyUp and two Click helpers give a count of 3.
                                // Removing KeyUp leaves 2, and the connection point stays in
                                // place.
                                if (count > 1) break;
                                else
                                {
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to KeyPress, with a fresh helper and a fresh Advise registration on every
        /// call.
        /// </summary>
        public void add_KeyPress(MultiPageEvents_KeyPressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // The delegate sits on the helper alongside its cookie, and remove_KeyPress
                // compares against this field.
                EventSinkHelper.m_KeyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the earliest KeyPress subscription equal to the handler. Later equal
        /// subscriptions stay advised until they are removed by further calls.
        /// </summary>
        public void remove_KeyPress(MultiPageEvents_KeyPressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_KeyPressDelegate != null)
                        {
                            // A match is decided by delegate equality, not by reference identity,
                            // so an equivalent delegate instance is enough.
                            if (TempEventSinkHelper.m_KeyPressDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // Both fields are cleared, so the next add for any event runs
                                    // Init and FindConnectionPoint again.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to KeyDown. Like every add accessor here, it can trigger the first-time
        /// lookup of the connection point.
        /// </summary>
        public void add_KeyDown(MultiPageEvents_KeyDownEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // Setting only m_KeyDownDelegate keeps this helper invisible to every remove
                // accessor except remove_KeyDown.
                EventSinkHelper.m_KeyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one KeyDown subscription. With an empty but non-null list, the count is 0 and the
        /// do-while is skipped by the guard.
        /// </summary>
        public void remove_KeyDown(MultiPageEvents_KeyDownEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        // The do-while is entered only when the count is positive, so index 0
                        // always exists on the first pass.
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_KeyDownDelegate != null)
                        {
                            if (TempEventSinkHelper.m_KeyDownDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                // The count refers to the list before RemoveAt, which is why 1,
                                // not 0, marks the last helper.
                                if (count > 1) break;
                                else
                                {
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to Error with its own sink helper. Other event kinds are not affected.
        /// </summary>
        public void add_Error(MultiPageEvents_ErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // The handler lands in m_ErrorDelegate, which is the field remove_Error checks.
                EventSinkHelper.m_ErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the first Error subscription equal to the handler. Unmatched calls leave the list
        /// and the connection point as they were.
        /// </summary>
        public void remove_Error(MultiPageEvents_ErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_ErrorDelegate != null)
                        {
                            // Error helpers with a different delegate are passed over, and the
                            // scan moves on to the next index.
                            if (TempEventSinkHelper.m_ErrorDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // After this reset, the next call to a remove accessor returns
                                    // at the null-list check without scanning.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to DblClick. Calling it twice with one handler yields two cookies and two
        /// list entries.
        /// </summary>
        public void add_DblClick(MultiPageEvents_DblClickEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // The delegate field matches the accessor pair, so remove_DblClick can locate this
                // entry.
                EventSinkHelper.m_DblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the first DblClick subscription that matches the handler.
        /// </summary>
        public void remove_DblClick(MultiPageEvents_DblClickEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        // Skips helpers created by any other add accessor, because their DblClick
                        // field stays null.
                        if (TempEventSinkHelper.m_DblClickDelegate != null)
                        {
                            if (TempEventSinkHelper.m_DblClickDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                // When other helpers remain, only this sink is detached, and the
                                // shared connection point keeps serving them.
                                if (count > 1) break;
                                else
                                {
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to Click. A Click helper shares the list, and the connection point, with
        /// every other event's helpers.
        /// </summary>
        public void add_Click(MultiPageEvents_ClickEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // Only the Click field is set, so this entry counts toward the list size that
                // remove accessors use for the reset decision, yet only remove_Click can match it.
                EventSinkHelper.m_ClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the first Click subscription equal to the handler.
        /// </summary>
        public void remove_Click(MultiPageEvents_ClickEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        // A null Click field marks a helper owned by another event, and the check
                        // also keeps Equals from running on null.
                        if (TempEventSinkHelper.m_ClickDelegate != null)
                        {
                            if (TempEventSinkHelper.m_ClickDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // Example: after a single add_Click followed by remove_Click,
                                    // the count is 1 here, so both fields go back to null.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to Change, using the same lazy Init and Advise sequence as the other add
        /// accessors.
        /// </summary>
        public void add_Change(MultiPageEvents_ChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // Storing the handler here lets remove_Change identify this helper by delegate
                // equality later.
                EventSinkHelper.m_ChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the earliest Change subscription that matches the handler.
        /// </summary>
        public void remove_Change(MultiPageEvents_ChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_ChangeDelegate != null)
                        {
                            // Delegate equality decides the match, so a newly created delegate for
                            // the same method and target works for removal.
                            if (TempEventSinkHelper.m_ChangeDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // The reset happens only when this was the final helper in the
                                    // shared list.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to BeforeDropOrPaste with a new helper and a new advise cookie.
        /// </summary>
        public void add_BeforeDropOrPaste(MultiPageEvents_BeforeDropOrPasteEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // Only m_BeforeDropOrPasteDelegate is set, which keeps the helper matchable solely
                // by remove_BeforeDropOrPaste.
                EventSinkHelper.m_BeforeDropOrPasteDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one BeforeDropOrPaste subscription, the first equal one in list order.
        /// </summary>
        public void remove_BeforeDropOrPaste(MultiPageEvents_BeforeDropOrPasteEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_BeforeDropOrPasteDelegate != null)
                        {
                            // Helpers for other events, and BeforeDropOrPaste helpers with other
                            // delegates, fall through to the next index.
                            if (TempEventSinkHelper.m_BeforeDropOrPasteDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // Clearing the connection point here forces the next
                                    // subscription of any kind to look it up again.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to BeforeDragOver. Like the other add accessors, it appends exactly one
        /// helper per call.
        /// </summary>
        public void add_BeforeDragOver(MultiPageEvents_BeforeDragOverEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // Only the BeforeDragOver field is set, so remove_BeforeDragOver is the only
                // accessor able to match this helper.
                EventSinkHelper.m_BeforeDragOverDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the first BeforeDragOver subscription equal to the handler.
        /// </summary>
        public void remove_BeforeDragOver(MultiPageEvents_BeforeDragOverEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_BeforeDragOverDelegate != null)
                        {
                            // Equals is invoked on the stored, non-null delegate, so a null
                            // handler produces no match.
                            if (TempEventSinkHelper.m_BeforeDragOverDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // Reached when the helper just removed was the only one left,
                                    // so the provider drops its list and its connection point.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes to AddControl with a dedicated helper and cookie.
        /// </summary>
        public void add_AddControl(MultiPageEvents_AddControlEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                MultiPageEvents_SinkHelper EventSinkHelper = new MultiPageEvents_SinkHelper();
                int Cookie = 0;

                this.m_ConnectionPoint.Advise(EventSinkHelper, out Cookie);
                EventSinkHelper.m_dwCookie = Cookie;
                // The delegate goes into m_AddControlDelegate, the field that remove_AddControl
                // scans for.
                EventSinkHelper.m_AddControlDelegate = handler;
                this.m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes the first AddControl subscription that matches the handler, leaving every other
        /// subscription advised.
        /// </summary>
        public void remove_AddControl(MultiPageEvents_AddControlEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers == null) return;
                int count = this.m_aEventSinkHelpers.Count;
                int index = 0;
                if (0 < count)
                {
                    do
                    {
                        MultiPageEvents_SinkHelper TempEventSinkHelper = (MSForms.MultiPageEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                        if (TempEventSinkHelper.m_AddControlDelegate != null)
                        {
                            // The match uses delegate equality on this helper's AddControl field
                            // only.
                            if (TempEventSinkHelper.m_AddControlDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(TempEventSinkHelper.m_dwCookie);
                                if (count > 1) break;
                                else
                                {
                                    // This branch runs only when the list held this single helper,
                                    // and it returns the provider to the state it had right after
                                    // construction.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                        index++;
                    }
                    while (index < count);
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Casts the source object to a connection-point container and does nothing else. The cast
        /// throws InvalidCastException when the object lacks that interface, and no connection
        /// point is found until the first add.
        /// </summary>
        public MultiPageEvents_EventProvider(object TheContainer)
        {
            this.m_ConnectionPointContainer = (UCOMIConnectionPointContainer)TheContainer;
        }

        /// <summary>
        /// Calls this type's non-public instance Finalize method through reflection, then
        /// suppresses finalization for this instance.
        /// </summary>
        public void Dispose()
        {
            // GetMethod looks up a non-public instance method named Finalize, and Invoke calls it
            // on this instance with no arguments.
            typeof(MultiPageEvents_EventProvider).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Runs after the explicit Finalize call, so the garbage collector does not run the
            // finalizer a second time for this instance.
            System.GC.SuppressFinalize(this);
        }
    }
}
