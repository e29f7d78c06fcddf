/*
 * Wraps a Forms 2.0 frame ActiveX control in a Windows Forms AxHost and republishes its COM event
 * notifications as .NET events. Besides mouse, key, click, double-click, error and drag-and-drop
 * events, the frame exposes Zoom, Scroll, Layout, AddControl and RemoveControl. AttachInterfaces
 * stores the control object in ocx. CreateSink then connects a multicaster built around this
 * wrapper to that object through a ConnectionPointCookie, and DetachSink disconnects it. Event
 * accessors lock the instance while they combine or remove delegates in private fields. The
 * internal Raise methods invoke whatever list those fields hold when they are called, and all
 * lifecycle overrides swallow exceptions.
 */
namespace AxMSForms {

    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;


    /// <summary>
    /// Hosts the Forms 2.0 frame and relays its OptionFrameEvents notifications as .NET events. The
    /// class id below must match the one passed to the base constructor.
    /// </summary>
    [AxHost.ClsidAttribute("{6e182020-f460-11ce-9bcd-00aa00608e01}"), DesignTimeVisible(true)]
    public class AxFrame : AxHost
    {
        /// <summary>
        /// The control object from GetOcx(), kept only as the source CreateSink connects to. It is
        /// untyped because this wrapper forwards no property or method to the control.
        /// </summary>
        private object ocx;

        /// <summary>
        /// The event sink object. It lives as long as the connection that the cookie represents.
        /// </summary>
        private AxFrameEventMulticaster eventMulticaster;
        /// <summary>
        /// Needed to disconnect the sink in DetachSink. It is null if connecting failed.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Each event is backed by a private delegate field, which the Raise methods invoke.
        /// </summary>
        private OptionFrameEvents_ZoomEventHandler onZoomEvent;
        private OptionFrameEvents_ScrollEventHandler onScrollEvent;
        private OptionFrameEvents_RemoveControlEventHandler onRemoveControl;
        private OptionFrameEvents_MouseUpEventHandler onMouseUpEvent;
        private OptionFrameEvents_MouseMoveEventHandler onMouseMoveEvent;
        private OptionFrameEvents_MouseDownEventHandler onMouseDownEvent;
        /// <summary>
        /// Layout and Click are the two events here typed with the plain EventHandler; every other
        /// field uses a delegate type named after its frame event.
        /// </summary>
        private EventHandler onLayoutEvent;
        private OptionFrameEvents_KeyUpEventHandler onKeyUpEvent;
        private OptionFrameEvents_KeyPressEventHandler onKeyPressEvent;
        private OptionFrameEvents_KeyDownEventHandler onKeyDownEvent;
        private OptionFrameEvents_ErrorEventHandler onError;
        private OptionFrameEvents_DblClickEventHandler onDblClick;
        private EventHandler onClickEvent;
        private OptionFrameEvents_BeforeDropOrPasteEventHandler onBeforeDropOrPaste;
        private OptionFrameEvents_BeforeDragOverEventHandler onBeforeDragOver;
        /// <summary>
        /// AddControl pairs with onRemoveControl above. They are separate fields and separate
        /// events, so subscribing to one does not subscribe to the other.
        /// </summary>
        private OptionFrameEvents_AddControlEventHandler onAddControl;


        /// <summary>
        /// AxHost parses this string as the Guid of the control to create. It omits the braces of
        /// the attribute value, but Guid parsing treats both forms as the same id.
        /// </summary>
        public AxFrame() : base("6e182020-f460-11ce-9bcd-00aa00608e01")
        {
        }

        public event OptionFrameEvents_ZoomEventHandler ZoomEvent {
            // Synchronized locks on this wrapper object for the duration of the accessor, so an
            // add racing with a remove on another thread cannot overwrite the other's change to
            // the delegate field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // This combines a new delegate list and stores it back. Adding handler h twice
                // means each zoom raise calls h twice.
                onZoomEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                // This removes the last matching occurrence only. After h was added twice, one
                // removal leaves h called once per raise, and a second removal leaves the field
                // null.
                onZoomEvent -= value;
            }
        }

        public event OptionFrameEvents_ScrollEventHandler ScrollEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onScrollEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onScrollEvent -= value;
            }
        }

        /// <summary>
        /// Removing a handler that is not present in the list is not an error; the field keeps its
        /// current value.
        /// </summary>
        public event OptionFrameEvents_RemoveControlEventHandler RemoveControl {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onRemoveControl += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onRemoveControl -= value;
            }
        }

        public event OptionFrameEvents_MouseUpEventHandler MouseUpEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onMouseUpEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseUpEvent -= value;
            }
        }

        public event OptionFrameEvents_MouseMoveEventHandler MouseMoveEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onMouseMoveEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseMoveEvent -= value;
            }
        }

        public event OptionFrameEvents_MouseDownEventHandler MouseDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onMouseDownEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseDownEvent -= value;
            }
        }

        /// <summary>
        /// Subscribers receive only the sender and an EventArgs. No layout-specific data is
        /// declared for this event.
        /// </summary>
        public event EventHandler LayoutEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onLayoutEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onLayoutEvent -= value;
            }
        }

        public event OptionFrameEvents_KeyUpEventHandler KeyUpEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onKeyUpEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onKeyUpEvent -= value;
            }
        }

        public event OptionFrameEvents_KeyPressEventHandler KeyPressEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onKeyPressEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onKeyPressEvent -= value;
            }
        }

        public event OptionFrameEvents_KeyDownEventHandler KeyDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onKeyDownEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onKeyDownEvent -= value;
            }
        }

        public event OptionFrameEvents_ErrorEventHandler Error {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onError += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onError -= value;
            }
        }

        public event OptionFrameEvents_DblClickEventHandler DblClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onDblClick += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onDblClick -= value;
            }
        }

        public event EventHandler ClickEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onClickEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onClickEvent -= value;
            }
        }

        public event OptionFrameEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onBeforeDropOrPaste += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onBeforeDropOrPaste -= value;
            }
        }

        public event OptionFrameEvents_BeforeDragOverEventHandler BeforeDragOver {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onBeforeDragOver += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onBeforeDragOver -= value;
            }
        }

        /// <summary>
        /// Like every accessor in this class, both add and remove take the instance lock, so code
        /// that locks on this wrapper elsewhere will block subscriptions while it holds the lock.
        /// </summary>
        public event OptionFrameEvents_AddControlEventHandler AddControl {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onAddControl += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onAddControl -= value;
            }
        }

        /// <summary>
        /// AxHost calls this once the control exists. Failures are swallowed, so creating the
        /// control never fails because of the events.
        /// </summary>
        protected override void CreateSink() {
            try {
                // The multicaster is assigned first, so a throw from the cookie constructor leaves
                // eventMulticaster set and cookie null. DetachSink later copes with that by
                // discarding its own exception.
                eventMulticaster = new AxFrameEventMulticaster(this);
                // This depends on ocx having been stored by AttachInterfaces. The type argument
                // selects the frame's COM event interface as the connection point to join.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MSForms.OptionFrameEvents));
            }
            catch {
            }
        }

        /// <summary>
        /// The counterpart to CreateSink. A null cookie left by a failed CreateSink throws here,
        /// and that is discarded too.
        /// </summary>
        protected override void DetachSink() {
            try {
                // This ends the connection from CreateSink. The cookie is not reset to null
                // afterwards, so the field still points at the disconnected cookie.
                cookie.Disconnect();
            }
            catch {
            }
        }

        /// <summary>
        /// AxHost calls this after creating the control. It is the only place where ocx is
        /// assigned.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                // If GetOcx throws, ocx keeps its earlier value, null on first creation, and the
                // later CreateSink has no control object to connect to.
                ocx = GetOcx();
            }
            catch {
            }
        }

        /// <summary>
        /// The method is internal, so code in this assembly can fire the event while outside code
        /// can only subscribe. With no subscribers, the null test makes the call do nothing.
        /// </summary>
        internal void RaiseOnZoomEvent(System.Object sender, OptionFrameEvents_ZoomEvent e) {
            // Handlers run synchronously on the calling thread in subscription order. If one
            // throws, the exception reaches the caller and later handlers are skipped.
            if (onZoomEvent != null)
                onZoomEvent(sender, e);
        }

        internal void RaiseOnScrollEvent(System.Object sender, OptionFrameEvents_ScrollEvent e) {
            if (onScrollEvent != null)
                onScrollEvent(sender, e);
        }

        /// <summary>
        /// The argument object is handed to every subscriber in turn, so a change one handler makes
        /// to e is visible to the handlers after it and to the caller.
        /// </summary>
        internal void RaiseOnRemoveControl(System.Object sender, OptionFrameEvents_RemoveControlEvent e) {
            if (onRemoveControl != null)
                onRemoveControl(sender, e);
        }

        internal void RaiseOnMouseUpEvent(System.Object sender, OptionFrameEvents_MouseUpEvent e) {
            if (onMouseUpEvent != null)
                onMouseUpEvent(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(System.Object sender, OptionFrameEvents_MouseMoveEvent e) {
            if (onMouseMoveEvent != null)
                onMouseMoveEvent(sender, e);
        }

        internal void RaiseOnMouseDownEvent(System.Object sender, OptionFrameEvents_MouseDownEvent e) {
            if (onMouseDownEvent != null)
                onMouseDownEvent(sender, e);
        }

        /// <summary>
        /// e is forwarded exactly as given, including null; no default EventArgs is substituted.
        /// </summary>
        internal void RaiseOnLayoutEvent(System.Object sender, EventArgs e) {
            if (onLayoutEvent != null)
                onLayoutEvent(sender, e);
        }

        internal void RaiseOnKeyUpEvent(System.Object sender, OptionFrameEvents_KeyUpEvent e) {
            if (onKeyUpEvent != null)
                onKeyUpEvent(sender, e);
        }

        internal void RaiseOnKeyPressEvent(System.Object sender, OptionFrameEvents_KeyPressEvent e) {
            if (onKeyPressEvent != null)
                onKeyPressEvent(sender, e);
        }

        internal void RaiseOnKeyDownEvent(System.Object sender, OptionFrameEvents_KeyDownEvent e) {
            if (onKeyDownEvent != null)
                onKeyDownEvent(sender, e);
        }

        internal void RaiseOnError(System.Object sender, OptionFrameEvents_ErrorEvent e) {
            if (onError != null)
                onError(sender, e);
        }

        internal void RaiseOnDblClick(System.Object sender, OptionFrameEvents_DblClickEvent e) {
            if (onDblClick != null)
                onDblClick(sender, e);
        }

        internal void RaiseOnClickEvent(System.Object sender, EventArgs e) {
            if (onClickEvent != null)
                onClickEvent(sender, e);
        }

        internal void RaiseOnBeforeDropOrPaste(System.Object sender, OptionFrameEvents_BeforeDropOrPasteEvent e) {
            if (onBeforeDropOrPaste != null)
                onBeforeDropOrPaste(sender, e);
        }

        internal void RaiseOnBeforeDragOver(System.Object sender, OptionFrameEvents_BeforeDragOverEvent e) {
            if (onBeforeDragOver != null)
                onBeforeDragOver(sender, e);
        }

        /// <summary>
        /// The field is read once for the null test and again for the call, so a handler removed in
        /// between on another thread may still run or may not; the accessors' lock is not taken
        /// here.
        /// </summary>
        internal void RaiseOnAddControl(System.Object sender, OptionFrameEvents_AddControlEvent e) {
            if (onAddControl != null)
                onAddControl(sender, e);
        }
    }
}
