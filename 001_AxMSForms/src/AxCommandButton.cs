/*
 * Wraps a Forms 2.0 command button ActiveX control in a Windows Forms AxHost and republishes the
 * control's COM event notifications as .NET events. AxHost drives the lifecycle. AttachInterfaces
 * stores the control object in ocx. CreateSink then builds an event multicaster around this
 * wrapper and connects it to ocx through a ConnectionPointCookie, and DetachSink later disconnects
 * that cookie. Subscribers attach through synchronized event accessors that combine delegates into
 * private fields, and the internal Raise methods invoke those fields. All three lifecycle
 * overrides discard exceptions, so a failure leaves the wrapper without a live event connection
 * instead of throwing.
 */
namespace AxMSForms {

    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;


    /// <summary>
    /// Hosts the Forms 2.0 command button and relays its CommandButtonEvents notifications as .NET events. The
    /// class id below must match the one passed to the base constructor.
    /// </summary>
    [AxHost.ClsidAttribute("{d7053240-ce69-11cd-a777-00dd01143c57}"), DesignTimeVisible(true)]
    public class AxCommandButton : AxHost
    {
        /// <summary>
        /// The control object from GetOcx(), kept only as the source CreateSink connects to. It is
        /// untyped because this wrapper forwards no property or method to the control.
        /// </summary>
        private object ocx;

        /// <summary>
        /// The event sink object. It lives as long as the connection that the cookie represents.
        /// </summary>
        private AxCommandButtonEventMulticaster eventMulticaster;
        /// <summary>
        /// Needed to disconnect the sink in DetachSink. It is null if connecting failed.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Each event is backed by a private delegate field, which the Raise methods invoke.
        /// </summary>
        private CommandButtonEvents_MouseUpEventHandler onMouseUpEvent;
        private CommandButtonEvents_MouseMoveEventHandler onMouseMoveEvent;
        private CommandButtonEvents_MouseDownEventHandler onMouseDownEvent;
        private CommandButtonEvents_KeyUpEventHandler onKeyUpEvent;
        private CommandButtonEvents_KeyPressEventHandler onKeyPressEvent;
        private CommandButtonEvents_KeyDownEventHandler onKeyDownEvent;
        private CommandButtonEvents_ErrorEventHandler onError;
        private CommandButtonEvents_DblClickEventHandler onDblClick;
        /// <summary>
        /// Click is the only event here typed with the plain EventHandler, so its arguments are an
        /// EventArgs rather than a control-specific event class.
        /// </summary>
        private EventHandler onClickEvent;
        private CommandButtonEvents_BeforeDropOrPasteEventHandler onBeforeDropOrPaste;
        private CommandButtonEvents_BeforeDragOverEventHandler onBeforeDragOver;


        /// <summary>
        /// AxHost parses this string as the Guid of the control it creates. Guid parsing accepts it
        /// without the braces the attribute shows, and both forms denote the same id.
        /// </summary>
        public AxCommandButton() : base("d7053240-ce69-11cd-a777-00dd01143c57")
        {
        }

        public event CommandButtonEvents_MouseUpEventHandler MouseUpEvent {
            // Synchronized on an instance accessor locks on this wrapper object, so concurrent add
            // and remove calls cannot lose an update to the shared delegate field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // Delegates combine as a list. Subscribing the same handler twice makes it run
                // twice per raise, and one later removal drops only one of the copies.
                onMouseUpEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                // Removing a handler that was never added leaves the field unchanged. Removing the
                // last one sets the field back to null, which is the case the Raise methods test
                // for.
                onMouseUpEvent -= value;
            }
        }

        public event CommandButtonEvents_MouseMoveEventHandler MouseMoveEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onMouseMoveEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseMoveEvent -= value;
            }
        }

        public event CommandButtonEvents_MouseDownEventHandler MouseDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onMouseDownEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseDownEvent -= value;
            }
        }

        public event CommandButtonEvents_KeyUpEventHandler KeyUpEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onKeyUpEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onKeyUpEvent -= value;
            }
        }

        public event CommandButtonEvents_KeyPressEventHandler KeyPressEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onKeyPressEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onKeyPressEvent -= value;
            }
        }

        public event CommandButtonEvents_KeyDownEventHandler KeyDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onKeyDownEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onKeyDownEvent -= value;
            }
        }

        public event CommandButtonEvents_ErrorEventHandler Error {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onError += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onError -= value;
            }
        }

        public event CommandButtonEvents_DblClickEventHandler DblClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onDblClick += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onDblClick -= value;
            }
        }

        /// <summary>
        /// Subscribers to this event receive the sender and whatever EventArgs the caller of
        /// RaiseOnClickEvent passes, with no extra data in the declared type.
        /// </summary>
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

        public event CommandButtonEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onBeforeDropOrPaste += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onBeforeDropOrPaste -= value;
            }
        }

        public event CommandButtonEvents_BeforeDragOverEventHandler BeforeDragOver {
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
        /// AxHost calls this once the control exists. Failures are swallowed, so creating the
        /// control never fails because of the events.
        /// </summary>
        protected override void CreateSink() {
            try {
                // The multicaster is created before the cookie. If the cookie constructor throws,
                // eventMulticaster is already set while cookie stays null.
                eventMulticaster = new AxCommandButtonEventMulticaster(this);
                // This reads ocx, so AttachInterfaces must already have stored the control. The
                // type argument names the COM event interface that the multicaster is connected
                // as.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MSForms.CommandButtonEvents));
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
                // This ends the connection made in CreateSink. The cookie field is not cleared
                // afterwards, so it keeps referring to the disconnected cookie.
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
                // If GetOcx throws, ocx keeps its previous value, which is null on first creation,
                // and CreateSink then has no control object to connect to.
                ocx = GetOcx();
            }
            catch {
            }
        }

        /// <summary>
        /// The method is internal, so only code in this assembly can fire the event; sender and e
        /// reach the subscribers unchanged.
        /// </summary>
        internal void RaiseOnMouseUpEvent(System.Object sender, CommandButtonEvents_MouseUpEvent e) {
            // Handlers run one after another on the calling thread, in the order they were added.
            // An exception from one propagates to the caller, and the remaining handlers do not
            // run. With no subscribers, the call does nothing.
            if (onMouseUpEvent != null)
                onMouseUpEvent(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(System.Object sender, CommandButtonEvents_MouseMoveEvent e) {
            if (onMouseMoveEvent != null)
                onMouseMoveEvent(sender, e);
        }

        internal void RaiseOnMouseDownEvent(System.Object sender, CommandButtonEvents_MouseDownEvent e) {
            if (onMouseDownEvent != null)
                onMouseDownEvent(sender, e);
        }

        internal void RaiseOnKeyUpEvent(System.Object sender, CommandButtonEvents_KeyUpEvent e) {
            if (onKeyUpEvent != null)
                onKeyUpEvent(sender, e);
        }

        internal void RaiseOnKeyPressEvent(System.Object sender, CommandButtonEvents_KeyPressEvent e) {
            if (onKeyPressEvent != null)
                onKeyPressEvent(sender, e);
        }

        internal void RaiseOnKeyDownEvent(System.Object sender, CommandButtonEvents_KeyDownEvent e) {
            if (onKeyDownEvent != null)
                onKeyDownEvent(sender, e);
        }

        internal void RaiseOnError(System.Object sender, CommandButtonEvents_ErrorEvent e) {
            if (onError != null)
                onError(sender, e);
        }

        internal void RaiseOnDblClick(System.Object sender, CommandButtonEvents_DblClickEvent e) {
            if (onDblClick != null)
                onDblClick(sender, e);
        }

        /// <summary>
        /// A null e is passed on as null; nothing here substitutes EventArgs.Empty.
        /// </summary>
        internal void RaiseOnClickEvent(System.Object sender, EventArgs e) {
            if (onClickEvent != null)
                onClickEvent(sender, e);
        }

        internal void RaiseOnBeforeDropOrPaste(System.Object sender, CommandButtonEvents_BeforeDropOrPasteEvent e) {
            if (onBeforeDropOrPaste != null)
                onBeforeDropOrPaste(sender, e);
        }

        internal void RaiseOnBeforeDragOver(System.Object sender, CommandButtonEvents_BeforeDragOverEvent e) {
            if (onBeforeDragOver != null)
                onBeforeDragOver(sender, e);
        }
    }
}
