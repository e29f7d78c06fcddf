/*
 * Bridges the slider control's COM events to .NET delegates. The provider wraps the container
 * object given to its constructor. Each add accessor creates an ISliderEvents_SinkHelper, advises
 * it on the connection point Init found, and keeps it in a list. Each remove accessor finds the
 * sink holding an equal delegate, drops it from the list and unadvises its cookie. The control
 * calls a method on every advised sink, and a sink invokes only the delegate field its add set.
 * m_ConnectionPoint and m_aEventSinkHelpers are set together by Init, cleared together when the
 * last sink goes, and guarded by a lock on the provider. Dispose runs Finalize to unadvise any
 * sinks that remain.
 */
namespace MSComctlLib {
    using System.Runtime.InteropServices;
    using System.Collections;

    /// <summary>
    /// Receives callbacks from the control's connection point and passes each one to at most one
    /// delegate. Each instance backs one handler of one event, and its other delegate fields stay
    /// null. ClassInterfaceType.None exposes it to COM only through ISliderEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class ISliderEvents_SinkHelper : MSComctlLib.ISliderEvents {
        /// <summary>
        /// These fields are public so the provider's accessors can set and compare them directly.
        /// An add sets exactly one of the fifteen fields, and no accessor changes it afterwards, so
        /// each sink serves one event for its whole life.
        /// </summary>
        public ISliderEvents_OLEDragDropEventHandler m_OLEDragDropDelegate = null;
        public ISliderEvents_OLEDragOverEventHandler m_OLEDragOverDelegate = null;
        public ISliderEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate = null;
        public ISliderEvents_OLESetDataEventHandler m_OLESetDataDelegate = null;
        public ISliderEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate = null;
        public ISliderEvents_OLEStartDragEventHandler m_OLEStartDragDelegate = null;
        public ISliderEvents_ChangeEventHandler m_ChangeDelegate = null;
        public ISliderEvents_ScrollEventHandler m_ScrollDelegate = null;
        public ISliderEvents_MouseUpEventHandler m_MouseUpDelegate = null;
        public ISliderEvents_MouseMoveEventHandler m_MouseMoveDelegate = null;
        public ISliderEvents_MouseDownEventHandler m_MouseDownDelegate = null;
        public ISliderEvents_KeyUpEventHandler m_KeyUpDelegate = null;
        public ISliderEvents_KeyPressEventHandler m_KeyPressDelegate = null;
        public ISliderEvents_KeyDownEventHandler m_KeyDownDelegate = null;
        public ISliderEvents_ClickEventHandler m_ClickDelegate = null;
        /// <summary>
        /// Cookie that Advise returned for this sink. It stays 0 until the sink is advised.
        /// </summary>
        public int m_dwCookie = 0;

        /// <summary>
        /// The constructor is internal, so only code in this assembly creates sinks. A new sink has
        /// every delegate field null and m_dwCookie at 0 until an add accessor fills them in.
        /// </summary>
        internal ISliderEvents_SinkHelper() {
        }

        /// <summary>
        /// A handler can write to the ref arguments, and whatever it leaves in them goes back to
        /// the control when this method returns.
        /// </summary>
        public void OLEDragDrop(ref DataObject Data, 
            ref int Effect, 
            ref short Button, 
            ref short Shift, 
            ref float x, 
            ref float y) {
            // This null test is what lets every sink share the one connection point. Suppose a
            // provider has a Click handler in sink A and an OLEDragDrop handler in sink B. When
            // the control raises OLEDragDrop it calls this method on both sinks: A finds its field
            // null and returns, and only B runs its handler.
            if ((this.m_OLEDragDropDelegate != null)) {
                // An exception thrown by the handler passes out of this method, and COM interop
                // returns it to the control as a failure HRESULT.
                this.m_OLEDragDropDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y);
            }
        }

        /// <summary>
        /// This takes the same arguments as OLEDragDrop plus State, which is also by ref, so a
        /// handler can update any of the seven values the control gets back.
        /// </summary>
        public void OLEDragOver(ref DataObject Data, 
            ref int Effect, 
            ref short Button, 
            ref short Shift, 
            ref float x, 
            ref float y, ref short State) {
            if ((this.m_OLEDragOverDelegate != null)) {
                this.m_OLEDragOverDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State);
            }
        }

        /// <summary>
        /// Effect is the only argument. A handler may change it, and the control reads the new
        /// value.
        /// </summary>
        public void OLECompleteDrag(ref int Effect) {
            if ((this.m_OLECompleteDragDelegate != null)) {
                this.m_OLECompleteDragDelegate(ref Effect);
            }
        }

        /// <summary>
        /// Data and DataFormat both go back to the caller by ref after the handler returns.
        /// </summary>
        public void OLESetData(ref DataObject Data, ref short DataFormat) {
            if ((this.m_OLESetDataDelegate != null)) {
                this.m_OLESetDataDelegate(ref Data, ref DataFormat);
            }
        }

        /// <summary>
        /// A handler can set Effect and DefaultCursors. With no handler attached, both return to
        /// the control exactly as they came in.
        /// </summary>
        public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors) {
            if ((this.m_OLEGiveFeedbackDelegate != null)) {
                this.m_OLEGiveFeedbackDelegate(ref Effect, ref DefaultCursors);
            }
        }

        /// <summary>
        /// AllowedEffects is by ref, so a handler can change it before the control reads it back.
        /// With no OLEStartDrag handler, the control gets its own value back.
        /// </summary>
        public void OLEStartDrag(ref DataObject Data, ref int AllowedEffects) {
            if ((this.m_OLEStartDragDelegate != null)) {
                this.m_OLEStartDragDelegate(ref Data, ref AllowedEffects);
            }
        }

        /// <summary>
        /// Change carries no arguments, so its handlers receive nothing and send nothing back to
        /// the control.
        /// </summary>
        public void Change() {
            if ((this.m_ChangeDelegate != null)) {
                this.m_ChangeDelegate();
            }
        }

        /// <summary>
        /// Like Change, this is a no-argument callback, forwarded only by the sink that was created
        /// for Scroll.
        /// </summary>
        public void Scroll() {
            if ((this.m_ScrollDelegate != null)) {
                this.m_ScrollDelegate();
            }
        }

        /// <summary>
        /// The mouse arguments are passed by value, so a handler cannot send changes back to the
        /// control.
        /// </summary>
        public void MouseUp(short Button, short Shift, int x, int y) {
            if ((this.m_MouseUpDelegate != null)) {
                this.m_MouseUpDelegate(Button, Shift, x, y);
            }
        }

        /// <summary>
        /// Coordinates arrive as int here, while the OLE drag methods take x and y as float by ref.
        /// </summary>
        public void MouseMove(short Button, short Shift, int x, int y) {
            if ((this.m_MouseMoveDelegate != null)) {
                this.m_MouseMoveDelegate(Button, Shift, x, y);
            }
        }

        /// <summary>
        /// MouseDown, MouseMove and MouseUp share one argument list: Button, Shift, x and y.
        /// </summary>
        public void MouseDown(short Button, short Shift, int x, int y) {
            if ((this.m_MouseDownDelegate != null)) {
                this.m_MouseDownDelegate(Button, Shift, x, y);
            }
        }

        /// <summary>
        /// Only the first argument is by ref. A change the handler makes to the second one does not
        /// reach the control.
        /// </summary>
        public void KeyUp(ref short KeyCode, short Shift) {
            if ((this.m_KeyUpDelegate != null)) {
                this.m_KeyUpDelegate(ref KeyCode, Shift);
            }
        }

        /// <summary>
        /// KeyAscii is by ref, so the control gets back whatever value the handler leaves in it.
        /// With no handler, the value returns unchanged.
        /// </summary>
        public void KeyPress(ref short KeyAscii) {
            if ((this.m_KeyPressDelegate != null)) {
                this.m_KeyPressDelegate(ref KeyAscii);
            }
        }

        /// <summary>
        /// KeyDown takes the same arguments as KeyUp and is forwarded the same way; only the
        /// delegate field differs.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift) {
            if ((this.m_KeyDownDelegate != null)) {
                this.m_KeyDownDelegate(ref KeyCode, Shift);
            }
        }

        /// <summary>
        /// Click takes no arguments, like Change and Scroll.
        /// </summary>
        public void Click() {
            if ((this.m_ClickDelegate != null)) {
                this.m_ClickDelegate();
            }
        }
    }

    /// <summary>
    /// Exposes the slider's COM events as .NET events. Each add advises a new sink on the control's
    /// connection point, and each remove unadvises one. The connection point is looked up only when
    /// the first handler is added.
    /// </summary>
    internal sealed partial class ISliderEvents_EventProvider : MSComctlLib.ISliderEvents_Event, System.IDisposable {

        /// <summary>
        /// Set once by the constructor. Init uses it each time the connection point has to be found
        /// again.
        /// </summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink per connected handler, in the order they were added. It is null before
        /// the first add and after the last removal.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// It is null until the first add and again after the last removal, and a null value is
        /// what makes an add call Init.
        /// </summary>
        private UCOMIConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Init takes no lock of its own, because every call comes from an add accessor that
        /// already holds lock (this). If FindConnectionPoint throws, such as a COMException for a
        /// failed lookup, neither field changes and m_ConnectionPoint stays null, so the next add
        /// tries the lookup again.
        /// </summary>
        private void Init() {
            // The out value lands in this local first, so the field is written only after the
            // lookup has returned.
            UCOMIConnectionPoint tmpConnectionPoint = null;
            // The 16 bytes are in the layout the Guid byte-array constructor expects, with the
            // first three fields little-endian.
            System.Guid tmpIID = new System.Guid(new byte[] {
                        83, 249, 141, 240, 146, 133, 209, 17,
                        177, 106, 0, 192, 240, 40, 54, 40});
            // Asks the control for the connection point of the event interface identified by
            // tmpIID. Every event on this provider goes through this one connection point.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            // The field is set before the list exists, but the caller's lock keeps any other
            // accessor from seeing that gap.
            m_ConnectionPoint = tmpConnectionPoint;
            // Init always replaces the list, so it must run only when no sinks are connected. The
            // null check on m_ConnectionPoint in each add makes sure of that.
            m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Every event below repeats this add and remove pattern. They differ only in which
        /// delegate field of the sink is set and compared.
        /// </summary>
        public event MSComctlLib.ISliderEvents_OLEDragDropEventHandler OLEDragDrop {
            // Adding null still advises a sink, but its field stays null, so it forwards nothing.
            // No remove can match it either, because the search skips null fields, so it stays
            // connected until Finalize unadvises the whole list.
            add {
                // Adds and removes for every event lock on the provider itself, so list changes
                // and their Advise or Unadvise calls never interleave between threads. Sink
                // callbacks take no lock.
                lock (this) {
                    // Null here means no handler of any event is connected yet, or the last one
                    // was removed.
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    // Every handler gets a fresh sink, even one that is already attached. Adding
                    // the same delegate twice therefore creates two sinks, makes two Advise calls
                    // and invokes the handler twice per event.
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    // This stays zero only until Advise writes the real cookie through the out
                    // parameter.
                    int tmpCookie = 0;
                    // Each handler gets its own sink and its own Advise call, so the control calls
                    // every sink for every event. A sink forwards only the one delegate it holds
                    // and skips the rest, whose fields are null.
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    // Unadvise needs the exact cookie that Advise returned for this sink, so it is
                    // stored on the sink itself.
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    // Until this assignment, a callback reaching this sink finds a null field and
                    // does nothing. If Advise throws, execution never gets here and the sink is
                    // never added to the list.
                    tmpSinkHelper.m_OLEDragDropDelegate = value;
                    // The list order is the add order. It is the order a remove searches in and
                    // the order Finalize unadvises in.
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            // For example, say the list holds s0 for a Click handler and s1 for OLEDragDrop
            // handler h, so cnt is 2. Removing h skips s0 because its m_OLEDragDropDelegate is
            // null, then matches s1 at index 1, removes it and unadvises its cookie. Since cnt is
            // 2, the connection point and the now one-element list are kept.
            remove {
                lock (this) {
                    int iIndex = 0;
                    // A remove before any add, or after the last removal has cleared the list,
                    // returns here without touching COM and without throwing.
                    if (m_aEventSinkHelpers == null) return;
                    // This is read once before the loop, and below it also tells whether the list
                    // had a single entry.
                    int cnt = m_aEventSinkHelpers.Count;
                    // If no sink holds the handler, the loop ends without changing anything.
                    while ((iIndex < cnt)) {
                        // Only the add accessors put entries in this list, and each adds an
                        // ISliderEvents_SinkHelper, so this cast succeeds for every entry.
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        // Delegate equality compares target and method, so removing an instance
                        // handler needs the same method on the same object. Only the first match
                        // is removed, so a handler added twice needs two removals.
                        if (((tmpSinkHelper.m_OLEDragDropDelegate != null) 
                                    && tmpSinkHelper.m_OLEDragDropDelegate.Equals(value))) {
                            // The sink leaves the list before Unadvise is called. If Unadvise
                            // throws, the sink is already gone from the list, so Finalize will not
                            // try it again; if it was the last sink, the fields below stay set.
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            // After this call the control no longer calls this sink.
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // cnt was read before RemoveAt, so 1 means the list is now empty.
                            // Clearing the connection point makes the next add call Init again,
                            // which looks it up anew and starts a fresh list.
                            if ((cnt == 1)) {
                                // Both fields become null together, which keeps the rule that they
                                // are either both set or both null.
                                m_ConnectionPoint = null;
                                // With the list gone, the next remove returns at the null check
                                // instead of scanning an empty list.
                                m_aEventSinkHelpers = null;
                            }
                            // Stopping here also keeps the loop from reading past the shortened
                            // list, since cnt still holds the count from before RemoveAt.
                            break;
                        }
                        // The index advances only past sinks that do not match, because a match
                        // always ends the loop with break.
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// This follows the same pattern as OLEDragDrop. Its sinks set and compare
        /// m_OLEDragOverDelegate, which the sink's OLEDragOver calls with seven ref arguments.
        /// </summary>
        public event MSComctlLib.ISliderEvents_OLEDragOverEventHandler OLEDragOver {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_OLEDragOverDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_OLEDragOverDelegate != null) 
                                    && tmpSinkHelper.m_OLEDragOverDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // cnt counts sinks of every event, so this test is true only when the
                            // removed sink was the list's sole entry. Removing the last
                            // OLEDragOver handler keeps the connection point while sinks for other
                            // events remain.
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// This pairs with the sink's OLECompleteDrag, which passes one ref int to the handler
        /// stored in m_OLECompleteDragDelegate.
        /// </summary>
        public event MSComctlLib.ISliderEvents_OLECompleteDragEventHandler OLECompleteDrag {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_OLECompleteDragDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_OLECompleteDragDelegate != null) 
                                    && tmpSinkHelper.m_OLECompleteDragDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// A handler added here lives in a different sink from a handler added to another event.
        /// Removing it from OLESetData compares only m_OLESetDataDelegate and leaves the other
        /// subscription in place.
        /// </summary>
        public event MSComctlLib.ISliderEvents_OLESetDataEventHandler OLESetData {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_OLESetDataDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_OLESetDataDelegate != null) 
                                    && tmpSinkHelper.m_OLESetDataDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// Handlers here receive Effect and DefaultCursors by ref through the sink's
        /// OLEGiveFeedback.
        /// </summary>
        public event MSComctlLib.ISliderEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_OLEGiveFeedbackDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_OLEGiveFeedbackDelegate != null) 
                                    && tmpSinkHelper.m_OLEGiveFeedbackDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// This backs m_OLEStartDragDelegate. The sink's OLEStartDrag passes Data and
        /// AllowedEffects by ref.
        /// </summary>
        public event MSComctlLib.ISliderEvents_OLEStartDragEventHandler OLEStartDrag {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_OLEStartDragDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_OLEStartDragDelegate != null) 
                                    && tmpSinkHelper.m_OLEStartDragDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// Change handlers take no arguments. Only sinks whose m_ChangeDelegate this add set will
        /// invoke anything.
        /// </summary>
        public event MSComctlLib.ISliderEvents_ChangeEventHandler Change {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_ChangeDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_ChangeDelegate != null) 
                                    && tmpSinkHelper.m_ChangeDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// Scroll and Change each advise their own sinks, so attaching a handler to each of them
        /// costs two Advise calls and two list entries.
        /// </summary>
        public event MSComctlLib.ISliderEvents_ScrollEventHandler Scroll {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_ScrollDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_ScrollDelegate != null) 
                                    && tmpSinkHelper.m_ScrollDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// MouseUp handlers get Button, Shift, x and y by value from the sink.
        /// </summary>
        public event MSComctlLib.ISliderEvents_MouseUpEventHandler MouseUp {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_MouseUpDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_MouseUpDelegate != null) 
                                    && tmpSinkHelper.m_MouseUpDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// MouseMove follows the same add and remove steps. Every attached MouseMove handler adds
        /// one more sink that the control calls for each event it raises.
        /// </summary>
        public event MSComctlLib.ISliderEvents_MouseMoveEventHandler MouseMove {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_MouseMoveDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_MouseMoveDelegate != null) 
                                    && tmpSinkHelper.m_MouseMoveDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// This backs m_MouseDownDelegate, the MouseDown counterpart of the MouseUp and MouseMove
        /// events above.
        /// </summary>
        public event MSComctlLib.ISliderEvents_MouseDownEventHandler MouseDown {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    // If Advise throws, nothing has been added and m_ConnectionPoint stays set.
                    // The exception leaves the add accessor, and the lock is released as it does.
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_MouseDownDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_MouseDownDelegate != null) 
                                    && tmpSinkHelper.m_MouseDownDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// KeyUp handlers can change KeyCode but not Shift, as the sink's KeyUp shows.
        /// </summary>
        public event MSComctlLib.ISliderEvents_KeyUpEventHandler KeyUp {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_KeyUpDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_KeyUpDelegate != null) 
                                    && tmpSinkHelper.m_KeyUpDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// This backs m_KeyPressDelegate; the sink passes KeyAscii to it by ref.
        /// </summary>
        public event MSComctlLib.ISliderEvents_KeyPressEventHandler KeyPress {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_KeyPressDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_KeyPressDelegate != null) 
                                    && tmpSinkHelper.m_KeyPressDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// KeyDown mirrors KeyUp here and in the sink, and differs only in using m_KeyDownDelegate.
        /// </summary>
        public event MSComctlLib.ISliderEvents_KeyDownEventHandler KeyDown {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_KeyDownDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        if (((tmpSinkHelper.m_KeyDownDelegate != null) 
                                    && tmpSinkHelper.m_KeyDownDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// This is the last event in the class; Click handlers take no arguments.
        /// </summary>
        public event MSComctlLib.ISliderEvents_ClickEventHandler Click {
            add {
                lock (this) {
                    if ((m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    
                    MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = new MSComctlLib.ISliderEvents_SinkHelper();
                    int tmpCookie = 0;
                    m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                    tmpSinkHelper.m_dwCookie = tmpCookie;
                    tmpSinkHelper.m_ClickDelegate = value;
                    m_aEventSinkHelpers.Add(tmpSinkHelper);
                }
            }
            remove {
                lock (this) {
                    int iIndex = 0;
                    if (m_aEventSinkHelpers == null) return;
                    int cnt = m_aEventSinkHelpers.Count;
                    while ((iIndex < cnt)) {
                        MSComctlLib.ISliderEvents_SinkHelper tmpSinkHelper = ((MSComctlLib.ISliderEvents_SinkHelper)(m_aEventSinkHelpers[iIndex]));
                        // Delegate equality also compares invocation lists. Removing one part of a
                        // combined delegate that was added as a whole therefore matches no sink
                        // and changes nothing.
                        if (((tmpSinkHelper.m_ClickDelegate != null) 
                                    && tmpSinkHelper.m_ClickDelegate.Equals(value))) {
                            m_aEventSinkHelpers.RemoveAt(iIndex);
                            // Unadvise uses the connection point still held in the field. The
                            // clearing below has to come after it, or this call would have nothing
                            // to act on.
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((cnt == 1)) {
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        iIndex = (iIndex + 1);
                    }
                }
            }
        }

        /// <summary>
        /// For a COM object this cast runs QueryInterface. A container without
        /// IConnectionPointContainer throws InvalidCastException here, not on the first add.
        /// </summary>
        public ISliderEvents_EventProvider(object container) {
            // Query the object for the IConnectionPointContainer interface.
            m_ConnectionPointContainer = ((UCOMIConnectionPointContainer)(container));
        }

        /// <summary>
        /// Dispose can be called more than once. After the first call m_ConnectionPoint is null,
        /// and Finalize skips its loop.
        /// </summary>
        public void Dispose() {
            // This unadvises every remaining sink in list order and clears both fields, so a later
            // add would call Init again.
            this.Finalize();
            // This tells the runtime not to finalize the provider. It runs after the teardown, so
            // if Finalize throws, this call is skipped.
            System.GC.SuppressFinalize(this);
        }
    }
}
