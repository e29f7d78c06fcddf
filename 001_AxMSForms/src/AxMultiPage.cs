/*
 * Hosts an ActiveX multi-page control, created from the CLSID in its attributes, inside a Windows
 * Forms AxHost so it can be placed on a form. AttachInterfaces casts the hosted object to
 * MSForms.IMultiPage and keeps it in ocx. CreateSink then connects an AxMultiPageEventMulticaster,
 * built with this control, to the MultiPageEvents connection point, and DetachSink disconnects it.
 * The internal RaiseOn methods forward event data to the public .NET events. Most properties and
 * methods pass straight through to ocx and throw until it is set, while BackColor, ForeColor, Font
 * and Enabled fall back to the AxHost base values; the small classes at the end carry event
 * parameters as public fields.
 */
namespace AxMSForms {
    using System;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using System.ComponentModel;
    using AxHost = System.Windows.Forms.AxHost;
    
    
    /// <summary>
    /// ClsidAttribute tells AxHost which COM class to instantiate, and DefaultProperty makes Pages
    /// the member a property grid selects first.
    /// </summary>
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{46e31370-3f7a-11ce-bed6-00aa00611080}")]
    [System.ComponentModel.DefaultPropertyAttribute("Pages")]
    public class AxMultiPage : System.Windows.Forms.AxHost {
        /// <summary>
        /// Stays null until AttachInterfaces casts successfully; every pass-through member checks
        /// it first, so a missing or failed attachment surfaces as InvalidActiveXStateException
        /// naming the member and access kind, not as a NullReferenceException.
        /// </summary>
        private MSForms.IMultiPage ocx;
        
        /// <summary>
        /// Created in CreateSink and handed to the connection point as the sink object; it is
        /// constructed with this control so it can reach the RaiseOn methods.
        /// </summary>
        private AxMSForms.AxMultiPageEventMulticaster eventMulticaster;

        /// <summary>
        /// Kept only so DetachSink can disconnect the sink; if CreateSink fails it stays null, and
        /// the resulting exception in DetachSink is swallowed there.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// The GUID string passed to the base constructor is the same one given in ClsidAttribute.
        /// </summary>
        public AxMultiPage() : 
                base("46e31370-3f7a-11ce-bed6-00aa00611080") {}

        
        /// <summary>
        /// DispId -501 is the standard OLE back-color dispatch id; serialization is Hidden, so the
        /// designer does not write this value into generated code.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.Runtime.InteropServices.DispIdAttribute(-501)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        public override System.Drawing.Color BackColor {
            // The live control is read only when it is attached and PropsValid says its properties
            // may be accessed; before that, or after teardown, the value stored on the base
            // control is returned.
            get {
                if (ocx != null && PropsValid())
                    return GetColorFromOleColor((uint)ocx.BackColor);
                
                return base.BackColor;
            }
            set {
                // The base is updated first so the value is kept even while ocx is null; the COM
                // control receives it only if already attached.
                base.BackColor = value;
                if (ocx != null) 
                    ocx.BackColor = (int)GetOleColorFromColor(value);
            }
        }
        
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.Runtime.InteropServices.DispIdAttribute(-513)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        public override System.Drawing.Color ForeColor {
            // Same attach-or-fallback rule as BackColor, using the standard fore-color dispatch id
            // -513.
            get {
                if (ocx != null && PropsValid())
                    return GetColorFromOleColor((uint)ocx.ForeColor);
                
                return base.ForeColor;
            }
            set {
                // Stored on the base first so it survives when no control is attached yet.
                base.ForeColor = value;
                if (ocx != null)
                    ocx.ForeColor = (int)GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// Write-only and hidden from the property grid; unlike Font it has no base fallback and
        /// throws when ocx is null.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(2147483135)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("MSForms.NewFont")]
        public virtual System.Drawing.Font _Font_Reserved {
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("_Font_Reserved",AxHost.ActiveXInvokeKind.PropertySet);
                // GetIFontFromFont turns the managed Font into an OLE font object, which is then
                // cast to the interop NewFont type the interface expects.
                ocx._Font_Reserved = ((MSForms.NewFont)(GetIFontFromFont(value)));
            }
        }
        
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.Runtime.InteropServices.DispIdAttribute(-512)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("MSForms.NewFont")]
        public override System.Drawing.Font Font {
            // Converts the control's OLE font back to a managed Font only while attached and
            // PropsValid holds; otherwise the base Font is returned.
            get {
                if (ocx != null && PropsValid())
                    return GetFontFromIFont(ocx.Font);
                
                return base.Font;
            }
            set {
                // Base first, then the control, matching BackColor and ForeColor.
                base.Font = value;
                if (ocx != null)
                    ocx.Font = ((MSForms.NewFont)(GetIFontFromFont(value)));
            }
        }
        
        /// <summary>
        /// Not shown in the property grid and with no base fallback: reading or writing before
        /// attachment throws. FontBold, FontItalic, FontUnderline, FontStrikethru, FontSize and
        /// FontWeight below follow the same pattern with their own dispatch ids.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual string FontName {
            get {
                // The exception carries the member name and whether a get or set failed, which is
                // the only diagnostic given here.
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontName",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.FontName;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontName",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.FontName = value;
            }
        }
        
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual bool FontBold {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontBold",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.FontBold;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontBold",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.FontBold = value;
            }
        }
        
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual bool FontItalic {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontItalic",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.FontItalic;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontItalic",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.FontItalic = value;
            }
        }
        
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual bool FontUnderline {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontUnderline",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.FontUnderline;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontUnderline",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.FontUnderline = value;
            }
        }
        
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual bool FontStrikethru {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontStrikethru",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.FontStrikethru;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontStrikethru",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.FontStrikethru = value;
            }
        }
        
        /// <summary>
        /// Typed as decimal because the COM interface declares it so; the value is passed through
        /// without conversion.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual decimal FontSize {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontSize",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.FontSize;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontSize",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.FontSize = value;
            }
        }
        
        /// <summary>
        /// No BrowsableAttribute, so it appears in the property grid, yet Hidden serialization
        /// keeps it out of designer-generated code.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(514)]
        public virtual bool MultiRow {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("MultiRow",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.MultiRow;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("MultiRow",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.MultiRow = value;
            }
        }
        
        /// <summary>
        /// Passes the interop fmTabStyle enum through unchanged; no validation of the value happens
        /// in the wrapper.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(513)]
        public virtual MSForms.fmTabStyle Style {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("Style",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Style;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("Style",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.Style = value;
            }
        }
        
        /// <summary>
        /// Same pass-through rule as Style, using the fmTabOrientation enum.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(512)]
        public virtual MSForms.fmTabOrientation TabOrientation {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("TabOrientation",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.TabOrientation;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("TabOrientation",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.TabOrientation = value;
            }
        }
        
        /// <summary>
        /// DispId -514 is the standard OLE enabled dispatch id, and the attach-or-fallback rule of
        /// BackColor applies.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.Runtime.InteropServices.DispIdAttribute(-514)]
        public override bool Enabled {
            get {
                if (ocx != null && PropsValid())
                    return ocx.Enabled;
                
                return base.Enabled;
            }
            set {
                // Setting the base first keeps Windows Forms' own enabled state in step even when
                // no control is attached.
                base.Enabled = value;
                if (ocx != null) 
                    ocx.Enabled = value;
            }
        }
        
        /// <summary>
        /// Read-only; returns the COM page object as the control supplies it, and throws before
        /// attachment.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(545)]
        public virtual MSForms.Page SelectedItem {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("SelectedItem",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.SelectedItem;
            }
        }
        
        /// <summary>
        /// DispId 0 marks the dispatch default member, which is why DefaultProperty on the class
        /// points here; the collection object is returned directly from the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        public virtual MSForms.Pages Pages {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("Pages",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Pages;
            }
        }
        
        /// <summary>
        /// Plain int pass-through; any range checking is left to the COM control.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(528)]
        public virtual int Value {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("Value",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Value;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("Value",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.Value = value;
            }
        }
        
        /// <summary>
        /// Float pass-through; the int-based _GetTabFixedWidth and _SetTabFixedWidth methods below
        /// reach the control through separate interface calls.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(515)]
        public virtual float TabFixedWidth {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("TabFixedWidth",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.TabFixedWidth;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("TabFixedWidth",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.TabFixedWidth = value;
            }
        }
        
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(516)]
        public virtual float TabFixedHeight {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("TabFixedHeight",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.TabFixedHeight;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("TabFixedHeight",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.TabFixedHeight = value;
            }
        }
        
        /// <summary>
        /// Short pass-through, hidden from the property grid like the other Font members.
        /// </summary>
        [System.ComponentModel.BindableAttribute(BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual short FontWeight {
            get {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontWeight",AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.FontWeight;
            }
            set {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FontWeight",AxHost.ActiveXInvokeKind.PropertySet);
                ocx.FontWeight = value;
            }
        }
        
        /// <summary>
        /// Each event is raised only by its matching RaiseOn method below; the ones whose names end
        /// in Event are separate members from the inherited Control events such as Click, MouseUp
        /// and KeyDown.
        /// </summary>
        public event MultiPageEvents_ZoomEventHandler Zoom;
        
        public event MultiPageEvents_ScrollEventHandler Scroll;
        
        public event MultiPageEvents_RemoveControlEventHandler RemoveControl;
        
        public event MultiPageEvents_MouseUpEventHandler MouseUpEvent;
        
        public event MultiPageEvents_MouseMoveEventHandler MouseMoveEvent;
        
        public event MultiPageEvents_MouseDownEventHandler MouseDownEvent;
        
        public event MultiPageEvents_LayoutEventHandler LayoutEvent;
        
        public event MultiPageEvents_KeyUpEventHandler KeyUpEvent;
        
        public event MultiPageEvents_KeyPressEventHandler KeyPressEvent;
        
        public event MultiPageEvents_KeyDownEventHandler KeyDownEvent;
        
        public event MultiPageEvents_ErrorEventHandler Error;
        
        public event MultiPageEvents_DblClickEventHandler DblClick;
        
        public event MultiPageEvents_ClickEventHandler ClickEvent;
        
        /// <summary>
        /// Declared as a plain EventHandler because the forwarded data is an EventArgs with no
        /// extra fields.
        /// </summary>
        public event EventHandler Change;
        
        public event MultiPageEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;
        
        public event MultiPageEvents_BeforeDragOverEventHandler BeforeDragOver;
        
        public event MultiPageEvents_AddControlEventHandler AddControl;
        
        /// <summary>
        /// The out parameter is first set to 0 so it is definitely assigned before being passed by
        /// ref; if the control leaves it untouched, the caller receives 0.
        /// </summary>
        public virtual void _GetTabFixedHeight(out int height) {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("_GetTabFixedHeight",AxHost.ActiveXInvokeKind.MethodInvoke);
            height = 0;
            ocx._GetTabFixedHeight(ref height);
        }
        
        /// <summary>
        /// Throws before attachment; otherwise the int is handed straight to the control.
        /// </summary>
        public virtual void _SetTabFixedHeight(int height) {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("_SetTabFixedHeight",AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx._SetTabFixedHeight(height);
        }
        
        /// <summary>
        /// Same initialise-then-ref pattern as _GetTabFixedHeight, so an unchanged result reads as
        /// 0.
        /// </summary>
        public virtual void _GetTabFixedWidth(out int width) {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("_GetTabFixedWidth",AxHost.ActiveXInvokeKind.MethodInvoke);
            width = 0;
            ocx._GetTabFixedWidth(ref width);
        }
        
        public virtual void _SetTabFixedWidth(int width) {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("_SetTabFixedWidth",AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx._SetTabFixedWidth(width);
        }
        
        /// <summary>
        /// Uses ocx as the connection source, so it depends on AttachInterfaces having set it; any
        /// exception is swallowed, leaving no events raised and no error reported.
        /// </summary>
        protected override void CreateSink() {
            try {
                eventMulticaster = new AxMultiPageEventMulticaster(this);
                // Subscribes the multicaster to the MultiPageEvents interface; the cookie is what
                // later undoes that subscription.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MSForms.MultiPageEvents));
            }
            catch (Exception ) {
            }
        }
        
        /// <summary>
        /// If CreateSink failed, cookie is null and the call throws, but the catch silently absorbs
        /// that as well as any COM disconnect error.
        /// </summary>
        protected override void DetachSink() {
            try {
                cookie.Disconnect();
            }
            catch (Exception ) {
            }
        }
        
        /// <summary>
        /// GetOcx returns the hosted COM object; if the cast to IMultiPage fails the exception is
        /// swallowed and ocx stays null, so later member access throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                ocx = ((MSForms.IMultiPage)(GetOcx()));
            }
            catch (Exception ) {
            }
        }
        
        /// <summary>
        /// Invokes handlers only when at least one is subscribed; sender is forwarded as received
        /// rather than replaced with this control.
        /// </summary>
        internal void RaiseOnZoom(object sender, MultiPageEvents_ZoomEvent e) {
            if (Zoom != null) {
                Zoom(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards the scroll data object as is, so handlers see the same ReturnSingle objects
        /// stored in it.
        /// </summary>
        internal void RaiseOnScroll(object sender, MultiPageEvents_ScrollEvent e) {
            if (Scroll != null) {
                Scroll(sender, e);
            }
        }
        
        internal void RaiseOnRemoveControl(object sender, MultiPageEvents_RemoveControlEvent e) {
            if (RemoveControl != null) {
                RemoveControl(sender, e);
            }
        }
        
        internal void RaiseOnMouseUpEvent(object sender, MultiPageEvents_MouseUpEvent e) {
            if (MouseUpEvent != null) {
                MouseUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseMoveEvent(object sender, MultiPageEvents_MouseMoveEvent e) {
            if (MouseMoveEvent != null) {
                MouseMoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseDownEvent(object sender, MultiPageEvents_MouseDownEvent e) {
            if (MouseDownEvent != null) {
                MouseDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnLayoutEvent(object sender, MultiPageEvents_LayoutEvent e) {
            if (LayoutEvent != null) {
                LayoutEvent(sender, e);
            }
        }
        
        internal void RaiseOnKeyUpEvent(object sender, MultiPageEvents_KeyUpEvent e) {
            if (KeyUpEvent != null) {
                KeyUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnKeyPressEvent(object sender, MultiPageEvents_KeyPressEvent e) {
            if (KeyPressEvent != null) {
                KeyPressEvent(sender, e);
            }
        }
        
        internal void RaiseOnKeyDownEvent(object sender, MultiPageEvents_KeyDownEvent e) {
            if (KeyDownEvent != null) {
                KeyDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnError(object sender, MultiPageEvents_ErrorEvent e) {
            if (Error != null) {
                Error(sender, e);
            }
        }
        
        internal void RaiseOnDblClick(object sender, MultiPageEvents_DblClickEvent e) {
            if (DblClick != null) {
                DblClick(sender, e);
            }
        }
        
        internal void RaiseOnClickEvent(object sender, MultiPageEvents_ClickEvent e) {
            if (ClickEvent != null) {
                ClickEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the received EventArgs through untouched to Change subscribers.
        /// </summary>
        internal void RaiseOnChange(object sender, EventArgs e) {
            if (Change != null) {
                Change(sender, e);
            }
        }
        
        internal void RaiseOnBeforeDropOrPaste(object sender, MultiPageEvents_BeforeDropOrPasteEvent e) {
            if (BeforeDropOrPaste != null) {
                BeforeDropOrPaste(sender, e);
            }
        }
        
        internal void RaiseOnBeforeDragOver(object sender, MultiPageEvents_BeforeDragOverEvent e) {
            if (BeforeDragOver != null) {
                BeforeDragOver(sender, e);
            }
        }
        
        /// <summary>
        /// Same guarded forwarding as the other RaiseOn methods; with no subscribers the call does
        /// nothing.
        /// </summary>
        internal void RaiseOnAddControl(object sender, MultiPageEvents_AddControlEvent e) {
            if (AddControl != null) {
                AddControl(sender, e);
            }
        }
    }

    /// <summary>
    /// Carries the Zoom parameters as public mutable fields; the constructor copies them without
    /// validation.
    /// </summary>
    public class MultiPageEvents_ZoomEvent {
        
        public int index;
        
        public short percent;
        
        public MultiPageEvents_ZoomEvent(int index, short percent) {
            this.index = index;
            this.percent = percent;
        }
    }
    
    /// <summary>
    /// The request deltas are copied floats, while the actual deltas are MSForms.ReturnSingle
    /// objects stored as given.
    /// </summary>
    public class MultiPageEvents_ScrollEvent {
        
        public int index;
        
        public MSForms.fmScrollAction actionX;
        
        public MSForms.fmScrollAction actionY;
        
        public float requestDx;
        
        public float requestDy;
        
        public MSForms.ReturnSingle actualDx;
        
        public MSForms.ReturnSingle actualDy;
        
        /// <summary>
        /// Assigns each parameter to the field of the same name in declaration order; no value is
        /// checked or converted.
        /// </summary>
        public MultiPageEvents_ScrollEvent(int index, MSForms.fmScrollAction actionX, MSForms.fmScrollAction actionY, float requestDx, float requestDy, MSForms.ReturnSingle actualDx, MSForms.ReturnSingle actualDy) {
            this.index = index;
            this.actionX = actionX;
            this.actionY = actionY;
            this.requestDx = requestDx;
            this.requestDy = requestDy;
            this.actualDx = actualDx;
            this.actualDy = actualDy;
        }
    }
    
    /// <summary>
    /// Carries the page index and the removed control; the type is MSForms.Control, not the Windows
    /// Forms Control class.
    /// </summary>
    public class MultiPageEvents_RemoveControlEvent {
        
        public int index;
        
        public MSForms.Control control;
        
        public MultiPageEvents_RemoveControlEvent(int index, MSForms.Control control) {
            this.index = index;
            this.control = control;
        }
    }
    
    /// <summary>
    /// Button and shift codes are kept as the short values received, and x and y as floats, with no
    /// translation to Windows Forms mouse types.
    /// </summary>
    public class MultiPageEvents_MouseUpEvent {
        
        public int index;
        
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;
        
        public MultiPageEvents_MouseUpEvent(int index, short button, short shift, float x, float y) {
            this.index = index;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
