/*
 * Hosts an ActiveX spin button in Windows Forms and passes native events from it, and from a tab
 * strip, to .NET handlers. A sink class for each control (the two multicasters) receives each COM
 * event and packs its parameters into a small argument object. It then calls the owning host's
 * internal Raise method, which invokes whatever delegate is subscribed. AxSpinButton follows the
 * AxHost call order: AttachInterfaces stores the native interface in ocx, CreateSink connects the
 * multicaster through a connection point, and DetachSink disconnects it. Property accessors
 * forward to ocx and either fall back to base values or throw while ocx is still null.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using MSForms;
using AxMSForms;
using DataObject = MSForms.DataObject;
using Image = System.Drawing.Image;
namespace AxMSForms
{
    /// <summary>
    /// Argument object for a mouse-button release on the tab strip. The mouse-move and mouse-down
    /// classes below have the same five fields. Every value is stored exactly as the sink received
    /// it, with no conversion to MouseButtons, Keys or pixel units.
    /// </summary>
    public class TabStripEvents_MouseUpEvent
    {
        /// <summary>
        /// Index reported by the control with the event, passed through unchanged. The sink does no
        /// range check on it.
        /// </summary>
        public int index;

        /// <summary>
        /// Raw button code from the control. It is not mapped to System.Windows.Forms.MouseButtons.
        /// </summary>
        public short button;

        /// <summary>
        /// Raw shift-state code. It is kept as the short the sink received, not translated to Keys
        /// modifiers.
        /// </summary>
        public short shift;

        /// <summary>
        /// Coordinates arrive as float in the control's own units. Nothing here scales them to
        /// client pixels.
        /// </summary>
        public float x;

        public float y;

        public TabStripEvents_MouseUpEvent(int index, short button, short shift, float x, float y)
        {
            this.index = index;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    /// <summary>
    /// Same field layout as the mouse-up arguments. It is a separate type so each event can have
    /// its own handler delegate type.
    /// </summary>
    public class TabStripEvents_MouseMoveEvent
    {
        public int index;

        public short button;

        public short shift;

        public float x;

        public float y;

        public TabStripEvents_MouseMoveEvent(int index, short button, short shift, float x, float y)
        {
            this.index = index;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    public class TabStripEvents_MouseDownEvent
    {
        public int index;

        public short button;

        public short shift;

        public float x;

        public float y;

        public TabStripEvents_MouseDownEvent(int index, short button, short shift, float x, float y)
        {
            this.index = index;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    /// <summary>
    /// Key-up arguments. keyCode stays the ReturnInteger object the sink was given rather than
    /// being unpacked to a number, so handlers work with that object directly.
    /// </summary>
    public class TabStripEvents_KeyUpEvent
    {
        public ReturnInteger keyCode;

        public short shift;

        public TabStripEvents_KeyUpEvent(ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    /// <summary>
    /// Key-press arguments. It holds only the ReturnInteger key value, with no shift state.
    /// </summary>
    public class TabStripEvents_KeyPressEvent
    {
        public ReturnInteger keyAscii;

        public TabStripEvents_KeyPressEvent(ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
    public class TabStripEvents_KeyDownEvent
    {
        public ReturnInteger keyCode;

        public short shift;

        public TabStripEvents_KeyDownEvent(ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    /// <summary>
    /// Error arguments carrying the native error parameters in the order the sink supplies them.
    /// description and cancelDisplay stay as Return wrapper objects, while the code, source, help
    /// file and context are plain values.
    /// </summary>
    public class TabStripEvents_ErrorEvent
    {
        public short number;

        public ReturnString description;

        public int sCode;

        public string source;

        public string helpFile;

        public int helpContext;

        public ReturnBoolean cancelDisplay;

        public TabStripEvents_ErrorEvent(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
        {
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
    /// Double-click arguments. cancel is the ReturnBoolean object passed by the control, kept as
    /// that object rather than copied into a bool.
    /// </summary>
    public class TabStripEvents_DblClickEvent
    {
        public int index;

        public ReturnBoolean cancel;

        public TabStripEvents_DblClickEvent(int index, ReturnBoolean cancel)
        {
            this.index = index;
            this.cancel = cancel;
        }
    }
    /// <summary>
    /// Click arguments. They carry only the index, unlike the double-click event, which also has a
    /// cancel wrapper.
    /// </summary>
    public class TabStripEvents_ClickEvent
    {
        public int index;

        public TabStripEvents_ClickEvent(int index)
        {
            this.index = index;
        }
    }
    /// <summary>
    /// Arguments raised before a drop or paste on the tab strip. They hold the index, cancel
    /// wrapper, action, MSForms data object, position, effect wrapper and shift code.
    /// </summary>
    public class TabStripEvents_BeforeDropOrPasteEvent
    {
        public int index;

        public ReturnBoolean cancel;

        public fmAction action;

        /// <summary>
        /// This is MSForms.DataObject (aliased at the top of the file), not
        /// System.Windows.Forms.DataObject, so Windows Forms clipboard helpers do not accept it.
        /// </summary>
        public DataObject data;

        public float x;

        public float y;

        public ReturnEffect effect;

        public short shift;

        public TabStripEvents_BeforeDropOrPasteEvent(int index, ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift)
        {
            this.index = index;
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
    /// Drag-over arguments. They are like the drop-or-paste arguments but add dragState and have no
    /// action.
    /// </summary>
    public class TabStripEvents_BeforeDragOverEvent
    {
        public int index;

        public ReturnBoolean cancel;

        public DataObject data;

        public float x;

        public float y;

        public fmDragState dragState;

        public ReturnEffect effect;

        public short shift;

        public TabStripEvents_BeforeDragOverEvent(int index, ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift)
        {
            this.index = index;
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
    /// COM sink for tab-strip events. Each method wraps its parameters in the matching argument
    /// class and calls the corresponding Raise method on the parent host. The parent is passed as
    /// sender, so .NET handlers see the host control rather than this sink. The methods are
    /// virtual, so a subclass can intercept an event before it is raised.
    /// </summary>
    public class AxTabStripEventMulticaster : TabStripEvents
    {
        /// <summary>
        /// Set once by the constructor and never checked for null. Every callback dereferences it,
        /// so it must be a live host.
        /// </summary>
        private AxTabStrip parent;

        public AxTabStripEventMulticaster(AxTabStrip parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Wraps the mouse-release parameters in their argument object and hands it to the parent's
        /// Raise method.
        /// </summary>
        public virtual void MouseUp(int index, short button, short shift, float x, float y)
        {
            TabStripEvents_MouseUpEvent e = new TabStripEvents_MouseUpEvent(index, button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void MouseMove(int index, short button, short shift, float x, float y)
        {
            TabStripEvents_MouseMoveEvent e = new TabStripEvents_MouseMoveEvent(index, button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseDown(int index, short button, short shift, float x, float y)
        {
            TabStripEvents_MouseDownEvent e = new TabStripEvents_MouseDownEvent(index, button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        /// <summary>
        /// keyCode goes on as the same ReturnInteger reference, so the handler and the control
        /// share one object.
        /// </summary>
        public virtual void KeyUp(ReturnInteger keyCode, short shift)
        {
            TabStripEvents_KeyUpEvent e = new TabStripEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
        }

        public virtual void KeyPress(ReturnInteger keyAscii)
        {
            TabStripEvents_KeyPressEvent e = new TabStripEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
        }

        public virtual void KeyDown(ReturnInteger keyCode, short shift)
        {
            TabStripEvents_KeyDownEvent e = new TabStripEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
        }

        /// <summary>
        /// All seven error parameters are passed through in the same order the argument constructor
        /// expects.
        /// </summary>
        public virtual void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
        {
            TabStripEvents_ErrorEvent e = new TabStripEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
        }

        public virtual void DblClick(int index, ReturnBoolean cancel)
        {
            TabStripEvents_DblClickEvent e = new TabStripEvents_DblClickEvent(index, cancel);
            parent.RaiseOnDblClick(parent, e);
        }

        /// <summary>
        /// A single click carries only the index, so the argument object has one field.
        /// </summary>
        public virtual void Click(int index)
        {
            TabStripEvents_ClickEvent e = new TabStripEvents_ClickEvent(index);
            parent.RaiseOnClickEvent(parent, e);
        }

        /// <summary>
        /// The native event has no parameters, so a fresh empty EventArgs is built for each call.
        /// </summary>
        public virtual void Change()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnChange(parent, e);
        }

        /// <summary>
        /// The parameter order here must match the argument constructor exactly, because several
        /// parameters share a type (float x and y) and a swap would still compile.
        /// </summary>
        public virtual void BeforeDropOrPaste(int index, ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift)
        {
            TabStripEvents_BeforeDropOrPasteEvent e = new TabStripEvents_BeforeDropOrPasteEvent(index, cancel, action, data, x, y, effect, shift);
            parent.RaiseOnBeforeDropOrPaste(parent, e);
        }

        /// <summary>
        /// dragState sits between the coordinates and the effect, as in the sink signature, and is
        /// passed on in that position.
        /// </summary>
        public virtual void BeforeDragOver(int index, ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift)
        {
            TabStripEvents_BeforeDragOverEvent e = new TabStripEvents_BeforeDragOverEvent(index, cancel, data, x, y, dragState, effect, shift);
            parent.RaiseOnBeforeDragOver(parent, e);
        }
    }
    /// <summary>
    /// The CLSID in this attribute and in the base constructor call names the COM class to create.
    /// Both must refer to the same class. Value is the default property shown by designers.
    /// </summary>
    [DefaultProperty("Value")]
    [DesignTimeVisible(true)]
    [AxHost.Clsid("{79176fb0-b7f2-11ce-97ef-00aa006d2776}")]
    public class AxSpinButton : AxHost
    {
        /// <summary>
        /// Typed native interface. It stays null until AttachInterfaces succeeds, and remains null
        /// if that cast fails, because the exception there is swallowed. Every property checks it
        /// before use.
        /// </summary>
        private ISpinbutton ocx;

        /// <summary>
        /// Held in a field so the sink object stays referenced for as long as the connection point
        /// uses it.
        /// </summary>
        private AxSpinButtonEventMulticaster eventMulticaster;

        /// <summary>
        /// Connection handle set by CreateSink and used by DetachSink. It is null if CreateSink
        /// failed before assignment.
        /// </summary>
        private ConnectionPointCookie cookie;

        /// <summary>
        /// Backing delegates for the public events. Each is null until its first subscriber is
        /// added, and the Raise methods test for that.
        /// </summary>
        private EventHandler onSpinDown;

        private EventHandler onSpinUp;

        private SpinbuttonEvents_KeyUpEventHandler onKeyUpEvent;

        private SpinbuttonEvents_KeyPressEventHandler onKeyPressEvent;

        private SpinbuttonEvents_KeyDownEventHandler onKeyDownEvent;

        private SpinbuttonEvents_ErrorEventHandler onError;

        private EventHandler onChange;

        private SpinbuttonEvents_BeforeDropOrPasteEventHandler onBeforeDropOrPaste;

        private SpinbuttonEvents_BeforeDragOverEventHandler onBeforeDragOver;

        /// <summary>
        /// Passes the CLSID string to AxHost, which creates the native control from it.
        /// </summary>
        public AxSpinButton() : base("79176fb0-b7f2-11ce-97ef-00aa006d2776")
        {
        }

        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-501)]
        [Bindable(true)]
        [ComAliasName("System.Int32")]
        public override Color BackColor
        {
            // The native colour is used only once ocx exists and PropsValid reports that
            // properties can be read. Before that, the value cached in the base control is
            // returned.
            get
            {
                if (ocx != null && PropsValid())
                {
                    // The native property is an int OLE colour and is cast to uint for the
                    // conversion. For example, a stored value of 255 (red in the low byte)
                    // converts back to red.
                    return GetColorFromOleColor(((uint) (ocx.BackColor)));
                }

                return base.BackColor;
            }
            set
            {
                // Base is written first so the colour is kept even when ocx is still null, letting
                // the getter fall back to it.
                base.BackColor = value;
                if (ocx != null)
                {
                    // The OLE colour is a uint and is cast to int for the native property.
                    // Color.Red converts to 255. A system colour such as SystemColors.Control
                    // gives 0x8000000F, which becomes the negative int -2147483633 after the cast.
                    ocx.BackColor = ((int) (GetOleColorFromColor(value)));
                }
            }
        }

        [ComAliasName("System.Int32")]
        [Bindable(true)]
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-513)]
        public override Color ForeColor
        {
            // Same fallback rule as BackColor: the native value once attached and readable,
            // otherwise the base value.
            get
            {
                if (ocx != null && PropsValid())
                {
                    return GetColorFromOleColor(((uint) (ocx.ForeColor)));
                }

                return base.ForeColor;
            }
            set
            {
                // Cached in base before forwarding so the getter's fallback keeps the value set
                // before attachment.
                base.ForeColor = value;
                if (ocx != null)
                {
                    ocx.ForeColor = ((int) (GetOleColorFromColor(value)));
                }
            }
        }

        [Bindable(true)]
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-514)]
        public override bool Enabled
        {
            // Reads the native flag when available and the base flag otherwise, matching the
            // colour properties.
            get
            {
                if (ocx != null && PropsValid())
                {
                    return ocx.Enabled;
                }

                return base.Enabled;
            }
            set
            {
                // The base control and the native control are both updated, so Windows Forms
                // enabling and the native state follow the same value.
                base.Enabled = value;
                if (ocx != null)
                {
                    ocx.Enabled = value;
                }
            }
        }

        /// <summary>
        /// Unlike the colour and Enabled properties, this one has no base fallback. Both get and
        /// set throw InvalidActiveXStateException while ocx is null, that is, until
        /// AttachInterfaces has run.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Bindable(true)]
        [DispId(-521)]
        public virtual fmMousePointer MousePointer
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("MousePointer", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MousePointer;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("MousePointer", ActiveXInvokeKind.PropertySet);
                }
                ocx.MousePointer = value;
            }
        }

        /// <summary>
        /// DispId 0 marks this as the control's default member. It throws, like MousePointer, when
        /// ocx is null.
        /// </summary>
        [Bindable(BindableSupport.Default)]
        [DispId(0)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Value
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Value", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Value;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Value", ActiveXInvokeKind.PropertySet);
                }
                ocx.Value = value;
            }
        }

        /// <summary>
        /// Forwarded to the native control as given. The wrapper does no check that Min stays at or
        /// below Max.
        /// </summary>
        [DispId(100)]
        [Bindable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Min
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Min", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Min;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Min", ActiveXInvokeKind.PropertySet);
                }
                ocx.Min = value;
            }
        }

        /// <summary>
        /// Same pass-through as Min, so any ordering between Min, Max and Value is left to the
        /// native control.
        /// </summary>
        [DispId(101)]
        [Bindable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Max
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Max", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Max;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Max", ActiveXInvokeKind.PropertySet);
                }
                ocx.Max = value;
            }
        }

        /// <summary>
        /// Plain pass-through. Zero or negative values are not rejected here.
        /// </summary>
        [Bindable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(102)]
        public virtual int SmallChange
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("SmallChange", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SmallChange;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("SmallChange", ActiveXInvokeKind.PropertySet);
                }
                ocx.SmallChange = value;
            }
        }

        /// <summary>
        /// Passes the fmOrientation enum straight through without mapping it to a Windows Forms
        /// orientation.
        /// </summary>
        [Bindable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(105)]
        public virtual fmOrientation Orientation
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Orientation", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Orientation;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Orientation", ActiveXInvokeKind.PropertySet);
                }
                ocx.Orientation = value;
            }
        }

        /// <summary>
        /// Converts between System.Drawing.Image and an OLE picture using AxHost's helpers.
        /// </summary>
        [DispId(-522)]
        [Bindable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("stdole.StdPicture")]
        public virtual Image MouseIcon
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertyGet);
                }
                return GetPictureFromIPicture(ocx.MouseIcon);
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertySet);
                }
                // The cast to stdole.StdPicture throws InvalidCastException if the converted
                // object is not of that type.
                ocx.MouseIcon = (stdole.StdPicture) GetIPictureFromPicture(value);
            }
        }

        /// <summary>
        /// Plain pass-through. The wrapper does no range check.
        /// </summary>
        [Bindable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(106)]
        public virtual int Delay
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Delay", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Delay;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Delay", ActiveXInvokeKind.PropertySet);
                }
                ocx.Delay = value;
            }
        }

        /// <summary>
        /// Synchronized accessors lock the instance, so concurrent subscriptions do not lose
        /// delegates. The Raise methods do not take that lock.
        /// </summary>
        public event EventHandler SpinDown
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onSpinDown += value; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onSpinDown -= value; }
        }

        public event EventHandler SpinUp
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onSpinUp += value; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onSpinUp -= value; }
        }

        /// <summary>
        /// The event is named KeyUpEvent rather than KeyUp so it does not collide with
        /// Control.KeyUp. The same holds for KeyPressEvent and KeyDownEvent below.
        /// </summary>
        public event SpinbuttonEvents_KeyUpEventHandler KeyUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onKeyUpEvent += value; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onKeyUpEvent -= value; }
        }

        public event SpinbuttonEvents_KeyPressEventHandler KeyPressEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onKeyPressEvent += value; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onKeyPressEvent -= value; }
        }

        public event SpinbuttonEvents_KeyDownEventHandler KeyDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onKeyDownEvent += value; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onKeyDownEvent -= value; }
        }

        /// <summary>
        /// Error events reach subscribers through RaiseOnError with the SpinbuttonEvents_ErrorEvent
        /// argument object.
        /// </summary>
        public event SpinbuttonEvents_ErrorEventHandler Error
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onError += value; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onError -= value; }
        }

        /// <summary>
        /// Change is raised with an empty EventArgs, so handlers read the new state from Value.
        /// </summary>
        public event EventHandler Change
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onChange += value; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onChange -= value; }
        }

        public event SpinbuttonEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onBeforeDropOrPaste += value; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onBeforeDropOrPaste -= value; }
        }

        public event SpinbuttonEvents_BeforeDragOverEventHandler BeforeDragOver
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onBeforeDragOver += value; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onBeforeDragOver -= value; }
        }

        /// <summary>
        /// Connects the multicaster to ocx's SpinbuttonEvents connection point. Any failure, such
        /// as ocx still being null, is swallowed, so the control then works but raises no events
        /// and reports no error.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxSpinButtonEventMulticaster(this);
                cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof (SpinbuttonEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Disconnects the sink. Exceptions are swallowed, including the NullReferenceException
        /// when CreateSink never assigned cookie.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Fetches the native object and casts it to ISpinbutton. If the cast throws, ocx stays
        /// null, typed properties then throw, and the colour and Enabled properties fall back to
        /// base values.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                ocx = ((ISpinbutton) (GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Called by the multicaster. If nobody has subscribed, the event is silently dropped.
        /// </summary>
        internal void RaiseOnSpinDown(object sender, EventArgs e)
        {
            if (onSpinDown != null)
            {
                onSpinDown(sender, e);
            }
        }

        internal void RaiseOnSpinUp(object sender, EventArgs e)
        {
            if (onSpinUp != null)
            {
                onSpinUp(sender, e);
            }
        }

        /// <summary>
        /// Invokes key-up handlers with the argument object built by the sink.
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, SpinbuttonEvents_KeyUpEvent e)
        {
            if (onKeyUpEvent != null)
            {
                onKeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, SpinbuttonEvents_KeyPressEvent e)
        {
            if (onKeyPressEvent != null)
            {
                onKeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, SpinbuttonEvents_KeyDownEvent e)
        {
            if (onKeyDownEvent != null)
            {
                onKeyDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Passes the error arguments unchanged, so the Return wrappers handlers receive are the
        /// objects the sink was given.
        /// </summary>
        internal void RaiseOnError(object sender, SpinbuttonEvents_ErrorEvent e)
        {
            if (onError != null)
            {
                onError(sender, e);
            }
        }

        /// <summary>
        /// Invoked from the multicaster's Change with a fresh EventArgs.
        /// </summary>
        internal void RaiseOnChange(object sender, EventArgs e)
        {
            if (onChange != null)
            {
                onChange(sender, e);
            }
        }

        /// <summary>
        /// Invokes drop-or-paste handlers. The argument object has no index, unlike the tab-strip
        /// version.
        /// </summary>
        internal void RaiseOnBeforeDropOrPaste(object sender, SpinbuttonEvents_BeforeDropOrPasteEvent e)
        {
            if (onBeforeDropOrPaste != null)
            {
                onBeforeDropOrPaste(sender, e);
            }
        }

        /// <summary>
        /// Same pattern as the other Raise methods: a null check, then a direct delegate call on
        /// the calling thread.
        /// </summary>
        internal void RaiseOnBeforeDragOver(object sender, SpinbuttonEvents_BeforeDragOverEvent e)
        {
            if (onBeforeDragOver != null)
            {
                onBeforeDragOver(sender, e);
            }
        }
    }
    /// <summary>
    /// Key-up arguments for the spin button. They have the same fields as the tab-strip class but a
    /// separate type, because the spin button's handler delegates are declared against these
    /// classes.
    /// </summary>
    public class SpinbuttonEvents_KeyUpEvent
    {
        public ReturnInteger keyCode;

        public short shift;

        public SpinbuttonEvents_KeyUpEvent(ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    /// <summary>
    /// Holds only the ReturnInteger key value supplied with a key press.
    /// </summary>
    public class SpinbuttonEvents_KeyPressEvent
    {
        public ReturnInteger keyAscii;

        public SpinbuttonEvents_KeyPressEvent(ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
    public class SpinbuttonEvents_KeyDownEvent
    {
        public ReturnInteger keyCode;

        public short shift;

        public SpinbuttonEvents_KeyDownEvent(ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    /// <summary>
    /// Error arguments with the same seven fields as the tab-strip error class, in the same order.
    /// </summary>
    public class SpinbuttonEvents_ErrorEvent
    {
        public short number;

        public ReturnString description;

        public int sCode;

        public string source;

        public string helpFile;

        public int helpContext;

        public ReturnBoolean cancelDisplay;

        public SpinbuttonEvents_ErrorEvent(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
        {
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
    /// Drop-or-paste arguments without an index, since the spin button's sink signature supplies
    /// none.
    /// </summary>
    public class SpinbuttonEvents_BeforeDropOrPasteEvent
    {
        public ReturnBoolean cancel;

        public fmAction action;

        public DataObject data;

        public float x;

        public float y;

        public ReturnEffect effect;

        public short shift;

        public SpinbuttonEvents_BeforeDropOrPasteEvent(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift)
        {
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
    /// Drag-over arguments, also without an index. dragState is stored between the coordinates and
    /// the effect wrapper.
    /// </summary>
    public class SpinbuttonEvents_BeforeDragOverEvent
    {
        public ReturnBoolean cancel;

        public DataObject data;

        public float x;

        public float y;

        public fmDragState dragState;

        public ReturnEffect effect;

        public short shift;

        public SpinbuttonEvents_BeforeDragOverEvent(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift)
        {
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
    /// COM sink for spin button events, created by CreateSink. Each method packs its parameters
    /// into the matching argument class, or an empty EventArgs, and calls the host's Raise method
    /// with the host as sender.
    /// </summary>
    public class AxSpinButtonEventMulticaster : SpinbuttonEvents
    {
        /// <summary>
        /// The host this sink reports to. It is assigned once and used by every callback without a
        /// null check.
        /// </summary>
        private AxSpinButton parent;

        public AxSpinButtonEventMulticaster(AxSpinButton parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// SpinDown and SpinUp carry no data, so a new EventArgs is created for each notification.
        /// </summary>
        public virtual void SpinDown()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnSpinDown(parent, e);
        }

        public virtual void SpinUp()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnSpinUp(parent, e);
        }

        /// <summary>
        /// keyCode is passed on as the same ReturnInteger reference together with the raw shift
        /// code.
        /// </summary>
        public virtual void KeyUp(ReturnInteger keyCode, short shift)
        {
            SpinbuttonEvents_KeyUpEvent e = new SpinbuttonEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
        }

        public virtual void KeyPress(ReturnInteger keyAscii)
        {
            SpinbuttonEvents_KeyPressEvent e = new SpinbuttonEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
        }

        public virtual void KeyDown(ReturnInteger keyCode, short shift)
        {
            SpinbuttonEvents_KeyDownEvent e = new SpinbuttonEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
        }

        /// <summary>
        /// The error parameters are passed in the same order the argument constructor expects.
        /// </summary>
        public virtual void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
        {
            SpinbuttonEvents_ErrorEvent e = new SpinbuttonEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
        }

        public virtual void Change()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnChange(parent, e);
        }

        /// <summary>
        /// No index parameter here. The rest of the order matches the spin-button argument
        /// constructor.
        /// </summary>
        public virtual void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift)
        {
            SpinbuttonEvents_BeforeDropOrPasteEvent e = new SpinbuttonEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            parent.RaiseOnBeforeDropOrPaste(parent, e);
        }

        /// <summary>
        /// The parameter order must match the argument constructor, where dragState sits between
        /// the coordinates and effect.
        /// </summary>
        public virtual void BeforeDragOver(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift)
        {
            SpinbuttonEvents_BeforeDragOverEvent e = new SpinbuttonEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            parent.RaiseOnBeforeDragOver(parent, e);
        }
    }
}
