/*
 * Hosts an ActiveX label through AxHost and turns the control's LabelControlEvents notifications
 * into eight .NET events. AttachInterfaces stores the control object in ocx, and CreateSink then
 * connects an AxLabelEventMulticaster to that object through a ConnectionPointCookie. The
 * multicaster calls the internal Raise methods, which invoke the delegate fields kept up to date
 * by the event accessors. DetachSink closes the connection through the same cookie. CreateSink
 * depends on ocx having been set, and any failure in these three steps is swallowed, so the label
 * can end up showing but raising no events.
 */
namespace AxMSForms {

    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;


    /// <summary>
    /// Hosts the Forms 2.0 label and relays its LabelControlEvents notifications as .NET events. The
    /// class id below must match the one passed to the base constructor.
    /// </summary>
    [AxHost.ClsidAttribute("{978c9e23-d4b0-11ce-bf2d-00aa003f40d0}"), DesignTimeVisible(true)]
    public class AxLabel : AxHost
    {
        /// <summary>
        /// The control object from GetOcx(), kept only as the source CreateSink connects to. It is
        /// untyped because this wrapper forwards no property or method to the control.
        /// </summary>
        private object ocx;

        /// <summary>
        /// The sink handed to the connection point. It is built with this control, so its callbacks
        /// land in the Raise methods below.
        /// </summary>
        private AxLabelEventMulticaster eventMulticaster;
        /// <summary>
        /// Needed to disconnect the sink in DetachSink. It is null if connecting failed.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Each event is backed by a private delegate field, which the Raise methods invoke.
        /// </summary>
        private LabelControlEvents_MouseUpEventHandler onMouseUpEvent;
        private LabelControlEvents_MouseMoveEventHandler onMouseMoveEvent;
        private LabelControlEvents_MouseDownEventHandler onMouseDownEvent;
        private LabelControlEvents_ErrorEventHandler onError;
        private LabelControlEvents_DblClickEventHandler onDblClick;
        private EventHandler onClickEvent;
        private LabelControlEvents_BeforeDropOrPasteEventHandler onBeforeDropOrPaste;
        private LabelControlEvents_BeforeDragOverEventHandler onBeforeDragOver;


        /// <summary>
        /// Nothing is set up here, so ocx, eventMulticaster and cookie all stay null until the
        /// overrides below run.
        /// </summary>
        public AxLabel() : base("978c9e23-d4b0-11ce-bf2d-00aa003f40d0")
        {
        }

        public event LabelControlEvents_MouseUpEventHandler MouseUpEvent {
            // Synchronized on an instance method locks this object. Adds and removes on all eight
            // events therefore run one at a time, not just those on the same event.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // += appends to the invocation list, so adding the same handler twice makes it run
                // twice per event. Each -= removes one copy, and removing a handler that was never
                // added changes nothing.
                onMouseUpEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseUpEvent -= value;
            }
        }

        public event LabelControlEvents_MouseMoveEventHandler MouseMoveEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onMouseMoveEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseMoveEvent -= value;
            }
        }

        public event LabelControlEvents_MouseDownEventHandler MouseDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onMouseDownEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseDownEvent -= value;
            }
        }

        public event LabelControlEvents_ErrorEventHandler Error {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onError += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onError -= value;
            }
        }

        public event LabelControlEvents_DblClickEventHandler DblClick {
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

        public event LabelControlEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onBeforeDropOrPaste += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onBeforeDropOrPaste -= value;
            }
        }

        public event LabelControlEvents_BeforeDragOverEventHandler BeforeDragOver {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onBeforeDragOver += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onBeforeDragOver -= value;
            }
        }

        protected override void CreateSink() {
            // The empty catch hides any failure. If the multicaster was built but the cookie was
            // not, cookie stays null and no event is ever raised.
            try {
                eventMulticaster = new AxLabelEventMulticaster(this);
                // The cookie links the multicaster to the control's connection point for
                // LabelControlEvents. If ocx is still null because AttachInterfaces failed, this
                // step fails and the catch takes it.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MSForms.LabelControlEvents));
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
                // Disconnecting stops the control from calling the multicaster, so no Raise method
                // runs after this.
                cookie.Disconnect();
            }
            catch {
            }
        }

        protected override void AttachInterfaces() {
            try {
                // A failure here leaves ocx null, and the later CreateSink then cannot connect.
                ocx = GetOcx();
            }
            catch {
            }
        }

        /// <summary>
        /// The multicaster calls this with this control as sender. With no handlers the field is
        /// null and the notification is dropped; otherwise every handler gets the same args object
        /// in the order it was added.
        /// </summary>
        internal void RaiseOnMouseUpEvent(System.Object sender, LabelControlEvents_MouseUpEvent e) {
            if (onMouseUpEvent != null)
                onMouseUpEvent(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(System.Object sender, LabelControlEvents_MouseMoveEvent e) {
            if (onMouseMoveEvent != null)
                onMouseMoveEvent(sender, e);
        }

        internal void RaiseOnMouseDownEvent(System.Object sender, LabelControlEvents_MouseDownEvent e) {
            if (onMouseDownEvent != null)
                onMouseDownEvent(sender, e);
        }

        /// <summary>
        /// The args object reaches handlers as built, so any Return holders it carries are the
        /// control's own and a handler's changes are seen by the control.
        /// </summary>
        internal void RaiseOnError(System.Object sender, LabelControlEvents_ErrorEvent e) {
            if (onError != null)
                onError(sender, e);
        }

        internal void RaiseOnDblClick(System.Object sender, LabelControlEvents_DblClickEvent e) {
            if (onDblClick != null)
                onDblClick(sender, e);
        }

        /// <summary>
        /// Click carries no data from the control, so handlers get a plain EventArgs rather than a
        /// LabelControlEvents type.
        /// </summary>
        internal void RaiseOnClickEvent(System.Object sender, EventArgs e) {
            if (onClickEvent != null)
                onClickEvent(sender, e);
        }

        /// <summary>
        /// Every handler shares one args object, so a cancel or effect set by an earlier handler is
        /// visible to later ones.
        /// </summary>
        internal void RaiseOnBeforeDropOrPaste(System.Object sender, LabelControlEvents_BeforeDropOrPasteEvent e) {
            if (onBeforeDropOrPaste != null)
                onBeforeDropOrPaste(sender, e);
        }

        internal void RaiseOnBeforeDragOver(System.Object sender, LabelControlEvents_BeforeDragOverEvent e) {
            if (onBeforeDragOver != null)
                onBeforeDragOver(sender, e);
        }
    }
}
