/*
 * Wraps a COM toggle-button control as a Windows Forms control through AxHost, exposing its
 * properties, one method and its events as .NET members. AttachInterfaces stores the control's
 * interface in ocx, and every property then reads or writes through that field. Most members throw
 * InvalidActiveXStateException while ocx is null, but BackColor, Enabled, Font and ForeColor fall
 * back to the AxHost base values instead. CreateSink connects a sink object to the control's event
 * connection point and keeps the cookie that DetachSink later uses to disconnect. Subscribers
 * register through synchronized event accessors that combine delegates into private fields, and
 * the internal Raise methods invoke those delegates.
 */
namespace AxMSForms {

    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.ComponentModel;
    using System.Drawing.Design;
    using System.Windows.Forms;
    using System.Drawing;



    /// <summary>
    /// ClsidAttribute carries the same class id that the constructor hands to AxHost, so the
    /// designer and the runtime refer to one COM class; DesignTimeVisible(true) lets the control
    /// appear on the design surface.
    /// </summary>
    [AxHost.ClsidAttribute("{8bd21d60-ec42-11ce-9e0d-00aa006002f3}"), DesignTimeVisible(true)]
    public class AxToggleButton : AxHost
    {
        /// <summary>
        /// Typed interface to the hosted control; null until AttachInterfaces succeeds, and every
        /// property either checks it and throws or falls back to base values while it is null.
        /// </summary>
        private MSForms.IMdcToggleButton ocx;

        /// <summary>
        /// Sink object built in CreateSink around this control; it is the object registered with
        /// the control's connection point.
        /// </summary>
        private AxToggleButtonEventMulticaster eventMulticaster;
        /// <summary>
        /// Result of connecting the sink in CreateSink; DetachSink calls Disconnect on it, so it
        /// stays null if CreateSink failed before the assignment.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Each of these delegate fields backs one public event below and stays null while that
        /// event has no subscribers; the Raise methods test for that null before invoking.
        /// </summary>
        private MdcToggleButtonEvents_MouseUpEventHandler onMouseUpEvent;
        private MdcToggleButtonEvents_MouseMoveEventHandler onMouseMoveEvent;
        private MdcToggleButtonEvents_MouseDownEventHandler onMouseDownEvent;
        private MdcToggleButtonEvents_KeyUpEventHandler onKeyUpEvent;
        private MdcToggleButtonEvents_KeyPressEventHandler onKeyPressEvent;
        private MdcToggleButtonEvents_KeyDownEventHandler onKeyDownEvent;
        private MdcToggleButtonEvents_ErrorEventHandler onError;
        private MdcToggleButtonEvents_DblClickEventHandler onDblClick;
        /// <summary>
        /// Click and Change use the plain EventHandler type, while the other events use delegate
        /// types of their own with their own argument classes.
        /// </summary>
        private EventHandler onClickEvent;
        private EventHandler onChange;
        private MdcToggleButtonEvents_BeforeDropOrPasteEventHandler onBeforeDropOrPaste;
        private MdcToggleButtonEvents_BeforeDragOverEventHandler onBeforeDragOver;


        /// <summary>
        /// The string must name the same class as the ClsidAttribute above; AxHost uses it to
        /// create the COM control this wrapper hosts.
        /// </summary>
        public AxToggleButton() : base("8bd21d60-ec42-11ce-9e0d-00aa006002f3")
        {
        }

        /// <summary>
        /// DispId is the dispatch identifier for this member; Hidden keeps the designer from
        /// writing the value into generated code, and Bindable allows data binding. Each plain
        /// property follows the same shape: throw when ocx is null, otherwise pass the call
        /// straight to the control with no conversion.
        /// </summary>
        [DispId(-543), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual string Accelerator {
            get {
                if(ocx == null) {
                    // The exception records the member name and whether a get or a set was
                    // attempted, so a caller can tell which access ran before the control was
                    // attached.
                    throw new AxHost.InvalidActiveXStateException("Accelerator", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Accelerator;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Accelerator", ActiveXInvokeKind.PropertySet);
                }
                ocx.Accelerator = value;
            }
        }

        [DispId(710), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual MSForms.fmAlignment Alignment {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Alignment", ActiveXInvokeKind.PropertyGet);
                }
                // A value from the control outside the enum's defined names is returned as a plain
                // number and is not rejected.
                return ocx.Alignment;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Alignment", ActiveXInvokeKind.PropertySet);
                }
                ocx.Alignment = value;
            }
        }

        [DispId(-500), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual bool AutoSize {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("AutoSize", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoSize;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("AutoSize", ActiveXInvokeKind.PropertySet);
                }
                ocx.AutoSize = value;
            }
        }

        /// <summary>
        /// Unlike the plain properties, this override never throws when the control is missing: it
        /// reads from and writes to the AxHost base property as a fallback.
        /// </summary>
        [DispId(-501), ComAliasName("System.Int32"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(true)]
        public override Color BackColor {
            get {
                // PropsValid is AxHost's check that the control's properties can be read; when it
                // fails, or ocx is null, the value last stored in base.BackColor is returned.
                if (ocx != null && PropsValid())
                    return AxHost.GetColorFromOleColor((uint)ocx.BackColor);
                else
                    return base.BackColor;
            }

            set {
                // The base property is written first, in every case, so the fallback in the getter
                // still returns the new value while no control is attached.
                base.BackColor = value;
                // Colors cross to the control as OLE color numbers: Color.Red becomes 255
                // (0x000000FF, red in the low byte), and a system color such as
                // SystemColors.Window becomes 0x80000005, which the int cast turns into
                // -2147483643; the getter's uint cast turns it back.
                if (ocx != null)
                    ocx.BackColor = (int)AxHost.GetOleColorFromColor(value);
            }
        }

        [DispId(-502), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual MSForms.fmBackStyle BackStyle {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("BackStyle", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BackStyle;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("BackStyle", ActiveXInvokeKind.PropertySet);
                }
                ocx.BackStyle = value;
            }
        }

        /// <summary>
        /// Browsable(false) hides this member from the property grid; it is still readable and
        /// writable from code, with the same null check.
        /// </summary>
        [DispId(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual bool BordersSuppress {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("BordersSuppress", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BordersSuppress;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("BordersSuppress", ActiveXInvokeKind.PropertySet);
                }
                ocx.BordersSuppress = value;
            }
        }


        [DispId(-518), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual string Caption {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Caption", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Caption;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Caption", ActiveXInvokeKind.PropertySet);
                }
                ocx.Caption = value;
            }
        }

        /// <summary>
        /// Same fallback pattern as BackColor: without a control, or with properties not yet valid,
        /// the getter reports base.Enabled.
        /// </summary>
        [DispId(-514), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(true)]
        public override bool Enabled {
            get {
                if (ocx != null && PropsValid())
                    return ocx.Enabled;
                else
                    return base.Enabled;
            }
            set {
                // The base value is updated even when ocx is null, so enabling or disabling before
                // attachment is kept by the host.
                base.Enabled = value;
                if (ocx != null)
                    ocx.Enabled = value;
            }
        }

        /// <summary>
        /// Write-only member with no getter; the Font is converted to an OLE font object through
        /// AxHost and cast to MSForms.NewFont before being handed to the control.
        /// </summary>
        [ComAliasName("MSForms.NewFont"), DispId(2147483135), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public virtual Font _Font_Reserved {
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("_Font_Reserved", ActiveXInvokeKind.PropertySet);
                }
                ocx._Font_Reserved = (MSForms.NewFont)AxHost.GetIFontFromFont(value);
            }
        }

        /// <summary>
        /// Same fallback pattern as BackColor, with fonts converted in both directions through
        /// AxHost's IFont helpers.
        /// </summary>
        [ComAliasName("MSForms.NewFont"), DispId(-512), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(true)]
        public override Font Font {
            get {
                // GetFontFromIFont builds a .NET Font from the control's font object, so each read
                // yields a converted Font.
                if (ocx != null && PropsValid())
                    return AxHost.GetFontFromIFont(ocx.Font);
                else
                    return base.Font;
            }
            set {
                // base.Font keeps the .NET Font for the fallback path; the control receives a
                // converted OLE font.
                base.Font = value;
                if (ocx != null)
                    ocx.Font = (MSForms.NewFont)AxHost.GetIFontFromFont(value);
            }
        }

        /// <summary>
        /// The FontBold through FontWeight members write only to the control; base.Font is left as
        /// it was, so Font's fallback getter does not show these changes while the control is
        /// detached.
        /// </summary>
        [DispId(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual bool FontBold {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontBold", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FontBold;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontBold", ActiveXInvokeKind.PropertySet);
                }
                ocx.FontBold = value;
            }
        }

        [DispId(4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual bool FontItalic {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontItalic", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FontItalic;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontItalic", ActiveXInvokeKind.PropertySet);
                }
                ocx.FontItalic = value;
            }
        }

        [DispId(1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual string FontName {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontName", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FontName;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontName", ActiveXInvokeKind.PropertySet);
                }
                ocx.FontName = value;
            }
        }

        /// <summary>
        /// The size travels as a decimal in both directions, with no conversion or range check on
        /// this side; whatever the control accepts or rejects decides the outcome.
        /// </summary>
        [DispId(2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual decimal FontSize {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontSize", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FontSize;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontSize", ActiveXInvokeKind.PropertySet);
                }
                ocx.FontSize = value;
            }
        }

        [DispId(6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual bool FontStrikethru {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontStrikethru", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FontStrikethru;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontStrikethru", ActiveXInvokeKind.PropertySet);
                }
                ocx.FontStrikethru = value;
            }
        }

        [DispId(5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual bool FontUnderline {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontUnderline", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FontUnderline;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontUnderline", ActiveXInvokeKind.PropertySet);
                }
                ocx.FontUnderline = value;
            }
        }

        /// <summary>
        /// Weight is a short passed through unchanged; no check here keeps it within any range.
        /// </summary>
        [DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual short FontWeight {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontWeight", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FontWeight;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("FontWeight", ActiveXInvokeKind.PropertySet);
                }
                ocx.FontWeight = value;
            }
        }

        /// <summary>
        /// Same pattern as BackColor: base value kept for the fallback, OLE color conversion when a
        /// control is attached.
        /// </summary>
        [DispId(-513), ComAliasName("System.Int32"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(true)]
        public override Color ForeColor {
            get {
                // Returns the base ForeColor when ocx is null or PropsValid is false.
                if (ocx != null && PropsValid())
                    return AxHost.GetColorFromOleColor((uint)ocx.ForeColor);
                else
                    return base.ForeColor;
            }

            set {
                // Stored in the base first so the value survives until a control is attached.
                base.ForeColor = value;
                if (ocx != null)
                    ocx.ForeColor = (int)AxHost.GetOleColorFromColor(value);
            }
        }

        [DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual bool Locked {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Locked", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Locked;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Locked", ActiveXInvokeKind.PropertySet);
                }
                ocx.Locked = value;
            }
        }

        /// <summary>
        /// Pictures are converted in both directions: the getter turns the control's picture object
        /// into an Image, and the setter converts an Image to a picture object.
        /// </summary>
        [ComAliasName("stdole.StdPicture"), DispId(-522), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual Image MouseIcon {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetPictureFromIPicture(ocx.MouseIcon);
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertySet);
                }
                // The converted object is cast to stdole.StdPicture because that is the type the
                // control's interface declares for this property.
                ocx.MouseIcon = (stdole.StdPicture)AxHost.GetIPictureFromPicture(value);
            }
        }

        [DispId(-521), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual MSForms.fmMousePointer MousePointer {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MousePointer;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", ActiveXInvokeKind.PropertySet);
                }
                ocx.MousePointer = value;
            }
        }

        /// <summary>
        /// Hidden from the property grid but reachable from code; the enum value passes through
        /// unchanged.
        /// </summary>
        [DispId(-532), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual MSForms.fmMultiSelect MultiSelect {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MultiSelect", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MultiSelect;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MultiSelect", ActiveXInvokeKind.PropertySet);
                }
                ocx.MultiSelect = value;
            }
        }

        /// <summary>
        /// Same two-way picture conversion as MouseIcon.
        /// </summary>
        [ComAliasName("stdole.StdPicture"), DispId(-523), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual Image Picture {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Picture", ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetPictureFromIPicture(ocx.Picture);
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Picture", ActiveXInvokeKind.PropertySet);
                }
                ocx.Picture = (stdole.StdPicture)AxHost.GetIPictureFromPicture(value);
            }
        }

        [DispId(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual MSForms.fmPicturePosition PicturePosition {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("PicturePosition", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PicturePosition;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("PicturePosition", ActiveXInvokeKind.PropertySet);
                }
                ocx.PicturePosition = value;
            }
        }

        [DispId(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual MSForms.fmButtonEffect SpecialEffect {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SpecialEffect", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SpecialEffect;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SpecialEffect", ActiveXInvokeKind.PropertySet);
                }
                ocx.SpecialEffect = value;
            }
        }

        /// <summary>
        /// Unlike its neighbours, this member has no Bindable attribute, so it is not offered for
        /// data binding.
        /// </summary>
        [DispId(700), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TripleState {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("TripleState", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TripleState;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("TripleState", ActiveXInvokeKind.PropertySet);
                }
                ocx.TripleState = value;
            }
        }

        /// <summary>
        /// Read-only: the control's interface is used only for reading here, and there is no
        /// setter.
        /// </summary>
        [DispId(-524), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public virtual bool Valid {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Valid", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Valid;
            }
        }

        [DispId(-536), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual bool WordWrap {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("WordWrap", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.WordWrap;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("WordWrap", ActiveXInvokeKind.PropertySet);
                }
                ocx.WordWrap = value;
            }
        }

        /// <summary>
        /// Read-only and hidden from the property grid; the enum value comes straight from the
        /// control.
        /// </summary>
        [DispId(-540), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true), Browsable(false)]
        public virtual MSForms.fmDisplayStyle DisplayStyle {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("DisplayStyle", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DisplayStyle;
            }
        }

        [DispId(-541), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual string GroupName {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("GroupName", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.GroupName;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("GroupName", ActiveXInvokeKind.PropertySet);
                }
                ocx.GroupName = value;
            }
        }

        /// <summary>
        /// Passes the text alignment enum through unchanged, with the same null check as the other
        /// plain properties.
        /// </summary>
        [DispId(10004), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(true)]
        public virtual MSForms.fmTextAlign TextAlign {
            get {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("TextAlign", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextAlign;
            }
            set {
                if(ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("TextAlign", ActiveXInvokeKind.PropertySet);
                }
                ocx.TextAlign = value;
            }
        }




        /// <summary>
        /// Exposed as a method rather than a property, so the exception kind is MethodInvoke; the
        /// result is the control's value as an object, with no conversion or type check.
        /// </summary>
        public virtual object get_Value() {
            if(ocx == null) {
                throw new AxHost.InvalidActiveXStateException("get_Value", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.Value;
        }

        /// <summary>
        /// Every event here uses custom accessors marked Synchronized, which lock on this instance,
        /// so concurrent add and remove calls on one control do not lose subscribers.
        /// </summary>
        public event MdcToggleButtonEvents_MouseUpEventHandler MouseUpEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // += builds a new combined delegate; handlers run in the order they were added,
                // and removing a handler that was never added leaves the field unchanged.
                onMouseUpEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseUpEvent -= value;
            }
        }

        public event MdcToggleButtonEvents_MouseMoveEventHandler MouseMoveEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onMouseMoveEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseMoveEvent -= value;
            }
        }

        public event MdcToggleButtonEvents_MouseDownEventHandler MouseDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onMouseDownEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onMouseDownEvent -= value;
            }
        }

        public event MdcToggleButtonEvents_KeyUpEventHandler KeyUpEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onKeyUpEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onKeyUpEvent -= value;
            }
        }

        public event MdcToggleButtonEvents_KeyPressEventHandler KeyPressEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onKeyPressEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onKeyPressEvent -= value;
            }
        }

        public event MdcToggleButtonEvents_KeyDownEventHandler KeyDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onKeyDownEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onKeyDownEvent -= value;
            }
        }

        /// <summary>
        /// Handlers receive the control's error event arguments through RaiseOnError.
        /// </summary>
        public event MdcToggleButtonEvents_ErrorEventHandler Error{
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onError += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onError -= value;
            }
        }

        public event MdcToggleButtonEvents_DblClickEventHandler DblClick{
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
        /// Backed by onClickEvent and fired through RaiseOnClickEvent with plain EventArgs.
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

        /// <summary>
        /// Backed by onChange and fired through RaiseOnChange with plain EventArgs.
        /// </summary>
        public event EventHandler Change{
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onChange += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onChange -= value;
            }
        }

        public event MdcToggleButtonEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                onBeforeDropOrPaste += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                onBeforeDropOrPaste -= value;
            }
        }

        public event MdcToggleButtonEvents_BeforeDragOverEventHandler BeforeDragOver {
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
        /// AxHost override that hooks the control's outgoing events; it passes ocx to the
        /// connection, so it relies on AttachInterfaces having set that field.
        /// </summary>
        protected override void CreateSink() {
            // Create the sink object
            //
            try {
                // The sink is given this control so it has a reference back to the wrapper.
                eventMulticaster = new AxToggleButtonEventMulticaster(this);
                // Connects the sink to the control's connection point for the
                // MdcToggleButtonEvents interface; if this throws, eventMulticaster is already
                // assigned but cookie keeps its old value, and the catch discards the error.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MSForms.MdcToggleButtonEvents));
            }
            catch {
            }
        }

        /// <summary>
        /// AxHost override that undoes CreateSink; any exception from the disconnect is discarded,
        /// so this method does not throw.
        /// </summary>
        protected override void DetachSink() {
            // Detach the event sink
            //
            try {
                // Ends the connection made in CreateSink; when cookie was never assigned, the
                // resulting exception falls to the empty catch below.
                cookie.Disconnect();
            }
            catch {
            }
        }

        /// <summary>
        /// AxHost override that obtains the typed interface used by every property and by
        /// CreateSink.
        /// </summary>
        protected override void AttachInterfaces() {
            // Attach the corresponding interfaces from the activex to the AxHost-derived class (this)
            //
            try {
                // GetOcx returns the hosted COM object; if the cast to IMdcToggleButton fails, the
                // exception is discarded and ocx keeps its previous value, so the plain properties
                // go on throwing InvalidActiveXStateException.
                ocx = (MSForms.IMdcToggleButton)GetOcx();
            }
            catch {
            }
        }




        /// <summary>
        /// Each Raise method forwards sender and arguments unchanged to the handlers registered
        /// through the matching event; the null test stops a call with no subscribers from throwing
        /// NullReferenceException.
        /// </summary>
        internal void RaiseOnMouseUpEvent(System.Object sender, MdcToggleButtonEvents_MouseUpEvent e) {
            // With no MouseUp subscribers the call does nothing; otherwise every handler runs in
            // subscription order.
            if (onMouseUpEvent != null)
                                      onMouseUpEvent(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(System.Object sender, MdcToggleButtonEvents_MouseMoveEvent e) {
            if (onMouseMoveEvent != null)
                                      onMouseMoveEvent(sender, e);
        }

        internal void RaiseOnMouseDownEvent(System.Object sender, MdcToggleButtonEvents_MouseDownEvent e) {
            if (onMouseDownEvent != null)
                                      onMouseDownEvent(sender, e);
        }

        internal void RaiseOnKeyUpEvent(System.Object sender, MdcToggleButtonEvents_KeyUpEvent e) {
            if (onKeyUpEvent != null)
                                      onKeyUpEvent(sender, e);
        }

        internal void RaiseOnKeyPressEvent(System.Object sender, MdcToggleButtonEvents_KeyPressEvent e) {
            if (onKeyPressEvent != null)
                                      onKeyPressEvent(sender, e);
        }

        internal void RaiseOnKeyDownEvent(System.Object sender, MdcToggleButtonEvents_KeyDownEvent e) {
            if (onKeyDownEvent != null)
                                      onKeyDownEvent(sender, e);
        }

        internal void RaiseOnError(System.Object sender, MdcToggleButtonEvents_ErrorEvent e) {
            if (onError != null)
                                      onError(sender, e);
        }

        internal void RaiseOnDblClick(System.Object sender, MdcToggleButtonEvents_DblClickEvent e) {
            if (onDblClick != null)
                                      onDblClick(sender, e);
        }

        /// <summary>
        /// Click is raised with plain EventArgs, so handlers get no position or key data.
        /// </summary>
        internal void RaiseOnClickEvent(System.Object sender, EventArgs e) {
            if (onClickEvent != null)
                                      onClickEvent(sender, e);
        }

        internal void RaiseOnChange(System.Object sender, EventArgs e) {
            if (onChange != null)
                                      onChange(sender, e);
        }

        internal void RaiseOnBeforeDropOrPaste(System.Object sender, MdcToggleButtonEvents_BeforeDropOrPasteEvent e) {
            if (onBeforeDropOrPaste != null)
                                      onBeforeDropOrPaste(sender, e);
        }

        /// <summary>
        /// Last of the Raise methods; like the others it does nothing when no handler is registered
        /// for BeforeDragOver.
        /// </summary>
        internal void RaiseOnBeforeDragOver(System.Object sender, MdcToggleButtonEvents_BeforeDragOverEvent e) {
            if (onBeforeDragOver != null)
                                      onBeforeDragOver(sender, e);
        }

    }
}
