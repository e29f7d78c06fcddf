/*
 * Hosts an ActiveX tab strip as a Windows Forms control by deriving from AxHost and forwarding
 * each property and method to the ITabStrip interface held in one field. The base class calls
 * AttachInterfaces to fill that field and CreateSink to connect the control's TabStripEvents
 * connection point to an event multicaster. The internal Raise methods pass event arguments on to
 * the handlers subscribed on this wrapper. BackColor, ForeColor, Font and Enabled fall back to
 * values stored on the base control while no control is attached. Every other member throws
 * InvalidActiveXStateException in that state, so callers must wait until the control exists before
 * using them.
 */
namespace AxMSForms {
    using System;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.ComponentModel;
    using System.Windows.Forms;
    using MSForms;
    
    
    /// <summary>
    /// Tabs is the designer's default property, and its dispatch ID of 0 also makes it the
    /// control's default member. The CLSID here matches the string passed to the base constructor.
    /// </summary>
    [DefaultPropertyAttribute("Tabs")]
    [DesignTimeVisibleAttribute(true)]
    [AxHost.ClsidAttribute("{eae50eb0-4a62-11ce-bed6-00aa00611080}")]
    public class AxTabStrip : AxHost {
        /// <summary>
        /// Typed view of the hosted control. It stays null until AttachInterfaces succeeds, and
        /// every forwarding member tests it before calling through.
        /// </summary>
        private ITabStrip ocx;

        /// <summary>
        /// Receives the control's outgoing event calls. CreateSink creates it and passes it this
        /// wrapper.
        /// </summary>
        private AxTabStripEventMulticaster eventMulticaster;

        /// <summary>
        /// Holds the connection-point advise made in CreateSink so that DetachSink can disconnect
        /// it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The base class creates the control from this CLSID, so it must match the ClsidAttribute
        /// on the class.
        /// </summary>
        public AxTabStrip() : 
                base("eae50eb0-4a62-11ce-bed6-00aa00611080") {
        }

        /// <summary>
        /// Dispatch ID -501 is the standard OLE back-color property, so this is treated as an
        /// ambient color shared with the container.
        /// </summary>
        [DispIdAttribute(-501)]
        [ComAliasNameAttribute("System.Int32")]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(true)]
        public override Color BackColor {
            // Reads from the control only when it exists and PropsValid reports its properties
            // usable. Otherwise it returns the value stored on the base control, so reading never
            // throws before the control is created.
            get {
                if ((this.ocx != null)) {
                    if (this.PropsValid()) {
                        // The interface carries the color as a signed int. Casting it to uint
                        // first keeps system colors intact: they have the high bit set and are
                        // negative as int.
                        return AxHost.GetColorFromOleColor(((uint)(this.ocx.BackColor)));
                    }
                }
                return base.BackColor;
            }
            // Stores the value in the base first so it is kept while no control is attached, then
            // pushes it to the control if one is present.
            set {
                base.BackColor = value;
                if ((this.ocx != null)) {
                    // GetOleColorFromColor returns a uint in 0x00BBGGRR form, so Color.Red becomes
                    // 255. The int cast keeps the bits and turns high-bit system colors into
                    // negative numbers, which the getter's uint cast reverses.
                    this.ocx.BackColor = ((int)(AxHost.GetOleColorFromColor(value)));
                }
            }
        }

        /// <summary>
        /// Standard foreground-color dispatch ID. It follows the same fallback and conversion rules
        /// as BackColor.
        /// </summary>
        [DispIdAttribute(-513)]
        [ComAliasNameAttribute("System.Int32")]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(true)]
        public override Color ForeColor {
            get {
                if ((this.ocx != null)) {
                    if (this.PropsValid()) {
                        return AxHost.GetColorFromOleColor(((uint)(this.ocx.ForeColor)));
                    }
                }
                return base.ForeColor;
            }
            // Same order as BackColor: the base value is set first, so the color is remembered
            // even when the push to the control is skipped.
            set {
                base.ForeColor = value;
                if ((this.ocx != null)) {
                    this.ocx.ForeColor = ((int)(AxHost.GetOleColorFromColor(value)));
                }
            }
        }

        /// <summary>
        /// Write-only and hidden from the property grid. Unlike Font it keeps no base copy, so
        /// setting it with no control attached throws.
        /// </summary>
        [DispIdAttribute(2147483135)]
        [ComAliasNameAttribute("MSForms.NewFont")]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BrowsableAttribute(false)]
        public virtual System.Drawing.Font _Font_Reserved {
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("_Font_Reserved", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Converts the managed font to an OLE font object and casts it to NewFont, the
                // type the interface declares.
                this.ocx._Font_Reserved = ((NewFont)(AxHost.GetIFontFromFont(value)));
            }
        }

        /// <summary>
        /// Standard font dispatch ID. It follows the same ambient pattern as the colors, with a
        /// font conversion in each direction.
        /// </summary>
        [DispIdAttribute(-512)]
        [ComAliasNameAttribute("MSForms.NewFont")]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(true)]
        public override System.Drawing.Font Font {
            // Falls back to base.Font whenever the control is missing or its properties are not
            // valid. In Windows Forms that value comes from the parent when none is set locally.
            get {
                if ((this.ocx != null)) {
                    if (this.PropsValid()) {
                        return AxHost.GetFontFromIFont(this.ocx.Font);
                    }
                }
                return base.Font;
            }
            set {
                // Sets the base first so the font is kept even when no control is attached and the
                // conversion below is skipped.
                base.Font = value;
                if ((this.ocx != null)) {
                    this.ocx.Font = ((NewFont)(AxHost.GetIFontFromFont(value)));
                }
            }
        }

        /// <summary>
        /// A plain pass-through with no base fallback: both accessors throw
        /// InvalidActiveXStateException, naming the member and the access kind, when the control is
        /// absent. FontBold, FontItalic, FontUnderline, FontStrikethru, FontSize and FontWeight
        /// below follow the same rule.
        /// </summary>
        [DispIdAttribute(1)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(false)]
        public virtual string FontName {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontName;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontName = value;
            }
        }

        [DispIdAttribute(3)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(false)]
        public virtual bool FontBold {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontBold", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontBold;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontBold", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontBold = value;
            }
        }

        [DispIdAttribute(4)]
        [BindableAttribute(BindableSupport.Yes)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BrowsableAttribute(false)]
        public virtual bool FontItalic {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontItalic", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontItalic;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontItalic", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontItalic = value;
            }
        }

        [DispIdAttribute(5)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(false)]
        public virtual bool FontUnderline {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontUnderline", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontUnderline;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontUnderline", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontUnderline = value;
            }
        }

        [DispIdAttribute(6)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(false)]
        public virtual bool FontStrikethru {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontStrikethru", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontStrikethru;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontStrikethru", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontStrikethru = value;
            }
        }

        /// <summary>
        /// Carried as a decimal on the interface, so fractional sizes pass to and from the control
        /// without rounding here.
        /// </summary>
        [DispIdAttribute(2)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(false)]
        public virtual decimal FontSize {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontSize;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontSize = value;
            }
        }

        /// <summary>
        /// Standard enabled dispatch ID. The getter trusts the control's own state only when
        /// PropsValid holds. The setter updates the base first, so disabling takes effect even
        /// before the control exists.
        /// </summary>
        [DispIdAttribute(-514)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(true)]
        public override bool Enabled {
            get {
                if ((this.ocx != null)) {
                    if (this.PropsValid()) {
                        return this.ocx.Enabled;
                    }
                }
                return base.Enabled;
            }
            set {
                base.Enabled = value;
                if ((this.ocx != null)) {
                    this.ocx.Enabled = value;
                }
            }
        }

        /// <summary>
        /// Hidden from serialization but not marked non-browsable, so the property grid may list
        /// it. It still throws with no control attached, unlike the ambient properties.
        /// </summary>
        [DispIdAttribute(-522)]
        [ComAliasNameAttribute("stdole.StdPicture")]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual System.Drawing.Image MouseIcon {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Converts the control's OLE picture into a managed Image on each read.
                return AxHost.GetPictureFromIPicture(this.ocx.MouseIcon);
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Converts the Image into an OLE picture and casts it to stdole.StdPicture, the
                // type the interface declares for this property.
                this.ocx.MouseIcon = ((stdole.StdPicture)(AxHost.GetIPictureFromPicture(value)));
            }
        }

        /// <summary>
        /// Uses the interop enum fmMousePointer directly, so values reach the control without
        /// translation.
        /// </summary>
        [DispIdAttribute(-521)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual fmMousePointer MousePointer {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MousePointer;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MousePointer = value;
            }
        }

        /// <summary>
        /// MultiRow, Style and TabOrientation are forwarded settings with no local copy; each
        /// accessor throws when no control is attached.
        /// </summary>
        [DispIdAttribute(514)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual bool MultiRow {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MultiRow", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MultiRow;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MultiRow", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MultiRow = value;
            }
        }

        [DispIdAttribute(513)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual fmTabStyle Style {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Style;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Style = value;
            }
        }

        [DispIdAttribute(512)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual fmTabOrientation TabOrientation {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TabOrientation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TabOrientation;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TabOrientation", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TabOrientation = value;
            }
        }

        /// <summary>
        /// Read-only. The four Client properties return floats straight from the control. The
        /// _GetClient methods further down return ints through out parameters from separate
        /// interface calls.
        /// </summary>
        [DispIdAttribute(548)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual float ClientTop {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ClientTop", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ClientTop;
            }
        }

        [DispIdAttribute(547)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual float ClientLeft {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ClientLeft", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ClientLeft;
            }
        }

        [DispIdAttribute(549)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual float ClientWidth {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ClientWidth", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ClientWidth;
            }
        }

        [DispIdAttribute(546)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual float ClientHeight {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ClientHeight", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ClientHeight;
            }
        }

        /// <summary>
        /// Read-only and hidden from the grid. It returns the control's interop Tabs object as it
        /// is, without wrapping it.
        /// </summary>
        [DispIdAttribute(0)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BrowsableAttribute(false)]
        public virtual Tabs Tabs {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Tabs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Tabs;
            }
        }

        /// <summary>
        /// Read-only. It returns the interop Tab object the control reports, without wrapping it.
        /// </summary>
        [DispIdAttribute(545)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BrowsableAttribute(false)]
        public virtual Tab SelectedItem {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectedItem", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelectedItem;
            }
        }

        /// <summary>
        /// An int forwarded in both directions. No range check happens here, so any limit is
        /// enforced only by the control.
        /// </summary>
        [DispIdAttribute(528)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual int Value {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Value;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Value = value;
            }
        }

        /// <summary>
        /// TabFixedWidth and TabFixedHeight forward floats. The int-based _GetTabFixed and
        /// _SetTabFixed methods below reach the same control through other interface members.
        /// </summary>
        [DispIdAttribute(515)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual float TabFixedWidth {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TabFixedWidth", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TabFixedWidth;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TabFixedWidth", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TabFixedWidth = value;
            }
        }

        [DispIdAttribute(516)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        public virtual float TabFixedHeight {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TabFixedHeight", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TabFixedHeight;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TabFixedHeight", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TabFixedHeight = value;
            }
        }

        /// <summary>
        /// A short value passed through unchanged. Like the other Font properties, it is hidden
        /// from the grid and has no fallback.
        /// </summary>
        [DispIdAttribute(7)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(BindableSupport.Yes)]
        [BrowsableAttribute(false)]
        public virtual short FontWeight {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontWeight", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontWeight;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontWeight", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontWeight = value;
            }
        }

        /// <summary>
        /// These events carry an Event suffix where Control already has an event with the plain
        /// name: MouseUp, MouseMove, MouseDown, KeyUp, KeyPress, KeyDown and Click. The inherited
        /// events stay separate, and the Raise methods below never fire them.
        /// </summary>
        public event TabStripEvents_MouseUpEventHandler MouseUpEvent;

        public event TabStripEvents_MouseMoveEventHandler MouseMoveEvent;

        public event TabStripEvents_MouseDownEventHandler MouseDownEvent;

        public event TabStripEvents_KeyUpEventHandler KeyUpEvent;

        public event TabStripEvents_KeyPressEventHandler KeyPressEvent;

        public event TabStripEvents_KeyDownEventHandler KeyDownEvent;

        /// <summary>
        /// Error, DblClick and Change do not clash with Control members, so they keep their plain
        /// names.
        /// </summary>
        public event TabStripEvents_ErrorEventHandler Error;

        public event TabStripEvents_DblClickEventHandler DblClick;

        public event TabStripEvents_ClickEventHandler ClickEvent;

        /// <summary>
        /// Change uses the plain EventHandler, so handlers receive an EventArgs with no
        /// control-specific data.
        /// </summary>
        public event EventHandler Change;

        public event TabStripEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        public event TabStripEvents_BeforeDragOverEventHandler BeforeDragOver;

        /// <summary>
        /// Passes the call straight to the control, which fills the out value. It throws with the
        /// MethodInvoke kind when no control is attached. The other _Get methods below work the
        /// same way.
        /// </summary>
        public virtual void _GetClientHeight(out int clientHeight) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_GetClientHeight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._GetClientHeight(out clientHeight);
        }

        public virtual void _GetClientWidth(out int clientWidth) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_GetClientWidth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._GetClientWidth(out clientWidth);
        }

        public virtual void _GetClientLeft(out int clientLeft) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_GetClientLeft", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._GetClientLeft(out clientLeft);
        }

        public virtual void _GetClientTop(out int clientTop) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_GetClientTop", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._GetClientTop(out clientTop);
        }

        /// <summary>
        /// Reads the fixed tab height as an int through its own interface method, separate from the
        /// float property TabFixedHeight.
        /// </summary>
        public virtual void _GetTabFixedHeight(out int tabFixedHeight) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_GetTabFixedHeight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._GetTabFixedHeight(out tabFixedHeight);
        }

        /// <summary>
        /// Sets the control's fixed tab height from an int. No conversion or range check happens
        /// here.
        /// </summary>
        public virtual void _SetTabFixedHeight(int tabFixedHeight) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_SetTabFixedHeight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._SetTabFixedHeight(tabFixedHeight);
        }

        public virtual void _GetTabFixedWidth(out int tabFixedWidth) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_GetTabFixedWidth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._GetTabFixedWidth(out tabFixedWidth);
        }

        public virtual void _SetTabFixedWidth(int tabFixedWidth) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_SetTabFixedWidth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._SetTabFixedWidth(tabFixedWidth);
        }

        /// <summary>
        /// The base class calls this when it is ready to listen for events. It builds the
        /// multicaster and advises it on the control's TabStripEvents connection point.
        /// </summary>
        protected override void CreateSink() {
            // Any exception is swallowed, so a failed advise leaves the wrapper without events and
            // gives no error.
            try {
                this.eventMulticaster = new AxTabStripEventMulticaster(this);
                // The third argument names the event interface to look up on the control. The
                // multicaster object is what the control calls through it.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(TabStripEvents));
            }
            catch (Exception ) {
            }
        }

        /// <summary>
        /// Breaks the event connection made in CreateSink. Any exception is caught and dropped,
        /// including one from a cookie that was never set.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (Exception ) {
            }
        }

        /// <summary>
        /// Fetches the hosted control and casts it to ITabStrip. If the fetch or the cast throws,
        /// the exception is swallowed and ocx keeps its previous value. When that value is null,
        /// the ambient properties fall back to the base and every other member throws.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((ITabStrip)(this.GetOcx()));
            }
            catch (Exception ) {
            }
        }

        /// <summary>
        /// Invokes the MouseUpEvent subscribers with the sender and arguments as given, and does
        /// nothing when there are none. The Raise methods below follow the same check-then-call
        /// form.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, TabStripEvents_MouseUpEvent e) {
            if ((this.MouseUpEvent != null)) {
                this.MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, TabStripEvents_MouseMoveEvent e) {
            if ((this.MouseMoveEvent != null)) {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, TabStripEvents_MouseDownEvent e) {
            if ((this.MouseDownEvent != null)) {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, TabStripEvents_KeyUpEvent e) {
            if ((this.KeyUpEvent != null)) {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, TabStripEvents_KeyPressEvent e) {
            if ((this.KeyPressEvent != null)) {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, TabStripEvents_KeyDownEvent e) {
            if ((this.KeyDownEvent != null)) {
                this.KeyDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Hands errors the control reports to the Error subscribers. With no subscribers, the
        /// error goes no further than this method.
        /// </summary>
        internal void RaiseOnError(object sender, TabStripEvents_ErrorEvent e) {
            if ((this.Error != null)) {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, TabStripEvents_DblClickEvent e) {
            if ((this.DblClick != null)) {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnClickEvent(object sender, TabStripEvents_ClickEvent e) {
            if ((this.ClickEvent != null)) {
                this.ClickEvent(sender, e);
            }
        }

        /// <summary>
        /// Passes the EventArgs along unchanged to the Change subscribers.
        /// </summary>
        internal void RaiseOnChange(object sender, EventArgs e) {
            if ((this.Change != null)) {
                this.Change(sender, e);
            }
        }

        /// <summary>
        /// Forwards the arguments object itself, not a copy, to the BeforeDropOrPaste subscribers.
        /// </summary>
        internal void RaiseOnBeforeDropOrPaste(object sender, TabStripEvents_BeforeDropOrPasteEvent e) {
            if ((this.BeforeDropOrPaste != null)) {
                this.BeforeDropOrPaste(sender, e);
            }
        }

        /// <summary>
        /// The last of the Raise methods. It uses the same null check, so BeforeDragOver is ignored
        /// when nobody has subscribed.
        /// </summary>
        internal void RaiseOnBeforeDragOver(object sender, TabStripEvents_BeforeDragOverEvent e) {
            if ((this.BeforeDragOver != null)) {
                this.BeforeDragOver(sender, e);
            }
        }
    }
}
