/*
 * Connects .NET delegates to a COM control's event connection point and routes the events back to
 * them. IToolbarEvents_EventProvider wraps a connection point container passed to its constructor.
 * The first add_ call runs Init, which looks up the connection point for one outgoing interface.
 * Each add_ call then creates a fresh IToolbarEvents_SinkHelper, advises it, records its cookie
 * and keeps it in a list. Each remove_ call finds the first helper holding an equal delegate in
 * the matching slot and unadvises it; when that helper was the only one, it clears the connection
 * point and the list so the next add_ starts over. ListViewEvents_SinkHelper is the receiving side
 * for list view events: each interface method hands its arguments to one stored delegate, or does
 * nothing when that delegate is null.
 */
namespace MSComctlLib {
    
    
    internal sealed partial class IToolbarEvents_EventProvider : IToolbarEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Set once by the constructor and read only by Init for the connection point lookup; it is
        /// kept for the provider's whole lifetime, so repeated Init calls after a full teardown
        /// query the same container.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per successful add_ call, in the order they were added. It is null
        /// before the first Init and again after the last helper is removed, which is why every
        /// remove_ method checks it for null before scanning.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// A null value also serves as the "not connected" flag: every add_ method tests it and
        /// runs Init when it is null. Only remove_ resets it, and only together with the helper
        /// list.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Called only from the add_ methods, under the instance lock, when m_ConnectionPoint is
        /// null. It replaces the helper list with a new empty one. That is harmless here because
        /// the list is only emptied and dropped together with the connection point, so no
        /// registered helper is lost.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.UCOMIConnectionPoint pCPT = null;
            // The table must stay exactly 16 bytes, because Guid(byte[]) throws ArgumentException
            // for any other length. The bytes follow that constructor's layout, where the first
            // three fields are read in little-endian order, so reordering them changes the
            // interface that is requested.
            System.Guid iidSource = new System.Guid(new byte[] {
                        229, 
                        63, 
                        131, 
                        102, 
                        131, 
                        133, 
                        209, 
                        17, 
                        177, 
                        106, 
                        0, 
                        192, 
                        240, 
                        40, 
                        54, 
                        40});
            // The interop signature takes the interface id by reference. The container answers
            // with the connection point for that outgoing interface, and all later Advise and
            // Unadvise calls go to that point.
            m_ConnectionPointContainer.FindConnectionPoint(ref iidSource, out pCPT);
            // The connection point is stored before the list is created. If the lookup throws,
            // neither field is touched and the next add_ simply tries Init again.
            this.m_ConnectionPoint = pCPT;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Registers a ButtonDropDown handler. It connects lazily, then gives the handler its own
        /// sink helper and COM connection, so adding the same delegate twice yields two connections
        /// and two calls per event.
        /// </summary>
        public void add_ButtonDropDown(MSComctlLib.IToolbarEvents_ButtonDropDownEventHandler handler) {
            // Every add_ and remove_ method locks the provider instance itself, so changes to the
            // list and the connection point never interleave. Any outside code that locks on the
            // provider shares this monitor.
            System.Threading.Monitor.Enter(this);
            try {
                // A null connection point means either that nothing has been added yet or that the
                // last handler was removed. In both cases Init must run, or Advise below would
                // have no target.
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                // The helper starts with its cookie at zero and every delegate slot null. Only the
                // slot filled below makes it react to anything.
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper as an event sink on the control's connection point
                // and returns a cookie naming this connection. If Advise throws, the helper is
                // never stored, and the finally block still releases the lock.
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie is stored on the helper because Unadvise in remove_ButtonDropDown
                // needs exactly this value to end this one connection.
                helper.m_dwCookie = cookie;
                // Only the ButtonDropDown slot is filled, so a remove_ for any other event skips
                // this helper, because its slot for that event is null.
                helper.m_ButtonDropDownDelegate = handler;
                // The helper is listed only after Advise succeeded, so every listed helper has a
                // live cookie.
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one registration of a ButtonDropDown handler. It unadvises the first helper
        /// whose ButtonDropDown slot equals the given delegate and tears down the whole connection
        /// when that helper was the last one listed.
        /// </summary>
        public void remove_ButtonDropDown(MSComctlLib.IToolbarEvents_ButtonDropDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // Removing a handler that was never added, or removing after a full teardown,
                // returns here without touching COM.
                if (this.m_aEventSinkHelpers == null) return;
                // The count is taken before any removal, so the later numItems > 1 test asks
                // whether other helpers existed beforehand. For example, a list of 3 with a match
                // leaves 2 and keeps the connection, while a list of 1 with a match ends with both
                // fields null.
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                // The guard keeps the do-while from reading index 0 of an empty list. That can
                // happen when Init ran but the first Advise threw.
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Delegate Equals compares target and method, so a new delegate built over
                        // the same method and object still matches. Helpers made for other events
                        // have a null slot here and are skipped.
                        if (((!(helper.m_ButtonDropDownDelegate == null)) 
                                    && helper.m_ButtonDropDownDelegate.Equals(handler))) {
                            // Only the first match is removed, and the loop ends right after it. A
                            // handler added twice therefore needs two remove_ calls.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // The helper has already left the list at this point, and its stored
                            // cookie ends its own COM connection only.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Other helpers remain, so the connection point and list stay in place
                            // for them.
                            if ((numItems > 1)) {
                                break;
                            }
                            // This was the only helper, so both fields are cleared together. The
                            // next add_ then runs Init again with a fresh lookup and a new list.
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a ButtonMenuClick handler in the same way as add_ButtonDropDown: lazy Init,
        /// one new helper per call, Advise, and the cookie kept on the helper. Only the
        /// ButtonMenuClick slot is filled.
        /// </summary>
        public void add_ButtonMenuClick(MSComctlLib.IToolbarEvents_ButtonMenuClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Filling only this slot means the helper forwards ButtonMenuClick and nothing
                // else; remove_ButtonMenuClick matches on this same slot.
                helper.m_ButtonMenuClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters the first helper whose ButtonMenuClick delegate equals the argument. The
        /// connection point and list are cleared only when that helper was the sole entry in the
        /// list.
        /// </summary>
        public void remove_ButtonMenuClick(MSComctlLib.IToolbarEvents_ButtonMenuClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // A helper registered for a different event has this slot null, so the
                        // null test both skips it and keeps Equals from being called on null.
                        if (((!(helper.m_ButtonMenuClickDelegate == null)) 
                                    && helper.m_ButtonMenuClickDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers an OLEDragDrop handler with its own helper and connection cookie. It follows
        /// the same order as the other add_ methods, so a failing Advise leaves the list unchanged.
        /// </summary>
        public void add_OLEDragDrop(MSComctlLib.IToolbarEvents_OLEDragDropEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEDragDropDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters one OLEDragDrop registration by delegate equality. When nothing matches, the
        /// loop runs to the end and the method returns with no Unadvise call.
        /// </summary>
        public void remove_OLEDragDrop(MSComctlLib.IToolbarEvents_OLEDragDropEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_OLEDragDropDelegate == null)) 
                                    && helper.m_OLEDragDropDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers an OLEDragOver handler. Init runs first if no connection point is held, so
        /// this can be the call that sets up the connection.
        /// </summary>
        public void add_OLEDragOver(MSComctlLib.IToolbarEvents_OLEDragOverEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEDragOverDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters the first matching OLEDragOver helper. The list count captured on entry
        /// decides whether the connection survives.
        /// </summary>
        public void remove_OLEDragOver(MSComctlLib.IToolbarEvents_OLEDragOverEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_OLEDragOverDelegate == null)) 
                                    && helper.m_OLEDragOverDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers an OLECompleteDrag handler on a new helper and keeps that helper's cookie for
        /// the matching remove_ call.
        /// </summary>
        public void add_OLECompleteDrag(MSComctlLib.IToolbarEvents_OLECompleteDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLECompleteDragDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters one OLECompleteDrag helper. When it was the last listed helper, later
        /// remove_ calls for any event return at the null-list check.
        /// </summary>
        public void remove_OLECompleteDrag(MSComctlLib.IToolbarEvents_OLECompleteDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_OLECompleteDragDelegate == null)) 
                                    && helper.m_OLECompleteDragDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers an OLESetData handler. Each call opens a separate COM connection, even when
        /// other handlers are already listed.
        /// </summary>
        public void add_OLESetData(MSComctlLib.IToolbarEvents_OLESetDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLESetDataDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters the first OLESetData helper holding an equal delegate and ends its
        /// connection with the stored cookie.
        /// </summary>
        public void remove_OLESetData(MSComctlLib.IToolbarEvents_OLESetDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_OLESetDataDelegate == null)) 
                                    && helper.m_OLESetDataDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers an OLEGiveFeedback handler by filling only that slot on a fresh helper.
        /// </summary>
        public void add_OLEGiveFeedback(MSComctlLib.IToolbarEvents_OLEGiveFeedbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEGiveFeedbackDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters one OLEGiveFeedback registration. The loop stops after the first match, so
        /// any duplicates stay registered.
        /// </summary>
        public void remove_OLEGiveFeedback(MSComctlLib.IToolbarEvents_OLEGiveFeedbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_OLEGiveFeedbackDelegate == null)) 
                                    && helper.m_OLEGiveFeedbackDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers an OLEStartDrag handler through the shared lock, lazy Init and Advise
        /// sequence.
        /// </summary>
        public void add_OLEStartDrag(MSComctlLib.IToolbarEvents_OLEStartDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEStartDragDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters the first OLEStartDrag helper that matches. If it was the last helper of any
        /// kind, the connection point is dropped.
        /// </summary>
        public void remove_OLEStartDrag(MSComctlLib.IToolbarEvents_OLEStartDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_OLEStartDragDelegate == null)) 
                                    && helper.m_OLEStartDragDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a DblClick handler; the handler takes no arguments, and the helper only needs
        /// this one slot.
        /// </summary>
        public void add_DblClick(MSComctlLib.IToolbarEvents_DblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_DblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters one DblClick registration by delegate equality, under the same instance lock
        /// as the add_ methods.
        /// </summary>
        public void remove_DblClick(MSComctlLib.IToolbarEvents_DblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_DblClickDelegate == null)) 
                                    && helper.m_DblClickDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a MouseUp handler on a new helper with its own cookie.
        /// </summary>
        public void add_MouseUp(MSComctlLib.IToolbarEvents_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters the first matching MouseUp helper. Helpers for other events are passed over
        /// because their MouseUp slot is null.
        /// </summary>
        public void remove_MouseUp(MSComctlLib.IToolbarEvents_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_MouseUpDelegate == null)) 
                                    && helper.m_MouseUpDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a MouseMove handler. Every addition is a separate sink, so each one receives
        /// every MouseMove notification that its connection delivers.
        /// </summary>
        public void add_MouseMove(MSComctlLib.IToolbarEvents_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters one MouseMove helper and unadvises it. Teardown of the connection point
        /// happens only when the list held that helper alone.
        /// </summary>
        public void remove_MouseMove(MSComctlLib.IToolbarEvents_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_MouseMoveDelegate == null)) 
                                    && helper.m_MouseMoveDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a MouseDown handler using the shared connect-then-advise order.
        /// </summary>
        public void add_MouseDown(MSComctlLib.IToolbarEvents_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters the first MouseDown helper whose delegate equals the argument.
        /// </summary>
        public void remove_MouseDown(MSComctlLib.IToolbarEvents_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_MouseDownDelegate == null)) 
                                    && helper.m_MouseDownDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a Click handler on its own helper and connection.
        /// </summary>
        public void add_Click(MSComctlLib.IToolbarEvents_ClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters one Click registration. When no helpers exist, the null check returns before
        /// any scan.
        /// </summary>
        public void remove_Click(MSComctlLib.IToolbarEvents_ClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_ClickDelegate == null)) 
                                    && helper.m_ClickDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a Change handler, running Init first when the provider currently holds no
        /// connection point.
        /// </summary>
        public void add_Change(MSComctlLib.IToolbarEvents_ChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters the first matching Change helper and clears both fields if it was the only
        /// one listed.
        /// </summary>
        public void remove_Change(MSComctlLib.IToolbarEvents_ChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_ChangeDelegate == null)) 
                                    && helper.m_ChangeDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a ButtonClick handler by filling only that slot on a new, advised helper.
        /// </summary>
        public void add_ButtonClick(MSComctlLib.IToolbarEvents_ButtonClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                IToolbarEvents_SinkHelper helper = new IToolbarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ButtonClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unregisters one ButtonClick registration; equal delegates built separately still match
        /// through delegate Equals.
        /// </summary>
        public void remove_ButtonClick(MSComctlLib.IToolbarEvents_ButtonClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers == null) return;
                int numItems = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((i < numItems)) {
                    do {
                        IToolbarEvents_SinkHelper helper = ((IToolbarEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((!(helper.m_ButtonClickDelegate == null)) 
                                    && helper.m_ButtonClickDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numItems > 1)) {
                                break;
                            }
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < numItems));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only stores the container; no COM connection is made until the first add_ call. The cast
        /// throws InvalidCastException when the object does not expose
        /// UCOMIConnectionPointContainer.
        /// </summary>
        public IToolbarEvents_EventProvider(object pConnectionPointContainer) {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(pConnectionPointContainer));
        }
        
        /// <summary>
        /// Calls this class's Finalize directly, then tells the garbage collector not to run the
        /// finalizer again for this instance.
        /// </summary>
        public void Dispose() {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// With ClassInterfaceType.None, COM callers reach this object only through the interfaces it
    /// implements, here ListViewEvents. The connection point calls those methods, and each one
    /// forwards to one delegate slot.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    internal sealed class ListViewEvents_SinkHelper : ListViewEvents {
        
        /// <summary>
        /// Each event has one public delegate slot, set from outside the class. A slot left null
        /// makes that event a no-op for this helper.
        /// </summary>
        public MSComctlLib.ListViewEvents_ItemCheckEventHandler m_ItemCheckDelegate;
        
        public MSComctlLib.ListViewEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        
        public MSComctlLib.ListViewEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        
        public MSComctlLib.ListViewEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        
        public MSComctlLib.ListViewEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        
        public MSComctlLib.ListViewEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        
        public MSComctlLib.ListViewEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        
        public MSComctlLib.ListViewEvents_DblClickEventHandler m_DblClickDelegate;
        
        public MSComctlLib.ListViewEvents_ClickEventHandler m_ClickDelegate;
        
        public MSComctlLib.ListViewEvents_MouseUpEventHandler m_MouseUpDelegate;
        
        public MSComctlLib.ListViewEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        
        public MSComctlLib.ListViewEvents_MouseDownEventHandler m_MouseDownDelegate;
        
        public MSComctlLib.ListViewEvents_KeyPressEventHandler m_KeyPressDelegate;
        
        public MSComctlLib.ListViewEvents_KeyUpEventHandler m_KeyUpDelegate;
        
        public MSComctlLib.ListViewEvents_KeyDownEventHandler m_KeyDownDelegate;
        
        public MSComctlLib.ListViewEvents_ItemClickEventHandler m_ItemClickDelegate;
        
        public MSComctlLib.ListViewEvents_ColumnClickEventHandler m_ColumnClickDelegate;
        
        public MSComctlLib.ListViewEvents_AfterLabelEditEventHandler m_AfterLabelEditDelegate;
        
        public MSComctlLib.ListViewEvents_BeforeLabelEditEventHandler m_BeforeLabelEditDelegate;
        
        /// <summary>
        /// Holds the connection cookie once it is assigned, and starts at zero. In the toolbar
        /// provider above, the cookie returned by Advise is stored on the helper in the same way so
        /// that Unadvise can end that one connection.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// The null test lets a helper filled for one event ignore all the others; here it drops
        /// ItemCheck when no delegate is set.
        /// </summary>
        public void ItemCheck(MSComctlLib.ListItem Item) {
            if ((null != this.m_ItemCheckDelegate)) {
                this.m_ItemCheckDelegate(Item);
            }
            else {
            }
        }
        
        /// <summary>
        /// All six arguments are passed by reference, so values the delegate writes, such as
        /// Effect, are what the caller sees after this method returns.
        /// </summary>
        public void OLEDragDrop(ref MSComctlLib.DataObject data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y) {
            if ((null != this.m_OLEDragDropDelegate)) {
                this.m_OLEDragDropDelegate(ref data, ref Effect, ref Button, ref Shift, ref x, ref y);
            }
            else {
            }
        }
        
        /// <summary>
        /// Like OLEDragDrop, with an extra by-reference state argument that the delegate can read
        /// or overwrite.
        /// </summary>
        public void OLEDragOver(ref MSComctlLib.DataObject data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short state) {
            if ((null != this.m_OLEDragOverDelegate)) {
                this.m_OLEDragOverDelegate(ref data, ref Effect, ref Button, ref Shift, ref x, ref y, ref state);
            }
            else {
            }
        }
        
        /// <summary>
        /// Effect is forwarded by reference, so the delegate's final value is passed back to the
        /// caller.
        /// </summary>
        public void OLECompleteDrag(ref int Effect) {
            if ((null != this.m_OLECompleteDragDelegate)) {
                this.m_OLECompleteDragDelegate(ref Effect);
            }
            else {
            }
        }
        
        /// <summary>
        /// Both data and DataFormat pass through by reference, so any replacement the delegate
        /// makes becomes visible to the caller.
        /// </summary>
        public void OLESetData(ref MSComctlLib.DataObject data, ref short DataFormat) {
            if ((null != this.m_OLESetDataDelegate)) {
                this.m_OLESetDataDelegate(ref data, ref DataFormat);
            }
            else {
            }
        }
        
        /// <summary>
        /// Effect and DefaultCursors are by reference, so a value the delegate writes, such as
        /// false for DefaultCursors, is what the caller reads afterwards.
        /// </summary>
        public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors) {
            if ((null != this.m_OLEGiveFeedbackDelegate)) {
                this.m_OLEGiveFeedbackDelegate(ref Effect, ref DefaultCursors);
            }
            else {
            }
        }
        
        /// <summary>
        /// The delegate receives AllowedEffects by reference and may change it before control
        /// returns to the caller.
        /// </summary>
        public void OLEStartDrag(ref MSComctlLib.DataObject data, ref int AllowedEffects) {
            if ((null != this.m_OLEStartDragDelegate)) {
                this.m_OLEStartDragDelegate(ref data, ref AllowedEffects);
            }
            else {
            }
        }
        
        /// <summary>
        /// Takes no arguments; it only checks whether a DblClick delegate is set and calls it.
        /// </summary>
        public void DblClick() {
            if ((null != this.m_DblClickDelegate)) {
                this.m_DblClickDelegate();
            }
            else {
            }
        }
        
        public void Click() {
            if ((null != this.m_ClickDelegate)) {
                this.m_ClickDelegate();
            }
            else {
            }
        }
        
        /// <summary>
        /// Button, Shift and coordinates are passed by value, so the delegate cannot change what
        /// the caller sees.
        /// </summary>
        public void MouseUp(short Button, short Shift, int x, int y) {
            if ((null != this.m_MouseUpDelegate)) {
                this.m_MouseUpDelegate(Button, Shift, x, y);
            }
            else {
            }
        }
        
        public void MouseMove(short Button, short Shift, int x, int y) {
            if ((null != this.m_MouseMoveDelegate)) {
                this.m_MouseMoveDelegate(Button, Shift, x, y);
            }
            else {
            }
        }
        
        public void MouseDown(short Button, short Shift, int x, int y) {
            if ((null != this.m_MouseDownDelegate)) {
                this.m_MouseDownDelegate(Button, Shift, x, y);
            }
            else {
            }
        }
        
        /// <summary>
        /// KeyAscii is by reference, so a new value written by the delegate is passed back to the
        /// caller.
        /// </summary>
        public void KeyPress(ref short KeyAscii) {
            if ((null != this.m_KeyPressDelegate)) {
                this.m_KeyPressDelegate(ref KeyAscii);
            }
            else {
            }
        }
        
        /// <summary>
        /// Only KeyCode is by reference; Shift is a copy, so changes to it stay inside the
        /// delegate.
        /// </summary>
        public void KeyUp(ref short KeyCode, short Shift) {
            if ((null != this.m_KeyUpDelegate)) {
                this.m_KeyUpDelegate(ref KeyCode, Shift);
            }
            else {
            }
        }
        
        /// <summary>
        /// Same argument handling as KeyUp: KeyCode travels back to the caller, and Shift does not.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift) {
            if ((null != this.m_KeyDownDelegate)) {
                this.m_KeyDownDelegate(ref KeyCode, Shift);
            }
            else {
            }
        }
        
        /// <summary>
        /// Forwards the clicked ListItem object to the ItemClick delegate unchanged.
        /// </summary>
        public void ItemClick(MSComctlLib.ListItem Item) {
            if ((null != this.m_ItemClickDelegate)) {
                this.m_ItemClickDelegate(Item);
            }
            else {
            }
        }
        
        /// <summary>
        /// Passes the ColumnHeader object straight to the ColumnClick delegate, if one is set.
        /// </summary>
        public void ColumnClick(MSComctlLib.ColumnHeader ColumnHeader) {
            if ((null != this.m_ColumnClickDelegate)) {
                this.m_ColumnClickDelegate(ColumnHeader);
            }
            else {
            }
        }
        
        /// <summary>
        /// Cancel and NewString are both by reference, so whatever the delegate assigns to either
        /// is handed back to the caller.
        /// </summary>
        public void AfterLabelEdit(ref short Cancel, ref string NewString) {
            if ((null != this.m_AfterLabelEditDelegate)) {
                this.m_AfterLabelEditDelegate(ref Cancel, ref NewString);
            }
            else {
            }
        }
        
        /// <summary>
        /// Only Cancel is passed, by reference, so the delegate's value for it is what the caller
        /// reads.
        /// </summary>
        public void BeforeLabelEdit(ref short Cancel) {
            if ((null != this.m_BeforeLabelEditDelegate)) {
                this.m_BeforeLabelEditDelegate(ref Cancel);
            }
            else {
            }
        }
        
        /// <summary>
        /// Being internal, helpers can only be created inside this assembly. The explicit zero and
        /// null assignments match the default field values, so a new helper forwards no events
        /// until a slot is set.
        /// </summary>
        internal ListViewEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ItemCheckDelegate = null;
            this.m_OLEDragDropDelegate = null;
            this.m_OLEDragOverDelegate = null;
            this.m_OLECompleteDragDelegate = null;
            this.m_OLESetDataDelegate = null;
            this.m_OLEGiveFeedbackDelegate = null;
            this.m_OLEStartDragDelegate = null;
            this.m_DblClickDelegate = null;
            this.m_ClickDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_MouseMoveDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_KeyPressDelegate = null;
            this.m_KeyUpDelegate = null;
            this.m_KeyDownDelegate = null;
            this.m_ItemClickDelegate = null;
            this.m_ColumnClickDelegate = null;
            this.m_AfterLabelEditDelegate = null;
            this.m_BeforeLabelEditDelegate = null;
        }
    }
}
