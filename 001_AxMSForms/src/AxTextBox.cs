/*
 * Wraps an ActiveX text-box control as a Windows Forms control, with AxHost creating it from the
 * class id on the class. AttachInterfaces stores the COM object in ocx. Most properties and
 * methods then forward to ocx and throw InvalidActiveXStateException while it is null. BackColor,
 * Enabled, Font, ForeColor and Text instead keep a copy in the base Control and fall back to it.
 * COM events come back the other way: CreateSink connects an AxTextBoxEventMulticaster to the
 * control's MdcTextEvents interface, and the internal RaiseOn methods turn calls into the public
 * events. DetachSink breaks that connection.
 */
namespace AxMSForms
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using stdole;
    
    
    /// <summary>
    /// The class id here and the string given to the base constructor name the same COM class, so
    /// keep the two equal when changing either. DesignTimeVisible(true) lets the control appear as
    /// a component in the Windows Forms designer.
    /// </summary>
    [AxHost.ClsidAttribute("{8bd21d10-ec42-11ce-9e0d-00aa006002f3}")]
    [DesignTimeVisible(true)]
    public class AxTextBox : AxHost
    {
        
        /// <summary>
        /// COM interface of the hosted control. It is null until AttachInterfaces succeeds, and it
        /// stays null if the cast there fails. In that state every plain pass-through accessor
        /// below throws instead of reaching the control.
        /// </summary>
        private MSForms.IMdcText ocx = null;
        
        /// <summary>
        /// Receives the COM control's events. CreateSink builds it with a reference to this
        /// control, which lets it reach the internal RaiseOn methods.
        /// </summary>
        private AxTextBoxEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Handle for the connection point made in CreateSink, which DetachSink uses to disconnect.
        /// It is null if CreateSink never ran or threw before assigning it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

		/// <summary>
		/// The mouse and key events end in Event and use MdcTextEvents argument types. They
		/// therefore sit beside the base Control's MouseUp, KeyDown and similar events rather than
		/// hiding them. Handlers attached here get the COM control's arguments, not the Windows
		/// Forms ones.
		/// </summary>
		public event MdcTextEvents_MouseUpEventHandler MouseUpEvent;

		public event MdcTextEvents_MouseMoveEventHandler MouseMoveEvent;

		public event MdcTextEvents_MouseDownEventHandler MouseDownEvent;

		public event MdcTextEvents_KeyUpEventHandler KeyUpEvent;

		public event MdcTextEvents_KeyPressEventHandler KeyPressEvent;

		public event MdcTextEvents_KeyDownEventHandler KeyDownEvent;

		/// <summary>
		/// Raised through RaiseOnError with the COM control's error arguments. It is a separate
		/// event from any exception thrown by the property guards in this class.
		/// </summary>
		public event MdcTextEvents_ErrorEventHandler Error;

		/// <summary>
		/// DropButtonClick and Change carry plain EventArgs, so handlers learn nothing beyond the
		/// sender.
		/// </summary>
		public event EventHandler DropButtonClick;

		public event MdcTextEvents_DblClickEventHandler DblClick;

		public event EventHandler Change;

		public event MdcTextEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

		public event MdcTextEvents_BeforeDragOverEventHandler BeforeDragOver;

		/// <summary>
		/// AxHost uses this class id string to create the ActiveX object. It matches the
		/// ClsidAttribute above.
		/// </summary>
		public AxTextBox() : 
                base("8bd21d10-ec42-11ce-9e0d-00aa006002f3")
        {
        }

        /// <summary>
        /// The attributes repeat across every property below. Hidden keeps the designer from
        /// writing the property into generated code, and Bindable(true) marks it for data binding.
        /// DispId ties each wrapper member to the COM member of the same dispatch id.
        /// </summary>
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(true)]
        [DispIdAttribute(-500)]
        public virtual bool AutoSize {
            get {
				// This guard is repeated in each plain pass-through accessor. With no COM object
				// there is nothing to read or write, so the call fails with
				// InvalidActiveXStateException naming the property and whether it was a get or a
				// set.
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.AutoSize;
			}
            set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.AutoSize = value;
			}
        }
        
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(true)]
        [DispIdAttribute(217)]
        public virtual bool AutoTab {
            get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AutoTab", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.AutoTab;
			}
            set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AutoTab", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.AutoTab = value;
			}
        }
        
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [BindableAttribute(true)]
        [DispIdAttribute(218)]
        public virtual bool AutoWordSelect {
            get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AutoWordSelect", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.AutoWordSelect;
			}
            set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AutoWordSelect", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.AutoWordSelect = value;
			}
        }

		/// <summary>
		/// Overrides Control.BackColor, so unlike most members here it must keep working before the
		/// COM object exists. The base value serves as the fallback.
		/// </summary>
		[DispIdAttribute(-501)]
		[BindableAttribute(true)]
		[ComAliasNameAttribute("System.Int32")]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(true)]
		public override Color BackColor
		{
			get {
				// The COM value is read only when the object exists and AxHost reports its
				// properties valid. Otherwise the value last stored in the base is returned
				// instead of throwing.
				if (((this.ocx != null) && base.PropsValid())) {
					// The COM side holds the OLE color as an int. Casting to uint keeps the bit
					// pattern, so a system color stored as -2147483643 comes back as 0x80000005
					// and converts to that system color rather than to a negative number.
					return AxHost.GetColorFromOleColor(((uint)(this.ocx.BackColor)));
				}
				return base.BackColor;
			}
			set {
				// The base is written first, so the value is kept even while ocx is null, and the
				// getter returns it in that state. The COM object is updated only if it already
				// exists.
				base.BackColor = value;
				if ((this.ocx != null)) {
					// The conversion yields an OLE color in 0x00BBGGRR order, so pure red becomes
					// 0x000000FF, that is 255. The cast to int leaves such values unchanged and
					// only turns values with the top bit set negative.
					this.ocx.BackColor = ((int)(AxHost.GetOleColorFromColor(value)));
				}
			}
		}

		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(-502)]
		public virtual MSForms.fmBackStyle BackStyle
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BackStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.BackStyle;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BackStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BackStyle = value;
			}
		}

		/// <summary>
		/// This property is not an override, so it has no base fallback and throws when ocx is
		/// null. Otherwise it uses the same uint and int color conversions as BackColor.
		/// </summary>
		[DispIdAttribute(-503)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[ComAliasNameAttribute("System.Int32")]
		[BindableAttribute(true)]
		public virtual System.Drawing.Color BorderColor
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return AxHost.GetColorFromOleColor(((uint)(this.ocx.BorderColor)));
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BorderColor = ((int)(AxHost.GetOleColorFromColor(value)));
			}
		}

		[DispIdAttribute(-504)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(true)]
		public virtual MSForms.fmBorderStyle BorderStyle
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.BorderStyle;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BorderStyle = value;
			}
		}

		/// <summary>
		/// Browsable(false) hides the property from the property grid. It can still be read and set
		/// in code through the usual guard.
		/// </summary>
		[BindableAttribute(true)]
		[DispIdAttribute(20)]
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool BordersSuppress
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BordersSuppress", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.BordersSuppress;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BordersSuppress", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BordersSuppress = value;
			}
		}

		/// <summary>
		/// Read-only. Whether a paste is possible is decided by the COM control, and this wrapper
		/// does no clipboard check of its own.
		/// </summary>
		[DispIdAttribute(25)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual bool CanPaste
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("CanPaste", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CanPaste;
			}
		}

		/// <summary>
		/// The value is passed straight through with no range check. The COM control alone decides
		/// what an out-of-range line number does.
		/// </summary>
		[DispIdAttribute(212)]
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual int CurLine
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("CurLine", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CurLine;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("CurLine", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CurLine = value;
			}
		}

		/// <summary>
		/// Read-only position value with no setter, so assigning it does not compile.
		/// </summary>
		[DispIdAttribute(210)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual int CurTargetX
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("CurTargetX", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CurTargetX;
			}
		}

		/// <summary>
		/// Read-only like CurTargetX.
		/// </summary>
		[BrowsableAttribute(false)]
		[DispIdAttribute(221)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual int CurTargetY
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("CurTargetY", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CurTargetY;
			}
		}

		/// <summary>
		/// CurX and CurY are settable and, like CurLine, have no range check here.
		/// </summary>
		[DispIdAttribute(208)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual int CurX
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("CurX", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CurX;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("CurX", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CurX = value;
			}
		}

		[DispIdAttribute(209)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual int CurY
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("CurY", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CurY;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("CurY", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CurY = value;
			}
		}

		[BindableAttribute(true)]
		[DispIdAttribute(305)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual MSForms.fmDropButtonStyle DropButtonStyle
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("DropButtonStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DropButtonStyle;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("DropButtonStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.DropButtonStyle = value;
			}
		}

		[DispIdAttribute(-544)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(true)]
		public virtual bool EnterKeyBehavior
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("EnterKeyBehavior", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.EnterKeyBehavior;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("EnterKeyBehavior", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.EnterKeyBehavior = value;
			}
		}

		/// <summary>
		/// Follows the same fallback and write-both pattern as BackColor, with no conversion
		/// because both sides are bool.
		/// </summary>
		[DispIdAttribute(-514)]
		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(true)]
		public override bool Enabled
		{
			get {
				if (((this.ocx != null) && base.PropsValid())) {
					return this.ocx.Enabled;
				}
				return base.Enabled;
			}
			set {
				// The base Control's enabled state is updated first, so it stays in step even if
				// the COM object does not exist yet.
				base.Enabled = value;
				if ((this.ocx != null)) {
					this.ocx.Enabled = value;
				}
			}
		}

		/// <summary>
		/// Set-only. The Font is turned into an OLE font and cast to MSForms.NewFont, and there is
		/// no getter to read it back.
		/// </summary>
		[DispIdAttribute(2147483135)]
		[BrowsableAttribute(false)]
		[ComAliasNameAttribute("MSForms.NewFont")]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual System.Drawing.Font _Font_Reserved
		{
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("_Font_Reserved", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx._Font_Reserved = ((MSForms.NewFont)(AxHost.GetIFontFromFont(value)));
			}
		}

		[DispIdAttribute(-512)]
		[ComAliasNameAttribute("MSForms.NewFont")]
		[BindableAttribute(true)]
		[BrowsableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public override System.Drawing.Font Font
		{
			// The COM font is converted back to a System.Drawing.Font on each read, so callers
			// should not expect the same Font instance from one get to the next.
			get {
				if (((this.ocx != null) && base.PropsValid())) {
					return AxHost.GetFontFromIFont(this.ocx.Font);
				}
				return base.Font;
			}
			set {
				// Same order as BackColor: the base Font keeps the value while ocx is null, and
				// the COM font is replaced only when the object exists.
				base.Font = value;
				if ((this.ocx != null)) {
					this.ocx.Font = ((MSForms.NewFont)(AxHost.GetIFontFromFont(value)));
				}
			}
		}

		/// <summary>
		/// The separate FontBold through FontWeight properties act on the COM control's font
		/// directly. The base Control's Font is not touched, so base.Font can differ from the COM
		/// font after these are set.
		/// </summary>
		[BindableAttribute(true)]
		[DispIdAttribute(3)]
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool FontBold
		{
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

		[BindableAttribute(true)]
		[DispIdAttribute(4)]
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool FontItalic
		{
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

		[DispIdAttribute(1)]
		[BindableAttribute(true)]
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual string FontName
		{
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

		/// <summary>
		/// Typed decimal, so a fractional size such as 10.5 reaches the COM control without
		/// rounding in this wrapper.
		/// </summary>
		[BindableAttribute(true)]
		[DispIdAttribute(2)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual decimal FontSize
		{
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

		[DispIdAttribute(6)]
		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual bool FontStrikethru
		{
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

		[DispIdAttribute(5)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(true)]
		[BrowsableAttribute(false)]
		public virtual bool FontUnderline
		{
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

		/// <summary>
		/// FontWeight is a short, so values outside -32768 to 32767 cannot be passed.
		/// </summary>
		[BindableAttribute(true)]
		[DispIdAttribute(7)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual short FontWeight
		{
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
		/// Uses the same fallback and OLE color conversion as BackColor, so the same system color
		/// bit pattern applies.
		/// </summary>
		[BindableAttribute(true)]
		[DispIdAttribute(-513)]
		[ComAliasNameAttribute("System.Int32")]
		[BrowsableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public override System.Drawing.Color ForeColor
		{
			get {
				if (((this.ocx != null) && base.PropsValid())) {
					return AxHost.GetColorFromOleColor(((uint)(this.ocx.ForeColor)));
				}
				return base.ForeColor;
			}
			set {
				base.ForeColor = value;
				if ((this.ocx != null)) {
					this.ocx.ForeColor = ((int)(AxHost.GetOleColorFromColor(value)));
				}
			}
		}

		[BindableAttribute(true)]
		[DispIdAttribute(207)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool HideSelection
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("HideSelection", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.HideSelection;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("HideSelection", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.HideSelection = value;
			}
		}

		[DispIdAttribute(604)]
		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool IntegralHeight
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("IntegralHeight", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.IntegralHeight;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("IntegralHeight", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.IntegralHeight = value;
			}
		}

		/// <summary>
		/// Read-only. The count comes from the COM control, not from splitting Text.
		/// </summary>
		[DispIdAttribute(214)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual int LineCount
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("LineCount", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.LineCount;
			}
		}

		[DispIdAttribute(10)]
		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool Locked
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Locked;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.Locked = value;
			}
		}

		/// <summary>
		/// No check is made here for negative values. Whatever the COM control does with them
		/// applies.
		/// </summary>
		[DispIdAttribute(-533)]
		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual int MaxLength
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("MaxLength", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MaxLength;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("MaxLength", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MaxLength = value;
			}
		}

		/// <summary>
		/// Converts between Image and OLE picture on every get and set. Each read builds an Image
		/// from the COM control's current picture.
		/// </summary>
		[ComAliasNameAttribute("stdole.StdPicture")]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(true)]
		[DispIdAttribute(-522)]
		public virtual System.Drawing.Image MouseIcon
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return AxHost.GetPictureFromIPicture(this.ocx.MouseIcon);
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MouseIcon = ((stdole.StdPicture)(AxHost.GetIPictureFromPicture(value)));
			}
		}

		[BindableAttribute(true)]
		[DispIdAttribute(-521)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmMousePointer MousePointer
		{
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

		[BindableAttribute(true)]
		[DispIdAttribute(-537)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool MultiLine
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("MultiLine", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MultiLine;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("MultiLine", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MultiLine = value;
			}
		}

		/// <summary>
		/// Typed as string, not char, matching the COM member. The string is passed on as given,
		/// with no length check here.
		/// </summary>
		[DispIdAttribute(-534)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(true)]
		public virtual string PasswordChar
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PasswordChar", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PasswordChar;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PasswordChar", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PasswordChar = value;
			}
		}

		[BindableAttribute(true)]
		[DispIdAttribute(-535)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmScrollBars ScrollBars
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("ScrollBars", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ScrollBars;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("ScrollBars", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ScrollBars = value;
			}
		}

		[DispIdAttribute(220)]
		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool SelectionMargin
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SelectionMargin", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SelectionMargin;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SelectionMargin", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SelectionMargin = value;
			}
		}

		/// <summary>
		/// SelStart, SelLength and SelText are forwarded one at a time. Nothing here keeps the
		/// selection within the text length; the COM control alone handles that.
		/// </summary>
		[DispIdAttribute(-548)]
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual int SelLength
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SelLength", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SelLength;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SelLength", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SelLength = value;
			}
		}

		[DispIdAttribute(-547)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual int SelStart
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SelStart", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SelStart;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SelStart", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SelStart = value;
			}
		}

		/// <summary>
		/// Setting SelText changes the COM control's text, but base.Text is not updated by this
		/// setter.
		/// </summary>
		[BrowsableAttribute(false)]
		[DispIdAttribute(-546)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual string SelText
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SelText", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SelText;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SelText", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SelText = value;
			}
		}

		[DispIdAttribute(304)]
		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual MSForms.fmShowDropButtonWhen ShowDropButtonWhen
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("ShowDropButtonWhen", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ShowDropButtonWhen;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("ShowDropButtonWhen", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ShowDropButtonWhen = value;
			}
		}

		[BindableAttribute(true)]
		[DispIdAttribute(12)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmSpecialEffect SpecialEffect
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SpecialEffect", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SpecialEffect;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("SpecialEffect", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SpecialEffect = value;
			}
		}

		[BindableAttribute(true)]
		[DispIdAttribute(-545)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool TabKeyBehavior
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TabKeyBehavior", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TabKeyBehavior;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TabKeyBehavior", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TabKeyBehavior = value;
			}
		}

		/// <summary>
		/// Uses the same fallback pattern as BackColor. While ocx is null, the getter returns the
		/// text stored in the base Control.
		/// </summary>
		[DispIdAttribute(-517)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(true)]
		[BindableAttribute(true)]
		public override string Text
		{
			get {
				if (((this.ocx != null) && base.PropsValid())) {
					return this.ocx.Text;
				}
				return base.Text;
			}
			set {
				// Storing in the base first keeps the text available through the getter before the
				// COM object exists.
				base.Text = value;
				if ((this.ocx != null)) {
					this.ocx.Text = value;
				}
			}
		}

		[BindableAttribute(true)]
		[DispIdAttribute(10004)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmTextAlign TextAlign
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TextAlign", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TextAlign;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TextAlign", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TextAlign = value;
			}
		}

		/// <summary>
		/// Read from COM rather than computed from Text. It therefore throws while ocx is null,
		/// even though Text itself falls back to the base value then.
		/// </summary>
		[BrowsableAttribute(false)]
		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(216)]
		public virtual int TextLength
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TextLength", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TextLength;
			}
		}

		/// <summary>
		/// Read-only and reported by the COM control. This wrapper performs no validation of its
		/// own.
		/// </summary>
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		[DispIdAttribute(-524)]
		public virtual bool Valid
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("Valid", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Valid;
			}
		}

		[BindableAttribute(true)]
		[DispIdAttribute(-536)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		public virtual bool WordWrap
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("WordWrap", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.WordWrap;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("WordWrap", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.WordWrap = value;
			}
		}

		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(-542)]
		public virtual MSForms.fmIMEMode IMEMode
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("IMEMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.IMEMode;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("IMEMode", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.IMEMode = value;
			}
		}

		[DispIdAttribute(224)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(true)]
		public virtual MSForms.fmEnterFieldBehavior EnterFieldBehavior
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("EnterFieldBehavior", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.EnterFieldBehavior;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("EnterFieldBehavior", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.EnterFieldBehavior = value;
			}
		}

		[BindableAttribute(true)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(225)]
		public virtual MSForms.fmDragBehavior DragBehavior
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("DragBehavior", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DragBehavior;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("DragBehavior", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.DragBehavior = value;
			}
		}

		/// <summary>
		/// Read-only here, even though it is Bindable(true).
		/// </summary>
		[BindableAttribute(true)]
		[DispIdAttribute(-540)]
		[DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(false)]
		public virtual MSForms.fmDisplayStyle DisplayStyle
		{
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("DisplayStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DisplayStyle;
			}
		}

        /// <summary>
        /// Paste, Cut and Copy forward to the COM control, which acts on its own selection and the
        /// clipboard. The guard reports MethodInvoke rather than a property kind in the exception.
        /// </summary>
        public virtual void Paste()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Paste", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Paste();
        }
        
        /// <summary>
        /// Same guard and forwarding as Paste.
        /// </summary>
        public virtual void Cut()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Cut", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Cut();
        }
        
        /// <summary>
        /// Same guard and forwarding as Paste. Only the selected text is affected, and the
        /// control's text is not changed.
        /// </summary>
        public virtual void Copy()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Copy", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Copy();
        }
        
        /// <summary>
        /// Written as a method rather than a property and returns the COM Value as object. Callers
        /// must cast it, and its runtime type is whatever interop produces for the COM value.
        /// </summary>
        public virtual object get_Value()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("get_Value", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Value;
        }
        
        /// <summary>
        /// Connects the COM control's events to this wrapper. It passes ocx to the connection
        /// point, so it depends on AttachInterfaces having set ocx first. If anything throws, the
        /// catch leaves the control usable but with no COM events delivered.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is created before the connection is made. If the connection then
                // fails, eventMulticaster is set but cookie keeps its earlier value.
                this.eventMulticaster = new AxTextBoxEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MSForms.MdcTextEvents));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Undoes CreateSink. If cookie is null because CreateSink failed or never ran, the
        /// resulting exception is caught, so this method does not throw. cookie is not cleared
        /// afterward.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Casts the object from GetOcx to the expected COM interface. On failure the exception is
        /// caught and ocx stays null, so later plain accessors throw and the overridden properties
        /// use base values.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // The cast performs a COM interface query. An object lacking IMdcText causes an
                // InvalidCastException, which the catch absorbs.
                this.ocx = ((MSForms.IMdcText)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

		/// <summary>
		/// Each RaiseOn method invokes its event only when a handler is attached, so with no
		/// subscribers the call does nothing. Sender and arguments are passed on unchanged rather
		/// than replaced with this control.
		/// </summary>
		internal void RaiseOnMouseUpEvent(object sender, MdcTextEvents_MouseUpEvent e) {
			if ((this.MouseUpEvent != null)) {
				this.MouseUpEvent(sender, e);
			}
		}

		/// <summary>
		/// Same pattern as RaiseOnMouseUpEvent. It can fire often during pointer movement, so
		/// handlers run at that rate.
		/// </summary>
		internal void RaiseOnMouseMoveEvent(object sender, MdcTextEvents_MouseMoveEvent e) {
			if ((this.MouseMoveEvent != null)) {
				this.MouseMoveEvent(sender, e);
			}
		}

		/// <summary>
		/// Same pattern. The argument object is passed through without being copied.
		/// </summary>
		internal void RaiseOnMouseDownEvent(object sender, MdcTextEvents_MouseDownEvent e) {
			if ((this.MouseDownEvent != null)) {
				this.MouseDownEvent(sender, e);
			}
		}

		/// <summary>
		/// The key events go to KeyUpEvent, KeyPressEvent and KeyDownEvent. The base Control's key
		/// events are not raised from here.
		/// </summary>
		internal void RaiseOnKeyUpEvent(object sender, MdcTextEvents_KeyUpEvent e) {
			if ((this.KeyUpEvent != null)) {
				this.KeyUpEvent(sender, e);
			}
		}

		/// <summary>
		/// Same pattern as the other key events.
		/// </summary>
		internal void RaiseOnKeyPressEvent(object sender, MdcTextEvents_KeyPressEvent e) {
			if ((this.KeyPressEvent != null)) {
				this.KeyPressEvent(sender, e);
			}
		}

		/// <summary>
		/// Same pattern as the other key events.
		/// </summary>
		internal void RaiseOnKeyDownEvent(object sender, MdcTextEvents_KeyDownEvent e) {
			if ((this.KeyDownEvent != null)) {
				this.KeyDownEvent(sender, e);
			}
		}

		/// <summary>
		/// Forwards the error arguments to Error handlers unchanged. Nothing here throws for them.
		/// </summary>
		internal void RaiseOnError(object sender, MdcTextEvents_ErrorEvent e) {
			if ((this.Error != null)) {
				this.Error(sender, e);
			}
		}

		/// <summary>
		/// Uses plain EventArgs and only forwards whatever instance it is given.
		/// </summary>
		internal void RaiseOnDropButtonClick(object sender, System.EventArgs e) {
			if ((this.DropButtonClick != null)) {
				this.DropButtonClick(sender, e);
			}
		}

		/// <summary>
		/// Forwards to DblClick, not to the base Control's DoubleClick event.
		/// </summary>
		internal void RaiseOnDblClick(object sender, MdcTextEvents_DblClickEvent e) {
			if ((this.DblClick != null)) {
				this.DblClick(sender, e);
			}
		}

		/// <summary>
		/// Same null check as the other RaiseOn methods. Handlers read current values through the
		/// properties, which still require ocx.
		/// </summary>
		internal void RaiseOnChange(object sender, System.EventArgs e) {
			if ((this.Change != null)) {
				this.Change(sender, e);
			}
		}

		/// <summary>
		/// The same argument object goes to every attached handler in turn, so a change one handler
		/// makes is visible to the next.
		/// </summary>
		internal void RaiseOnBeforeDropOrPaste(object sender, MdcTextEvents_BeforeDropOrPasteEvent e) {
			if ((this.BeforeDropOrPaste != null)) {
				this.BeforeDropOrPaste(sender, e);
			}
		}

		/// <summary>
		/// Same pattern as RaiseOnBeforeDropOrPaste. The argument object is shared by all handlers.
		/// </summary>
		internal void RaiseOnBeforeDragOver(object sender, MdcTextEvents_BeforeDragOverEvent e) {
			if ((this.BeforeDragOver != null)) {
				this.BeforeDragOver(sender, e);
			}
		}
    }
}
