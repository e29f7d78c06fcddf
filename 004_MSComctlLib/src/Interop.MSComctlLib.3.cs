/*
 * Connects COM connection-point events from a status bar and an image combo to .NET delegates.
 * Each sink helper implements a COM event interface and forwards every incoming call to the one
 * delegate field it holds, doing nothing when that field is null. The status bar event provider
 * creates one helper per handler added. It looks up the connection point on first use and
 * registers each helper with Advise, keeping the returned cookie. On removal it calls Unadvise
 * with that cookie and, once the last helper goes, drops both the connection point and the helper
 * list so a later add starts over. All adds and removes lock on the provider instance.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Threading;

namespace MSComctlLib {

    #region IStatusBarEvents_SinkHelper

    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class IStatusBarEvents_SinkHelper : IStatusBarEvents {
        /// <summary>
        /// The cookie that Advise returned when the provider registered this helper. Unadvise needs
        /// the same value, so it must not change after registration; it stays 0 until the provider
        /// assigns it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The delegate fields are public so the provider can set them and compare them during
        /// removal. A null field means calls for that event are dropped.
        /// </summary>
        public IStatusBarEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        public IStatusBarEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        public IStatusBarEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        public IStatusBarEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        public IStatusBarEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        public IStatusBarEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        public IStatusBarEvents_DblClickEventHandler m_DblClickDelegate;
        public IStatusBarEvents_ClickEventHandler m_ClickDelegate;
        public IStatusBarEvents_MouseUpEventHandler m_MouseUpDelegate;
        public IStatusBarEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public IStatusBarEvents_MouseDownEventHandler m_MouseDownDelegate;
        public IStatusBarEvents_PanelDblClickEventHandler m_PanelDblClickDelegate;
        public IStatusBarEvents_PanelClickEventHandler m_PanelClickDelegate;

        /// <summary>
        /// A new helper starts with no cookie and no delegates, so it forwards nothing until the
        /// provider sets one field.
        /// </summary>
        internal IStatusBarEvents_SinkHelper() {
            m_dwCookie = 0;
            m_OLEDragDropDelegate = null;
            m_OLEDragOverDelegate = null;
            m_OLECompleteDragDelegate = null;
            m_OLESetDataDelegate = null;
            m_OLEGiveFeedbackDelegate = null;
            m_OLEStartDragDelegate = null;
            m_DblClickDelegate = null;
            m_ClickDelegate = null;
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_PanelDblClickDelegate = null;
            m_PanelClickDelegate = null;
        }

        /// <summary>
        /// The arguments are passed by ref, so any value the handler writes, such as a changed
        /// effect, reaches the caller of this method. With no handler, the arguments come back
        /// untouched.
        /// </summary>
        public void OLEDragDrop(ref DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y) {
            if (m_OLEDragDropDelegate != null) m_OLEDragDropDelegate(ref data, ref effect, ref button, ref shift, ref x, ref y);
        }

        /// <summary>
        /// Same as OLEDragDrop, plus a state argument that is also passed by ref.
        /// </summary>
        public void OLEDragOver(ref DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state) {
            if (m_OLEDragOverDelegate != null) m_OLEDragOverDelegate(ref data, ref effect, ref button, ref shift, ref x, ref y, ref state);
        }

        /// <summary>
        /// Only the effect value is forwarded, and a handler may overwrite it.
        /// </summary>
        public void OLECompleteDrag(ref int effect) {
            if (m_OLECompleteDragDelegate != null) m_OLECompleteDragDelegate(ref effect);
        }

        /// <summary>
        /// Both the data object and the format number are passed by ref, so the handler can replace
        /// either.
        /// </summary>
        public void OLESetData(ref DataObject data, ref short dataFormat) {
            if (m_OLESetDataDelegate != null) m_OLESetDataDelegate(ref data, ref dataFormat);
        }

        /// <summary>
        /// The handler can change both the effect and the defaultCursors flag, and both changes are
        /// visible to the caller.
        /// </summary>
        public void OLEGiveFeedback(ref int effect, ref bool defaultCursors) {
            if (m_OLEGiveFeedbackDelegate != null) m_OLEGiveFeedbackDelegate(ref effect, ref defaultCursors);
        }

        /// <summary>
        /// allowedEffects is passed by ref, so a handler can narrow or widen it before the caller
        /// reads it back.
        /// </summary>
        public void OLEStartDrag(ref DataObject data, ref int allowedEffects) {
            if (m_OLEStartDragDelegate != null) m_OLEStartDragDelegate(ref data, ref allowedEffects);
        }

        /// <summary>
        /// Events without arguments just invoke the delegate when one is set.
        /// </summary>
        public void DblClick() {
            if (m_DblClickDelegate != null) m_DblClickDelegate();
        }

        public void Click() {
            if (m_ClickDelegate != null) m_ClickDelegate();
        }

        /// <summary>
        /// The mouse arguments are passed by value, unlike the OLE events, so a handler's changes
        /// to them never reach the caller.
        /// </summary>
        public void MouseUp(short Button, short Shift, int x, int y) {
            if (m_MouseUpDelegate != null) m_MouseUpDelegate(Button, Shift, x, y);
        }

        public void MouseMove(short Button, short Shift, int x, int y) {
            if (m_MouseMoveDelegate != null) m_MouseMoveDelegate(Button, Shift, x, y);
        }

        public void MouseDown(short Button, short Shift, int x, int y) {
            if (m_MouseDownDelegate != null) m_MouseDownDelegate(Button, Shift, x, y);
        }

        /// <summary>
        /// The Panel object is handed to the handler as is, with no check for null.
        /// </summary>
        public void PanelDblClick(Panel Panel) {
            if (m_PanelDblClickDelegate != null) m_PanelDblClickDelegate(Panel);
        }

        public void PanelClick(Panel Panel) {
            if (m_PanelClickDelegate != null) m_PanelClickDelegate(Panel);
        }
    }
    #endregion

    #region Event interface implementation

    internal sealed partial class IStatusBarEvents_EventProvider : IStatusBarEvents_Event, IDisposable {
        /// <summary>
        /// Set once by the constructor and read only by Init to find the connection point.
        /// </summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one helper for each add that succeeded. It is null before the first add and again
        /// after the last helper is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// A null value here tells the add methods to run Init first, so it acts as the "not yet
        /// connected" flag.
        /// </summary>
        private UCOMIConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the status bar event interface and starts an empty
        /// helper list. It runs only while m_ConnectionPoint is null, which is before the first add
        /// or after a removal that emptied the list. In both cases the list is also null, so no
        /// helpers are lost.
        /// </summary>
        private void Init() {
            UCOMIConnectionPoint connectionPoint;
            // Guid(byte[]) requires exactly 16 bytes; this array is the interface identifier
            // handed to FindConnectionPoint.
            Guid iid = new Guid(new byte[] { 162, 103, 56, 142, 134, 133, 209, 17, 177, 106, 0, 192, 240, 40, 54, 40 });
            // A null container from the constructor surfaces here as a NullReferenceException on
            // the first add.
            m_ConnectionPointContainer.FindConnectionPoint(ref iid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;

            m_aEventSinkHelpers = new ArrayList();
        }

        #region standard event handling code
        /// <summary>
        /// Locks the provider, connects on first use, then registers a new helper for this one
        /// handler. For example, the first add calls Init and Advise, while a second add skips Init
        /// and only calls Advise again, giving a second cookie.
        /// </summary>
        public void add_OLEDragDrop(IStatusBarEvents_OLEDragDropEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                // Advise runs before the helper is stored. If it throws, the helper never enters
                // the list, and the finally block still releases the lock.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEDragDropDelegate = handler;
                // The helper is stored only after it has a cookie, so every listed helper can be
                // unadvised.
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Finds the first helper whose OLEDragDrop delegate equals the given handler, then
        /// unregisters and discards it. Helpers registered for other events never match, because
        /// their OLEDragDrop field is null.
        /// </summary>
        public void remove_OLEDragDrop(IStatusBarEvents_OLEDragDropEventHandler handler) {
            Monitor.Enter(this);
            try {
                // Nothing has been added, or everything was removed, so there is nothing to do.
                if (m_aEventSinkHelpers == null) return;
                // Count is read once before the loop. That is fine because the loop breaks right
                // after the single RemoveAt.
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    // Delegate Equals compares target and method, so a new delegate built from the
                    // same method and object still matches. If one handler was added twice, one
                    // remove call takes out only the first of its two helpers.
                    if (helper.m_OLEDragDropDelegate != null && helper.m_OLEDragDropDelegate.Equals(handler)) {
                        // The helper leaves the list before Unadvise runs, so if Unadvise throws,
                        // the helper is already gone from the list.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // count holds the size before removal, so 1 means the list is now empty.
                        // Clearing both fields makes the next add call Init and look up the
                        // connection point again.
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern for OLEDragOver: a fresh helper per handler with only m_OLEDragOverDelegate
        /// set. Two different handlers therefore cost two Advise calls and two cookies.
        /// </summary>
        public void add_OLEDragOver(IStatusBarEvents_OLEDragOverEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEDragOverDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes at most one OLEDragOver helper. A handler that was never added leaves the list
        /// and the connection unchanged.
        /// </summary>
        public void remove_OLEDragOver(IStatusBarEvents_OLEDragOverEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_OLEDragOverDelegate != null && helper.m_OLEDragOverDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers an OLECompleteDrag handler. The lock covers Init as well, so two threads
        /// adding at once cannot both connect.
        /// </summary>
        public void add_OLECompleteDrag(IStatusBarEvents_OLECompleteDragEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLECompleteDragDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only helpers whose m_OLECompleteDragDelegate is non-null are compared. A remove for this
        /// event cannot unadvise a helper added for another event.
        /// </summary>
        public void remove_OLECompleteDrag(IStatusBarEvents_OLECompleteDragEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_OLECompleteDragDelegate != null && helper.m_OLECompleteDragDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OLESetData handler through its own helper and cookie.
        /// </summary>
        public void add_OLESetData(IStatusBarEvents_OLESetDataEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLESetDataDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unadvises and drops the first matching OLESetData helper. If it was the only helper of
        /// any kind, the connection point is released.
        /// </summary>
        public void remove_OLESetData(IStatusBarEvents_OLESetDataEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_OLESetDataDelegate != null && helper.m_OLESetDataDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // The size check counts helpers of every event, not just OLESetData. With
                        // one Click helper and one OLESetData helper, removing OLESetData keeps
                        // the connection open.
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OLEGiveFeedback handler. The cookie is written to the helper only after Advise
        /// succeeds.
        /// </summary>
        public void add_OLEGiveFeedback(IStatusBarEvents_OLEGiveFeedbackEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEGiveFeedbackDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first OLEGiveFeedback helper whose delegate equals the handler.
        /// </summary>
        public void remove_OLEGiveFeedback(IStatusBarEvents_OLEGiveFeedbackEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_OLEGiveFeedbackDelegate != null && helper.m_OLEGiveFeedbackDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers an OLEStartDrag handler. Init is skipped whenever a connection point already
        /// exists from an earlier add of any event.
        /// </summary>
        public void add_OLEStartDrag(IStatusBarEvents_OLEStartDragEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEStartDragDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mirrors the other removes for OLEStartDrag: lock, linear search, unregister, and release
        /// everything when the list empties.
        /// </summary>
        public void remove_OLEStartDrag(IStatusBarEvents_OLEStartDragEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_OLEStartDragDelegate != null && helper.m_OLEStartDragDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a DblClick handler. Each add creates a helper even for the same handler, so adding
        /// it twice fires it twice per double-click.
        /// </summary>
        public void add_DblClick(IStatusBarEvents_DblClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_DblClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one DblClick registration. Repeat the call to drop a handler that was added more
        /// than once.
        /// </summary>
        public void remove_DblClick(IStatusBarEvents_DblClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_DblClickDelegate != null && helper.m_DblClickDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a Click handler on its own helper, registered with the shared connection point.
        /// </summary>
        public void add_Click(IStatusBarEvents_ClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Drops the first Click helper matching the handler. For example, with three helpers where
        /// the Click one is at index 1, index 1 is removed, its cookie is unadvised, and two
        /// helpers remain.
        /// </summary>
        public void remove_Click(IStatusBarEvents_ClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_ClickDelegate != null && helper.m_ClickDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a MouseUp handler.
        /// </summary>
        public void add_MouseUp(IStatusBarEvents_MouseUpEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseUpDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first MouseUp helper matching the handler.
        /// </summary>
        public void remove_MouseUp(IStatusBarEvents_MouseUpEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_MouseUpDelegate != null && helper.m_MouseUpDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a MouseMove handler. It uses its own Advise cookie, like every other event.
        /// </summary>
        public void add_MouseMove(IStatusBarEvents_MouseMoveEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseMoveDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one MouseMove registration and unadvises its cookie.
        /// </summary>
        public void remove_MouseMove(IStatusBarEvents_MouseMoveEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_MouseMoveDelegate != null && helper.m_MouseMoveDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a MouseDown handler.
        /// </summary>
        public void add_MouseDown(IStatusBarEvents_MouseDownEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseDownDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first MouseDown helper matching the handler, releasing the connection point
        /// if it was the last helper.
        /// </summary>
        public void remove_MouseDown(IStatusBarEvents_MouseDownEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_MouseDownDelegate != null && helper.m_MouseDownDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a PanelDblClick handler. Its helper forwards only the Panel argument.
        /// </summary>
        public void add_PanelDblClick(IStatusBarEvents_PanelDblClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_PanelDblClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one PanelDblClick registration.
        /// </summary>
        public void remove_PanelDblClick(IStatusBarEvents_PanelDblClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_PanelDblClickDelegate != null && helper.m_PanelDblClickDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a PanelClick handler under the same lock and lazy-connect rules as the other
        /// events.
        /// </summary>
        public void add_PanelClick(IStatusBarEvents_PanelClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) Init();

                IStatusBarEvents_SinkHelper helper = new IStatusBarEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_PanelClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first PanelClick helper equal to the handler. Any other helpers and the
        /// connection point stay in place unless this was the last helper.
        /// </summary>
        public void remove_PanelClick(IStatusBarEvents_PanelClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers == null) return;
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++) {
                    IStatusBarEvents_SinkHelper helper = (IStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (helper.m_PanelClickDelegate != null && helper.m_PanelClickDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count == 1) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only stores the container. No COM call happens until the first add. The cast throws if a
        /// non-null object does not support the connection-point container interface, while a null
        /// container is stored as null.
        /// </summary>
        public IStatusBarEvents_EventProvider(object container) {
            m_ConnectionPointContainer = (UCOMIConnectionPointContainer)container;
        }

        /// <summary>
        /// Reflection's Invoke dispatches virtually, so the most-derived Finalize of this instance
        /// runs now. SuppressFinalize then keeps the garbage collector from running it a second
        /// time.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
        #endregion
    }
    #endregion

    #region DImageComboEvents_SinkHelper

    /// <summary>
    /// Image combo counterpart of the status bar helper, with the same rules: a cookie slot plus
    /// one delegate per event, each null unless set. Beyond the OLE drag events it adds key, click,
    /// dropdown and change events.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class DImageComboEvents_SinkHelper : DImageComboEvents {
        /// <summary>
        /// Holds the Advise cookie for this helper, 0 until whoever registers it assigns one.
        /// </summary>
        public int m_dwCookie;

        public DImageComboEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        public DImageComboEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        public DImageComboEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        public DImageComboEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        public DImageComboEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        public DImageComboEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        /// <summary>
        /// The key events take the place of the status bar's mouse and panel events.
        /// </summary>
        public DImageComboEvents_KeyPressEventHandler m_KeyPressDelegate;
        public DImageComboEvents_KeyUpEventHandler m_KeyUpDelegate;
        public DImageComboEvents_KeyDownEventHandler m_KeyDownDelegate;
        public DImageComboEvents_ClickEventHandler m_ClickDelegate;
        public DImageComboEvents_DropdownEventHandler m_DropdownDelegate;
        public DImageComboEvents_ChangeEventHandler m_ChangeDelegate;

        /// <summary>
        /// Starts with no cookie and no handlers, so every event method is a no-op until a delegate
        /// is assigned.
        /// </summary>
        internal DImageComboEvents_SinkHelper() {
            m_dwCookie = 0;
            m_OLEDragDropDelegate = null;
            m_OLEDragOverDelegate = null;
            m_OLECompleteDragDelegate = null;
            m_OLESetDataDelegate = null;
            m_OLEGiveFeedbackDelegate = null;
            m_OLEStartDragDelegate = null;
            m_KeyPressDelegate = null;
            m_KeyUpDelegate = null;
            m_KeyDownDelegate = null;
            m_ClickDelegate = null;
            m_DropdownDelegate = null;
            m_ChangeDelegate = null;
        }

        /// <summary>
        /// As in the status bar helper, the ref arguments let the handler's changes flow back to
        /// the caller.
        /// </summary>
        public void OLEDragDrop(ref DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y) {
            if (m_OLEDragDropDelegate != null) m_OLEDragDropDelegate(ref data, ref effect, ref button, ref shift, ref x, ref y);
        }

        /// <summary>
        /// Forwards the drag-over arguments, including state, all passed by ref.
        /// </summary>
        public void OLEDragOver(ref DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state) {
            if (m_OLEDragOverDelegate != null) m_OLEDragOverDelegate(ref data, ref effect, ref button, ref shift, ref x, ref y, ref state);
        }

        /// <summary>
        /// Forwards the completed drag's effect, which the handler may change.
        /// </summary>
        public void OLECompleteDrag(ref int effect) {
            if (m_OLECompleteDragDelegate != null) m_OLECompleteDragDelegate(ref effect);
        }

        /// <summary>
        /// Forwards the data object and format by ref.
        /// </summary>
        public void OLESetData(ref DataObject data, ref short dataFormat) {
            if (m_OLESetDataDelegate != null) m_OLESetDataDelegate(ref data, ref dataFormat);
        }

        /// <summary>
        /// Forwards effect and defaultCursors by ref.
        /// </summary>
        public void OLEGiveFeedback(ref int effect, ref bool defaultCursors) {
            if (m_OLEGiveFeedbackDelegate != null) m_OLEGiveFeedbackDelegate(ref effect, ref defaultCursors);
        }

        /// <summary>
        /// Forwards the data object and allowed effects by ref.
        /// </summary>
        public void OLEStartDrag(ref DataObject data, ref int allowedEffects) {
            if (m_OLEStartDragDelegate != null) m_OLEStartDragDelegate(ref data, ref allowedEffects);
        }

        /// <summary>
        /// KeyAscii is passed by ref, so a handler can replace the character value. Writing 0 to
        /// it, for example, gives the caller 0 back.
        /// </summary>
        public void KeyPress(ref short KeyAscii) {
            if (m_KeyPressDelegate != null) m_KeyPressDelegate(ref KeyAscii);
        }

        /// <summary>
        /// KeyCode and Shift are passed by value, so a handler cannot change them for the caller.
        /// </summary>
        public void KeyUp(short KeyCode, short Shift) {
            if (m_KeyUpDelegate != null) m_KeyUpDelegate(KeyCode, Shift);
        }

        /// <summary>
        /// Same as KeyUp: the key code and shift state are copied in and not returned.
        /// </summary>
        public void KeyDown(short KeyCode, short Shift) {
            if (m_KeyDownDelegate != null) m_KeyDownDelegate(KeyCode, Shift);
        }

        /// <summary>
        /// Forwards a click with no arguments.
        /// </summary>
        public void Click() {
            if (m_ClickDelegate != null) m_ClickDelegate();
        }

        /// <summary>
        /// Forwards the dropdown notification with no arguments.
        /// </summary>
        public void Dropdown() {
            if (m_DropdownDelegate != null) m_DropdownDelegate();
        }

        /// <summary>
        /// Forwards the change notification when a handler is set.
        /// </summary>
        public void Change() {
            if (m_ChangeDelegate != null) m_ChangeDelegate();
        }
    }
    #endregion

}
