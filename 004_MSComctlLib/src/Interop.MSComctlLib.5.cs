/*
 * Lets managed code handle events raised by COM controls by joining .NET delegates to COM
 * connection points, and declares two COM enums and a coclass wrapper. On the first subscription,
 * a provider asks its connection-point container for the connection point of one event interface.
 * Each added handler then gets its own sink helper, which is advised to that connection point and
 * whose cookie is recorded. Removing a handler finds the sink holding an equal delegate, unadvises
 * it by cookie, and drops the connection point and list once the last sink is gone. Sink helpers
 * implement the event interface and pass each callback, ref arguments included, to the single
 * delegate they hold, while add and remove lock the provider instance so subscriptions change one
 * at a time.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib
{
    /// <summary>
    /// Sink object handed to a connection point for the image-list event interface;
    /// ClassInterfaceType.None means COM callers reach it only through the interfaces it
    /// implements, not through a generated class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class ImageListEvents_SinkHelper : ImageListEvents
    {
        /// <summary>
        /// Cookie returned by Advise for this sink; it stays 0 until a provider stores the real
        /// value, and Unadvise needs it to detach exactly this sink.
        /// </summary>
        public int m_dwCookie = 0;
    }

    internal sealed partial class ImageListEvents_EventProvider : ImageListEvents_Event, IDisposable
    {
        /// <summary>
        /// Only keeps the container; the connection point is looked up later by Init. The cast
        /// throws InvalidCastException at construction if the passed object does not implement the
        /// container interface.
        /// </summary>
        public ImageListEvents_EventProvider(object ConnectionPointContainer)
        {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer) ConnectionPointContainer;
        }

        /// <summary>
        /// Invoking Object.Finalize through reflection dispatches virtually, so whatever finalizer
        /// this instance's type has runs right now; SuppressFinalize then keeps the garbage
        /// collector from running it a second time.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Resolves the connection point and starts an empty sink list; callers run it only while
        /// m_ConnectionPoint is null, so it serves as lazy setup on first use and again after the
        /// last sink was removed.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.UCOMIConnectionPoint ConnectionPoint = null;
            // Interface ID of the outgoing event interface; the connection point found for it is
            // the one that will call back into sinks of the matching type.
            Guid IID = new Guid("{2C247F22-8591-11D1-B16A-00C0F0283628}");
            // If this call throws, m_ConnectionPoint is still null afterwards, so the next attempt
            // to subscribe runs Init again from the start.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref IID, out ConnectionPoint);
            this.m_ConnectionPoint = ConnectionPoint;
            // A fresh list replaces any earlier one, which is consistent because both fields are
            // cleared together when the last sink leaves.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Sink helpers currently advised, one per subscribed delegate; null before Init and after
        /// the last removal.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Connection point that sinks are advised to and unadvised from; null means no lookup has
        /// happened yet or every sink was removed.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Container given to the constructor; it is kept for the provider's lifetime so Init can
        /// look up the connection point again whenever needed.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
    }

    /// <summary>
    /// Sink for the tab-strip event interface. A connection point calls every method of every
    /// advised sink, and each sink carries only the one delegate its add accessor set, so the null
    /// checks below make a sink react only to its own event and ignore the rest.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class ITabStripEvents_SinkHelper : ITabStripEvents
    {
        /// <summary>
        /// Data, Effect, Button, Shift, x and y are passed by ref, so anything the handler writes
        /// into them, such as a new Effect value, goes back to the control after the call.
        /// </summary>
        public void OLEDragDrop(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y)
        {
            if (this.m_OLEDragDropDelegate != null)
            {
                this.m_OLEDragDropDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y);
                return;
            }
        }

        /// <summary>
        /// Same forwarding as the drop callback plus State; with no drag-over delegate on this sink
        /// the call returns without touching any argument.
        /// </summary>
        public void OLEDragOver(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State)
        {
            if (this.m_OLEDragOverDelegate != null)
            {
                this.m_OLEDragOverDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State);
                return;
            }
        }

        /// <summary>
        /// Only Effect is passed, by ref, so a value the handler assigns becomes visible to the
        /// control once this returns.
        /// </summary>
        public void OLECompleteDrag(ref int Effect)
        {
            if (this.m_OLECompleteDragDelegate != null)
            {
                this.m_OLECompleteDragDelegate(ref Effect);
                return;
            }
        }

        /// <summary>
        /// Forwards the data object and requested format by ref; a handler can replace either, and
        /// the replacement is what the control then sees.
        /// </summary>
        public void OLESetData(ref DataObject Data, ref short DataFormat)
        {
            if (this.m_OLESetDataDelegate != null)
            {
                this.m_OLESetDataDelegate(ref Data, ref DataFormat);
                return;
            }
        }

        /// <summary>
        /// Both arguments are ref, so the handler can change the effect and the DefaultCursors flag
        /// and the control reads the changed values back.
        /// </summary>
        public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors)
        {
            if (this.m_OLEGiveFeedbackDelegate != null)
            {
                this.m_OLEGiveFeedbackDelegate(ref Effect, ref DefaultCursors);
                return;
            }
        }

        /// <summary>
        /// AllowedEffects is ref, so a handler can narrow or widen the effects the drag will offer
        /// before it begins.
        /// </summary>
        public void OLEStartDrag(ref DataObject Data, ref int AllowedEffects)
        {
            if (this.m_OLEStartDragDelegate != null)
            {
                this.m_OLEStartDragDelegate(ref Data, ref AllowedEffects);
                return;
            }
        }

        /// <summary>
        /// Cancel is ref, so a value the handler writes into it is returned to the control; a sink
        /// without this delegate leaves Cancel as it came in.
        /// </summary>
        public void BeforeClick(ref short Cancel)
        {
            if (this.m_BeforeClickDelegate != null)
            {
                this.m_BeforeClickDelegate(ref Cancel);
                return;
            }
        }

        /// <summary>
        /// Mouse arguments arrive by value, so nothing a handler does to them reaches the control;
        /// this method only notifies.
        /// </summary>
        public void MouseUp(short Button, short Shift, int x, int y)
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate(Button, Shift, x, y);
                return;
            }
        }

        /// <summary>
        /// By-value notification like MouseUp; it is called for every move the control reports, but
        /// only a sink created for MouseMove passes it on.
        /// </summary>
        public void MouseMove(short Button, short Shift, int x, int y)
        {
            if (this.m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate(Button, Shift, x, y);
                return;
            }
        }

        /// <summary>
        /// By-value notification; a sink created for any other event has a null delegate here and
        /// ignores the press.
        /// </summary>
        public void MouseDown(short Button, short Shift, int x, int y)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(Button, Shift, x, y);
                return;
            }
        }

        /// <summary>
        /// KeyCode is ref and Shift by value, so a handler can alter only the key code it hands
        /// back to the control.
        /// </summary>
        public void KeyUp(ref short KeyCode, short Shift)
        {
            if (this.m_KeyUpDelegate != null)
            {
                this.m_KeyUpDelegate(ref KeyCode, Shift);
                return;
            }
        }

        /// <summary>
        /// KeyAscii is ref, so a handler can rewrite the character reported back to the control.
        /// </summary>
        public void KeyPress(ref short KeyAscii)
        {
            if (this.m_KeyPressDelegate != null)
            {
                this.m_KeyPressDelegate(ref KeyAscii);
                return;
            }
        }

        /// <summary>
        /// As with KeyUp, only KeyCode travels back to the caller; Shift is a copy.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift)
        {
            if (this.m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(ref KeyCode, Shift);
                return;
            }
        }

        /// <summary>
        /// Takes no arguments; a sink invokes its click delegate if it has one and otherwise does
        /// nothing.
        /// </summary>
        public void Click()
        {
            if (this.m_ClickDelegate != null)
            {
                this.m_ClickDelegate();
                return;
            }
        }

        /// <summary>
        /// Exactly one of these delegate fields is set on a given sink, the one matching the event
        /// whose add accessor created it; the remove accessors rely on this, since each one checks
        /// only its own field.
        /// </summary>
        public ITabStripEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        public ITabStripEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        public ITabStripEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        public ITabStripEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        public ITabStripEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        public ITabStripEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        public ITabStripEvents_BeforeClickEventHandler m_BeforeClickDelegate;
        public ITabStripEvents_MouseUpEventHandler m_MouseUpDelegate;
        public ITabStripEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public ITabStripEvents_MouseDownEventHandler m_MouseDownDelegate;
        public ITabStripEvents_KeyUpEventHandler m_KeyUpDelegate;
        public ITabStripEvents_KeyPressEventHandler m_KeyPressDelegate;
        public ITabStripEvents_KeyDownEventHandler m_KeyDownDelegate;
        public ITabStripEvents_ClickEventHandler m_ClickDelegate;
        /// <summary>
        /// Cookie from Advise, written right after Advise returns; the remove accessors pass it to
        /// Unadvise to detach this sink.
        /// </summary>
        public int m_dwCookie = 0;
    }

    internal sealed partial class ITabStripEvents_EventProvider : ITabStripEvents_Event, IDisposable
    {
        /// <summary>
        /// Each add creates a separate sink and connection, so adding the same delegate twice
        /// yields two sinks and two cookies, and each remove detaches only one of them.
        /// </summary>
        public event ITabStripEvents_OLEDragDropEventHandler OLEDragDrop
        {
            add
            {
                // Locks the provider instance itself, so add and remove on any of this provider's
                // events run one at a time and the shared list and connection point are never
                // changed by two threads at once.
                System.Threading.Monitor.Enter(this);
                try
                {
                    // First subscription, or first since the last sink was removed: Init fetches
                    // the connection point and makes a new list before the sink is advised.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    // A new sink per subscription keeps every delegate paired with its own cookie,
                    // which is what lets the remove accessor unadvise precisely one handler.
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    // The sink is live from here on, before its delegate is stored; a callback
                    // arriving in that gap finds the delegate null and does nothing. If Advise
                    // throws, the sink is never added to the list.
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    // The cookie has to be on the sink before it enters the list, because removal
                    // reads it from the list entry.
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_OLEDragDropDelegate = value;
                    // The list keeps the sink reachable from managed code and lets removal find it
                    // by delegate.
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    // Releasing the lock in finally keeps a failing Init or Advise from leaving
                    // the provider locked for later callers.
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // A null list means nothing is subscribed, either before any add or after the
                    // last removal, so there is nothing to detach.
                    if (this.m_aEventSinkHelpers == null) return;
                    // Count is read before removal, so after a match Count <= 1 means the list has
                    // just become empty. Example: with three sinks and a match at index 1, Count
                    // stays 3 and the connection point is kept; with one sink, both fields are
                    // cleared.
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Only sinks made for this event have a non-null field here, so sinks for
                        // other events are skipped. Delegate equality compares target and method,
                        // so a newly built delegate for the same method and object still matches;
                        // removing null matches nothing.
                        if ((EventSink.m_OLEDragDropDelegate != null) && EventSink.m_OLEDragDropDelegate.Equals(value))
                        {
                            // Leaving the loop right after RemoveAt stops it from reading shifted
                            // indexes with the old Count, and means only the first matching sink
                            // is removed.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // Detaches the sink at the COM side using the cookie saved when it was
                            // advised.
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            // With the last sink gone, both fields are cleared so the next add
                            // runs Init again and gets a fresh connection point and list.
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same subscribe and unsubscribe steps as OLEDragDrop, keyed on the drag-over delegate
        /// field; sinks for other events in the shared list are passed over in the search.
        /// </summary>
        public event ITabStripEvents_OLEDragOverEventHandler OLEDragOver
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    // Advise registers this new sink with the shared connection point; the cookie
                    // it returns identifies the sink for later removal.
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_OLEDragOverDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Matches the first sink whose drag-over delegate equals the one being
                        // removed; if none matches, the list and connection point stay as they
                        // were.
                        if ((EventSink.m_OLEDragOverDelegate != null) && EventSink.m_OLEDragOverDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same pattern again for the complete-drag event; every event of this provider shares one
        /// connection point and one sink list.
        /// </summary>
        public event ITabStripEvents_OLECompleteDragEventHandler OLECompleteDrag
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Checking the connection point, not the list, decides whether Init is needed;
                    // both are set and cleared together, so either shows the same state.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_OLECompleteDragDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_OLECompleteDragDelegate != null) && EventSink.m_OLECompleteDragDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscription for the set-data callback, built the same way as the other events: one sink
        /// and cookie per added delegate.
        /// </summary>
        public event ITabStripEvents_OLESetDataEventHandler OLESetData
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_OLESetDataDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_OLESetDataDelegate != null) && EventSink.m_OLESetDataDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            // Count <= 1 can be true only when this removal emptied the list,
                            // because Count was taken before RemoveAt.
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Feedback subscription; the sink created here forwards only the give-feedback callback
        /// and ignores the other methods the connection point calls.
        /// </summary>
        public event ITabStripEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_OLEGiveFeedbackDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_OLEGiveFeedbackDelegate != null) && EventSink.m_OLEGiveFeedbackDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Start-drag subscription; the sink created here passes AllowedEffects by ref into the
        /// handler stored below.
        /// </summary>
        public event ITabStripEvents_OLEStartDragEventHandler OLEStartDrag
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_OLEStartDragDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_OLEStartDragDelegate != null) && EventSink.m_OLEStartDragDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Before-click subscription; the handler's writes to Cancel reach the control through the
        /// sink's ref forwarding.
        /// </summary>
        public event ITabStripEvents_BeforeClickEventHandler BeforeClick
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_BeforeClickDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Equality test on the before-click field alone, so a sink made for Click
                        // with the same handler method would not match here.
                        if ((EventSink.m_BeforeClickDelegate != null) && EventSink.m_BeforeClickDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Mouse-up subscription; like every add accessor here it can trigger Init when no
        /// connection point is held.
        /// </summary>
        public event ITabStripEvents_MouseUpEventHandler MouseUp
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_MouseUpDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_MouseUpDelegate != null) && EventSink.m_MouseUpDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Mouse-move subscription; each handler added here is a separate COM connection that the
        /// control calls on every move.
        /// </summary>
        public event ITabStripEvents_MouseMoveEventHandler MouseMove
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_MouseMoveDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_MouseMoveDelegate != null) && EventSink.m_MouseMoveDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Mouse-down subscription, same steps as the other mouse events.
        /// </summary>
        public event ITabStripEvents_MouseDownEventHandler MouseDown
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_MouseDownDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_MouseDownDelegate != null) && EventSink.m_MouseDownDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Key-up subscription; removal compares only m_KeyUpDelegate, so key-down sinks with the
        /// same handler are left in place.
        /// </summary>
        public event ITabStripEvents_KeyUpEventHandler KeyUp
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_KeyUpDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_KeyUpDelegate != null) && EventSink.m_KeyUpDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Key-press subscription; KeyAscii changes made by the handler are passed back through the
        /// sink's ref parameter.
        /// </summary>
        public event ITabStripEvents_KeyPressEventHandler KeyPress
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_KeyPressDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_KeyPressDelegate != null) && EventSink.m_KeyPressDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Key-down subscription, built and torn down like KeyUp but on its own delegate field.
        /// </summary>
        public event ITabStripEvents_KeyDownEventHandler KeyDown
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_KeyDownDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_KeyDownDelegate != null) && EventSink.m_KeyDownDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Click subscription; the remove accessor below undoes exactly one earlier add of an equal
        /// delegate.
        /// </summary>
        public event ITabStripEvents_ClickEventHandler Click
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    ITabStripEvents_SinkHelper EventSink = new ITabStripEvents_SinkHelper();
                    int Cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSink, out Cookie);
                    EventSink.m_dwCookie = Cookie;
                    EventSink.m_ClickDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers == null) return;
                    int Count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < Count; i++)
                    {
                        ITabStripEvents_SinkHelper EventSink = (ITabStripEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((EventSink.m_ClickDelegate != null) && EventSink.m_ClickDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                            if (Count <= 1)
                            {
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Stores the container only; the first add on any event calls Init. A container object
        /// that does not implement the interface fails the cast here.
        /// </summary>
        public ITabStripEvents_EventProvider(object ConnectionPointContainer)
        {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer) ConnectionPointContainer;
        }

        /// <summary>
        /// Runs this instance's finalizer through a virtual reflective call to Object.Finalize,
        /// then tells the garbage collector to skip finalizing it again.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Looks up the tab-strip event connection point and starts an empty sink list; the add
        /// accessors call it whenever m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.UCOMIConnectionPoint ConnectionPoint = null;
            // Interface ID of the tab-strip event interface, which the sinks of this provider
            // implement; it differs from the one used by the image-list provider.
            Guid IID = new Guid("{1EFB6595-857C-11D1-B16A-00C0F0283628}");
            this.m_ConnectionPointContainer.FindConnectionPoint(ref IID, out ConnectionPoint);
            this.m_ConnectionPoint = ConnectionPoint;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// One entry per active subscription across all events of this provider; null when nothing
        /// is subscribed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Shared connection point for every event of this provider; clearing it makes the next add
        /// run Init again.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Set once in the constructor and used only by Init to find the connection point.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
    }

    /// <summary>
    /// COM enumeration whose Guid attribute ties it to its type-library identity; members carry the
    /// numeric values the control expects.
    /// </summary>
    [Guid("76B523C2-8579-11D1-B16A-00C0F0283628")]
    public enum AppearanceConstants
    {
        /// <summary>
        /// Value 0 of the appearance setting.
        /// </summary>
        ccFlat = 0,
        /// <summary>
        /// Value 1 of the appearance setting.
        /// </summary>
        cc3D = 1,
    }

    /// <summary>
    /// COM enumeration for border style, also identified by a Guid attribute.
    /// </summary>
    [Guid("76B523C0-8579-11D1-B16A-00C0F0283628")]
    public enum BorderStyleConstants
    {
        /// <summary>
        /// Value 0 of the border style.
        /// </summary>
        ccNone = 0,
        /// <summary>
        /// Value 1 of the border style.
        /// </summary>
        ccFixedSingle = 1,
    }

    /// <summary>
    /// ComImport class for a COM coclass: creating it makes the runtime activate the COM object
    /// under this Guid, and calls go through the implemented interfaces. DefaultMember names the
    /// member that late-bound callers use when no member is given.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), DefaultMember("_ObjectDefault"), Guid("66833FEA-8583-11D1-B16A-00C0F0283628")]
    public class ButtonClass : IButton, Button
    {
        /// <summary>
        /// No managed body: extern with InternalCall lets the runtime route the call to the COM
        /// object under DispId 1. MarshalAs(UnmanagedType.Struct) on an object parameter sends it
        /// as a VARIANT, and [In] means the value only goes to the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1)]
        public virtual extern void let_Tag([In, MarshalAs(UnmanagedType.Struct)] object pvTag);
    }
}
