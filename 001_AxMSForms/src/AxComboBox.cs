/*
 * Wraps the Forms 2.0 combo box in an AxHost and forwards its properties, methods and events.
 * AttachInterfaces casts the control object to MSForms.IMdcCombo and stores it in ocx. BackColor,
 * Enabled, Font, ForeColor and Text also keep the Windows Forms value and fall back to it until
 * the control is attached with valid properties. Every other property and wrapper method throws
 * InvalidActiveXStateException while ocx is null, and otherwise calls straight through. CreateSink
 * subscribes an AxComboBoxEventMulticaster to the control's events and DetachSink disconnects it;
 * notifications come back through the internal RaiseOn methods, which fire the public events.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace AxMSForms
{
	/// <summary>
	/// The class id here must match the one passed to the base constructor, since AxHost creates
	/// the control from it.
	/// </summary>
	[AxHost.ClsidAttribute("{8bd21d30-ec42-11ce-9e0d-00aa006002f3}")]
	[DesignTimeVisible(true)]
	public class AxComboBox : AxHost
	{
		/// <summary>
		/// Null until AttachInterfaces succeeds; each wrapper member checks it before touching the
		/// control.
		/// </summary>
		private MSForms.IMdcCombo ocx = null;
		/// <summary>
		/// Created in CreateSink and read nowhere else. Holding it in a field keeps the sink
		/// referenced for as long as the cookie's connection lasts, and a later CreateSink simply
		/// replaces it.
		/// </summary>
		private AxComboBoxEventMulticaster eventMulticaster = null;
		/// <summary>
		/// Connection for the event sink; stays null if sink creation fails.
		/// </summary>
		private ConnectionPointCookie cookie = null;
		/// <summary>
		/// The base constructor takes the class id without braces; it must name the same control as
		/// the ClsidAttribute above.
		/// </summary>
		public AxComboBox() : base("8bd21d30-ec42-11ce-9e0d-00aa006002f3")
		{
		}
		/// <summary>
		/// DispIdAttribute links the member to a dispatch id on the control, and Bindable lets it
		/// take part in data binding. DesignerSerializationVisibility.Hidden keeps the designer
		/// from writing the value into generated code, so a value chosen in the property grid is
		/// not saved by that route. The same three attributes recur on most members below with the
		/// same meaning.
		/// </summary>
		[DispIdAttribute(-500)]
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool AutoSize
		{
			get
			{
				// Plain wrapper properties have no fallback: with no control attached both get and
				// set throw InvalidActiveXStateException, naming the property and whether it was a
				// read or a write.
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// Any exception the control raises from this read is not caught and reaches the
				// caller. The same holds for every forwarding property and method in this class.
				return this.ocx.AutoSize;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// Nothing is kept on the host side, so unlike BackColor or Text this setter cannot
				// be used before the control is attached. The value lives only in the control.
				this.ocx.AutoSize = value;
			}
		}
		[DispIdAttribute(217)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual bool AutoTab
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("AutoTab", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.AutoTab;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("AutoTab", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.AutoTab = value;
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(218)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool AutoWordSelect
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("AutoWordSelect", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.AutoWordSelect;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("AutoWordSelect", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.AutoWordSelect = value;
			}
		}
		/// <summary>
		/// ComAliasName records that the control sees this colour as a 32-bit integer, which is why
		/// both accessors convert through OLE colour values instead of passing a Color.
		/// </summary>
		[DispIdAttribute(-501)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		[ComAliasName("System.Int32")]
		[Browsable(true)]
		public override Color BackColor
		{
			get
			{
				// Overridden ambient properties read from the control only while it exists and its
				// property bag is valid; otherwise the Windows Forms value is returned, so reading
				// them never throws before the control is attached.
				if (this.ocx != null && this.PropsValid())
				{
					// The control reports an OLE_COLOR as a signed int; the unchecked cast
					// reinterprets its bits as uint without an overflow check, so a value with the
					// high bit set such as 0x80000005 (negative as int) still converts.
					return AxHost.GetColorFromOleColor(unchecked((uint)this.ocx.BackColor));
				}
				return base.BackColor;
			}
			set
			{
				// The base value is stored first and the control is updated only if attached, so a
				// colour set before the control exists is kept on the host rather than lost or
				// rejected.
				base.BackColor = value;
				if(this.ocx != null) 
				{
					// Reverse of the getter: the uint OLE colour is reinterpreted as int for the
					// control, so any value above Int32.MaxValue becomes negative rather than
					// raising an OverflowException.
					this.ocx.BackColor = unchecked((int)AxHost.GetOleColorFromColor(value));
				}
			}
		}

		[DispIdAttribute(-502)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual MSForms.fmBackStyle BackStyle
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("BackStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.BackStyle;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("BackStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BackStyle = value;
			}
		}
		[ComAliasName("System.Int32")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(-503)]
		public virtual Color BorderColor
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// Unlike BackColor and ForeColor, BorderColor has no host-side fallback, so it can
				// only be read or written once the control is attached. The same unchecked bit
				// reinterpretation applies in both directions.
				return AxHost.GetColorFromOleColor(unchecked((uint)this.ocx.BorderColor));
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BorderColor = unchecked((int)AxHost.GetOleColorFromColor(value));
			}
		}
		[DispIdAttribute(-504)]
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmBorderStyle BorderStyle
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.BorderStyle;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BorderStyle = value;
			}
		}
		/// <summary>
		/// Browsable(false) only hides the property from the property grid. Code can still get and
		/// set it, under the same attached-control rule as the rest.
		/// </summary>
		[DispIdAttribute(20)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual bool BordersSuppress
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("BordersSuppress", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.BordersSuppress;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("BordersSuppress", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BordersSuppress = value;
			}
		}
		/// <summary>
		/// CanPaste has no setter, so it can only report the control's state; code that assigns it
		/// does not compile.
		/// </summary>
		[DispIdAttribute(25)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual bool CanPaste
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("CanPaste", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CanPaste;
			}
		}
		/// <summary>
		/// No range check is made here. The count goes to the control unchanged, and a rejection
		/// the control reports comes back as an exception from this setter.
		/// </summary>
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(601)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ColumnCount
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnCount", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ColumnCount;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnCount", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ColumnCount = value;
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(602)]
		public virtual bool ColumnHeads
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnHeads", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ColumnHeads;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnHeads", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ColumnHeads = value;
			}
		}
		/// <summary>
		/// The widths travel as a single string whose format belongs to the control. This wrapper
		/// neither parses nor validates it, so a malformed string is left for the control to accept
		/// or refuse.
		/// </summary>
		[DispIdAttribute(603)]
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ColumnWidths
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnWidths", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ColumnWidths;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnWidths", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ColumnWidths = value;
			}
		}
		/// <summary>
		/// CurTargetX and CurTargetY expose only getters, while CurX below also has a setter. All
		/// three are plain ints taken from the control without conversion.
		/// </summary>
		[DispIdAttribute(210)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CurTargetX
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("CurTargetX", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CurTargetX;
			}
		}
		[Browsable(false)]
		[DispIdAttribute(221)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CurTargetY
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("CurTargetY", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CurTargetY;
			}
		}
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(208)]
		public virtual int CurX
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("CurX", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CurX;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("CurX", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CurX = value;
			}
		}
		/// <summary>
		/// Enum-typed properties like this one pass the MSForms enum through as is. A numeric value
		/// cast to the enum that names no member is not caught here and is left for the control to
		/// accept or reject.
		/// </summary>
		[DispIdAttribute(305)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual MSForms.fmDropButtonStyle DropButtonStyle
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("DropButtonStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DropButtonStyle;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("DropButtonStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.DropButtonStyle = value;
			}
		}
		/// <summary>
		/// Because the getter prefers the control once attached, a value read back can differ from
		/// base.Enabled if the control's own Enabled changes. The setter writes both, so they agree
		/// right after an assignment.
		/// </summary>
		[DispIdAttribute(-514)]
		[BindableAttribute(BindableSupport.Yes)]
		[Browsable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override bool Enabled
		{
			get
			{
				// Enabled follows the same pattern as the colour properties: the control's value
				// wins once it is attached and its properties are valid.
				if (this.ocx != null && this.PropsValid())
				{
					return this.ocx.Enabled;
				}
				return base.Enabled;
			}
			set
			{
				// Setting base.Enabled first keeps Windows Forms state in step even when the
				// control is not yet attached.
				base.Enabled = value;
				if (this.ocx != null)
				{
					this.ocx.Enabled = value;
				}
			}
		}
		/// <summary>
		/// Unlike Font, this setter throws while no control is attached and never updates
		/// base.Font, so the host's own font does not follow an assignment made here.
		/// </summary>
		[DispIdAttribute(0x7ffffdff)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		[ComAliasName("MSForms.NewFont")]
		public virtual Font _Font_Reserved
		{
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("_Font_Reserved", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// Write-only; the font is converted to an OLE font and cast to NewFont, so the
				// conversion result must support that interface.
				this.ocx._Font_Reserved = (MSForms.NewFont) GetIFontFromFont(value);
			}
		}
		/// <summary>
		/// ComAliasName records that the control's side of this property is the NewFont interface,
		/// while the wrapper exposes a System.Drawing.Font and converts in both directions.
		/// </summary>
		[ComAliasName("MSForms.NewFont")]
		[DispIdAttribute(-512)]
		[Browsable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		public override Font Font
		{
			get
			{
				// The && stops before PropsValid when ocx is null, so the property state is
				// consulted only for an attached control. With either test false the inherited
				// Windows Forms font is returned, which can be the parent's font when none was
				// assigned here.
				if (this.ocx != null && this.PropsValid())
				{
					// The font is rebuilt from the control's OLE font on every read, so the
					// returned instance may differ from the one last assigned.
					return AxHost.GetFontFromIFont(this.ocx.Font);
				}
				return base.Font;
			}
			set
			{
				// Stored on the base before forwarding so a font assigned before attachment is not
				// lost.
				base.Font = value;
				if(this.ocx != null) 
				{
					// base.Font is changed before the conversion. If GetIFontFromFont or the
					// NewFont cast throws, the host keeps the new font while the control keeps its
					// old one, and the exception reaches the caller.
					this.ocx.Font = (MSForms.NewFont) AxHost.GetIFontFromFont(value);
				}
			}
		}
		/// <summary>
		/// FontBold and the other Font properties below go straight to the control and never touch
		/// base.Font. The host sees their effect only when the Font getter next reads the control's
		/// font back.
		/// </summary>
		[Browsable(false)]
		[DispIdAttribute(3)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual bool FontBold
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontBold", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FontBold;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontBold", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FontBold = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(4)]
		[BindableAttribute(BindableSupport.Yes)]
		[Browsable(false)]
		public virtual bool FontItalic
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontItalic", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FontItalic;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontItalic", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FontItalic = value;
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		[DispIdAttribute(1)]
		public virtual string FontName
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontName", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FontName;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontName", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FontName = value;
			}
		}
		[DispIdAttribute(2)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual decimal FontSize
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontSize", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// The font size is exchanged as decimal, as the control exposes it, not as the
				// float used by System.Drawing.Font.
				return this.ocx.FontSize;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontSize", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FontSize = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(6)]
		[Browsable(false)]
		public virtual bool FontStrikethru
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontStrikethru", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FontStrikethru;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontStrikethru", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FontStrikethru = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(5)]
		[Browsable(false)]
		public virtual bool FontUnderline
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontUnderline", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FontUnderline;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontUnderline", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FontUnderline = value;
			}
		}
		/// <summary>
		/// FontWeight is a short, so a weight outside the Int16 range cannot even be passed. Within
		/// that range the value is forwarded without a check.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		[DispIdAttribute(7)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual short FontWeight
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontWeight", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FontWeight;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("FontWeight", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FontWeight = value;
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[Browsable(true)]
		[DispIdAttribute(-513)]
		[ComAliasName("System.Int32")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override Color ForeColor
		{
			get
			{
				if (this.ocx != null && this.PropsValid())
				{
					// Example: a control value of 255 becomes uint 255 and converts to a colour
					// with red 255, green 0 and blue 0, because an OLE colour keeps red in its
					// lowest byte.
					return AxHost.GetColorFromOleColor(unchecked((uint)this.ocx.ForeColor));
				}
				return base.ForeColor;
			}
			set
			{
				// Example: Color.Red converts to OLE colour 255, which fits in an int and reaches
				// the control unchanged. base.ForeColor is assigned first, so it holds the new
				// value even when no control is attached.
				base.ForeColor = value;
				if(this.ocx != null) 
				{
					this.ocx.ForeColor = unchecked((int)AxHost.GetOleColorFromColor(value));
				}
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(207)]
		public virtual bool HideSelection
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("HideSelection", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.HideSelection;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("HideSelection", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.HideSelection = value;
			}
		}
		/// <summary>
		/// LineCount, ListCount, MatchFound, TextLength, Valid and DisplayStyle have only getters.
		/// Nothing is cached in this wrapper and each read asks the control again, so two reads can
		/// differ if the control changed in between.
		/// </summary>
		[Browsable(false)]
		[DispIdAttribute(214)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int LineCount
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("LineCount", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.LineCount;
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		[DispIdAttribute(-531)]
		public virtual int ListCount
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ListCount", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ListCount;
			}
		}
		/// <summary>
		/// Typed as object because the control exchanges it as a variant. Any assigned value is
		/// handed over without conversion, and a type the control does not accept surfaces as an
		/// exception from the setter.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(403)]
		[BindableAttribute(BindableSupport.Yes)]
		[Browsable(false)]
		public virtual object ListCursor
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ListCursor", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ListCursor;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ListCursor", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ListCursor = value;
			}
		}
		/// <summary>
		/// ListRows is forwarded without a range check, like ColumnCount; limits, if any, are
		/// applied by the control.
		/// </summary>
		[DispIdAttribute(605)]
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ListRows
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ListRows", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ListRows;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ListRows", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ListRows = value;
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(307)]
		public virtual MSForms.fmListStyle ListStyle
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ListStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ListStyle;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ListStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ListStyle = value;
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(10)]
		public virtual bool Locked
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Locked;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.Locked = value;
			}
		}
		[DispIdAttribute(504)]
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmMatchEntry MatchEntry
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MatchEntry", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MatchEntry;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MatchEntry", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MatchEntry = value;
			}
		}
		[Browsable(false)]
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(505)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool MatchFound
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MatchFound", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MatchFound;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(503)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual bool MatchRequired
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MatchRequired", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MatchRequired;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MatchRequired", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MatchRequired = value;
			}
		}
		/// <summary>
		/// No limit is enforced on this side. What zero or a negative length means is up to the
		/// control, and a refusal comes back as an exception from the setter.
		/// </summary>
		[DispIdAttribute(-533)]
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MaxLength
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MaxLength", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MaxLength;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MaxLength", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MaxLength = value;
			}
		}
		/// <summary>
		/// ComAliasName records that the control types this as a stdole picture, while the wrapper
		/// exposes a System.Drawing.Image and converts on every get and set.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(-522)]
		[ComAliasName("stdole.StdPicture")]
		public virtual Image MouseIcon
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// Converts the control's picture into a managed Image, and the setter below
				// converts the other way, so callers never handle stdole pictures directly.
				return AxHost.GetPictureFromIPicture(this.ocx.MouseIcon);
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// The Image is converted to an IPicture and cast to StdPicture before it is handed
				// to the control.
				this.ocx.MouseIcon = (stdole.StdPicture) GetIPictureFromPicture(value);
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(-521)]
		public virtual MSForms.fmMousePointer MousePointer
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MousePointer;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MousePointer = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(220)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual bool SelectionMargin
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SelectionMargin", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SelectionMargin;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SelectionMargin", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SelectionMargin = value;
			}
		}
		/// <summary>
		/// SelLength, SelStart and SelText go straight to the control with no range check. An
		/// out-of-range start or length is therefore handled by the control, or rejected with an
		/// exception from the setter. Setting a selection takes separate assignments, each a call
		/// to the control in the order written.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(-548)]
		public virtual int SelLength
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SelLength", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SelLength;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SelLength", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SelLength = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(-547)]
		[Browsable(false)]
		public virtual int SelStart
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SelStart", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SelStart;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SelStart", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SelStart = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		[DispIdAttribute(-546)]
		public virtual string SelText
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SelText", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SelText;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SelText", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SelText = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(304)]
		public virtual MSForms.fmShowDropButtonWhen ShowDropButtonWhen
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowDropButtonWhen", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ShowDropButtonWhen;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowDropButtonWhen", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ShowDropButtonWhen = value;
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(12)]
		public virtual MSForms.fmSpecialEffect SpecialEffect
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SpecialEffect", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SpecialEffect;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("SpecialEffect", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SpecialEffect = value;
			}
		}
		[DispIdAttribute(308)]
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmStyle Style
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Style;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.Style = value;
			}
		}
		[DispIdAttribute(-517)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(true)]
		[BindableAttribute(BindableSupport.Yes)]
		public override string Text
		{
			get
			{
				// Text reads the control's current text once attached, so edits made inside the
				// control show up here; before that the host's own Text is returned.
				if (this.ocx != null && this.PropsValid())
				{
					return this.ocx.Text;
				}
				return base.Text;
			}
			set
			{
				// Base text is set even when the control is absent, matching the other overridden
				// ambient properties.
				base.Text = value;
				if(this.ocx != null) 
				{
					this.ocx.Text = value;
				}
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(0x2714)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmTextAlign TextAlign
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("TextAlign", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TextAlign;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("TextAlign", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TextAlign = value;
			}
		}
		[DispIdAttribute(216)]
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual int TextLength
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("TextLength", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TextLength;
			}
		}
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(-524)]
		public virtual bool Valid
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("Valid", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Valid;
			}
		}
		/// <summary>
		/// IMEMode differs in case from the inherited Control.ImeMode, so the two are separate
		/// members. This one reaches only the control and throws while it is absent, whereas the
		/// inherited one is handled by Windows Forms.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BindableAttribute(BindableSupport.Yes)]
		[DispIdAttribute(-542)]
		public virtual MSForms.fmIMEMode IMEMode
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("IMEMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.IMEMode;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("IMEMode", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.IMEMode = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(224)]
		[BindableAttribute(BindableSupport.Yes)]
		public virtual MSForms.fmEnterFieldBehavior EnterFieldBehavior
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("EnterFieldBehavior", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.EnterFieldBehavior;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("EnterFieldBehavior", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.EnterFieldBehavior = value;
			}
		}
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispIdAttribute(225)]
		public virtual MSForms.fmDragBehavior DragBehavior
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("DragBehavior", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DragBehavior;
			}
			set
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("DragBehavior", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.DragBehavior = value;
			}
		}
		[DispIdAttribute(-540)]
		[Browsable(false)]
		[BindableAttribute(BindableSupport.Yes)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmDisplayStyle DisplayStyle
		{
			get
			{
				if (this.ocx==null)
				{
					throw new AxHost.InvalidActiveXStateException("DisplayStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DisplayStyle;
			}
		}
		/// <summary>
		/// Events carrying the control's own argument types; the Event suffix avoids clashing with
		/// the Control events of the same name inherited by this class.
		/// </summary>
		public event MdcComboEvents_MouseUpEventHandler MouseUpEvent;
		/// <summary>
		/// These are field-like events: the compiler supplies add and remove accessors and a
		/// private backing field, which the RaiseOn methods test and invoke directly. Adding the
		/// same handler twice makes it run twice per notification, and removing it once leaves the
		/// other copy in place.
		/// </summary>
		public event MdcComboEvents_MouseMoveEventHandler MouseMoveEvent;
		public event MdcComboEvents_MouseDownEventHandler MouseDownEvent;
		public event MdcComboEvents_KeyUpEventHandler KeyUpEvent;
		public event MdcComboEvents_KeyPressEventHandler KeyPressEvent;
		public event MdcComboEvents_KeyDownEventHandler KeyDownEvent;
		public event MdcComboEvents_ErrorEventHandler Error;
		/// <summary>
		/// DropButtonClick carries only EventArgs, so handlers get nothing beyond the notification
		/// itself.
		/// </summary>
		public event EventHandler DropButtonClick;
		public event MdcComboEvents_DblClickEventHandler DblClick;
		/// <summary>
		/// Named ClickEvent so it does not hide the inherited Control.Click.
		/// </summary>
		public event EventHandler ClickEvent;
		public event EventHandler Change;
		public event MdcComboEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;
		public event MdcComboEvents_BeforeDragOverEventHandler BeforeDragOver;
		public virtual void Paste()
		{
			// Methods report a missing control with ActiveXInvokeKind.MethodInvoke rather than a
			// property kind, so the exception distinguishes a failed call from a failed property
			// access.
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("Paste", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.Paste();
		}
		public virtual void Cut()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("Cut", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.Cut();
		}
		public virtual void Copy()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("Copy", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.Copy();
		}
		/// <summary>
		/// The index is passed by reference as a variant, so the control may write back to the
		/// caller's object.
		/// </summary>
		public virtual void RemoveItem(ref object pvargIndex)
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("RemoveItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// The index is not inspected here; its type and range are left to the control. The
			// variable the caller passed may hold a different value after the call.
			this.ocx.RemoveItem(ref pvargIndex);
		}
		public virtual void DropDown()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("DropDown", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// DropDown and Clear take no arguments and return nothing. Apart from the
			// missing-control check, their effect depends entirely on the control.
			this.ocx.DropDown();
		}
		public virtual void Clear()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("Clear", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.Clear();
		}
		/// <summary>
		/// Both arguments are optional variants passed by reference; what the control does when
		/// either is omitted is decided by the control.
		/// </summary>
		public virtual void AddItem([Optional] ref object pvargItem, [Optional] ref object pvargIndex)
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("AddItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// Because both parameters are ref, a C# caller has to supply variables for them. After
			// the call those variables may hold whatever the control wrote back.
			this.ocx.AddItem(ref pvargItem, ref pvargIndex);
		}
		/// <summary>
		/// List is an indexed property, so it is exposed as set_/get_ method pairs taking row,
		/// column and value variants.
		/// </summary>
		public virtual void set_List([Optional] ref object pvargIndex, [Optional] ref object pvargColumn, [Optional] ref object pvargValue)
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("set_List", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.set_List(ref pvargIndex, ref pvargColumn, ref pvargValue);
		}
		/// <summary>
		/// The result is the control's variant boxed as object, so callers must check its runtime
		/// type before using it; no conversion happens here.
		/// </summary>
		public virtual object get_List([Optional] ref object pvargIndex, [Optional] ref object pvargColumn)
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("get_List", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.get_List(ref pvargIndex, ref pvargColumn);
		}
		/// <summary>
		/// Column takes its arguments column first and row second, the reverse of set_List.
		/// </summary>
		public virtual void set_Column([Optional] ref object pvargColumn, [Optional] ref object pvargIndex, [Optional] ref object pvargValue)
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("set_Column", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// Example: to address row 2, column 1 through this method, pass 1 as pvargColumn and 2
			// as pvargIndex. set_List would take 2 first and 1 second.
			this.ocx.set_Column(ref pvargColumn, ref pvargIndex, ref pvargValue);
		}
		public virtual object get_Column([Optional] ref object pvargColumn, [Optional] ref object pvargIndex)
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Column", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.get_Column(ref pvargColumn, ref pvargIndex);
		}
		/// <summary>
		/// Value and the properties below are exposed only as getters returning object, because the
		/// control types them as variants.
		/// </summary>
		public virtual object get_Value()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Value", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// Each call reads the property from the control again, and the boxed result must be
			// cast by the caller.
			return this.ocx.Value;
		}
		public virtual object get_TopIndex()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("get_TopIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.TopIndex;
		}
		public virtual object get_TextColumn()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("get_TextColumn", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.TextColumn;
		}
		public virtual object get_ListWidth()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("get_ListWidth", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ListWidth;
		}
		public virtual object get_ListIndex()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("get_ListIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// ListIndex comes back boxed. Cast or convert it before treating it as a number,
			// because this wrapper does no conversion.
			return this.ocx.ListIndex;
		}
		public virtual object get_BoundColumn()
		{
			if (this.ocx==null)
			{
				throw new AxHost.InvalidActiveXStateException("get_BoundColumn", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.BoundColumn;
		}
		/// <summary>
		/// Connects through ocx, so it can only succeed after AttachInterfaces has set that field.
		/// If the cast there failed, the events stay silent even though the control exists.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				// The multicaster holds this wrapper so the control's event callbacks can be
				// routed back into the RaiseOn methods below.
				eventMulticaster = new AxComboBoxEventMulticaster(this);
				// Subscribes the multicaster to the control's MdcComboEvents connection point; the
				// cookie is kept so DetachSink can disconnect the same subscription later. Any
				// failure is swallowed, which leaves the events silent instead of failing control
				// creation.
				cookie = new AxHost.ConnectionPointCookie(this.ocx, eventMulticaster, typeof(MSForms.MdcComboEvents));
			}
			catch (Exception ex)
			{
			}
		}
		protected override void DetachSink()
		{
			try
			{
				// Throws NullReferenceException if CreateSink never produced a cookie; the catch
				// absorbs that along with any disconnect failure, so teardown always continues.
				cookie.Disconnect();
			}
			catch (Exception ex)
			{
			}
		}
		/// <summary>
		/// Only the cast decides whether ocx is set. A control object that does not support
		/// IMdcCombo leaves every plain wrapper member throwing, even though the control itself was
		/// created.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				// Every member that talks to the control depends on this field; if the cast or
				// GetOcx fails the exception is swallowed and ocx stays null, so later calls throw
				// InvalidActiveXStateException instead.
				ocx = (MSForms.IMdcCombo) this.GetOcx();
			}
			catch (Exception ex)
			{
			}
		}
		internal void RaiseOnMouseUpEvent(Object sender, MdcComboEvents_MouseUpEvent e)
		{
			// Each RaiseOn method passes the control's event on only when a handler is attached,
			// so events with no subscriber are dropped. The sender comes from the multicaster, not
			// from this method.
			if (MouseUpEvent != null)
			{
				// An exception from a handler is not caught. It stops any later handlers in the
				// chain and travels back to the code that called this method.
				MouseUpEvent(sender, e);
			}
		}
		internal void RaiseOnMouseMoveEvent(Object sender, MdcComboEvents_MouseMoveEvent e)
		{
			if (MouseMoveEvent != null)
			{
				MouseMoveEvent(sender, e);
			}
		}
		/// <summary>
		/// Mouse arguments arrive as the control's own types and are not translated into
		/// MouseEventArgs, so handlers read the values exactly as the control supplied them.
		/// </summary>
		internal void RaiseOnMouseDownEvent(Object sender, MdcComboEvents_MouseDownEvent e)
		{
			if (MouseDownEvent != null)
			{
				MouseDownEvent(sender, e);
			}
		}
		internal void RaiseOnKeyUpEvent(Object sender, MdcComboEvents_KeyUpEvent e)
		{
			if (KeyUpEvent != null)
			{
				KeyUpEvent(sender, e);
			}
		}
		/// <summary>
		/// KeyPressEvent handlers get the control's own argument object, not a Windows Forms
		/// KeyPressEventArgs.
		/// </summary>
		internal void RaiseOnKeyPressEvent(Object sender, MdcComboEvents_KeyPressEvent e)
		{
			if (KeyPressEvent != null)
			{
				KeyPressEvent(sender, e);
			}
		}
		internal void RaiseOnKeyDownEvent(Object sender, MdcComboEvents_KeyDownEvent e)
		{
			if (KeyDownEvent != null)
			{
				KeyDownEvent(sender, e);
			}
		}
		/// <summary>
		/// The Error event arguments come straight from the control and are handed on to the
		/// handler unchanged.
		/// </summary>
		internal void RaiseOnError(Object sender, MdcComboEvents_ErrorEvent e)
		{
			if (Error != null)
			{
				Error(sender, e);
			}
		}
		internal void RaiseOnDropButtonClick(Object sender, EventArgs e)
		{
			if (DropButtonClick != null)
			{
				DropButtonClick(sender, e);
			}
		}
		/// <summary>
		/// DblClick uses the control's own argument type rather than EventArgs, unlike ClickEvent.
		/// Handlers receive the same object the caller passed in.
		/// </summary>
		internal void RaiseOnDblClick(Object sender, MdcComboEvents_DblClickEvent e)
		{
			if (DblClick != null)
			{
				DblClick(sender, e);
			}
		}
		internal void RaiseOnClickEvent(Object sender, EventArgs e)
		{
			if (ClickEvent != null)
			{
				ClickEvent(sender, e);
			}
		}
		/// <summary>
		/// Change, like ClickEvent and DropButtonClick, forwards a plain EventArgs, so handlers
		/// learn what changed only by reading the wrapper's properties afterwards.
		/// </summary>
		internal void RaiseOnChange(Object sender, EventArgs e)
		{
			if (Change != null)
			{
				Change(sender, e);
			}
		}
		internal void RaiseOnBeforeDropOrPaste(Object sender, MdcComboEvents_BeforeDropOrPasteEvent e)
		{
			if (BeforeDropOrPaste != null)
			{
				BeforeDropOrPaste(sender, e);
			}
		}
		/// <summary>
		/// Each of the thirteen public events has exactly one RaiseOn method that fires it, and
		/// that method is the only place in this class where the event is invoked.
		/// </summary>
		internal void RaiseOnBeforeDragOver(Object sender, MdcComboEvents_BeforeDragOverEvent e)
		{
			if (BeforeDragOver != null)
			{
				BeforeDragOver(sender, e);
			}
		}
	}
}
