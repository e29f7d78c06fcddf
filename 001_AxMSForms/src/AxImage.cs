/*
 * Wraps an ActiveX image control in a Windows Forms control and relays its events to .NET
 * handlers. AxImage hands its class id to AxHost and, in AttachInterfaces, casts the live COM
 * object to IImage and stores it in ocx. Each property then reads or writes through that
 * reference, converting colors and pictures between OLE and System.Drawing forms. CreateSink
 * connects an AxImageEventMulticaster to the control's ImageEvents connection point. The
 * multicaster turns each COM callback into one of the argument classes below and calls the
 * matching Raise method on AxImage, which invokes the delegates subscribers added.
 */
namespace AxMSForms {
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using MSForms;
    using stdole;

    /// <summary>
    /// Host for the COM control whose class id appears both in this attribute and in the
    /// constructor call. If one string is changed, the other must be changed with it or the
    /// designer and the runtime would refer to different controls.
    /// </summary>
    [AxHost.ClsidAttribute("{4c599241-6926-101b-9992-00000b65c6f9}")]
    [DesignTimeVisible(true)]
    public class AxImage : AxHost {
        
        /// <summary>
        /// Typed view of the hosted COM object. It stays null until AttachInterfaces succeeds, and
        /// most properties below throw while it is null.
        /// </summary>
        private MSForms.IImage ocx;
        
        /// <summary>
        /// Receives the COM event callbacks. It is created in CreateSink and holds a back reference
        /// to this control.
        /// </summary>
        private AxMSForms.AxImageEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Registration of the multicaster with the control's connection point, kept so DetachSink
        /// can undo it. It stays null if CreateSink fails.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Each of these delegate fields holds the combined subscriber list for one event. They are
        /// changed only by the add and remove accessors below and read by the matching Raise
        /// method.
        /// </summary>
        private AxMSForms.ImageEvents_MouseUpEventHandler onMouseUpEvent;
        
        private AxMSForms.ImageEvents_MouseMoveEventHandler onMouseMoveEvent;
        
        private AxMSForms.ImageEvents_MouseDownEventHandler onMouseDownEvent;
        
        private AxMSForms.ImageEvents_ErrorEventHandler onError;
        
        private AxMSForms.ImageEvents_DblClickEventHandler onDblClick;
        
        private System.EventHandler onClickEvent;
        
        private AxMSForms.ImageEvents_BeforeDropOrPasteEventHandler onBeforeDropOrPaste;
        
        private AxMSForms.ImageEvents_BeforeDragOverEventHandler onBeforeDragOver;
        
        /// <summary>
        /// Passes the class id without braces to AxHost, which uses it to create the COM control.
        /// </summary>
        public AxImage() : 
                base("4c599241-6926-101b-9992-00000b65c6f9") {
        }
        
        [BrowsableAttribute(true)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DispId(-514)]
        public override bool Enabled {
            // Reads from the COM object only once it exists and AxHost reports its properties as
            // valid. Otherwise it falls back to the value stored by Control, so reading this never
            // throws.
            get {
                if ((ocx != null) 
                            && this.PropsValid()) {
                    return ocx.Enabled;
                }
                return base.Enabled;
            }
            set {
                // The base value is set first so Control state stays current even when no COM
                // object exists yet. In that case the value is not pushed into the control by this
                // setter.
                base.Enabled = value;
                if ((ocx != null)) {
                    ocx.Enabled = value;
                }
            }
        }
        
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispId(-521)]
        public virtual MSForms.fmMousePointer MousePointer {
            // Unlike Enabled and BackColor, this property has no fallback value. Reading or
            // writing it before ocx is attached throws InvalidActiveXStateException, naming the
            // property and whether a get or a set failed. The properties that follow use the same
            // pattern.
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MousePointer;
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MousePointer = value;
            }
        }
        
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DispId(-500)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool AutoSize {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoSize;
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.AutoSize = value;
            }
        }
        
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [BrowsableAttribute(true)]
        [DispId(-501)]
        [ComAliasName("System.Int32")]
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        public override System.Drawing.Color BackColor {
            get {
                if ((ocx != null) 
                            && this.PropsValid()) {
                    // The control reports its color as a signed int. It is reinterpreted as uint
                    // because GetColorFromOleColor takes an OLE_COLOR, so a value with the top bit
                    // set maps without an overflow check failing.
                    return GetColorFromOleColor(((uint)(ocx.BackColor)));
                }
                return base.BackColor;
            }
            set {
                // Like Enabled, the base Control keeps its own copy of the color, so the getter's
                // fallback returns what was last set.
                base.BackColor = value;
                if ((ocx != null)) {
                    // GetOleColorFromColor yields a uint, which is cast back to the int the COM
                    // interface expects. This is the reverse of the getter's conversion.
                    ocx.BackColor = ((int)(GetOleColorFromColor(value)));
                }
            }
        }
        
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispId(-502)]
        public virtual MSForms.fmBackStyle BackStyle {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BackStyle;
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BackStyle = value;
            }
        }
        
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DispId(-503)]
        [ComAliasName("System.Int32")]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color BorderColor {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Same conversion as BackColor, but with no base fallback, so it throws when no
                // COM object is attached.
                return GetColorFromOleColor(((uint)(ocx.BorderColor)));
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BorderColor = ((int)(GetOleColorFromColor(value)));
            }
        }
        
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispId(-504)]
        public virtual MSForms.fmBorderStyle BorderStyle {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BorderStyle;
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BorderStyle = value;
            }
        }
        
        [ComAliasName("stdole.StdPicture")]
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispId(-523)]
        public virtual System.Drawing.Image Picture {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Picture", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The control holds an OLE picture. GetPictureFromIPicture turns it into a
                // System.Drawing.Image, so each read converts the current picture again.
                return GetPictureFromIPicture(ocx.Picture);
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Picture", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The Image is turned into an OLE picture object and cast to StdPicture, the type
                // the IImage interface declares for this property.
                ocx.Picture = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        
        [DispId(-522)]
        [ComAliasName("stdole.StdPicture")]
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Image MouseIcon {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Uses the same picture conversion as Picture, but for the custom cursor image.
                return GetPictureFromIPicture(ocx.MouseIcon);
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MouseIcon = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DispId(27)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual MSForms.fmPictureSizeMode PictureSizeMode {
            // Enum values pass straight through to the control with no conversion, which also
            // holds for PictureAlignment, PictureTiling and SpecialEffect below.
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PictureSizeMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PictureSizeMode;
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PictureSizeMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PictureSizeMode = value;
            }
        }
        
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispId(26)]
        public virtual MSForms.fmPictureAlignment PictureAlignment {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PictureAlignment", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PictureAlignment;
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PictureAlignment", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PictureAlignment = value;
            }
        }
        
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DispId(28)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool PictureTiling {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PictureTiling", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PictureTiling;
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PictureTiling", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PictureTiling = value;
            }
        }
        
        [Bindable(System.ComponentModel.BindableSupport.Yes)]
        [DispId(12)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual MSForms.fmSpecialEffect SpecialEffect {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SpecialEffect", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SpecialEffect;
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SpecialEffect", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SpecialEffect = value;
            }
        }
        
        public event AxMSForms.ImageEvents_MouseUpEventHandler MouseUpEvent {
            // Synchronized locks on this instance, so concurrent add and remove calls on any of
            // these events cannot lose a subscriber while the field is read and reassigned.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // Delegate.Combine returns the new handler if the field is still null, so the
                // first subscriber needs no special case.
                this.onMouseUpEvent = ((AxMSForms.ImageEvents_MouseUpEventHandler)(System.Delegate.Combine(this.onMouseUpEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                // Delegate.Remove returns null once the last handler is gone, which the Raise
                // method's null check then treats as having no subscribers.
                this.onMouseUpEvent = ((AxMSForms.ImageEvents_MouseUpEventHandler)(System.Delegate.Remove(this.onMouseUpEvent, value)));
            }
        }
        
        public event AxMSForms.ImageEvents_MouseMoveEventHandler MouseMoveEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.onMouseMoveEvent = ((AxMSForms.ImageEvents_MouseMoveEventHandler)(System.Delegate.Combine(this.onMouseMoveEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.onMouseMoveEvent = ((AxMSForms.ImageEvents_MouseMoveEventHandler)(System.Delegate.Remove(this.onMouseMoveEvent, value)));
            }
        }
        
        public event AxMSForms.ImageEvents_MouseDownEventHandler MouseDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.onMouseDownEvent = ((AxMSForms.ImageEvents_MouseDownEventHandler)(System.Delegate.Combine(this.onMouseDownEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.onMouseDownEvent = ((AxMSForms.ImageEvents_MouseDownEventHandler)(System.Delegate.Remove(this.onMouseDownEvent, value)));
            }
        }
        
        public event AxMSForms.ImageEvents_ErrorEventHandler Error {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.onError = ((AxMSForms.ImageEvents_ErrorEventHandler)(System.Delegate.Combine(this.onError, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.onError = ((AxMSForms.ImageEvents_ErrorEventHandler)(System.Delegate.Remove(this.onError, value)));
            }
        }
        
        public event AxMSForms.ImageEvents_DblClickEventHandler DblClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.onDblClick = ((AxMSForms.ImageEvents_DblClickEventHandler)(System.Delegate.Combine(this.onDblClick, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.onDblClick = ((AxMSForms.ImageEvents_DblClickEventHandler)(System.Delegate.Remove(this.onDblClick, value)));
            }
        }
        
        /// <summary>
        /// This is kept apart from the inherited Control.Click event. Handlers added here are
        /// stored only in onClickEvent and reached only through RaiseOnClickEvent.
        /// </summary>
        public event System.EventHandler ClickEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.onClickEvent = ((System.EventHandler)(System.Delegate.Combine(this.onClickEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.onClickEvent = ((System.EventHandler)(System.Delegate.Remove(this.onClickEvent, value)));
            }
        }
        
        public event AxMSForms.ImageEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.onBeforeDropOrPaste = ((AxMSForms.ImageEvents_BeforeDropOrPasteEventHandler)(System.Delegate.Combine(this.onBeforeDropOrPaste, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.onBeforeDropOrPaste = ((AxMSForms.ImageEvents_BeforeDropOrPasteEventHandler)(System.Delegate.Remove(this.onBeforeDropOrPaste, value)));
            }
        }
        
        public event AxMSForms.ImageEvents_BeforeDragOverEventHandler BeforeDragOver {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.onBeforeDragOver = ((AxMSForms.ImageEvents_BeforeDragOverEventHandler)(System.Delegate.Combine(this.onBeforeDragOver, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.onBeforeDragOver = ((AxMSForms.ImageEvents_BeforeDragOverEventHandler)(System.Delegate.Remove(this.onBeforeDragOver, value)));
            }
        }
        
        /// <summary>
        /// Reads ocx, so it depends on AttachInterfaces having set it. Any failure, such as a
        /// control without this connection point, is caught and ignored. In that case no COM events
        /// reach the Raise methods and no error is reported.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxMSForms.AxImageEventMulticaster(this);
                // Builds the cookie, which subscribes the multicaster as the ImageEvents sink on
                // the COM object and keeps the connection until Disconnect is called.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, eventMulticaster, typeof(MSForms.ImageEvents));
            }
            catch (Exception ) {
            }
        }
        
        /// <summary>
        /// Ends the event connection. If CreateSink had failed and cookie is null, the resulting
        /// exception is caught here, so detaching never throws.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (Exception ) {
            }
        }
        
        /// <summary>
        /// Casts the object returned by GetOcx to IImage. If the cast or the call fails, the
        /// exception is swallowed and ocx stays null, leaving the properties to throw
        /// InvalidActiveXStateException later.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((MSForms.IImage)(this.GetOcx()));
            }
            catch (Exception ) {
            }
        }
        
        /// <summary>
        /// Called by the multicaster. If nothing has subscribed, the event is dropped, and
        /// otherwise each handler runs in turn on the caller's thread.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, AxMSForms.ImageEvents_MouseUpEvent e) {
            if ((this.onMouseUpEvent != null)) {
                this.onMouseUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseMoveEvent(object sender, AxMSForms.ImageEvents_MouseMoveEvent e) {
            if ((this.onMouseMoveEvent != null)) {
                this.onMouseMoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseDownEvent(object sender, AxMSForms.ImageEvents_MouseDownEvent e) {
            if ((this.onMouseDownEvent != null)) {
                this.onMouseDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnError(object sender, AxMSForms.ImageEvents_ErrorEvent e) {
            if ((this.onError != null)) {
                this.onError(sender, e);
            }
        }
        
        internal void RaiseOnDblClick(object sender, AxMSForms.ImageEvents_DblClickEvent e) {
            if ((this.onDblClick != null)) {
                this.onDblClick(sender, e);
            }
        }
        
        /// <summary>
        /// Click carries no data, so the multicaster passes a fresh EventArgs and no COM values
        /// reach the handlers.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e) {
            if ((onClickEvent != null)) {
                onClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnBeforeDropOrPaste(object sender, AxMSForms.ImageEvents_BeforeDropOrPasteEvent e) {
            if ((this.onBeforeDropOrPaste != null)) {
                this.onBeforeDropOrPaste(sender, e);
            }
        }
        
        internal void RaiseOnBeforeDragOver(object sender, AxMSForms.ImageEvents_BeforeDragOverEvent e) {
            if ((this.onBeforeDragOver != null)) {
                this.onBeforeDragOver(sender, e);
            }
        }
    }

    /// <summary>
    /// Holds the four values from the COM MouseUp callback unchanged in public fields. Button and
    /// shift keep the control's short codes and are not converted to Windows Forms enums.
    /// </summary>
    public class ImageEvents_MouseUpEvent {
        
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;
        
        public ImageEvents_MouseUpEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Same layout as the MouseUp arguments, filled by the MouseMove callback.
    /// </summary>
    public class ImageEvents_MouseMoveEvent {
        
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;
        
        public ImageEvents_MouseMoveEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Same layout as the MouseUp arguments, filled by the MouseDown callback.
    /// </summary>
    public class ImageEvents_MouseDownEvent {
        
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;
        
        public ImageEvents_MouseDownEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Carries the control's error details as received. Description and cancelDisplay are MSForms
    /// objects, not plain values, and the handler works with the very objects the control passed
    /// in.
    /// </summary>
    public class ImageEvents_ErrorEvent {
        
        public short number;
        
        public MSForms.ReturnString description;
        
        public int sCode;
        
        public string source;
        
        public string helpFile;
        
        public int helpContext;
        
        public MSForms.ReturnBoolean cancelDisplay;
        
        public ImageEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, 
                string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay) {
            this.number = number;
            this.description = description;
            this.sCode = sCode;
            this.source = source;
            this.helpFile = helpFile;
            this.helpContext = helpContext;
            this.cancelDisplay = cancelDisplay;
        }
    }

    /// <summary>
    /// Holds the single cancel object the control passes with a double click.
    /// </summary>
    public class ImageEvents_DblClickEvent {
        
        public MSForms.ReturnBoolean cancel;
        
        public ImageEvents_DblClickEvent(MSForms.ReturnBoolean cancel) {
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Stores the drop or paste details, including the DataObject and the cancel and effect
    /// objects, exactly as the control passed them.
    /// </summary>
    public class ImageEvents_BeforeDropOrPasteEvent {
        
        public MSForms.ReturnBoolean cancel;
        
        public MSForms.fmAction action;
        
        public MSForms.DataObject data;
        
        public float x;
        
        public float y;
        
        public MSForms.ReturnEffect effect;
        
        public short shift;
        
        public ImageEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, 
                float x, float y, MSForms.ReturnEffect effect, short shift) {
            this.cancel = cancel;
            this.action = action;
            this.data = data;
            this.x = x;
            this.y = y;
            this.effect = effect;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Like the drop arguments but with a dragState instead of an action, filled on each drag-over
    /// callback.
    /// </summary>
    public class ImageEvents_BeforeDragOverEvent {
        
        public MSForms.ReturnBoolean cancel;
        
        public MSForms.DataObject data;
        
        public float x;
        
        public float y;
        
        public MSForms.fmDragState dragState;
        
        public MSForms.ReturnEffect effect;
        
        public short shift;
        
        public ImageEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, 
                MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift) {
            this.cancel = cancel;
            this.data = data;
            this.x = x;
            this.y = y;
            this.dragState = dragState;
            this.effect = effect;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Implements the COM ImageEvents interface, so the control calls these methods once CreateSink
    /// has connected it. Each method wraps its arguments and forwards them to the owning AxImage.
    /// </summary>
    public class AxImageEventMulticaster : MSForms.ImageEvents {
        
        /// <summary>
        /// The AxImage that owns this sink. It is set once in the constructor and used both as the
        /// target of each Raise call and as the event sender.
        /// </summary>
        private AxMSForms.AxImage parent;
        
        public AxImageEventMulticaster(AxMSForms.AxImage parent) {
            this.parent = parent;
        }
        
        public virtual void MouseUp(short button, short shift, float x, float y) {
            AxMSForms.ImageEvents_MouseUpEvent e = new AxMSForms.ImageEvents_MouseUpEvent(button, shift, x, y);
            // The sender is the AxImage rather than this multicaster, so handlers see the control
            // they subscribed on.
            this.parent.RaiseOnMouseUpEvent(parent, e);
        }
        
        public virtual void MouseMove(short button, short shift, float x, float y) {
            AxMSForms.ImageEvents_MouseMoveEvent e = new AxMSForms.ImageEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(parent, e);
        }
        
        public virtual void MouseDown(short button, short shift, float x, float y) {
            AxMSForms.ImageEvents_MouseDownEvent e = new AxMSForms.ImageEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(parent, e);
        }
        
        public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, 
                string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay) {
            // All seven error arguments are copied into the argument object in the same order they
            // arrive.
            AxMSForms.ImageEvents_ErrorEvent e = new AxMSForms.ImageEvents_ErrorEvent(number, description, sCode, source, 
                    helpFile, helpContext, cancelDisplay);
            this.parent.RaiseOnError(parent, e);
        }
        
        public virtual void DblClick(MSForms.ReturnBoolean cancel) {
            AxMSForms.ImageEvents_DblClickEvent e = new AxMSForms.ImageEvents_DblClickEvent(cancel);
            this.parent.RaiseOnDblClick(parent, e);
        }
        
        public virtual void Click() {
            // A new EventArgs is made for every click, because the COM Click callback has no
            // parameters to pass on.
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnClickEvent(parent, e);
        }
        
        public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, 
                float x, float y, MSForms.ReturnEffect effect, short shift) {
            // The argument order differs from ImageEvents_BeforeDragOverEvent, so each constructor
            // call must follow its own class's parameter list.
            AxMSForms.ImageEvents_BeforeDropOrPasteEvent e = new AxMSForms.ImageEvents_BeforeDropOrPasteEvent(cancel, action, data, x, 
                    y, effect, shift);
            this.parent.RaiseOnBeforeDropOrPaste(parent, e);
        }
        
        public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, 
                MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift) {
            AxMSForms.ImageEvents_BeforeDragOverEvent e = new AxMSForms.ImageEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, 
                    effect, shift);
            this.parent.RaiseOnBeforeDragOver(parent, e);
        }
    }
}
